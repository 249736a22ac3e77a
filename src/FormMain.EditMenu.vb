' Edit-menu handlers that change the tab text in TabTextBox, treating it as fixed-width lines of
' TabWidth + 4 characters plus CRLF, so adding TabWidth + 6 to a position lands on the same column
' of the next line. Each handler first reads TabWidth + 6 characters from the caret and uses the
' position of the first CR to find the caret's column or line start. The column handlers check
' every line of the staff before changing any of them, then paste a replacement from a hidden text
' box through the clipboard. The line handlers rebuild Text around a blank line and then restore
' the caret, because replacing Text moves it.
Partial Public Class FormMain
	Inherits System.Windows.Forms.Form

#Region "Edit Menu"

	Private Sub AddRepeatEndToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddRepeatEndToolStripMenuItem.Click
		On Error GoTo ErrorHandler

		If T2 = 1 Then
			Dialog19.ShowDialog()
		Else
			Dim Count As Single
			Dim Count2 As Single
			Dim CarPosition As Single
			Dim InstrCount As Integer
			Dim Location As Integer
			Dim LocationSave As Integer
			Dim lengths As String
			Dim Selected As String

			' Read ahead from the caret to find the line end; the caret is put back right after,
			' so the scan leaves no visible selection.
			Location = TabTextBox.SelectionStart
			TabTextBox.SelectionLength = (TabWidth + 6)
			Selected = TabTextBox.SelectedText
			TabTextBox.DeselectAll()
			TabTextBox.SelectionStart = Location
			CarPosition = 0.0F
			CarPosition = InStr(Selected, vbCr)

			' CarPosition is TabWidth + 5 minus the cursor column. With TabWidth 20, the accepted
			' CarPosition of 4 to 23 means columns 2 to 21.
			If CarPosition > 0 Then
				If CarPosition <= (TabWidth + 3) Then
					If CarPosition > 3 Then
						Count2 = 1
						' The repeat-end text is placed on the clipboard here, before the check,
						' so the clipboard contents are replaced even when the check later fails.
						RepeatEndTextBox.SelectAll()
						RepeatEndTextBox.Copy()
						' The number of lines comes from StringsLbl: CS uses the length of
						' CustomTextBox5's text, X means 12, and otherwise the first character
						' must be a digit, so a label starting with 6 gives 6 lines; a non-numeric
						' first character makes CSng throw into the error handler.
						lengths = StringsLbl.Text

						If lengths = "CS" Then
							lengths = Len(CustomTextBox5.Text)
							Count = CSng(lengths)
						Else
							lengths = LSet(lengths, 1)

							If lengths = "X" Then
								Count = 12.0F
							Else
								Count = CSng(lengths)
							End If
						End If

						' The first pass only checks: with TabWidth 20 and the caret at 100 it
						' reads two characters at 100, 126, 152 and so on for Count lines,
						' clearing Count2 on any line that does not hold --.
						LocationSave = TabTextBox.SelectionStart
						For InstrCount = 1 To Count
							Location = TabTextBox.SelectionStart
							TabTextBox.SelectionLength = 2
							If TabTextBox.SelectedText <> "--" Then
								Count2 = 0
								TabTextBox.SelectionStart = Location + TabWidth + 6
							Else
								TabTextBox.SelectionStart = Location + TabWidth + 6
							End If
						Next
						TabTextBox.SelectionStart = LocationSave
						' Paste runs only when every line matched, so a mismatch leaves the staff
						' unchanged; each Paste replaces the two selected characters with the
						' clipboard text.
						If Count2 = 1 Then
							For InstrCount = 1 To Count
								Location = TabTextBox.SelectionStart
								TabTextBox.SelectionLength = 2
								TabTextBox.Paste()
								TabTextBox.SelectionStart = Location + TabWidth + 6
							Next
						Else
							Dialog20.ShowDialog()
						End If
						TabTextBox.DeselectAll()
						TabTextBox.SelectionStart = LocationSave
					End If
				End If
			End If
		End If
		Exit Sub
