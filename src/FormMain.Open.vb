' Handles the Open menu command: it records the current instrument choice, offers to save unsaved
' work, lets the user pick a file and loads its whole text into TabTextBox. The position of the
' first CRLF gives the staff width. The second line holds a two-character instrument code, a
' three-character version, the blank-line counts and, for custom tunings, the string notes, and
' these set the menus, labels and instrument fields the rest of the form reads. A recognised code
' removes that header line, titles the window from the file name and checks the version. An
' unknown code offers a read-only view and sets Skip, so the next Open keeps the earlier
' instrument record. Cancelling the file dialog or the read-only offer restores the recorded
' instrument in a new-file state.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        ' Any runtime error, including a failed file read, jumps to ErrorHandler, which only shows
        ' a message. Menus and fields changed before the error stay changed.
        On Error GoTo ErrorHandler:
        ' CrI and the other Single locals hold InStr positions and lengths. Left and Mid convert
        ' them to whole numbers when they are used as string lengths.
        Dim CrI As Single
        Dim StringNotes As String = ""
        Dim HeaderText As String = ""
        Dim MarksLength As Single = 0
        Dim NotesLength As Single = 0
        Dim C1 As Single = 0
        Dim SpaceI As Single = 0
        Dim CountsText As String = ""
        Dim A5 As String = ""
        Dim AfterColon As String = ""
        Dim HeaderStart As Single = 0
        Dim CountsRead As Boolean = False
        Dim StartString As String
        Dim InstCode As String
        ' When Skip is False, the checked instrument menu items are copied into form-level flags
        ' so the cancel paths below can put them back. When Skip is True, left over from a
        ' read-only open, the copy is skipped and the record from before that file is kept.
        If Skip = False Then
            ' All flags are cleared first so that only the items checked now are recorded, even if
            ' this handler ran before.
            BTSMI = False
            GTSMI = False
            CTSMI = False
            CustomText = ""
            FourBass = False
            FiveBass = False
            SixBass = False
            SevenBass = False
            EightBass = False
            TwelveBass = False
            SixGuitar = False
            SevenGuitar = False
            EightGuitar = False
            TwelveGuitar = False
            ' Bass, Guitar and Custom are each tested on their own, so more than one can be
            ' recorded. Within each ElseIf chain only the first checked string count is kept.
            If BassToolStripMenuItem.Checked = True Then
                BTSMI = True
                If FourToolStripMenuItem1.Checked = True Then
                    FourBass = True
                ElseIf FiveToolStripMenuItem1.Checked = True Then
                    FiveBass = True
                ElseIf SixToolStripMenuItem1.Checked = True Then
                    SixBass = True
                ElseIf SevenToolStripMenuItem1.Checked = True Then
                    SevenBass = True
                ElseIf EightToolStripMenuItem1.Checked = True Then
                    EightBass = True
                ElseIf TwelveToolStripMenuItem2.Checked = True Then
                    TwelveBass = True
                End If
            End If
            If GuitarToolStripMenuItem.Checked = True Then
                GTSMI = True
                If SixToolStripMenuItem2.Checked = True Then
                    SixGuitar = True
                ElseIf SevenToolStripMenuItem2.Checked = True Then
                    SevenGuitar = True
                ElseIf EightToolStripMenuItem.Checked = True Then
                    EightGuitar = True
                ElseIf TwelveToolStripMenuItem1.Checked = True Then
                    TwelveGuitar = True
                End If
            End If
            ' For a custom tuning both the note letters and the sharp/flat marks are copied from
            ' their text boxes, because the cancel path rewrites the boxes from these values.
            If CustomToolStripMenuItem.Checked = True Then
                CTSMI = True
                CustomText = CustomTextBox5.Text
                CustomSharpFlat = CustomSharpFlat5.Text
            End If
        End If
        ' The menus are set up as for an opened file before the dialog appears. The cancel path
        ' below turns them back to the new-file state.
        DisableBox = False
        NewToolStripMenuItem.Enabled = True
        SaveToolStripMenuItem.Enabled = True
        SaveAsToolStripMenuItem.Enabled = True
        PrintPreviewToolStripMenuItem.Enabled = True
        PrintToolStripMenuItem.Enabled = True
        EditToolStripMenuItem.Enabled = True
        SetupToolStripMenuItem.Enabled = True
        SetLengthToolStripMenuItem.Enabled = False
        ' TabTextBox stays hidden while its text is loaded and parsed, and is shown again only
        ' when a file is kept open.
        TabTextBox.Visible = False
        saveFileName = ""
        ' ChangeLbl.Text is the unsaved-changes flag, holding "1" or "0". Comparing it with the
        ' number 1 converts the text to a number, so any non-numeric text ends in ErrorHandler.
        If ChangeLbl.Text = 1 Then
            Beep()
            ' Only a Yes answer saves. Any other answer goes on to the open dialog and drops the
            ' unsaved changes once the flag is reset to "0" below.
            If Dialog2.ShowDialog = Windows.Forms.DialogResult.Yes Then
                SaveFile()
                ChangeLbl.Text = "0"
            End If
        End If
        ' Clearing FileName keeps the dialog from preselecting the previously opened file.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = _
