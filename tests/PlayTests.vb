Imports System.IO

''' <summary>
''' Job 22: Play and Stop, behind the registration key. Each test sets the public fields that the
''' key file would set, writes samples of its own under its HOME, and counts what reached the
''' stand-in sound device (stubs/asound.conf).
''' </summary>
Public Class PlayTests

    ''' <summary>Each sample is a run of one byte value, a whole number of Mono's 1000-byte chunks long.</summary>
    Private ReadOnly Samples As New Dictionary(Of Byte, Tuple(Of String, Integer))

    Private Sub Sample(ByVal folder As String, ByVal name As String, ByVal value As Byte, ByVal chunks As Integer)
        Directory.CreateDirectory(folder)
        File.WriteAllBytes(Path.Combine(folder, name & ".wav"), Wav(value, chunks * 1000))
        Samples(value) = Tuple.Create(name, chunks * 1000)
    End Sub

    ''' <summary>A WAV file of 8-bit mono sound at 8000 Hz, every byte of it the same value.</summary>
    Private Shared Function Wav(ByVal value As Byte, ByVal length As Integer) As Byte()
        Using m As New MemoryStream(), w As New BinaryWriter(m)
            w.Write("RIFF".ToCharArray()) : w.Write(36 + length) : w.Write("WAVEfmt ".ToCharArray())
            w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(8000) : w.Write(8000) : w.Write(CShort(1)) : w.Write(CShort(8))
            w.Write("data".ToCharArray()) : w.Write(length) : w.Write(Enumerable.Repeat(value, length).ToArray())
            Return m.ToArray()
        End Using
    End Function

    ''' <summary>Sets the sound file and the rest sample, and returns the instrument's sample folder.</summary>
    Private Function Prepare(ByVal instrument As String) As String
        Dim audio As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "TW", "Audio")
        Environment.SetEnvironmentVariable("TABWRITER_SOUND", JobTests.Home(instrument & ".raw"))
        Sample(audio, "silence1", 1, 1)
        Return Path.Combine(audio, instrument)
    End Function

    ''' <summary>
    ''' How often each sample reached the device, with "r" for the rest. The stand-in appends each
    ''' sound through a shell of its own, so sounds may land out of order, but every byte lands; the
    ''' count is taken once the file has stopped growing.
    ''' </summary>
    Private Function Played(ByVal instrument As String) As Dictionary(Of String, Integer)
        Dim file As String = JobTests.Home(instrument & ".raw")
        ' Mono closes a sound's device only when its player is finalized, and the device passes on
        ' the end of the sound only then. The program's player keeps the last sound until it plays
        ' another, so it is handed an empty one.
        ' On a loaded machine a player may still be finalized seconds later, so the file is read
        ' once three collections in a row have left it as it was.
        Tab_Writer_5.My.MyProject.Computer.Audio.Play(Wav(0, 0), AudioPlayMode.WaitToComplete)
        Dim length As Long = -1
        Dim unchanged As Integer = 0
        Do While unchanged < 3
            GC.Collect()
            GC.WaitForPendingFinalizers()
            Threading.Thread.Sleep(1000)
            Dim grown As Long = If(IO.File.Exists(file), New FileInfo(file).Length, 0)
            unchanged = If(grown = length, unchanged + 1, 0)
            length = grown
        Loop
        If length = 0 Then Return New Dictionary(Of String, Integer)
        Return IO.File.ReadAllBytes(file).GroupBy(Function(b) b).ToDictionary(
            Function(g) If(Samples(g.Key).Item1 = "silence1", "r", Samples(g.Key).Item1),
            Function(g) g.Count() \ Samples(g.Key).Item2)
    End Function

    <Fact>
    Public Sub Job22_Play_FourStringBass_PlaysEachNoteAndRepeat()
        Ui.Run(
            Sub(ui)
                Dim folder As String = Prepare("4 String B")
                Sample(folder, "G3", 10, 2)
                Sample(folder, "A12", 20, 3)
                Sample(folder, "D7", 30, 2)
                ui.SetWidth(80)
                ui.Main.fourB = True
                ui.Main.fourBfrets = "24"
                ui.Click(ui.Menu("Strings", "Bass", "Four"))
                Assert.True(ui.Main.btnAltPlay.Visible)
                ui.Click(ui.Menu("Edit", "Add Staff"))
                ui.Caret(5, 12)
                ui.Click(ui.Menu("Edit", "Divider", "Add"))
                ui.Caret(5, 5)
                ui.Type(Keys.D3)
                ui.Caret(7, 8)
                ui.Type(Keys.D1, Keys.D2)
                ui.Caret(6, 15)
                ui.Type(Keys.D7)
                ui.Caret(4, 13)
                ui.Type(Keys.D2)
                ui.Main.btnAltPlay.PerformClick()
                ui.Check()
                ' Bar one holds G3, A12 and seven rests; bar two, played twice, holds D7 and 70 rests.
                Dim expected As New Dictionary(Of String, Integer) From {{"r", 147}, {"G3", 1}, {"A12", 1}, {"D7", 2}}
                Assert.Equal(expected, Played("4 String B"))
                Assert.True(ui.Main.btnAltPlay.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub Job22_Play_SixStringGuitar_UsesItsOwnLabels()
        Ui.Run(
            Sub(ui)
                Dim folder As String = Prepare("6 String G")
                Sample(folder, "b0", 40, 1)
                Sample(folder, "E5", 50, 2)
                ui.SetWidth(80)
                ui.Main.sixG = True
                ui.Main.sixGfrets = "24"
                ui.Click(ui.Menu("Strings", "Guitar", "Six"))
                ui.Click(ui.Menu("Edit", "Add Staff"))
                ui.Caret(6, 5)
                ui.Type(Keys.D0)
                ui.Caret(10, 7)
                ui.Type(Keys.D5)
                ui.Main.btnAltPlay.PerformClick()
                ui.Check()
                Dim expected As New Dictionary(Of String, Integer) From {{"r", 79}, {"b0", 1}, {"E5", 1}}
                Assert.Equal(expected, Played("6 String G"))
            End Sub)
    End Sub

    <Fact>
    Public Sub Play_EightStringBassPickedAfterAGuitar_FindsItsStaff()
        Ui.Run(
            Sub(ui)
                Dim folder As String = Prepare("8 String B")
                Sample(folder, "G3", 60, 2)
                ui.SetWidth(80)
                ui.Main.eightB = True
                ui.Main.eightBfrets = "24"
                ui.Click(ui.Menu("Strings", "Guitar", "Six"))
                ui.Click(ui.Menu("Strings", "Bass", "Eight"))
                ui.Click(ui.Menu("Edit", "Add Staff"))
                ui.Caret(5, 5)
                ui.Type(Keys.D3)
                ui.Main.btnAltPlay.PerformClick()
                ui.Check()
                Dim expected As New Dictionary(Of String, Integer) From {{"r", 80}, {"G3", 1}}
                Assert.Equal(expected, Played("8 String B"))
            End Sub)
    End Sub

    <Fact>
    Public Sub Job22_Stop_EndsPlaybackAndEnablesPlayAndTheMenus()
        Ui.Run(
            Sub(ui)
                Dim folder As String = Prepare("4 String B")
                Sample(folder, "G3", 10, 2)
                ui.SetWidth(80)
                ui.Main.fourB = True
                ui.Main.fourBfrets = "24"
                ui.Click(ui.Menu("Strings", "Bass", "Four"))
                ui.Click(ui.Menu("Edit", "Add Staff"))
                ui.Caret(5, 5)
                ui.Type(Keys.D3)
                ' The press waits in the message queue, and playback takes it at its first pause.
                Ui.Post(ui.Main.btnStop, &H201, 1, &H50005)
                ui.Main.btnAltPlay.PerformClick()
                ui.Check()
                Assert.Empty(Played("4 String B"))
                Assert.True(ui.Main.btnAltPlay.Enabled)
                Assert.True(ui.Main.FileToolStripMenuItem.Enabled)
                Assert.True(ui.Main.EditToolStripMenuItem.Enabled)
                Assert.True(ui.Main.SetupToolStripMenuItem.Enabled)
                Assert.True(ui.Main.HelpToolStripMenuItem.Enabled)
            End Sub)
    End Sub

End Class
