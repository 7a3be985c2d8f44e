<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings))
        Me.Label10 = New System.Windows.Forms.Label
        Me.CB_OUT_type = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.CB_IN_type = New System.Windows.Forms.ComboBox
        Me.CB_indicatorScale = New System.Windows.Forms.ComboBox
        Me.TBconstructionno = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TBout1 = New System.Windows.Forms.TextBox
        Me.B_ok = New System.Windows.Forms.Button
        Me.Lout10 = New System.Windows.Forms.Label
        Me.TBdate = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.CBout1 = New System.Windows.Forms.CheckBox
        Me.TBout4 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Lout7 = New System.Windows.Forms.Label
        Me.TBout10 = New System.Windows.Forms.TextBox
        Me.TBout7 = New System.Windows.Forms.TextBox
        Me.TBshipyard = New System.Windows.Forms.TextBox
        Me.CBout4 = New System.Windows.Forms.CheckBox
        Me.Lout1 = New System.Windows.Forms.Label
        Me.Lout4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.CBout8 = New System.Windows.Forms.CheckBox
        Me.CBout10 = New System.Windows.Forms.CheckBox
        Me.CBout7 = New System.Windows.Forms.CheckBox
        Me.TBcompany = New System.Windows.Forms.TextBox
        Me.Lout3 = New System.Windows.Forms.Label
        Me.CBout2 = New System.Windows.Forms.CheckBox
        Me.CBout5 = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TBout8 = New System.Windows.Forms.TextBox
        Me.Lout9 = New System.Windows.Forms.Label
        Me.Lout6 = New System.Windows.Forms.Label
        Me.TBtechnician = New System.Windows.Forms.TextBox
        Me.TBout3 = New System.Windows.Forms.TextBox
        Me.TBout2 = New System.Windows.Forms.TextBox
        Me.TBout5 = New System.Windows.Forms.TextBox
        Me.Lout8 = New System.Windows.Forms.Label
        Me.TBout9 = New System.Windows.Forms.TextBox
        Me.Lout5 = New System.Windows.Forms.Label
        Me.Lout2 = New System.Windows.Forms.Label
        Me.CBout3 = New System.Windows.Forms.CheckBox
        Me.TBout6 = New System.Windows.Forms.TextBox
        Me.CBout6 = New System.Windows.Forms.CheckBox
        Me.CBout9 = New System.Windows.Forms.CheckBox
        Me.GBinout = New System.Windows.Forms.GroupBox
        Me.LcallI = New System.Windows.Forms.Label
        Me.Lin = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.LcallO10 = New System.Windows.Forms.Label
        Me.LcallO9 = New System.Windows.Forms.Label
        Me.LcallO8 = New System.Windows.Forms.Label
        Me.LcallO7 = New System.Windows.Forms.Label
        Me.LcallO6 = New System.Windows.Forms.Label
        Me.LcallO5 = New System.Windows.Forms.Label
        Me.LcallO4 = New System.Windows.Forms.Label
        Me.LcallO3 = New System.Windows.Forms.Label
        Me.LcallO2 = New System.Windows.Forms.Label
        Me.LcallO1 = New System.Windows.Forms.Label
        Me.GBsystem = New System.Windows.Forms.GroupBox
        Me.LmaxSTBD = New System.Windows.Forms.Label
        Me.LmaxPort = New System.Windows.Forms.Label
        Me.NUDmaxPT = New System.Windows.Forms.NumericUpDown
        Me.NUDmaxSTB = New System.Windows.Forms.NumericUpDown
        Me.GBproject = New System.Windows.Forms.GroupBox
        Me.B_cancel = New System.Windows.Forms.Button
        Me.B_help = New System.Windows.Forms.Button
        Me.GBinout.SuspendLayout()
        Me.GBsystem.SuspendLayout()
        CType(Me.NUDmaxPT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDmaxSTB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBproject.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(15, 102)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 13)
        Me.Label10.TabIndex = 92
        Me.Label10.Text = "Output type"
        '
        'CB_OUT_type
        '
        Me.CB_OUT_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_OUT_type.Items.AddRange(New Object() {"-10 / 0 / +10 Volt", "-12 / 0 / +12 Volt"})
        Me.CB_OUT_type.Location = New System.Drawing.Point(174, 100)
        Me.CB_OUT_type.Name = "CB_OUT_type"
        Me.CB_OUT_type.Size = New System.Drawing.Size(123, 21)
        Me.CB_OUT_type.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(54, 13)
        Me.Label9.TabIndex = 91
        Me.Label9.Text = "Input type"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 129)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(117, 13)
        Me.Label8.TabIndex = 90
        Me.Label8.Text = "Indicator(s) scale range"
        '
        'CB_IN_type
        '
        Me.CB_IN_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_IN_type.Items.AddRange(New Object() {"Potentiometer", "-10 / 0 / +10 Volt", "-12 / 0 / +12 Volt", "0 / +5 / +10 Volt", "4 / 12 / 20 mA", "0 / 10 / 20 mA"})
        Me.CB_IN_type.Location = New System.Drawing.Point(174, 18)
        Me.CB_IN_type.Name = "CB_IN_type"
        Me.CB_IN_type.Size = New System.Drawing.Size(123, 21)
        Me.CB_IN_type.TabIndex = 7
        '
        'CB_indicatorScale
        '
        Me.CB_indicatorScale.DisplayMember = "1"
        Me.CB_indicatorScale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_indicatorScale.Items.AddRange(New Object() {"30 / 0 / 30 Degrees", "35 / 0 / 35 Degrees", "45 / 0 / 45 Degrees", "60 / 0 / 60 Degrees", "70 / 0 / 70 Degrees", "75 / 0 / 75 Degrees", "90 / 0 / 90 Degrees"})
        Me.CB_indicatorScale.Location = New System.Drawing.Point(174, 128)
        Me.CB_indicatorScale.Name = "CB_indicatorScale"
        Me.CB_indicatorScale.Size = New System.Drawing.Size(123, 21)
        Me.CB_indicatorScale.TabIndex = 6
        '
        'TBconstructionno
        '
        Me.TBconstructionno.Location = New System.Drawing.Point(133, 97)
        Me.TBconstructionno.Name = "TBconstructionno"
        Me.TBconstructionno.Size = New System.Drawing.Size(123, 20)
        Me.TBconstructionno.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 100)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 13)
        Me.Label7.TabIndex = 89
        Me.Label7.Text = "Ship / Hull no."
        '
        'TBout1
        '
        Me.TBout1.Location = New System.Drawing.Point(136, 47)
        Me.TBout1.MaxLength = 11
        Me.TBout1.Name = "TBout1"
        Me.TBout1.Size = New System.Drawing.Size(79, 20)
        Me.TBout1.TabIndex = 10
        Me.TBout1.Text = "Indicator 1"
        '
        'B_ok
        '
        Me.B_ok.Location = New System.Drawing.Point(414, 355)
        Me.B_ok.Name = "B_ok"
        Me.B_ok.Size = New System.Drawing.Size(101, 44)
        Me.B_ok.TabIndex = 67
        Me.B_ok.Text = "Ok"
        Me.B_ok.UseVisualStyleBackColor = True
        '
        'Lout10
        '
        Me.Lout10.AutoSize = True
        Me.Lout10.Location = New System.Drawing.Point(309, 154)
        Me.Lout10.Name = "Lout10"
        Me.Lout10.Size = New System.Drawing.Size(54, 13)
        Me.Lout10.TabIndex = 79
        Me.Lout10.Text = "Output 10"
        '
        'TBdate
        '
        Me.TBdate.Location = New System.Drawing.Point(133, 123)
        Me.TBdate.Name = "TBdate"
        Me.TBdate.Size = New System.Drawing.Size(123, 20)
        Me.TBdate.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 13)
        Me.Label6.TabIndex = 81
        Me.Label6.Text = "Technician"
        '
        'CBout1
        '
        Me.CBout1.AutoSize = True
        Me.CBout1.Checked = True
        Me.CBout1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBout1.Location = New System.Drawing.Point(65, 50)
        Me.CBout1.Name = "CBout1"
        Me.CBout1.Size = New System.Drawing.Size(65, 17)
        Me.CBout1.TabIndex = 9
        Me.CBout1.Text = "Enabled"
        Me.CBout1.UseVisualStyleBackColor = True
        '
        'TBout4
        '
        Me.TBout4.Location = New System.Drawing.Point(136, 125)
        Me.TBout4.MaxLength = 11
        Me.TBout4.Name = "TBout4"
        Me.TBout4.Size = New System.Drawing.Size(79, 20)
        Me.TBout4.TabIndex = 16
        Me.TBout4.Text = "Indicator 4"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        Me.Label4.TabIndex = 87
        Me.Label4.Text = "Date"
        '
        'Lout7
        '
        Me.Lout7.AutoSize = True
        Me.Lout7.Location = New System.Drawing.Point(309, 76)
        Me.Lout7.Name = "Lout7"
        Me.Lout7.Size = New System.Drawing.Size(48, 13)
        Me.Lout7.TabIndex = 69
        Me.Lout7.Text = "Output 7"
        '
        'TBout10
        '
        Me.TBout10.Location = New System.Drawing.Point(434, 151)
        Me.TBout10.MaxLength = 11
        Me.TBout10.Name = "TBout10"
        Me.TBout10.Size = New System.Drawing.Size(79, 20)
        Me.TBout10.TabIndex = 30
        Me.TBout10.Text = "Indicator 10"
        '
        'TBout7
        '
        Me.TBout7.Location = New System.Drawing.Point(434, 73)
        Me.TBout7.MaxLength = 11
        Me.TBout7.Name = "TBout7"
        Me.TBout7.Size = New System.Drawing.Size(79, 20)
        Me.TBout7.TabIndex = 22
        Me.TBout7.Text = "Indicator 7"
        '
        'TBshipyard
        '
        Me.TBshipyard.Location = New System.Drawing.Point(133, 71)
        Me.TBshipyard.Name = "TBshipyard"
        Me.TBshipyard.Size = New System.Drawing.Size(123, 20)
        Me.TBshipyard.TabIndex = 3
        '
        'CBout4
        '
        Me.CBout4.AutoSize = True
        Me.CBout4.Checked = True
        Me.CBout4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBout4.Location = New System.Drawing.Point(65, 128)
        Me.CBout4.Name = "CBout4"
        Me.CBout4.Size = New System.Drawing.Size(65, 17)
        Me.CBout4.TabIndex = 15
        Me.CBout4.Text = "Enabled"
        Me.CBout4.UseVisualStyleBackColor = True
        '
        'Lout1
        '
        Me.Lout1.AutoSize = True
        Me.Lout1.Location = New System.Drawing.Point(11, 54)
        Me.Lout1.Name = "Lout1"
        Me.Lout1.Size = New System.Drawing.Size(48, 13)
        Me.Lout1.TabIndex = 50
        Me.Lout1.Text = "Output 1"
        '
        'Lout4
        '
        Me.Lout4.AutoSize = True
        Me.Lout4.Location = New System.Drawing.Point(11, 128)
        Me.Lout4.Name = "Lout4"
        Me.Lout4.Size = New System.Drawing.Size(48, 13)
        Me.Lout4.TabIndex = 59
        Me.Lout4.Text = "Output 4"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "Ship Yard"
        '
        'CBout8
        '
        Me.CBout8.AutoSize = True
        Me.CBout8.Checked = True
        Me.CBout8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBout8.Location = New System.Drawing.Point(363, 102)
        Me.CBout8.Name = "CBout8"
        Me.CBout8.Size = New System.Drawing.Size(65, 17)
        Me.CBout8.TabIndex = 25
        Me.CBout8.Text = "Enabled"
        Me.CBout8.UseVisualStyleBackColor = True
        '
        'CBout10
        '
        Me.CBout10.AutoSize = True
        Me.CBout10.Checked = True
        Me.CBout10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBout10.Location = New System.Drawing.Point(363, 154)
        Me.CBout10.Name = "CBout10"
        Me.CBout10.Size = New System.Drawing.Size(65, 17)
        Me.CBout10.TabIndex = 29
        Me.CBout10.Text = "Enabled"
        Me.CBout10.UseVisualStyleBackColor = True
        '
        'CBout7
        '
        Me.CBout7.AutoSize = True
        Me.CBout7.Checked = True
        Me.CBout7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBout7.Location = New System.Drawing.Point(363, 76)
        Me.CBout7.Name = "CBout7"
        Me.CBout7.Size = New System.Drawing.Size(65, 17)
        Me.CBout7.TabIndex = 21
        Me.CBout7.Text = "Enabled"
        Me.CBout7.UseVisualStyleBackColor = True
        '
        'TBcompany
        '
        Me.TBcompany.Location = New System.Drawing.Point(133, 45)
        Me.TBcompany.Name = "TBcompany"
        Me.TBcompany.Size = New System.Drawing.Size(123, 20)
        Me.TBcompany.TabIndex = 2
        '
        'Lout3
        '
        Me.Lout3.AutoSize = True
        Me.Lout3.Location = New System.Drawing.Point(11, 102)
        Me.Lout3.Name = "Lout3"
        Me.Lout3.Size = New System.Drawing.Size(48, 13)
        Me.Lout3.TabIndex = 56
        Me.Lout3.Text = "Output 3"
        '
        'CBout2
        '
        Me.CBout2.AutoSize = True
        Me.CBout2.Checked = True
        Me.CBout2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBout2.Location = New System.Drawing.Point(65, 76)
        Me.CBout2.Name = "CBout2"
        Me.CBout2.Size = New System.Drawing.Size(65, 17)
        Me.CBout2.TabIndex = 11
        Me.CBout2.Text = "Enabled"
        Me.CBout2.UseVisualStyleBackColor = True
        '
        'CBout5
        '
        Me.CBout5.AutoSize = True
        Me.CBout5.Checked = True
        Me.CBout5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBout5.Location = New System.Drawing.Point(65, 154)
        Me.CBout5.Name = "CBout5"
        Me.CBout5.Size = New System.Drawing.Size(65, 17)
        Me.CBout5.TabIndex = 17
        Me.CBout5.Text = "Enabled"
        Me.CBout5.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 13)
        Me.Label5.TabIndex = 83
        Me.Label5.Text = "Company"
        '
        'TBout8
        '
        Me.TBout8.Location = New System.Drawing.Point(434, 99)
        Me.TBout8.MaxLength = 11
        Me.TBout8.Name = "TBout8"
        Me.TBout8.Size = New System.Drawing.Size(79, 20)
        Me.TBout8.TabIndex = 26
        Me.TBout8.Text = "Indicator 8"
        '
        'Lout9
        '
        Me.Lout9.AutoSize = True
        Me.Lout9.Location = New System.Drawing.Point(309, 128)
        Me.Lout9.Name = "Lout9"
        Me.Lout9.Size = New System.Drawing.Size(48, 13)
        Me.Lout9.TabIndex = 76
        Me.Lout9.Text = "Output 9"
        '
        'Lout6
        '
        Me.Lout6.AutoSize = True
        Me.Lout6.Location = New System.Drawing.Point(309, 50)
        Me.Lout6.Name = "Lout6"
        Me.Lout6.Size = New System.Drawing.Size(48, 13)
        Me.Lout6.TabIndex = 65
        Me.Lout6.Text = "Output 6"
        '
        'TBtechnician
        '
        Me.TBtechnician.Location = New System.Drawing.Point(133, 19)
        Me.TBtechnician.Name = "TBtechnician"
        Me.TBtechnician.Size = New System.Drawing.Size(123, 20)
        Me.TBtechnician.TabIndex = 1
        '
        'TBout3
        '
        Me.TBout3.Location = New System.Drawing.Point(136, 99)
        Me.TBout3.MaxLength = 11
        Me.TBout3.Name = "TBout3"
        Me.TBout3.Size = New System.Drawing.Size(79, 20)
        Me.TBout3.TabIndex = 14
        Me.TBout3.Text = "Indicator 3"
        '
        'TBout2
        '
        Me.TBout2.Location = New System.Drawing.Point(136, 73)
        Me.TBout2.MaxLength = 11
        Me.TBout2.Name = "TBout2"
        Me.TBout2.Size = New System.Drawing.Size(79, 20)
        Me.TBout2.TabIndex = 12
        Me.TBout2.Text = "Indicator 2"
        '
        'TBout5
        '
        Me.TBout5.Location = New System.Drawing.Point(136, 151)
        Me.TBout5.MaxLength = 11
        Me.TBout5.Name = "TBout5"
        Me.TBout5.Size = New System.Drawing.Size(79, 20)
        Me.TBout5.TabIndex = 18
        Me.TBout5.Text = "Indicator 5"
        '
        'Lout8
        '
        Me.Lout8.AutoSize = True
        Me.Lout8.Location = New System.Drawing.Point(309, 102)
        Me.Lout8.Name = "Lout8"
        Me.Lout8.Size = New System.Drawing.Size(48, 13)
        Me.Lout8.TabIndex = 73
        Me.Lout8.Text = "Output 8"
        '
        'TBout9
        '
        Me.TBout9.Location = New System.Drawing.Point(434, 125)
        Me.TBout9.MaxLength = 11
        Me.TBout9.Name = "TBout9"
        Me.TBout9.Size = New System.Drawing.Size(79, 20)
        Me.TBout9.TabIndex = 28
        Me.TBout9.Text = "Indicator 9"
        '
        'Lout5
        '
        Me.Lout5.AutoSize = True
        Me.Lout5.Location = New System.Drawing.Point(11, 154)
        Me.Lout5.Name = "Lout5"
        Me.Lout5.Size = New System.Drawing.Size(48, 13)
        Me.Lout5.TabIndex = 62
        Me.Lout5.Text = "Output 5"
        '
        'Lout2
        '
        Me.Lout2.AutoSize = True
        Me.Lout2.Location = New System.Drawing.Point(11, 76)
        Me.Lout2.Name = "Lout2"
        Me.Lout2.Size = New System.Drawing.Size(48, 13)
        Me.Lout2.TabIndex = 53
        Me.Lout2.Text = "Output 2"
        '
        'CBout3
        '
        Me.CBout3.AutoSize = True
        Me.CBout3.Checked = True
        Me.CBout3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBout3.Location = New System.Drawing.Point(65, 102)
        Me.CBout3.Name = "CBout3"
        Me.CBout3.Size = New System.Drawing.Size(65, 17)
        Me.CBout3.TabIndex = 13
        Me.CBout3.Text = "Enabled"
        Me.CBout3.UseVisualStyleBackColor = True
        '
        'TBout6
        '
        Me.TBout6.Location = New System.Drawing.Point(434, 47)
        Me.TBout6.MaxLength = 11
        Me.TBout6.Name = "TBout6"
        Me.TBout6.Size = New System.Drawing.Size(79, 20)
        Me.TBout6.TabIndex = 20
        Me.TBout6.Text = "Indicator 6"
        '
        'CBout6
        '
        Me.CBout6.AutoSize = True
        Me.CBout6.Checked = True
        Me.CBout6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBout6.Location = New System.Drawing.Point(363, 50)
        Me.CBout6.Name = "CBout6"
        Me.CBout6.Size = New System.Drawing.Size(65, 17)
        Me.CBout6.TabIndex = 19
        Me.CBout6.Text = "Enabled"
        Me.CBout6.UseVisualStyleBackColor = True
        '
        'CBout9
        '
        Me.CBout9.AutoSize = True
        Me.CBout9.Checked = True
        Me.CBout9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBout9.Location = New System.Drawing.Point(363, 128)
        Me.CBout9.Name = "CBout9"
        Me.CBout9.Size = New System.Drawing.Size(65, 17)
        Me.CBout9.TabIndex = 27
        Me.CBout9.Text = "Enabled"
        Me.CBout9.UseVisualStyleBackColor = True
        '
        'GBinout
        '
        Me.GBinout.Controls.Add(Me.LcallI)
        Me.GBinout.Controls.Add(Me.Lin)
        Me.GBinout.Controls.Add(Me.TextBox1)
        Me.GBinout.Controls.Add(Me.LcallO10)
        Me.GBinout.Controls.Add(Me.LcallO9)
        Me.GBinout.Controls.Add(Me.LcallO8)
        Me.GBinout.Controls.Add(Me.LcallO7)
        Me.GBinout.Controls.Add(Me.LcallO6)
        Me.GBinout.Controls.Add(Me.LcallO5)
        Me.GBinout.Controls.Add(Me.LcallO4)
        Me.GBinout.Controls.Add(Me.LcallO3)
        Me.GBinout.Controls.Add(Me.LcallO2)
        Me.GBinout.Controls.Add(Me.LcallO1)
        Me.GBinout.Controls.Add(Me.Lout1)
        Me.GBinout.Controls.Add(Me.CBout7)
        Me.GBinout.Controls.Add(Me.TBout10)
        Me.GBinout.Controls.Add(Me.CBout9)
        Me.GBinout.Controls.Add(Me.TBout7)
        Me.GBinout.Controls.Add(Me.Lout3)
        Me.GBinout.Controls.Add(Me.CBout6)
        Me.GBinout.Controls.Add(Me.CBout10)
        Me.GBinout.Controls.Add(Me.Lout7)
        Me.GBinout.Controls.Add(Me.TBout6)
        Me.GBinout.Controls.Add(Me.CBout8)
        Me.GBinout.Controls.Add(Me.CBout2)
        Me.GBinout.Controls.Add(Me.CBout3)
        Me.GBinout.Controls.Add(Me.CBout4)
        Me.GBinout.Controls.Add(Me.CBout5)
        Me.GBinout.Controls.Add(Me.Lout2)
        Me.GBinout.Controls.Add(Me.Lout4)
        Me.GBinout.Controls.Add(Me.TBout4)
        Me.GBinout.Controls.Add(Me.Lout5)
        Me.GBinout.Controls.Add(Me.TBout8)
        Me.GBinout.Controls.Add(Me.CBout1)
        Me.GBinout.Controls.Add(Me.TBout9)
        Me.GBinout.Controls.Add(Me.Lout9)
        Me.GBinout.Controls.Add(Me.Lout6)
        Me.GBinout.Controls.Add(Me.Lout8)
        Me.GBinout.Controls.Add(Me.TBout3)
        Me.GBinout.Controls.Add(Me.Lout10)
        Me.GBinout.Controls.Add(Me.TBout1)
        Me.GBinout.Controls.Add(Me.TBout2)
        Me.GBinout.Controls.Add(Me.TBout5)
        Me.GBinout.Location = New System.Drawing.Point(12, 163)
        Me.GBinout.Name = "GBinout"
        Me.GBinout.Size = New System.Drawing.Size(610, 186)
        Me.GBinout.TabIndex = 93
        Me.GBinout.TabStop = False
        Me.GBinout.Text = "Input / Outputs configuration"
        '
        'LcallI
        '
        Me.LcallI.AutoSize = True
        Me.LcallI.Location = New System.Drawing.Point(221, 24)
        Me.LcallI.Name = "LcallI"
        Me.LcallI.Size = New System.Drawing.Size(54, 13)
        Me.LcallI.TabIndex = 92
        Me.LcallI.Text = "Calibrated"
        Me.LcallI.Visible = False
        '
        'Lin
        '
        Me.Lin.AutoSize = True
        Me.Lin.Location = New System.Drawing.Point(11, 28)
        Me.Lin.Name = "Lin"
        Me.Lin.Size = New System.Drawing.Size(31, 13)
        Me.Lin.TabIndex = 91
        Me.Lin.Text = "Input"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(136, 21)
        Me.TextBox1.MaxLength = 11
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(79, 20)
        Me.TextBox1.TabIndex = 90
        Me.TextBox1.Text = "Rudder sensor"
        '
        'LcallO10
        '
        Me.LcallO10.AutoSize = True
        Me.LcallO10.Location = New System.Drawing.Point(519, 154)
        Me.LcallO10.Name = "LcallO10"
        Me.LcallO10.Size = New System.Drawing.Size(54, 13)
        Me.LcallO10.TabIndex = 89
        Me.LcallO10.Text = "Calibrated"
        Me.LcallO10.Visible = False
        '
        'LcallO9
        '
        Me.LcallO9.AutoSize = True
        Me.LcallO9.Location = New System.Drawing.Point(519, 128)
        Me.LcallO9.Name = "LcallO9"
        Me.LcallO9.Size = New System.Drawing.Size(54, 13)
        Me.LcallO9.TabIndex = 88
        Me.LcallO9.Text = "Calibrated"
        Me.LcallO9.Visible = False
        '
        'LcallO8
        '
        Me.LcallO8.AutoSize = True
        Me.LcallO8.Location = New System.Drawing.Point(519, 102)
        Me.LcallO8.Name = "LcallO8"
        Me.LcallO8.Size = New System.Drawing.Size(54, 13)
        Me.LcallO8.TabIndex = 87
        Me.LcallO8.Text = "Calibrated"
        Me.LcallO8.Visible = False
        '
        'LcallO7
        '
        Me.LcallO7.AutoSize = True
        Me.LcallO7.Location = New System.Drawing.Point(519, 76)
        Me.LcallO7.Name = "LcallO7"
        Me.LcallO7.Size = New System.Drawing.Size(54, 13)
        Me.LcallO7.TabIndex = 86
        Me.LcallO7.Text = "Calibrated"
        Me.LcallO7.Visible = False
        '
        'LcallO6
        '
        Me.LcallO6.AutoSize = True
        Me.LcallO6.Location = New System.Drawing.Point(519, 50)
        Me.LcallO6.Name = "LcallO6"
        Me.LcallO6.Size = New System.Drawing.Size(54, 13)
        Me.LcallO6.TabIndex = 85
        Me.LcallO6.Text = "Calibrated"
        Me.LcallO6.Visible = False
        '
        'LcallO5
        '
        Me.LcallO5.AutoSize = True
        Me.LcallO5.Location = New System.Drawing.Point(221, 154)
        Me.LcallO5.Name = "LcallO5"
        Me.LcallO5.Size = New System.Drawing.Size(54, 13)
        Me.LcallO5.TabIndex = 84
        Me.LcallO5.Text = "Calibrated"
        Me.LcallO5.Visible = False
        '
        'LcallO4
        '
        Me.LcallO4.AutoSize = True
        Me.LcallO4.Location = New System.Drawing.Point(221, 128)
        Me.LcallO4.Name = "LcallO4"
        Me.LcallO4.Size = New System.Drawing.Size(54, 13)
        Me.LcallO4.TabIndex = 83
        Me.LcallO4.Text = "Calibrated"
        Me.LcallO4.Visible = False
        '
        'LcallO3
        '
        Me.LcallO3.AutoSize = True
        Me.LcallO3.Location = New System.Drawing.Point(221, 102)
        Me.LcallO3.Name = "LcallO3"
        Me.LcallO3.Size = New System.Drawing.Size(54, 13)
        Me.LcallO3.TabIndex = 82
        Me.LcallO3.Text = "Calibrated"
        Me.LcallO3.Visible = False
        '
        'LcallO2
        '
        Me.LcallO2.AutoSize = True
        Me.LcallO2.Location = New System.Drawing.Point(221, 76)
        Me.LcallO2.Name = "LcallO2"
        Me.LcallO2.Size = New System.Drawing.Size(54, 13)
        Me.LcallO2.TabIndex = 81
        Me.LcallO2.Text = "Calibrated"
        Me.LcallO2.Visible = False
        '
        'LcallO1
        '
        Me.LcallO1.AutoSize = True
        Me.LcallO1.Location = New System.Drawing.Point(221, 50)
        Me.LcallO1.Name = "LcallO1"
        Me.LcallO1.Size = New System.Drawing.Size(54, 13)
        Me.LcallO1.TabIndex = 80
        Me.LcallO1.Text = "Calibrated"
        Me.LcallO1.Visible = False
        '
        'GBsystem
        '
        Me.GBsystem.Controls.Add(Me.Label8)
        Me.GBsystem.Controls.Add(Me.Label10)
        Me.GBsystem.Controls.Add(Me.LmaxSTBD)
        Me.GBsystem.Controls.Add(Me.CB_OUT_type)
        Me.GBsystem.Controls.Add(Me.LmaxPort)
        Me.GBsystem.Controls.Add(Me.CB_indicatorScale)
        Me.GBsystem.Controls.Add(Me.NUDmaxPT)
        Me.GBsystem.Controls.Add(Me.NUDmaxSTB)
        Me.GBsystem.Controls.Add(Me.CB_IN_type)
        Me.GBsystem.Controls.Add(Me.Label9)
        Me.GBsystem.Location = New System.Drawing.Point(306, 1)
        Me.GBsystem.Name = "GBsystem"
        Me.GBsystem.Size = New System.Drawing.Size(316, 156)
        Me.GBsystem.TabIndex = 94
        Me.GBsystem.TabStop = False
        Me.GBsystem.Text = "System configuration"
        '
        'LmaxSTBD
        '
        Me.LmaxSTBD.AutoSize = True
        Me.LmaxSTBD.Location = New System.Drawing.Point(15, 75)
        Me.LmaxSTBD.Name = "LmaxSTBD"
        Me.LmaxSTBD.Size = New System.Drawing.Size(108, 13)
        Me.LmaxSTBD.TabIndex = 96
        Me.LmaxSTBD.Text = "Max STDB deflection"
        '
        'LmaxPort
        '
        Me.LmaxPort.AutoSize = True
        Me.LmaxPort.Location = New System.Drawing.Point(15, 48)
        Me.LmaxPort.Name = "LmaxPort"
        Me.LmaxPort.Size = New System.Drawing.Size(109, 13)
        Me.LmaxPort.TabIndex = 95
        Me.LmaxPort.Text = "Max PORT deflection"
        '
        'NUDmaxPT
        '
        Me.NUDmaxPT.Location = New System.Drawing.Point(174, 46)
        Me.NUDmaxPT.Name = "NUDmaxPT"
        Me.NUDmaxPT.Size = New System.Drawing.Size(123, 20)
        Me.NUDmaxPT.TabIndex = 94
        '
        'NUDmaxSTB
        '
        Me.NUDmaxSTB.Location = New System.Drawing.Point(174, 73)
        Me.NUDmaxSTB.Name = "NUDmaxSTB"
        Me.NUDmaxSTB.Size = New System.Drawing.Size(123, 20)
        Me.NUDmaxSTB.TabIndex = 93
        '
        'GBproject
        '
        Me.GBproject.Controls.Add(Me.Label6)
        Me.GBproject.Controls.Add(Me.TBtechnician)
        Me.GBproject.Controls.Add(Me.Label5)
        Me.GBproject.Controls.Add(Me.TBconstructionno)
        Me.GBproject.Controls.Add(Me.TBcompany)
        Me.GBproject.Controls.Add(Me.Label7)
        Me.GBproject.Controls.Add(Me.Label2)
        Me.GBproject.Controls.Add(Me.TBshipyard)
        Me.GBproject.Controls.Add(Me.TBdate)
        Me.GBproject.Controls.Add(Me.Label4)
        Me.GBproject.Location = New System.Drawing.Point(12, 1)
        Me.GBproject.Name = "GBproject"
        Me.GBproject.Size = New System.Drawing.Size(288, 156)
        Me.GBproject.TabIndex = 95
        Me.GBproject.TabStop = False
        Me.GBproject.Text = "Project data"
        '
        'B_cancel
        '
        Me.B_cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B_cancel.Location = New System.Drawing.Point(521, 355)
        Me.B_cancel.Name = "B_cancel"
        Me.B_cancel.Size = New System.Drawing.Size(101, 44)
        Me.B_cancel.TabIndex = 96
        Me.B_cancel.Text = "Cancel"
        Me.B_cancel.UseVisualStyleBackColor = True
        '
        'B_help
        '
        Me.B_help.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.B_help.Location = New System.Drawing.Point(12, 355)
        Me.B_help.Name = "B_help"
        Me.B_help.Size = New System.Drawing.Size(101, 44)
        Me.B_help.TabIndex = 97
        Me.B_help.TabStop = False
        Me.B_help.Text = "Help"
        Me.B_help.UseVisualStyleBackColor = True
        '
        'Settings
        '
        Me.AcceptButton = Me.B_ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.B_cancel
        Me.ClientSize = New System.Drawing.Size(631, 408)
        Me.Controls.Add(Me.B_help)
        Me.Controls.Add(Me.B_cancel)
        Me.Controls.Add(Me.GBproject)
        Me.Controls.Add(Me.GBsystem)
        Me.Controls.Add(Me.GBinout)
        Me.Controls.Add(Me.B_ok)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Settings"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.GBinout.ResumeLayout(False)
        Me.GBinout.PerformLayout()
        Me.GBsystem.ResumeLayout(False)
        Me.GBsystem.PerformLayout()
        CType(Me.NUDmaxPT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDmaxSTB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBproject.ResumeLayout(False)
        Me.GBproject.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CB_OUT_type As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CB_IN_type As System.Windows.Forms.ComboBox
    Friend WithEvents CB_indicatorScale As System.Windows.Forms.ComboBox
    Friend WithEvents TBconstructionno As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TBout1 As System.Windows.Forms.TextBox
    Friend WithEvents B_ok As System.Windows.Forms.Button
    Friend WithEvents Lout10 As System.Windows.Forms.Label
    Friend WithEvents TBdate As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CBout1 As System.Windows.Forms.CheckBox
    Friend WithEvents TBout4 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Lout7 As System.Windows.Forms.Label
    Friend WithEvents TBout10 As System.Windows.Forms.TextBox
    Friend WithEvents TBout7 As System.Windows.Forms.TextBox
    Friend WithEvents TBshipyard As System.Windows.Forms.TextBox
    Friend WithEvents CBout4 As System.Windows.Forms.CheckBox
    Friend WithEvents Lout1 As System.Windows.Forms.Label
    Friend WithEvents Lout4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CBout8 As System.Windows.Forms.CheckBox
    Friend WithEvents CBout10 As System.Windows.Forms.CheckBox
    Friend WithEvents CBout7 As System.Windows.Forms.CheckBox
    Friend WithEvents TBcompany As System.Windows.Forms.TextBox
    Friend WithEvents Lout3 As System.Windows.Forms.Label
    Friend WithEvents CBout2 As System.Windows.Forms.CheckBox
    Friend WithEvents CBout5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TBout8 As System.Windows.Forms.TextBox
    Friend WithEvents Lout9 As System.Windows.Forms.Label
    Friend WithEvents Lout6 As System.Windows.Forms.Label
    Friend WithEvents TBtechnician As System.Windows.Forms.TextBox
    Friend WithEvents TBout3 As System.Windows.Forms.TextBox
    Friend WithEvents TBout2 As System.Windows.Forms.TextBox
    Friend WithEvents TBout5 As System.Windows.Forms.TextBox
    Friend WithEvents Lout8 As System.Windows.Forms.Label
    Friend WithEvents TBout9 As System.Windows.Forms.TextBox
    Friend WithEvents Lout5 As System.Windows.Forms.Label
    Friend WithEvents Lout2 As System.Windows.Forms.Label
    Friend WithEvents CBout3 As System.Windows.Forms.CheckBox
    Friend WithEvents TBout6 As System.Windows.Forms.TextBox
    Friend WithEvents CBout6 As System.Windows.Forms.CheckBox
    Friend WithEvents CBout9 As System.Windows.Forms.CheckBox
    Friend WithEvents GBinout As System.Windows.Forms.GroupBox
    Friend WithEvents GBsystem As System.Windows.Forms.GroupBox
    Friend WithEvents GBproject As System.Windows.Forms.GroupBox
    Friend WithEvents B_cancel As System.Windows.Forms.Button
    Friend WithEvents NUDmaxPT As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDmaxSTB As System.Windows.Forms.NumericUpDown
    Friend WithEvents LmaxSTBD As System.Windows.Forms.Label
    Friend WithEvents LmaxPort As System.Windows.Forms.Label
    Friend WithEvents LcallO10 As System.Windows.Forms.Label
    Friend WithEvents LcallO9 As System.Windows.Forms.Label
    Friend WithEvents LcallO8 As System.Windows.Forms.Label
    Friend WithEvents LcallO7 As System.Windows.Forms.Label
    Friend WithEvents LcallO6 As System.Windows.Forms.Label
    Friend WithEvents LcallO5 As System.Windows.Forms.Label
    Friend WithEvents LcallO4 As System.Windows.Forms.Label
    Friend WithEvents LcallO3 As System.Windows.Forms.Label
    Friend WithEvents LcallO2 As System.Windows.Forms.Label
    Friend WithEvents LcallO1 As System.Windows.Forms.Label
    Friend WithEvents LcallI As System.Windows.Forms.Label
    Friend WithEvents Lin As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents B_help As System.Windows.Forms.Button
End Class
