Imports System.IO

''' <summary>
''' One test for each job of Tab Writer, driven through FormMain as a user drives it.
''' </summary>
Public Class JobTests

    ''' <summary>A blank line of the tab: TabWidth + 4 spaces.</summary>
    Friend Shared Function Blank(ByVal width As Integer) As String
        ' Matches the length of a staff row, which is two label columns, two bars and the width,
        ' so Blank(80) and Staff("G", 80) are both 84 characters long.
        Return New String(" "c, width + 4)
    End Function

    ''' <summary>An empty staff line for one string.</summary>
    Friend Shared Function Staff(ByVal label As String, ByVal width As Integer) As String
        ' PadRight(2) leaves a two-character label as it is and pads a one-letter label with a
        ' space, so Staff("d ", 80) equals Staff("d", 80). The dashes start at column 3 and the
        ' closing bar sits at column width + 3.
        Return label.PadRight(2) & "|" & New String("-"c, width) & "|"
    End Function

    ''' <summary>The empty staff lines of width 80 for these string letters, top string first.</summary>
    Friend Shared Function StaffLines(ByVal letters As String) As String()
        ' Each Char of letters becomes one label, in order, so StaffLines("GDAE") gives four
        ' 84-character rows starting G, D, A and E.
        Return letters.Select(Function(l) Staff(l, 80)).ToArray()
    End Function

    Friend Shared Function Repeat(ByVal line As String, ByVal count As Integer) As String()
        ' Every element is the same string, and a count of zero gives an empty array, which Tab
        ' flattens to nothing.
        Return Enumerable.Repeat(line, count).ToArray()
    End Function

    ''' <summary>Expected lines of the tab, ending in the empty piece after the last CR LF.</summary>
    Friend Shared Function Tab(ByVal ParamArray parts As String()()) As String()
        ' The parts are flattened in order and one empty string is appended, so
        ' Tab(Repeat(Blank(100), 5)) has six elements: five rows of 104 spaces, then "".
        Return parts.SelectMany(Function(p) p).Concat({""}).ToArray()
    End Function

    Friend Shared Function Home(ByVal name As String) As String
        ' Path.Combine throws ArgumentNullException when HOME is unset, so every path built here
        ' depends on that variable.
        Return Path.Combine(Environment.GetEnvironmentVariable("HOME"), name)
    End Function

    ''' <summary>
    ''' The first run changes several settings and closes the window. The second run opens a new
    ''' main form and checks that the position, instrument, spacing and custom tuning come back.
    ''' </summary>
    <Fact>
    Public Sub Job01_Start_BringsBackWhatTheLastExitSaved()
        Ui.Run(
            Sub(ui)
                ' The top-level menu is checked by text and in order, before any width is set.
                Assert.Equal({"File", "Edit", "Strings", "Set Width", "Help"}, ui.Main.MainMenuStrip.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text).ToArray())
                ui.SetWidth(80)
                ' The answers for the Custom Strings dialog are given before the menu click that
                ' shows it, the same order every dialog in these tests follows.
                ui.Expect(Of FormCustom)(
                    Sub(f)
                        f.TextBox1.Text = "EADG"
                        f.CustomRadioButton1.Checked = True
                        f.CustomButtonOk.PerformClick()
                    End Sub)
                ui.Click(ui.Menu("Strings", "Custom Strings"))
                ' Seven-string guitar is picked after the custom tuning, so it is the instrument
                ' expected back after the restart. The custom text and radio choice are checked
                ' separately at the end.
                ui.Click(ui.Menu("Strings", "Guitar", "Seven"))
                ui.Expect(Of CustomSpacing)(
                    Sub(f)
                        f.BlankLinesAtTopTextBox.Text = "3"
                        f.BlankLinesBetweenStaffsTextBox.Text = "2"
                        f.CustomSpacingOkButton.PerformClick()
                    End Sub)
                ui.Click(ui.Menu("Strings", "Custom Spacing"))
                ui.Main.Location = New Point(40, 30)
                ' The No is given before Close, so a save question raised while closing is
                ' declined.
                ui.Press("No")
                ui.Main.Close()
                ui.Check()

                ' A second main form is opened in the same run and replaces the closed one as
                ' ui.Main.
                ui.Main = ui.Open()
                Assert.Equal(New Point(40, 30), ui.Main.Location)
                Assert.Equal("7G", ui.Main.StringsLbl.Text)
                Assert.True(ui.Menu("Strings", "Guitar", "Seven").Checked)
                ' The reopened window is given a width before Add Staff, since Job03 shows the
                ' Edit menu disabled until a width is set.
                ui.SetWidth(80)
                ui.Click(ui.Menu("Edit", "Add Staff"))
                ' The saved spacing puts 3 blank rows at the top and 2 after the staff, around the
                ' seven strings eBGDAEB: 3 + 7 + 2 = 12 rows plus the empty piece.
                Assert.Equal(Tab(Repeat(Blank(80), 3), StaffLines("eBGDAEB"), Repeat(Blank(80), 2)), ui.Lines())
                ui.Press("No")
                ui.AnswerWidth("80")
                ' A No to the save question and a width of 80 are given before File New, the same
                ' steps Job02 checks.
                ui.Click(ui.Menu("File", "New"))
                Dim tuning As String = Nothing
                ui.Expect(Of FormCustom)(
                    Sub(f)
                        ' The dialog's current text and radio state are read and the dialog is
                        ' cancelled, so the check sees what was kept and changes nothing.
                        tuning = f.TextBox1.Text & " " & f.CustomRadioButton1.Checked
                        f.CustomButtonCancel.PerformClick()
                    End Sub)
                ui.Click(ui.Menu("Strings", "Custom Strings"))
                ' EADG with the first radio button checked must survive both the restart and File
                ' New.
                Assert.Equal("EADG True", tuning)
            End Sub)
    End Sub

    <Fact>
    Public Sub Job02_New_OffersToSaveThenStartsABlankTab()
        Ui.Run(
            Sub(ui)
                ' Adding a staff leaves an unsaved change, so New goes through a save question,
                ' declined with No, and then a width question, answered with 100.
                ui.SetWidth(80)
                ui.Click(ui.Menu("Edit", "Add Staff"))
                ui.Press("No")
                ui.AnswerWidth("100")
                ui.Click(ui.Menu("File", "New"))
                ' Exactly three dialogs in exactly this order are expected, so any other count or
                ' order fails.
                Assert.Equal({"Dialog1", "Dialog2", "Dialog1"}, ui.Seen)
                ' The new sheet uses the new width and the default five blank rows at the top:
                ' five rows of 104 spaces, then the empty piece.
                Assert.Equal(Tab(Repeat(Blank(100), 5)), ui.Lines())
                Assert.Equal("Tab Writer - New Tab Writer File", ui.Main.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Job03_SetWidth_StartsABlankTabAndEnablesTheMenus()
        Ui.Run(
            Sub(ui)
                ' Edit stays disabled until a width is chosen.
                Assert.False(ui.Main.EditToolStripMenuItem.Enabled)
                ui.SetWidth(80)
                ' This compares raw text: five rows of 84 spaces, each ending in CR LF, 430
                ' characters with nothing after the last CR LF.
                Assert.Equal(String.Concat(Repeat(Blank(80) & vbCrLf, 5)), ui.Main.TabTextBox.Text)
                For Each item As String In {"New", "Save", "Save As", "Page Setup", "Print"}
                    Assert.True(ui.Menu("File", item).Enabled, item)
                Next
                Assert.True(ui.Main.EditToolStripMenuItem.Enabled)
                ' Set Width is disabled once it has been used. The other tests change the width
                ' through File New instead.
                Assert.False(ui.Menu("Set Width").Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub Job04_PickStrings_SetsTheInstrumentAndItsStringLetters()
        ' Each entry holds the menu path under Strings, the expected label (the string count, or X
        ' for twelve, then B or G) and the string letters from the top string down.
        Dim instruments = {
            ({"Bass", "Four"}, "4B", "GDAE"), ({"Bass", "Five"}, "5B", "GDAEB"), ({"Bass", "Six"}, "6B", "CGDAEB"),
            ({"Bass", "Seven"}, "7B", "FCGDAEB"), ({"Bass", "Eight"}, "8B", "GgDdAaEe"), ({"Bass", "Twelve"}, "XB", "GggDddAaaEee"),
            ({"Guitar", "Six"}, "6G", "eBGDAE"), ({"Guitar", "Seven"}, "7G", "eBGDAEB"), ({"Guitar", "Eight"}, "8G", "eBGDAEBF"),
            ({"Guitar", "Twelve"}, "XG", "eeBBgGdDaAeE")}
        Ui.Run(
            Sub(ui)
                ui.SetWidth(80)
                For Each instrument In instruments
                    ' Strings is put in front of the instrument's path, for example Strings, Bass,
                    ' Four.
                    Dim item As ToolStripMenuItem = ui.Menu({"Strings"}.Concat(instrument.Item1).ToArray())
                    ui.Click(item)
                    Assert.Equal(instrument.Item2, ui.Main.StringsLbl.Text)
                    ' Checked items are gathered from both the Bass and the Guitar submenus. The
                    ' assertion therefore proves that picking one instrument unchecks every other,
                    ' in either group.
                    Dim checkedItems = {"Bass", "Guitar"}.SelectMany(Function(g) ui.Menu("Strings", g).DropDownItems.Cast(Of ToolStripMenuItem)()).Where(Function(i) i.Checked)
                    Assert.Equal({item}, checkedItems.ToArray())
                    ui.Click(ui.Menu("Edit", "Add Staff"))
                    ' Skip(5) passes the five default blank rows at the top, and Take uses the
                    ' letter count, for example 12 rows for the twelve-string guitar.
                    Assert.Equal(StaffLines(instrument.Item3), ui.Lines().Skip(5).Take(instrument.Item3.Length).ToArray())
                    ui.Press("No")
                    ui.AnswerWidth("80")
                    ' File New, after a No and a width of 80, resets the sheet so each
                    ' instrument's staff starts at row 5 again.
                    ui.Click(ui.Menu("File", "New"))
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub Job05_CustomStrings_TakesLettersAndMarksOfTheCheckedTuning()
        Ui.Run(
            Sub(ui)
                ui.SetWidth(80)
                ui.Expect(Of FormCustom)(
                    Sub(f)
                        ' TextBox2 gets letters of its own, but the staff is expected to show the
                        ' tuning of the checked first radio button.
                        ui.Type(f.TextBox2, Keys.B, Keys.E)
                        ' Six keys go in, yet the expected staff has four strings, e, a, d and g,
                        ' so H and the digit 1 are expected not to become strings.
                        ui.Type(f.TextBox1, Keys.E, Keys.H, Keys.A, Keys.D1, Keys.D, Keys.G)
                        f.CustomRadioButton1.Checked = True
                        ' Clear undoes this flat. The four marks that follow land on the strings
                        ' in order: sharp on e, flat on a, and natural, shown as a blank mark, on
                        ' d and g.
                        f.BtnFlat.PerformClick()
                        f.BtnClear.PerformClick()
                        For Each mark As Button In {f.BtnSharp, f.BtnFlat, f.BtnNatural, f.BtnNatural}
                            mark.PerformClick()
                        Next
                        f.CustomButtonOk.PerformClick()
                    End Sub)
                ui.Click(ui.Menu("Strings", "Custom Strings"))
                ' CS is the label expected for custom strings.
                Assert.Equal("CS", ui.Main.StringsLbl.Text)
                Assert.True(ui.Menu("Strings", "Custom Strings").Checked)
                ui.Click(ui.Menu("Edit", "Add Staff"))
                ' The fifth row taken is blank, which proves the staff has exactly four strings
                ' before the spacing.
                Assert.Equal({Staff("e#", 80), Staff("ab", 80), Staff("d ", 80), Staff("g ", 80), Blank(80)}, ui.Lines().Skip(5).Take(5).ToArray())
            End Sub)
    End Sub

    <Fact>
    Public Sub Job06_CustomSpacing_SetsTheBlankLinesAndRestartsTheSheet()
        Ui.Run(
            Sub(ui)
                ui.SetWidth(80)
                Dim shown As String = Nothing
                ui.Expect(Of CustomSpacing)(
                    Sub(f)
                        ' The starting values are recorded before they are changed. "5 4" matches
                        ' the five blank rows of a new sheet and the four after each staff in
                        ' Job07.
                        shown = f.BlankLinesAtTopTextBox.Text & " " & f.BlankLinesBetweenStaffsTextBox.Text
                        f.BlankLinesAtTopTextBox.Text = "2"
                        f.BlankLinesBetweenStaffsTextBox.Text = "3"
                        f.CustomSpacingOkButton.PerformClick()
                    End Sub)
                ui.Click(ui.Menu("Strings", "Custom Spacing"))
                Assert.Equal("5 4", shown)
                ' Applying the spacing restarts the sheet, so only the two new top blank rows
                ' remain.
                Assert.Equal(Tab(Repeat(Blank(80), 2)), ui.Lines())
                ui.Click(ui.Menu("Edit", "Add Staff"))
                ' The sheet now reads 2 blank rows, the six guitar strings, then 3 blank rows
                ' after the staff.
                Assert.Equal(Tab(Repeat(Blank(80), 2), StaffLines("eBGDAE"), Repeat(Blank(80), 3)), ui.Lines())
            End Sub)
    End Sub

    <Fact>
    Public Sub Job07_AddStaff_AppendsAStaffAndTheBlankLinesAfterIt()
        Ui.Run(
            Sub(ui)
                ' StartStaff leaves one four-string bass staff below the default top rows, and
                ' this extra Add Staff makes two.
                ui.StartStaff("Bass", "Four")
                ui.Click(ui.Menu("Edit", "Add Staff"))
                ' Each staff is its four strings plus the default four blank rows after it.
                Dim oneStaff As String() = StaffLines("GDAE").Concat(Repeat(Blank(80), 4)).ToArray()
                Assert.Equal(Tab(Repeat(Blank(80), 5), oneStaff, oneStaff), ui.Lines())
                ' Spacing can no longer be changed once the sheet holds a staff.
                Assert.False(ui.Menu("Strings", "Custom Spacing").Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub Job08_WriteNotes_OverwritesInPlaceAndKeepsTheBars()
        Ui.Run(
            Sub(ui)
                ui.StartStaff("Bass", "Four")
                Dim count As Integer = ui.Lines().Length
                ' Row 6 is the D string, below the five top rows and G at row 5. Column 5 is the
                ' third dash, since the label and bar take columns 0 to 2.
                ui.Caret(6, 5)
                ui.Type(Keys.D1, Keys.D2, Keys.D7)
                ' Digits overwrite dashes rather than being inserted: 3 + 2 + 3 + 75 + 1 = 84
                ' characters, the same length as before.
                Assert.Equal("D |--127" & New String("-"c, 75) & "|", ui.Lines()(6))
                ui.Caret(6, 5)
                ui.Type(Keys.Space, Keys.Space)
                ' Each space inserts a dash at the caret, pushes the notes right and drops a dash
                ' before the closing bar. Two spaces give four dashes ahead of 127 and 73 after
                ' it.
                Assert.Equal("D |----127" & New String("-"c, 73) & "|", ui.Lines()(6))
                ui.Type(Keys.Back)
                ' Backspace removes the dash before the caret and adds one back before the closing
                ' bar, which keeps the row at 84 characters.
                Assert.Equal("D |---127" & New String("-"c, 74) & "|", ui.Lines()(6))
                ui.Caret(6, 82)
                ' Column 82 is the last dash before the closing bar at 83, and the 5 lands there.
                ' The bar, Enter and Tab that follow are expected to leave the row count and
                ' lengths unchanged.
                ui.Type(Keys.D5, Keys.OemPipe, Keys.Enter, Keys.Tab)
                ui.Caret(6, 2)
                ui.Type(Keys.D9)
                ' Typing at column 2, on the bar, leaves the caret at column 3 of row 6: 6 * 86 +
                ' 3 = 519, since every row is 84 characters plus CR LF.
                Assert.Equal(6 * 86 + 3, ui.Main.TabTextBox.SelectionStart)
                ui.Type(Keys.Delete)
                ' Delete pulls the rest of the string left by one and pads a dash before the
                ' closing bar, so the 5 moves from column 82 to 81.
                Assert.Equal("D |--127" & New String("-"c, 73) & "5-|", ui.Lines()(6))
                Assert.Equal(count, ui.Lines().Length)
                ' Count - 1 leaves out the empty piece after the last CR LF.
                Assert.All(ui.Lines().Take(count - 1), Sub(l) Assert.Equal(84, l.Length))
            End Sub)
    End Sub

    <Fact>
    Public Sub Job09_Dividers_AddAndRemoveABarAcrossEveryString()
        Ui.Run(
            Sub(ui)
                ui.StartStaff("Bass", "Four")
                ui.Caret(5, 20)
                ui.Click(ui.Menu("Edit", "Divider", "Add"))
                ' The divider replaces column 20 on all four strings instead of being inserted, so
                ' each row keeps 84 characters.
                Assert.Equal("GDAE".Select(Function(l) Staff(l, 80).Remove(20, 1).Insert(20, "|")).ToArray(), ui.Lines().Skip(5).Take(4).ToArray())
                ui.Click(ui.Menu("Edit", "Divider", "Remove"))
                Assert.Equal(StaffLines("GDAE"), ui.Lines().Skip(5).Take(4).ToArray())
                ' Dialog12 is expected when Remove is asked for on the closing bar at column 83,
                ' and that bar must stay in place.
                ui.Expect(Of Dialog12)()
                ui.Caret(5, 83)
                ui.Click(ui.Menu("Edit", "Divider", "Remove"))
                Assert.Equal(Staff("G", 80), ui.Lines()(5))
            End Sub)
    End Sub

    <Fact>
    Public Sub Job10_RepeatStart_AddsAndRemovesTheSignOnEveryString()
        Ui.Run(
            Sub(ui)
                ui.StartStaff("Bass", "Four")
                ui.Caret(5, 10)
                ui.Click(ui.Menu("Edit", "Repeat Start", "Add"))
                ' Substring(9, 4) covers columns 9 to 12. The sign takes columns 10 and 11 and
                ' leaves dashes on both sides.
                Assert.Equal(Repeat("-|:-", 4), ui.Lines().Skip(5).Take(4).Select(Function(l) l.Substring(9, 4)).ToArray())
                ui.Click(ui.Menu("Edit", "Repeat Start", "Remove"))
                ' Remove brings back the plain staff exactly, so the sign overwrote two dashes
                ' without shifting anything.
                Assert.Equal(StaffLines("GDAE"), ui.Lines().Skip(5).Take(4).ToArray())
            End Sub)
    End Sub

    <Fact>
    Public Sub Job11_RepeatEnd_AddsAndRemovesTheSignOnEveryString()
        Ui.Run(
            Sub(ui)
                ui.StartStaff("Bass", "Four")
                ui.Caret(5, 30)
                ui.Click(ui.Menu("Edit", "Repeat End", "Add"))
                ' The end sign takes columns 30 and 31 as :| and mirrors the start sign.
                Assert.Equal(Repeat("-:|-", 4), ui.Lines().Skip(5).Take(4).Select(Function(l) l.Substring(29, 4)).ToArray())
                ui.Click(ui.Menu("Edit", "Repeat End", "Remove"))
                Assert.Equal(StaffLines("GDAE"), ui.Lines().Skip(5).Take(4).ToArray())
            End Sub)
    End Sub

    <Fact>
    Public Sub Job12_Measures_CopyTheBarUnderTheCaretAndPasteItElsewhere()
        Ui.Run(
            Sub(ui)
                ui.StartStaff("Bass", "Four")
                ' With the divider at column 20, the first bar spans columns 3 to 19: 17 columns
                ' between the opening bar at 2 and the divider.
                ui.Caret(5, 20)
                ui.Click(ui.Menu("Edit", "Divider", "Add"))
                ui.Caret(5, 5)
                ui.Type(Keys.D3)
                ui.Caret(7, 8)
                ui.Type(Keys.D1, Keys.D2)
                ui.Caret(5, 10)
                ' Copy at column 10 takes the whole bar around the caret, on every string, not
                ' just the caret's column.
                ui.Click(ui.Menu("Edit", "Measure", "Copy"))
                ui.Caret(5, 30)
                ui.Click(ui.Menu("Edit", "Measure", "Paste"))
                Dim staffLines As String() = ui.Lines().Skip(5).Take(4).ToArray()
                ' The 3 typed at column 5 sits at offset 2 of the copied bar.
                Assert.Equal("--3--------------", staffLines(0).Substring(3, 17))
                Assert.All(staffLines, Sub(l) Assert.Equal(l.Substring(3, 17), l.Substring(30, 17)))
                ' On the A string, the 12 typed at columns 8 and 9 appears at offset 5 of the
                ' pasted bar, in columns 35 and 36.
                Assert.Equal("-----12----------", staffLines(2).Substring(30, 17))
                ' The paste overwrites columns 30 to 46 rather than inserting, so every row stays
                ' 84 characters.
                Assert.All(staffLines, Sub(l) Assert.Equal(84, l.Length))
            End Sub)
    End Sub

    <Fact>
    Public Sub Job13_Lines_AddBlankLinesAboveTheCaretAndRemoveOne()
        Ui.Run(
            Sub(ui)
                ui.StartStaff("Bass", "Four")
                Dim count As Integer = ui.Lines().Length
                ui.Expect(Of Dialog4)(
                    Sub(d)
                        ' Dialog4 takes the number of rows to add, and 2 is given.
                        d.Dialog4TextBox.Text = "2"
                        d.Dialog4ButtonOk.PerformClick()
                    End Sub)
                ' Row 2 lies among the top blank rows, above the staff that starts at row 5.
                ui.Caret(2, 10)
                ui.Click(ui.Menu("Edit", "Lines", "Add Lines"))
                Assert.Equal(count + 2, ui.Lines().Length)
                ' The two new rows push the staff down from row 5 to row 7.
                Assert.Equal(StaffLines("GDAE"), ui.Lines().Skip(7).Take(4).ToArray())
                ui.Caret(2, 10)
                ui.Click(ui.Menu("Edit", "Lines", "Remove Line"))
                Assert.Equal(count + 1, ui.Lines().Length)
                ' Removing one row above the staff leaves the G string at row 6.
                Assert.Equal(Staff("G", 80), ui.Lines()(6))
            End Sub)
    End Sub

    <Fact>
    Public Sub Job14_Save_WritesTheTabWithItsHeaderLine()
        Ui.Run(
            Sub(ui)
                ui.StartStaff("Guitar", "Six")
                ui.Caret(5, 4)
                ui.Type(Keys.D7)
                ' The text is captured before saving so the file can be compared with it plus the
                ' header.
                Dim tabText As String = ui.Main.TabTextBox.Text
                Dim file As String = Home("song.twf")
                ui.ChooseFile(file, "Save")
                ui.Click(ui.Menu("File", "Save"))
                Dim saved As String = IO.File.ReadAllText(file)
                ' The header is padded to the 84-character width of the tab rows and ends in CR LF
                ' like them.
                Dim header As String = ("6G 520 4 3:").PadRight(84) & vbCrLf
                ' Insert at 86 places the header after the first row, which is 84 characters plus
                ' CR LF.
                Assert.Equal(tabText.Insert(86, header), saved)
                ' The title shows the path without the four characters of .twf.
                Assert.Equal("Tab Writer - " & file.Substring(0, file.Length - 4), ui.Main.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Job15_Open_ReadsASavedTabBack()
        Ui.Run(
            Sub(ui)
                ui.SetWidth(90)
                ui.Click(ui.Menu("Strings", "Bass", "Five"))
                ui.Click(ui.Menu("Edit", "Add Staff"))
                ' With five strings, rows 5 to 9 hold G, D, A, E and B, so the 10 goes on the A
                ' string.
                ui.Caret(7, 12)
                ui.Type(Keys.D1, Keys.D0)
                Dim tabText As String = ui.Main.TabTextBox.Text
                Dim file As String = Home("bass.twf")
                ui.ChooseFile(file, "Save")
                ui.Click(ui.Menu("File", "Save As"))
                ui.Main.Close()
                ui.Check()

                ' The file is read by a newly opened main form after the first one has closed.
                ui.Main = ui.Open()
                ui.ChooseFile(file, "Open")
                ui.Click(ui.Menu("File", "Open"))
                ' The text read back equals the text before saving, so the header row is expected
                ' to be left out on reading.
                Assert.Equal(tabText, ui.Main.TabTextBox.Text)
                Assert.Equal(90, ui.Main.TabWidth)
                Assert.Equal("5B", ui.Main.StringsLbl.Text)
                Assert.True(ui.Menu("Strings", "Bass", "Five").Checked)
                ' The change count reads 0 right after opening.
                Assert.Equal("0", ui.Main.ChangeLbl.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Job16_PageSetup_KeepsTheChosenPageForPrinting()
        Ui.Run(
            Sub(ui)
                ui.SetWidth(80)
                Assert.False(ui.Main.PrintDocument1.DefaultPageSettings.Landscape)
                ' The Landscape button is found by its text with the & mnemonic marker removed,
                ' then checked before OK.
                ui.Press("OK", Sub(f) Ui.Find(Of RadioButton)(f, Function(r) r.Text.Replace("&", "") = "Landscape").Checked = True)
                ui.Click(ui.Menu("File", "Page Setup"))
                Assert.True(ui.Main.PrintDocument1.DefaultPageSettings.Landscape)
            End Sub)
    End Sub

    <Fact>
    Public Sub Job17_Print_PrintsTheTabPageByPage()
        Ui.Run(
            Sub(ui)
                ' The home folder is the sixth colon-separated field of the user's /etc/passwd
                ' entry, and printed files are looked for in its PDF folder.
                Dim passwd As String = IO.File.ReadAllLines("/etc/passwd").First(Function(l) l.StartsWith(Environment.UserName & ":"))
                Dim folder As String = Path.Combine(passwd.Split(":"c)(5), "PDF")
                Dim before As Date = Date.Now
                ui.StartStaff("Bass", "Four")
                ui.Click(ui.Menu("Edit", "Add Staff"))
                ui.Caret(6, 7)
                ui.Type(Keys.D4, Keys.D2)
                ui.Press("OK")
                ui.Click(ui.Menu("File", "Print"))
                Dim pdf As FileInfo = Nothing
                Dim deadline As Date = Date.Now.AddSeconds(60)
                ' The folder is checked every half second for up to 60 seconds, and Assert.NotNull
                ' fails if nothing arrived.
                While pdf Is Nothing AndAlso Date.Now < deadline
                    Threading.Thread.Sleep(500)
                    ' Any PDF written from one second before the test began counts, and the folder
                    ' may not exist until the first print.
                    If Directory.Exists(folder) Then pdf = New DirectoryInfo(folder).GetFiles("*.pdf").Where(Function(p) p.LastWriteTime >= before.AddSeconds(-1)).FirstOrDefault()
                End While
                Assert.NotNull(pdf)
                Threading.Thread.Sleep(1000)
                ' With -layout, pdftotext keeps the columns, and the trailing - sends the text to
                ' standard output, which is read whole from the redirected stream.
                Dim text As String = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & pdf.FullName & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd()
                ' Only trimmed rows containing a bar are kept, so eight means two staffs of four
                ' strings.
                Dim printed As String() = text.Split({vbLf}, StringSplitOptions.None).Select(Function(l) l.Trim()).Where(Function(l) l.Contains("|")).ToArray()
                ' Mono draws the type larger than the page layout expects, so the right end of each
                ' line is cut off at the margin.
                Assert.Equal(8, printed.Length)
                ' printed(1) is the D string of the first staff, where 42 was typed at columns 7
                ' and 8.
                Assert.StartsWith("D |----42" & New String("-"c, 40), printed(1))
                Assert.All(printed, Sub(l) Assert.Matches("^[GDAE] \|-", l))
            End Sub)
    End Sub

    <Fact>
    Public Sub Job18_SelectAllAndCopy_PutTheWholeTabOnTheClipboard()
        Ui.Run(
            Sub(ui)
                ui.SetWidth(80)
                ui.Click(ui.Menu("Edit", "Add Staff"))
                ' The user clicks into the tab first: Mono's text box selects nothing when Select All
                ' ends where the caret already is, at the end of the text.
                ui.Caret(2, 3)
                ui.Click(ui.Menu("Edit", "Select All"))
                ' The selection must cover the entire text.
                Assert.Equal(ui.Main.TabTextBox.Text, ui.Main.TabTextBox.SelectedText)
                ui.Click(ui.Menu("Edit", "Copy"))
                ' The clipboard must then hold exactly the same text.
                Assert.Equal(ui.Main.TabTextBox.Text, Clipboard.GetText())
            End Sub)
    End Sub

    <Fact>
    Public Sub Job19_About_ShowsTheAboutBox()
        Ui.Run(
            Sub(ui)
                ui.Click(ui.Menu("Help", "About"))
                ' Single fails unless exactly one About box is open.
                Dim box As AboutBox1 = Application.OpenForms.OfType(Of AboutBox1)().Single()
                Assert.True(box.Visible)
                Assert.Equal("Tab Writer", box.AboutBox1LabelName.Text)
                Assert.Equal("Version 5.2", box.AboutBox1LabelVersion.Text)
                box.AboutBox1ButtonOk.PerformClick()
                ui.Pump()
                Assert.Empty(Application.OpenForms.OfType(Of AboutBox1)())
            End Sub)
    End Sub

    <Fact>
    Public Sub Job21_Exit_WithUnsavedChangesAsksAndYesSaves()
        Ui.Run(
            Sub(ui)
                ui.StartStaff("Bass", "Four")
                Dim file As String = Home("atexit.twf")
                ' Yes and the file choice are given before Exit, so the save question is answered
                ' Yes and the tab is written to atexit.twf.
                ui.Press("Yes")
                ui.ChooseFile(file, "Save")
                ui.Click(ui.Menu("File", "Exit"))
                ' DialogForm comes third here, whereas New in Job02 ends with Dialog1 again.
                Assert.Equal({"Dialog1", "Dialog2", "DialogForm"}, ui.Seen)
                Assert.False(ui.Main.Visible)
                ' The saved file starts with a blank row of 84 spaces and then the header row, the
                ' same layout Job14 checks.
                Assert.StartsWith(Blank(80) & vbCrLf & "4B 520 4 3:", IO.File.ReadAllText(file))
            End Sub)
    End Sub

End Class
