' Builds and edits plain-text tablature in TabTextBox through menu handlers that append a staff,
' copy and paste the measure under the caret across every string, and reset the blank spacing at
' the top. The handlers depend on each text line being TabWidth + 6 characters long: a
' two-character label, an opening bar, TabWidth dashes, a closing bar and CRLF. They find line
' starts, columns and the next string by arithmetic on that stride. Each handler reads the string
' count from StringsLbl the same way. Copy fills MeasureSave one row per string, and paste writes
' those rows back at the caret column. Custom spacing rewrites the whole text and is disabled once
' a staff is added; each menu handler sends errors to a label that shows a message box.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends NS staff lines to the end of TabTextBox, followed by the spacer lines, and then
    ''' leaves the caret at the new end of the text.
    ''' </summary>
    Private Sub AddStaffToolStripMenuItem_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles AddStaffToolStripMenuItem.Click

        'add a stringed staff to end of the alternate tablature doc or to the next isolated
        'cursor position in the current tab sheet

        Dim StringsStr As String
        Dim X As Single
        ' Y is the index of the character in the notes box that labels the current string,
        ' starting at 0 for the first line written.
        Dim Y As Single
        Dim LineNotes As String
        Dim NS As Integer
        ' StringCount and LineStart are Single; LineStart is reused further down as the counter
        ' for the spacer loop.
        Dim StringCount As Single
        Dim LineStart As Single
        Dim u As String
        Dim K As Integer

        On Error GoTo Catch3

        StringsStr = ""
        X = 0
        Y = 0
        LineNotes = ""
        NS = 0
        StringCount = 0
        LineStart = 0
        SpaceString = ""
        TabString = ""

        ' Custom spacing replaces the entire text, so it is switched off as soon as this handler
        ' runs.
        Me.CustomSpacingToolStripMenuItem.Enabled = False

        ' TabWidth comes from the staff length box, and text that does not convert to a number
        ' raises an error that lands at Catch3.
        TabWidth = StaffLengthTextBox.Text

        'make sure we are in a free spot before writing
        TabTextBox.SelectionStart = LineStart
' Steps from offset 0 one line length at a time until a one-character selection comes back empty,
' which happens only at or past the end of the text. With TabWidth 40 and three lines of 46
' characters, the offsets tried are 0, 46, 92 and 138, and the search stops at 138.
Next1:  TabTextBox.DeselectAll()
        TabTextBox.SelectionLength = 1
        If TabTextBox.SelectedText = "" Then
            GoTo Cont1
        End If
        TabTextBox.DeselectAll()
        ' Moves one full line down, keeping the search on line boundaries.
        LineStart = LineStart + TabWidth + 6
        TabTextBox.SelectionStart = LineStart