ErrorHandler:
		MsgBox("error in AddRepeatEndToolStripMenuItem_Click", MsgBoxStyle.Critical)
	End Sub
	Private Sub RemoveRepeatEndToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveRepeatEndToolStripMenuItem.Click
		On Error GoTo ErrorHandler

		If T2 = 1 Then
			Dialog19.ShowDialog()
		Else
			Dim Count As Single
			Dim Count2 As Single
			Dim CarPosition As Single
			Dim InstrCount As Integer
			Dim Location As Integer
			Dim Selected As String
			Dim StringLength As String
			Dim StringLocation As Integer

			Location = TabTextBox.SelectionStart
			TabTextBox.SelectionLength = (TabWidth + 6)
			Selected = TabTextBox.SelectedText
			TabTextBox.DeselectAll()
			TabTextBox.SelectionStart = Location
			CarPosition = 0.0F
			CarPosition = InStr(Selected, vbCr)

			If CarPosition > 0 Then
				If CarPosition <= (TabWidth + 3) Then
					' The accepted window here is CarPosition 3 to TabWidth + 3, one wider than in
					' the add handler; with TabWidth 20 this is columns 2 to 22 by the formula
					' above.
					If CarPosition > 2 Then
						StringLength = StringsLbl.Text

						If StringLength = "CS" Then
							StringLength = Len(CustomTextBox5.Text)
							Count = CSng(StringLength)
						Else
							StringLength = LSet(StringLength, 1)

							If StringLength = "X" Then
								Count = 12.0F
							Else
								Count = CSng(StringLength)
							End If
						End If

						' The double-dash text goes on the clipboard as the replacement for each
						' :| pair.
						DoubleDashTextBox.SelectAll()
						DoubleDashTextBox.Copy()

						Count2 = 1
						StringLocation = TabTextBox.SelectionStart
						For InstrCount = 1 To Count
							Location = TabTextBox.SelectionStart
							TabTextBox.SelectionLength = 2
							If TabTextBox.SelectedText <> ":|" Then
								Count2 = 0
								TabTextBox.SelectionStart = Location + TabWidth + 6
							Else
								TabTextBox.SelectionStart = Location + TabWidth + 6
							End If
						Next
						TabTextBox.SelectionStart = StringLocation
						' Unlike the add handler, a mismatch shows no dialog; the text is simply
						' left as it was.
						If Count2 = 1 Then
							For InstrCount = 1 To Count
								Location = TabTextBox.SelectionStart
								TabTextBox.SelectionLength = 2
								TabTextBox.Paste()
								TabTextBox.SelectionStart = Location + TabWidth + 6
							Next
						End If
						TabTextBox.DeselectAll()
						TabTextBox.SelectionStart = StringLocation
					End If
				End If
			End If
		End If
		Exit Sub
ErrorHandler:
		MsgBox("error in RemoveRepeatStartToolStripMenuItem_Click", MsgBoxStyle.Critical)
	End Sub
	Private Sub AddDividerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddDividerToolStripMenuItem.Click
		On Error GoTo ErrorHandler

		If T2 = 1 Then
			Dialog10.ShowDialog()
		Else
			Dim Count As Single
			Dim Count2 As Single
			Dim CarPosition As Single
			Dim InstrCount As Integer
			Dim Location As Integer
			Dim LocationSave As Integer
			Dim lengths As String
			Dim Selected As String

			Location = TabTextBox.SelectionStart
			TabTextBox.SelectionLength = (TabWidth + 6)
			Selected = TabTextBox.SelectedText
			TabTextBox.DeselectAll()
			TabTextBox.SelectionStart = Location
			CarPosition = 0.0F
			CarPosition = InStr(Selected, vbCr)

			If CarPosition > 0 Then
				' Dividers are one character wide, and the window is CarPosition 3 to TabWidth +
				' 2, which with TabWidth 20 is columns 3 to 22 by the formula above.
				If CarPosition <= (TabWidth + 2) Then
					If CarPosition > 2 Then
						Count2 = 1
						PipeTxtBox.SelectAll()
						PipeTxtBox.Copy()
						lengths = StringsLbl.Text

						If lengths = "CS" Then
							lengths = Len(CustomTextBox5.Text)
							Count = CSng(lengths)
						Else
							lengths = LSet(lengths, 1)

							If lengths = "X" Then
								Count = 12.0F
							Else
								Count = CSng(lengths)
							End If
						End If

						' This uses the same check-then-paste scheme as the repeat handlers, but
						' on single characters: every line must hold - at the column before any |
						' is pasted; otherwise Dialog16 is shown.
						LocationSave = TabTextBox.SelectionStart
						For InstrCount = 1 To Count
							Location = TabTextBox.SelectionStart
							TabTextBox.SelectionLength = 1
							If TabTextBox.SelectedText <> "-" Then
								Count2 = 0
								TabTextBox.SelectionStart = Location + TabWidth + 6
							Else
								TabTextBox.SelectionStart = Location + TabWidth + 6
							End If
						Next
						TabTextBox.SelectionStart = LocationSave
						If Count2 = 1 Then
							For InstrCount = 1 To Count
								Location = TabTextBox.SelectionStart
								TabTextBox.SelectionLength = 1
								TabTextBox.Paste()
								TabTextBox.SelectionStart = Location + TabWidth + 6
							Next
						Else
							Dialog16.ShowDialog()
						End If
						TabTextBox.DeselectAll()
						TabTextBox.SelectionStart = LocationSave
					End If
				End If
			End If
		End If
		Exit Sub