"Tablature Files (*.twf)|*.twf|Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        TabTextBox.Clear()
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            saveFileName = OpenFileDialog1.FileName
            ' The whole file becomes the editor text, header line included. The header is parsed
            ' from this text through TabTextBox selections, not from the file.
            TabTextBox.Text = My.Computer.FileSystem.ReadAllText(saveFileName)
            FileNameLbl.Text = saveFileName
            ' The freshly loaded text counts as unchanged.
            ChangeLbl.Text = "0"
        Else
            ' With the dialog cancelled, the form returns to a new, empty file, with Set Length
            ' enabled and the file commands disabled, and then gets back the instrument recorded
            ' at the top.
            TabTextBox.Clear()
            ChangeLbl.Text = "0"
            FileTitle = ""
            FileNameLbl.Text = ""
            Text = "Tab Writer - New Tab Writer File"
            SetLengthToolStripMenuItem.Enabled = True
            EditToolStripMenuItem.Enabled = False
            NewToolStripMenuItem.Enabled = False
            SaveAsToolStripMenuItem.Enabled = False
            SaveToolStripMenuItem.Enabled = False
            PrintToolStripMenuItem.Enabled = False
            PrintPreviewToolStripMenuItem.Enabled = False
            Skip = False
            ' The restore runs in the order bass, guitar, custom. If more than one group was
            ' recorded, the later group's labels, InstType and Note replace the earlier ones.
            If BTSMI = True Then
                BassToolStripMenuItem.Checked = True
                If FourBass = True Then
                    FourToolStripMenuItem1.Checked = True
                    StringsLbl.Text = "4B"
                    StringNumTextBox.Text = "4B"
                    InstType = "B"
                    Note = "G"
                    ' numoffret takes the stored count only when fourB is True, and ShowButtons
                    ' follows that test. When fourB is False, numoffret keeps whatever value it
                    ' already had. Every string count below follows the same pattern.
                    If fourB = True Then
                        numoffret = fourBfrets
                        ShowButtons = True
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
                            numoffret = fiveBfrets
                            ShowButtons = True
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
                                numoffret = sixBfrets
                                ShowButtons = True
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
                                    numoffret = sevenBfrets
                                    ShowButtons = True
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
                                        numoffret = eightBfrets
                                        ShowButtons = True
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
                                            numoffret = twelveBfrets
                                            ShowButtons = True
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
            If GTSMI = True Then
                GuitarToolStripMenuItem.Checked = True
                If SixGuitar = True Then
                    SixToolStripMenuItem2.Checked = True
                    StringsLbl.Text = "6G"
                    StringNumTextBox.Text = "6G"
                    InstType = "G"
                    Note = "e"
                    If sixG = True Then
                        numoffret = sixGfrets
                        ShowButtons = True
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
                            numoffret = sevenGfrets
                            ShowButtons = True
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
                                numoffret = eightGfrets
                                ShowButtons = True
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
                                    numoffret = twelveGfrets
                                    ShowButtons = True
                                Else
                                    ShowButtons = False
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' Note is set to the first character of the restored custom notes. An empty CustomText
            ' gives an empty Note.
            If CTSMI = True Then
                CustomToolStripMenuItem.Checked = True
                CustomTextBox5.Text = CustomText
                CustomSharpFlat5.Text = CustomSharpFlat
                StringsLbl.Text = "CS"
                StringNumTextBox.Text = "CS"
                InstType = "C"
                CustomTextBox5.SelectionStart = 0
                CustomTextBox5.SelectionLength = 1
                Note = CustomTextBox5.SelectedText
            End If
            ChangeLbl.Text = "0"
            ' The string-count items are disabled whatever the recorded instrument was. This
            ' handler never enables them again.
            TwelveToolStripMenuItem2.Enabled = False
            FourToolStripMenuItem1.Enabled = False
            FiveToolStripMenuItem1.Enabled = False
            SixToolStripMenuItem1.Enabled = False
            SevenToolStripMenuItem1.Enabled = False
            EightToolStripMenuItem.Enabled = False
            TwelveToolStripMenuItem1.Enabled = False
            SixToolStripMenuItem2.Enabled = False
            SevenToolStripMenuItem2.Enabled = False
            EightToolStripMenuItem1.Enabled = False
            CustomToolStripMenuItem.Enabled = False
            Exit Sub
        End If
        ' Only the first 306 characters are searched, so the first line's CR must fall inside
        ' them. Otherwise CrI is 0 and TabWidth becomes -5.
        TabTextBox.SelectionStart = 0
        TabTextBox.SelectionLength = 306
        StartString = TabTextBox.SelectedText
        CrI = 0
        CrI = InStr(StartString, vbCrLf)
        ' The first line is taken to hold TabWidth characters plus four more before its CR. A
        ' 44-character line puts the CR at 45, which gives TabWidth 40, and that width is shown in
        ' StaffLengthTextBox.
        TabWidth = CrI - 5
        StaffLengthTextBox.Text = TabWidth
        TabTextBox.SelectionStart = 0
        ' TabWidth + 6 is the 0-based start of the second line. With the CR at 1-based 45, the LF
        ' sits at 0-based 45 and the second line begins at 46 = 40 + 6. HeaderStart keeps this
        ' offset, and the reads at HeaderStart, HeaderStart+3 and HeaderStart+7 are all measured
        ' from it.
        TabTextBox.SelectionStart = (TabWidth + 6)
        HeaderStart = TabTextBox.SelectionStart
        ' T1 starts at 0 and only a recognised instrument code sets it to 1. The T1 = 0 test after
        ' the Select relies on this.
        T1 = 0
        TabTextBox.SelectionLength = 2
        InstCode = ""
        ' InstCode is the first two characters of the second line, such as "6G" or "CS", and it
        ' picks the Select Case branch below.
        InstCode = TabTextBox.SelectedText
        ' Offset HeaderStart+3, skipping HeaderStart+2, holds a three-character version string that
        ' is compared with Version further down.
        TabTextBox.SelectionStart = HeaderStart + 3
        TabTextBox.SelectionLength = 3
        T4 = ""
        T4 = TabTextBox.SelectedText
        ' Every instrument check mark is cleared and every string-count item disabled, so the only
        ' items left checked are the ones set by the code read from the file.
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
        TwelveToolStripMenuItem2.Enabled = False
        FourToolStripMenuItem1.Enabled = False
        FiveToolStripMenuItem1.Enabled = False
        SixToolStripMenuItem1.Enabled = False
        SevenToolStripMenuItem1.Enabled = False
        EightToolStripMenuItem.Enabled = False
        TwelveToolStripMenuItem1.Enabled = False
        SixToolStripMenuItem2.Enabled = False
        SevenToolStripMenuItem2.Enabled = False
        EightToolStripMenuItem1.Enabled = False
        CustomToolStripMenuItem.Enabled = False
        ' Each recognised code sets StringsLbl, StringNumTextBox, InstType ("B", "G" or "C"), Note
        ' and the matching menu checks. The codes "4 " and "5 " are treated as bass, while "6 ",
        ' "7 ", "8 " and "X " are treated as guitar. Any other code matches no case, leaves T1 at
        ' 0 and leads to the read-only offer.
        Select Case InstCode
            ' In a custom file the tuning itself follows the header, so the blank-line counts are
            ' parsed here, between the two colons, rather than in the generic parse after the
            ' Select.
            Case "CS"
                Skip = False
                T1 = 1
                StringsLbl.Text = "CS"
                StringNumTextBox.Text = "CS"
                InstType = "C"
                CustomToolStripMenuItem.Checked = True
                TabTextBox.SelectionStart = (HeaderStart + 7)
                TabTextBox.SelectionLength = 100
                HeaderText = TabTextBox.SelectedText
                ' For custom tunings the text from HeaderStart+7 holds the note letters and
                ' sharp/flat marks, a colon, the two blank-line counts, then a second colon.
                C1 = InStr(HeaderText, ":")
                ' With a full 100-character selection this keeps characters C1 + 2 to 100. A colon
                ' at 13 keeps Right(HeaderText, 86), characters 15 to 100. A5 is a String, so the
                ' InStr result below is stored as text and converted back when used as a number.
                AfterColon = Microsoft.VisualBasic.Right(HeaderText, (99 - C1))
                A5 = InStr(AfterColon, ":")
                ' With no second colon the counts cannot be found, and the defaults 4 and 3 are
                ' used instead.
                If A5 = 0 Then GoTo OtherWay:
                CountsText = Microsoft.VisualBasic.Left(AfterColon, A5 - 1)
                ' The counts are split at the first space, top count first, so "2 1" gives 2 lines
                ' at the top and 1 between staffs. With no space SpaceI is 0, Left gets length -1,
                ' and the error goes to ErrorHandler.
                SpaceI = InStr(CountsText, " ")
                A5 = Microsoft.VisualBasic.Left(CountsText, SpaceI - 1)
                ' Each assignment converts A5's text to the type of the count field. Non-numeric
                ' text raises an error that goes to ErrorHandler.
                Blank_Lines_At_Top = A5
                A5 = Microsoft.VisualBasic.Mid(CountsText, SpaceI + 1)
                Blank_Lines_Between_Staffs = A5
                ' CountsRead marks the blank-line counts as already set, so the generic parse after
                ' the Select is skipped for custom files.
                CountsRead = True
                ' Jumps past the defaults, so parsed counts are not overwritten.
                GoTo NotNew:
OtherWay:
                Blank_Lines_At_Top = 4
                Blank_Lines_Between_Staffs = 3
                CountsRead = True
NotNew:
                ' The text before the first colon is split in half, notes first, then the same
                ' number of sharp/flat marks. A colon at 13 leaves 12 characters, giving 6 notes and
                ' 6 marks. NotesLength is Single, so an odd count gives a fractional length that
                ' Left and Mid convert to whole numbers.
                NotesLength = (C1 - 1) / 2
                MarksLength = C1 - 1 - NotesLength
                StringNotes = Microsoft.VisualBasic.Left(HeaderText, NotesLength)
                CustomSharpFlat = Microsoft.VisualBasic.Mid(HeaderText, NotesLength + 1, MarksLength)
                ' The split notes and marks are written back to the custom text boxes, and Note is
                ' set to the first note letter.
                CustomTextBox5.Text = StringNotes
                CustomSharpFlat5.Text = CustomSharpFlat
                CustomTextBox5.SelectionStart = 0
                CustomTextBox5.SelectionLength = 1
                Note = CustomTextBox5.SelectedText
            ' Only this case loads PlayingNotes, from FourStringBassNotesTextBox.
            Case "4 ", "4B"
                Skip = False
                T1 = 1
                StringsLbl.Text = "4B"
                StringNumTextBox.Text = "4B"
                InstType = "B"
                Note = "G"
                ' These cases set ShowButtons only to True. When fourB is False, ShowButtons keeps
                ' the value it had before the open, which differs from the restore branches that
                ' clear it.
                If fourB = True Then
                    numoffret = fourBfrets
                    ShowButtons = True
                End If
                FourToolStripMenuItem1.Checked = True
                BassToolStripMenuItem.Checked = True
                PlayingNotes = FourStringBassNotesTextBox.Text
            Case "5 ", "5B"
                Skip = False
                T1 = 1
                StringsLbl.Text = "5B"
                StringNumTextBox.Text = "5B"
                InstType = "B"
                Note = "G"
                If fiveB = True Then
                    numoffret = fiveBfrets
                    ShowButtons = True
                End If
                FiveToolStripMenuItem1.Checked = True
                BassToolStripMenuItem.Checked = True
            Case "6B"
                Skip = False
                T1 = 1
                StringsLbl.Text = "6B"
                StringNumTextBox.Text = "6B"
                InstType = "B"
                Note = "C"
                If sixB = True Then
                    numoffret = sixBfrets
                    ShowButtons = True
                End If
                SixToolStripMenuItem1.Checked = True
                BassToolStripMenuItem.Checked = True
            Case "6 ", "6G"
                Skip = False
                T1 = 1
                StringsLbl.Text = "6G"
                StringNumTextBox.Text = "6G"
                InstType = "G"
                Note = "e"
                If sixG = True Then
                    numoffret = sixGfrets
                    ShowButtons = True
                End If
                SixToolStripMenuItem2.Checked = True
                GuitarToolStripMenuItem.Checked = True
            Case "7B"
                Skip = False
                T1 = 1
                StringsLbl.Text = "7B"
                StringNumTextBox.Text = "7B"
                InstType = "B"
                Note = "F"
                If sevenB = True Then
                    numoffret = sevenBfrets
                    ShowButtons = True
                End If
                SevenToolStripMenuItem1.Checked = True
                BassToolStripMenuItem.Checked = True
            Case "7 ", "7G"
                Skip = False
                T1 = 1
                StringsLbl.Text = "7G"
                StringNumTextBox.Text = "7G"
                InstType = "G"
                Note = "e"
                If sevenG = True Then
                    numoffret = sevenGfrets
                    ShowButtons = True
                End If
                SevenToolStripMenuItem2.Checked = True
                GuitarToolStripMenuItem.Checked = True
            Case "8B"
                Skip = False
                T1 = 1
                StringsLbl.Text = "8B"
                StringNumTextBox.Text = "8B"
                InstType = "B"
                Note = "G"
                If eightB = True Then
                    numoffret = eightBfrets
                    ShowButtons = True
                End If
                EightToolStripMenuItem1.Checked = True
                BassToolStripMenuItem.Checked = True
            Case "8 ", "8G"
                Skip = False
                T1 = 1
                StringsLbl.Text = "8G"
                StringNumTextBox.Text = "8G"
                InstType = "G"
                Note = "e"
                If eightG = True Then
                    numoffret = eightGfrets
                    ShowButtons = True
                End If
                EightToolStripMenuItem.Checked = True
                GuitarToolStripMenuItem.Checked = True
            Case "X ", "XG"
                Skip = False
                T1 = 1
                StringsLbl.Text = "XG"
                StringNumTextBox.Text = "XG"
                InstType = "G"
                Note = "e"
                If twelveG = True Then
                    numoffret = twelveGfrets
                    ShowButtons = True
                End If
                TwelveToolStripMenuItem1.Checked = True
                GuitarToolStripMenuItem.Checked = True
            Case "XB"
                Skip = False
                T1 = 1
                StringsLbl.Text = "XB"
                StringNumTextBox.Text = "XB"
                InstType = "B"
                Note = "G"
                If twelveB = True Then
                    numoffret = twelveBfrets
                    ShowButtons = True
                End If
                TwelveToolStripMenuItem2.Checked = True
                BassToolStripMenuItem.Checked = True
        End Select
        ' Non-custom files keep the blank-line counts at HeaderStart+7, before the first colon, as
        ' "top between". C1 is Single, so comparing it with Nothing tests for 0, meaning no colon
        ' was found, and the defaults 4 and 3 then apply.
        If CountsRead = False Then
            TabTextBox.SelectionStart = HeaderStart + 7
            TabTextBox.SelectionLength = 100
            HeaderText = TabTextBox.SelectedText
            C1 = InStr(HeaderText, ":")
            ' A colon at 6, as in "2 1:", keeps CountsText "2 1". The text is split at the space
            ' into 2 top lines and 1 line between staffs. If CountsText has no space, C1 becomes
            ' 0, Left gets length -1 and the error goes to ErrorHandler.
            If C1 <> Nothing Then
                CountsText = Microsoft.VisualBasic.Left(HeaderText, C1 - 1)
                C1 = InStr(CountsText, " ")
                A5 = Microsoft.VisualBasic.Left(CountsText, C1 - 1)
                Blank_Lines_At_Top = A5
                A5 = Microsoft.VisualBasic.Mid(CountsText, C1 + 1)
                Blank_Lines_Between_Staffs = A5
            Else
                Blank_Lines_At_Top = 4
                Blank_Lines_Between_Staffs = 3
            End If
        End If
        ' An unrecognised code blanks all instrument state. InstType becomes "a", ShowButtons is
        ' cleared and nothing is checked. Skip is set True so the next Open keeps the instrument
        ' record taken before this file.
        If T1 = 0 Then
            Skip = True
            ' T2 is set to 1 only on this read-only path, and to 0 on the other paths through the
            ' handler.
            T2 = 1
            InstType = "a"
            ShowButtons = False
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
            TabTextBox.DeselectAll()
            Beep()
            ' Accepting Dialog7 keeps the file open for viewing only. Save, Save As, Edit and
            ' Setup are disabled, DisableBox is set and saveFileName is cleared.
            If Dialog7.ShowDialog = Windows.Forms.DialogResult.OK Then
                saveFileName = ""
                ' Drops the last four characters, the extension, and then keeps what follows the
                ' last backslash. For "D:\tabs\song.txt", Left gives "D:\tabs\song" and InStrRev
                ' finds the backslash at 8, so Mid from 9 gives "song".
                FileTitle = Mid(Microsoft.VisualBasic.Left(FileNameLbl.Text, Len(FileNameLbl.Text) - 4), InStrRev(FileNameLbl.Text, "\") + 1)
                Text = "Tab Writer - " & FileTitle & " (Read Only)"
                DisableBox = True
                SaveToolStripMenuItem.Enabled = False
                SaveAsToolStripMenuItem.Enabled = False
                EditToolStripMenuItem.Enabled = False
                SetupToolStripMenuItem.Enabled = False
            Else
                T2 = 0
                Text = "Tab Writer - New Tab Writer File"
                TabTextBox.Visible = False
                SetLengthToolStripMenuItem.Enabled = True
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
                ' Skip goes back to False here, even though it was set True just above, so the
                ' next Open takes a fresh record of the menus.
                Skip = False
                If BTSMI = True Then
                    BassToolStripMenuItem.Checked = True
                    If FourBass = True Then
                        FourToolStripMenuItem1.Checked = True
                        StringsLbl.Text = "4B"
                        StringNumTextBox.Text = "4B"
                        InstType = "B"
                        Note = "G"
                        If fourB = True Then
                            numoffret = fourBfrets
                            ShowButtons = True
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
                                numoffret = fiveBfrets
                                ShowButtons = True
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
                                    numoffret = sixBfrets
                                    ShowButtons = True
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
                                        numoffret = sevenBfrets
                                        ShowButtons = True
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
                                            numoffret = eightBfrets
                                            ShowButtons = True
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
                                                numoffret = twelveBfrets
                                                ShowButtons = True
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
                If GTSMI = True Then
                    GuitarToolStripMenuItem.Checked = True
                    If SixGuitar = True Then
                        SixToolStripMenuItem2.Checked = True
                        StringsLbl.Text = "6G"
                        StringNumTextBox.Text = "6G"
                        InstType = "G"
                        Note = "e"
                        If sixG = True Then
                            numoffret = sixGfrets
                            ShowButtons = True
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
                                numoffret = sevenGfrets
                                ShowButtons = True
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
                                    numoffret = eightGfrets
                                    ShowButtons = True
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
                                        numoffret = twelveGfrets
                                        ShowButtons = True
                                    Else
                                        ShowButtons = False
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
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
                ChangeLbl.Text = "0"
                Exit Sub
            End If
            ' The read-only file keeps its header line in the text. This only places the caret at
            ' the start of that second line before the shared ending below.
            TabTextBox.SelectionStart = TabWidth + 6
        Else
            ' A recognised file takes its window title from the path held in FileNameLbl. An empty
            ' label skips the name parsing and leaves the title as just the program name.
            saveFileName = FileNameLbl.Text
            If saveFileName = "" Then
                FileTitle = ""
                GoTo ItsSoNew:
            End If
            FileTitle = saveFileName
            Dim N As Integer
            ' Removes a four-character extension such as ".twf". A label shorter than four
            ' characters gives a negative length to Left, and the error goes to ErrorHandler.
            N = Len(FileTitle) - 4
            FileTitle = Microsoft.VisualBasic.Left(FileTitle, N)
            ' T1 is reused here as the position of the next backslash. Its meaning as the
            ' recognised-code flag is no longer needed on this path.
            T1 = 0
            ' Each pass drops everything up to and including the first backslash, until none is
            ' left. "D:\tabs\song" becomes "tabs\song" and then "song".
            Do
                T1 = 0
                T1 = InStr(FileTitle, "\")
                If T1 <> 0 Then
                    N = Len(FileTitle) - T1
                    FileTitle = Microsoft.VisualBasic.Right(FileTitle, N)
                    Continue Do
                End If
                Exit Do
            Loop
ItsSoNew:
            saveFileName = ""
            Text = "Tab Writer - " & FileTitle
            T2 = 0
            TabTextBox.DeselectAll()
            ' Removes the second header line, taken to be the same length as the first including
            ' its CRLF (TabWidth + 6), so the instrument and version codes are not left in the
            ' editor. ChangeLbl is reset afterwards because the removal is not a user edit.
            TabTextBox.SelectionStart = TabWidth + 6
            TabTextBox.SelectionLength = TabWidth + 6
            TabTextBox.SelectedText = ""
            TabTextBox.SelectionStart = TabWidth + 6
            ChangeLbl.Text = "0"
            ' T4 and Version are compared as strings, character by character, so "1.2" sorts
            ' before "1.3". A file of the current version simply shows its version in VerTextBox.
            If T4 = Version Then
                VerTextBox.Text = T4
            Else
                ' A blank version field (three spaces) or an older version is shown as the current
                ' Version, and the file is marked changed. A later New, Open or exit then offers
                ' to save it with the new version.
                If T4 = "   " Or T4 < Version Then
                    VerTextBox.Text = Version
                    ChangeLbl.Text = 1
                Else
                    ' A file written by a newer version keeps its own version number, and Dialog11
                    ' is shown to the user.
                    If T4 > Version Then
                        VerTextBox.Text = T4
                        Dialog11.ShowDialog()
                    End If
                End If
            End If
        End If
        ' Every path that reaches here clears saveFileName, including a recognised file whose name
        ' was just read from FileNameLbl. FileNameLbl still holds the path.
        saveFileName = ""
        TabTextBox.Visible = True
        ' The readme dialog appears after each open unless twmfile is True or the user has turned
        ' it off. Cancelling Dialog17 stores "1" through SaveSetting under the "Tab Writer"
        ' application settings, so the choice lasts across runs.
        If twmfile = False Then
            If StopShowingTextBox.Text <> "1" Then
                If Dialog17.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                    StopShowingTextBox.Text = "1"
                    SaveSetting("Tab Writer", "Defaults", "ShowReadme", StopShowingTextBox.Text)
                End If
            End If
        End If
        Exit Sub
ErrorHandler:
        ' An error raised while the header is parsed arrives here with TabTextBox still hidden and
        ' the file text still in it. This handler shows the message and does nothing else.
        MsgBox("error in OpenToolStripMenuItem_Click", MsgBoxStyle.Critical)

    End Sub
End Class