Cont1:  TabTextBox.SelectionLength = 1
        If TabTextBox.SelectedText <> "" Then
            GoTo Next1
        End If
        TabTextBox.DeselectAll()

        ' When T2 is 1 nothing is written and Dialog9 is shown, although the caret has already
        ' been moved to the end.
        If T2 = 1 Then
            Dialog9.ShowDialog()
            Exit Sub
        End If

        StringsStr = StringsLbl.Text
        LineNotes = StringsLbl.Text
        ' "CS" means the string count is the length of CustomTextBox5, one character per string;
        ' an empty box stops here with a beep and Dialog18.
        If StringsStr = "CS" Then
            StringsStr = Len(CustomTextBox5.Text)
            If StringsStr = "0" Then
                Beep()
                Dialog18.ShowDialog()
                Exit Sub
            End If
            NS = StringsStr
        Else
            ' Otherwise only the first character of the label counts: "X" gives 12 and a digit
            ' gives that many strings, so a label starting with "6" gives 6.
            StringsStr = LSet(StringsStr, 1)
            If StringsStr = "X" Then
                NS = 12
            Else
                NS = StringsStr
            End If
        End If


        ' Custom labels use two characters: the note from CustomTextBox5 and the mark from
        ' CustomSharpFlat5 at the same index. This keeps the line as long as the note-plus-space
        ' labels written below.
        If LineNotes = "CS" Then
            For StringCount = 1 To NS
                CustomTextBox5.SelectionStart = Y
                CustomTextBox5.SelectionLength = 1
                TabString = CustomTextBox5.SelectedText
                CustomSharpFlat5.SelectionStart = Y
                CustomSharpFlat5.SelectionLength = 1
                TabString = TabString & CustomSharpFlat5.SelectedText
                TabString = TabString & "|"
                For X = 1 To TabWidth
                    TabString = TabString & "-"
                Next
                TabString = TabString & "|"
                TabString = TabString & vbCrLf
                TabTextBox.AppendText(TabString)
                Y = Y + 1
            Next
            GoTo Cont2
        End If

        ' For 4 and 5 strings, lines are written only when InstType is "B"; any other type, and
        ' any count not listed, falls through to Cont2 and adds spacer lines only. For 6, 7, 8 and
        ' 12 strings, "G" selects the guitar note box and every other InstType selects the bass
        ' box.
        Select Case NS
            Case 4
                If InstType = "B" Then
                    ' Each pass takes the note character at index Y, pads it with a space into a
                    ' two-character label and appends the finished line directly to the text box.
                    For StringCount = 1 To NS
                        FourStringBassNotesTextBox.SelectionStart = Y
                        FourStringBassNotesTextBox.SelectionLength = 1
                        TabString = FourStringBassNotesTextBox.SelectedText
                        TabString = TabString & " "
                        TabString = TabString & "|"
                        For X = 1 To TabWidth
                            TabString = TabString & "-"
                        Next
                        TabString = TabString & "|"
                        TabString = TabString & vbCrLf
                        TabTextBox.AppendText(TabString)
                        Y = Y + 1
                    Next
                    GoTo Cont2
                End If
            Case 5
                If InstType = "B" Then
                    For StringCount = 1 To NS
                        FiveStringBassNotesTextBox.SelectionStart = Y
                        FiveStringBassNotesTextBox.SelectionLength = 1
                        TabString = FiveStringBassNotesTextBox.SelectedText
                        TabString = TabString & " "
                        TabString = TabString & "|"
                        For X = 1 To TabWidth
                            TabString = TabString & "-"
                        Next
                        TabString = TabString & "|"
                        TabString = TabString & vbCrLf
                        TabTextBox.AppendText(TabString)
                        Y = Y + 1
                    Next
                    GoTo Cont2
                End If
            Case 6
                If InstType = "G" Then
                    For StringCount = 1 To NS
                        SixStringGuitarNotesTextBox.SelectionStart = Y
                        SixStringGuitarNotesTextBox.SelectionLength = 1
                        TabString = SixStringGuitarNotesTextBox.SelectedText
                        TabString = TabString & " "
                        TabString = TabString & "|"
                        For X = 1 To TabWidth
                            TabString = TabString & "-"
                        Next
                        TabString = TabString & "|"
                        TabString = TabString & vbCrLf
                        TabTextBox.AppendText(TabString)
                        Y = Y + 1
                    Next
                Else
                    For StringCount = 1 To NS
                        SixStringBassNotesTextBox.SelectionStart = Y
                        SixStringBassNotesTextBox.SelectionLength = 1
                        TabString = SixStringBassNotesTextBox.SelectedText
                        TabString = TabString & " "
                        TabString = TabString & "|"
                        For X = 1 To TabWidth
                            TabString = TabString & "-"
                        Next
                        TabString = TabString & "|"
                        TabString = TabString & vbCrLf
                        TabTextBox.AppendText(TabString)
                        Y = Y + 1
                    Next
                End If
                GoTo Cont2
            Case 7
                If InstType = "G" Then
                    For StringCount = 1 To NS
                        SevenStringGuitarNotesTextBox.SelectionStart = Y
                        SevenStringGuitarNotesTextBox.SelectionLength = 1
                        TabString = SevenStringGuitarNotesTextBox.SelectedText
                        TabString = TabString & " "
                        TabString = TabString & "|"
                        For X = 1 To TabWidth
                            TabString = TabString & "-"
                        Next
                        TabString = TabString & "|"
                        TabString = TabString & vbCrLf
                        TabTextBox.AppendText(TabString)
                        Y = Y + 1
                    Next
                Else
                    For StringCount = 1 To NS
                        SevenStringBassNotesTextBox.SelectionStart = Y
                        SevenStringBassNotesTextBox.SelectionLength = 1
                        TabString = SevenStringBassNotesTextBox.SelectedText
                        TabString = TabString & " "
                        TabString = TabString & "|"
                        For X = 1 To TabWidth
                            TabString = TabString & "-"
                        Next
                        TabString = TabString & "|"
                        TabString = TabString & vbCrLf
                        TabTextBox.AppendText(TabString)
                        Y = Y + 1
                    Next
                End If
                GoTo Cont2
            Case 8
                If InstType = "G" Then
                    For StringCount = 1 To NS
                        EightStringGuitarNotesTextBox.SelectionStart = Y
                        EightStringGuitarNotesTextBox.SelectionLength = 1
                        TabString = EightStringGuitarNotesTextBox.SelectedText
                        TabString = TabString & " "
                        TabString = TabString & "|"
                        For X = 1 To TabWidth
                            TabString = TabString & "-"
                        Next
                        TabString = TabString & "|"
                        TabString = TabString & vbCrLf
                        TabTextBox.AppendText(TabString)
                        Y = Y + 1
                    Next
                Else
                    For StringCount = 1 To NS
                        EightStringBassNotesTextBox.SelectionStart = Y
                        EightStringBassNotesTextBox.SelectionLength = 1
                        TabString = EightStringBassNotesTextBox.SelectedText
                        TabString = TabString & " "
                        TabString = TabString & "|"
                        For X = 1 To TabWidth
                            TabString = TabString & "-"
                        Next
                        TabString = TabString & "|"
                        TabString = TabString & vbCrLf
                        TabTextBox.AppendText(TabString)
                        Y = Y + 1
                    Next
                End If
                GoTo Cont2
            Case 12
                If InstType = "G" Then
                    For StringCount = 1 To NS
                        TwelveStringGuitarNotesTextBox.SelectionStart = Y
                        TwelveStringGuitarNotesTextBox.SelectionLength = 1
                        TabString = TwelveStringGuitarNotesTextBox.SelectedText
                        TabString = TabString & " "
                        TabString = TabString & "|"
                        For X = 1 To TabWidth
                            TabString = TabString & "-"
                        Next
                        TabString = TabString & "|"
                        TabString = TabString & vbCrLf
                        TabTextBox.AppendText(TabString)
                        Y = Y + 1
                    Next
                Else
                    For StringCount = 1 To NS
                        TwelveStringBassNotesTextBox.SelectionStart = Y
                        TwelveStringBassNotesTextBox.SelectionLength = 1
                        TabString = TwelveStringBassNotesTextBox.SelectedText
                        TabString = TabString & " "
                        TabString = TabString & "|"
                        For X = 1 To TabWidth
                            TabString = TabString & "-"
                        Next
                        TabString = TabString & "|"
                        TabString = TabString & vbCrLf
                        TabTextBox.AppendText(TabString)
                        Y = Y + 1
                    Next
                End If
        End Select