ErrorHandler:
		MsgBox("error in AddDividerToolStripMenuItem_Click", MsgBoxStyle.Critical)
	End Sub
	Private Sub RemoveDividerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveDividerToolStripMenuItem.Click
		On Error GoTo ErrorHandler

		If T2 = 1 Then
			Dialog13.ShowDialog()
		Else
			Dim Count As Single
			Dim Count2 As Single
			Dim CarPosition As Single
			Dim InstrCount As Integer
			Dim Location As Integer
			Dim Selected As String
			Dim StringLength As String
			Dim StringLocation As Integer

			Location = TabTextBox.SelectionStart
			TabTextBox.SelectionLength = (TabWidth + 6)
			Selected = TabTextBox.SelectedText
			TabTextBox.DeselectAll()
			TabTextBox.SelectionStart = Location
			CarPosition = 0.0F
			CarPosition = InStr(Selected, vbCr)

			' There is no CarPosition > 0 test here. A cursor on a last line without a CR fails
			' CarPosition > 2 and goes to the warning branch.
			If CarPosition <= (TabWidth + 2) Then
				If CarPosition > 2 Then
					StringLength = StringsLbl.Text

					If StringLength = "CS" Then
						StringLength = Len(CustomTextBox5.Text)
						Count = CSng(StringLength)
					Else
						StringLength = LSet(StringLength, 1)

						If StringLength = "X" Then
							Count = 12.0F
						Else
							Count = CSng(StringLength)
						End If
					End If

					' Each | in the column is replaced by the dash text, and a mismatch on any
					' line leaves all lines unchanged.
					DashTxtBox.SelectAll()
					DashTxtBox.Copy()

					Count2 = 1
					StringLocation = TabTextBox.SelectionStart
					For InstrCount = 1 To Count
						Location = TabTextBox.SelectionStart
						TabTextBox.SelectionLength = 1
						If TabTextBox.SelectedText <> "|" Then
							Count2 = 0
							TabTextBox.SelectionStart = Location + TabWidth + 6
						Else
							TabTextBox.SelectionStart = Location + TabWidth + 6
						End If
					Next
					TabTextBox.SelectionStart = StringLocation
					If Count2 = 1 Then
						For InstrCount = 1 To Count
							Location = TabTextBox.SelectionStart
							TabTextBox.SelectionLength = 1
							TabTextBox.Paste()
							TabTextBox.SelectionStart = Location + TabWidth + 6
						Next
					End If
					TabTextBox.DeselectAll()
					TabTextBox.SelectionStart = StringLocation
				Else
					' Outside the accepted window the handler still looks at the character under
					' the caret, warns with Dialog12 only when it is a |, and otherwise just
					' deselects.
					TabTextBox.SelectionLength = 1
					If TabTextBox.SelectedText <> "|" Then
						TabTextBox.SelectionStart = Location
						TabTextBox.DeselectAll()
					Else
						Dialog12.ShowDialog()
						TabTextBox.SelectionStart = Location
						TabTextBox.DeselectAll()
					End If
				End If
			Else
				' This branch is taken for a caret in the first three columns (CarPosition above
				' TabWidth + 2) and applies the same single-character warning.
				TabTextBox.SelectionLength = 1
				If TabTextBox.SelectedText <> "|" Then
					TabTextBox.SelectionStart = Location
					TabTextBox.DeselectAll()
				Else
					Dialog12.ShowDialog()
					TabTextBox.SelectionStart = Location
					TabTextBox.DeselectAll()
				End If
			End If
		End If
		Exit Sub
