' Builds a new blank tablature document and keeps the form's menus and instrument state in step
' with it. The New handler offers to save unsaved edits and asks for a staff length. It fills
' TabTextBox with lines of spaces, each TabWidth+6 characters long, and when Skip is set it
' restores the previous instrument selection and locks the string-count items.
' TabTextBox_TextChanged marks the document as changed through ChangeLbl and locks those same
' items. The divider-removal handler relies on the fixed line stride to step straight down one
' column across every string line. Fields such as TabWidth, T2, Skip and the instrument flags
' carry state between these handlers.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    Private Sub HelpToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem1.Click
        ' Any runtime error in this handler, such as Process.Start failing to open the page, jumps
        ' to Escape and is reported in a message box.
        On Error GoTo Escape
        Process.Start("http://www.tabvendor.example/tabwriter.html")
        Exit Sub
Escape:
        MsgBox("error in HelpToolStripMenuItem1_Click", MsgBoxStyle.Critical)
    End Sub
    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click

        On Error GoTo Escape

        Dim N As Integer = 0
        Dim AnswerIsNum As Boolean = True
        Dim AnswerString As String = ""
        Dim SpaceString2 As String = ""
        ' WidthSet is cleared first so it becomes True again only after an entered length passes
        ' every check below.
        WidthSet = False
        CustomSpacingToolStripMenuItem.Enabled = True

        ' ChangeLbl holds "1" after any edit (set by TabTextBox_TextChanged) and "0" for an
        ' unchanged document; VB converts the text for this numeric comparison. Only a Yes from
        ' Dialog2 saves; any other answer discards the edits.
        If ChangeLbl.Text = 1 Then
            Beep()
            If Dialog2.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                SaveFile()
            End If
        End If

        ' The text box stays hidden while the dialogs run and is shown again only when a new blank
        ' tab is built.
        TabTextBox.Visible = False


        ' Cancelling leaves an empty, untitled document where only SetLength is enabled; New
        ' itself is disabled as well.
        If Dialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            AnswerString = Dialog1.Dialog1TextBox.Text
        Else
            TabTextBox.Clear()
            ChangeLbl.Text = "0"
            FileTitle = ""
            FileNameLbl.Text = ""
            Me.Text = "Tab Writer - New Tab Writer File"
            SetLengthToolStripMenuItem.Enabled = True
            EditToolStripMenuItem.Enabled = False
            NewToolStripMenuItem.Enabled = False
            SaveAsToolStripMenuItem.Enabled = False
            SaveToolStripMenuItem.Enabled = False
            PrintToolStripMenuItem.Enabled = False
            PrintPreviewToolStripMenuItem.Enabled = False
            Exit Sub
        End If

        ' Empty, non-numeric and out-of-range answers all take the same reset path after Dialog3.
        ' The IsNumeric check must come before the range test, because comparing a non-numeric
        ' string with 71 would raise a conversion error and land in Escape.
        If AnswerString = "" Then
            TabTextBox.Clear()
            Beep()
            Dialog3.ShowDialog()
            ChangeLbl.Text = "0"
            FileTitle = ""
            FileNameLbl.Text = ""
            Me.Text = "Tab Writer - New Tab Writer File"
            SetLengthToolStripMenuItem.Enabled = True
            EditToolStripMenuItem.Enabled = False
            NewToolStripMenuItem.Enabled = False
            SaveAsToolStripMenuItem.Enabled = False
            SaveToolStripMenuItem.Enabled = False
            PrintToolStripMenuItem.Enabled = False
            PrintPreviewToolStripMenuItem.Enabled = False
            Exit Sub
        End If
        AnswerIsNum = IsNumeric(AnswerString)
        ' False compares equal to 0 here, so this branch handles a non-numeric answer.
        If AnswerIsNum = 0 Then
            TabTextBox.Clear()
            Beep()
            Dialog3.ShowDialog()
            ChangeLbl.Text = "0"
            FileTitle = ""
            FileNameLbl.Text = ""
            Me.Text = "Tab Writer - New Tab Writer File"
            SetLengthToolStripMenuItem.Enabled = True
            EditToolStripMenuItem.Enabled = False
            NewToolStripMenuItem.Enabled = False
            SaveAsToolStripMenuItem.Enabled = False
            SaveToolStripMenuItem.Enabled = False
            PrintToolStripMenuItem.Enabled = False
            PrintPreviewToolStripMenuItem.Enabled = False
            Exit Sub
        End If
        ' The string is converted to a number for these comparisons, so the accepted range is 71
        ' to 250 inclusive. For example, "70" is rejected and "250" is accepted.
        If AnswerString < 71 Or AnswerString > 250 Then
            TabTextBox.Clear()
            Beep()
            Dialog3.ShowDialog()
            ChangeLbl.Text = "0"
            FileTitle = ""
            FileNameLbl.Text = ""
            Me.Text = "Tab Writer - New Tab Writer File"
            SetLengthToolStripMenuItem.Enabled = True
            EditToolStripMenuItem.Enabled = False
            NewToolStripMenuItem.Enabled = False
            SaveAsToolStripMenuItem.Enabled = False
            SaveToolStripMenuItem.Enabled = False
            PrintToolStripMenuItem.Enabled = False
            PrintPreviewToolStripMenuItem.Enabled = False
            Exit Sub
        End If
        ' The validated length goes to StaffLengthTextBox and is read back into TabWidth below.
        StaffLengthTextBox.Text = AnswerString
        WidthSet = True

        DisableBox = False
        SaveToolStripMenuItem.Enabled = True
        SaveAsToolStripMenuItem.Enabled = True
        EditToolStripMenuItem.Enabled = True
        SetupToolStripMenuItem.Enabled = True

        TabWidth = StaffLengthTextBox.Text
        ' SpaceString starts as one space and the loop adds TabWidth+3 more, so each line holds
        ' TabWidth+4 spaces plus vbCrLf, which is TabWidth+6 characters. With a length of 80 that
        ' gives 84 spaces, CR and LF, or 86 characters; the divider handler steps by exactly this
        ' amount.
        SpaceString = " "
        Dim Z As Integer

        For Z = 1 To TabWidth + 3
            SpaceString = SpaceString & " "
        Next
        SpaceString = SpaceString & vbCrLf
        SpaceString2 = SpaceString
        ' One more line is appended for each of Blank_Lines_At_Top, so the text holds that count
        ' plus one lines; a value of 0 leaves a single line.
        N = Blank_Lines_At_Top
        Dim B As Integer
        For B = 1 To N
            SpaceString = SpaceString & SpaceString2
        Next
        ' Assigning Text raises TextChanged, which sets ChangeLbl to "1" and disables the
        ' string-count items. The lines after this undo that, so a fresh tab counts as unchanged
        ' and its instrument can still be chosen.
        TabTextBox.Text = SpaceString
        TabTextBox.Visible = True
        TabTextBox.Focus()
        TabTextBox.DeselectAll()
        ChangeLbl.Text = "0"
        FileTitle = ""
        FileNameLbl.Text = ""
        Me.Text = "Tab Writer - New Tab Writer File"
        FourToolStripMenuItem1.Enabled = True
        FiveToolStripMenuItem1.Enabled = True
        SixToolStripMenuItem1.Enabled = True
        SevenToolStripMenuItem1.Enabled = True
        EightToolStripMenuItem.Enabled = True
        TwelveToolStripMenuItem1.Enabled = True
        SixToolStripMenuItem2.Enabled = True
        SevenToolStripMenuItem2.Enabled = True
        EightToolStripMenuItem1.Enabled = True
        TwelveToolStripMenuItem2.Enabled = True
        CustomToolStripMenuItem.Enabled = True

        ' When Skip is False the string-count items stay enabled and no earlier instrument choice
        ' is restored. When it is True they are locked and the flags below reapply the previous
        ' selection.
        If Skip = False Then
            GoTo Jump1
        End If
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
        CustomToolStripMenuItem.Enabled = False
        Skip = False
        ' The nested Ifs take the first true flag, in the order 4, 5, 6, 7, 8 and 12 bass.
        ' numoffret is copied only when the matching fret flag is set, and ShowButtons follows
        ' that flag. Twelve strings is labelled "XB" so that the first character stays a single
        ' letter, which the divider handler maps to 12.
        If BTSMI = True Then
            BassToolStripMenuItem.Checked = True
            If FourBass = True Then
                FourToolStripMenuItem1.Checked = True
                StringsLbl.Text = "4B"
                StringNumTextBox.Text = "4B"
                InstType = "B"
                Note = "G"
                If fourB = True Then
                    numoffret = fourBfrets : ShowButtons = True
                Else
                    ShowButtons = False
                End If
            Else
                If FiveBass = True Then
                    FiveToolStripMenuItem1.Checked = True
                    StringsLbl.Text = "5B"
                    StringNumTextBox.Text = "5B"
                    InstType = "B"
                    Note = "G"
                    If fiveB = True Then
                        numoffret = fiveBfrets : ShowButtons = True
                    Else
                        ShowButtons = False
                    End If
                Else
                    If SixBass = True Then
                        SixToolStripMenuItem1.Checked = True
                        StringsLbl.Text = "6B"
                        StringNumTextBox.Text = "6B"
                        InstType = "B"
                        Note = "C"
                        If sixB = True Then
                            numoffret = sixBfrets : ShowButtons = True
                        Else
                            ShowButtons = False
                        End If
                    Else
                        If SevenBass = True Then
                            SevenToolStripMenuItem1.Checked = True
                            StringsLbl.Text = "7B"
                            StringNumTextBox.Text = "7B"
                            InstType = "B"
                            Note = "F"
                            If sevenB = True Then
                                numoffret = sevenBfrets : ShowButtons = True
                            Else
                                ShowButtons = False
                            End If
                        Else
                            If EightBass = True Then
                                EightToolStripMenuItem1.Checked = True
                                StringsLbl.Text = "8B"
                                StringNumTextBox.Text = "8B"
                                InstType = "B"
                                Note = "G"
                                If eightB = True Then
                                    numoffret = eightBfrets : ShowButtons = True
                                Else
                                    ShowButtons = False
                                End If
                            Else
                                If TwelveBass = True Then
                                    TwelveToolStripMenuItem2.Checked = True
                                    StringsLbl.Text = "XB"
                                    StringNumTextBox.Text = "XB"
                                    InstType = "B"
                                    Note = "G"
                                    If twelveB = True Then
                                        numoffret = twelveBfrets : ShowButtons = True
                                    Else
                                        ShowButtons = False
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' The guitar and custom blocks are separate Ifs rather than Else branches. If more than
        ' one of BTSMI, GTSMI and CTSMI is True, the later block overwrites StringsLbl, InstType
        ' and Note.
        Skip = False
        If GTSMI = True Then
            GuitarToolStripMenuItem.Checked = True
            If SixGuitar = True Then
                SixToolStripMenuItem2.Checked = True
                StringsLbl.Text = "6G"
                StringNumTextBox.Text = "6G"
                InstType = "G"
                Note = "e"
                If sixG = True Then
                    numoffret = sixGfrets : ShowButtons = True
                Else
                    ShowButtons = False
                End If
            Else
                If SevenGuitar = True Then
                    SevenToolStripMenuItem2.Checked = True
                    StringsLbl.Text = "7G"
                    StringNumTextBox.Text = "7G"
                    InstType = "G"
                    Note = "e"
                    If sevenG = True Then
                        numoffret = sevenGfrets : ShowButtons = True
                    Else
                        ShowButtons = False
                    End If
                Else
                    If EightGuitar = True Then
                        EightToolStripMenuItem.Checked = True
                        StringsLbl.Text = "8G"
                        StringNumTextBox.Text = "8G"
                        InstType = "G"
                        Note = "e"
                        If eightG = True Then
                            numoffret = eightGfrets : ShowButtons = True
                        Else
                            ShowButtons = False
                        End If
                    Else
                        If TwelveGuitar = True Then
                            TwelveToolStripMenuItem1.Checked = True
                            StringsLbl.Text = "XG"
                            StringNumTextBox.Text = "XG"
                            InstType = "G"
                            Note = "e"
                            If twelveG = True Then
                                numoffret = twelveGfrets : ShowButtons = True
                            Else
                                ShowButtons = False
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' Note becomes the first character of CustomText, taken by selecting one character at
        ' position 0 of CustomTextBox5.
        If CTSMI = True Then
            CustomToolStripMenuItem.Checked = True
            CustomTextBox5.Text = CustomText
            StringsLbl.Text = "CS"
            StringNumTextBox.Text = "CS"
            InstType = "C"
            CustomTextBox5.SelectionStart = 0
            CustomTextBox5.SelectionLength = 1
            Note = CustomTextBox5.SelectedText
        End If
