Public Class StartUp

    ''' <summary>Handles the closing of the startup form by the Exit button</summary>
    Private Sub B_exit_Click(sender As System.Object, e As System.EventArgs) Handles B_exit.Click
        Main.Dispose()
    End Sub

    ''' <summary>Handles the closing of the initial form by other means then the exit button</summary>
    Private Sub StartUp_Disposed(sender As System.Object, e As System.EventArgs) Handles MyBase.Disposed
        ' Closing this window by any means also disposes Main.
        Main.Dispose()
    End Sub

    ''' <summary>Handles the initial form activated (shown)</summary>
    Private Sub StartUp_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        BeginInvoke(New MethodInvoker(Sub() Main.Hide()))
        Refresh()
    End Sub

    ''' <summary>Handles the connection of the SCB</summary>
    Private Sub B_connect_Click(sender As System.Object, e As System.EventArgs) Handles B_connect.Click

        ' Any nonzero result keeps this window open for another try.
        If Main.connect() = 0 Then ' try connection
            Main.Show()
            Settings.ShowDialog(Main)
            ' Runs only once the modal settings dialog closes.
            Me.Hide()
        End If
    End Sub
End Class
