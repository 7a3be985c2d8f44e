''' <summary>
''' Settings dialog that mirrors configuration held on the shared Main form: its Load handler copies
''' Main's system options, input deflection limits, report details and ten output channels into the
''' controls, and the OK handler validates them and copies them back. Before changing the indicator
''' scale or the deflection limits, OK asks the user to confirm, because both changes make Main
''' reset stored curves. After copying, OK has Main write its system info, input curve and output
''' curves. Output channel N in the controls always maps to Main.OutCtar(N-1). Cancel only hides the
''' form.
''' </summary>
Public Class Settings

    ''' <summary>
    ''' Order matters here. The scale prompt runs before the deflection prompt, and answering No to
    ''' either exits the whole handler, so none of the report, type or output fields below are
    ''' saved. For example, with Main.indicatorScale 0 and index 1 selected, answering No puts the
    ''' combo back to 0 and leaves Main untouched.
    ''' </summary>
    Private Sub B_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ok.Click
        'General settings
        If CB_indicatorScale.Text = String.Empty Or CB_OUT_type.Text = String.Empty Or CB_IN_type.Text = String.Empty Then
            MsgBox("Please fill in all the system configuation fields", MsgBoxStyle.Exclamation, "Warning")
        Else
            If Main.indicatorScale <> CB_indicatorScale.SelectedIndex Then
                If MsgBox("Changing the indicator scale range will reset all ocurrently stored output curves to default. Are you sure you want to continue?", MsgBoxStyle.YesNo, "Warning") = MsgBoxResult.No Then
                    ' Reverting the combo keeps the dialog matching Main, since these controls
                    ' keep their values the next time the form is shown.
                    CB_indicatorScale.SelectedIndex = Main.indicatorScale
                    Exit Sub
                Else
                    Main.InCtar.Calibrated = False
                End If
                ' The new index is stored before AdjustIndicatorScale runs, so that method works
                ' from the new scale.
                Main.indicatorScale = CB_indicatorScale.SelectedIndex
                Main.AdjustIndicatorScale()
            End If
            ' A change to either limit triggers the prompt. For example, MaxPort 35 with NUDmaxPT
            ' at 40 counts as a change even if the starboard value is unchanged.
            If Main.MaxPort <> NUDmaxPT.Value Or Main.MaxSTBD <> NUDmaxSTB.Value Then
                If MsgBox("Changing the input deflection will reset the currenly stored input curve to default. Are you sure you want to continue?", MsgBoxStyle.YesNo, "Warning") = MsgBoxResult.No Then
                    NUDmaxPT.Value = Main.MaxPort
                    NUDmaxSTB.Value = Main.MaxSTBD
                    Exit Sub
                Else
                    ' Both limits are stored before Bmax_update and InputReset are called, so
                    ' those methods see the new values.
                    Main.MaxPort = NUDmaxPT.Value
                    Main.MaxSTBD = NUDmaxSTB.Value
                    Main.Bmax_update()
                    Main.InputReset()
                End If
            End If
            ' This point is reached only when no confirmation was declined. From here on, every
            ' value is copied unconditionally.
            Main.ReportInfo.Technichian = TBtechnician.Text
            Main.ReportInfo.Company = TBcompany.Text
            Main.ReportInfo.ShipYard = TBshipyard.Text
            Main.ReportInfo.ConctructionNo = TBconstructionno.Text
            Main.ReportInfo.FilDate = TBdate.Text
            ' The report stores the display text of each choice, while InputType and OutputType
            ' below store the selected index.
            Main.ReportInfo.indicatorScale = CB_indicatorScale.SelectedItem.ToString
            Main.ReportInfo.InputType = CB_IN_type.SelectedItem.ToString
            Main.ReportInfo.OutputType = CB_OUT_type.SelectedItem.ToString
            Main.InputType = CB_IN_type.SelectedIndex
            Main.OutputType = CB_OUT_type.SelectedIndex

            'output 1
            Main.OutCtar(0).Enabled = CBout1.Checked
            ' Names of disabled channels have already been reset by the CheckedChanged handlers,
            ' so the default names are what gets copied here.
            Main.OutCtar(0).Name = TBout1.Text
            'output 2
            Main.OutCtar(1).Enabled = CBout2.Checked
            Main.OutCtar(1).Name = TBout2.Text
            'output 3
            Main.OutCtar(2).Enabled = CBout3.Checked
            Main.OutCtar(2).Name = TBout3.Text
            'output 4
            Main.OutCtar(3).Enabled = CBout4.Checked
            Main.OutCtar(3).Name = TBout4.Text
            'output 5
            Main.OutCtar(4).Enabled = CBout5.Checked
            Main.OutCtar(4).Name = TBout5.Text
            'output 6
            Main.OutCtar(5).Enabled = CBout6.Checked
            Main.OutCtar(5).Name = TBout6.Text
            'output 7
            Main.OutCtar(6).Enabled = CBout7.Checked
            Main.OutCtar(6).Name = TBout7.Text
            'output 8
            Main.OutCtar(7).Enabled = CBout8.Checked
            Main.OutCtar(7).Name = TBout8.Text
            'output 9
            Main.OutCtar(8).Enabled = CBout9.Checked
            Main.OutCtar(8).Name = TBout9.Text
            'output 10
            Main.OutCtar(9).Enabled = CBout10.Checked
            Main.OutCtar(9).Name = TBout10.Text

            'Writing to curve table
            Cursor = Cursors.WaitCursor
            ' These steps run under a wait cursor. Main is shown first, and the three write calls
            ' then run in this order, using the values copied above.
            Main.Show()
            Main.WriteSystemInfo()
            Main.WriteInputCurve()
            Main.WriteOutputCurves()
            Cursor = Cursors.Default
            ' Ends the dialog: the form is hidden, not closed. Its controls keep their current
            ' values, and the Load handler does not run again when it is shown later.
            DialogResult = DialogResult.OK
        End If
    End Sub

#Region "Output enablers"
    ''' <summary>
    ''' Each handler enables the name box only while its checkbox is ticked. Unticking a box resets
    ''' the name to "Indicator N" and clears OutCtar(N-1).Calibrated immediately, not when OK is
    ''' pressed, so Cancel does not restore that flag.
    ''' </summary>
    Private Sub CBout1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBout1.CheckedChanged
        TBout1.Enabled = CBout1.Checked
        If CBout1.Checked = False Then
            TBout1.Text = "Indicator 1"
            Main.OutCtar(0).Calibrated = False
        End If
    End Sub
    Private Sub CBout2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBout2.CheckedChanged
        TBout2.Enabled = CBout2.Checked
        If CBout2.Checked = False Then
            TBout2.Text = "Indicator 2"
            Main.OutCtar(1).Calibrated = False
        End If
    End Sub
    Private Sub CBout3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBout3.CheckedChanged
        TBout3.Enabled = CBout3.Checked
        If CBout3.Checked = False Then
            TBout3.Text = "Indicator 3"
            Main.OutCtar(2).Calibrated = False
        End If
    End Sub
    Private Sub CBout4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBout4.CheckedChanged
        TBout4.Enabled = CBout4.Checked
        If CBout4.Checked = False Then
            TBout4.Text = "Indicator 4"
            Main.OutCtar(3).Calibrated = False
        End If
    End Sub
    Private Sub CBout5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBout5.CheckedChanged
        TBout5.Enabled = CBout5.Checked
        If CBout5.Checked = False Then
            TBout5.Text = "Indicator 5"
            Main.OutCtar(4).Calibrated = False
        End If
    End Sub
    Private Sub CBout6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBout6.CheckedChanged
        TBout6.Enabled = CBout6.Checked
        If CBout6.Checked = False Then
            TBout6.Text = "Indicator 6"
            Main.OutCtar(5).Calibrated = False
        End If
    End Sub
    Private Sub CBout7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBout7.CheckedChanged
        TBout7.Enabled = CBout7.Checked
        If CBout7.Checked = False Then
            TBout7.Text = "Indicator 7"
            Main.OutCtar(6).Calibrated = False
        End If
    End Sub
    Private Sub CBout8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBout8.CheckedChanged
        TBout8.Enabled = CBout8.Checked
        If CBout8.Checked = False Then
            TBout8.Text = "Indicator 8"
            Main.OutCtar(7).Calibrated = False
        End If
    End Sub
    Private Sub CBout9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBout9.CheckedChanged
        TBout9.Enabled = CBout9.Checked
        If CBout9.Checked = False Then
            TBout9.Text = "Indicator 9"
            Main.OutCtar(8).Calibrated = False
        End If
    End Sub
    ''' <summary>
    ''' The tenth channel maps to OutCtar(9), the last index used anywhere in this form.
    ''' </summary>
    Private Sub CBout10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBout10.CheckedChanged
        TBout10.Enabled = CBout10.Checked
        If CBout10.Checked = False Then
            TBout10.Text = "Indicator 10"
            Main.OutCtar(9).Calibrated = False
        End If
    End Sub
#End Region

    Private Sub CB_indicatorScale_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_indicatorScale.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' Runs when the form first loads and fills every control from Main.
    ''' </summary>
    Private Sub Settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.CB_indicatorScale.SelectedIndex = Main.indicatorScale
        Me.CB_IN_type.SelectedIndex = Main.InputType
        Me.CB_OUT_type.SelectedIndex = Main.OutputType

        ' Assigning Checked raises CheckedChanged if the value changes, which can write a default
        ' name into the box. The stored name is assigned on the next line, so it replaces that
        ' default.
        Me.CBout1.Checked = Main.OutCtar(0).Enabled
        Me.TBout1.Text = Main.OutCtar(0).Name
        ' The calibration label is visible only while that output's Calibrated flag is True. The
        ' same pattern applies to each channel and, at LcallI, to the input.
        Me.LcallO1.Visible = Main.OutCtar(0).Calibrated

        Me.CBout2.Checked = Main.OutCtar(1).Enabled
        Me.TBout2.Text = Main.OutCtar(1).Name
        Me.LcallO2.Visible = Main.OutCtar(1).Calibrated

        Me.CBout3.Checked = Main.OutCtar(2).Enabled
        Me.TBout3.Text = Main.OutCtar(2).Name
        Me.LcallO3.Visible = Main.OutCtar(2).Calibrated

        Me.CBout4.Checked = Main.OutCtar(3).Enabled
        Me.TBout4.Text = Main.OutCtar(3).Name
        Me.LcallO4.Visible = Main.OutCtar(3).Calibrated

        Me.CBout5.Checked = Main.OutCtar(4).Enabled
        Me.TBout5.Text = Main.OutCtar(4).Name
        Me.LcallO5.Visible = Main.OutCtar(4).Calibrated

        Me.CBout6.Checked = Main.OutCtar(5).Enabled
        Me.TBout6.Text = Main.OutCtar(5).Name
        Me.LcallO6.Visible = Main.OutCtar(5).Calibrated

        Me.CBout7.Checked = Main.OutCtar(6).Enabled
        Me.TBout7.Text = Main.OutCtar(6).Name
        Me.LcallO7.Visible = Main.OutCtar(6).Calibrated

        Me.CBout8.Checked = Main.OutCtar(7).Enabled
        Me.TBout8.Text = Main.OutCtar(7).Name
        Me.LcallO8.Visible = Main.OutCtar(7).Calibrated

        Me.CBout9.Checked = Main.OutCtar(8).Enabled
        Me.TBout9.Text = Main.OutCtar(8).Name
        Me.LcallO9.Visible = Main.OutCtar(8).Calibrated

        Me.CBout10.Checked = Main.OutCtar(9).Enabled
        Me.TBout10.Text = Main.OutCtar(9).Name
        Me.LcallO10.Visible = Main.OutCtar(9).Calibrated

        Me.LcallI.Visible = Main.InCtar.Calibrated
        ' The spin boxes take MaxPort and MaxSTBD here. OK compares against these same Main values
        ' to decide whether to ask for confirmation.
        Me.NUDmaxPT.Value = Main.MaxPort
        Me.NUDmaxSTB.Value = Main.MaxSTBD

        Me.TBtechnician.Text = Main.ReportInfo.Technichian
        Me.TBcompany.Text = Main.ReportInfo.Company
        Me.TBshipyard.Text = Main.ReportInfo.ShipYard
        Me.TBconstructionno.Text = Main.ReportInfo.ConctructionNo
        Me.TBdate.Text = Main.ReportInfo.FilDate
        Me.CB_indicatorScale.SelectedText = Main.ReportInfo.indicatorScale
        Me.CB_IN_type.SelectedText = Main.ReportInfo.InputType
        Me.CB_OUT_type.SelectedText = Main.ReportInfo.OutputType
    End Sub
    ''' <summary>
    ''' Hiding writes nothing to Main. Any edits stay in the controls and appear again the next time
    ''' the form is shown.
    ''' </summary>
    Private Sub B_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_cancel.Click
        Me.Hide()
    End Sub
    Private Sub B_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_help.Click
        ' Show opens the Manual form modelessly, so the settings dialog stays open alongside it.
        Manual.Show()
    End Sub
End Class
