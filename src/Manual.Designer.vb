<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Manual
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TBmanual = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'TBmanual
        '
        Me.TBmanual.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TBmanual.Multiline = True
        Me.TBmanual.Name = "TBmanual"
        Me.TBmanual.ReadOnly = True
        Me.TBmanual.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TBmanual.TabIndex = 0
        Me.TBmanual.Text = "Settings" & vbCrLf & vbCrLf & _
            "System configuration" & vbCrLf & _
            "- Indicator(s) scale range: the scale of the indicators. Changing the indicator scale range will reset all currently stored output curves to default." & vbCrLf & _
            "- Input type: the signal of the rudder sensor. Output type: the signal of the indicators." & vbCrLf & _
            "- Max PORT deflection and Max STBD deflection: the rudder's limits. Changing the input deflection will reset the currently stored input curve to default." & vbCrLf & vbCrLf & _
            "Input / Outputs configuration" & vbCrLf & _
            "- Input: the rudder sensor. Calibrated shows that its curve is calibrated." & vbCrLf & _
            "- Output 1 to Output 10: Enabled switches an indicator on, and its name is shown on its tab. Unchecking an output resets its name." & vbCrLf & vbCrLf & _
            "Project data" & vbCrLf & _
            "- Technician, Company, Ship Yard, Ship / Hull no. and Date are stored in the SCB and written in the report." & vbCrLf & vbCrLf & _
            "Ok writes the settings to the SCB. Cancel closes the window."
        '
        'Manual
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 300)
        Me.Controls.Add(Me.TBmanual)
        Me.Name = "Manual"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manual"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TBmanual As System.Windows.Forms.TextBox
End Class
