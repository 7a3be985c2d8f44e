Imports System.Threading
Imports System.Windows.Forms
Imports SmartBoxcall.My
Imports Xunit

''' <summary>
''' Runs the tests' window work on one thread, as the program's default form instances belong to
''' the thread that made them, and answers the modal dialogs that the program opens there.
''' </summary>
Public Module Ui
    Private pump As Control
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly answered As New HashSet(Of Form)
    ''' <summary>The text of every message box shown since the last Start.</summary>
    Public ReadOnly Messages As New List(Of String)

    Public Sub Run(ByVal work As Action)
        If pump Is Nothing Then
            ' /dev/ttyS0 is this machine's console: refuse to run outside run.sh's own mount namespace.
            If IO.File.ReadAllText("/proc/self/mountinfo").IndexOf(" /dev/ttyS0 ") < 0 Then Throw New InvalidOperationException("run the tests with run.sh")
            Dim ready As New ManualResetEvent(False)
            Dim thread As New Thread(Sub()
                                         pump = New Control()
                                         pump.CreateControl()
                                         Dim timer As New Windows.Forms.Timer With {.Interval = 50, .Enabled = True}
                                         AddHandler timer.Tick, AddressOf Answer
                                         ready.Set()
                                         Application.Run()
                                     End Sub)
            thread.SetApartmentState(ApartmentState.STA)
            thread.IsBackground = True
            thread.Start()
            ready.WaitOne()
        End If
        pump.Invoke(work)
    End Sub

    ''' <summary>Answers the next modal dialog that opens with this action.</summary>
    Public Sub OnDialog(ByVal action As Action(Of Form))
        Run(Sub() answers.Enqueue(action))
    End Sub

    ''' <summary>Answers the next message box by clicking the button with this text.</summary>
    Public Sub OnMessage(ByVal button As String)
        OnDialog(Sub(box) Reply(box, button))
    End Sub

    Private Sub Reply(ByVal box As Form, ByVal button As String)
        Messages.Add(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
        box.Controls.OfType(Of Button)().Last(Function(b) button Is Nothing OrElse b.Text.Replace("&", "") = button).PerformClick()
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        Dim dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Visible AndAlso f.Modal AndAlso Not answered.Contains(f))
        If dialog Is Nothing OrElse (answers.Count = 0 AndAlso dialog.GetType().Name <> "MessageBoxForm") Then Return
        answered.Add(dialog)
        AddHandler dialog.VisibleChanged, Sub() answered.Remove(dialog)
        ' A message box that no test expects gets its last button, so that the test fails on
        ' Messages instead of hanging. Either runs outside the tick: a timer does not tick again
        ' while its handler runs.
        Dim action As Action(Of Form) = If(answers.Count > 0, answers.Dequeue(), Sub(box) Reply(box, Nothing))
        pump.BeginInvoke(Sub() action(dialog))
    End Sub

    ''' <summary>Starts the program as its application framework does: Main made and shown.</summary>
    Public Sub Start()
        Run(Sub()
                Messages.Clear()
                answers.Clear()
                MyProject.Forms.Main.Show()
                Application.DoEvents()
            End Sub)
    End Sub

    ''' <summary>Starts an SCB stand-in on the state in this folder and plugs it in on /dev/ttyS0.</summary>
    Public Function Plug(ByVal folder As String) As ScbStandIn.Scb
        Dim box As New ScbStandIn.Scb(folder)
        Process.Start("mount", "--bind " & box.Start() & " /dev/ttyS0").WaitForExit()
        Return box
    End Function

    Public Sub Unplug(ByVal box As ScbStandIn.Scb)
        Process.Start("mount", "--bind /dev/null /dev/ttyS0").WaitForExit()
        box.Stop()
    End Sub

    ''' <summary>Waits for the stand-in to have handled what the program sent it.</summary>
    Public Sub Eventually(ByVal condition As Func(Of Boolean))
        Dim until As Date = Now.AddSeconds(3)
        While Not condition() AndAlso Now < until
            Threading.Thread.Sleep(20)
        End While
        Assert.True(condition())
    End Sub

    ''' <summary>Ends what a test left of the program, so that the next one starts anew.</summary>
    Public Sub Finish()
        Run(Sub()
                ' StartUp disposes Main as it goes: where the program already disposed Main, the default
                ' instance would make a new Main, and with it a StartUp that nothing disposes. A live Main
                ' made here takes the StartUp that is there.
                Dim live As Main = MyProject.Forms.Main
                MyProject.Forms.StartUp = Nothing
                MyProject.Forms.Settings = Nothing
                MyProject.Forms.Manual = Nothing
                MyProject.Forms.Main = Nothing
            End Sub)
    End Sub
End Module
