Partial Class FormMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PipeTxtBox As System.Windows.Forms.TextBox
    Friend WithEvents SetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StringsLbl As System.Windows.Forms.Label
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Dim Dialog1 As New Dialog1
    Dim Dialog2 As New Dialog2
    Dim Dialog3 As New Dialog3
    Dim Dialog4 As New Dialog4
    Dim Dialog5 As New Dialog5
    Dim Dialog6 As New Dialog6
    Dim Dialog7 As New Dialog7
    Dim Dialog8 As New Dialog8
    Dim Dialog9 As New Dialog9
    Dim Dialog10 As New Dialog10
    Dim Dialog11 As New Dialog11
    Dim Dialog12 As New Dialog12
    Dim Dialog13 As New Dialog13
    Dim Dialog14 As New Dialog14
    Dim Dialog15 As New Dialog15
    Dim Dialog16 As New Dialog16
    Dim Dialog17 As New Dialog17
    Dim Dialog18 As New Dialog18
    Dim Dialog19 As New Dialog19
    Dim Dialog20 As New Dialog20
    Dim Dialog21 As New Dialog21
    Dim Dialog22 As New Dialog22
    Dim Dialog23 As New Dialog23
    Dim Dialog24 As New Dialog24
    Dim FormCustom As New FormCustom
    Dim Version As String = "520"
    Dim Skip As Boolean = False
    Dim BTSMI As Boolean = False
    Dim GTSMI As Boolean = False
    Dim CTSMI As Boolean = False
    Dim CustomText As String = ""
    Dim CustomSharpFlat As String = ""
    Dim FourBass As Boolean = False
    Dim FiveBass As Boolean = False
    Dim SixBass As Boolean = False
    Dim SevenBass As Boolean = False
    Dim EightBass As Boolean = False
    Dim TwelveBass As Boolean = False
    Dim SixGuitar As Boolean = False
    Dim SevenGuitar As Boolean = False
    Dim EightGuitar As Boolean = False
    Dim TwelveGuitar As Boolean = False
    Dim MeasureSave(50) As String
    Dim Note As String = ""
    Dim Tablature(50) As String
    Dim StringNumber As Single = 1
    Dim InstType As String = "a"
    Dim DisableBox As Boolean = False
    Dim LineImage As String = ""
    Dim LinePosition As Single = 0
    Dim CursorPosition As Integer = 0
    Dim EndOfTab As Boolean = False
    Dim TabStaff As Boolean = False
    Dim ReplaceImage As String = ""
    Dim Blank_Lines_At_Top As String = "0"
    Dim Blank_Lines_Between_Staffs As String = "0"
    Dim WidthSet As Boolean = False
    Dim PageLength As Single = 0
    Dim Page As Single = 1
    Dim EndZ As Single = 0
    Dim NumberOfRepeats As Single = 0
    Dim Repeats As String = "0"
    Dim RepeatTest As String = ""
    Dim SlideTest As Boolean = False
    Dim Num As Boolean = False
    Dim SelectedItem As String = "0"
    Dim StopPlaying As Single = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeLbl As System.Windows.Forms.Label
    Friend WithEvents DashTxtBox As System.Windows.Forms.TextBox
    Friend WithEvents RegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileNameLbl As System.Windows.Forms.Label
    Friend WithEvents StringNumTextBox As System.Windows.Forms.TextBox
    Friend WithEvents btnAltPlay As System.Windows.Forms.Button
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents BassToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FourToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiveToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SixToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SevenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EightToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TwelveToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GuitarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SixToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SevenToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EightToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TwelveToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpaceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents VerTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FourStringBassNotesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SixStringGuitarNotesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TempTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FiveStringBassNotesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SixStringBassNotesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SevenStringBassNotesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EightStringBassNotesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TwelveStringBassNotesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SevenStringGuitarNotesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EightStringGuitarNotesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TwelveStringGuitarNotesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents StaffLengthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LineTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EndOfLineTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SetLengthToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlankLineTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MusicKeyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents StopShowingTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CustomTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents CustomTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents CustomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomTextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents CustomTextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents CustomTextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents CustomSharpFlat1 As System.Windows.Forms.TextBox
    Friend WithEvents CustomSharpFlat2 As System.Windows.Forms.TextBox
    Friend WithEvents CustomSharpFlat3 As System.Windows.Forms.TextBox
    Friend WithEvents CustomSharpFlat4 As System.Windows.Forms.TextBox
    Friend WithEvents CustomSharpFlat5 As System.Windows.Forms.TextBox
    Friend WithEvents RepeatStartTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RepeatEndTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DoubleDashTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RepeatStartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddRepeatStartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveRepeatStartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RepeatEndToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddRepeatEndToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveRepeatEndToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DividerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddDividerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveDividerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeasureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyMeasureToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteMeasureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddLinesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveLineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddStaffToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabTextBoxSave As System.Windows.Forms.TextBox
    Friend WithEvents TopOfSheetLinesTxBx As System.Windows.Forms.TextBox
    Friend WithEvents LinesBetweenStaffsTxBx As System.Windows.Forms.TextBox
    Friend WithEvents CustomSpacingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    'NOTE: The following procedure Is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do Not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.TabTextBox = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddStaffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DividerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddDividerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveDividerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RepeatStartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddRepeatStartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveRepeatStartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RepeatEndToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddRepeatEndToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveRepeatEndToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeasureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyMeasureToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteMeasureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddLinesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveLineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BassToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FourToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SixToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SevenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EightToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TwelveToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuitarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SixToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SevenToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TwelveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomSpacingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetLengthToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PipeTxtBox = New System.Windows.Forms.TextBox()
        Me.StringsLbl = New System.Windows.Forms.Label()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ChangeLbl = New System.Windows.Forms.Label()
        Me.DashTxtBox = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FileNameLbl = New System.Windows.Forms.Label()
        Me.StringNumTextBox = New System.Windows.Forms.TextBox()
        Me.btnAltPlay = New System.Windows.Forms.Button()
        Me.btnStop = New System.Windows.Forms.Button()
        Me.SpaceTextBox = New System.Windows.Forms.TextBox()
        Me.VerTextBox = New System.Windows.Forms.TextBox()
        Me.FourStringBassNotesTextBox = New System.Windows.Forms.TextBox()
        Me.SixStringGuitarNotesTextBox = New System.Windows.Forms.TextBox()
        Me.TempTextBox = New System.Windows.Forms.TextBox()
        Me.FiveStringBassNotesTextBox = New System.Windows.Forms.TextBox()
        Me.SixStringBassNotesTextBox = New System.Windows.Forms.TextBox()
        Me.SevenStringBassNotesTextBox = New System.Windows.Forms.TextBox()
        Me.EightStringBassNotesTextBox = New System.Windows.Forms.TextBox()
        Me.TwelveStringBassNotesTextBox = New System.Windows.Forms.TextBox()
        Me.SevenStringGuitarNotesTextBox = New System.Windows.Forms.TextBox()
        Me.EightStringGuitarNotesTextBox = New System.Windows.Forms.TextBox()
        Me.TwelveStringGuitarNotesTextBox = New System.Windows.Forms.TextBox()
        Me.StaffLengthTextBox = New System.Windows.Forms.TextBox()
        Me.LineTextBox = New System.Windows.Forms.TextBox()
        Me.EndOfLineTextBox = New System.Windows.Forms.TextBox()
        Me.BlankLineTextBox = New System.Windows.Forms.TextBox()
        Me.MusicKeyTextBox = New System.Windows.Forms.TextBox()
        Me.StopShowingTextBox = New System.Windows.Forms.TextBox()
        Me.CustomTextBox1 = New System.Windows.Forms.TextBox()
        Me.CustomTextBox2 = New System.Windows.Forms.TextBox()
        Me.CustomTextBox3 = New System.Windows.Forms.TextBox()
        Me.CustomTextBox4 = New System.Windows.Forms.TextBox()
        Me.CustomTextBox5 = New System.Windows.Forms.TextBox()
        Me.CustomSharpFlat1 = New System.Windows.Forms.TextBox()
        Me.CustomSharpFlat2 = New System.Windows.Forms.TextBox()
        Me.CustomSharpFlat3 = New System.Windows.Forms.TextBox()
        Me.CustomSharpFlat4 = New System.Windows.Forms.TextBox()
        Me.CustomSharpFlat5 = New System.Windows.Forms.TextBox()
        Me.RepeatStartTextBox = New System.Windows.Forms.TextBox()
        Me.RepeatEndTextBox = New System.Windows.Forms.TextBox()
        Me.DoubleDashTextBox = New System.Windows.Forms.TextBox()
        Me.TabTextBoxSave = New System.Windows.Forms.TextBox()
        Me.TopOfSheetLinesTxBx = New System.Windows.Forms.TextBox()
        Me.LinesBetweenStaffsTxBx = New System.Windows.Forms.TextBox()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabTextBox
        '
        Me.TabTextBox.AcceptsReturn = True
        Me.TabTextBox.AcceptsTab = True
        Me.TabTextBox.Font = New System.Drawing.Font("Consolas", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabTextBox.Location = New System.Drawing.Point(12, 27)
        Me.TabTextBox.Multiline = True
        Me.TabTextBox.Name = "TabTextBox"
        Me.TabTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TabTextBox.Size = New System.Drawing.Size(594, 724)
        Me.TabTextBox.TabIndex = 0
        Me.TabTextBox.Visible = False
        Me.TabTextBox.WordWrap = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.SetupToolStripMenuItem, Me.SetLengthToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(612, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.PrintToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.NewToolStripMenuItem.Text = "New"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save As"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "Page Setup"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectAllToolStripMenuItem, Me.CopyToolStripMenuItem, Me.AddStaffToolStripMenuItem, Me.DividerToolStripMenuItem, Me.RepeatStartToolStripMenuItem, Me.RepeatEndToolStripMenuItem, Me.MeasureToolStripMenuItem, Me.LinesToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'AddStaffToolStripMenuItem
        '
        Me.AddStaffToolStripMenuItem.Name = "AddStaffToolStripMenuItem"
        Me.AddStaffToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.AddStaffToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.AddStaffToolStripMenuItem.Text = "Add Staff"
        '
        'DividerToolStripMenuItem
        '
        Me.DividerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddDividerToolStripMenuItem, Me.RemoveDividerToolStripMenuItem})
        Me.DividerToolStripMenuItem.Name = "DividerToolStripMenuItem"
        Me.DividerToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.DividerToolStripMenuItem.Text = "Divider"
        '
        'AddDividerToolStripMenuItem
        '
        Me.AddDividerToolStripMenuItem.Name = "AddDividerToolStripMenuItem"
        Me.AddDividerToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.AddDividerToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.AddDividerToolStripMenuItem.Text = "Add"
        '
        'RemoveDividerToolStripMenuItem
        '
        Me.RemoveDividerToolStripMenuItem.Name = "RemoveDividerToolStripMenuItem"
        Me.RemoveDividerToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.RemoveDividerToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.RemoveDividerToolStripMenuItem.Text = "Remove"
        '
        'RepeatStartToolStripMenuItem
        '
        Me.RepeatStartToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddRepeatStartToolStripMenuItem, Me.RemoveRepeatStartToolStripMenuItem})
        Me.RepeatStartToolStripMenuItem.Name = "RepeatStartToolStripMenuItem"
        Me.RepeatStartToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.RepeatStartToolStripMenuItem.Text = "Repeat Start"
        '
        'AddRepeatStartToolStripMenuItem
        '
        Me.AddRepeatStartToolStripMenuItem.Name = "AddRepeatStartToolStripMenuItem"
        Me.AddRepeatStartToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.AddRepeatStartToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.AddRepeatStartToolStripMenuItem.Text = "Add"
        '
        'RemoveRepeatStartToolStripMenuItem
        '
        Me.RemoveRepeatStartToolStripMenuItem.Name = "RemoveRepeatStartToolStripMenuItem"
        Me.RemoveRepeatStartToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.RemoveRepeatStartToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.RemoveRepeatStartToolStripMenuItem.Text = "Remove"
        '
        'RepeatEndToolStripMenuItem
        '
        Me.RepeatEndToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddRepeatEndToolStripMenuItem, Me.RemoveRepeatEndToolStripMenuItem})
        Me.RepeatEndToolStripMenuItem.Name = "RepeatEndToolStripMenuItem"
        Me.RepeatEndToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.RepeatEndToolStripMenuItem.Text = "Repeat End"
        '
        'AddRepeatEndToolStripMenuItem
        '
        Me.AddRepeatEndToolStripMenuItem.Name = "AddRepeatEndToolStripMenuItem"
        Me.AddRepeatEndToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.AddRepeatEndToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.AddRepeatEndToolStripMenuItem.Text = "Add"
        '
        'RemoveRepeatEndToolStripMenuItem
        '
        Me.RemoveRepeatEndToolStripMenuItem.Name = "RemoveRepeatEndToolStripMenuItem"
        Me.RemoveRepeatEndToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.RemoveRepeatEndToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.RemoveRepeatEndToolStripMenuItem.Text = "Remove"
        '
        'MeasureToolStripMenuItem
        '
        Me.MeasureToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMeasureToolStripMenuItem1, Me.PasteMeasureToolStripMenuItem})
        Me.MeasureToolStripMenuItem.Name = "MeasureToolStripMenuItem"
        Me.MeasureToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.MeasureToolStripMenuItem.Text = "Measure"
        '
        'CopyMeasureToolStripMenuItem1
        '
        Me.CopyMeasureToolStripMenuItem1.Name = "CopyMeasureToolStripMenuItem1"
        Me.CopyMeasureToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.CopyMeasureToolStripMenuItem1.Size = New System.Drawing.Size(153, 22)
        Me.CopyMeasureToolStripMenuItem1.Text = "Copy"
        '
        'PasteMeasureToolStripMenuItem
        '
        Me.PasteMeasureToolStripMenuItem.Name = "PasteMeasureToolStripMenuItem"
        Me.PasteMeasureToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.PasteMeasureToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.PasteMeasureToolStripMenuItem.Text = "Paste"
        '
        'LinesToolStripMenuItem
        '
        Me.LinesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddLinesToolStripMenuItem, Me.RemoveLineToolStripMenuItem})
        Me.LinesToolStripMenuItem.Name = "LinesToolStripMenuItem"
        Me.LinesToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.LinesToolStripMenuItem.Text = "Lines"
        '
        'AddLinesToolStripMenuItem
        '
        Me.AddLinesToolStripMenuItem.Name = "AddLinesToolStripMenuItem"
        Me.AddLinesToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.AddLinesToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.AddLinesToolStripMenuItem.Text = "Add Lines"
        '
        'RemoveLineToolStripMenuItem
        '
        Me.RemoveLineToolStripMenuItem.Name = "RemoveLineToolStripMenuItem"
        Me.RemoveLineToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.RemoveLineToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.RemoveLineToolStripMenuItem.Text = "Remove Line"
        '
        'SetupToolStripMenuItem
        '
        Me.SetupToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BassToolStripMenuItem, Me.GuitarToolStripMenuItem, Me.CustomToolStripMenuItem, Me.CustomSpacingToolStripMenuItem})
        Me.SetupToolStripMenuItem.Name = "SetupToolStripMenuItem"
        Me.SetupToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.SetupToolStripMenuItem.Text = "Strings"
        '
        'BassToolStripMenuItem
        '
        Me.BassToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FourToolStripMenuItem1, Me.FiveToolStripMenuItem1, Me.SixToolStripMenuItem1, Me.SevenToolStripMenuItem1, Me.EightToolStripMenuItem1, Me.TwelveToolStripMenuItem2})
        Me.BassToolStripMenuItem.Name = "BassToolStripMenuItem"
        Me.BassToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.BassToolStripMenuItem.Text = "Bass"
        '
        'FourToolStripMenuItem1
        '
        Me.FourToolStripMenuItem1.CheckOnClick = True
        Me.FourToolStripMenuItem1.Name = "FourToolStripMenuItem1"
        Me.FourToolStripMenuItem1.Size = New System.Drawing.Size(110, 22)
        Me.FourToolStripMenuItem1.Text = "Four"
        '
        'FiveToolStripMenuItem1
        '
        Me.FiveToolStripMenuItem1.CheckOnClick = True
        Me.FiveToolStripMenuItem1.Name = "FiveToolStripMenuItem1"
        Me.FiveToolStripMenuItem1.Size = New System.Drawing.Size(110, 22)
        Me.FiveToolStripMenuItem1.Text = "Five"
        '
        'SixToolStripMenuItem1
        '
        Me.SixToolStripMenuItem1.CheckOnClick = True
        Me.SixToolStripMenuItem1.Name = "SixToolStripMenuItem1"
        Me.SixToolStripMenuItem1.Size = New System.Drawing.Size(110, 22)
        Me.SixToolStripMenuItem1.Text = "Six"
        '
        'SevenToolStripMenuItem1
        '
        Me.SevenToolStripMenuItem1.CheckOnClick = True
        Me.SevenToolStripMenuItem1.Name = "SevenToolStripMenuItem1"
        Me.SevenToolStripMenuItem1.Size = New System.Drawing.Size(110, 22)
        Me.SevenToolStripMenuItem1.Text = "Seven"
        '
        'EightToolStripMenuItem1
        '
        Me.EightToolStripMenuItem1.CheckOnClick = True
        Me.EightToolStripMenuItem1.Name = "EightToolStripMenuItem1"
        Me.EightToolStripMenuItem1.Size = New System.Drawing.Size(110, 22)
        Me.EightToolStripMenuItem1.Text = "Eight"
        '
        'TwelveToolStripMenuItem2
        '
        Me.TwelveToolStripMenuItem2.CheckOnClick = True
        Me.TwelveToolStripMenuItem2.Name = "TwelveToolStripMenuItem2"
        Me.TwelveToolStripMenuItem2.Size = New System.Drawing.Size(110, 22)
        Me.TwelveToolStripMenuItem2.Text = "Twelve"
        '
        'GuitarToolStripMenuItem
        '
        Me.GuitarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SixToolStripMenuItem2, Me.SevenToolStripMenuItem2, Me.EightToolStripMenuItem, Me.TwelveToolStripMenuItem1})
        Me.GuitarToolStripMenuItem.Name = "GuitarToolStripMenuItem"
        Me.GuitarToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.GuitarToolStripMenuItem.Text = "Guitar"
        '
        'SixToolStripMenuItem2
        '
        Me.SixToolStripMenuItem2.CheckOnClick = True
        Me.SixToolStripMenuItem2.Name = "SixToolStripMenuItem2"
        Me.SixToolStripMenuItem2.Size = New System.Drawing.Size(110, 22)
        Me.SixToolStripMenuItem2.Text = "Six"
        '
        'SevenToolStripMenuItem2
        '
        Me.SevenToolStripMenuItem2.CheckOnClick = True
        Me.SevenToolStripMenuItem2.Name = "SevenToolStripMenuItem2"
        Me.SevenToolStripMenuItem2.Size = New System.Drawing.Size(110, 22)
        Me.SevenToolStripMenuItem2.Text = "Seven"
        '
        'EightToolStripMenuItem
        '
        Me.EightToolStripMenuItem.CheckOnClick = True
        Me.EightToolStripMenuItem.Name = "EightToolStripMenuItem"
        Me.EightToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.EightToolStripMenuItem.Text = "Eight"
        '
        'TwelveToolStripMenuItem1
        '
        Me.TwelveToolStripMenuItem1.CheckOnClick = True
        Me.TwelveToolStripMenuItem1.Name = "TwelveToolStripMenuItem1"
        Me.TwelveToolStripMenuItem1.Size = New System.Drawing.Size(110, 22)
        Me.TwelveToolStripMenuItem1.Text = "Twelve"
        '
        'CustomToolStripMenuItem
        '
        Me.CustomToolStripMenuItem.Name = "CustomToolStripMenuItem"
        Me.CustomToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.CustomToolStripMenuItem.Text = "Custom Strings"
        '
        'CustomSpacingToolStripMenuItem
        '
        Me.CustomSpacingToolStripMenuItem.Name = "CustomSpacingToolStripMenuItem"
        Me.CustomSpacingToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.CustomSpacingToolStripMenuItem.Text = "Custom Spacing"
        '
        'SetLengthToolStripMenuItem
        '
        Me.SetLengthToolStripMenuItem.Name = "SetLengthToolStripMenuItem"
        Me.SetLengthToolStripMenuItem.Size = New System.Drawing.Size(70, 20)
        Me.SetLengthToolStripMenuItem.Text = "Set Width"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem1, Me.AboutToolStripMenuItem, Me.RegisterToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(116, 22)
        Me.HelpToolStripMenuItem1.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'RegisterToolStripMenuItem
        '
        Me.RegisterToolStripMenuItem.Name = "RegisterToolStripMenuItem"
        Me.RegisterToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.RegisterToolStripMenuItem.Text = "Register"
        '
        'PipeTxtBox
        '
        Me.PipeTxtBox.Enabled = False
        Me.PipeTxtBox.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PipeTxtBox.Location = New System.Drawing.Point(183, 51)
        Me.PipeTxtBox.Multiline = True
        Me.PipeTxtBox.Name = "PipeTxtBox"
        Me.PipeTxtBox.Size = New System.Drawing.Size(38, 22)
        Me.PipeTxtBox.TabIndex = 4
        Me.PipeTxtBox.Text = "|"
        Me.PipeTxtBox.Visible = False
        '
        'StringsLbl
        '
        Me.StringsLbl.AutoSize = True
        Me.StringsLbl.Location = New System.Drawing.Point(285, 11)
        Me.StringsLbl.Name = "StringsLbl"
        Me.StringsLbl.Size = New System.Drawing.Size(13, 13)
        Me.StringsLbl.TabIndex = 5
        Me.StringsLbl.Text = "6"
        Me.StringsLbl.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'ChangeLbl
        '
        Me.ChangeLbl.AutoSize = True
        Me.ChangeLbl.Location = New System.Drawing.Point(304, 11)
        Me.ChangeLbl.Name = "ChangeLbl"
        Me.ChangeLbl.Size = New System.Drawing.Size(13, 13)
        Me.ChangeLbl.TabIndex = 12
        Me.ChangeLbl.Text = "0"
        Me.ChangeLbl.Visible = False
        '
        'DashTxtBox
        '
        Me.DashTxtBox.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DashTxtBox.Location = New System.Drawing.Point(183, 79)
        Me.DashTxtBox.Name = "DashTxtBox"
        Me.DashTxtBox.Size = New System.Drawing.Size(45, 20)
        Me.DashTxtBox.TabIndex = 13
        Me.DashTxtBox.Text = "-"
        Me.DashTxtBox.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'FileNameLbl
        '
        Me.FileNameLbl.AutoSize = True
        Me.FileNameLbl.Location = New System.Drawing.Point(323, 11)
        Me.FileNameLbl.Name = "FileNameLbl"
        Me.FileNameLbl.Size = New System.Drawing.Size(0, 13)
        Me.FileNameLbl.TabIndex = 18
        Me.FileNameLbl.Visible = False
        '
        'StringNumTextBox
        '
        Me.StringNumTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.StringNumTextBox.CausesValidation = False
        Me.StringNumTextBox.Location = New System.Drawing.Point(300, 413)
        Me.StringNumTextBox.Name = "StringNumTextBox"
        Me.StringNumTextBox.Size = New System.Drawing.Size(17, 13)
        Me.StringNumTextBox.TabIndex = 19
        Me.StringNumTextBox.TabStop = False
        Me.StringNumTextBox.Visible = False
        '
        'btnAltPlay
        '
        Me.btnAltPlay.Location = New System.Drawing.Point(201, 777)
        Me.btnAltPlay.Name = "btnAltPlay"
        Me.btnAltPlay.Size = New System.Drawing.Size(75, 23)
        Me.btnAltPlay.TabIndex = 21
        Me.btnAltPlay.Text = "Play"
        Me.btnAltPlay.UseVisualStyleBackColor = True
        Me.btnAltPlay.Visible = False
        '
        'btnStop
        '
        Me.btnStop.Location = New System.Drawing.Point(351, 777)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(75, 23)
        Me.btnStop.TabIndex = 22
        Me.btnStop.Text = "Stop"
        Me.btnStop.UseVisualStyleBackColor = True
        Me.btnStop.Visible = False
        '
        'SpaceTextBox
        '
        Me.SpaceTextBox.Font = New System.Drawing.Font("Consolas", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpaceTextBox.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.SpaceTextBox.Location = New System.Drawing.Point(183, 105)
        Me.SpaceTextBox.Name = "SpaceTextBox"
        Me.SpaceTextBox.Size = New System.Drawing.Size(100, 23)
        Me.SpaceTextBox.TabIndex = 28
        Me.SpaceTextBox.Text = "  "
        Me.SpaceTextBox.Visible = False
        Me.SpaceTextBox.WordWrap = False
        '
        'VerTextBox
        '
        Me.VerTextBox.Location = New System.Drawing.Point(24, 79)
        Me.VerTextBox.Name = "VerTextBox"
        Me.VerTextBox.Size = New System.Drawing.Size(100, 20)
        Me.VerTextBox.TabIndex = 29
        Me.VerTextBox.Visible = False
        '
        'FourStringBassNotesTextBox
        '
        Me.FourStringBassNotesTextBox.Location = New System.Drawing.Point(183, 134)
        Me.FourStringBassNotesTextBox.Name = "FourStringBassNotesTextBox"
        Me.FourStringBassNotesTextBox.Size = New System.Drawing.Size(100, 20)
        Me.FourStringBassNotesTextBox.TabIndex = 31
        Me.FourStringBassNotesTextBox.Text = "GDAE"
        Me.FourStringBassNotesTextBox.Visible = False
        '
        'SixStringGuitarNotesTextBox
        '
        Me.SixStringGuitarNotesTextBox.Location = New System.Drawing.Point(183, 294)
        Me.SixStringGuitarNotesTextBox.Name = "SixStringGuitarNotesTextBox"
        Me.SixStringGuitarNotesTextBox.Size = New System.Drawing.Size(100, 20)
        Me.SixStringGuitarNotesTextBox.TabIndex = 32
        Me.SixStringGuitarNotesTextBox.Text = "eBGDAE"
        Me.SixStringGuitarNotesTextBox.Visible = False
        '
        'TempTextBox
        '
        Me.TempTextBox.Location = New System.Drawing.Point(24, 51)
        Me.TempTextBox.Name = "TempTextBox"
        Me.TempTextBox.Size = New System.Drawing.Size(100, 20)
        Me.TempTextBox.TabIndex = 33
        Me.TempTextBox.Visible = False
        '
        'FiveStringBassNotesTextBox
        '
        Me.FiveStringBassNotesTextBox.Location = New System.Drawing.Point(183, 161)
        Me.FiveStringBassNotesTextBox.Name = "FiveStringBassNotesTextBox"
        Me.FiveStringBassNotesTextBox.Size = New System.Drawing.Size(100, 20)
        Me.FiveStringBassNotesTextBox.TabIndex = 34
        Me.FiveStringBassNotesTextBox.Text = "GDAEB"
        Me.FiveStringBassNotesTextBox.Visible = False
        '
        'SixStringBassNotesTextBox
        '
        Me.SixStringBassNotesTextBox.Location = New System.Drawing.Point(183, 188)
        Me.SixStringBassNotesTextBox.Name = "SixStringBassNotesTextBox"
        Me.SixStringBassNotesTextBox.Size = New System.Drawing.Size(100, 20)
        Me.SixStringBassNotesTextBox.TabIndex = 35
        Me.SixStringBassNotesTextBox.Text = "CGDAEB"
        Me.SixStringBassNotesTextBox.Visible = False
        '
        'SevenStringBassNotesTextBox
        '
        Me.SevenStringBassNotesTextBox.Location = New System.Drawing.Point(183, 214)
        Me.SevenStringBassNotesTextBox.Name = "SevenStringBassNotesTextBox"
        Me.SevenStringBassNotesTextBox.Size = New System.Drawing.Size(100, 20)
        Me.SevenStringBassNotesTextBox.TabIndex = 36
        Me.SevenStringBassNotesTextBox.Text = "FCGDAEB"
        Me.SevenStringBassNotesTextBox.Visible = False
        '
        'EightStringBassNotesTextBox
        '
        Me.EightStringBassNotesTextBox.Location = New System.Drawing.Point(183, 241)
        Me.EightStringBassNotesTextBox.Name = "EightStringBassNotesTextBox"
        Me.EightStringBassNotesTextBox.Size = New System.Drawing.Size(100, 20)
        Me.EightStringBassNotesTextBox.TabIndex = 37
        Me.EightStringBassNotesTextBox.Text = "GgDdAaEe"
        Me.EightStringBassNotesTextBox.Visible = False
        '
        'TwelveStringBassNotesTextBox
        '
        Me.TwelveStringBassNotesTextBox.Location = New System.Drawing.Point(183, 268)
        Me.TwelveStringBassNotesTextBox.Name = "TwelveStringBassNotesTextBox"
        Me.TwelveStringBassNotesTextBox.Size = New System.Drawing.Size(100, 20)
        Me.TwelveStringBassNotesTextBox.TabIndex = 38
        Me.TwelveStringBassNotesTextBox.Text = "GggDddAaaEee"
        Me.TwelveStringBassNotesTextBox.Visible = False
        '
        'SevenStringGuitarNotesTextBox
        '
        Me.SevenStringGuitarNotesTextBox.Location = New System.Drawing.Point(183, 321)
        Me.SevenStringGuitarNotesTextBox.Name = "SevenStringGuitarNotesTextBox"
        Me.SevenStringGuitarNotesTextBox.Size = New System.Drawing.Size(100, 20)
        Me.SevenStringGuitarNotesTextBox.TabIndex = 39
        Me.SevenStringGuitarNotesTextBox.Text = "eBGDAEB"
        Me.SevenStringGuitarNotesTextBox.Visible = False
        '
        'EightStringGuitarNotesTextBox
        '
        Me.EightStringGuitarNotesTextBox.Location = New System.Drawing.Point(183, 348)
        Me.EightStringGuitarNotesTextBox.Name = "EightStringGuitarNotesTextBox"
        Me.EightStringGuitarNotesTextBox.Size = New System.Drawing.Size(100, 20)
        Me.EightStringGuitarNotesTextBox.TabIndex = 40
        Me.EightStringGuitarNotesTextBox.Text = "eBGDAEBF"
        Me.EightStringGuitarNotesTextBox.Visible = False
        '
        'TwelveStringGuitarNotesTextBox
        '
        Me.TwelveStringGuitarNotesTextBox.Location = New System.Drawing.Point(183, 375)
        Me.TwelveStringGuitarNotesTextBox.Name = "TwelveStringGuitarNotesTextBox"
        Me.TwelveStringGuitarNotesTextBox.Size = New System.Drawing.Size(100, 20)
        Me.TwelveStringGuitarNotesTextBox.TabIndex = 41
        Me.TwelveStringGuitarNotesTextBox.Text = "eeBBgGdDaAeE"
        Me.TwelveStringGuitarNotesTextBox.Visible = False
        '
        'StaffLengthTextBox
        '
        Me.StaffLengthTextBox.Location = New System.Drawing.Point(24, 105)
        Me.StaffLengthTextBox.Name = "StaffLengthTextBox"
        Me.StaffLengthTextBox.Size = New System.Drawing.Size(100, 20)
        Me.StaffLengthTextBox.TabIndex = 42
        Me.StaffLengthTextBox.Text = "71"
        Me.StaffLengthTextBox.Visible = False
        '
        'LineTextBox
        '
        Me.LineTextBox.Location = New System.Drawing.Point(24, 132)
        Me.LineTextBox.Name = "LineTextBox"
        Me.LineTextBox.Size = New System.Drawing.Size(100, 20)
        Me.LineTextBox.TabIndex = 43
        Me.LineTextBox.Visible = False
        '
        'EndOfLineTextBox
        '
        Me.EndOfLineTextBox.Location = New System.Drawing.Point(24, 160)
        Me.EndOfLineTextBox.Name = "EndOfLineTextBox"
        Me.EndOfLineTextBox.Size = New System.Drawing.Size(100, 20)
        Me.EndOfLineTextBox.TabIndex = 44
        Me.EndOfLineTextBox.Visible = False
        '
        'BlankLineTextBox
        '
        Me.BlankLineTextBox.Location = New System.Drawing.Point(24, 187)
        Me.BlankLineTextBox.Name = "BlankLineTextBox"
        Me.BlankLineTextBox.Size = New System.Drawing.Size(100, 20)
        Me.BlankLineTextBox.TabIndex = 45
        Me.BlankLineTextBox.TabStop = False
        Me.BlankLineTextBox.Text = "1"
        Me.BlankLineTextBox.Visible = False
        '
        'MusicKeyTextBox
        '
        Me.MusicKeyTextBox.Location = New System.Drawing.Point(24, 214)
        Me.MusicKeyTextBox.Name = "MusicKeyTextBox"
        Me.MusicKeyTextBox.Size = New System.Drawing.Size(100, 20)
        Me.MusicKeyTextBox.TabIndex = 46
        Me.MusicKeyTextBox.Visible = False
        '
        'StopShowingTextBox
        '
        Me.StopShowingTextBox.Location = New System.Drawing.Point(24, 240)
        Me.StopShowingTextBox.Name = "StopShowingTextBox"
        Me.StopShowingTextBox.Size = New System.Drawing.Size(100, 20)
        Me.StopShowingTextBox.TabIndex = 47
        Me.StopShowingTextBox.Text = "0"
        Me.StopShowingTextBox.Visible = False
        '
        'CustomTextBox1
        '
        Me.CustomTextBox1.Location = New System.Drawing.Point(326, 53)
        Me.CustomTextBox1.Name = "CustomTextBox1"
        Me.CustomTextBox1.Size = New System.Drawing.Size(100, 20)
        Me.CustomTextBox1.TabIndex = 48
        Me.CustomTextBox1.Visible = False
        '
        'CustomTextBox2
        '
        Me.CustomTextBox2.Location = New System.Drawing.Point(326, 108)
        Me.CustomTextBox2.Name = "CustomTextBox2"
        Me.CustomTextBox2.Size = New System.Drawing.Size(100, 20)
        Me.CustomTextBox2.TabIndex = 49
        Me.CustomTextBox2.Visible = False
        '
        'CustomTextBox3
        '
        Me.CustomTextBox3.Location = New System.Drawing.Point(326, 160)
        Me.CustomTextBox3.Name = "CustomTextBox3"
        Me.CustomTextBox3.Size = New System.Drawing.Size(99, 20)
        Me.CustomTextBox3.TabIndex = 50
        Me.CustomTextBox3.Visible = False
        '
        'CustomTextBox4
        '
        Me.CustomTextBox4.Location = New System.Drawing.Point(326, 216)
        Me.CustomTextBox4.Name = "CustomTextBox4"
        Me.CustomTextBox4.Size = New System.Drawing.Size(100, 20)
        Me.CustomTextBox4.TabIndex = 51
        Me.CustomTextBox4.Visible = False
        '
        'CustomTextBox5
        '
        Me.CustomTextBox5.Location = New System.Drawing.Point(326, 268)
        Me.CustomTextBox5.Name = "CustomTextBox5"
        Me.CustomTextBox5.Size = New System.Drawing.Size(100, 20)
        Me.CustomTextBox5.TabIndex = 52
        Me.CustomTextBox5.Visible = False
        '
        'CustomSharpFlat1
        '
        Me.CustomSharpFlat1.Location = New System.Drawing.Point(326, 79)
        Me.CustomSharpFlat1.Name = "CustomSharpFlat1"
        Me.CustomSharpFlat1.Size = New System.Drawing.Size(100, 20)
        Me.CustomSharpFlat1.TabIndex = 53
        Me.CustomSharpFlat1.Visible = False
        '
        'CustomSharpFlat2
        '
        Me.CustomSharpFlat2.Location = New System.Drawing.Point(326, 134)
        Me.CustomSharpFlat2.Name = "CustomSharpFlat2"
        Me.CustomSharpFlat2.Size = New System.Drawing.Size(99, 20)
        Me.CustomSharpFlat2.TabIndex = 54
        Me.CustomSharpFlat2.Visible = False
        '
        'CustomSharpFlat3
        '
        Me.CustomSharpFlat3.Location = New System.Drawing.Point(326, 190)
        Me.CustomSharpFlat3.Name = "CustomSharpFlat3"
        Me.CustomSharpFlat3.Size = New System.Drawing.Size(99, 20)
        Me.CustomSharpFlat3.TabIndex = 55
        Me.CustomSharpFlat3.Visible = False
        '
        'CustomSharpFlat4
        '
        Me.CustomSharpFlat4.Location = New System.Drawing.Point(327, 242)
        Me.CustomSharpFlat4.Name = "CustomSharpFlat4"
        Me.CustomSharpFlat4.Size = New System.Drawing.Size(99, 20)
        Me.CustomSharpFlat4.TabIndex = 56
        Me.CustomSharpFlat4.Visible = False
        '
        'CustomSharpFlat5
        '
        Me.CustomSharpFlat5.Location = New System.Drawing.Point(326, 294)
        Me.CustomSharpFlat5.Name = "CustomSharpFlat5"
        Me.CustomSharpFlat5.Size = New System.Drawing.Size(100, 20)
        Me.CustomSharpFlat5.TabIndex = 57
        Me.CustomSharpFlat5.Visible = False
        '
        'RepeatStartTextBox
        '
        Me.RepeatStartTextBox.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RepeatStartTextBox.Location = New System.Drawing.Point(234, 51)
        Me.RepeatStartTextBox.Name = "RepeatStartTextBox"
        Me.RepeatStartTextBox.Size = New System.Drawing.Size(17, 20)
        Me.RepeatStartTextBox.TabIndex = 58
        Me.RepeatStartTextBox.Text = "|:"
        Me.RepeatStartTextBox.Visible = False
        '
        'RepeatEndTextBox
        '
        Me.RepeatEndTextBox.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RepeatEndTextBox.Location = New System.Drawing.Point(268, 52)
        Me.RepeatEndTextBox.Name = "RepeatEndTextBox"
        Me.RepeatEndTextBox.Size = New System.Drawing.Size(15, 20)
        Me.RepeatEndTextBox.TabIndex = 59
        Me.RepeatEndTextBox.Text = ":|"
        Me.RepeatEndTextBox.Visible = False
        '
        'DoubleDashTextBox
        '
        Me.DoubleDashTextBox.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DoubleDashTextBox.Location = New System.Drawing.Point(242, 81)
        Me.DoubleDashTextBox.Name = "DoubleDashTextBox"
        Me.DoubleDashTextBox.Size = New System.Drawing.Size(33, 20)
        Me.DoubleDashTextBox.TabIndex = 60
        Me.DoubleDashTextBox.Text = "--"
        Me.DoubleDashTextBox.Visible = False
        '
        'TabTextBoxSave
        '
        Me.TabTextBoxSave.Font = New System.Drawing.Font("Consolas", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabTextBoxSave.Location = New System.Drawing.Point(12, 401)
        Me.TabTextBoxSave.Multiline = True
        Me.TabTextBoxSave.Name = "TabTextBoxSave"
        Me.TabTextBoxSave.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TabTextBoxSave.Size = New System.Drawing.Size(594, 172)
        Me.TabTextBoxSave.TabIndex = 61
        Me.TabTextBoxSave.Visible = False
        Me.TabTextBoxSave.WordWrap = False
        '
        'TopOfSheetLinesTxBx
        '
        Me.TopOfSheetLinesTxBx.Location = New System.Drawing.Point(325, 320)
        Me.TopOfSheetLinesTxBx.Name = "TopOfSheetLinesTxBx"
        Me.TopOfSheetLinesTxBx.Size = New System.Drawing.Size(100, 20)
        Me.TopOfSheetLinesTxBx.TabIndex = 62
        Me.TopOfSheetLinesTxBx.Visible = False
        '
        'LinesBetweenStaffsTxBx
        '
        Me.LinesBetweenStaffsTxBx.Location = New System.Drawing.Point(325, 348)
        Me.LinesBetweenStaffsTxBx.Name = "LinesBetweenStaffsTxBx"
        Me.LinesBetweenStaffsTxBx.Size = New System.Drawing.Size(100, 20)
        Me.LinesBetweenStaffsTxBx.TabIndex = 63
        Me.LinesBetweenStaffsTxBx.Visible = False
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(612, 812)
        Me.Controls.Add(Me.LinesBetweenStaffsTxBx)
        Me.Controls.Add(Me.TopOfSheetLinesTxBx)
        Me.Controls.Add(Me.TabTextBoxSave)
        Me.Controls.Add(Me.DoubleDashTextBox)
        Me.Controls.Add(Me.RepeatEndTextBox)
        Me.Controls.Add(Me.RepeatStartTextBox)
        Me.Controls.Add(Me.CustomSharpFlat5)
        Me.Controls.Add(Me.CustomSharpFlat4)
        Me.Controls.Add(Me.CustomSharpFlat3)
        Me.Controls.Add(Me.CustomSharpFlat2)
        Me.Controls.Add(Me.CustomSharpFlat1)
        Me.Controls.Add(Me.CustomTextBox5)
        Me.Controls.Add(Me.CustomTextBox4)
        Me.Controls.Add(Me.CustomTextBox3)
        Me.Controls.Add(Me.CustomTextBox2)
        Me.Controls.Add(Me.CustomTextBox1)
        Me.Controls.Add(Me.StopShowingTextBox)
        Me.Controls.Add(Me.MusicKeyTextBox)
        Me.Controls.Add(Me.BlankLineTextBox)
        Me.Controls.Add(Me.EndOfLineTextBox)
        Me.Controls.Add(Me.LineTextBox)
        Me.Controls.Add(Me.StaffLengthTextBox)
        Me.Controls.Add(Me.TwelveStringGuitarNotesTextBox)
        Me.Controls.Add(Me.EightStringGuitarNotesTextBox)
        Me.Controls.Add(Me.SevenStringGuitarNotesTextBox)
        Me.Controls.Add(Me.TwelveStringBassNotesTextBox)
        Me.Controls.Add(Me.EightStringBassNotesTextBox)
        Me.Controls.Add(Me.SevenStringBassNotesTextBox)
        Me.Controls.Add(Me.SixStringBassNotesTextBox)
        Me.Controls.Add(Me.FiveStringBassNotesTextBox)
        Me.Controls.Add(Me.TempTextBox)
        Me.Controls.Add(Me.SixStringGuitarNotesTextBox)
        Me.Controls.Add(Me.FourStringBassNotesTextBox)
        Me.Controls.Add(Me.VerTextBox)
        Me.Controls.Add(Me.SpaceTextBox)
        Me.Controls.Add(Me.btnStop)
        Me.Controls.Add(Me.btnAltPlay)
        Me.Controls.Add(Me.StringNumTextBox)
        Me.Controls.Add(Me.FileNameLbl)
        Me.Controls.Add(Me.DashTxtBox)
        Me.Controls.Add(Me.ChangeLbl)
        Me.Controls.Add(Me.StringsLbl)
        Me.Controls.Add(Me.PipeTxtBox)
        Me.Controls.Add(Me.TabTextBox)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "FormMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
