Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' Application framework calls this at startup to choose the main form.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            ' The assigned form becomes the application's main window.
            Me.MainForm = Global.SmartBoxcall.Main
        End Sub
    End Class
End Namespace
