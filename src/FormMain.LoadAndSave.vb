' Starts the main tab editor and writes its tabs to disk. On load it restores the saved window
' state and position, reads the key file that decides which instrument layouts get fret buttons,
' and loads custom tunings and layout defaults from the settings store. It then sets the
' instrument menu and tuning fields from the stored string code. Saving copies the editor text
' into a second text box, inserts one padded header line after the first TabWidth + 6 characters
' and writes the result; SaveFile reuses the current path and SaveFileAs asks for one. ChangeLbl
' holds "0" after a load or a completed save and "1" when Save As is cancelled.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region "Loading Form"

    ''' <summary>
    ''' Runs once when the form loads, and the order matters. GetTopLeftPos must fill PSize, PX and
    ''' PY before the window is placed. GetMusicKey must set the per-layout flags and fret counts
    ''' before the Select Case below reads them. Any runtime error jumps to Err_Main, which shows
    ''' one message and skips every later step, so a failure early on leaves menus and fields partly
    ''' set.
    ''' </summary>
    Private Sub FormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo Err_Main
        Dim Str As String = ""
        ' TabWidth comes from the staff length box's current text by implicit conversion. SaveFile
        ' and SaveFileAs use it to place and pad the header line.
        TabWidth = StaffLengthTextBox.Text
        ShowButtons = False
        Call GetTopLeftPos()
        ' PSize holds the stored FormWindowState number, such as 0 for Normal or 2 for Maximized,
        ' as written by SaveTopLeftPos.
        Me.WindowState = CShort(PSize)
        ' Only X and Y are applied; the zero width and height are ignored, keeping the designed
        ' size. Manual keeps Mono from centring the form again after Load.
        Me.StartPosition = FormStartPosition.Manual
        Me.SetBounds(PX, PY, 0, 0, BoundsSpecified.X Or BoundsSpecified.Y)
        ' VerTextBox carries the Version value that both save routines write into each file's
        ' header.
        VerTextBox.Text = Version
        Call GetMusicKey()
        ' Binds the page setup dialog to the print document and sets all four margins to 25.
        ' PageSettings measures margins in hundredths of an inch.
        With PageSetupDialog1
            .Document = PrintDocument1
            .PageSettings = PrintDocument1.DefaultPageSettings
            .PageSettings.Margins.Left = 25
            .PageSettings.Margins.Right = 25
            .PageSettings.Margins.Top = 25
            .PageSettings.Margins.Bottom = 25
        End With
        ' Copies the adjusted settings back so printing and preview start with these margins.
        PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
        DisableBox = False
        TabTextBox.SelectionStart = 0
        ' Every instrument menu item is cleared here; the Select Case further down checks only the
        ' items that match the stored layout.
        EditToolStripMenuItem.Enabled = False
        SetupToolStripMenuItem.Enabled = True
        NewToolStripMenuItem.Enabled = False
        SaveToolStripMenuItem.Enabled = False
        SaveAsToolStripMenuItem.Enabled = False
        PrintPreviewToolStripMenuItem.Enabled = False
        PrintToolStripMenuItem.Enabled = False
        CustomToolStripMenuItem.Enabled = False
        FourToolStripMenuItem1.Checked = False
        FiveToolStripMenuItem1.Checked = False
        SixToolStripMenuItem1.Checked = False
        SevenToolStripMenuItem1.Checked = False
        EightToolStripMenuItem.Checked = False
        TwelveToolStripMenuItem1.Checked = False
        SixToolStripMenuItem2.Checked = False
        SevenToolStripMenuItem2.Checked = False
        EightToolStripMenuItem1.Checked = False
        TwelveToolStripMenuItem2.Checked = False
        BassToolStripMenuItem.Checked = False
        GuitarToolStripMenuItem.Checked = False
        CustomToolStripMenuItem.Checked = False
        FourToolStripMenuItem1.Enabled = False
        FiveToolStripMenuItem1.Enabled = False
        SixToolStripMenuItem1.Enabled = False
        SevenToolStripMenuItem1.Enabled = False
        EightToolStripMenuItem.Enabled = False
        TwelveToolStripMenuItem1.Enabled = False
        SixToolStripMenuItem2.Enabled = False
        SevenToolStripMenuItem2.Enabled = False
        EightToolStripMenuItem1.Enabled = False
        TwelveToolStripMenuItem2.Enabled = False
        ' The stored layout code defaults to "6G" when no value exists, and it drives both the
        ' custom block and the Select Case below.
        StringsLbl.Text = GetSetting("Tab Writer", "Defaults", "StringNumber", "6G")
        ' Mono gives back "" for a setting of only spaces, so each marks row is padded to its tuning.
        CustomTextBox1.Text = GetSetting("Tab Writer", "Defaults", "Custom1", "")
        CustomSharpFlat1.Text = LSet(GetSetting("Tab Writer", "Defaults", "Custom1SharpFlat", ""), Len(CustomTextBox1.Text))
        CustomTextBox2.Text = GetSetting("Tab Writer", "Defaults", "Custom2", "")
        CustomSharpFlat2.Text = LSet(GetSetting("Tab Writer", "Defaults", "Custom2SharpFlat", ""), Len(CustomTextBox2.Text))
        CustomTextBox3.Text = GetSetting("Tab Writer", "Defaults", "Custom3", "")
        CustomSharpFlat3.Text = LSet(GetSetting("Tab Writer", "Defaults", "Custom3SharpFlat", ""), Len(CustomTextBox3.Text))
        CustomTextBox4.Text = GetSetting("Tab Writer", "Defaults", "Custom4", "")
        CustomSharpFlat4.Text = LSet(GetSetting("Tab Writer", "Defaults", "Custom4SharpFlat", ""), Len(CustomTextBox4.Text))
        ' Each ButtonN setting defaults to "0" and is later compared with True to pick which of
        ' the four custom tunings is selected on FormCustom.
        Button1 = GetSetting("Tab Writer", "Defaults", "Button1", "0")
        Button2 = GetSetting("Tab Writer", "Defaults", "Button2", "0")
        Button3 = GetSetting("Tab Writer", "Defaults", "Button3", "0")
        Button4 = GetSetting("Tab Writer", "Defaults", "Button4", "0")
        ' These two defaults are read under the application name TabWriter, not Tab Writer, so any
        ' code that saves them must use that name. Each is lowered by one right after: the default
        ' 5 becomes 4 and 4 becomes 3. SaveFile writes the lowered numbers into the header.
        Blank_Lines_At_Top = GetSetting("TabWriter", "Defaults", "BLAT", "5")
        Blank_Lines_Between_Staffs = GetSetting("TabWriter", "Defaults", "BLBS", "4")
        Blank_Lines_At_Top = CDbl(Blank_Lines_At_Top) - 1
        Blank_Lines_Between_Staffs = CDbl(Blank_Lines_Between_Staffs) - 1
        ' Each radio button is set to True or False explicitly, so FormCustom reflects the stored
        ' flags whatever state it held before.
        If Button1 = True Then
            FormCustom.CustomRadioButton1.Checked = True
        Else
            FormCustom.CustomRadioButton1.Checked = False
        End If
        If Button2 = True Then
            FormCustom.CustomRadioButton2.Checked = True
        Else
            FormCustom.CustomRadioButton2.Checked = False
        End If

        If Button3 = True Then
            FormCustom.CustomRadioButton3.Checked = True
        Else
            FormCustom.CustomRadioButton3.Checked = False
        End If
        If Button4 = True Then
            FormCustom.CustomRadioButton4.Checked = True
        Else
            FormCustom.CustomRadioButton4.Checked = False
        End If

        ' For a custom layout, the four stored tunings are copied into FormCustom, and the one
        ' whose radio button is checked becomes the active tuning in CustomTextBox5. The checks
        ' run from 1 to 4, so if more than one button reads as checked, the highest number wins.
        If StringsLbl.Text = "CS" Then
            StringNumTextBox.Text = "CS"
            InstType = "C"
            With FormCustom
                .TextBox1.Text = CustomTextBox1.Text
                .TextBox1SharpFlat.Text = CustomSharpFlat1.Text
                .TextBox2.Text = CustomTextBox2.Text
                .TextBox2SharpFlat.Text = CustomSharpFlat2.Text
                .TextBox3.Text = CustomTextBox3.Text
                .TextBox3SharpFlat.Text = CustomSharpFlat3.Text
                .TextBox4.Text = CustomTextBox4.Text
                .TextBox4SharpFlat.Text = CustomSharpFlat4.Text
            End With
            If FormCustom.CustomRadioButton1.Checked = True Then
                CustomTextBox5.Text = FormCustom.TextBox1.Text
                CustomSharpFlat5.Text = FormCustom.TextBox1SharpFlat.Text
            End If
            If FormCustom.CustomRadioButton2.Checked = True Then
                CustomTextBox5.Text = FormCustom.TextBox2.Text
                CustomSharpFlat5.Text = FormCustom.TextBox2SharpFlat.Text
            End If
            If FormCustom.CustomRadioButton3.Checked = True Then
                CustomTextBox5.Text = FormCustom.TextBox3.Text
                CustomSharpFlat5.Text = FormCustom.TextBox3SharpFlat.Text
            End If
            If FormCustom.CustomRadioButton4.Checked = True Then
                CustomTextBox5.Text = FormCustom.TextBox4.Text
                CustomSharpFlat5.Text = FormCustom.TextBox4SharpFlat.Text
            End If
            ' Note takes the first character of the active tuning; with an empty tuning it is an
            ' empty string.
            CustomTextBox5.SelectionStart = 0
            CustomTextBox5.SelectionLength = 1
            Note = CustomTextBox5.SelectedText
        End If
        StopShowingTextBox.Text = GetSetting("Tab Writer", "Defaults", "ShowReadme", "0")
        StopShowingTextBox.Text = "1"
        ' FormCustom gets the four stored tunings again here for every layout, not only custom, so
        ' the custom dialog shows the saved values whatever layout was loaded.
        With FormCustom
            .TextBox1.Text = CustomTextBox1.Text
            .TextBox1SharpFlat.Text = CustomSharpFlat1.Text
            .TextBox2.Text = CustomTextBox2.Text
            .TextBox2SharpFlat.Text = CustomSharpFlat2.Text
            .TextBox3.Text = CustomTextBox3.Text
            .TextBox3SharpFlat.Text = CustomSharpFlat3.Text
            .TextBox4.Text = CustomTextBox4.Text
            .TextBox4SharpFlat.Text = CustomSharpFlat4.Text
        End With
        ' Maps the stored code to the instrument state. Single-character forms and "X " are
        ' normalised; for example, a stored "6" becomes "6G", checks Guitar and Six, and sets Note
        ' to "e". Fret buttons are turned on and numoffret set only when the key file enabled that
        ' layout; otherwise ShowButtons stays False and numoffret stays 0 from GetMusicKey. A code
        ' that matches no case leaves every instrument item unchecked and InstType unchanged.
        Str = StringsLbl.Text
        Select Case Str
            Case Is = "CS"
                StringsLbl.Text = "CS"
                StringNumTextBox.Text = "CS"
                InstType = "C"
                CustomToolStripMenuItem.Checked = True
            Case Is = "4", "4B"
                StringsLbl.Text = "4B"
                StringNumTextBox.Text = "4B"
                InstType = "B"
                BassToolStripMenuItem.Checked = True
                FourToolStripMenuItem1.Checked = True
                Note = "G"
                If fourB = True Then
                    ShowButtons = True
                    numoffret = fourBfrets
                End If
                ' Only the four-string bass case fills PlayingNotes, taking it from
                ' FourStringBassNotesTextBox.
                PlayingNotes = FourStringBassNotesTextBox.Text
            Case Is = "5", "5B"
                StringsLbl.Text = "5B"
                StringNumTextBox.Text = "5B"
                InstType = "B"
                BassToolStripMenuItem.Checked = True
                FiveToolStripMenuItem1.Checked = True
                Note = "G"
                If fiveB = True Then
                    ShowButtons = True
                    numoffret = fiveBfrets
                End If
            Case Is = "6B"
                StringsLbl.Text = "6B"
                StringNumTextBox.Text = "6B"
                InstType = "B"
                BassToolStripMenuItem.Checked = True
                SixToolStripMenuItem1.Checked = True
                Note = "C"
                If sixB = True Then
                    ShowButtons = True
                    numoffret = sixBfrets
                End If
            Case Is = "6", "6G"
                StringsLbl.Text = "6G"
                StringNumTextBox.Text = "6G"
                InstType = "G"
                GuitarToolStripMenuItem.Checked = True
                SixToolStripMenuItem2.Checked = True
                Note = "e"
                If sixG = True Then
                    ShowButtons = True
                    numoffret = sixGfrets
                End If
            Case Is = "7B"
                StringsLbl.Text = "7B"
                StringNumTextBox.Text = "7B"
                InstType = "B"
                BassToolStripMenuItem.Checked = True
                SevenToolStripMenuItem1.Checked = True
                Note = "F"
                If sevenB = True Then
                    ShowButtons = True
                    numoffret = sevenBfrets
                End If
            Case Is = "7", "7G"
                StringsLbl.Text = "7G"
                StringNumTextBox.Text = "7G"
                InstType = "G"
                GuitarToolStripMenuItem.Checked = True
                SevenToolStripMenuItem2.Checked = True
                Note = "e"
                If sevenG = True Then
                    ShowButtons = True
                    numoffret = sevenGfrets
                End If
            Case Is = "8B"
                StringsLbl.Text = "8B"
                StringNumTextBox.Text = "8B"
                InstType = "B"
                BassToolStripMenuItem.Checked = True
                EightToolStripMenuItem1.Checked = True
                Note = "G"
                If eightB = True Then
                    ShowButtons = True
                    numoffret = eightBfrets
                End If
            Case Is = "8G"
                StringsLbl.Text = "8G"
                StringNumTextBox.Text = "8G"
                InstType = "G"
                GuitarToolStripMenuItem.Checked = True
                EightToolStripMenuItem.Checked = True
                Note = "e"
                If eightG = True Then
                    ShowButtons = True
                    numoffret = eightGfrets
                End If
            Case Is = "XB"
                StringsLbl.Text = "XB"
                StringNumTextBox.Text = "XB"
                InstType = "B"
                BassToolStripMenuItem.Checked = True
                TwelveToolStripMenuItem2.Checked = True
                Note = "G"
                If twelveB = True Then
                    ShowButtons = True
                    numoffret = twelveBfrets
                End If
            Case Is = "X ", "XG"
                StringsLbl.Text = "XG"
                StringNumTextBox.Text = "XG"
                InstType = "G"
                GuitarToolStripMenuItem.Checked = True
                TwelveToolStripMenuItem1.Checked = True
                Note = "e"
                If twelveG = True Then
                    ShowButtons = True
                    numoffret = twelveGfrets
                End If
        End Select
        ' Marks the editor as unchanged and without a file name, as for a new document.
        ChangeLbl.Text = "0"
        saveFileName = ""
        Me.Text = "Tab Writer - New Tab Writer File"
        Exit Sub
Err_Main:
        MsgBox("error in FormMain_Load", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Reads TabWriter.twm from the TW folder under My Documents into MusicKeyTextBox and pulls
    ''' fixed-position fields out through the text box's selection. Each of the ten layouts uses an
    ''' eight-character block. Its one-character flag sits at offset 3, 11, 19 and so on up to 75.
    ''' When that flag is true, a two-character fret count is read two places later, at 5-6, 13-14
    ''' and so on up to 77-78.
    ''' </summary>
    Private Sub GetMusicKey()
        On Error GoTo Err_Getkey
        Dim KeyText As String
        ' All flags, twmfile and numoffret are reset first. If the file is missing or a field
        ' fails to convert, the jump to the empty Err_Getkey handler shows no message, leaves
        ' every unread layout disabled and keeps twmfile False.
        twmfile = False
        fourB = False
        fiveB = False
        sixB = False
        sixG = False
        sevenB = False
        sevenG = False
        eightB = False
        eightG = False
        twelveB = False
        twelveG = False
        numoffret = 0
        KeyText = My.Computer.FileSystem.ReadAllText(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\TW\TabWriter.twm")
        MusicKeyTextBox.SelectAll()
        MusicKeyTextBox.Text = KeyText
        MusicKeyTextBox.SelectionStart = 3
        MusicKeyTextBox.SelectionLength = 1
        ' CType converts the flag character to a Boolean: "0" gives False, any other digit gives
        ' True, and a non-numeric character raises an error that ends the read.
        fourB = CType(MusicKeyTextBox.SelectedText, Boolean)
        If fourB = True Then
            MusicKeyTextBox.SelectionStart = 5
            MusicKeyTextBox.SelectionLength = 2
            ' A fret count is read only for an enabled layout; a disabled layout keeps whatever
            ' count its variable already held.
            fourBfrets = MusicKeyTextBox.SelectedText
        End If

        MusicKeyTextBox.SelectionStart = 11
        MusicKeyTextBox.SelectionLength = 1
        fiveB = CType(MusicKeyTextBox.SelectedText, Boolean)
        If fiveB = True Then
            MusicKeyTextBox.SelectionStart = 13
            MusicKeyTextBox.SelectionLength = 2
            fiveBfrets = MusicKeyTextBox.SelectedText
        End If

        MusicKeyTextBox.SelectionStart = 19
        MusicKeyTextBox.SelectionLength = 1
        sixB = CType(MusicKeyTextBox.SelectedText, Boolean)
        If sixB = True Then
            MusicKeyTextBox.SelectionStart = 21
            MusicKeyTextBox.SelectionLength = 2
            sixBfrets = MusicKeyTextBox.SelectedText
        End If

        MusicKeyTextBox.SelectionStart = 27
        MusicKeyTextBox.SelectionLength = 1
        sixG = CType(MusicKeyTextBox.SelectedText, Boolean)

        If sixG = True Then
            MusicKeyTextBox.SelectionStart = 29
            MusicKeyTextBox.SelectionLength = 2
            sixGfrets = MusicKeyTextBox.SelectedText
        End If

        MusicKeyTextBox.SelectionStart = 35
        MusicKeyTextBox.SelectionLength = 1
        sevenB = CType(MusicKeyTextBox.SelectedText, Boolean)

        If sevenB = True Then
            MusicKeyTextBox.SelectionStart = 37
            MusicKeyTextBox.SelectionLength = 2
            sevenBfrets = MusicKeyTextBox.SelectedText
        End If

        MusicKeyTextBox.SelectionStart = 43
        MusicKeyTextBox.SelectionLength = 1
        sevenG = CType(MusicKeyTextBox.SelectedText, Boolean)

        If sevenG = True Then
            MusicKeyTextBox.SelectionStart = 45
            MusicKeyTextBox.SelectionLength = 2
            sevenGfrets = MusicKeyTextBox.SelectedText
        End If

        MusicKeyTextBox.SelectionStart = 51
        MusicKeyTextBox.SelectionLength = 1
        eightB = CType(MusicKeyTextBox.SelectedText, Boolean)

        If eightB = True Then
            MusicKeyTextBox.SelectionStart = 53
            MusicKeyTextBox.SelectionLength = 2
            eightBfrets = MusicKeyTextBox.SelectedText
        End If

        MusicKeyTextBox.SelectionStart = 59
        MusicKeyTextBox.SelectionLength = 1
        eightG = CType(MusicKeyTextBox.SelectedText, Boolean)

        If eightG = True Then
            MusicKeyTextBox.SelectionStart = 61
            MusicKeyTextBox.SelectionLength = 2
            eightGfrets = MusicKeyTextBox.SelectedText
        End If

        MusicKeyTextBox.SelectionStart = 67
        MusicKeyTextBox.SelectionLength = 1
        twelveB = CType(MusicKeyTextBox.SelectedText, Boolean)

        If twelveB = True Then
            MusicKeyTextBox.SelectionStart = 69
            MusicKeyTextBox.SelectionLength = 2
            twelveBfrets = MusicKeyTextBox.SelectedText
        End If

        MusicKeyTextBox.SelectionStart = 75
        MusicKeyTextBox.SelectionLength = 1
        twelveG = CType(MusicKeyTextBox.SelectedText, Boolean)

        If twelveG = True Then
            MusicKeyTextBox.SelectionStart = 77
            MusicKeyTextBox.SelectionLength = 2
            twelveGfrets = MusicKeyTextBox.SelectedText
        End If
        ' twmfile becomes True only after all ten fields have been read without error.
        twmfile = True
        Exit Sub
Err_Getkey:

    End Sub

    ''' <summary>
    ''' Reads the stored window state and top-left corner. Each defaults to 0 when unset, so a first
    ''' run opens in the Normal state at the screen's top-left corner.
    ''' </summary>
    Private Sub GetTopLeftPos()
        On Error GoTo Err_GetPos
        PSize = GetSetting("Tab Writer", "Defaults", "WindowState", "0")
        PY = GetSetting("Tab Writer", "Defaults", "Top", "0")
        PX = GetSetting("Tab Writer", "Defaults", "Left", "0")
        Exit Sub
Err_GetPos:
        MsgBox("error in GetTopLeftPos", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Stores the window state and, only in the Normal state, the position. A minimized window
    ''' writes nothing, so the next start restores the last saved values. A maximized window writes
    ''' only its state and keeps the last Normal position on file.
    ''' </summary>
    Private Sub SaveTopLeftPos()
        On Error GoTo Err_SavePos
        If Me.WindowState = FormWindowState.Normal Then
            ' WindowState is stored as its number, which FormMain_Load turns back into a state
            ' with CShort.
            SaveSetting("Tab Writer", "Defaults", "WindowState", Me.WindowState)
            SaveSetting("Tab Writer", "Defaults", "Left", Me.Left.ToString)
            SaveSetting("Tab Writer", "Defaults", "Top", Me.Top.ToString)
            Exit Sub
        End If
        If Me.WindowState = FormWindowState.Minimized Then
            Exit Sub
        End If
        SaveSetting("Tab Writer", "Defaults", "WindowState", Me.WindowState)
        Exit Sub
Err_SavePos:
        MsgBox("error in SaveTopLeftPos", MsgBoxStyle.Critical)
    End Sub

#End Region

#Region "Save File"

    ''' <summary>
    ''' Writes the tab to disk with a header line inserted. The editor text is copied to
    ''' TabTextBoxSave so that its selection can clamp the insertion point, and the editor itself is
    ''' never changed. The header holds the layout code and the version text. For a custom layout it
    ''' also holds the active tuning, its marks row and a colon. It ends with the two blank-line
    ''' counts and a closing colon.
    ''' </summary>
    Private Sub SaveFile()
        On Error GoTo Err_SaveFile
        Dim TotalChars As Integer = 0
        Dim CharsAfter As Integer = 0
        Dim HeaderPos As Single = 0
        Dim HeaderLength As Integer = 0
        Dim MusicKey As String = ""
        Dim TabStart As String = ""
        Dim TabEnd As String = ""
        Dim CompleteFile As String = ""
        Dim Header As String = ""
        Dim TargetFileName As String = ""
        CompleteFile = TabTextBox.Text
        TabTextBoxSave.Text = CompleteFile
        ' Setting SelectionStart past the end of the text places it at the end. So HeaderPos is
        ' TabWidth + 6, or the text length if the text is shorter. The header goes in at that
        ' point; with a short tab it is appended and TabEnd is empty.
        TabTextBoxSave.SelectionStart = TabWidth + 6
        HeaderPos = TabTextBoxSave.SelectionStart
        TabTextBoxSave.DeselectAll()
        Header = StringNumTextBox.Text
        If Header = "CS" Then
            MusicKey = CustomTextBox5.Text
            MusicKey += CustomSharpFlat5.Text
            MusicKey += ":"
        End If
        Header = Header + " " + VerTextBox.Text
        If MusicKey <> "" Then
            Header = Header + " " + MusicKey
            ' For a custom layout the key text already ends in a colon. The header therefore reads
            ' "CS", the version, the tuning with its marks row and a colon, then "4 3:" when the
            ' defaults are in use.
            Header = Header + " " & (Blank_Lines_At_Top) & " " + Blank_Lines_Between_Staffs & ":"
            HeaderLength = Len(Header)
        Else
            Header = Header + " " + Blank_Lines_At_Top + " " + Blank_Lines_Between_Staffs & ":"
            HeaderLength = Len(Header)
        End If

        ' Pads the header so the line is TabWidth + 4 characters long before the line break,
        ' because the loop adds (TabWidth + 3) - HeaderLength spaces after the first one. With
        ' TabWidth 80 and a 14-character header, it runs 69 times, giving 70 spaces and an
        ' 84-character line. A header longer than TabWidth + 3 gets only the one space.
        SpaceString = " "
        For S As Integer = 1 To (TabWidth + 3) - HeaderLength
            SpaceString += " "
        Next S
        SpaceString = SpaceString + vbCrLf
        Header = Header + SpaceString
        TotalChars = Len(CompleteFile)
        ' CharsAfter counts the characters after the insertion point, so TabStart + header + TabEnd
        ' holds the whole text with the header inserted.
        CharsAfter = TotalChars - HeaderPos
        ' Example: a 500-character text with TabWidth 80 gives HeaderPos 86 and CharsAfter 414.
        ' The file then holds the first 86 characters, the header line and the remaining 414
        ' characters.
        TabEnd = Microsoft.VisualBasic.Right(CompleteFile, CharsAfter)
        TabStart = Microsoft.VisualBasic.Left(CompleteFile, HeaderPos)
        TabStart = TabStart + Header
        TabStart = TabStart + TabEnd
        TabTextBoxSave.Text = TabStart
        ' With no FileTitle, the user picks a target through the dialog, which starts on the .twf
        ' filter. Cancelling leaves without writing and without touching ChangeLbl. Otherwise the
        ' path already shown in FileNameLbl is reused.
        If FileTitle = "" Then
            SaveFileDialog1.Filter = "Tablature File (*.twf)|*.twf|Text File (*.txt)|*.txt"
            SaveFileDialog1.FileName = "New Tab Writer File"
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                TargetFileName = SaveFileDialog1.FileName
                FileNameLbl.Text = TargetFileName
                ChangeLbl.Text = "0"
            Else
                Exit Sub
            End If
        Else
            TargetFileName = FileNameLbl.Text
        End If
        ' The False argument makes StreamWriter overwrite an existing file instead of appending to
        ' it. If opening or writing fails, control goes to Err_SaveFile, which only shows a
        ' message.
        Dim Writer As New IO.StreamWriter(TargetFileName, False)
        Writer.Write(TabTextBoxSave.Text)
        Writer.Close()
        ChangeLbl.Text = "0"
        Exit Sub
Err_SaveFile:
        MsgBox("Error in SaveFile", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Always asks for a target, starting from FileTitle, then builds and inserts the same header
    ''' as SaveFile. Any change to the header layout must be made in both routines so that their
    ''' files match. A cancelled dialog writes nothing and sets ChangeLbl to "1", leaving the
    ''' document marked as changed.
    ''' </summary>
    Private Sub SaveFileAs()
        On Error GoTo Err_SaveFileAs
        Dim TotalChars As Integer = 0
        Dim CharsAfter As Integer = 0
        Dim HeaderPos As Single = 0
        Dim HeaderLength As Integer = 0
        Dim MusicKey As String = ""
        Dim TabStart As String = ""
        Dim TabEnd As String = ""
        Dim CompleteFile As String = ""
        Dim Header As String = ""
        Dim TargetFileName As String = ""
        SaveFileDialog1.Filter = "Tablature File (*.twf)|*.twf|Text File (*.txt)|*.txt"
        SaveFileDialog1.FileName = FileTitle
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TargetFileName = SaveFileDialog1.FileName
            FileNameLbl.Text = TargetFileName
            CompleteFile = TabTextBox.Text
            TabTextBoxSave.Text = CompleteFile
            ' Same clamp as in SaveFile: past the end of the text, the insertion point becomes the
            ' text length.
            TabTextBoxSave.SelectionStart = TabWidth + 6
            HeaderPos = TabTextBoxSave.SelectionStart
            TabTextBoxSave.DeselectAll()
            Header = StringNumTextBox.Text
            If Header = "CS" Then
                MusicKey = CustomTextBox5.Text
                MusicKey += CustomSharpFlat5.Text
                MusicKey += ":"
            End If
            Header = Header + " " + VerTextBox.Text
            If MusicKey <> "" Then
                Header = Header + " " + MusicKey
                Header = Header + " " & (Blank_Lines_At_Top) & " " & (Blank_Lines_Between_Staffs) & ":"
                HeaderLength = Len(Header)
            Else
                Header = Header + " " + (Blank_Lines_At_Top) + " " + Blank_Lines_Between_Staffs & ":"
                HeaderLength = Len(Header)
            End If
            SpaceString = " "
            For S As Integer = 1 To (TabWidth + 3) - HeaderLength
                SpaceString += " "
            Next S
            SpaceString = SpaceString + vbCrLf
            Header = Header + SpaceString
            TotalChars = Len(CompleteFile)
            CharsAfter = TotalChars - HeaderPos
            TabEnd = Microsoft.VisualBasic.Right(CompleteFile, CharsAfter)
            TabStart = Microsoft.VisualBasic.Left(CompleteFile, HeaderPos)
            TabStart = TabStart + Header
            TabStart = TabStart + TabEnd
            TabTextBoxSave.Text = TabStart
            Dim Writer As New IO.StreamWriter(TargetFileName, False)
            Writer.Write(TabTextBoxSave.Text)
            Writer.Close()
            ChangeLbl.Text = "0"
        Else
            ChangeLbl.Text = "1"
        End If
        Exit Sub
Err_SaveFileAs:
        MsgBox("Error in SaveFileAs", MsgBoxStyle.Critical)
    End Sub

#End Region

#Region "About"

    ''' <summary>
    ''' Show opens the About box without blocking the main form.
    ''' </summary>
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        On Error GoTo Err_About
        AboutBox1.Show()
        Exit Sub
Err_About:
        MsgBox("error in AboutToolStripMenuItem_Click", MsgBoxStyle.Critical)
    End Sub

#End Region

#Region "Menu Edit"

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        On Error GoTo Err_SelAll
        TabTextBox.SelectAll()
        Exit Sub
Err_SelAll:
        MsgBox("error in SelectAllToolStripMenuItem_Click", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Clears the clipboard before copying the tab box selection. It then removes the highlight so
    ''' the next keystroke does not overwrite the selected text.
    ''' </summary>
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        On Error GoTo Err_Copy
        Clipboard.Clear()
        TabTextBox.Copy()
        TabTextBox.DeselectAll()

        Exit Sub
Err_Copy:
        MsgBox("error in CopyToolStripMenuItem_Click", MsgBoxStyle.Critical)
    End Sub

#End Region

End Class