ErrorHandler:
		MsgBox("error in RemoveDividerToolStripMenuItem_Click", MsgBoxStyle.Critical)
	End Sub
	Private Sub AddLinesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddLinesToolStripMenuItem.Click
		On Error GoTo ErrorHandler

		Dim PipePos As Integer = 0
		Dim DashPos As Integer = 0
		Dim BoolTester As Boolean = False
		Dim TabLength As Integer
		Dim Selected As String
		Dim CarPos As Integer
		Dim LineCount As String = ""
		Dim CarPosition As Single
		Dim RestBegin As String = ""
		Dim Rest As String = ""
		Dim RestOfText As String = ""
		Dim LineStart As Integer = 0
		Dim PausePosition As Integer = 0

		'display dialog4 that asks for the number of extra lines to insert
		CarPos = TabTextBox.SelectionStart
		' Cancel leaves the text alone; OK with an empty box shows Dialog5 and stops.
		If Dialog4.ShowDialog() = Windows.Forms.DialogResult.OK Then
			LineCount = Dialog4.Dialog4TextBox.Text
			If LineCount = "" Then
				Dialog5.ShowDialog()
				Exit Sub
			End If
		Else
			Exit Sub
		End If

		BoolTester = IsNumeric(LineCount)
		If BoolTester = True Then
			BlankLineTextBox.Text = LineCount
			TabTextBox.SelectionStart = CarPos
			TabTextBox.SelectionLength = (TabWidth + 6)
			Selected = TabTextBox.SelectedText
			TabTextBox.DeselectAll()
			CarPosition = InStr(Selected, vbCr)

			If CarPosition <> 0 Then
				' This moves the caret back to its line start: with TabWidth 20, a line starting
				' at 52 and the caret at 60, the CR is 17th in the window, so TabLength is 25 - 17
				' = 8 and CarPos becomes 52.
				TabLength = CInt(TabWidth + 5 - CarPosition)
				CarPos = CarPos - TabLength
				' LineStart and PausePosition keep the line start because CarPos is reused as a
				' loop counter below.
				LineStart = CarPos
				PausePosition = CarPos
				TabTextBox.SelectionStart = CarPos
			Else
				' With no CR ahead the caret is on the last, unterminated line, so the blank lines
				' are appended at the end of the text and the handler returns without moving or
				' scrolling to the caret.
				SpaceString = " "
				' A blank line is TabWidth + 4 spaces plus CRLF, the same TabWidth + 6 stride as a
				' tab line.
				For CarPos = 1 To (TabWidth + 3)
					SpaceString = SpaceString & " "
				Next
				SpaceString = SpaceString & vbCrLf
				' The string count is converted for the loop, and a count of zero or less appends
				' nothing.
				For TabLength = 1 To LineCount
					TabTextBox.AppendText(SpaceString)
				Next
				Exit Sub
			End If

			TabTextBox.SelectionLength = (TabWidth + 5)
			Selected = TabTextBox.SelectedText
			TabTextBox.DeselectAll()
			' Blank lines may only be inserted before a line with no | or -; a line containing
			' either shows Dialog6 instead.
			PipePos = InStr(Selected, "|")
			DashPos = InStr(Selected, "-")

			If PipePos = 0 And DashPos = 0 Then
				' Text is rebuilt as the part before the line, then the new blank lines, then the
				' line and everything after it; with LineStart 0 the whole old text follows the
				' blanks.
				RestBegin = TabTextBox.Text
				'insert new lines
				If LineStart <> 0 Then
					Rest = LSet(RestBegin, LineStart)
					TabTextBox.Text = Rest
					RestOfText = Mid(RestBegin, LineStart + 1)
				Else
					TabTextBox.Text = ""
				End If
				SpaceString = " "
				For CarPos = 1 To (TabWidth + 3)
					SpaceString = SpaceString & " "
				Next
				SpaceString = SpaceString & vbCrLf
				For TabLength = 1 To LineCount
					TabTextBox.AppendText(SpaceString)
				Next
				If LineStart <> 0 Then
					TabTextBox.AppendText(RestOfText)
				Else
					TabTextBox.AppendText(RestBegin)
				End If
				' Replacing Text moves the caret, so it is put back at the old line start, which
				' now holds the first new blank line.
				TabTextBox.SelectionStart = PausePosition
			Else
				Dialog6.ShowDialog()
			End If
		Else
			Dialog5.ShowDialog()
		End If
		TabTextBox.ScrollToCaret()
		Exit Sub