Cont2:
        ' The spacer line is one space plus TabWidth + 3 spaces plus CRLF, so it is also TabWidth
        ' + 6 characters long and the fixed stride holds across blank lines.
        SpaceString = " "
        For K = 1 To TabWidth + 3
            SpaceString = SpaceString & " "
        Next
        SpaceString = SpaceString & vbCrLf
        u = SpaceString
        ' u holds one spacer line, and Blank_Lines_Between_Staffs more copies are added. Because
        ' custom spacing stores one less than the value shown, entering 2 stores 1 and yields 2
        ' blank lines; a stored -1 or 0 yields one.
        For LineStart = 1 To Blank_Lines_Between_Staffs
            SpaceString = SpaceString & u
        Next

        ' Assigning Text replaces the content and resets the selection, which is why the
        ' end-of-text search below starts again from offset 0.
        TabTextBox.Text = TabTextBox.Text & SpaceString

        'move cursor to next free spot and scroll there
        LineStart = 0
        TabTextBox.SelectionStart = LineStart

' Uses the same search as before the write, so the caret lands on the first offset past the new
' spacer lines.
Next2:  TabTextBox.DeselectAll()
        TabTextBox.SelectionLength = 1
        If TabTextBox.SelectedText = "" Then
            GoTo Cont3
        End If
        TabTextBox.DeselectAll()
        LineStart = LineStart + TabWidth + 6
        TabTextBox.SelectionStart = LineStart
