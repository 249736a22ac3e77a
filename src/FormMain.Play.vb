' Saves under a new name and plays the tablature in TabTextBox as WAV samples, and also holds the
' menu handlers that set up a bass layout. Playback starts in btnAltPlay_Click: FindMusic finds
' each staff by the top-string letter in Note, the click loop cuts the top string line into
' segments that end at "|", and Play walks each segment column by column, sounding the fret on the
' first string that has one. RepeatCheck and CheckA read repeat counts and slide markers from the
' line above the staff, while GetOpenNote and PlayRest pick the sample to play. These methods
' share form-level fields such as PositionStart, MovingZ, Pos, StringNumber and numofstrings, so
' FindMusic must run before a line's segments, and RepeatCheck before each segment's columns.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When T2 is 1 only Dialog8 is shown; otherwise SaveFileAs runs and the window title is
    ''' rebuilt from the resulting path, with FilePath holding the old label text until then.
    ''' </summary>
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        On Error GoTo ERR_HANDLER
        Dim FilePath As String
        FilePath = FileNameLbl.Text

        If T2 = 1 Then
            Dialog8.ShowDialog()
        Else
            SaveFileAs()
            ' If SaveFileAs left the label empty, the old path is put back; otherwise the new path
            ' is used for the title.
            If FileNameLbl.Text = "" Then
                FileNameLbl.Text = FilePath
            Else
                FilePath = FileNameLbl.Text
            End If

            If FilePath = "" Then
                FileTitle = ""
            Else
                FileTitle = FilePath
                Dim Place As Integer = 0
                ' Drops the last four characters, the dot and extension: "C:\Tabs\song.txt" (16
                ' characters) becomes "C:\Tabs\song" (12). A path shorter than four characters
                ' makes Left raise an error, which ends in the error box.
                Place = Len(FileTitle) - 4
                FileTitle = Strings.Left(FileTitle, Place)

                Dim BackslashPos As Integer = 0

