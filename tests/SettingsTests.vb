Imports SmartBoxcall.My
Imports Xunit

''' <summary>Connect and Settings, through the program's forms, against the SCB stand-in.</summary>
Public Class SettingsTests
    Inherits ScbTest

    <Fact>
    Public Sub ConnectReadsTheBox()
        Dim stored As New ScbStandIn.Scb(folder)
        ' Info 3 is the first of the ten indicator names, and Info 0 holds the output type index.
        stored.Info(3) = "Bow"
        stored.Info(0) = "1"
        stored.Outputs(2)(3) = 30000
        stored.Save()
        Dim name As String = Nothing, outputType As Integer
        Connect(Sub(dialog)
                    ' The fields are read before Cancel closes the dialog.
                    name = dialog.TBout1.Text
                    outputType = dialog.CB_OUT_type.SelectedIndex
                    dialog.B_cancel.PerformClick()
                End Sub)
        Assert.Equal("Bow", name)
        Assert.Equal(1, outputType)
        Run(Sub()
                Assert.True(MyProject.Forms.Main.Visible)
                Assert.True(MyProject.Forms.Main.Enabled)
                Assert.False(MyProject.Forms.StartUp.Visible)
                Assert.Equal("Bow", MyProject.Forms.Main.OutCtar(0).Name)
                Assert.Equal(30000, MyProject.Forms.Main.OutCtar(2).Corar(3))
            End Sub)
    End Sub

    <Fact>
    Public Sub SettingsOkWritesTheBoxAndLeavesMainAnswering()
        Connect(Sub(dialog)
                    box.Outputs(4)(2) = 1
                    box.Input(11) = 1
                    dialog.TBtechnician.Text = "Jan"
                    dialog.B_ok.PerformClick()
                End Sub)
        ' 61166 is the default last point, 56797 / 6 * 6 + 4369.
        Eventually(Function() box.Outputs(9)(6) = 61166)
        ' Field 23 comes after 3 leading fields, 10 names and 10 flags. It is padded with "ÿ" on
        ' the wire.
        Assert.Equal("Jan", box.Info(23).TrimEnd("ÿ"c))
        Run(Sub()
                Assert.Equal(MyProject.Forms.Main.OutCtar(4).Corar, box.Outputs(4))
                ' The input curve's values are Input 9 to 17, after the nine degree points.
                Assert.Equal(MyProject.Forms.Main.InCtar.Corar, box.Input.Skip(9))
                Assert.True(MyProject.Forms.Main.Enabled)
                Assert.False(MyProject.Forms.Settings.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub ScaleChangeAnsweredNoKeepsAllAndYesResetsTheOutputCurves()
        Dim keptScale As Integer, keptPoints As Integer
        Connect(Sub(dialog)
                    dialog.CB_indicatorScale.SelectedIndex = 4
                    OnMessage("No")
                    dialog.B_ok.PerformClick()
                    ' Answering No restores the previous scale and leaves the curves alone.
                    keptScale = dialog.CB_indicatorScale.SelectedIndex
                    keptPoints = MyProject.Forms.Main.OutCtar(0).Corar.Length
                    dialog.CB_indicatorScale.SelectedIndex = 4
                    OnMessage("Yes")
                    dialog.B_ok.PerformClick()
                End Sub)
        Assert.Equal(0, keptScale)
        Assert.Equal(7, keptPoints)
        ' Yes resets every curve to 15 points, so the last channel's length shows all were
        ' written.
        Eventually(Function() box.Outputs(9).Length = 15)
        Assert.Equal("4", box.Info(1))
        Run(Sub() Assert.Equal(MyProject.Forms.Main.OutCtar(0).Corar, box.Outputs(0)))
        Assert.Equal(4369, box.Outputs(0)(0))
        ' The middle point of 15 is 56797 / 14 * 7 + 4369 = 32767.5, which rounds to 32768.
        Assert.Equal(32768, box.Outputs(0)(7))
    End Sub

    <Fact>
    Public Sub DeflectionChangeRebuildsTheInputCurve()
        Connect(Sub(dialog)
                    dialog.NUDmaxPT.Value = 45
                    OnMessage("Yes")
                    dialog.B_ok.PerformClick()
                End Sub)
        ' Port points at 55, 45, 30 and 15 degrees: 30 degrees lands at 32767.5 - 28398.5 / 45 * 30.
        Eventually(Function() box.Input(1) = 45)
        Assert.Equal({55, 45, 30, 15, 0, 10, 20, 33, 45}, box.Input.Take(9))
        ' Port points 2 and 3 give 13835 and 23301, from 30 and 15 degrees on the 45-degree span.
        ' The starboard points keep their 33-degree values.
        Assert.Equal({0, 4369, 13835, 23301, 32768, 41373, 49979, 61166, 65535}, box.Input.Skip(9))
    End Sub
End Class
