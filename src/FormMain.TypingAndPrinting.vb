' Implements the main form's editing, saving, printing and closing behaviour for a fixed-width tab
' text box. Editing works in place: KeyDown and KeyPress read the current line by selecting text
' ahead of the caret. They rebuild that line as a string of the same length and paste it back over
' the old one. KeyDown always runs first and fills form-level fields that KeyPress reads:
' LineImage, LinePosition, CursorPosition, TabStaff, EndOfTab, KeyType and ChkKey. Printing pages
' through the box text with a static offset kept across PrintPage calls. Closing writes the user's
' defaults with SaveSetting and offers to save unsaved work.
Option Strict On

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Me.Close raises FormClosing, so closing from this menu also stores the settings and asks
    ''' about unsaved changes.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Each handler in this file uses the same pattern: any runtime error jumps to the label,
        ' shows a message naming the handler, and ends the sub.
        On Error GoTo errorhandler
        Me.Close()
        Exit Sub
errorhandler:
        MsgBox("error in ExitToolStripMenuItem_Click", MsgBoxStyle.Critical)
    End Sub
    ''' <summary>
    ''' Runs before KeyPress for every key. It works out which line the caret is on and where on
    ''' that line it is. It blocks keys that would change the line layout and performs Delete
    ''' itself. Backspace and Space are left for KeyPress through KeyType.
    ''' </summary>
    Private Sub textBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TabTextBox.KeyDown
        On Error GoTo errorhandler
        Dim CurrentLine As String
        Dim X As Single
        Dim X2 As Single
        Dim X3 As Single
        Dim T1 As Integer

        ' Every shared field is reset first so that nothing from the previous keystroke reaches
        ' KeyPress.
        LineImage = ""
        EndOfTab = False
        TabStaff = False
        CursorPosition = 0
        LinePosition = 0
        Backspace = False
        ChkKey = False
        CtrlKey = False
        Delete = False
        Space = False
        KeyType = ""
        ' Selecting TabWidth + 6 characters reads the text ahead of the caret, and the caret is
        ' then put back, so the read does not move it.
        X = TabTextBox.SelectionStart
        TabTextBox.SelectionLength = TabWidth + 6
        CurrentLine = TabTextBox.SelectedText()
        TabTextBox.DeselectAll()
        TabTextBox.SelectionStart = CInt(X)

        T1 = 0
        ' Each line is taken to be TabWidth + 4 characters followed by CR LF. T1 is the 1-based
        ' position of the CR in the text ahead of the caret, so a larger T1 means the caret is
        ' nearer the start of the line.
        T1 = InStr(CurrentLine, vbCr)
        If T1 <> 0 Then
            ' Line start is X + T1 - 1 - (TabWidth + 4). With TabWidth 20, X 110 and T1 15, the CR
            ' sits at 124 and the line starts at 100.
            TabTextBox.SelectionStart = CInt(T1 + X - (TabWidth + 5))
            LinePosition = TabTextBox.SelectionStart
            TabTextBox.SelectionLength = TabWidth + 6
            LineImage = TabTextBox.SelectedText()
            X3 = 0
            X3 = InStr(LineImage, "|")
            ' Gives the 0-based column. With TabWidth 20 and T1 15 the column is 10, and T1 = 1
            ' gives column 24, just before the CR.
            CursorPosition = TabWidth + 5 - T1
            If X3 <> 0 Then
                TabStaff = True
            Else
                'not a staff line
            End If
            TabTextBox.DeselectAll()
            TabTextBox.SelectionStart = CInt(X)
        ElseIf T1 = 0 Then
            ' No CR within reach means the caret is on the last line or past it; the edits below
            ' refuse to act there.
            EndOfTab = True
        End If

        CtrlKey = e.Control

        If CtrlKey Then
            ' Cut, copy and paste are blocked so that no text can change the fixed line length.
            If e.KeyCode = Keys.X Or e.KeyCode = Keys.C Or e.KeyCode = Keys.V Then
                ChkKey = True
                e.SuppressKeyPress = True
            End If
        End If

        ' Enter and Tab are blocked so that no new lines or tab characters enter the box.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ChkKey = True
            e.SuppressKeyPress = True
        End If

        ' Backspace is only flagged here and done in KeyPress. Delete is suppressed and carried
        ' out entirely below.
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            If e.KeyCode = Keys.Back Then
                KeyType = "BackSpace"
                ChkKey = True
            Else
                e.SuppressKeyPress = True
                If DisableBox Then Exit Sub
                If EndOfTab Then Exit Sub
                If TabStaff = False Then
                    ' On a line without a staff, the caret on the CR or on the last column leaves
                    ' nothing to its right to shift.
                    If CursorPosition = TabWidth + 4 Then Exit Sub
                    If CursorPosition >= TabWidth + 3 Then Exit Sub
                    ' The text after the caret moves left one place and a space pads the end. With
                    ' TabWidth 20 and column 10, columns 11 to 23 are written over columns 10 to
                    ' 22, and column 23 becomes a space.
                    ReplaceImage = Mid(LineImage, CursorPosition + 2)
                    ReplaceImage = Microsoft.VisualBasic.Left(ReplaceImage, TabWidth + 3 - CursorPosition)
                    ReplaceImage = ReplaceImage & " "
                    Mid(LineImage, CursorPosition + 1) = ReplaceImage
                    ' The rebuilt line is pasted over the whole old line, CR LF included, in one
                    ' edit. Whatever the user had on the clipboard is replaced by this line text.
                    Clipboard.SetText(LineImage)
                    TabTextBox.SelectionStart = CInt(LinePosition)
                    TabTextBox.SelectionLength = TabWidth + 6
                    TabTextBox.Paste()
                    TabTextBox.DeselectAll()
                    TabTextBox.SelectionStart = CInt(X)
                Else
                    If CursorPosition >= TabWidth + 3 Then Exit Sub
                    ' Columns 0 to 2 come before the staff; the caret is moved to column 3 instead
                    ' of deleting.
                    If CursorPosition < 3 Then
                        X2 = 0
                        X2 = 3 - CursorPosition
                        CursorPosition = CInt(CursorPosition + X2)
                        X = X + X2
                        TabTextBox.SelectionStart = CInt(X)
                        Exit Sub
                    End If
                    CurrentLine = Mid(LineImage, CursorPosition + 1, 1)
                    ' Bar and colon characters are never deleted; the caret just steps over them.
                    If CurrentLine = "|" Or CurrentLine = ":" Then
                        CursorPosition = CursorPosition + 1
                        X = X + 1
                        TabTextBox.SelectionStart = CInt(X)
                        Exit Sub
                    End If
                    X3 = 0
                    X2 = 0
                    ' Only the text up to the next bar or colon shifts left, padded with a dash.
                    ' With "-5--|" after a caret on "3", the first four characters plus "-" give
                    ' "-5---", which replaces "3-5--" and keeps the bar in place.
                    ReplaceImage = Mid(LineImage, CursorPosition + 2)
                    X3 = InStr(ReplaceImage, "|")
                    X2 = InStr(ReplaceImage, ":")
                    ' The nearer of the next bar and the next colon bounds the shift.
                    If X2 <> 0 AndAlso X2 < X3 Then X3 = X2
                    ReplaceImage = Microsoft.VisualBasic.Left(ReplaceImage, CInt(X3 - 1))
                    ReplaceImage = ReplaceImage & "-"
                    Mid(LineImage, CursorPosition + 1) = ReplaceImage
                    Clipboard.SetText(LineImage)
                    TabTextBox.SelectionStart = CInt(LinePosition)
                    TabTextBox.SelectionLength = TabWidth + 6
                    TabTextBox.Paste()
                    TabTextBox.DeselectAll()
                    TabTextBox.SelectionStart = CInt(X)
                End If
            End If
        End If
        ' Space is not inserted as typed; KeyPress turns it into a padding insert for the line
        ' kind.
        If e.KeyCode = Keys.Space Then
            KeyType = "Space"
            ChkKey = True
        End If

        ' While DisableBox is set, every key is blocked.
        If DisableBox Then
            ChkKey = True
            e.SuppressKeyPress = True
        End If

        ' The keys for "|" and ":" are blocked so the user cannot type new staff separators.
        If e.KeyCode = Keys.OemPipe Then
            ChkKey = True
            e.SuppressKeyPress = True
        End If

        If e.KeyCode = Keys.OemSemicolon Then
            ChkKey = True
            e.SuppressKeyPress = True
        End If
        Exit Sub