ReTest:

                ' Each pass keeps only what follows the first backslash: for "C:\Tabs\song" InStr
                ' gives 3, so the right 12-3=9 characters "Tabs\song" remain, then 9-5=4 leaves
                ' "song", and the loop stops when no backslash is left.
                BackslashPos = InStr(FileTitle, "\")

                If BackslashPos = 0 Then
                    'No Action Required
                Else
                    Place = Len(FileTitle) - BackslashPos
                    FileTitle = Strings.Right(FileTitle, Place)
                    BackslashPos = 0
                    BackslashPos = InStr(FileTitle, "\")
                    GoTo ReTest
                End If
            End If

            ' An empty title, meaning there was no path before or after the save, shows the
            ' new-file caption.
            If FileTitle = "" Then
                Me.Text = "Tab Writer - New Tab Writer File"
            Else
                Me.Text = "Tab Writer - " & FileTitle
            End If
        End If

        Exit Sub
ERR_HANDLER:
        MsgBox("error in SaveAsToolStripMenuItem_Click", MsgBoxStyle.Critical)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Scans TabTextBox down one text line at a time from StaffEnd, taking each line as TabWidth+6
    ''' characters, until a line's first character equals Note. On a match it copies the staff into
    ''' Tablature, leaves PositionStart at the top string's start with Pos = 1, and moves StaffEnd
    ''' below the staff so the next call continues from there; running past the text sets
    ''' PositionEnd instead.
    ''' </summary>
    Private Sub FindMusic()
        On Error GoTo ERR_HANDLER

        Dim CheckTabChar As String = " "
        Dim TopStringStart As Integer
        PositionStart = StaffEnd
        PositionEnd = False

DoStaffMissingCheck:

        ' The first check is one line below StaffEnd, so the line at StaffEnd itself is never
        ' taken as a top string.
        PositionStart = PositionStart + TabWidth + 6

        TabTextBox.SelectionStart = PositionStart
        TabTextBox.SelectionLength = 1
        ' Past the end of the text the selection is empty, which is how the end of the tab is
        ' detected.
        CheckTabChar = TabTextBox.SelectedText
        TabTextBox.DeselectAll()
        TabTextBox.SelectionStart = PositionStart
        TopStringStart = PositionStart
        If CheckTabChar = Note Then
            ' Steps back one line so that Tablature(0) gets the line above the top string, where
            ' RepeatCheck reads markers; indexes 1 to numofstrings get the string lines.
            PositionStart = PositionStart - TabWidth - 6
            TabTextBox.SelectionStart = PositionStart
            Dim Count2 As Single
            For Count2 = 0 To numofstrings
                TabTextBox.SelectionLength = TabWidth + 6
                Tablature(Count2) = TabTextBox.SelectedText
                TabTextBox.DeselectAll()
                PositionStart = PositionStart + TabWidth + 6
                TabTextBox.SelectionStart = PositionStart
            Next Count2
            ' After the loop PositionStart is at the line after the last string; one more line is
            ' added, and the next search adds another before its first check, so it starts at the
            ' third line below the last string.
            PositionStart = PositionStart + TabWidth + 6
            StaffEnd = PositionStart
            PositionStart = TopStringStart
            ' Pos is the 1-based column in Tablature(0) that lines up with PositionStart; 1 is the
            ' first character of the line.
            Pos = 1
            TabTextBox.SelectionStart = PositionStart
        ElseIf CheckTabChar = "" Then

            StaffEnd = 0
            PositionEnd = True
            Exit Sub
        Else
            ' Any other first character moves the search to the next line.
            GoTo DoStaffMissingCheck
        End If
        Exit Sub
ERR_HANDLER:
        MsgBox("error in FindMusic", MsgBoxStyle.Critical)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Maps numofstrings, InstType ("B" bass, "G" guitar) and StringNumber (1 = top line of the
    ''' staff) to the label that begins the sample file name. Combinations not listed, such as a
    ''' four-string guitar or a string number above the count, leave stringopennote as it was after
    ''' the previous call. Twelve-string labels carry a digit suffix, so twelve-string bass string 2
    ''' at fret 5 gives the file g05.wav.
    ''' </summary>
    Private Sub GetOpenNote()
        On Error GoTo ERR_HANDLER


        Select Case numofstrings
            ' Four- and five-string layouts have bass labels only.
            Case 4
                Select Case InstType
                    Case "B"
                        Select Case StringNumber
                            Case 1
                                stringopennote = "G"
                            Case 2
                                stringopennote = "D"
                            Case 3
                                stringopennote = "A"
                            Case 4
                                stringopennote = "E"
                        End Select
                End Select
            Case 5
                Select Case InstType
                    Case "B"
                        Select Case StringNumber
                            Case 1
                                stringopennote = "G"
                            Case 2
                                stringopennote = "D"
                            Case 3
                                stringopennote = "A"
                            Case 4
                                stringopennote = "E"
                            Case 5
                                stringopennote = "B"
                        End Select
                End Select
            Case 6
                Select Case InstType
                    Case "B"
                        Select Case StringNumber
                            Case 1
                                stringopennote = "C"
                            Case 2
                                stringopennote = "G"
                            Case 3
                                stringopennote = "D"
                            Case 4
                                stringopennote = "A"
                            Case 5
                                stringopennote = "E"
                            Case 6
                                stringopennote = "B"
                        End Select
                    ' Guitar labels use lowercase e and b for the top strings, so they differ from
                    ' the uppercase E and B labels lower down.
                    Case "G"
                        Select Case StringNumber
                            Case 1
                                stringopennote = "e"
                            Case 2
                                stringopennote = "b"
                            Case 3
                                stringopennote = "G"
                            Case 4
                                stringopennote = "D"
                            Case 5
                                stringopennote = "A"
                            Case 6
                                stringopennote = "E"
                        End Select
                End Select
            Case 7
                Select Case InstType
                    Case "B"
                        Select Case StringNumber
                            Case 1
                                stringopennote = "F"
                            Case 2
                                stringopennote = "C"
                            Case 3
                                stringopennote = "G"
                            Case 4
                                stringopennote = "D"
                            Case 5
                                stringopennote = "A"
                            Case 6
                                stringopennote = "E"
                            Case 7
                                stringopennote = "B"
                        End Select
                    Case "G"
                        Select Case StringNumber
                            Case 1
                                stringopennote = "e"
                            Case 2
                                stringopennote = "b"
                            Case 3
                                stringopennote = "G"
                            Case 4
                                stringopennote = "D"
                            Case 5
                                stringopennote = "A"
                            Case 6
                                stringopennote = "E"
                            Case 7
                                stringopennote = "B"
                        End Select
                End Select
            Case 8
                Select Case InstType
                    Case "B"
                        Select Case StringNumber
                            Case 1
                                stringopennote = "G"
                            Case 2
                                stringopennote = "g"
                            Case 3
                                stringopennote = "D"
                            Case 4
                                stringopennote = "d"
                            Case 5
                                stringopennote = "A"
                            Case 6
                                stringopennote = "a"
                            Case 7
                                stringopennote = "E"
                            Case 8
                                stringopennote = "e"
                        End Select
                    Case "G"
                        Select Case StringNumber
                            Case 1
                                stringopennote = "e"
                            Case 2
                                stringopennote = "b"
                            Case 3
                                stringopennote = "G"
                            Case 4
                                stringopennote = "D"
                            Case 5
                                stringopennote = "A"
                            Case 6
                                stringopennote = "E"
                            Case 7
                                stringopennote = "B"
                            Case 8
                                stringopennote = "F"
                        End Select
                End Select
            Case 12
                Select Case InstType
                    Case "B"
                        Select Case StringNumber
                            Case 1
                                stringopennote = "G"
                            Case 2
                                stringopennote = "g0"
                            Case 3
                                stringopennote = "g1"
                            Case 4
                                stringopennote = "D"
                            Case 5
                                stringopennote = "d0"
                            Case 6
                                stringopennote = "d1"
                            Case 7
                                stringopennote = "A"
                            Case 8
                                stringopennote = "a0"
                            Case 9
                                stringopennote = "a1"
                            Case 10
                                stringopennote = "E"
                            Case 11
                                stringopennote = "e0"
                            Case 12
                                stringopennote = "e1"
                        End Select
                    Case "G"
                        Select Case StringNumber
                            Case 1
                                stringopennote = "e0"
                            Case 2
                                stringopennote = "e1"
                            Case 3
                                stringopennote = "B0"
                            Case 4
                                stringopennote = "B1"
                            Case 5
                                stringopennote = "g"
                            Case 6
                                stringopennote = "G"
                            Case 7
                                stringopennote = "d"
                            Case 8
                                stringopennote = "D"
                            Case 9
                                stringopennote = "a"
                            Case 10
                                stringopennote = "A"
                            Case 11
                                stringopennote = "e2"
                            Case 12
                                stringopennote = "E"
                        End Select
                End Select
        End Select
        Exit Sub
ERR_HANDLER:
        MsgBox("error in GetOpenNote", MsgBoxStyle.Critical)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Plays the silence sample with WaitToComplete, so a column without a playable fret still
    ''' takes time in the playback; if the file cannot be played the error box appears.
    ''' </summary>
    Private Sub PlayRest()
        On Error GoTo ERR_HANDLER
        My.Computer.Audio.Play(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\TW\Audio\silence1.wav", AudioPlayMode.WaitToComplete)
        Exit Sub
ERR_HANDLER:
        MsgBox("error in PlayRest", MsgBoxStyle.Critical)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Sorts the one character in RepeatTest for RepeatCheck: a digit sets Num; R, X and T keep the
    ''' character so the caller moves on to the next column; S sets SlideTest, runs Slide and clears
    ''' it; anything else clears it. An empty RepeatTest afterwards tells the caller there is no
    ''' marker. Num and SlideTest are reset on every call.
    ''' </summary>
    Private Sub CheckA()
        On Error GoTo ERR_HANDLER

        Num = False
        SlideTest = False

        'Note that only 0 to 9 are supported as repeats at this time---

        Select Case RepeatTest
            Case 0 To 9
                Num = True
            Case "R", "r"
                Exit Sub
            Case "X", "x"
                Exit Sub
            Case "T", "t"
                Exit Sub
            Case "S", "s"
                SlideTest = True
                Slide()
                RepeatTest = ""
            Case Else
                RepeatTest = ""
        End Select
        Exit Sub
ERR_HANDLER:
        MsgBox("error in CheckA", MsgBoxStyle.Critical)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Runs the whole playback on the UI thread. The menus and the button are disabled, then a GoTo
    ''' loop finds each staff, cuts its top string line into segments ending at "|", and calls Play
    ''' for each one until FindMusic reports the end or Stop is pressed.
    ''' </summary>
    Private Sub btnAltPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAltPlay.Click
        Dim NoteLength As Integer
        On Error GoTo ERR_HANDLER

        btnAltPlay.Enabled = False
        FileToolStripMenuItem.Enabled = False
        EditToolStripMenuItem.Enabled = False
        SetupToolStripMenuItem.Enabled = False
        HelpToolStripMenuItem.Enabled = False
        Pos = 0
        PositionEnd = False
        StopPlaying = 0
        Test = "done"
        StaffEnd = 0
        SelectedItem = "0"

        Dim StringsStr As String
        StringsStr = StringsLbl.Text
        ' The first character of StringsLbl gives the string count: "4B" yields 4, and "X" means
        ' twelve strings.
        StringsStr = LSet(StringsStr, 1)
        If StringsStr = "X" Then
            numofstrings = 12
        Else
            numofstrings = StringsStr
        End If

        Dim RestOfLine As String
        MovingZ = 0

TheStart:
        ' On "done" the next staff is located. EndZ marks the end of its top string line
        ' (TabWidth+3 past its start), and the first three characters of the line are skipped, so
        ' Pos goes from 1 to 4.
        If Test = "done" Then
            FindMusic()
            'End Z is the point on the screen to stop playing the music
            EndZ = PositionStart + TabWidth + 3
            PositionHolder = PositionStart

            NoteLength = 3
            'PositionStart + NoteLength = position to search for
            PositionStart = PositionStart + NoteLength
            Pos = Pos + NoteLength
            Test = " "
        End If
        'MovingZ is the test point
        If MovingZ <= EndZ Then
            TabTextBox.SelectionStart = PositionStart
            TabTextBox.SelectionLength = TabWidth + 3 - NoteLength
            RestOfLine = TabTextBox.SelectedText
            NoteLength = InStr(RestOfLine, "|")

            MovingZ = PositionStart + NoteLength

        Else
            ' Once MovingZ is past EndZ the line is finished. PositionStart already equals MovingZ
            ' here, so the Play call below has no columns to walk, and the next pass finds the
            ' next staff.
            Test = "done"

        End If
        ' FindMusic sets PositionEnd at the end of the text, and Play sets it when Stop was
        ' pressed. Apart from the error handler it is the loop's only exit, and the only place the
        ' menus and button are turned back on.
        If PositionEnd = True Then
            btnAltPlay.Enabled = True
            FileToolStripMenuItem.Enabled = True
            EditToolStripMenuItem.Enabled = True
            SetupToolStripMenuItem.Enabled = True
            HelpToolStripMenuItem.Enabled = True
            TabTextBox.Focus()
            TabTextBox.DeselectAll()

            Exit Sub
        End If
        Play()
        ' The next segment starts just past the bar, and Pos moves by the same count so it stays
        ' lined up with PositionStart in Tablature(0).
        PositionStart = MovingZ
        Pos = Pos + NoteLength

        GoTo TheStart

        Exit Sub
ERR_HANDLER:
        MsgBox("error in btnAltPlay_Click", MsgBoxStyle.Critical)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Walks the columns from PositionStart up to MovingZ once for each repeat that RepeatCheck
    ''' found. In each column it reads the top string and goes down one line at a time until a digit
    ''' or "|" shows up or the last string is reached, so only the highest string with a fret number
    ''' sounds. Characters other than digits, "-" and "|" count as "-".
    ''' </summary>
    Private Sub Play()
        On Error GoTo ERR_HANDLER

        Dim Count As Single
        Dim Notecount As Single = 0
        Dim NoteDone As Single = 100
        Dim PlayPositionStop As Single = PositionStart
        Dim HoldLast As Single = PositionStart
        Dim NoteBegin As Single = PositionStart
        Notecount = 0
        StringNumber = 1
        ' RepeatCheck needs Pos still at this segment's first column. It can also set SlideTest,
        ' which makes the first column played use the slide sample.
        RepeatCheck()

        NumberOfRepeats = Repeats

        For Repeatstart = 1 To NumberOfRepeats
            PositionStart = HoldLast
            Notecount = 0
            PlayPositionStop = HoldLast
            NoteBegin = HoldLast
            ' PlayPositionStop counts the columns used and must reach MovingZ exactly, which is
            ' why the two-digit case moves it together with Notecount.
            Do Until PlayPositionStop = MovingZ

                PositionStart = NoteBegin + Notecount
                StringNumber = 1
                TabTextBox.SelectionStart = PositionStart
                TabTextBox.SelectionLength = 1
                SelectedItem = TabTextBox.SelectedText
                TabTextBox.DeselectAll()
                Select Case SelectedItem
                    Case 0 To 9
                    Case "-"
                    Case "|"
                    Case Else
                        SelectedItem = "-"
                End Select
                ' StringNumber ends as the line where the note was found, so GetOpenNote can pick
                ' its label; with numofstrings 4, at most three lines are gone down.
                Do While SelectedItem = "-" And StringNumber < numofstrings
                    PositionStart = PositionStart + TabWidth + 6
                    TabTextBox.SelectionStart = PositionStart
                    TabTextBox.SelectionLength = 1
                    SelectedItem = TabTextBox.SelectedText
                    TabTextBox.DeselectAll()
                    Select Case SelectedItem
                        Case 0 To 9
                        Case "-"
                        Case "|"
                        Case Else
                            SelectedItem = "-"
                    End Select
                    StringNumber += 1
                Loop
                ' A digit starts a fret. If the next column also holds a digit, both are read as
                ' one fret ("12"), and the extra column is skipped.
                If SelectedItem <> "-" And SelectedItem <> "|" Then
                    NoteDone = SelectedItem
                    TabTextBox.SelectionStart = PositionStart + 1
                    TabTextBox.SelectionLength = 1
                    SelectedItem = TabTextBox.SelectedText
                    Select Case SelectedItem
                        Case 0 To 9
                        Case "-"
                        Case "|"
                        Case Else
                            SelectedItem = "-"
                    End Select
                    If SelectedItem <> "-" And SelectedItem <> "|" Then
                        TabTextBox.SelectionStart = PositionStart
                        TabTextBox.SelectionLength = 2
                        SelectedItem = TabTextBox.SelectedText
                        NoteDone = SelectedItem
                        Notecount = Notecount + 1
                        PlayPositionStop = PlayPositionStop + 1
                    End If
                End If
                Notecount = Notecount + 1
                PlayPositionStop = PlayPositionStop + 1
                ' DoEvents lets the Stop button's MouseDown run between notes. StopPlaying 1 sets
                ' PositionEnd, so the click loop stops too.
                Application.DoEvents()
                If StopPlaying = 1 Then
                    PositionEnd = "1"
                    Exit Sub
                End If
                If SlideTest = False Then
                    ' Frets above numoffret rest instead of playing. NoteDone keeps its start
                    ' value of 100 in columns with no digit, such as the closing bar.
                    If NoteDone <= numoffret Then
                        fretnumber = NoteDone
                        ' GetOpenNote gives the sample label of the string the note is on. The sample
                        ' path is MyDocuments\TW\Audio\<strings> String
                        ' <InstType>\<label><fret>.wav, for example ...\4 String B\E5.wav.
                        ' WaitToComplete makes each note last as long as its sample.
                        GetOpenNote()
                        My.Computer.Audio.Play(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\TW\Audio\" & numofstrings & " String " & InstType & "\" & stringopennote & fretnumber & ".wav", AudioPlayMode.WaitToComplete)
                    Else
                        ' No note plays in this column, so it rests.
                        PlayRest()
                    End If
                Else
                    ' A slide plays one fixed sample, SA1-7.wav in the instrument folder, in place
                    ' of whatever this column holds, then clears the flag so later columns play
                    ' normally.
                    SlideTest = False
                    fretnumber = "7"
                    stringopennote = "SA1-"
                    My.Computer.Audio.Play(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\TW\Audio\" & numofstrings & " String " & InstType & "\" & stringopennote & fretnumber & ".wav", AudioPlayMode.WaitToComplete)
                End If
                ' Set back to 100 so the next column starts with no note.
                NoteDone = 100
            Loop
        Next
        ' Leaves PositionStart on the line after the staff's last string. The click handler then
        ' replaces it with MovingZ.
        PositionStart = PositionHolder
        For Count = 1 To numofstrings
            PositionStart = PositionStart + TabWidth + 6
        Next Count
        Exit Sub
ERR_HANDLER:
        MsgBox("error in Play", MsgBoxStyle.Critical)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Reads a repeat count into Repeats from Tablature(0) at Pos, the segment's first column; the
    ''' default is 1. A digit there gives the count, and a digit after it makes it two digits; a
    ''' leading R, X or T shifts the digits one column right. "3-" gives 3, "12" gives 12, "x4"
    ''' gives 4 and "r10" gives 10.
    ''' </summary>
    Private Sub RepeatCheck()
        On Error GoTo ERR_HANDLER

        Repeats = 1
        RepeatTest = ""

        RepeatTest = Mid(Tablature(0), Pos, 1)
        CheckA()
        If RepeatTest <> "" Then
            If Num = False Then
                RepeatTest = Mid(Tablature(0), Pos + 1, 1)
                CheckA()
                If RepeatTest <> "" And Num = True Then
                    Repeats = RepeatTest
                    RepeatTest = Mid(Tablature(0), Pos + 2, 1)
                    CheckA()
                    If RepeatTest <> "" And Num = True Then
                        Repeats = Mid(Tablature(0), Pos + 1, 2)
                    End If
                End If
            Else
                Repeats = RepeatTest
                RepeatTest = Mid(Tablature(0), Pos + 1, 1)
                CheckA()
                If RepeatTest <> "" And Num = True Then
                    Repeats = Mid(Tablature(0), Pos, 2)
                End If
            End If
        End If
        ' A marker of 0 would make Play's repeat loop run no times, so it is raised to 1 and each
        ' segment plays at least once.
        If Repeats < 1 Then Repeats = 1
        Exit Sub
ERR_HANDLER:
        MsgBox("error in RepeatCheck", MsgBoxStyle.Critical)
        Exit Sub
    End Sub


    ''' <summary>
    ''' Handled on MouseDown. Play checks StopPlaying after each note, through DoEvents, and the
    ''' next play click sets it back to 0.
    ''' </summary>
    Private Sub btnStop_Mouse_Down(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.MouseDown
        StopPlaying = 1
    End Sub
#Region "Instrument Choices"


    ''' <summary>
    ''' Sets up the four-string bass: the layout labels, InstType, and Note "G", the letter
    ''' FindMusic looks for at the start of the top string line and the label GetOpenNote gives
    ''' string 1. numoffret is replaced only when fourB is set; otherwise it keeps the previous
    ''' instrument's value and ShowButtons is cleared. T2 = 0 makes Save As go through SaveFileAs.
    ''' </summary>
    Private Sub FourToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FourToolStripMenuItem1.Click
        On Error GoTo ERR_HANDLER

        ' TabTextBox is hidden during the changes and shown again at the end.
        TabTextBox.Visible = False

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
        ' Only the chosen item stays checked; every other string-count item, for guitar or bass,
        ' is unchecked.
        BassToolStripMenuItem.Checked = True
        GuitarToolStripMenuItem.Checked = False
        T2 = 0
        ChangeLbl.Text = "1"

        FiveToolStripMenuItem1.Checked = False
        SixToolStripMenuItem1.Checked = False
        SevenToolStripMenuItem1.Checked = False
        EightToolStripMenuItem.Checked = False
        TwelveToolStripMenuItem1.Checked = False
        SixToolStripMenuItem2.Checked = False
        SevenToolStripMenuItem2.Checked = False
        EightToolStripMenuItem1.Checked = False
        TwelveToolStripMenuItem2.Checked = False
        CustomToolStripMenuItem.Checked = False

        PlayingNotes = FourStringBassNotesTextBox.Text

        TabTextBox.Visible = True

        Exit Sub
ERR_HANDLER:
        MsgBox("error in FourToolStripMenuItem1_Click", MsgBoxStyle.Critical)
        Exit Sub
    End Sub
    ''' <summary>
    ''' Five-string bass uses the same steps with fiveB and fiveBfrets. Note stays "G", matching
    ''' GetOpenNote's string 1 for five strings, and PlayingNotes is left as it was.
    ''' </summary>
    Private Sub FiveToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiveToolStripMenuItem1.Click
        On Error GoTo ERR_HANDLER

        TabTextBox.Visible = False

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
        BassToolStripMenuItem.Checked = True
        GuitarToolStripMenuItem.Checked = False
        T2 = 0
        ChangeLbl.Text = "1"

        FourToolStripMenuItem1.Checked = False
        SixToolStripMenuItem1.Checked = False
        SevenToolStripMenuItem1.Checked = False
        EightToolStripMenuItem.Checked = False
        TwelveToolStripMenuItem1.Checked = False
        SixToolStripMenuItem2.Checked = False
        SevenToolStripMenuItem2.Checked = False
        EightToolStripMenuItem1.Checked = False
        TwelveToolStripMenuItem2.Checked = False
        CustomToolStripMenuItem.Checked = False

        TabTextBox.Visible = True

        Exit Sub
ERR_HANDLER:
        MsgBox("error in FiveToolStripMenuItem1_Click", MsgBoxStyle.Critical)
        Exit Sub
    End Sub
    ''' <summary>
    ''' Six-string bass sets Note to "C", the top string label in GetOpenNote for this layout, so
    ''' FindMusic now looks for lines that start with "C".
    ''' </summary>
    Private Sub SixToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SixToolStripMenuItem1.Click
        On Error GoTo ERR_HANDLER

        TabTextBox.Visible = False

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
        BassToolStripMenuItem.Checked = True
        GuitarToolStripMenuItem.Checked = False
        T2 = 0
        ChangeLbl.Text = "1"

        FourToolStripMenuItem1.Checked = False
        FiveToolStripMenuItem1.Checked = False
        SevenToolStripMenuItem1.Checked = False
        EightToolStripMenuItem.Checked = False
        TwelveToolStripMenuItem1.Checked = False
        SixToolStripMenuItem2.Checked = False
        SevenToolStripMenuItem2.Checked = False
        EightToolStripMenuItem1.Checked = False
        TwelveToolStripMenuItem2.Checked = False
        CustomToolStripMenuItem.Checked = False

        TabTextBox.Visible = True


        Exit Sub
ERR_HANDLER:
        MsgBox("error in SixToolStripMenuItem1_Click", MsgBoxStyle.Critical)
        Exit Sub
    End Sub

#End Region

End Class