Cont3:  TabTextBox.SelectionLength = 1
        If TabTextBox.SelectedText <> "" Then
            GoTo Next2
        End If
        TabTextBox.DeselectAll()

        ' Scrolls the text box so the caret at the new end of the tab is visible.
        TabTextBox.ScrollToCaret()

        Exit Sub

' Any conversion or selection error ends here with a message, and lines appended before the error
' remain in the box.
Catch3:
        MsgBox("error in AddStaffToolStripMenuItem_Click", MsgBoxStyle.Critical)

    End Sub

    ''' <summary>
    ''' Works in two passes over Cnt strings, starting at the caret's line. The first pass only
    ''' checks that the caret column lies inside a measure on every string. The second stores the
    ''' measure text around that column in MeasureSave(1) through MeasureSave(Cnt), and the caret is
    ''' restored to FirstBar in both cases.
    ''' </summary>
    Private Sub CopyMeasureToolStripMenuItem1_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles CopyMeasureToolStripMenuItem1.Click

        'copy the selected bar line selection and save it in an array

        Dim StringsStr As String
        Dim StartI As Integer
        Dim InMeasure As Integer
        Dim Cnt As Integer
        Dim ColonI As Integer
        Dim CrI As Integer
        Dim RightPart As String
        Dim LeftPart As String
        Dim PipeI As Integer
        Dim FullLine As String
        Dim LinePipeI As Integer
        Dim StringCaret As Integer
        Dim AfterLastPipe As String
        Dim FirstBar As Integer
        Dim FirstLine As String
        Dim CounterI As Integer

        On Error GoTo Catch1

        StringsStr = ""
        StartI = 0
        InMeasure = 1
        Cnt = 0
        ColonI = 0
        CrI = 0
        RightPart = ""
        LeftPart = ""
        PipeI = 0
        FullLine = ""
        LinePipeI = 0
        StringCaret = 0
        AfterLastPipe = ""
        FirstBar = 0
        FirstLine = ""
        CounterI = 1

        ' These form fields are shared with the paste handler; LinePosition and CursorPosition end
        ' up holding the line start and column of the last string handled.
        LinePosition = 0
        LineImage = ""
        CursorPosition = 0
        TabStaff = False
        EndOfTab = False

        If T2 = 1 Then
            Dialog21.ShowDialog()
            Exit Sub
        End If

        StringsStr = StringsLbl.Text

        ' Uses the same string-count rule as AddStaff, but an empty custom box gives a count of 0,
        ' so both passes do nothing and MeasureSave is left as it was.
        If StringsStr = "CS" Then
            StringsStr = Len(CustomTextBox5.Text)
            Cnt = StringsStr
        Else
            StringsStr = LSet(StringsStr, 1)
            If StringsStr = "X" Then
                Cnt = 12
            Else
                Cnt = StringsStr
            End If
        End If

        ' FirstBar keeps the starting caret so that both passes and the final restore begin from
        ' the same place.
        FirstBar = TabTextBox.SelectionStart

        For StartI = 1 To Cnt
            FirstLine = ""
            ' StringCaret records the caret on this string before the selection is moved to the
            ' line start, and the step down below is measured from it.
            StringCaret = TabTextBox.SelectionStart
            ' Under Mono a selection that is moved and then given the same length again comes
            ' back empty, so each line is selected afresh.
            TabTextBox.DeselectAll()
            TabTextBox.SelectionLength = TabWidth + 6
            FirstLine = TabTextBox.SelectedText
            CrI = 0
            CrI = InStr(FirstLine, vbCr)
            ' The CR sits at 1-based position TabWidth + 5 of a line, so in a window opened at
            ' column c it is found at TabWidth + 5 - c, and this moves back to the line start.
            ' With TabWidth 40 and the caret at column 10, CrI is 35 and the start is
            ' StringCaret - 10.
            TabTextBox.SelectionStart = CrI + StringCaret - (TabWidth + 5)
            TabTextBox.DeselectAll()
            TabTextBox.SelectionLength = TabWidth + 6
            LinePosition = TabTextBox.SelectionStart
            FirstLine = TabTextBox.SelectedText
            ' Recovers the caret column from CrI. A column below 5 or above TabWidth + 1 counts
            ' as outside a measure even when the line has a bar.
            CursorPosition = TabWidth + 5 - CrI
            LinePipeI = InStr(FirstLine, "|")
            If CursorPosition < 5 Or CursorPosition > TabWidth + 1 Then
                LinePipeI = 0
            End If
            ' One string outside a measure clears InMeasure, so nothing is copied and Dialog22 is
            ' shown instead. The walk still steps down through every string.
            If LinePipeI = 0 Then
                InMeasure = 0
                TabTextBox.SelectionStart = StringCaret + TabWidth + 6
            Else
                TabTextBox.SelectionStart = StringCaret + TabWidth + 6
            End If
        Next
        TabTextBox.DeselectAll()
        TabTextBox.SelectionStart = FirstBar
        If InMeasure = 1 Then
            ' The second pass repeats the line-start and column arithmetic for each string and
            ' then cuts the measure out of LineImage around the caret.
            For StartI = 1 To Cnt
                CounterI = 1
                StringCaret = TabTextBox.SelectionStart
                TabTextBox.DeselectAll()
                TabTextBox.SelectionLength = TabWidth + 6
                FullLine = TabTextBox.SelectedText
                TabTextBox.SelectionStart = StringCaret
                CrI = 0
                CrI = InStr(FullLine, vbCr)
                TabTextBox.SelectionStart = CrI + StringCaret - (TabWidth + 5)
                LinePosition = TabTextBox.SelectionStart
                CursorPosition = TabWidth + 5 - CrI
                TabTextBox.DeselectAll()
                TabTextBox.SelectionLength = TabWidth + 6
                LineImage = TabTextBox.SelectedText
                TabTextBox.DeselectAll()
                ' RightPart starts at the caret character itself, because Mid is 1-based. It is
                ' cut before whichever comes first, the next bar or a colon, and when there is no
                ' colon it is cut at the next bar.
                RightPart = Mid(LineImage, CursorPosition + 1)
                ColonI = 0
                PipeI = 0
                ColonI = InStr(RightPart, ":")
                PipeI = InStr(RightPart, "|")
                If PipeI <> 0 And ColonI <> 0 Then
                    If PipeI < ColonI Then
                        RightPart = Strings.Left(RightPart, PipeI - 1)
                    Else
                        RightPart = Strings.Left(RightPart, ColonI - 1)
                    End If
                Else
                    RightPart = Strings.Left(RightPart, PipeI - 1)
                End If
                ' LeftPart is the text before the caret. The loop strips everything up to each bar
                ' in turn, and CounterI ends as the 1-based index just past the last bar. For "E
                ' |--5-|-3" the bars are at 3 and 8, CounterI goes 1, 4, 9, and Mid(LeftPart, 9)
                ' gives "-3".
                LeftPart = Strings.Left(LineImage, CursorPosition)
                AfterLastPipe = LeftPart
                PipeI = 1
                While PipeI <> 0
                    PipeI = InStr(AfterLastPipe, "|")
                    If PipeI <> 0 Then
                        AfterLastPipe = Mid(AfterLastPipe, PipeI + 1)
                        CounterI = CounterI + PipeI
                    End If
                End While
                ColonI = 0
                ColonI = InStr(AfterLastPipe, ":")
                ' When a colon follows the last bar, the character right after that bar is dropped
                ' as well, so a measure opening with "|:" is copied without the colon.
                If ColonI <> 0 Then
                    LeftPart = Mid(LeftPart, CounterI + 1)
                Else
                    LeftPart = Mid(LeftPart, CounterI)
                End If
                ' Row StartI holds string StartI's part of the measure without its bars, and paste
                ' reads the rows back in the same order.
                MeasureSave(StartI) = LeftPart & RightPart
                ' Moves one line down at the same column, measured from StringCaret rather than
                ' from the line start.
                TabTextBox.SelectionStart = StringCaret + TabWidth + 6
            Next
        Else
            ' Dialog22 is shown, and MeasureSave keeps whatever an earlier copy stored.
            Dialog22.ShowDialog()
        End If
        TabTextBox.DeselectAll()
        TabTextBox.SelectionStart = FirstBar
        Exit Sub
