Imports System.IO

''' <summary>
''' The rules and refusals that the jobs rest on, related cases grouped in one test.
''' </summary>
Public Class RuleTests

    ''' <summary>A saved tab of width 80: a blank line, the header line, then these lines.</summary>
    Private Shared Function SavedTab(ByVal name As String, ByVal header As String, ByVal ParamArray lines As String()) As String
        ' Each test gets a fresh path here from JobTests.Home, so a file written by one test never
        ' feeds another.
        Dim file As String = JobTests.Home(name)
        ' The header is padded to 84 columns, the length the Save As test reads back for width 80.
        ' With the CrLf each line takes 86 characters, which is what Caret assumes. The trailing
        ' CrLf ends the last line as well.
        Dim text As String = String.Join(vbCrLf, {JobTests.Blank(80), header.PadRight(84)}.Concat(lines)) & vbCrLf
        IO.File.WriteAllText(file, text)
        Return file
    End Function

    ''' <summary>
    ''' Width refusals are checked for both commands that ask for a width: File New and Set Width.
    ''' </summary>
    <Fact>
    Public Sub Width_OutsideSeventyOneToTwoFifty_IsRefused()
        Ui.Run(
            Sub(ui)
                ' Empty, non-numeric, 70 and 251 lie just outside the 71 to 250 range named by the
                ' test, so each must bring up the Dialog3 refusal.
                For Each width As String In {"", "abc", "70", "251"}
                    ' A width of 80 is set first so that File New is reachable from a tab in every
                    ' round.
                    ui.SetWidth(80)
                    ui.AnswerWidth(width)
                    ui.Expect(Of Dialog3)()
                    ui.Click(ui.Menu("File", "New"))
                    ' A refused New leaves no tab behind: the text is empty and Edit stays
                    ' disabled, even though a width-80 tab existed before.
                    Assert.Equal("", ui.Main.TabTextBox.Text)
                    Assert.False(ui.Main.EditToolStripMenuItem.Enabled)
                Next
                ' Set Width refuses the same widths, but an empty one is taken as no answer.
                For Each width As String In {"abc", "70", "251"}
                    ui.AnswerWidth(width)
                    ui.Expect(Of Dialog3)()
                    ui.Click(ui.Menu("Set Width"))
                    ' A refused Set Width hides the tab box rather than keeping the earlier tab.
                    Assert.False(ui.Main.TabTextBox.Visible)
                Next
                ui.AnswerWidth("")
                ui.Click(ui.Menu("Set Width"))
                ' The last window seen is Dialog1 itself, so an empty answer brings up no refusal
                ' box after it.
                Assert.Equal({"Dialog1"}, ui.Seen.Skip(ui.Seen.Count - 1))
                Assert.False(ui.Main.EditToolStripMenuItem.Enabled)
            End Sub)
    End Sub

    ''' <summary>
    ''' Each tuple pairs a Strings menu path with the two-character code the header must carry for
    ''' it.
    ''' </summary>
    <Fact>
    Public Sub Header_IsWrittenOnSaveAndReadOnOpen_ForEachInstrument()
        ' Twelve strings are written as X, so every code stays two characters long.
        Dim instruments = {({"Bass", "Four"}, "4B"), ({"Bass", "Five"}, "5B"), ({"Bass", "Six"}, "6B"), ({"Bass", "Seven"}, "7B"),
                           ({"Bass", "Eight"}, "8B"), ({"Bass", "Twelve"}, "XB"), ({"Guitar", "Six"}, "6G"), ({"Guitar", "Seven"}, "7G"),
                           ({"Guitar", "Eight"}, "8G"), ({"Guitar", "Twelve"}, "XG")}
        Ui.Run(
            Sub(ui)
                ui.SetWidth(80)
                For Each instrument In instruments
                    Dim item As ToolStripMenuItem = ui.Menu({"Strings"}.Concat(instrument.Item1).ToArray())
                    ui.Click(item)
                    Dim file As String = JobTests.Home(instrument.Item2 & ".twf")
                    ui.ChooseFile(file, "Save")
                    ui.Click(ui.Menu("File", "Save As"))
                    Assert.Equal((instrument.Item2 & " 520 4 3:").PadRight(84), IO.File.ReadAllLines(file)(1))
                    ' The instrument is switched away before reopening, so the checks below prove
                    ' that Open restored it from the header. The No answers the window that the
                    ' switch opens.
                    ui.Click(ui.Menu("Strings", "Guitar", "Six"))
                    ui.Press("No")
                    ui.ChooseFile(file, "Open")
                    ui.Click(ui.Menu("File", "Open"))
                    Assert.Equal(instrument.Item2, ui.Main.StringsLbl.Text)
                    Assert.True(item.Checked, instrument.Item2)
                    ' File New with width 80 resets the tab before the next instrument is saved.
                    ui.AnswerWidth("80")
                    ui.Click(ui.Menu("File", "New"))
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub Header_CarriesCustomStringsWithTheirSharpsAndFlats()
        Ui.Run(
            Sub(ui)
                ui.SetWidth(80)
                ui.Expect(Of FormCustom)(
                    Sub(f)
                        ' The first custom row gets EADG. Sharp and then flat are pressed, and the
                        ' header below shows them as "#b" after the letters.
                        f.TextBox1.Text = "EADG"
                        f.CustomRadioButton1.Checked = True
                        f.BtnSharp.PerformClick()
                        f.BtnFlat.PerformClick()
                        f.CustomButtonOk.PerformClick()
                    End Sub)
                ui.Click(ui.Menu("Strings", "Custom Strings"))
                Dim file As String = JobTests.Home("custom.twf")
                ui.ChooseFile(file, "Save")
                ui.Click(ui.Menu("File", "Save As"))
                Assert.Equal("CS 520 EADG#b  : 4 3:".PadRight(84), IO.File.ReadAllLines(file)(1))
                ' Closing this form and opening another acts as a restart, so the strings after
                ' Open can come only from the file.
                ui.Main.Close()
                ui.Check()

                ui.Main = ui.Open()
                ui.ChooseFile(file, "Open")
                ui.Click(ui.Menu("File", "Open"))
                Assert.Equal("CS", ui.Main.StringsLbl.Text)
                ui.Click(ui.Menu("Edit", "Add Staff"))
                Assert.Equal({"E#", "Ab", "D ", "G "}.Select(Function(l) JobTests.Staff(l, 80)).ToArray(), ui.Lines().Skip(5).Take(4).ToArray())
            End Sub)
    End Sub

    <Fact>
    Public Sub Open_WithoutBlankLineCounts_TakesFourAndThree()
        Ui.Run(
            Sub(ui)
                ui.SetWidth(80)
                ' Spacing is set to 2 and 2 first, so a file without counts that simply kept the
                ' current spacing would fail the expected layout below.
                ui.Expect(Of CustomSpacing)(
                    Sub(f)
                        f.BlankLinesAtTopTextBox.Text = "2"
                        f.BlankLinesBetweenStaffsTextBox.Text = "2"
                        f.CustomSpacingOkButton.PerformClick()
                    End Sub)
                ui.Click(ui.Menu("Strings", "Custom Spacing"))
                ui.Press("No")
                ' The header "6G 520" stops after the version, leaving out the blank-line counts.
                ui.ChooseFile(SavedTab("nocounts.twf", "6G 520"), "Open")
                ui.Click(ui.Menu("File", "Open"))
                ui.Click(ui.Menu("Edit", "Add Staff"))
                Assert.Equal(JobTests.Tab({JobTests.Blank(80)}, JobTests.StaffLines("eBGDAE"), JobTests.Repeat(JobTests.Blank(80), 4)), ui.Lines())
            End Sub)
    End Sub

    <Fact>
    Public Sub Open_UnknownCodeIsReadOnly_AndItsEditsAreRefused()
        Ui.Run(
            Sub(ui)
                ' QQ is not a code any Strings item writes.
                Dim file As String = SavedTab("unknown.twf", "QQ 520 4 3:", JobTests.StaffLines("GDAE"))
                ui.ChooseFile(file, "Open")
                ' Cancelling the file dialog must leave the new-file title and Set Width
                ' untouched.
                ui.Press("Cancel")
                ui.Click(ui.Menu("File", "Open"))
                Assert.Equal("Tab Writer - New Tab Writer File", ui.Main.Text)
                Assert.True(ui.Menu("Set Width").Enabled)

                ui.ChooseFile(file, "Open")
                ' Dialog7 is the window shown for the unknown code before the tab opens read-only.
                ui.Expect(Of Dialog7)()
                ui.Click(ui.Menu("File", "Open"))
                Assert.EndsWith("(Read Only)", ui.Main.Text)
                Assert.False(ui.Menu("File", "Save").Enabled)
                Assert.False(ui.Main.EditToolStripMenuItem.Enabled)
                ' The header stays in the read-only text, and typing changes nothing.
                Assert.Equal("QQ 520 4 3:".PadRight(84), ui.Lines()(1))
                ' For width 80 the caret goes to offset 2*86+5 = 177, a position on the first
                ' staff line.
                ui.Caret(2, 5)
                ui.Type(Keys.D5)
                Assert.Equal(JobTests.Staff("G", 80), ui.Lines()(2))
                ' Cancelling the next Open and setting a width enables the edit commands again
                ' while the tab still counts as unknown, and each of them refuses.
                ui.Press("Cancel")
                ui.Click(ui.Menu("File", "Open"))
                ' After the cancelled Open, setting a width enables Edit again while the tab is
                ' still treated as unknown.
                ui.SetWidth(80)
                For Each action In {({"Edit", "Add Staff"}, "Dialog9"), ({"Edit", "Divider", "Add"}, "Dialog10"),
                                    ({"Edit", "Divider", "Remove"}, "Dialog13"), ({"Edit", "Repeat Start", "Add"}, "Dialog19"),
                                    ({"Edit", "Repeat End", "Remove"}, "Dialog19"), ({"Edit", "Measure", "Copy"}, "Dialog21"),
                                    ({"File", "Save"}, "Dialog8")}
                    ' OK is queued for the refusal box each command brings up.
                    ui.Press("OK")
                    ui.Click(ui.Menu(action.Item1))
                    Assert.Equal(action.Item2, ui.Seen.Last())
                Next
                ' Five blank lines remain, so none of the refused commands touched the text.
                Assert.Equal(String.Concat(JobTests.Repeat(JobTests.Blank(80) & vbCrLf, 5)), ui.Main.TabTextBox.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Open_NewerVersionWarns_OlderVersionMarksTheTabChanged()
        Ui.Run(
            Sub(ui)
                ' Version 999 is above the 520 this program writes, which brings up the Dialog11
                ' warning. The tab is not marked changed: ChangeLbl stays "0".
                ui.ChooseFile(SavedTab("newer.twf", "4B 999 4 3:", JobTests.StaffLines("GDAE")), "Open")
                ui.Expect(Of Dialog11)()
                ui.Click(ui.Menu("File", "Open"))
                Assert.Equal("0", ui.Main.ChangeLbl.Text)

                ' Version 410 opens without any window and keeps its staff.
                ui.ChooseFile(SavedTab("older.twf", "4B 410 4 3:", JobTests.StaffLines("GDAE")), "Open")
                ui.Click(ui.Menu("File", "Open"))
                Assert.Equal({JobTests.Blank(80)}.Concat(JobTests.StaffLines("GDAE")).ToArray(), ui.Lines().Take(5).ToArray())
                ' Dialog2 appearing before the width question on New shows that the older file
                ' left the tab marked changed.
                ui.Expect(Of Dialog2)(Sub(d) d.Dialog2ButtonNo.PerformClick())
                ui.AnswerWidth("80")
                ui.Click(ui.Menu("File", "New"))
            End Sub)
    End Sub

    <Fact>
    Public Sub DividersRepeatsAndMeasures_ChangeEveryStringOrNone()
        Ui.Run(
            Sub(ui)
                ui.StartStaff("Bass", "Four")
                ui.Caret(7, 10)
                ui.Type(Keys.D5)
                Dim before As String = ui.Main.TabTextBox.Text
                ' Each command is aimed at the column of the typed note, so it cannot change every
                ' string alike. It must be refused with its own dialog and leave the text as it
                ' was.
                For Each action In {({"Divider", "Add"}, 10, "Dialog16"), ({"Repeat Start", "Add"}, 9, "Dialog20"), ({"Repeat End", "Add"}, 10, "Dialog20")}
                    ui.Caret(5, action.Item2)
                    ui.Press("OK")
                    ui.Click(ui.Menu({"Edit"}.Concat(action.Item1).ToArray()))
                    Assert.Equal(action.Item3, ui.Seen.Last())
                    Assert.Equal(before, ui.Main.TabTextBox.Text)
                Next
                ' A measure is copied only from inside a bar, and pasted only where it fits on a staff.
                ui.Caret(5, 3)
                ui.Press("OK")
                ui.Click(ui.Menu("Edit", "Measure", "Copy"))
                Assert.Equal("Dialog22", ui.Seen.Last())
                ' A divider at column 20 closes a bar, so Copy at column 10 succeeds and gives
                ' Paste something to place.
                ui.Caret(5, 20)
                ui.Click(ui.Menu("Edit", "Divider", "Add"))
                ui.Caret(5, 10)
                ui.Click(ui.Menu("Edit", "Measure", "Copy"))
                before = ui.Main.TabTextBox.Text
                For Each paste In {(5, 70, "Dialog24"), (2, 30, "Dialog23")}
                    ui.Caret(paste.Item1, paste.Item2)
                    ui.Press("OK")
                    ui.Click(ui.Menu("Edit", "Measure", "Paste"))
                    Assert.Equal(paste.Item3, ui.Seen.Last())
                    Assert.Equal(before, ui.Main.TabTextBox.Text)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub AddLinesAndRemoveLine_RefuseOutsideBlankLines()
        Ui.Run(
            Sub(ui)
                ui.SetWidth(80)
                ui.Click(ui.Menu("Edit", "Add Staff"))
                Dim before As String = ui.Main.TabTextBox.Text
                For Each refusal In {(2, "", "Dialog5"), (2, "x", "Dialog5"), (6, "1", "Dialog6")}
                    ui.Caret(refusal.Item1, 10)
                    ui.Expect(Of Dialog4)(
                        Sub(d)
                            d.Dialog4TextBox.Text = refusal.Item2
                            d.Dialog4ButtonOk.PerformClick()
                        End Sub)
                    ui.Press("OK")
                    ui.Click(ui.Menu("Edit", "Lines", "Add Lines"))
                    Assert.Equal(refusal.Item3, ui.Seen.Last())
                    Assert.Equal(before, ui.Main.TabTextBox.Text)
                Next
                For Each refusal In {(0, "Dialog14"), (10, "Dialog15")}
                    ui.Caret(refusal.Item1, 10)
                    ui.Press("OK")
                    ui.Click(ui.Menu("Edit", "Lines", "Remove Line"))
                    Assert.Equal(refusal.Item2, ui.Seen.Last())
                    Assert.Equal(before, ui.Main.TabTextBox.Text)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub CustomWithoutTuning_AddsNoStaff_AndEmptySpacingBecomesOne()
        Ui.Run(
            Sub(ui)
                ui.SetWidth(80)
                ' OK is pressed with no tuning entered in any row.
                ui.Expect(Of FormCustom)(Sub(f) f.CustomButtonOk.PerformClick())
                ui.Click(ui.Menu("Strings", "Custom Strings"))
                ui.Expect(Of CustomSpacing)(
                    Sub(f)
                        ' The empty and non-numeric spacing answers are accepted rather than
                        ' refused. The tab still shows only its blank line afterwards.
                        f.BlankLinesAtTopTextBox.Text = ""
                        f.BlankLinesBetweenStaffsTextBox.Text = "x"
                        f.CustomSpacingOkButton.PerformClick()
                    End Sub)
                ui.Click(ui.Menu("Strings", "Custom Spacing"))
                Assert.Equal(JobTests.Tab({JobTests.Blank(80)}), ui.Lines())
                ' Without a tuning, Add Staff brings up Dialog18 and adds nothing.
                ui.Expect(Of Dialog18)()
                ui.Click(ui.Menu("Edit", "Add Staff"))
                Assert.Equal(JobTests.Tab({JobTests.Blank(80)}), ui.Lines())
            End Sub)
    End Sub

    <Fact>
    Public Sub CustomTuningWithoutMarks_KeepsItsColumnsAfterARestart()
        Ui.Run(
            Sub(ui)
                ui.SetWidth(80)
                ui.Expect(Of FormCustom)(
                    Sub(f)
                        ' The third custom row gets GDAE with no sharp or flat pressed.
                        f.TextBox3.Text = "GDAE"
                        f.CustomRadioButton3.Checked = True
                        f.CustomButtonOk.PerformClick()
                    End Sub)
                ui.Click(ui.Menu("Strings", "Custom Strings"))
                ui.Main.Close()
                ui.Check()

                ' Settings are cleared only before a test runs, so this second FormMain starts
                ' with the custom tuning saved by the first.
                ui.Main = ui.Open()
                ui.SetWidth(80)
                ui.Click(ui.Menu("Edit", "Add Staff"))
                ' The staff must match the built-in GDAE lines, so an unmarked custom tuning keeps
                ' the same label columns after the restart.
                Assert.Equal(JobTests.StaffLines("GDAE"), ui.Lines().Skip(5).Take(4).ToArray())
            End Sub)
    End Sub

End Class