Jump1:

        ' T2 is cleared on every path that reaches here, including the jump when Skip is False.
        ' The divider handler refuses to act while T2 is 1.
        T2 = 0

        Exit Sub

Escape:
        MsgBox("error in NewToolStripMenuItem_Click", MsgBoxStyle.Critical)
    End Sub
    ''' <summary>
    ''' Fires on every text change, including the assignment made by the New handler, and marks the
    ''' document as changed.
    ''' </summary>
    Private Sub TabTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabTextBox.TextChanged
        On Error GoTo Escape
        ChangeLbl.Text = "1"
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
        CustomToolStripMenuItem.Enabled = False
        Exit Sub
Escape:
        MsgBox("error in TabTextBox_TextChanged", MsgBoxStyle.Critical)
    End Sub
    ''' <summary>
    ''' The caret is expected in the top string line of a staff. The handler replaces a vertical
    ''' barline at that column in every string line with the contents of DashTxtBox.
    ''' </summary>
    Private Sub RemoveTablatureDividerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error GoTo Escape
        If T2 = 1 Then
            Dialog13.ShowDialog()
        Else
            Dim FC As Single
            Dim StringPosition As Integer
            Dim Z As Integer
            StringPosition = TabTextBox.SelectionStart
            ' Reads one line's worth of text, TabWidth+6 characters, from the caret. BadTab is the
            ' 1-based position of the first CR in that slice, or 0 when none is found.
            TabTextBox.SelectionLength = TabWidth + 6
            Dim TextStringSingleLine As String = TabTextBox.SelectedText
            TabTextBox.DeselectAll()
            TabTextBox.SelectionStart = StringPosition
            Dim BadTab As Single = 0.0
            BadTab = InStr(TextStringSingleLine, vbCr)
            ' With TabWidth 80, a caret in column c (counted from 0) puts the CR at position 85-c.
            ' This test rejects columns 0 to 2, and the next test rejects columns 83 and 84 or the
            ' case with no CR, so only columns 3 to 82 are accepted. A rejected "|" shows
            ' Dialog12; any other rejected character returns silently.
            If BadTab > TabWidth + 2 Then
                TabTextBox.SelectionLength = 1
                If TabTextBox.SelectedText = "|" Then
                    Dialog12.ShowDialog()
                    TabTextBox.SelectionStart = StringPosition
                    TabTextBox.DeselectAll()
                    Exit Sub
                Else
                    TabTextBox.SelectionStart = StringPosition
                    TabTextBox.DeselectAll()
                    Exit Sub
                End If
            End If
            If BadTab <= 2 Then
                TabTextBox.SelectionLength = 1
                If TabTextBox.SelectedText = "|" Then
                    Dialog12.ShowDialog()
                    TabTextBox.SelectionStart = StringPosition
                    TabTextBox.DeselectAll()
                    Exit Sub
                Else
                    TabTextBox.SelectionStart = StringPosition
                    TabTextBox.DeselectAll()
                    Exit Sub
                End If
            End If

            ' FC becomes the number of string lines. It is the leading digit of StringsLbl (for
            ' example "6G" gives 6), "X" gives 12, and a custom setup gives the length of
            ' CustomTextBox5's text. LSet truncates the label to its first character.
            Dim Answer As String = StringsLbl.Text
            Select Case (Answer)
                Case "CS"
                    Answer = Len(CustomTextBox5.Text)
                    FC = Answer
                Case Else
                    Answer = LSet(Answer, 1)
                    Select Case (Answer)
                        Case "X"
                            FC = 12
                        Case Else
                            FC = Answer
                    End Select
            End Select
            ' Copies DashTxtBox onto the clipboard, replacing what was there, so that Paste below
            ' can write it over each barline.
            DashTxtBox.SelectAll()
            DashTxtBox.Copy()
            ' The first loop checks the same column in all FC lines, stepping one line down each
            ' time by adding TabWidth+6. BarlinePosition drops to 0 if any line lacks "|", so
            ' nothing is removed unless the barline spans every string.
            Dim BarlinePosition As Single = 1.0
            Dim StartPosition As Integer = TabTextBox.SelectionStart
            For Z = 1 To FC
                StringPosition = TabTextBox.SelectionStart
                TabTextBox.SelectionLength = 1
                If TabTextBox.SelectedText <> "|" Then
                    BarlinePosition = 0.0
                    TabTextBox.SelectionStart = StringPosition + TabWidth + 6
                Else
                    TabTextBox.SelectionStart = StringPosition + TabWidth + 6
                End If
            Next
            TabTextBox.SelectionStart = StartPosition
            ' Each paste replaces a one-character selection. Line lengths, and so the TabWidth+6
            ' stride, stay intact only when the pasted text is one character long.
            If BarlinePosition = 1.0 Then
                For Z = 1 To FC
                    StringPosition = TabTextBox.SelectionStart
                    TabTextBox.SelectionLength = 1
                    TabTextBox.Paste()
                    TabTextBox.SelectionStart = StringPosition + TabWidth + 6
                Next
            End If
            ' The caret is returned to the starting column in the top line, with no selection.
            TabTextBox.DeselectAll()
            TabTextBox.SelectionStart = StartPosition
        End If
        Exit Sub
Escape:
        MsgBox("error in RemoveTablatureDividerToolStripMenuItem_Click", MsgBoxStyle.Critical)

    End Sub
    ''' <summary>
    ''' Opens the registration web page with the system's default handler; any failure is reported
    ''' through Escape.
    ''' </summary>
    Private Sub RegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegisterToolStripMenuItem.Click
        On Error GoTo Escape
        Process.Start("http://www.tabvendor.example/registertabwriter.html")
        Exit Sub
Escape:
        MsgBox("error in RegisterToolStripMenuItem_Click", MsgBoxStyle.Critical)
    End Sub
End Class
