<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StartUp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StartUp))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.B_exit = New System.Windows.Forms.Button()
        Me.B_connect = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.L_Version = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(233, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Connect the SCB and click connect to continue"
        '
        'B_exit
        '
        Me.B_exit.Location = New System.Drawing.Point(385, 96)
        Me.B_exit.Name = "B_exit"
        Me.B_exit.Size = New System.Drawing.Size(81, 36)
        Me.B_exit.TabIndex = 2
        Me.B_exit.Text = "Exit"
        Me.B_exit.UseVisualStyleBackColor = True
        '
        'B_connect
        '
        Me.B_connect.Location = New System.Drawing.Point(298, 96)
        Me.B_connect.Name = "B_connect"
        Me.B_connect.Size = New System.Drawing.Size(81, 36)
        Me.B_connect.TabIndex = 1
        Me.B_connect.Text = "Connect"
        Me.B_connect.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(446, 31)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Welcome to the SCB calibration tool"
        '
        'L_Version
        '
        Me.L_Version.AutoSize = True
        Me.L_Version.Location = New System.Drawing.Point(15, 122)
        Me.L_Version.Name = "L_Version"
        Me.L_Version.Size = New System.Drawing.Size(66, 13)
        Me.L_Version.TabIndex = 29
        Me.L_Version.Text = "Version 1.10"
        '
        'StartUp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(478, 144)
        Me.Controls.Add(Me.L_Version)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.B_connect)
        Me.Controls.Add(Me.B_exit)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "StartUp"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SCB calibration tool"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents B_exit As System.Windows.Forms.Button
    Friend WithEvents B_connect As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents L_Version As System.Windows.Forms.Label
End Class
