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
    Dim SevenGuiter As Boolean = False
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
    Dim Blank_Lines_At_Top As String = CStr(0)
    Dim Blank_Lines_Between_Staffs As String = CStr(0)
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

End Class