errorhandler:
        MsgBox("error in textBox1_KeyDown", MsgBoxStyle.Critical)

    End Sub
    ''' <summary>
    ''' Acts on the fields KeyDown just set. Space and Backspace are done by rebuilding and
    ''' repasting the line, as Delete is. Every other character overtypes the character at the
    ''' caret, but only at allowed columns.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TabTextBox.KeyPress
        On Error GoTo errorhandler
        Dim SelectedText As String = " "
        Dim X2 As Single
        Dim X3 As Single
        Dim X4 As Single
        Dim X5 As Single
        Dim T1 As Integer
        Dim T2 As Integer

        ' Keys flagged in KeyDown are never inserted by the box itself; any change comes from the
        ' repaste below.
        If ChkKey Then
            e.Handled = True
        End If

        Select Case KeyType
            Case "Space"
                X2 = TabTextBox.SelectionStart

                If EndOfTab Then
                    e.Handled = True
                    Exit Sub
                End If

                ' On a staff line a space inserts a dash at the caret. The rest of the segment
                ' shifts right and the character just before the next bar drops off.
                If TabStaff Then 'ok replacing character(s) on staff line graphic
                    ' Typing in columns 0 to 2 only moves the caret to column 3.
                    If CursorPosition < 3 Then
                        X4 = 0
                        X4 = 3 - CursorPosition
                        CursorPosition = CInt(CursorPosition + X4)
                        X2 = X2 + X4
                        TabTextBox.SelectionStart = CInt(X2)
                        e.Handled = True
                        Exit Sub
                    End If
                    ' The last columns next to the CR take no insert.
                    If CursorPosition >= TabWidth + 3 Then
                        e.Handled = True
                        Exit Sub
                    End If

                    TabTextBox.SelectionStart = CInt(X2)
                    TabTextBox.SelectionLength = 1
                    SelectedText = TabTextBox.SelectedText
                    TabTextBox.DeselectAll()
                    TabTextBox.SelectionStart = CInt(X2)

                    T1 = 0
                    X4 = 0
                    ' A bar or colon at the caret is stepped over rather than pushed.
                    T1 = InStr(SelectedText, "|")
                    X4 = InStr(SelectedText, ":")
                    If T1 <> 0 Or X4 <> 0 Then
                        X2 = X2 + 1
                        CursorPosition = CursorPosition + 1
                        TabTextBox.SelectionStart = CInt(X2)
                        e.Handled = True
                        Exit Sub
                    End If

                    ' With "3-5--|" from the caret, T1 is 6 and Left(…, 4) keeps "3-5-". Adding
                    ' "-" in front gives "-3-5-", so the segment length and the bar position stay
                    ' the same.
                    ReplaceImage = Mid(LineImage, CursorPosition + 1)

                    T1 = 0
                    X4 = 0
                    T1 = InStr(ReplaceImage, "|")
                    X4 = InStr(ReplaceImage, ":")

                    ' The nearer of bar and colon decides the cut. When there is only a colon and
                    ' no bar, nothing is cut, and the Mid statement drops whatever runs past the
                    ' end of LineImage.
                    If T1 <> 0 Then
                        If X4 <> 0 Then
                            If X4 < T1 Then
                                ReplaceImage = Microsoft.VisualBasic.Left(ReplaceImage, CInt(X4 - 2))
                            Else
                                ReplaceImage = Microsoft.VisualBasic.Left(ReplaceImage, T1 - 2)
                            End If
                        Else
                            ReplaceImage = Microsoft.VisualBasic.Left(ReplaceImage, T1 - 2)
                        End If
                    End If

                    ReplaceImage = "-" & ReplaceImage
                    Mid(LineImage, CursorPosition + 1) = ReplaceImage
                    Clipboard.SetText(LineImage)
                    TabTextBox.SelectionStart = CInt(LinePosition)
                    TabTextBox.SelectionLength = TabWidth + 6
                    TabTextBox.Paste()
                    TabTextBox.DeselectAll()
                    X2 = X2 + 1
                    TabTextBox.SelectionStart = CInt(X2)
                    Exit Sub
                Else 'OK replacing characters on blank line
                    ' The caret on the CR leaves no room to insert.
                    If CursorPosition = TabWidth + 4 Then
                        e.Handled = True
                        Exit Sub
                    End If
                    ' A space goes in at the caret and the line's last column drops off. With
                    ' TabWidth 20 and column 10, columns 10 to 22 move to 11 to 23.
                    ReplaceImage = Mid(LineImage, CursorPosition + 1, TabWidth + 3 - CursorPosition)
                    ReplaceImage = Microsoft.VisualBasic.Left(ReplaceImage, TabWidth + 4 - CursorPosition)
                    ReplaceImage = " " & ReplaceImage
                    Mid(LineImage, CursorPosition + 1) = ReplaceImage
                    Clipboard.SetText(LineImage)
                    TabTextBox.SelectionStart = CInt(LinePosition)
                    TabTextBox.SelectionLength = TabWidth + 6
                    TabTextBox.Paste()
                    TabTextBox.DeselectAll()
                    X2 = X2 + 1
                    TabTextBox.SelectionStart = CInt(X2)
                    Exit Sub
                End If

            Case "BackSpace"
                X2 = TabTextBox.SelectionStart

                If EndOfTab Then
                    e.Handled = True
                    Exit Sub
                End If

                If TabStaff Then 'backspace over character(s) on staff line graphic
                    ' Requiring column 4 or more keeps the character removed at column 3 or later,
                    ' inside the staff.
                    If CursorPosition < 4 Then
                        e.Handled = True 'do nothing
                        Exit Sub
                    End If

                    ' Reads the character before the caret, which is the one Backspace would
                    ' remove.
                    TabTextBox.SelectionStart = CInt(X2 - 1)
                    TabTextBox.SelectionLength = 1
                    SelectedText = TabTextBox.SelectedText
                    TabTextBox.DeselectAll()
                    TabTextBox.SelectionStart = CInt(X2)

                    T1 = 0
                    X4 = 0
                    T1 = InStr(SelectedText, "|")
                    X4 = InStr(SelectedText, ":")
                    ' A bar or colon before the caret is stepped back over, not removed.
                    If T1 <> 0 Or X4 <> 0 Then
                        CursorPosition = CursorPosition - 1
                        X2 = X2 - 1
                        TabTextBox.SelectionStart = CInt(X2)
                        e.Handled = True
                        Exit Sub
                    End If

                    ' The text from the caret up to the next bar or colon gets a dash added. It is
                    ' written one column left, which removes the character before the caret and
                    ' pads the segment end.
                    ReplaceImage = Mid(LineImage, CursorPosition + 1)

                    T1 = 0
                    X4 = 0
                    T1 = InStr(ReplaceImage, "|")
                    X4 = InStr(ReplaceImage, ":")

                    If T1 <> 0 Then
                        If X4 <> 0 Then
                            If T1 > X4 Then
                                ReplaceImage = Microsoft.VisualBasic.Left(ReplaceImage, CInt(X4 - 1))
                            Else
                                ReplaceImage = Microsoft.VisualBasic.Left(ReplaceImage, T1 - 1)
                            End If
                        Else
                            ReplaceImage = Microsoft.VisualBasic.Left(ReplaceImage, T1 - 1)
                        End If
                    Else
                        If X4 <> 0 Then
                            ReplaceImage = Microsoft.VisualBasic.Left(ReplaceImage, CInt(X4 - 1))
                        End If
                    End If
                    ReplaceImage = ReplaceImage & "-"
                    ' The Mid position is 1-based, so CursorPosition here is the column just left
                    ' of the caret.
                    Mid(LineImage, CursorPosition) = ReplaceImage
                    Clipboard.SetText(LineImage)
                    TabTextBox.SelectionStart = CInt(LinePosition)
                    TabTextBox.SelectionLength = TabWidth + 6
                    TabTextBox.Paste()
                    TabTextBox.DeselectAll()
                    X2 = X2 - 1
                    TabTextBox.SelectionStart = CInt(X2)
                    Exit Sub

                Else 'backspace over character(s) on a blank line
                    ' At column 0 there is nothing before the caret on this line.
                    If CursorPosition = 0 Then
                        e.Handled = True
                        Exit Sub
                    End If

                    ' Takes the rest of the line up to the CR and adds a space. It is written from
                    ' the column before the caret, so with TabWidth 20 the last written column is
                    ' 23.
                    ReplaceImage = Mid(LineImage, CursorPosition + 1)
                    ReplaceImage = Microsoft.VisualBasic.Left(ReplaceImage, TabWidth + 4 - CursorPosition)
                    ReplaceImage = ReplaceImage & " "
                    Mid(LineImage, CursorPosition) = ReplaceImage
                    Clipboard.SetText(LineImage)
                    TabTextBox.SelectionStart = CInt(LinePosition)
                    TabTextBox.SelectionLength = TabWidth + 6
                    TabTextBox.Paste()
                    TabTextBox.DeselectAll()
                    X2 = X2 - 1
                    TabTextBox.SelectionStart = CInt(X2)
                    Exit Sub
                End If

            ' Covers ordinary characters and also keys flagged in KeyDown with no KeyType; for the
            ' flagged keys e.Handled is already set.
            Case Else  'KeyType = " "
                If TabStaff Then 'replacing character(s) on staff line graphic
                    X2 = TabTextBox.SelectionStart
                    TabTextBox.SelectionLength = 1
                    SelectedText = TabTextBox.SelectedText
                    TabTextBox.DeselectAll()
                    TabTextBox.SelectionStart = CInt(X2)
                    X5 = 0
                    T2 = 0
                    T2 = InStr(SelectedText, "|")
                    X5 = InStr(SelectedText, ":")

                    ' A typed character never overwrites a bar or colon; the caret skips past it.
                    If T2 <> 0 Or X5 <> 0 Then
                        TabTextBox.SelectionStart = CInt(X2 + 1)
                        e.Handled = True
                        Exit Sub
                    End If
                    TabTextBox.SelectionLength = TabWidth + 6
                    SelectedText = TabTextBox.SelectedText
                    TabTextBox.DeselectAll()
                    TabTextBox.SelectionStart = CInt(X2)
                    T1 = 0
                    ' T1 here is TabWidth + 5 minus the caret column, which sets the checks below.
                    T1 = InStr(SelectedText, vbCr)

                    ' T1 above TabWidth + 2 means column 0, 1 or 2. With TabWidth 20 at column 1,
                    ' T1 is 24, so the caret moves 2 to column 3.
                    If T1 > TabWidth + 2 Then
                        X3 = T1 - (TabWidth + 2)
                        X2 = X2 + X3
                        TabTextBox.SelectionStart = CInt(X2)
                        e.Handled = True
                        TabTextBox.DeselectAll()
                        Exit Sub
                    ElseIf T1 < 3 Then
                        e.Handled = True
                        TabTextBox.DeselectAll()
                        Exit Sub
                    End If
                Else
                    X2 = TabTextBox.SelectionStart
                    TabTextBox.SelectionLength = TabWidth + 6
                    SelectedText = TabTextBox.SelectedText
                    TabTextBox.DeselectAll()
                    TabTextBox.SelectionStart = CInt(X2)
                    T1 = 0
                    T1 = InStr(SelectedText, vbCr)
                    ' T1 of 0 (no CR ahead) or 1 (caret on the CR) refuses typing on a line
                    ' without a staff.
                    If T1 < 2 Then
                        e.Handled = True
                        TabTextBox.DeselectAll()
                        Exit Sub
                    End If
                End If
                ' Selecting the one character at the caret makes the typed character replace it,
                ' so line length never changes.
                TabTextBox.SelectionLength = 1
        End Select
        Exit Sub