ErrorHandler:
		MsgBox("error in AddLinesToolStripMenuItem_Click", MsgBoxStyle.Critical)
	End Sub
	Private Sub RemoveLineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveLineToolStripMenuItem.Click
		On Error GoTo ErrorHandler

		Dim Pipe As Integer = 0
		Dim Dash As Integer = 0
		Dim StringLoc As Integer = 0
		Dim Position As Integer
		Dim SelectText As String
		Dim RestPos As Integer = 0
		Dim BeforeString As String = ""
		Dim AfterString As String = ""
		Dim CarPosition As Single
		Dim SelectText1 As String = ""
		Dim SelectText2 As String = ""
		Dim SelectedTextSuccess1 As Boolean = False
		Dim SelectedTextSuccess2 As Boolean = False

		Position = TabTextBox.SelectionStart
		'ensure cursor is on a valid measure
		If Position > (TabWidth + 5) Then
			'get the rest of the number of characters selected by TabWidth
			TabTextBox.SelectionLength = (TabWidth + 6)
			SelectText = TabTextBox.SelectedText
			TabTextBox.DeselectAll()
			CarPosition = 0
			CarPosition = InStr(SelectText, vbCrLf)

			' Without a CR ahead the handler returns silently. Otherwise Position becomes the line
			' start, computed as in AddLinesToolStripMenuItem_Click, and RestPos keeps that value.
			If CarPosition <> 0 Then
				RestPos = CInt(TabWidth + 5 - CarPosition)
				Position = Position - RestPos
				RestPos = Position

				'checks if they try to remove a needed first line
				'begin check
				StringLoc = Position - 10
				' The first window starts 10 characters before the line start, so it covers the
				' end of the previous line and the start of this one; the second window is the
				' whole next line.
				TabTextBox.SelectionStart = StringLoc
				TabTextBox.SelectionLength = (TabWidth + 6)
				SelectText1 = TabTextBox.SelectedText
				Pipe = InStr(SelectText1, "|")
				Dash = InStr(SelectText1, "-")
				If Pipe <> 0 Or Dash <> 0 Then SelectedTextSuccess1 = True

				'check once more in case its string x
				SelectText1 = ""
				Pipe = 0
				Dash = 0
				StringLoc = Position + (TabWidth + 6)
				TabTextBox.SelectionStart = StringLoc
				TabTextBox.SelectionLength = (TabWidth + 6)
				SelectText1 = TabTextBox.SelectedText
				Pipe = InStr(SelectText1, "|")
				Dash = InStr(SelectText1, "-")
				If Pipe <> 0 Or Dash <> 0 Then SelectedTextSuccess2 = True
				TabTextBox.SelectionStart = Position

				' When both windows contain | or -, the handler returns without removing anything
				' or showing a dialog.
				If SelectedTextSuccess1 = True And SelectedTextSuccess2 = True Then
					TabTextBox.DeselectAll()
					Exit Sub
				Else
					TabTextBox.SelectionStart = Position
					SelectText1 = ""
					Pipe = 0
					Dash = 0
				End If
			Else
				Exit Sub
			End If
			StringLoc = Position
			'end check

			TabTextBox.SelectionLength = (TabWidth + 5)
			SelectText1 = TabTextBox.SelectedText
			Pipe = InStr(SelectText1, "|")
			Dash = InStr(SelectText1, "-")

			' Only a line with no | or - is removed. Text becomes the first RestPos characters
			' plus everything from one full line later: with TabWidth 20 and the line at 52,
			' characters 52 to 77 are dropped and the caret moves to 26, the start of the previous
			' line.
			If Pipe = 0 And Dash = 0 Then
				BeforeString = TabTextBox.Text
				AfterString = LSet(BeforeString, RestPos)
				TabTextBox.Text = AfterString
				SelectText2 = Mid(BeforeString, RestPos + TabWidth + 7)
				TabTextBox.AppendText(SelectText2)
				TabTextBox.SelectionStart = StringLoc - (TabWidth + 6)
			Else
				' A line that is part of a staff is kept, and Dialog15 is shown.
				TabTextBox.DeselectAll()
				Dialog15.ShowDialog()
			End If
		Else
			Dialog14.ShowDialog()
		End If
		TabTextBox.ScrollToCaret()
		Exit Sub
ErrorHandler:
		MsgBox("error in RemoveLineToolStripMenuItem_Click", MsgBoxStyle.Critical)
	End Sub

#End Region

End Class
