Imports System.Windows.Forms
Imports SmartBoxcall.My
Imports Xunit

''' <summary>Calibration, save, report and exit, through the program's forms, against the SCB stand-in.</summary>
Public Class CalibrationTests
    Inherits ScbTest

    Private Sub Sensor(ByVal value As Integer)
        IO.File.WriteAllText(IO.Path.Combine(folder, "sensor"), value)
    End Sub

    ''' <summary>The report that Generate report writes in the test's folder, under this name or, with Nothing, the proposed one.</summary>
    Private Function Report(ByVal name As String) As String
        ' The save dialog is modal and opens inside the click below, so its answer must be queued
        ' first. The file-name box is found by its proposed text; Nothing leaves that name in
        ' place.
        OnDialog(Sub(dialog)
                     If name IsNot Nothing Then Descendants(dialog).OfType(Of ComboBox)().First(Function(box) box.Text.StartsWith("SCB report")).Text = name
                     Descendants(dialog).OfType(Of Button)().First(Function(button) button.Text.Replace("&", "") = "Save").PerformClick()
                 End Sub)
        Dim file As String = Nothing
        Run(Sub()
                ' Pointing the dialog at the test's folder makes a bare name such as "report.txt"
                ' land there, where Dispose deletes it.
                MyProject.Forms.Main.SaveFileDialog1.InitialDirectory = folder
                MyProject.Forms.Main.B_saveReport.PerformClick()
                ' Read after the click, this holds the full path the dialog saved to.
                file = MyProject.Forms.Main.SaveFileDialog1.FileName
            End Sub)
        ' Carriage returns are dropped so the assertions can match lines on vbLf alone.
        Return IO.File.ReadAllText(file).Replace(vbCr, "")
    End Function

    <Fact>
    Public Sub CorrectSelectedPointTakesTheSensorValueAndWarnsBelowTheLeftNeighbour()
        ConnectAndCancel()
        Run(Sub()
                Dim main As Main = MyProject.Forms.Main
                Sensor(20000)
                main.B_input_correct.PerformClick()
                ' The correct button stores the sensor reading into the selected point, here point
                ' 1.
                Assert.Equal(20000, main.InCtar.Corar(1))
                Assert.Equal(1, main.InCtar.Callar(1))
                Assert.Empty(Messages)
                Press(Keys.Right)
                ' 15000 is below the 20000 now at point 1, so this correction sets off the
                ' warning.
                Sensor(15000)
                OnMessage("OK")
                main.B_input_correct.PerformClick()
                ' The point still takes the reading despite the warning.
                Assert.Equal(15000, main.InCtar.Corar(2))
                Assert.Equal({"Warning the curve can not be saved if any point is lower than the one left of it."}, Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub StepButtonsAndDragMoveAnOutputPointWithinItsNeighbours()
        ' Output 0 starts on the seven-point default of 4369, 13835, 23301 and so on up to 61166.
        ConnectAndCancel()
        Run(Sub()
                Dim main As Main = MyProject.Forms.Main
                main.TabContr.SelectedIndex = 1
                ' 0.05 degrees of the 30 degree scale: 47 counts.
                main.B_OUT_CCW_step.PerformClick()
                ' 4369 + 47 = 4416.
                Assert.Equal(4416, main.OutCtar(0).Corar(0))
                ' Point 1 goes down by 473 counts a click until the next click would pass point 0.
                Press(Keys.Right)
                ' After 19 clicks point 1 is 13835 - 8987 = 4848. A 20th would give 4375, below
                ' point 0's 4416, so the last six clicks change nothing.
                For click As Integer = 1 To 25
                    main.B_OUT_CW_tab.PerformClick()
                Next
                Assert.Equal(13835 - 19 * 473, main.OutCtar(0).Corar(1))
                ' Point 2 dragged to 40% of the graph's height (its 30-pixel margins aside), then
                ' left alone once the button is up.
                Dim graph As Control = main.Controls.Find("PGraph", True)(0)
                ' Point 2 of seven sits at 2/6 = 1/3 of the inner width. Sixty percent down is 40%
                ' up, and 40% of 65535 is 26214.
                Dim x As Integer = 30 + (graph.Width - 60) / 3, y As Integer = 30 + (graph.Height - 60) * 0.6
                ' The press starts 50 pixels below the target. The move after the release goes 50
                ' pixels above it and must not move the point.
                Mouse("Down", x, y + 50)
                Mouse("Move", x, y)
                Mouse("Up", x, y)
                Mouse("Move", x, y - 50)
                Assert.Equal(2, main.OutCtar(0).Tracker)
                ' The 300-count margin absorbs pixel rounding.
                Assert.InRange(main.OutCtar(0).Corar(2), 26214 - 300, 26214 + 300)
            End Sub)
        ' 23301 is point 2's default, so a change shows the program has sent the dragged value.
        Eventually(Function() box.Outputs(0)(2) <> 23301)
        ' OutCtar belongs to the window thread, so it is read inside Run.
        Run(Sub() Assert.Equal(MyProject.Forms.Main.OutCtar(0).Corar, box.Outputs(0)))
        Assert.Equal({4416, 13835 - 19 * 473}, box.Outputs(0).Take(2))
    End Sub

    <Fact>
    Public Sub FifteenPointCurveKeepsItsMidpoints()
        Connect(Sub(dialog)
                    ' Answering Yes to the scale change resets every output curve for the new
                    ' scale.
                    dialog.CB_indicatorScale.SelectedIndex = 1
                    OnMessage("Yes")
                    dialog.B_ok.PerformClick()
                End Sub)
        Run(Sub()
                Dim main As Main = MyProject.Forms.Main
                main.TabContr.SelectedIndex = 1
                Press(Keys.Right)
                Press(Keys.Right)
                ' Two Right presses bring the selection to point 3.
                Assert.Equal(3, main.OutCtar(0).Tracker)
                ' 0.5 degrees of the 35 degree scale: 406 counts, from 16540 between 8426 and 24654.
                main.B_OUT_CCW_tab.PerformClick()
                ' Point 3 goes to 16540 + 406 = 16946. Points 2 and 4 become the midpoints of
                ' their neighbours: (8426 + 16946) / 2 = 12686 and (16946 + 24654) / 2 = 20800.
                Assert.Equal({8426, 12686, 16946, 20800, 24654}, main.OutCtar(0).Corar.Skip(1).Take(5))
            End Sub)
        Eventually(Function() box.Outputs(0)(3) = 16946)
        Assert.Equal({8426, 12686, 16946, 20800, 24654}, box.Outputs(0).Skip(1).Take(5))
    End Sub

    <Fact>
    Public Sub SaveStoresTheStateThatComesBackAfterARestart()
        ConnectAndCancel()
        ' Queued before Run because the success box is modal and opens inside the Save click.
        OnMessage("OK")
        Run(Sub()
                MyProject.Forms.Main.TabContr.SelectedIndex = 1
                MyProject.Forms.Main.B_OUT_CCW_step.PerformClick()
                MyProject.Forms.Main.B_Save.PerformClick()
            End Sub)
        Assert.Equal({"Save successful"}, Messages)
        Assert.Equal(4416, New ScbStandIn.Scb(folder).Outputs(0)(0))
    End Sub

    <Fact>
    Public Sub SaveRefusesAFallingInputCurve()
        ConnectAndCancel()
        ' One OK answers the input-curve error and the other answers the success message.
        OnMessage("OK")
        OnMessage("OK")
        Run(Sub()
                ' 1 is below point 2's 15556, so the input curve falls.
                MyProject.Forms.Main.InCtar.Corar(3) = 1
                MyProject.Forms.Main.B_Save.PerformClick()
            End Sub)
        Assert.Equal({"There is a error in the input curve, this curve will not be saved", "Save successful"}, Messages)
        ' 24162 is the stored default, 32767.5 - 28398.5 / 33 * 10 rounded, so the refused input
        ' curve was not written while the rest was saved.
        Assert.Equal(24162, New ScbStandIn.Scb(folder).Input(12))
    End Sub

    <Fact>
    Public Sub ReportHoldsTheProjectDataAndEveryOutputsState()
        Connect(Sub(dialog)
                    dialog.TBtechnician.Text = "Jan"
                    dialog.CBout3.Checked = False
                    dialog.B_ok.PerformClick()
                End Sub)
        Dim text As String = Report("report.txt")
        Assert.Contains("Technician         :   Jan" & vbLf, text)
        Assert.Contains("Rudder system type :   30 / 0 / 30 Degrees" & vbLf, text)
        Assert.Contains("Indicator 1 (Output 1)" & vbLf & "- Enabled" & vbLf, text)
        ' Only output 3 was unticked, so its neighbours and the last output stay enabled.
        Assert.Contains("Indicator 3 (Output 3)" & vbLf & "- Disabled" & vbLf, text)
        Assert.Contains("Indicator 10 (Output 10)" & vbLf & "- Enabled" & vbLf, text)
    End Sub

    <Fact>
    Public Sub ReportUnderTheProposedNameIsWritten()
        ConnectAndCancel()
        ' With Nothing the proposed name, which starts "SCB report", is kept.
        Assert.StartsWith("SCB calibration report", Report(Nothing))
    End Sub

    <Fact>
    Public Sub CloseAnsweredCancelStaysAndExitAnsweredNoSendsTheDisconnectAndDisposesMain()
        ConnectAndCancel()
        Dim main As Main = Nothing
        Run(Sub() main = MyProject.Forms.Main)
        ' Cancel on the save question aborts the close, so Main stays undisposed.
        OnMessage("Cancel")
        Run(Sub() main.Close())
        Assert.False(main.IsDisposed)
        Dim printed As New IO.StringWriter()
        Dim console As IO.TextWriter = System.Console.Out
        System.Console.SetOut(IO.TextWriter.Synchronized(printed))
        Try
            OnMessage("No")
            OnMessage("OK")
            Run(Sub() main.B_exit.PerformClick())
            Eventually(Function() printed.ToString().Contains("disconnect"))
        Finally
            ' Restored even on failure, so later tests print to the real console.
            System.Console.SetOut(console)
        End Try
        ' The save question is asked twice: once by the cancelled close and once by exit.
        Assert.Equal({"Do you want to save the settings?", "Do you want to save the settings?", "You can now safely disconnect the SCB"}, Messages)
        Assert.True(main.IsDisposed)
    End Sub
End Class