errorhandler:
        MsgBox("error in TextBox1_KeyPress", MsgBoxStyle.Critical)
    End Sub
    ''' <summary>
    ''' Saves through SaveFile and then shows the saved file name without folder or extension in the
    ''' title bar.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        On Error GoTo errorhandler
        ' T2 is a form-level field here; when it is 1, a dialog is shown and nothing is saved.
        If T2 = 1 Then
            Beep()
            Dialog8.ShowDialog()
            Exit Sub
        End If

        SaveFile()
        saveFileName = FileNameLbl.Text
        If saveFileName = "" Then
            FileTitle = ""
            Me.Text = "Tab Writer - New Tab Writer File"
        Else
            FileTitle = saveFileName
            ' Drops the last four characters, the extension part.
            Dim TitleLength As Integer = Len(FileTitle) - 4
            FileTitle = Microsoft.VisualBasic.Left(FileTitle, TitleLength)
            T1 = 0
            T1 = InStr(FileTitle, "\")
            If T1 <> 0 Then
                ' Each pass removes text through the first backslash. "C:\Tabs\song.txt" becomes
                ' "C:\Tabs\song", then "Tabs\song", then "song".
                Do
                    TitleLength = Len(FileTitle) - T1
                    FileTitle = Microsoft.VisualBasic.Right(FileTitle, TitleLength)
                    T1 = 0
                    T1 = InStr(FileTitle, "\")
                Loop Until T1 = 0
            End If
            Me.Text = "Tab Writer - " & FileTitle
        End If
        Exit Sub
errorhandler:
        MsgBox("error in SaveToolStripMenuItem_Click", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Print raises PrintPage once per page until HasMorePages is False.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        On Error GoTo errorhandler
        With PageSetupDialog1

            .Document = Me.PrintDocument1
            .PageSettings = Me.PrintDocument1.DefaultPageSettings
        End With

        Me.PrintDialog1.Document = Me.PrintDocument1
        If (Me.PrintDialog1.ShowDialog() = DialogResult.OK) Then

            Me.PrintDocument1.Print()
        End If
        Exit Sub
errorhandler:
        MsgBox("error in PrintToolStripMenuItem_Click", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Prints the box text starting at the static offset TextChars, fitting as many whole lines as
    ''' the printable area holds.
    ''' </summary>
    Private Sub pdoc_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        On Error GoTo errorhandler
        ' the font we'll be using to print
        Dim printFont As New Font("Consolas", chrsize)

        ' get the height and width of the printable portion of current page
        With Me.PrintDocument1.DefaultPageSettings
            ' PaperSize and Margins are both in hundredths of an inch, so the difference is the
            ' printable size.
            Dim pageHeight As Integer = .PaperSize.Height - .Margins.Top - .Margins.Bottom
            Dim pageWidth As Integer = .PaperSize.Width - .Margins.Left - .Margins.Right
            Dim leftMargin As Integer = .Margins.Left
            Dim topMargin As Integer = .Margins.Top

            ' if the user selected a landscape orientation, swap the printable height
            ' and width
            If Me.PrintDocument1.DefaultPageSettings.Landscape Then
                ' PaperSize stays in portrait terms, so the sides are swapped for landscape.
                Dim tmp As Integer = pageHeight
                pageHeight = pageWidth
                pageWidth = tmp
            End If

            ' prepare variables for tracking GUI object
            Dim printRect As New RectangleF(leftMargin, topMargin, pageWidth, pageHeight)
            ' LineLimit lays out whole lines only, so a line that would be cut at the bottom is
            ' left for the next page.
            Dim FMT As New StringFormat(StringFormatFlags.LineLimit)

            ' Static keeps the printed-character count between the PrintPage calls of one job.
            Static TextChars As Integer
            Dim LinesInThisString As Integer
            Dim CharsOnThisPage As Integer
            ' measure off a string to print that'll fit within required rectangle
            e.Graphics.MeasureString(Mid(Me.TabTextBox.Text, TextChars + 1), printFont,
                        New SizeF(pageWidth, pageHeight), FMT, CharsOnThisPage, LinesInThisString)

            ' actually print the string on the printer
            e.Graphics.DrawString(Mid(Me.TabTextBox.Text, TextChars + 1), printFont, Brushes.Black, printRect, FMT)

            ' keep a running count of how many characters have been printed 
            TextChars = TextChars + CharsOnThisPage

            ' check to see if we have more text to print and need to invoke
            ' another PrintPage event for the next page
            If TextChars < Me.TabTextBox.Text.Length Then
                e.HasMorePages = True
            Else ' set up to print from the start again
                e.HasMorePages = False
                ' Resetting to zero lets the next print job start from the top of the text.
                TextChars = 0
            End If
            FMT.Dispose()
        End With
        printFont.Dispose()

        Exit Sub
errorhandler:
        MsgBox("error in pdoc_PrintPage", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Shows page setup and, on OK, stores the chosen settings as the defaults that PrintPage reads
    ''' for margins and orientation.
    ''' </summary>
    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        On Error GoTo errorhandler
        With PageSetupDialog1

            .Document = Me.PrintDocument1
            .PageSettings = Me.PrintDocument1.DefaultPageSettings
        End With

        If PageSetupDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
        End If

        Exit Sub
errorhandler:
        MsgBox("error in PrintPreviewToolStripMenuItem_Click", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Stores window position and user defaults, then offers to save if the text changed. The close
    ''' is never cancelled here.
    ''' </summary>
    Private Sub FormMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error GoTo errorhandler

        SaveTopLeftPos()
        ' SaveSetting writes to the current user's Visual Basic program settings in the registry,
        ' under the given application and section names.
        SaveSetting("Tab Writer", "Defaults", "StringNumber", StringsLbl.Text)
        SaveSetting("Tab Writer", "Defaults", "Custom1", CustomTextBox1.Text)
        SaveSetting("Tab Writer", "Defaults", "Custom1SharpFlat", CustomSharpFlat1.Text)
        SaveSetting("Tab Writer", "Defaults", "Custom2", CustomTextBox2.Text)
        SaveSetting("Tab Writer", "Defaults", "Custom2SharpFlat", CustomSharpFlat2.Text)
        SaveSetting("Tab Writer", "Defaults", "Custom3", CustomTextBox3.Text)
        SaveSetting("Tab Writer", "Defaults", "Custom3SharpFlat", CustomSharpFlat3.Text)
        SaveSetting("Tab Writer", "Defaults", "Custom4", CustomTextBox4.Text)
        SaveSetting("Tab Writer", "Defaults", "Custom4SharpFlat", CustomSharpFlat4.Text)

        'Saved variables must be incremented to accurately reflect blank lines every time
        'the product is restarted.
        SaveSetting("TabWriter", "Defaults", "BLAT", CStr(CDbl(Blank_Lines_At_Top) + 1))
        ' These two values go under "TabWriter" without a space, apart from the other settings
        ' stored under "Tab Writer".
        SaveSetting("TabWriter", "Defaults", "BLBS", CStr(CDbl(Blank_Lines_Between_Staffs) + 1))


        ' Each custom radio button is stored as "1" when checked and "0" when not.
        If FormCustom.CustomRadioButton1.Checked Then
            SaveSetting("Tab Writer", "Defaults", "Button1", "1")
        Else
            SaveSetting("Tab Writer", "Defaults", "Button1", "0")
        End If

        If FormCustom.CustomRadioButton2.Checked Then
            SaveSetting("Tab Writer", "Defaults", "Button2", "1")
        Else
            SaveSetting("Tab Writer", "Defaults", "Button2", "0")
        End If

        If FormCustom.CustomRadioButton3.Checked Then
            SaveSetting("Tab Writer", "Defaults", "Button3", "1")
        Else
            SaveSetting("Tab Writer", "Defaults", "Button3", "0")
        End If

        If FormCustom.CustomRadioButton4.Checked Then
            SaveSetting("Tab Writer", "Defaults", "Button4", "1")
        Else
            SaveSetting("Tab Writer", "Defaults", "Button4", "0")
        End If
        SaveSetting("Tab Writer", "Defaults", "ShowReadme", StopShowingTextBox.Text)

        ' ChangeLbl holding 1 marks unsaved changes; settings are already written whatever the
        ' answer.
        If CDbl(ChangeLbl.Text) = 1 Then
            Beep()
            ' Only Yes saves; any other answer closes without saving.
            If Dialog2.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                SaveFile()
            Else
                'don't save
            End If
        End If

        Exit Sub
errorhandler:
        MsgBox("error in FormMain_FormClosing", MsgBoxStyle.Critical)
    End Sub

End Class