Catch1:
        MsgBox("error in CopyMeasureToolStripMenuItem1_Click", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' The first pass checks every string line from the caret: the column must lie past the label
    ''' and opening bar, and the saved row must fit before the closing bar. The second pass rewrites
    ''' each line, starting at the first string's line start, by overlaying its saved row at the
    ''' caret column and pasting the line back through the clipboard.
    ''' </summary>
    Private Sub PasteMeasureToolStripMenuItem_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles PasteMeasureToolStripMenuItem.Click

        'paste a previously copied bar line selection

        Dim StringsStr As String
        Dim InMeasure As Integer
        Dim Cnt As Integer
        Dim CrI As Integer
        Dim StartI As Integer
        Dim StringCaret As Integer
        Dim FullLine As String
        Dim VertPos As Single
        Dim FirstBar As Integer
        Dim LengthI As Integer
        Dim LinePipeI As Integer

        On Error GoTo Catch2

        StringsStr = ""
        InMeasure = 1
        Cnt = 0
        CrI = 0
        StartI = 0
        StringCaret = 0
        FullLine = ""
        VertPos = 0
        FirstBar = 0
        LengthI = 0
        LinePipeI = 0

        If T2 = 1 Then
            Dialog21.ShowDialog()
            Exit Sub
        End If

        StringsStr = StringsLbl.Text

        If StringsStr = "CS" Then
            StringsStr = Len(CustomTextBox5.Text)
            Cnt = StringsStr
        Else
            StringsStr = LSet(StringsStr, 1)
            If StringsStr = "X" Then
                Cnt = 12
            Else
                Cnt = StringsStr
            End If
        End If

        FirstBar = TabTextBox.SelectionStart

        ' The fit test uses the length of the first saved row for every string.
        LengthI = Len(MeasureSave(1))

        For StartI = 1 To Cnt
            FullLine = ""
            StringCaret = TabTextBox.SelectionStart
            TabTextBox.DeselectAll()
            TabTextBox.SelectionLength = TabWidth + 6
            FullLine = TabTextBox.SelectedText
            CrI = 0
            CrI = InStr(FullLine, vbCr)
            TabTextBox.SelectionStart = CrI + StringCaret - (TabWidth + 5)
            TabTextBox.DeselectAll()
            TabTextBox.SelectionLength = TabWidth + 6
            LinePosition = TabTextBox.SelectionStart
            FullLine = TabTextBox.SelectedText
            ' VertPos keeps the line start of the first string, which is where the write pass
            ' begins.
            If StartI = 1 Then
                VertPos = LinePosition
            End If
            CursorPosition = TabWidth + 5 - CrI
            LinePipeI = InStr(FullLine, "|")
            ' Columns 0 to 2 hold the label and the opening bar, so a caret there counts as
            ' outside a measure.
            If CursorPosition < 3 Then
                LinePipeI = 0
            End If
            ' The closing bar sits at column TabWidth + 3, so a row that would run past it is
            ' refused. With TabWidth 40, a caret at column 30 and a 14-character row, the total is
            ' 44 > 43, so Dialog24 is shown and nothing changes.
            If CursorPosition + LengthI > TabWidth + 3 Then
                Dialog24.ShowDialog()
                TabTextBox.DeselectAll()
                TabTextBox.SelectionStart = FirstBar
                Exit Sub
            Else
                ' On a line with no bar, the walk stops at once by pushing StartI to Cnt, and
                ' InMeasure 0 later routes to Dialog23.
                If LinePipeI = 0 Then
                    InMeasure = 0
                    StartI = Cnt
                Else
                    TabTextBox.SelectionStart = StringCaret + TabWidth + 6
                End If
            End If
        Next

        TabTextBox.DeselectAll()
        TabTextBox.SelectionStart = FirstBar
        If InMeasure = 1 Then
            For StartI = 1 To Cnt
                FullLine = ""
                ' CursorPosition is the column found on the last checked line, which is the same
                ' column on every string because each step moved straight down.
                TabTextBox.SelectionStart = VertPos
                TabTextBox.SelectionLength = TabWidth + 6
                LineImage = TabTextBox.SelectedText
                FullLine = MeasureSave(StartI)
                ' The Mid statement overwrites characters in place from the caret column without
                ' changing the line's length, so the line keeps its TabWidth + 6 characters and
                ' its CRLF.
                Mid(LineImage, CursorPosition + 1) = FullLine
                ' The rebuilt line goes through the system clipboard, replacing whatever it held,
                ' and Paste then replaces the selected full line, CRLF included.
                Clipboard.SetText(LineImage)
                TabTextBox.SelectionStart = VertPos
                TabTextBox.DeselectAll()
                TabTextBox.SelectionLength = TabWidth + 6
                TabTextBox.Paste()
                TabTextBox.DeselectAll()
                ' Moves to the next string's line start, one stride below.
                VertPos = VertPos + (TabWidth + 6)
            Next
        Else
            Dialog23.ShowDialog()
        End If
        TabTextBox.DeselectAll()
        TabTextBox.SelectionStart = FirstBar
        Exit Sub
Catch2:
        MsgBox("error in PasteMeasureToolStripMenuItem_Click", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Opens the spacing dialog with the stored counts plus one and stores the entered counts minus
    ''' one. It then rebuilds the whole tab text as blank lines, which removes any staffs already in
    ''' it.
    ''' </summary>
    Private Sub CustomSpacingToolStripMenuItem_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles CustomSpacingToolStripMenuItem.Click

        'let user define blank lines at top of tab and between staffs if desired

        Dim TabLoop As Integer
        Dim Result As Boolean
        Dim SpaceStr As String
        Dim K As Integer

        On Error GoTo Catch4

        TabLoop = 0
        Result = False
        SpaceStr = ""

        ' Counts are stored one below the value the dialog shows, so the loops that add lines
        ' after a first one produce exactly the number shown.
        CustomSpacing.BlankLinesAtTopTextBox.Text = Blank_Lines_At_Top + 1
        CustomSpacing.BlankLinesBetweenStaffsTextBox.Text = Blank_Lines_Between_Staffs + 1

        If CustomSpacing.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            Blank_Lines_At_Top = CustomSpacing.BlankLinesAtTopTextBox.Text
            Blank_Lines_Between_Staffs = CustomSpacing.BlankLinesBetweenStaffsTextBox.Text

            ' An empty entry becomes 0 and is stored as -1, while a non-numeric entry or anything
            ' below 1 becomes 1 and is stored as 0; both give a single blank line where they are
            ' used.
            If Blank_Lines_At_Top = "" Then
                Blank_Lines_At_Top = 0
            Else
                Result = IsNumeric(Blank_Lines_At_Top)
                If Result = False Then
                    Blank_Lines_At_Top = 0
                End If
                If Blank_Lines_At_Top < 1 Then
                    Blank_Lines_At_Top = 1
                End If
            End If

            If Blank_Lines_Between_Staffs = "" Then
                Blank_Lines_Between_Staffs = 0
            Else
                Result = IsNumeric(Blank_Lines_Between_Staffs)
                If Result = False Then
                    Blank_Lines_Between_Staffs = 0
                End If
                If Blank_Lines_Between_Staffs < 1 Then
                    Blank_Lines_Between_Staffs = 1
                End If
            End If

            Blank_Lines_At_Top = Blank_Lines_At_Top - 1
            Blank_Lines_Between_Staffs = Blank_Lines_Between_Staffs - 1

        End If

        ' The text is rebuilt even when the dialog was cancelled, as long as a staff length is
        ' set.
        If StaffLengthTextBox.Text = "" Then
            Exit Sub
        End If

        TabWidth = StaffLengthTextBox.Text

        SpaceStr = ""

        ' Builds one spacer line of TabWidth + 6 characters, the same length as a staff line.
        SpaceString = " "
        For K = 1 To TabWidth + 3
            SpaceString = SpaceString & " "
        Next
        SpaceString = SpaceString & vbCrLf
        SpaceStr = SpaceString

        ' Entering 3 stores 2, so this loop adds two copies and the text becomes three blank
        ' lines.
        For TabLoop = 1 To Blank_Lines_At_Top
            SpaceString = SpaceString & SpaceStr
        Next
        ' Replaces all existing text in the tab box.
        TabTextBox.Text = SpaceString
        TabTextBox.Visible = False
        ' The box stays hidden unless WidthSet is True.
        If WidthSet = True Then
            TabTextBox.Visible = True
        End If
        TabTextBox.Focus()
        TabTextBox.DeselectAll()

        Exit Sub
Catch4:
        MsgBox("error in CustomSpacingToolStripMenuItem_Click", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Releases the designer components container when disposing, and the Finally block runs the
    ''' base form's Dispose even if that call throws.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
