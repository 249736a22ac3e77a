' Handles the menu commands that choose an instrument layout, set the staff length, and add or
' remove repeat-start marks in TabTextBox, along with the sizing and print setup tied to that box.
' The instrument handlers write shared fields (InstType, Note, numoffret, ShowButtons) and the
' layout labels. They then hide and re-show TabTextBox so that TabTextBox_VisibleChanged
' recomputes the box and form widths, button placement, and page font, orientation and margins
' from TabWidth. SetLength sets TabWidth and fills the box with blank lines exactly TabWidth + 6
' characters long, counting CR LF. The repeat handlers step by that fixed stride to walk down one
' column across every string line, overwriting two characters per line through the clipboard. Each
' handler traps runtime errors with On Error and reports the method in a critical message box.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selects the 7B layout with Note "F" and the bass family checked. Every instrument handler
    ''' below follows this pattern: it writes InstType, Note and the two labels, and takes numoffret
    ''' from the stored fret count only when the matching flag is True. It checks the family item,
    ''' unchecks every other size item, then hides and re-shows TabTextBox.
    ''' </summary>
    Private Sub SevenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SevenToolStripMenuItem1.Click
        On Error GoTo ErrorHandler
        ' Hiding here and showing at the end makes TabTextBox_VisibleChanged run after ShowButtons
        ' has its new value; setting Visible to True on a box that is already visible would raise
        ' no event.
        TabTextBox.Visible = False
        StringsLbl.Text = "7B"
        StringNumTextBox.Text = "7B"
        InstType = "B"
        Note = "F"
        ' When the flag is False, numoffret keeps whatever value it had before and only
        ' ShowButtons changes.
        If sevenB = True Then
            numoffret = sevenBfrets
            ShowButtons = True
        Else
            ShowButtons = False
        End If
        BassToolStripMenuItem.Checked = True
        GuitarToolStripMenuItem.Checked = False
        ' T2 is cleared here; both repeat handlers refuse to run while it equals 1.
        T2 = 0
        ChangeLbl.Text = "1"
        ' Clears every other size item, including Custom, so only this layout stays checked.
        FourToolStripMenuItem1.Checked = False
        FiveToolStripMenuItem1.Checked = False
        SixToolStripMenuItem1.Checked = False
        EightToolStripMenuItem.Checked = False
        TwelveToolStripMenuItem1.Checked = False
        SixToolStripMenuItem2.Checked = False
        SevenToolStripMenuItem2.Checked = False
        EightToolStripMenuItem1.Checked = False
        TwelveToolStripMenuItem2.Checked = False
        CustomToolStripMenuItem.Checked = False
        TabTextBox.Visible = True
        Exit Sub
