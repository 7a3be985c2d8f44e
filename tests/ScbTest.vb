Imports SmartBoxcall.My

''' <summary>A test of the program against the SCB stand-in, on a state folder of its own.</summary>
Public MustInherit Class ScbTest
    Implements IDisposable

    Protected ReadOnly folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
    Protected box As ScbStandIn.Scb

    Public Sub Dispose() Implements IDisposable.Dispose
        Finish()
        Unplug(box)
        IO.Directory.Delete(folder, True)
    End Sub

    ''' <summary>Plugs the stand-in in, starts the program and connects; settings answers the Settings dialog.</summary>
    Protected Sub Connect(ByVal settings As Action(Of Settings))
        If box Is Nothing Then box = Plug(folder)
        Start()
        OnDialog(Sub(dialog) settings(dialog))
        Run(Sub() MyProject.Forms.StartUp.B_connect.PerformClick())
    End Sub

    Protected Sub ConnectAndCancel()
        Connect(Sub(dialog) dialog.B_cancel.PerformClick())
    End Sub

    ''' <summary>A key as the main window takes it.</summary>
    Protected Shared Sub Press(ByVal key As Windows.Forms.Keys)
        GetType(Main).GetMethod("ProcessCmdKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(MyProject.Forms.Main, {New Windows.Forms.Message(), key})
    End Sub

    ''' <summary>A mouse event on the graph: "Down", "Move" or "Up", left button.</summary>
    Protected Shared Sub Mouse(ByVal what As String, ByVal x As Integer, ByVal y As Integer)
        GetType(Windows.Forms.Control).GetMethod("OnMouse" & what, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(MyProject.Forms.Main.Controls.Find("PGraph", True)(0), {New Windows.Forms.MouseEventArgs(Windows.Forms.MouseButtons.Left, 1, x, y, 0)})
    End Sub

    Protected Shared Function Descendants(ByVal parent As Windows.Forms.Control) As IEnumerable(Of Windows.Forms.Control)
        Return parent.Controls.Cast(Of Windows.Forms.Control)().SelectMany(Function(child) {child}.Concat(Descendants(child)))
    End Function
End Class
