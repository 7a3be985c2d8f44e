Imports SmartBoxcall.My
Imports Xunit

''' <summary>Help and F1 hand the manuals to the viewer: here a script on PATH named xdg-open.</summary>
Public Class HelpTests
    Inherits ScbTest

    ''' <summary>Does work from this directory with an xdg-open first on PATH that writes its argument to "viewed".</summary>
    Private Sub WithViewer(ByVal directory As String, ByVal work As Action)
        Dim viewer As String = IO.Path.Combine(folder, "xdg-open")
        IO.File.WriteAllText(viewer, "#!/bin/sh" & vbLf & "echo ""$1"" > """ & folder & "/viewed""" & vbLf)
        Process.Start("chmod", "+x """ & viewer & """").WaitForExit()
        Dim path As String = Environment.GetEnvironmentVariable("PATH")
        Dim current As String = Environment.CurrentDirectory
        Environment.SetEnvironmentVariable("PATH", folder & ":" & path)
        Environment.CurrentDirectory = directory
        Try
            Run(work)
        Finally
            Environment.CurrentDirectory = current
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
    End Sub

    ''' <summary>The program's folder, where the build puts the manuals.</summary>
    Private ReadOnly manuals As String = IO.Path.GetDirectoryName(GetType(Main).Assembly.Location)

    Private Function Viewed() As String
        Dim file As String = IO.Path.Combine(folder, "viewed")
        Return If(IO.File.Exists(file), IO.File.ReadAllText(file), "")
    End Function

    <Fact>
    Public Sub HelpHandsTheManualToTheViewerAndSaysWhenItIsMissing()
        ConnectAndCancel()
        WithViewer(manuals, Sub() MyProject.Forms.Main.B_help.PerformClick())
        Eventually(Function() Viewed() = "561144162.HAN (15-01-10).pdf" & vbLf)
        OnMessage("OK")
        WithViewer(folder, Sub() MyProject.Forms.Main.B_help.PerformClick())
        Assert.Equal({"Manual not found"}, Messages)
    End Sub

    <Fact>
    Public Sub F1HandsTheScbManualToTheViewerAndSaysWhenItIsMissing()
        ConnectAndCancel()
        WithViewer(manuals, Sub() Press(Windows.Forms.Keys.F1))
        Eventually(Function() Viewed() = "SCB manual.pdf" & vbLf)
        OnMessage("OK")
        WithViewer(folder, Sub() Press(Windows.Forms.Keys.F1))
        Assert.Equal({"Manual not found"}, Messages)
    End Sub
End Class