' Any runtime error above jumps here; values already changed stay changed, and TabTextBox may be
' left hidden.
ErrorHandler:
        MsgBox("error in SevenToolStripMenuItem1_Click", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Same pattern as the 7B handler, for 8G with Note "e" and the guitar family item checked.
    ''' </summary>
    Private Sub EightToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EightToolStripMenuItem.Click
        On Error GoTo ErrorHandler
        TabTextBox.Visible = False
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
        GuitarToolStripMenuItem.Checked = True
        BassToolStripMenuItem.Checked = False
        T2 = 0
        ChangeLbl.Text = "1"
        FourToolStripMenuItem1.Checked = False
        FiveToolStripMenuItem1.Checked = False
        SixToolStripMenuItem1.Checked = False
        SevenToolStripMenuItem1.Checked = False
        TwelveToolStripMenuItem1.Checked = False
        SixToolStripMenuItem2.Checked = False
        SevenToolStripMenuItem2.Checked = False
        EightToolStripMenuItem1.Checked = False
        TwelveToolStripMenuItem2.Checked = False
        CustomToolStripMenuItem.Checked = False
        TabTextBox.Visible = True
        Exit Sub
ErrorHandler:
        MsgBox("error in EightToolStripMenuItem_Click", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Same pattern for the "XG" layout; the leading "X" is what the repeat handlers read as 12
    ''' string lines.
    ''' </summary>
    Private Sub TwelveToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TwelveToolStripMenuItem1.Click
        On Error GoTo ErrorHandler
        TabTextBox.Visible = False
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
        GuitarToolStripMenuItem.Checked = True
        BassToolStripMenuItem.Checked = False
        T2 = 0
        ChangeLbl.Text = "1"
        FourToolStripMenuItem1.Checked = False
        FiveToolStripMenuItem1.Checked = False
        SixToolStripMenuItem1.Checked = False
        SevenToolStripMenuItem1.Checked = False
        EightToolStripMenuItem.Checked = False
        TwelveToolStripMenuItem2.Checked = False
        SixToolStripMenuItem2.Checked = False
        SevenToolStripMenuItem2.Checked = False
        EightToolStripMenuItem1.Checked = False
        CustomToolStripMenuItem.Checked = False
        TabTextBox.Visible = True
        Exit Sub
ErrorHandler:
        MsgBox("error in TwelveToolStripMenuItem1_Click", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Same pattern for the 6G layout, guitar family, Note "e".
    ''' </summary>
    Private Sub SixToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SixToolStripMenuItem2.Click
        On Error GoTo ErrorHandler
        TabTextBox.Visible = False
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
        GuitarToolStripMenuItem.Checked = True
        BassToolStripMenuItem.Checked = False
        T2 = 0
        ChangeLbl.Text = "1"
        FourToolStripMenuItem1.Checked = False
        FiveToolStripMenuItem1.Checked = False
        SixToolStripMenuItem1.Checked = False
        SevenToolStripMenuItem1.Checked = False
        EightToolStripMenuItem.Checked = False
        TwelveToolStripMenuItem1.Checked = False
        SevenToolStripMenuItem2.Checked = False
        EightToolStripMenuItem1.Checked = False
        TwelveToolStripMenuItem2.Checked = False
        CustomToolStripMenuItem.Checked = False
        TabTextBox.Visible = True
        Exit Sub
ErrorHandler:
        MsgBox("error in SixToolStripMenuItem2_Click", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Same pattern for the 7G layout, guitar family, Note "e".
    ''' </summary>
    Private Sub SevenToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SevenToolStripMenuItem2.Click
        On Error GoTo ErrorHandler
        TabTextBox.Visible = False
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
        GuitarToolStripMenuItem.Checked = True
        BassToolStripMenuItem.Checked = False
        T2 = 0
        ChangeLbl.Text = "1"
        FourToolStripMenuItem1.Checked = False
        FiveToolStripMenuItem1.Checked = False
        SixToolStripMenuItem1.Checked = False
        SevenToolStripMenuItem1.Checked = False
        EightToolStripMenuItem.Checked = False
        TwelveToolStripMenuItem1.Checked = False
        SixToolStripMenuItem2.Checked = False
        EightToolStripMenuItem1.Checked = False
        TwelveToolStripMenuItem2.Checked = False
        CustomToolStripMenuItem.Checked = False
        TabTextBox.Visible = True
        Exit Sub
ErrorHandler:
        MsgBox("error in SevenToolStripMenuItem2_Click", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Same pattern for the 8B layout, bass family, Note "G".
    ''' </summary>
    Private Sub EightToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EightToolStripMenuItem1.Click
        On Error GoTo ErrorHandler
        TabTextBox.Visible = False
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
        BassToolStripMenuItem.Checked = True
        GuitarToolStripMenuItem.Checked = False
        T2 = 0
        ChangeLbl.Text = "1"
        FourToolStripMenuItem1.Checked = False
        FiveToolStripMenuItem1.Checked = False
        SixToolStripMenuItem1.Checked = False
        SevenToolStripMenuItem1.Checked = False
        EightToolStripMenuItem.Checked = False
        TwelveToolStripMenuItem1.Checked = False
        SixToolStripMenuItem2.Checked = False
        SevenToolStripMenuItem2.Checked = False
        TwelveToolStripMenuItem2.Checked = False
        CustomToolStripMenuItem.Checked = False
        TabTextBox.Visible = True
        Exit Sub
ErrorHandler:
        MsgBox("error in EightToolStripMenuItem1_Click", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Same pattern for the "XB" layout, bass family, Note "G"; "X" again means 12 lines to the
    ''' repeat handlers.
    ''' </summary>
    Private Sub TwelveToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TwelveToolStripMenuItem2.Click
        On Error GoTo ErrorHandler
        TabTextBox.Visible = False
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
        BassToolStripMenuItem.Checked = True
        GuitarToolStripMenuItem.Checked = False
        T2 = 0
        ChangeLbl.Text = "1"
        FourToolStripMenuItem1.Checked = False
        FiveToolStripMenuItem1.Checked = False
        SixToolStripMenuItem1.Checked = False
        SevenToolStripMenuItem1.Checked = False
        EightToolStripMenuItem.Checked = False
        SixToolStripMenuItem2.Checked = False
        SevenToolStripMenuItem2.Checked = False
        EightToolStripMenuItem1.Checked = False
        TwelveToolStripMenuItem1.Checked = False
        CustomToolStripMenuItem.Checked = False
        TabTextBox.Visible = True
        Exit Sub
ErrorHandler:
        MsgBox("error in TwelveToolStripMenuItem2_Click", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Runs on every hide and show of TabTextBox, so each instrument change runs it twice. It sizes
    ''' the box and form from TabWidth, centres the play and stop buttons, and shows them only when
    ''' ShowButtons is True. It also picks the print character size, page length, orientation and
    ''' side margins for the current tab width.
    ''' </summary>
    Private Sub TabTextBox_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabTextBox.VisibleChanged
        On Error GoTo ErrorHandler
        ' Each column beyond 71 adds 7 pixels: TabWidth 80 gives a box of 555 + 9*7 = 618 and a
        ' form of 648.
        TabTextBox.Width = 555 + ((TabWidth - 71) * 7)
        Me.Width = 585 + ((TabWidth - 71) * 7)
        Dim i As Integer
        i = Me.Width
        ' The / result is a Double, rounded on assignment to Integer with banker's rounding: form
        ' width 592 (TabWidth 72) gives (592-231)/2 = 180.5, stored as 180, and btnStop then sits
        ' 156 pixels to the right.
        i = (i - 231) / 2
        btnAltPlay.Left = i
        btnStop.Left = i + 156
        If ShowButtons = True Then
            btnAltPlay.Visible = True
            btnStop.Visible = True
        Else
            btnAltPlay.Visible = False
            btnStop.Visible = False
        End If

        ' The settings are edited through the dialog object and copied back to PrintDocument1 at
        ' the end, so later previews and prints use them.
        With Me.PageSetupDialog1
            .Document = Me.PrintDocument1
            .PageSettings = Me.PrintDocument1.DefaultPageSettings

            ' Widths 71 to 120 print portrait, with a character size, page length and margin per
            ' band; 121 to 250 print landscape, with only size and margin per band. A TabWidth
            ' outside 71 to 250 matches no case, so chrsize, PageLength and MarginRL keep their
            ' earlier values.
            Select Case TabWidth
                Case 71 To 120
                    .PageSettings.Landscape = False
                    Select Case TabWidth
                        Case 71
                            chrsize = 12
                            PageLength = 53
                            ' Each margin is half the space left after TabWidth * chrsize: at 71
                            ' that is (930-852)/2 = 39.
                            MarginRL = (930 - (TabWidth * 12)) / 2
                        ' Example: TabWidth 80 gives chrsize 11, PageLength 58 and MarginRL
                        ' (930-880)/2 = 25.
                        Case 72 To 80
                            chrsize = 11
                            PageLength = 58
                            MarginRL = (930 - (TabWidth * 11)) / 2
                        Case 81 To 90
                            chrsize = 10
                            PageLength = 64
                            MarginRL = (950 - (TabWidth * 10)) / 2
                        Case 91 To 100
                            chrsize = 9
                            PageLength = 71
                            MarginRL = (950 - (TabWidth * 9)) / 2
                        Case 101 To 120
                            chrsize = 8
                            PageLength = 80
                            MarginRL = (985 - (TabWidth * 8)) / 2
                    End Select
                Case 121 To 250
                    .PageSettings.Landscape = True
                    Select Case TabWidth
                        Case 121 To 140
                            chrsize = 9
                            ' Example: TabWidth 130 gives chrsize 9 and MarginRL (1310-1170)/2 =
                            ' 70.
                            MarginRL = (1310 - (TabWidth * 9)) / 2
                        Case 141 To 160
                            chrsize = 8
                            MarginRL = (1330 - (TabWidth * 8)) / 2
                        Case 161 To 180
                            chrsize = 7
                            MarginRL = (1320 - (TabWidth * 7)) / 2
                        Case 181 To 200
                            chrsize = 6
                            MarginRL = (1330 - (TabWidth * 6)) / 2
                        Case 201 To 250
                            chrsize = 5
                            MarginRL = (1300 - (TabWidth * 5)) / 2
                    End Select
            End Select
            ' Margins are in hundredths of an inch; left and right get the same value so the staff
            ' is centred across the page.
            .PageSettings.Margins.Left = MarginRL
            .PageSettings.Margins.Right = MarginRL
        End With
        Me.PrintDocument1.DefaultPageSettings = Me.PageSetupDialog1.PageSettings
        Exit Sub

ErrorHandler:
        MsgBox("error in TabTextBox_VisibleChanged", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Asks for a staff length, rebuilds TabTextBox as blank lines of that width, and enables the
    ''' file, edit, print and instrument items. Only a numeric value from 71 to 250 is stored in
    ''' StaffLengthTextBox and sets WidthSet. An empty entry or a cancelled Dialog1 leaves at once;
    ''' an invalid entry beeps and leaves when Dialog3 returns OK.
    ''' </summary>
    Private Sub SetLengthToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetLengthToolStripMenuItem.Click
        On Error GoTo ErrorHandler

        Dim iCount As Integer = 0, bIsNumeric As Boolean = False
        Dim sLength As String = "", sNewSpaceString As String = ""
        ' WidthSet and the stored length are cleared first, so they are set again only by a value
        ' that passes the range test.
        WidthSet = False
        StaffLengthTextBox.Text = ""

        If Dialog1.ShowDialog() = DialogResult.OK Then
            sLength = Dialog1.Dialog1TextBox.Text
        End If
        If sLength = "" Then
            Exit Sub
        End If

        ' Testing IsNumeric first keeps the range comparison below numeric; comparing a
        ' non-numeric string with 71 would raise a conversion error.
        bIsNumeric = IsNumeric(sLength)

        If bIsNumeric = False Then
            Beep()
            If Dialog3.ShowDialog() = DialogResult.OK Then
                Exit Sub
            End If
        Else
            If sLength < 71 Or sLength > 250 Then
                Beep()
                If Dialog3.ShowDialog() = DialogResult.OK Then
                    Exit Sub
                End If
            Else
                StaffLengthTextBox.Text = sLength
                WidthSet = True
            End If
        End If

        DisableBox = False
        SaveToolStripMenuItem.Enabled = True
        SaveAsToolStripMenuItem.Enabled = True
        EditToolStripMenuItem.Enabled = True
        SetupToolStripMenuItem.Enabled = True
        NewToolStripMenuItem.Enabled = True
        PrintPreviewToolStripMenuItem.Enabled = True
        PrintToolStripMenuItem.Enabled = True

        ' The text of StaffLengthTextBox is converted to the numeric TabWidth here.
        TabWidth = StaffLengthTextBox.Text
        SpaceString = " "
        ' Starting from one space and adding TabWidth + 3 more gives TabWidth + 4 spaces, and
        ' vbNewLine adds two characters. Each line is therefore TabWidth + 6 long, 77 for TabWidth
        ' 71, which is the stride the repeat handlers use to reach the same column on the next
        ' line.
        For iCount = 1 To TabWidth + 3
            SpaceString = SpaceString & " "
        Next
        SpaceString = SpaceString & vbNewLine
        sNewSpaceString = SpaceString

        ' The first line is kept and Blank_Lines_At_Top copies are appended, giving
        ' Blank_Lines_At_Top + 1 lines; a value of 0 or less appends none.
        For iCount = 1 To Blank_Lines_At_Top
            SpaceString = SpaceString & sNewSpaceString
        Next

        TabTextBox.Text = SpaceString
        ChangeLbl.Text = "0"
        FileTitle = ""
        FileNameLbl.Text = ""
        Me.Text = "Tab Writer - New Tab Writer File"
        SetLengthToolStripMenuItem.Enabled = False
        ' Play and stop are hidden here. If TabTextBox was hidden, the Visible = True below raises
        ' VisibleChanged, which sets them again from ShowButtons.
        btnAltPlay.Visible = False
        btnStop.Visible = False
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
        TabTextBox.Visible = True
        ' The readme dialog appears only when twmfile is False and the stored flag is not "1".
        ' Cancelling Dialog17 writes "1" with SaveSetting so later runs skip it.
        If twmfile = False Then
            If StopShowingTextBox.Text <> "1" Then
                If Dialog17.ShowDialog() = DialogResult.Cancel Then
                    StopShowingTextBox.Text = "1"
                    SaveSetting("Tab Writer", "Defaults", "ShowReadme", StopShowingTextBox.Text)
                End If
            End If
        End If
        TabTextBox.Focus()
        TabTextBox.DeselectAll()
        Exit Sub
ErrorHandler:
        MsgBox("error in SetLengthMenuItem", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' When FormCustom closes with OK, applies a custom layout: it checks only the Custom item,
    ''' copies the four note strings and their sharp/flat strings, and forces each sharp/flat string
    ''' to the length of its note string. Whatever the dialog result, the tab text is deselected and
    ''' play and stop are hidden.
    ''' </summary>
    Private Sub CustomToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomToolStripMenuItem.Click
        On Error GoTo ErrorHandler
        Dim ilen1 As Integer = 0, ilen2 As Integer = 0, iSpaces As Integer = 0

        If FormCustom.ShowDialog = DialogResult.OK Then
            CustomToolStripMenuItem.Checked = True
            StringsLbl.Text = "CS"
            StringNumTextBox.Text = "CS"
            InstType = "C"
            BassToolStripMenuItem.Checked = False
            GuitarToolStripMenuItem.Checked = False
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

            ' Each of the four blocks fits CustomSharpFlatN to the length of CustomTextBoxN,
            ' cutting the right end when longer or padding with spaces when shorter. The result is
            ' written back to FormCustom so both copies agree. Example: notes "EADG" (4) with "#"
            ' (1) give iSpaces = -3; the loop appends a space and counts up three times, producing
            ' "#" plus three spaces.
            CustomTextBox1.Text = FormCustom.TextBox1.Text
            ilen1 = Len(CustomTextBox1.Text)
            CustomSharpFlat1.Text = FormCustom.TextBox1SharpFlat.Text
            ilen2 = Len(CustomSharpFlat1.Text)
            ' Equal lengths need no change and skip the write-back.
            If ilen1 = ilen2 Then
            Else
                If ilen1 < ilen2 Then
                    CustomSharpFlat1.Text = Strings.Left(CustomSharpFlat1.Text, ilen1)
                Else
                    iSpaces = ilen2 - ilen1
                    Do While iSpaces <> 0
                        CustomSharpFlat1.Text = CustomSharpFlat1.Text & " "
                        iSpaces = iSpaces + 1
                    Loop
                End If
                FormCustom.TextBox1SharpFlat.Text = CustomSharpFlat1.Text
            End If

            CustomTextBox2.Text = FormCustom.TextBox2.Text
            ilen1 = Len(CustomTextBox2.Text)
            CustomSharpFlat2.Text = FormCustom.TextBox2SharpFlat.Text
            ilen2 = Len(CustomSharpFlat2.Text)
            If ilen1 = ilen2 Then
            Else
                If ilen1 < ilen2 Then
                    CustomSharpFlat2.Text = Strings.Left(CustomSharpFlat2.Text, ilen1)
                Else
                    iSpaces = ilen2 - ilen1
                    Do While iSpaces <> 0
                        CustomSharpFlat2.Text = CustomSharpFlat2.Text & " "
                        iSpaces = iSpaces + 1
                    Loop
                End If
                FormCustom.TextBox2SharpFlat.Text = CustomSharpFlat2.Text
            End If

            CustomTextBox3.Text = FormCustom.TextBox3.Text
            ilen1 = Len(CustomTextBox3.Text)
            CustomSharpFlat3.Text = FormCustom.TextBox3SharpFlat.Text
            ilen2 = Len(CustomSharpFlat3.Text)
            If ilen1 = ilen2 Then
            Else
                If ilen1 < ilen2 Then
                    CustomSharpFlat3.Text = Strings.Left(CustomSharpFlat3.Text, ilen1)
                Else
                    iSpaces = ilen2 - ilen1
                    Do While iSpaces <> 0
                        CustomSharpFlat3.Text = CustomSharpFlat3.Text & " "
                        iSpaces = iSpaces + 1
                    Loop
                End If
                FormCustom.TextBox3SharpFlat.Text = CustomSharpFlat3.Text
            End If

            CustomTextBox4.Text = FormCustom.TextBox4.Text
            ilen1 = Len(CustomTextBox4.Text)
            CustomSharpFlat4.Text = FormCustom.TextBox4SharpFlat.Text
            ilen2 = Len(CustomSharpFlat4.Text)
            If ilen1 = ilen2 Then
            Else
                If ilen1 < ilen2 Then
                    CustomSharpFlat4.Text = Strings.Left(CustomSharpFlat4.Text, ilen1)
                Else
                    iSpaces = ilen2 - ilen1
                    Do While iSpaces <> 0
                        CustomSharpFlat4.Text = CustomSharpFlat4.Text & " "
                        iSpaces = iSpaces + 1
                    Loop
                End If
                FormCustom.TextBox4SharpFlat.Text = CustomSharpFlat4.Text
            End If

            ' The checked radio button picks which of the four strings is copied into
            ' CustomTextBox5. Checked later in this order wins over earlier, and with none checked
            ' CustomTextBox5 keeps its previous text.
            If FormCustom.CustomRadioButton1.Checked Then
                CustomTextBox5.Text = FormCustom.TextBox1.Text
                CustomSharpFlat5.Text = FormCustom.TextBox1SharpFlat.Text
            End If
            If FormCustom.CustomRadioButton2.Checked Then
                CustomTextBox5.Text = FormCustom.TextBox2.Text
                CustomSharpFlat5.Text = FormCustom.TextBox2SharpFlat.Text
            End If
            If FormCustom.CustomRadioButton3.Checked Then
                CustomTextBox5.Text = FormCustom.TextBox3.Text
                CustomSharpFlat5.Text = FormCustom.TextBox3SharpFlat.Text
            End If
            If FormCustom.CustomRadioButton4.Checked Then
                CustomTextBox5.Text = FormCustom.TextBox4.Text
                CustomSharpFlat5.Text = FormCustom.TextBox4SharpFlat.Text
            End If
            ' Note becomes the first character of the chosen string; an empty string leaves Note
            ' empty.
            CustomTextBox5.SelectionStart = 0
            CustomTextBox5.SelectionLength = 1
            Note = CustomTextBox5.SelectedText

        End If
        TabTextBox.DeselectAll()
        btnAltPlay.Visible = False
        btnStop.Visible = False
        Exit Sub
ErrorHandler:
        MsgBox("error in CustomToolStripMenuItem", MsgBoxStyle.Critical)
    End Sub

    Private Sub Slide()
        MsgBox("It is a Slide!", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Writes a repeat-start mark at the caret column on every string line of the current staff,
    ''' but only if each of those two-character cells holds "--". Otherwise Dialog20 is shown and
    ''' nothing changes. The mark comes from RepeatStartTextBox through the clipboard, so the
    ''' clipboard is left holding it.
    ''' </summary>
    Private Sub AddRepeatStartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddRepeatStartToolStripMenuItem.Click
        On Error GoTo ErrorHandler
        Dim fCount As Single = 0, fCheck As Single = 1, sLen As String = ""
        Dim stpos As Integer = 0
        Dim sCheck As Single = 0
        Dim sText As String = ""
        ' While T2 equals 1, the command only shows Dialog19.
        If T2 = 1 Then
            Dialog19.ShowDialog()
            Exit Sub
        End If
        ' Reads up to one line stride from the caret to find where the current line ends, then
        ' restores the caret.
        stpos = TabTextBox.SelectionStart
        TabTextBox.SelectionLength = TabWidth + 6
        sText = TabTextBox.SelectedText
        TabTextBox.DeselectAll()
        TabTextBox.SelectionStart = stpos
        sCheck = 0
        ' InStr is 1-based and returns 0 when no vbCr is found. With lines of TabWidth + 4
        ' characters plus CR LF, a caret at column c puts vbCr at position TabWidth + 5 - c, so
        ' the two tests admit only columns 2 to TabWidth + 1. For TabWidth 71, column 0 gives 76 >
        ' 74 and exits; a result of 0 also exits.
        sCheck = InStr(sText, vbCr)
        If sCheck > TabWidth + 3 Then
            Exit Sub
        End If
        If sCheck <= 3 Then
            Exit Sub
        End If

        fCheck = 1

        RepeatStartTextBox.SelectAll()
        RepeatStartTextBox.Copy()

        ' The line count comes from the first character of the layout label: "6" gives 6 and "X"
        ' gives 12. "CS" uses the length of the chosen custom string, so "EADG" gives 4.
        sLen = StringsLbl.Text
        If sLen = "CS" Then
            sLen = Len(CustomTextBox5.Text)
            fCount = sLen
        Else
            sLen = LSet(sLen, 1)
            If sLen = "X" Then
                fCount = 12
            Else
                fCount = sLen
            End If
        End If
        ' ShowPos keeps the starting caret, so both passes and the final caret use the same
        ' column.
        Dim ShowPos As Integer = TabTextBox.SelectionStart
        Dim iCount2 As Integer
        ' The first pass only checks. It selects two characters on each line, advances by TabWidth
        ' + 6 to the next line, and clears fCheck on any cell that is not "--". Nothing is written
        ' unless every line passes.
        For iCount2 = 1 To fCount
            stpos = TabTextBox.SelectionStart
            TabTextBox.SelectionLength = 2
            If TabTextBox.SelectedText <> "--" Then  'not double dash
                fCheck = 0
                TabTextBox.SelectionStart = stpos + TabWidth + 6
            Else
                TabTextBox.SelectionStart = stpos + TabWidth + 6
            End If
        Next
        TabTextBox.SelectionStart = ShowPos
        If fCheck = 1 Then
            Dim iCount3 As Integer
            ' The second pass pastes the clipboard over each two-character selection, one line at
            ' a time. The stride stays correct only while each paste replaces two characters with
            ' two.
            For iCount3 = 1 To fCount
                stpos = TabTextBox.SelectionStart
                TabTextBox.SelectionLength = 2
                TabTextBox.Paste()
                TabTextBox.SelectionStart = stpos + TabWidth + 6
            Next
        Else
            Dialog20.ShowDialog()
        End If
        TabTextBox.DeselectAll()
        TabTextBox.SelectionStart = ShowPos
        Exit Sub
ErrorHandler:
        MsgBox("error in AddRepeatStartToolStripMenuItem_Click", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Reverses the repeat-start command. When every string line at the caret column holds "|:",
    ''' each cell is overwritten with the text of DoubleDashTextBox through the clipboard. If any
    ''' cell differs, nothing changes and no message is shown.
    ''' </summary>
    Private Sub RemoveRepeatStartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveRepeatStartToolStripMenuItem.Click
        On Error GoTo ErrorHandler
        Dim fCount As Single = 0, fCheck As Single = 0, sLen As String = ""
        Dim stpos As Integer = 0, ShowPos As Integer = 0
        Dim sCheck As Single = 0
        Dim sText As String = ""
        If T2 = 1 Then
            Dialog19.ShowDialog()
            Exit Sub
        End If
        stpos = TabTextBox.SelectionStart
        TabTextBox.SelectionLength = TabWidth + 6
        sText = TabTextBox.SelectedText
        TabTextBox.DeselectAll()
        TabTextBox.SelectionStart = stpos
        sCheck = 0
        ' Same line-end test as adding a repeat start, but the lower bound is 2, so the caret may
        ' also sit at column TabWidth + 2.
        sCheck = InStr(sText, vbCr)
        If sCheck > TabWidth + 3 Then
            Exit Sub
        End If
        If sCheck <= 2 Then
            Exit Sub
        End If

        sLen = StringsLbl.Text
        If sLen = "CS" Then
            sLen = Len(CustomTextBox5.Text)
            fCount = sLen
        Else
            sLen = LSet(sLen, 1)
            If sLen = "X" Then
                fCount = 12
            Else
                fCount = sLen
            End If
        End If

        ' The clipboard is filled before the check, so it is replaced even when no cell matches.
        DoubleDashTextBox.SelectAll()
        DoubleDashTextBox.Copy()

        fCheck = 1
        ShowPos = TabTextBox.SelectionStart
        Dim iCount2 As Integer
        ' Check pass over fCount lines spaced TabWidth + 6 apart; any cell other than "|:" clears
        ' fCheck.
        For iCount2 = 1 To fCount
            stpos = TabTextBox.SelectionStart
            TabTextBox.SelectionLength = 2
            If TabTextBox.SelectedText <> "|:" Then 'not repeat start
                fCheck = 0
                TabTextBox.SelectionStart = stpos + TabWidth + 6
            Else
                TabTextBox.SelectionStart = stpos + TabWidth + 6
            End If
        Next
        TabTextBox.SelectionStart = ShowPos

        ' Paste pass, run only when every line matched, again one stride per line from ShowPos.
        If fCheck = 1 Then
            Dim iCount3 As Integer
            For iCount3 = 1 To fCount
                stpos = TabTextBox.SelectionStart
                TabTextBox.SelectionLength = 2
                TabTextBox.Paste()
                TabTextBox.SelectionStart = stpos + TabWidth + 6
            Next
        End If
        ' Clears the selection and returns the caret to the column where the command started.
        TabTextBox.DeselectAll()
        TabTextBox.SelectionStart = ShowPos
        Exit Sub

ErrorHandler:
        MsgBox("error in RemoveRepeatStartToolStripMenuItem_Click", MsgBoxStyle.Critical)
    End Sub
End Class
