Imports SmartBoxcall.My
Imports Xunit

Public Class StartTests
    Implements IDisposable

    Public Sub New()
        ' Each test gets a freshly started program, and Dispose clears its forms for the next one.
        Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Finish()
    End Sub

    <Fact>
    Public Sub StartShowsTheWelcomeWindowAndHidesMain()
        Run(Sub()
                Assert.True(MyProject.Forms.StartUp.Visible)
                Assert.Equal("Welcome to the SCB calibration tool", MyProject.Forms.StartUp.Label2.Text)
                Assert.False(MyProject.Forms.Main.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub ConnectWithNoScbFailsAndKeepsTheWelcomeWindow()
        Run(Sub()
                ' Queued inside the same Run as the click, because the failure box is modal and
                ' opens during it.
                OnMessage("OK")
                MyProject.Forms.StartUp.B_connect.PerformClick()
                Assert.Equal({"Failed to connect"}, Messages)
                Assert.True(MyProject.Forms.StartUp.Visible)
                Assert.False(MyProject.Forms.Main.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub ExitFromTheWelcomeWindowDisposesMain()
        Run(Sub()
                Dim main As Main = MyProject.Forms.Main
                MyProject.Forms.StartUp.B_exit.PerformClick()
                ' Main is captured before the click because after disposal the default instance
                ' would hand back a new one.
                Assert.True(main.IsDisposed)
            End Sub)
    End Sub
End Class
