Partial Class Main
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents B_exit As System.Windows.Forms.Button
    Private WithEvents PGraph As System.Windows.Forms.Panel
    Private WithEvents GB_Config As System.Windows.Forms.GroupBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.GB_Config = New System.Windows.Forms.GroupBox
        Me.PGraph = New System.Windows.Forms.Panel
        Me.TabContr = New System.Windows.Forms.TabControl
        Me.TabI = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.CBInCall = New System.Windows.Forms.CheckBox
        Me.L_InInfo = New System.Windows.Forms.Label
        Me.GB_inputControle = New System.Windows.Forms.GroupBox
        Me.B_IN_reset = New System.Windows.Forms.Button
        Me.B_IN_resetPoint = New System.Windows.Forms.Button
        Me.B_input_correct = New System.Windows.Forms.Button
        Me.TabO1 = New System.Windows.Forms.TabPage
        Me.GB_Out_info = New System.Windows.Forms.GroupBox
        Me.CBOutCall = New System.Windows.Forms.CheckBox
        Me.L_OutInfo = New System.Windows.Forms.Label
        Me.GB_outputControle = New System.Windows.Forms.GroupBox
        Me.B_OUT_resetPoint = New System.Windows.Forms.Button
        Me.B_OUT_CCW_step = New System.Windows.Forms.Button
        Me.B_OUT_reset = New System.Windows.Forms.Button
        Me.B_OUT_CW_step = New System.Windows.Forms.Button
        Me.B_OUT_CW_tab = New System.Windows.Forms.Button
        Me.B_OUT_CCW_tab = New System.Windows.Forms.Button
        Me.TabO2 = New System.Windows.Forms.TabPage
        Me.TabO3 = New System.Windows.Forms.TabPage
        Me.TabO4 = New System.Windows.Forms.TabPage
        Me.TabO5 = New System.Windows.Forms.TabPage
        Me.TabO6 = New System.Windows.Forms.TabPage
        Me.TabO7 = New System.Windows.Forms.TabPage
        Me.TabO8 = New System.Windows.Forms.TabPage
        Me.TabO9 = New System.Windows.Forms.TabPage
        Me.TabO10 = New System.Windows.Forms.TabPage
        Me.B_exit = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.B_settings = New System.Windows.Forms.Button
        Me.B_saveReport = New System.Windows.Forms.Button
        Me.B_Save = New System.Windows.Forms.Button
        Me.B_help = New System.Windows.Forms.Button
        Me.GB_General = New System.Windows.Forms.GroupBox
        Me.GB_Help = New System.Windows.Forms.GroupBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.L_Version = New System.Windows.Forms.Label
        Me.GB_Config.SuspendLayout()
        Me.TabContr.SuspendLayout()
        Me.TabI.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GB_inputControle.SuspendLayout()
        Me.TabO1.SuspendLayout()
        Me.GB_Out_info.SuspendLayout()
        Me.GB_outputControle.SuspendLayout()
        Me.GB_General.SuspendLayout()
        Me.GB_Help.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GB_Config
        '
        Me.GB_Config.Controls.Add(Me.PGraph)
        Me.GB_Config.Controls.Add(Me.TabContr)
        Me.GB_Config.Location = New System.Drawing.Point(9, 12)
        Me.GB_Config.Name = "GB_Config"
        Me.GB_Config.Size = New System.Drawing.Size(615, 500)
        Me.GB_Config.TabIndex = 11
        Me.GB_Config.TabStop = False
        Me.GB_Config.Text = "Configuration"
        '
        'PGraph
        '
        Me.PGraph.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PGraph.Location = New System.Drawing.Point(16, 134)
        Me.PGraph.Name = "PGraph"
        Me.PGraph.Size = New System.Drawing.Size(584, 352)
        Me.PGraph.TabIndex = 9
        '
        'TabContr
        '
        Me.TabContr.Controls.Add(Me.TabI)
        Me.TabContr.Controls.Add(Me.TabO1)
        Me.TabContr.Controls.Add(Me.TabO2)
        Me.TabContr.Controls.Add(Me.TabO3)
        Me.TabContr.Controls.Add(Me.TabO4)
        Me.TabContr.Controls.Add(Me.TabO5)
        Me.TabContr.Controls.Add(Me.TabO6)
        Me.TabContr.Controls.Add(Me.TabO7)
        Me.TabContr.Controls.Add(Me.TabO8)
        Me.TabContr.Controls.Add(Me.TabO9)
        Me.TabContr.Controls.Add(Me.TabO10)
        Me.TabContr.HotTrack = True
        Me.TabContr.Location = New System.Drawing.Point(16, 16)
        Me.TabContr.Multiline = True
        Me.TabContr.Name = "TabContr"
        Me.TabContr.SelectedIndex = 0
        Me.TabContr.ShowToolTips = True
        Me.TabContr.Size = New System.Drawing.Size(584, 112)
        Me.TabContr.TabIndex = 0
        '
        'TabI
        '
        Me.TabI.BackColor = System.Drawing.Color.Transparent
        Me.TabI.Controls.Add(Me.GroupBox3)
        Me.TabI.Controls.Add(Me.GB_inputControle)
        Me.TabI.Location = New System.Drawing.Point(4, 22)
        Me.TabI.Name = "TabI"
        Me.TabI.Size = New System.Drawing.Size(576, 86)
        Me.TabI.TabIndex = 0
        Me.TabI.Text = "Input"
        Me.TabI.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CBInCall)
        Me.GroupBox3.Controls.Add(Me.L_InInfo)
        Me.GroupBox3.Location = New System.Drawing.Point(350, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(223, 80)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        '
        'CBInCall
        '
        Me.CBInCall.AutoSize = True
        Me.CBInCall.Location = New System.Drawing.Point(75, 57)
        Me.CBInCall.Name = "CBInCall"
        Me.CBInCall.Size = New System.Drawing.Size(73, 17)
        Me.CBInCall.TabIndex = 2
        Me.CBInCall.Text = "Calibrated"
        Me.CBInCall.UseVisualStyleBackColor = True
        '
        'L_InInfo
        '
        Me.L_InInfo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.L_InInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_InInfo.Location = New System.Drawing.Point(6, 21)
        Me.L_InInfo.Name = "L_InInfo"
        Me.L_InInfo.Size = New System.Drawing.Size(211, 20)
        Me.L_InInfo.TabIndex = 1
        Me.L_InInfo.Text = "Rudder sensor"
        Me.L_InInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GB_inputControle
        '
        Me.GB_inputControle.Controls.Add(Me.B_IN_reset)
        Me.GB_inputControle.Controls.Add(Me.B_IN_resetPoint)
        Me.GB_inputControle.Controls.Add(Me.B_input_correct)
        Me.GB_inputControle.Location = New System.Drawing.Point(8, 0)
        Me.GB_inputControle.Name = "GB_inputControle"
        Me.GB_inputControle.Size = New System.Drawing.Size(335, 80)
        Me.GB_inputControle.TabIndex = 13
        Me.GB_inputControle.TabStop = False
        '
        'B_IN_reset
        '
        Me.B_IN_reset.Location = New System.Drawing.Point(239, 48)
        Me.B_IN_reset.Name = "B_IN_reset"
        Me.B_IN_reset.Size = New System.Drawing.Size(90, 26)
        Me.B_IN_reset.TabIndex = 8
        Me.B_IN_reset.Text = "Reset curve"
        '
        'B_IN_resetPoint
        '
        Me.B_IN_resetPoint.Location = New System.Drawing.Point(239, 19)
        Me.B_IN_resetPoint.Name = "B_IN_resetPoint"
        Me.B_IN_resetPoint.Size = New System.Drawing.Size(90, 26)
        Me.B_IN_resetPoint.TabIndex = 9
        Me.B_IN_resetPoint.Text = "Reset point"
        '
        'B_input_correct
        '
        Me.B_input_correct.Location = New System.Drawing.Point(6, 19)
        Me.B_input_correct.Name = "B_input_correct"
        Me.B_input_correct.Size = New System.Drawing.Size(102, 55)
        Me.B_input_correct.TabIndex = 2
        Me.B_input_correct.Text = "Correct selected point"
        '
        'TabO1
        '
        Me.TabO1.Controls.Add(Me.GB_Out_info)
        Me.TabO1.Controls.Add(Me.GB_outputControle)
        Me.TabO1.Location = New System.Drawing.Point(4, 22)
        Me.TabO1.Name = "TabO1"
        Me.TabO1.Size = New System.Drawing.Size(576, 86)
        Me.TabO1.TabIndex = 1
        Me.TabO1.Text = "Output 1"
        Me.TabO1.UseVisualStyleBackColor = True
        '
        'GB_Out_info
        '
        Me.GB_Out_info.Controls.Add(Me.CBOutCall)
        Me.GB_Out_info.Controls.Add(Me.L_OutInfo)
        Me.GB_Out_info.Location = New System.Drawing.Point(350, 0)
        Me.GB_Out_info.Name = "GB_Out_info"
        Me.GB_Out_info.Size = New System.Drawing.Size(223, 80)
        Me.GB_Out_info.TabIndex = 15
        Me.GB_Out_info.TabStop = False
        '
        'CBOutCall
        '
        Me.CBOutCall.AutoSize = True
        Me.CBOutCall.Location = New System.Drawing.Point(75, 57)
        Me.CBOutCall.Name = "CBOutCall"
        Me.CBOutCall.Size = New System.Drawing.Size(73, 17)
        Me.CBOutCall.TabIndex = 3
        Me.CBOutCall.Text = "Calibrated"
        Me.CBOutCall.UseVisualStyleBackColor = True
        '
        'L_OutInfo
        '
        Me.L_OutInfo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.L_OutInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_OutInfo.Location = New System.Drawing.Point(6, 21)
        Me.L_OutInfo.Name = "L_OutInfo"
        Me.L_OutInfo.Size = New System.Drawing.Size(211, 20)
        Me.L_OutInfo.TabIndex = 0
        Me.L_OutInfo.Text = "Output channel name"
        Me.L_OutInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GB_outputControle
        '
        Me.GB_outputControle.Controls.Add(Me.B_OUT_resetPoint)
        Me.GB_outputControle.Controls.Add(Me.B_OUT_CCW_step)
        Me.GB_outputControle.Controls.Add(Me.B_OUT_reset)
        Me.GB_outputControle.Controls.Add(Me.B_OUT_CW_step)
        Me.GB_outputControle.Controls.Add(Me.B_OUT_CW_tab)
        Me.GB_outputControle.Controls.Add(Me.B_OUT_CCW_tab)
        Me.GB_outputControle.Enabled = False
        Me.GB_outputControle.Location = New System.Drawing.Point(8, 0)
        Me.GB_outputControle.Name = "GB_outputControle"
        Me.GB_outputControle.Size = New System.Drawing.Size(335, 80)
        Me.GB_outputControle.TabIndex = 14
        Me.GB_outputControle.TabStop = False
        '
        'B_OUT_resetPoint
        '
        Me.B_OUT_resetPoint.Location = New System.Drawing.Point(239, 19)
        Me.B_OUT_resetPoint.Name = "B_OUT_resetPoint"
        Me.B_OUT_resetPoint.Size = New System.Drawing.Size(90, 26)
        Me.B_OUT_resetPoint.TabIndex = 29
        Me.B_OUT_resetPoint.Text = "Reset point"
        '
        'B_OUT_CCW_step
        '
        Me.B_OUT_CCW_step.Image = CType(resources.GetObject("B_OUT_CCW_step.Image"), System.Drawing.Image)
        Me.B_OUT_CCW_step.Location = New System.Drawing.Point(118, 19)
        Me.B_OUT_CCW_step.Name = "B_OUT_CCW_step"
        Me.B_OUT_CCW_step.Size = New System.Drawing.Size(56, 55)
        Me.B_OUT_CCW_step.TabIndex = 19
        '
        'B_OUT_reset
        '
        Me.B_OUT_reset.Location = New System.Drawing.Point(239, 48)
        Me.B_OUT_reset.Name = "B_OUT_reset"
        Me.B_OUT_reset.Size = New System.Drawing.Size(90, 26)
        Me.B_OUT_reset.TabIndex = 28
        Me.B_OUT_reset.Text = "Reset curve"
        '
        'B_OUT_CW_step
        '
        Me.B_OUT_CW_step.Image = CType(resources.GetObject("B_OUT_CW_step.Image"), System.Drawing.Image)
        Me.B_OUT_CW_step.Location = New System.Drawing.Point(62, 19)
        Me.B_OUT_CW_step.Name = "B_OUT_CW_step"
        Me.B_OUT_CW_step.Size = New System.Drawing.Size(56, 55)
        Me.B_OUT_CW_step.TabIndex = 20
        '
        'B_OUT_CW_tab
        '
        Me.B_OUT_CW_tab.Image = CType(resources.GetObject("B_OUT_CW_tab.Image"), System.Drawing.Image)
        Me.B_OUT_CW_tab.Location = New System.Drawing.Point(6, 19)
        Me.B_OUT_CW_tab.Name = "B_OUT_CW_tab"
        Me.B_OUT_CW_tab.Size = New System.Drawing.Size(56, 55)
        Me.B_OUT_CW_tab.TabIndex = 22
        '
        'B_OUT_CCW_tab
        '
        Me.B_OUT_CCW_tab.Image = CType(resources.GetObject("B_OUT_CCW_tab.Image"), System.Drawing.Image)
        Me.B_OUT_CCW_tab.Location = New System.Drawing.Point(174, 19)
        Me.B_OUT_CCW_tab.Name = "B_OUT_CCW_tab"
        Me.B_OUT_CCW_tab.Size = New System.Drawing.Size(56, 55)
        Me.B_OUT_CCW_tab.TabIndex = 21
        '
        'TabO2
        '
        Me.TabO2.Location = New System.Drawing.Point(4, 22)
        Me.TabO2.Name = "TabO2"
        Me.TabO2.Size = New System.Drawing.Size(576, 86)
        Me.TabO2.TabIndex = 2
        Me.TabO2.Text = "Output 2"
        Me.TabO2.UseVisualStyleBackColor = True
        '
        'TabO3
        '
        Me.TabO3.Location = New System.Drawing.Point(4, 22)
        Me.TabO3.Name = "TabO3"
        Me.TabO3.Size = New System.Drawing.Size(576, 86)
        Me.TabO3.TabIndex = 3
        Me.TabO3.Text = "Output 3"
        Me.TabO3.UseVisualStyleBackColor = True
        '
        'TabO4
        '
        Me.TabO4.Location = New System.Drawing.Point(4, 22)
        Me.TabO4.Name = "TabO4"
        Me.TabO4.Size = New System.Drawing.Size(576, 86)
        Me.TabO4.TabIndex = 4
        Me.TabO4.Text = "Output 4"
        Me.TabO4.UseVisualStyleBackColor = True
        '
        'TabO5
        '
        Me.TabO5.Location = New System.Drawing.Point(4, 22)
        Me.TabO5.Name = "TabO5"
        Me.TabO5.Size = New System.Drawing.Size(576, 86)
        Me.TabO5.TabIndex = 5
        Me.TabO5.Text = "Output 5"
        Me.TabO5.UseVisualStyleBackColor = True
        '
        'TabO6
        '
        Me.TabO6.Location = New System.Drawing.Point(4, 22)
        Me.TabO6.Name = "TabO6"
        Me.TabO6.Size = New System.Drawing.Size(576, 86)
        Me.TabO6.TabIndex = 6
        Me.TabO6.Text = "Output 6"
        Me.TabO6.UseVisualStyleBackColor = True
        '
        'TabO7
        '
        Me.TabO7.Location = New System.Drawing.Point(4, 22)
        Me.TabO7.Name = "TabO7"
        Me.TabO7.Size = New System.Drawing.Size(576, 86)
        Me.TabO7.TabIndex = 7
        Me.TabO7.Text = "Output 7"
        Me.TabO7.UseVisualStyleBackColor = True
        '
        'TabO8
        '
        Me.TabO8.Location = New System.Drawing.Point(4, 22)
        Me.TabO8.Name = "TabO8"
        Me.TabO8.Size = New System.Drawing.Size(576, 86)
        Me.TabO8.TabIndex = 8
        Me.TabO8.Text = "Output 8"
        Me.TabO8.UseVisualStyleBackColor = True
        '
        'TabO9
        '
        Me.TabO9.Location = New System.Drawing.Point(4, 22)
        Me.TabO9.Name = "TabO9"
        Me.TabO9.Size = New System.Drawing.Size(576, 86)
        Me.TabO9.TabIndex = 9
        Me.TabO9.Text = "Output 9"
        Me.TabO9.UseVisualStyleBackColor = True
        '
        'TabO10
        '
        Me.TabO10.Location = New System.Drawing.Point(4, 22)
        Me.TabO10.Name = "TabO10"
        Me.TabO10.Size = New System.Drawing.Size(576, 86)
        Me.TabO10.TabIndex = 10
        Me.TabO10.Text = "Output 10"
        Me.TabO10.UseVisualStyleBackColor = True
        '
        'B_exit
        '
        Me.B_exit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.B_exit.Location = New System.Drawing.Point(12, 181)
        Me.B_exit.Name = "B_exit"
        Me.B_exit.Size = New System.Drawing.Size(128, 40)
        Me.B_exit.TabIndex = 22
        Me.B_exit.TabStop = False
        Me.B_exit.Text = "Exit"
        Me.B_exit.UseVisualStyleBackColor = True
        '
        'B_settings
        '
        Me.B_settings.Location = New System.Drawing.Point(12, 127)
        Me.B_settings.Name = "B_settings"
        Me.B_settings.Size = New System.Drawing.Size(128, 40)
        Me.B_settings.TabIndex = 21
        Me.B_settings.Text = "Adjust settings"
        Me.B_settings.UseVisualStyleBackColor = True
        '
        'B_saveReport
        '
        Me.B_saveReport.Location = New System.Drawing.Point(12, 73)
        Me.B_saveReport.Name = "B_saveReport"
        Me.B_saveReport.Size = New System.Drawing.Size(128, 40)
        Me.B_saveReport.TabIndex = 22
        Me.B_saveReport.Text = "Generate report"
        Me.B_saveReport.UseVisualStyleBackColor = True
        '
        'B_Save
        '
        Me.B_Save.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.B_Save.Location = New System.Drawing.Point(12, 19)
        Me.B_Save.Name = "B_Save"
        Me.B_Save.Size = New System.Drawing.Size(128, 40)
        Me.B_Save.TabIndex = 23
        Me.B_Save.TabStop = False
        Me.B_Save.Text = "Save"
        Me.B_Save.UseVisualStyleBackColor = True
        '
        'B_help
        '
        Me.B_help.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.B_help.Location = New System.Drawing.Point(12, 28)
        Me.B_help.Name = "B_help"
        Me.B_help.Size = New System.Drawing.Size(128, 64)
        Me.B_help.TabIndex = 24
        Me.B_help.TabStop = False
        Me.B_help.Text = "Help"
        Me.B_help.UseVisualStyleBackColor = True
        '
        'GB_General
        '
        Me.GB_General.Controls.Add(Me.B_Save)
        Me.GB_General.Controls.Add(Me.B_settings)
        Me.GB_General.Controls.Add(Me.B_exit)
        Me.GB_General.Controls.Add(Me.B_saveReport)
        Me.GB_General.Location = New System.Drawing.Point(635, 146)
        Me.GB_General.Name = "GB_General"
        Me.GB_General.Size = New System.Drawing.Size(152, 232)
        Me.GB_General.TabIndex = 25
        Me.GB_General.TabStop = False
        Me.GB_General.Text = "General"
        '
        'GB_Help
        '
        Me.GB_Help.Controls.Add(Me.B_help)
        Me.GB_Help.Location = New System.Drawing.Point(635, 12)
        Me.GB_Help.Name = "GB_Help"
        Me.GB_Help.Size = New System.Drawing.Size(152, 112)
        Me.GB_Help.TabIndex = 26
        Me.GB_Help.TabStop = False
        Me.GB_Help.Text = "Help"
        '
        'PictureBox3
        '
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Image = My.Resources.Resources.ns
        Me.PictureBox3.InitialImage = CType(resources.GetObject("PictureBox3.InitialImage"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(630, 433)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(157, 79)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 20
        Me.PictureBox3.TabStop = False
        '
        'L_Version
        '
        Me.L_Version.AutoSize = True
        Me.L_Version.Location = New System.Drawing.Point(12, 515)
        Me.L_Version.Name = "L_Version"
        Me.L_Version.Size = New System.Drawing.Size(66, 13)
        Me.L_Version.TabIndex = 28
        Me.L_Version.Text = "Version 1.10"
        '
        'Main
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(794, 531)
        Me.Controls.Add(Me.L_Version)
        Me.Controls.Add(Me.GB_Help)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.GB_General)
        Me.Controls.Add(Me.GB_Config)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SCB calibration tool"
        Me.GB_Config.ResumeLayout(False)
        Me.TabContr.ResumeLayout(False)
        Me.TabI.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GB_inputControle.ResumeLayout(False)
        Me.TabO1.ResumeLayout(False)
        Me.GB_Out_info.ResumeLayout(False)
        Me.GB_Out_info.PerformLayout()
        Me.GB_outputControle.ResumeLayout(False)
        Me.GB_General.ResumeLayout(False)
        Me.GB_Help.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents B_settings As System.Windows.Forms.Button
    Friend WithEvents B_saveReport As System.Windows.Forms.Button
    Friend WithEvents B_Save As System.Windows.Forms.Button
    Friend WithEvents TabO10 As System.Windows.Forms.TabPage
    Friend WithEvents TabO9 As System.Windows.Forms.TabPage
    Friend WithEvents TabO8 As System.Windows.Forms.TabPage
    Friend WithEvents TabO7 As System.Windows.Forms.TabPage
    Friend WithEvents TabO6 As System.Windows.Forms.TabPage
    Friend WithEvents TabO5 As System.Windows.Forms.TabPage
    Friend WithEvents TabO4 As System.Windows.Forms.TabPage
    Friend WithEvents TabO3 As System.Windows.Forms.TabPage
    Friend WithEvents TabO2 As System.Windows.Forms.TabPage
    Friend WithEvents TabO1 As System.Windows.Forms.TabPage
    Friend WithEvents GB_outputControle As System.Windows.Forms.GroupBox
    Friend WithEvents B_OUT_CCW_step As System.Windows.Forms.Button
    Friend WithEvents B_OUT_CW_step As System.Windows.Forms.Button
    Friend WithEvents B_OUT_CW_tab As System.Windows.Forms.Button
    Friend WithEvents B_OUT_CCW_tab As System.Windows.Forms.Button
    Friend WithEvents B_OUT_reset As System.Windows.Forms.Button
    Friend WithEvents B_OUT_resetPoint As System.Windows.Forms.Button
    Friend WithEvents TabI As System.Windows.Forms.TabPage
    Friend WithEvents GB_inputControle As System.Windows.Forms.GroupBox
    Friend WithEvents B_IN_resetPoint As System.Windows.Forms.Button
    Friend WithEvents B_IN_reset As System.Windows.Forms.Button
    Friend WithEvents B_input_correct As System.Windows.Forms.Button
    Friend WithEvents TabContr As System.Windows.Forms.TabControl
    Friend WithEvents B_help As System.Windows.Forms.Button
    Friend WithEvents GB_General As System.Windows.Forms.GroupBox
    Friend WithEvents GB_Help As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GB_Out_info As System.Windows.Forms.GroupBox
    Friend WithEvents L_OutInfo As System.Windows.Forms.Label
    Friend WithEvents L_InInfo As System.Windows.Forms.Label
    Friend WithEvents CBInCall As System.Windows.Forms.CheckBox
    Friend WithEvents CBOutCall As System.Windows.Forms.CheckBox
    Friend WithEvents L_Version As System.Windows.Forms.Label

End Class
