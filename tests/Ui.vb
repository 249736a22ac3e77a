Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the real FormMain the way a user does: menu items are clicked, keys are typed, and each
''' modal window that opens is answered from a timer with the next queued answer. A message box is
''' recorded and closed, and any "error in ..." box fails the test with its text.
''' </summary>
Friend NotInheritable Class Ui

    Public Main As FormMain
    ''' <summary>The windows answered so far, by type name, and the text of each message box.</summary>
    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly Answers As New Queue(Of Action(Of Form))
    Private ReadOnly Failures As New List(Of String)
    Private ReadOnly Answered As New List(Of Form)
    Private WithEvents Poll As New System.Windows.Forms.Timer With {.Interval = 25}

    Private Shared ReadOnly Work As New Concurrent.BlockingCollection(Of Action)
    Private Shared UiThread As Thread

    ''' <summary>
    ''' Runs a test on the one UI thread that all tests share, as the program has one, with the
    ''' settings of earlier tests removed and a fresh FormMain open. Every failure in it, or a hang
    ''' past two minutes, fails the test.
    ''' </summary>
    Public Shared Sub Run(ByVal test As Action(Of Ui))
        If UiThread Is Nothing Then
            UiThread = New Thread(
                Sub()
                    For Each item As Action In Work.GetConsumingEnumerable()
                        item()
                    Next
                End Sub) With {.IsBackground = True}
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.Start()
        End If
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        Work.Add(
            Sub()
                Dim ui As Ui = Nothing
                Try
                    ClearSettings()
                    ui = New Ui()
                    ui.Poll.Start()
                    ui.Main = ui.Open()
                    test(ui)
                    ui.Check()
                Catch ex As Exception
                    failure = ex
                Finally
                    If ui IsNot Nothing Then ui.Poll.Dispose()
                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                        f.Dispose()
                    Next
                    done.Set()
                End Try
            End Sub)
        If Not done.Wait(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException("the test hung")
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Private Shared Sub ClearSettings()
        For Each app As String In {"Tab Writer", "TabWriter"}
            Try
                DeleteSetting(app)
            Catch ex As ArgumentException
            End Try
        Next
    End Sub

    ''' <summary>Opens another FormMain, as a new start of the program does.</summary>
    Public Function Open() As FormMain
        Dim f As New FormMain()
        f.Show()
        Pump()
        Check()
        Return f
    End Function

    ''' <summary>Queues the answer to the next modal window, which must be a T.</summary>
    Public Sub Expect(Of T As Form)(ByVal answer As Action(Of T))
        Answers.Enqueue(Sub(f) answer(DirectCast(f, T)))
    End Sub

    ''' <summary>Queues an OK for the next window, which must be a T.</summary>
    Public Sub Expect(Of T As Form)()
        Expect(Of T)(Sub(f) f.DialogResult = DialogResult.OK)
    End Sub

    ''' <summary>Queues a press of the button with this text in the next window, whatever it is.</summary>
    Public Sub Press(ByVal button As String, Optional ByVal fill As Action(Of Form) = Nothing)
        Answers.Enqueue(
            Sub(f)
                If fill IsNot Nothing Then fill(f)
                Dim b As Button = Find(Of Button)(f, Function(x) x.Text = button)
                If b Is Nothing Then Throw New Exception("no button " & button & " in " & String.Join("|", All(f)))
                b.PerformClick()
            End Sub)
    End Sub

    ''' <summary>Queues Dialog1's answer: this width, then OK.</summary>
    Public Sub AnswerWidth(ByVal width As String)
        Expect(Of Dialog1)(
            Sub(d)
                d.Dialog1TextBox.Text = width
                d.Dialog1ButtonOk.PerformClick()
            End Sub)
    End Sub

    ''' <summary>Starts a blank tab of this width with Set Width.</summary>
    Public Sub SetWidth(ByVal width As Integer)
        AnswerWidth(CStr(width))
        Click(Menu("Set Width"))
    End Sub

    ''' <summary>Starts a tab of width 80 for the instrument at this path of the Strings menu, with one staff.</summary>
    Public Sub StartStaff(ByVal ParamArray instrument As String())
        SetWidth(80)
        Click(Menu({"Strings"}.Concat(instrument).ToArray()))
        Click(Menu("Edit", "Add Staff"))
    End Sub

    ''' <summary>Queues the answer to Mono's open or save dialog: the path, then Open or Save.</summary>
    Public Sub ChooseFile(ByVal path As String, ByVal button As String)
        Press(button, Sub(f) Find(Of ComboBox)(f, Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path)
    End Sub

    ''' <summary>Clicks a menu item the user can reach, then waits for every queued answer.</summary>
    Public Sub Click(ByVal item As ToolStripItem)
        Dim owner As ToolStripItem = item
        While owner IsNot Nothing
            Assert.True(owner.Enabled, owner.Text & " is disabled")
            owner = owner.OwnerItem
        End While
        item.PerformClick()
        Pump()
        Check()
    End Sub

    ''' <summary>Menu item by its path of texts, such as "Edit", "Divider", "Add".</summary>
    Public Function Menu(ByVal ParamArray path As String()) As ToolStripMenuItem
        Dim items As ToolStripItemCollection = Main.MainMenuStrip.Items
        Dim item As ToolStripMenuItem = Nothing
        For Each text As String In path
            item = items.OfType(Of ToolStripMenuItem)().Single(Function(i) i.Text = text)
            items = item.DropDownItems
        Next
        Return item
    End Function

    ''' <summary>Presses keys in the tab at the caret, through the form's message loop.</summary>
    Public Sub Type(ByVal ParamArray keys As Keys())
        Type(Main.TabTextBox, keys)
        Check()
    End Sub

    ''' <summary>
    ''' Posts each key's key-down and key-up to the control, as the X server's key events arrive;
    ''' the message loop turns them into the typed characters.
    ''' </summary>
    Public Sub Type(ByVal target As Control, ByVal ParamArray keys As Keys())
        target.Focus()
        For Each key As Keys In keys
            Post(target, &H100, CInt(key), 1)
            Post(target, &H101, CInt(key), 1)
            Pump()
        Next
    End Sub

    ''' <summary>Puts a window message in the control's queue, where Mono's message loop takes it.</summary>
    Public Shared Sub Post(ByVal target As Control, ByVal message As Integer, ByVal wParam As Integer, ByVal lParam As Integer)
        Dim xplat As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI")
        Dim msg As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.Msg")
        Dim postMessage As MethodInfo = xplat.GetMethod("PostMessage", BindingFlags.Static Or BindingFlags.NonPublic, Nothing, {GetType(IntPtr), msg, GetType(IntPtr), GetType(IntPtr)}, Nothing)
        postMessage.Invoke(Nothing, {target.Handle, [Enum].ToObject(msg, message), New IntPtr(wParam), New IntPtr(lParam)})
    End Sub

    ''' <summary>Puts the caret at a line and column of the tab.</summary>
    Public Sub Caret(ByVal line As Integer, ByVal column As Integer)
        Main.TabTextBox.SelectionStart = line * (Main.TabWidth + 6) + column
        Main.TabTextBox.SelectionLength = 0
    End Sub

    ''' <summary>The lines of the tab, without their line breaks.</summary>
    Public Function Lines() As String()
        Return Main.TabTextBox.Text.Split({vbCrLf}, StringSplitOptions.None)
    End Function

    Public Sub Pump()
        For i As Integer = 1 To 5
            Application.DoEvents()
            Thread.Sleep(10)
        Next
    End Sub

    ''' <summary>Fails on a queued answer no window took, an unexpected window or an error box.</summary>
    Public Sub Check()
        Dim deadline As Date = Date.Now.AddSeconds(10)
        While Answers.Count > 0 AndAlso Date.Now < deadline
            Pump()
        End While
        Assert.True(Failures.Count = 0, String.Join("; ", Failures))
        Assert.True(Answers.Count = 0, Answers.Count & " expected window(s) did not open; seen: " & String.Join(", ", Seen))
    End Sub

    Private Sub Poll_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Poll.Tick
        Answered.RemoveAll(Function(f) Not f.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse Not f.Visible OrElse Answered.Contains(f) Then Continue For
            Answered.Add(f)
            Try
                If f.GetType().Name = "MessageBoxForm" Then
                    Dim text As String = CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f))
                    Seen.Add(text)
                    If text.StartsWith("error in", StringComparison.OrdinalIgnoreCase) Then Failures.Add(text)
                    f.DialogResult = DialogResult.OK
                ElseIf Answers.Count > 0 Then
                    Seen.Add(f.GetType().Name)
                    Dim answer As Action(Of Form) = Answers.Dequeue()
                    ' Answered after this tick returns, so the timer goes on ticking in any
                    ' window the answer opens.
                    f.BeginInvoke(New MethodInvoker(
                        Sub()
                            Try
                                answer(f)
                            Catch ex As Exception
                                Failures.Add(f.GetType().Name & ": " & ex.Message)
                                f.DialogResult = DialogResult.Cancel
                            End Try
                        End Sub))
                Else
                    Failures.Add("unexpected window " & f.GetType().Name)
                    f.DialogResult = DialogResult.Cancel
                End If
            Catch ex As Exception
                Failures.Add(f.GetType().Name & ": " & ex.Message)
                f.DialogResult = DialogResult.Cancel
            End Try
        Next
    End Sub

    Public Shared Function All(ByVal p As Control) As IEnumerable(Of String)
        Return p.Controls.Cast(Of Control)().SelectMany(Function(c) {c.GetType().Name & ":" & c.Text}.Concat(All(c)))
    End Function

    Public Shared Function Find(Of T As Control)(ByVal parent As Control, ByVal match As Func(Of T, Boolean)) As T
        For Each c As Control In parent.Controls
            Dim hit As T = TryCast(c, T)
            If hit IsNot Nothing AndAlso match(hit) Then Return hit
            hit = Find(c, match)
            If hit IsNot Nothing Then Return hit
        Next
        Return Nothing
    End Function

End Class
