Partial Class MechanisticDesign
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MechanisticDesign))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LocationTxt = New System.Windows.Forms.TextBox()
        Me.PastESAL_label = New System.Windows.Forms.Label()
        Me.PastESALs = New System.Windows.Forms.TextBox()
        Me.SelectLocLbl = New System.Windows.Forms.Label()
        Me.WinterPTxt = New System.Windows.Forms.TextBox()
        Me.FallPTxt = New System.Windows.Forms.TextBox()
        Me.SummerPTxt = New System.Windows.Forms.TextBox()
        Me.PWinterCheckBox = New System.Windows.Forms.CheckBox()
        Me.PFallCheckBox = New System.Windows.Forms.CheckBox()
        Me.PSummerCheckBox = New System.Windows.Forms.CheckBox()
        Me.PSpringCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SpringPTxt = New System.Windows.Forms.TextBox()
        Me.AADTTxt = New System.Windows.Forms.TextBox()
        Me.FutureESALs = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.WinModul_unit = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.FallModul_unit = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.SumModul_unit = New System.Windows.Forms.Label()
        Me.L1WinPTxt = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.L5WinPTxt = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.L4WinPTxt = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.L1FallPTxt = New System.Windows.Forms.TextBox()
        Me.L2WinPTxt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SprModul_unit = New System.Windows.Forms.Label()
        Me.L3WinPTxt = New System.Windows.Forms.TextBox()
        Me.L5FallPTxt = New System.Windows.Forms.TextBox()
        Me.cmdDelete5 = New System.Windows.Forms.Button()
        Me.L1WinMTxt = New System.Windows.Forms.TextBox()
        Me.L1SumPTxt = New System.Windows.Forms.TextBox()
        Me.L4FallPTxt = New System.Windows.Forms.TextBox()
        Me.L5WinMTxt = New System.Windows.Forms.TextBox()
        Me.cmdDelete4 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.L4WinMTxt = New System.Windows.Forms.TextBox()
        Me.L2FallPTxt = New System.Windows.Forms.TextBox()
        Me.L5SumPTxt = New System.Windows.Forms.TextBox()
        Me.L2WinMTxt = New System.Windows.Forms.TextBox()
        Me.cmdDelete3 = New System.Windows.Forms.Button()
        Me.L3FallPTxt = New System.Windows.Forms.TextBox()
        Me.L3WinMTxt = New System.Windows.Forms.TextBox()
        Me.cmdDelete2 = New System.Windows.Forms.Button()
        Me.L4SumPTxt = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.L1FallMTxt = New System.Windows.Forms.TextBox()
        Me.L1SprPTxt = New System.Windows.Forms.TextBox()
        Me.L2SumPTxt = New System.Windows.Forms.TextBox()
        Me.L5FallMTxt = New System.Windows.Forms.TextBox()
        Me.cmdDelete1 = New System.Windows.Forms.Button()
        Me.L3SumPTxt = New System.Windows.Forms.TextBox()
        Me.L4FallMTxt = New System.Windows.Forms.TextBox()
        Me.DividerLbl = New System.Windows.Forms.Label()
        Me.L2FallMTxt = New System.Windows.Forms.TextBox()
        Me.L5SprPTxt = New System.Windows.Forms.TextBox()
        Me.L1SumMTxt = New System.Windows.Forms.TextBox()
        Me.L3FallMTxt = New System.Windows.Forms.TextBox()
        Me.ExistStrucLbl2 = New System.Windows.Forms.Label()
        Me.ExistStrucLbl1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.L5SumMTxt = New System.Windows.Forms.TextBox()
        Me.L4SprPTxt = New System.Windows.Forms.TextBox()
        Me.OverlayLbl = New System.Windows.Forms.Label()
        Me.L4SumMTxt = New System.Windows.Forms.TextBox()
        Me.Thickness_unit = New System.Windows.Forms.Label()
        Me.L2SprPTxt = New System.Windows.Forms.TextBox()
        Me.L2SumMTxt = New System.Windows.Forms.TextBox()
        Me.TAI4CkBx = New System.Windows.Forms.CheckBox()
        Me.SelectLayerLbl5 = New System.Windows.Forms.Label()
        Me.L3SumMTxt = New System.Windows.Forms.TextBox()
        Me.L3SprPTxt = New System.Windows.Forms.TextBox()
        Me.SelectLayerLbl4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.L1SprMTxt = New System.Windows.Forms.TextBox()
        Me.SelectLayerLbl3 = New System.Windows.Forms.Label()
        Me.SelectLayerLbl2 = New System.Windows.Forms.Label()
        Me.L5SprMTxt = New System.Windows.Forms.TextBox()
        Me.SelectLayerLbl1 = New System.Windows.Forms.Label()
        Me.L4SprMTxt = New System.Windows.Forms.TextBox()
        Me.TAI3CkBx = New System.Windows.Forms.CheckBox()
        Me.TAI2CkBx = New System.Windows.Forms.CheckBox()
        Me.L2SprMTxt = New System.Windows.Forms.TextBox()
        Me.TAI1CkBx = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.L3SprMTxt = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.L1NameTxt = New System.Windows.Forms.TextBox()
        Me.L5NameTxt = New System.Windows.Forms.TextBox()
        Me.L4NameTxt = New System.Windows.Forms.TextBox()
        Me.L2NameTxt = New System.Windows.Forms.TextBox()
        Me.L3NameTxt = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.L1ThickTxt = New System.Windows.Forms.TextBox()
        Me.L5ThickTxt = New System.Windows.Forms.TextBox()
        Me.L4ThickTxt = New System.Windows.Forms.TextBox()
        Me.L2ThickTxt = New System.Windows.Forms.TextBox()
        Me.L3ThickTxt = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.EvalLoc_unit = New System.Windows.Forms.Label()
        Me.LoadLoc_unit = New System.Windows.Forms.Label()
        Me.DescriptionTxt = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TireLoad_unit = New System.Windows.Forms.Label()
        Me.TirePres_unit = New System.Windows.Forms.Label()
        Me.SelectTireLbl = New System.Windows.Forms.Label()
        Me.TireLoadTxt = New System.Windows.Forms.TextBox()
        Me.EY_6 = New System.Windows.Forms.TextBox()
        Me.EX_6 = New System.Windows.Forms.TextBox()
        Me.EY_5 = New System.Windows.Forms.TextBox()
        Me.EX_5 = New System.Windows.Forms.TextBox()
        Me.EY_4 = New System.Windows.Forms.TextBox()
        Me.EX_4 = New System.Windows.Forms.TextBox()
        Me.EY_3 = New System.Windows.Forms.TextBox()
        Me.EX_3 = New System.Windows.Forms.TextBox()
        Me.EY_2 = New System.Windows.Forms.TextBox()
        Me.EX_2 = New System.Windows.Forms.TextBox()
        Me.EY_1 = New System.Windows.Forms.TextBox()
        Me.EX_1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LY_6 = New System.Windows.Forms.TextBox()
        Me.LX_6 = New System.Windows.Forms.TextBox()
        Me.LY_5 = New System.Windows.Forms.TextBox()
        Me.LX_5 = New System.Windows.Forms.TextBox()
        Me.LY_4 = New System.Windows.Forms.TextBox()
        Me.LX_4 = New System.Windows.Forms.TextBox()
        Me.LY_3 = New System.Windows.Forms.TextBox()
        Me.LX_3 = New System.Windows.Forms.TextBox()
        Me.LY_2 = New System.Windows.Forms.TextBox()
        Me.LX_2 = New System.Windows.Forms.TextBox()
        Me.LY_1 = New System.Windows.Forms.TextBox()
        Me.LX_1 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TirePressureTxt = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Density_unit = New System.Windows.Forms.Label()
        Me.A4DenTxt = New System.Windows.Forms.TextBox()
        Me.A4AspTxt = New System.Windows.Forms.TextBox()
        Me.A4AirTxt = New System.Windows.Forms.TextBox()
        Me.A4NameTxt = New System.Windows.Forms.TextBox()
        Me.A3DenTxt = New System.Windows.Forms.TextBox()
        Me.A3NameTxt = New System.Windows.Forms.TextBox()
        Me.A3AspTxt = New System.Windows.Forms.TextBox()
        Me.A1AirTxt = New System.Windows.Forms.TextBox()
        Me.A2DenTxt = New System.Windows.Forms.TextBox()
        Me.A2AspTxt = New System.Windows.Forms.TextBox()
        Me.A2NameTxt = New System.Windows.Forms.TextBox()
        Me.A3AirTxt = New System.Windows.Forms.TextBox()
        Me.A1DenTxt = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.A1AspTxt = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.A1NameTxt = New System.Windows.Forms.TextBox()
        Me.A2AirTxt = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.AnalyzeButton = New System.Windows.Forms.Button()
        Me.chkOverlay = New System.Windows.Forms.CheckBox()
        Me.UnitType0 = New System.Windows.Forms.RadioButton()
        Me.UnitType1 = New System.Windows.Forms.RadioButton()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmdBack = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LocationTxt)
        Me.GroupBox1.Controls.Add(Me.PastESAL_label)
        Me.GroupBox1.Controls.Add(Me.PastESALs)
        Me.GroupBox1.Controls.Add(Me.SelectLocLbl)
        Me.GroupBox1.Controls.Add(Me.WinterPTxt)
        Me.GroupBox1.Controls.Add(Me.FallPTxt)
        Me.GroupBox1.Controls.Add(Me.SummerPTxt)
        Me.GroupBox1.Controls.Add(Me.PWinterCheckBox)
        Me.GroupBox1.Controls.Add(Me.PFallCheckBox)
        Me.GroupBox1.Controls.Add(Me.PSummerCheckBox)
        Me.GroupBox1.Controls.Add(Me.PSpringCheckBox)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.SpringPTxt)
        Me.GroupBox1.Controls.Add(Me.AADTTxt)
        Me.GroupBox1.Controls.Add(Me.FutureESALs)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(26, 74)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBox1.Size = New System.Drawing.Size(786, 328)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Traffic Loads"
        '
        'LocationTxt
        '
        Me.LocationTxt.Location = New System.Drawing.Point(220, 143)
        Me.LocationTxt.Name = "LocationTxt"
        Me.LocationTxt.Size = New System.Drawing.Size(466, 31)
        Me.LocationTxt.TabIndex = 40
        Me.LocationTxt.TabStop = False
        '
        'PastESAL_label
        '
        Me.PastESAL_label.AutoSize = True
        Me.PastESAL_label.Location = New System.Drawing.Point(336, 89)
        Me.PastESAL_label.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.PastESAL_label.Name = "PastESAL_label"
        Me.PastESAL_label.Size = New System.Drawing.Size(180, 25)
        Me.PastESAL_label.TabIndex = 39
        Me.PastESAL_label.Text = "Total Past ESALs"
        Me.PastESAL_label.Visible = False
        '
        'PastESALs
        '
        Me.PastESALs.Enabled = False
        Me.PastESALs.Location = New System.Drawing.Point(528, 86)
        Me.PastESALs.Margin = New System.Windows.Forms.Padding(6)
        Me.PastESALs.Name = "PastESALs"
        Me.PastESALs.Size = New System.Drawing.Size(158, 31)
        Me.PastESALs.TabIndex = 3
        Me.PastESALs.Visible = False
        '
        'SelectLocLbl
        '
        Me.SelectLocLbl.AutoSize = True
        Me.SelectLocLbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectLocLbl.ForeColor = System.Drawing.Color.SteelBlue
        Me.SelectLocLbl.Location = New System.Drawing.Point(16, 143)
        Me.SelectLocLbl.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.SelectLocLbl.Name = "SelectLocLbl"
        Me.SelectLocLbl.Size = New System.Drawing.Size(160, 25)
        Me.SelectLocLbl.TabIndex = 200
        Me.SelectLocLbl.Text = "Select Location"
        '
        'WinterPTxt
        '
        Me.WinterPTxt.Location = New System.Drawing.Point(608, 264)
        Me.WinterPTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.WinterPTxt.Name = "WinterPTxt"
        Me.WinterPTxt.Size = New System.Drawing.Size(136, 31)
        Me.WinterPTxt.TabIndex = 12
        Me.WinterPTxt.Text = "40"
        Me.WinterPTxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FallPTxt
        '
        Me.FallPTxt.Location = New System.Drawing.Point(418, 264)
        Me.FallPTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.FallPTxt.Name = "FallPTxt"
        Me.FallPTxt.Size = New System.Drawing.Size(136, 31)
        Me.FallPTxt.TabIndex = 11
        Me.FallPTxt.Text = "10"
        Me.FallPTxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SummerPTxt
        '
        Me.SummerPTxt.Location = New System.Drawing.Point(220, 264)
        Me.SummerPTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.SummerPTxt.Name = "SummerPTxt"
        Me.SummerPTxt.Size = New System.Drawing.Size(136, 31)
        Me.SummerPTxt.TabIndex = 10
        Me.SummerPTxt.Text = "40"
        Me.SummerPTxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PWinterCheckBox
        '
        Me.PWinterCheckBox.AutoSize = True
        Me.PWinterCheckBox.Checked = True
        Me.PWinterCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PWinterCheckBox.Location = New System.Drawing.Point(608, 214)
        Me.PWinterCheckBox.Margin = New System.Windows.Forms.Padding(4)
        Me.PWinterCheckBox.Name = "PWinterCheckBox"
        Me.PWinterCheckBox.Size = New System.Drawing.Size(125, 29)
        Me.PWinterCheckBox.TabIndex = 8
        Me.PWinterCheckBox.Text = "%Winter"
        Me.PWinterCheckBox.UseVisualStyleBackColor = True
        '
        'PFallCheckBox
        '
        Me.PFallCheckBox.AutoSize = True
        Me.PFallCheckBox.Checked = True
        Me.PFallCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PFallCheckBox.Location = New System.Drawing.Point(418, 214)
        Me.PFallCheckBox.Margin = New System.Windows.Forms.Padding(4)
        Me.PFallCheckBox.Name = "PFallCheckBox"
        Me.PFallCheckBox.Size = New System.Drawing.Size(98, 29)
        Me.PFallCheckBox.TabIndex = 7
        Me.PFallCheckBox.Text = "%Fall"
        Me.PFallCheckBox.UseVisualStyleBackColor = True
        '
        'PSummerCheckBox
        '
        Me.PSummerCheckBox.AutoSize = True
        Me.PSummerCheckBox.Checked = True
        Me.PSummerCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PSummerCheckBox.Location = New System.Drawing.Point(220, 214)
        Me.PSummerCheckBox.Margin = New System.Windows.Forms.Padding(4)
        Me.PSummerCheckBox.Name = "PSummerCheckBox"
        Me.PSummerCheckBox.Size = New System.Drawing.Size(142, 29)
        Me.PSummerCheckBox.TabIndex = 6
        Me.PSummerCheckBox.Text = "%Summer"
        Me.PSummerCheckBox.UseVisualStyleBackColor = True
        '
        'PSpringCheckBox
        '
        Me.PSpringCheckBox.AutoSize = True
        Me.PSpringCheckBox.Checked = True
        Me.PSpringCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PSpringCheckBox.Location = New System.Drawing.Point(20, 214)
        Me.PSpringCheckBox.Margin = New System.Windows.Forms.Padding(4)
        Me.PSpringCheckBox.Name = "PSpringCheckBox"
        Me.PSpringCheckBox.Size = New System.Drawing.Size(125, 29)
        Me.PSpringCheckBox.TabIndex = 5
        Me.PSpringCheckBox.Text = "%Spring"
        Me.PSpringCheckBox.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 39)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(123, 25)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Base AADT"
        '
        'SpringPTxt
        '
        Me.SpringPTxt.Location = New System.Drawing.Point(20, 264)
        Me.SpringPTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.SpringPTxt.Name = "SpringPTxt"
        Me.SpringPTxt.Size = New System.Drawing.Size(136, 31)
        Me.SpringPTxt.TabIndex = 9
        Me.SpringPTxt.Text = "10"
        Me.SpringPTxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AADTTxt
        '
        Me.AADTTxt.Enabled = False
        Me.AADTTxt.Location = New System.Drawing.Point(168, 33)
        Me.AADTTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.AADTTxt.Name = "AADTTxt"
        Me.AADTTxt.Size = New System.Drawing.Size(90, 31)
        Me.AADTTxt.TabIndex = 1
        '
        'FutureESALs
        '
        Me.FutureESALs.Enabled = False
        Me.FutureESALs.Location = New System.Drawing.Point(528, 33)
        Me.FutureESALs.Margin = New System.Windows.Forms.Padding(6)
        Me.FutureESALs.Name = "FutureESALs"
        Me.FutureESALs.Size = New System.Drawing.Size(158, 31)
        Me.FutureESALs.TabIndex = 2
        Me.FutureESALs.Text = "50,000,000"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(317, 39)
        Me.Label5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(204, 25)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Total Design ESALs"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox4.Controls.Add(Me.GroupBox8)
        Me.GroupBox4.Controls.Add(Me.GroupBox7)
        Me.GroupBox4.Controls.Add(Me.GroupBox6)
        Me.GroupBox4.Controls.Add(Me.GroupBox5)
        Me.GroupBox4.Controls.Add(Me.WinModul_unit)
        Me.GroupBox4.Controls.Add(Me.Label30)
        Me.GroupBox4.Controls.Add(Me.FallModul_unit)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.Label29)
        Me.GroupBox4.Controls.Add(Me.SumModul_unit)
        Me.GroupBox4.Controls.Add(Me.L1WinPTxt)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.L5WinPTxt)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.L4WinPTxt)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.L1FallPTxt)
        Me.GroupBox4.Controls.Add(Me.L2WinPTxt)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.SprModul_unit)
        Me.GroupBox4.Controls.Add(Me.L3WinPTxt)
        Me.GroupBox4.Controls.Add(Me.L5FallPTxt)
        Me.GroupBox4.Controls.Add(Me.cmdDelete5)
        Me.GroupBox4.Controls.Add(Me.L1WinMTxt)
        Me.GroupBox4.Controls.Add(Me.L1SumPTxt)
        Me.GroupBox4.Controls.Add(Me.L4FallPTxt)
        Me.GroupBox4.Controls.Add(Me.L5WinMTxt)
        Me.GroupBox4.Controls.Add(Me.cmdDelete4)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.L4WinMTxt)
        Me.GroupBox4.Controls.Add(Me.L2FallPTxt)
        Me.GroupBox4.Controls.Add(Me.L5SumPTxt)
        Me.GroupBox4.Controls.Add(Me.L2WinMTxt)
        Me.GroupBox4.Controls.Add(Me.cmdDelete3)
        Me.GroupBox4.Controls.Add(Me.L3FallPTxt)
        Me.GroupBox4.Controls.Add(Me.L3WinMTxt)
        Me.GroupBox4.Controls.Add(Me.cmdDelete2)
        Me.GroupBox4.Controls.Add(Me.L4SumPTxt)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.L1FallMTxt)
        Me.GroupBox4.Controls.Add(Me.L1SprPTxt)
        Me.GroupBox4.Controls.Add(Me.L2SumPTxt)
        Me.GroupBox4.Controls.Add(Me.L5FallMTxt)
        Me.GroupBox4.Controls.Add(Me.cmdDelete1)
        Me.GroupBox4.Controls.Add(Me.L3SumPTxt)
        Me.GroupBox4.Controls.Add(Me.L4FallMTxt)
        Me.GroupBox4.Controls.Add(Me.DividerLbl)
        Me.GroupBox4.Controls.Add(Me.L2FallMTxt)
        Me.GroupBox4.Controls.Add(Me.L5SprPTxt)
        Me.GroupBox4.Controls.Add(Me.L1SumMTxt)
        Me.GroupBox4.Controls.Add(Me.L3FallMTxt)
        Me.GroupBox4.Controls.Add(Me.ExistStrucLbl2)
        Me.GroupBox4.Controls.Add(Me.ExistStrucLbl1)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.L5SumMTxt)
        Me.GroupBox4.Controls.Add(Me.L4SprPTxt)
        Me.GroupBox4.Controls.Add(Me.OverlayLbl)
        Me.GroupBox4.Controls.Add(Me.L4SumMTxt)
        Me.GroupBox4.Controls.Add(Me.Thickness_unit)
        Me.GroupBox4.Controls.Add(Me.L2SprPTxt)
        Me.GroupBox4.Controls.Add(Me.L2SumMTxt)
        Me.GroupBox4.Controls.Add(Me.TAI4CkBx)
        Me.GroupBox4.Controls.Add(Me.SelectLayerLbl5)
        Me.GroupBox4.Controls.Add(Me.L3SumMTxt)
        Me.GroupBox4.Controls.Add(Me.L3SprPTxt)
        Me.GroupBox4.Controls.Add(Me.SelectLayerLbl4)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.L1SprMTxt)
        Me.GroupBox4.Controls.Add(Me.SelectLayerLbl3)
        Me.GroupBox4.Controls.Add(Me.SelectLayerLbl2)
        Me.GroupBox4.Controls.Add(Me.L5SprMTxt)
        Me.GroupBox4.Controls.Add(Me.SelectLayerLbl1)
        Me.GroupBox4.Controls.Add(Me.L4SprMTxt)
        Me.GroupBox4.Controls.Add(Me.TAI3CkBx)
        Me.GroupBox4.Controls.Add(Me.TAI2CkBx)
        Me.GroupBox4.Controls.Add(Me.L2SprMTxt)
        Me.GroupBox4.Controls.Add(Me.TAI1CkBx)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.L3SprMTxt)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.L1NameTxt)
        Me.GroupBox4.Controls.Add(Me.L5NameTxt)
        Me.GroupBox4.Controls.Add(Me.L4NameTxt)
        Me.GroupBox4.Controls.Add(Me.L2NameTxt)
        Me.GroupBox4.Controls.Add(Me.L3NameTxt)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.L1ThickTxt)
        Me.GroupBox4.Controls.Add(Me.L5ThickTxt)
        Me.GroupBox4.Controls.Add(Me.L4ThickTxt)
        Me.GroupBox4.Controls.Add(Me.L2ThickTxt)
        Me.GroupBox4.Controls.Add(Me.L3ThickTxt)
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.Desktop
        Me.GroupBox4.Location = New System.Drawing.Point(28, 409)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBox4.Size = New System.Drawing.Size(2031, 420)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Pavement Structure"
        '
        'GroupBox8
        '
        Me.GroupBox8.Location = New System.Drawing.Point(1640, 45)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(2, 350)
        Me.GroupBox8.TabIndex = 128
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = " "
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(1303, 45)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(2, 350)
        Me.GroupBox7.TabIndex = 128
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = " "
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(979, 45)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(2, 350)
        Me.GroupBox6.TabIndex = 128
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = " "
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(664, 45)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(2, 350)
        Me.GroupBox5.TabIndex = 127
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = " "
        '
        'WinModul_unit
        '
        Me.WinModul_unit.AutoSize = True
        Me.WinModul_unit.Location = New System.Drawing.Point(1691, 95)
        Me.WinModul_unit.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.WinModul_unit.Name = "WinModul_unit"
        Me.WinModul_unit.Size = New System.Drawing.Size(56, 25)
        Me.WinModul_unit.TabIndex = 115
        Me.WinModul_unit.Text = "(Ksi)"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(1771, 32)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(74, 25)
        Me.Label30.TabIndex = 215
        Me.Label30.Text = "Winter"
        '
        'FallModul_unit
        '
        Me.FallModul_unit.AutoSize = True
        Me.FallModul_unit.Location = New System.Drawing.Point(1369, 97)
        Me.FallModul_unit.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.FallModul_unit.Name = "FallModul_unit"
        Me.FallModul_unit.Size = New System.Drawing.Size(56, 25)
        Me.FallModul_unit.TabIndex = 114
        Me.FallModul_unit.Text = "(Ksi)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(1825, 65)
        Me.Label10.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 50)
        Me.Label10.TabIndex = 48
        Me.Label10.Text = "Poisson's" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ratio"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(1442, 32)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(47, 25)
        Me.Label29.TabIndex = 214
        Me.Label29.Text = "Fall"
        '
        'SumModul_unit
        '
        Me.SumModul_unit.AutoSize = True
        Me.SumModul_unit.Location = New System.Drawing.Point(1029, 97)
        Me.SumModul_unit.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.SumModul_unit.Name = "SumModul_unit"
        Me.SumModul_unit.Size = New System.Drawing.Size(56, 25)
        Me.SumModul_unit.TabIndex = 113
        Me.SumModul_unit.Text = "(Ksi)"
        '
        'L1WinPTxt
        '
        Me.L1WinPTxt.Location = New System.Drawing.Point(1825, 127)
        Me.L1WinPTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L1WinPTxt.Name = "L1WinPTxt"
        Me.L1WinPTxt.Size = New System.Drawing.Size(102, 31)
        Me.L1WinPTxt.TabIndex = 52
        Me.L1WinPTxt.Text = "0.35"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(1489, 67)
        Me.Label8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 50)
        Me.Label8.TabIndex = 48
        Me.Label8.Text = "Poisson's" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ratio"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L5WinPTxt
        '
        Me.L5WinPTxt.Location = New System.Drawing.Point(1825, 337)
        Me.L5WinPTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L5WinPTxt.Name = "L5WinPTxt"
        Me.L5WinPTxt.Size = New System.Drawing.Size(102, 31)
        Me.L5WinPTxt.TabIndex = 103
        Me.L5WinPTxt.Text = "0.4"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(1089, 32)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(91, 25)
        Me.Label28.TabIndex = 213
        Me.Label28.Text = "Summer"
        '
        'L4WinPTxt
        '
        Me.L4WinPTxt.Location = New System.Drawing.Point(1825, 281)
        Me.L4WinPTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L4WinPTxt.Name = "L4WinPTxt"
        Me.L4WinPTxt.Size = New System.Drawing.Size(102, 31)
        Me.L4WinPTxt.TabIndex = 91
        Me.L4WinPTxt.Text = "0.4"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(779, 32)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(74, 25)
        Me.Label27.TabIndex = 212
        Me.Label27.Text = "Spring"
        '
        'L1FallPTxt
        '
        Me.L1FallPTxt.Location = New System.Drawing.Point(1489, 129)
        Me.L1FallPTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L1FallPTxt.Name = "L1FallPTxt"
        Me.L1FallPTxt.Size = New System.Drawing.Size(102, 31)
        Me.L1FallPTxt.TabIndex = 50
        Me.L1FallPTxt.Text = "0.35"
        '
        'L2WinPTxt
        '
        Me.L2WinPTxt.Location = New System.Drawing.Point(1825, 179)
        Me.L2WinPTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L2WinPTxt.Name = "L2WinPTxt"
        Me.L2WinPTxt.Size = New System.Drawing.Size(102, 31)
        Me.L2WinPTxt.TabIndex = 65
        Me.L2WinPTxt.Text = "0.35"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(1151, 67)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 50)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "Poisson's" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ratio"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SprModul_unit
        '
        Me.SprModul_unit.AutoSize = True
        Me.SprModul_unit.Location = New System.Drawing.Point(709, 97)
        Me.SprModul_unit.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.SprModul_unit.Name = "SprModul_unit"
        Me.SprModul_unit.Size = New System.Drawing.Size(56, 25)
        Me.SprModul_unit.TabIndex = 112
        Me.SprModul_unit.Text = "(Ksi)"
        '
        'L3WinPTxt
        '
        Me.L3WinPTxt.Location = New System.Drawing.Point(1825, 229)
        Me.L3WinPTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L3WinPTxt.Name = "L3WinPTxt"
        Me.L3WinPTxt.Size = New System.Drawing.Size(102, 31)
        Me.L3WinPTxt.TabIndex = 78
        Me.L3WinPTxt.Text = "0.4"
        '
        'L5FallPTxt
        '
        Me.L5FallPTxt.Location = New System.Drawing.Point(1489, 339)
        Me.L5FallPTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L5FallPTxt.Name = "L5FallPTxt"
        Me.L5FallPTxt.Size = New System.Drawing.Size(102, 31)
        Me.L5FallPTxt.TabIndex = 101
        Me.L5FallPTxt.Text = "0.4"
        '
        'cmdDelete5
        '
        Me.cmdDelete5.BackgroundImage = CType(resources.GetObject("cmdDelete5.BackgroundImage"), System.Drawing.Image)
        Me.cmdDelete5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdDelete5.Location = New System.Drawing.Point(1983, 336)
        Me.cmdDelete5.Name = "cmdDelete5"
        Me.cmdDelete5.Size = New System.Drawing.Size(30, 30)
        Me.cmdDelete5.TabIndex = 104
        Me.cmdDelete5.TabStop = False
        Me.cmdDelete5.UseVisualStyleBackColor = True
        '
        'L1WinMTxt
        '
        Me.L1WinMTxt.Location = New System.Drawing.Point(1687, 127)
        Me.L1WinMTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L1WinMTxt.Name = "L1WinMTxt"
        Me.L1WinMTxt.Size = New System.Drawing.Size(102, 31)
        Me.L1WinMTxt.TabIndex = 51
        Me.L1WinMTxt.Text = "1500"
        '
        'L1SumPTxt
        '
        Me.L1SumPTxt.Location = New System.Drawing.Point(1157, 129)
        Me.L1SumPTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L1SumPTxt.Name = "L1SumPTxt"
        Me.L1SumPTxt.Size = New System.Drawing.Size(102, 31)
        Me.L1SumPTxt.TabIndex = 48
        Me.L1SumPTxt.Text = "0.35"
        '
        'L4FallPTxt
        '
        Me.L4FallPTxt.Location = New System.Drawing.Point(1489, 283)
        Me.L4FallPTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L4FallPTxt.Name = "L4FallPTxt"
        Me.L4FallPTxt.Size = New System.Drawing.Size(102, 31)
        Me.L4FallPTxt.TabIndex = 89
        Me.L4FallPTxt.Text = "0.4"
        '
        'L5WinMTxt
        '
        Me.L5WinMTxt.Location = New System.Drawing.Point(1687, 337)
        Me.L5WinMTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L5WinMTxt.Name = "L5WinMTxt"
        Me.L5WinMTxt.Size = New System.Drawing.Size(102, 31)
        Me.L5WinMTxt.TabIndex = 102
        Me.L5WinMTxt.Text = "6"
        '
        'cmdDelete4
        '
        Me.cmdDelete4.BackgroundImage = CType(resources.GetObject("cmdDelete4.BackgroundImage"), System.Drawing.Image)
        Me.cmdDelete4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdDelete4.Location = New System.Drawing.Point(1983, 280)
        Me.cmdDelete4.Name = "cmdDelete4"
        Me.cmdDelete4.Size = New System.Drawing.Size(30, 30)
        Me.cmdDelete4.TabIndex = 92
        Me.cmdDelete4.TabStop = False
        Me.cmdDelete4.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(837, 67)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 50)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "Poisson's" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ratio"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L4WinMTxt
        '
        Me.L4WinMTxt.Location = New System.Drawing.Point(1687, 281)
        Me.L4WinMTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L4WinMTxt.Name = "L4WinMTxt"
        Me.L4WinMTxt.Size = New System.Drawing.Size(102, 31)
        Me.L4WinMTxt.TabIndex = 90
        Me.L4WinMTxt.Text = "50"
        '
        'L2FallPTxt
        '
        Me.L2FallPTxt.Location = New System.Drawing.Point(1489, 181)
        Me.L2FallPTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L2FallPTxt.Name = "L2FallPTxt"
        Me.L2FallPTxt.Size = New System.Drawing.Size(102, 31)
        Me.L2FallPTxt.TabIndex = 63
        Me.L2FallPTxt.Text = "0.35"
        '
        'L5SumPTxt
        '
        Me.L5SumPTxt.Location = New System.Drawing.Point(1157, 339)
        Me.L5SumPTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L5SumPTxt.Name = "L5SumPTxt"
        Me.L5SumPTxt.Size = New System.Drawing.Size(102, 31)
        Me.L5SumPTxt.TabIndex = 99
        Me.L5SumPTxt.Text = "0.4"
        '
        'L2WinMTxt
        '
        Me.L2WinMTxt.Location = New System.Drawing.Point(1687, 179)
        Me.L2WinMTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L2WinMTxt.Name = "L2WinMTxt"
        Me.L2WinMTxt.Size = New System.Drawing.Size(102, 31)
        Me.L2WinMTxt.TabIndex = 64
        Me.L2WinMTxt.Text = "1500"
        '
        'cmdDelete3
        '
        Me.cmdDelete3.BackgroundImage = CType(resources.GetObject("cmdDelete3.BackgroundImage"), System.Drawing.Image)
        Me.cmdDelete3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdDelete3.Location = New System.Drawing.Point(1983, 231)
        Me.cmdDelete3.Name = "cmdDelete3"
        Me.cmdDelete3.Size = New System.Drawing.Size(30, 30)
        Me.cmdDelete3.TabIndex = 79
        Me.cmdDelete3.TabStop = False
        Me.cmdDelete3.UseVisualStyleBackColor = True
        '
        'L3FallPTxt
        '
        Me.L3FallPTxt.Location = New System.Drawing.Point(1489, 231)
        Me.L3FallPTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L3FallPTxt.Name = "L3FallPTxt"
        Me.L3FallPTxt.Size = New System.Drawing.Size(102, 31)
        Me.L3FallPTxt.TabIndex = 76
        Me.L3FallPTxt.Text = "0.4"
        '
        'L3WinMTxt
        '
        Me.L3WinMTxt.Location = New System.Drawing.Point(1687, 229)
        Me.L3WinMTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L3WinMTxt.Name = "L3WinMTxt"
        Me.L3WinMTxt.Size = New System.Drawing.Size(102, 31)
        Me.L3WinMTxt.TabIndex = 77
        Me.L3WinMTxt.Text = "50"
        '
        'cmdDelete2
        '
        Me.cmdDelete2.BackgroundImage = CType(resources.GetObject("cmdDelete2.BackgroundImage"), System.Drawing.Image)
        Me.cmdDelete2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdDelete2.Location = New System.Drawing.Point(1983, 177)
        Me.cmdDelete2.Name = "cmdDelete2"
        Me.cmdDelete2.Size = New System.Drawing.Size(30, 30)
        Me.cmdDelete2.TabIndex = 66
        Me.cmdDelete2.TabStop = False
        Me.cmdDelete2.UseVisualStyleBackColor = True
        '
        'L4SumPTxt
        '
        Me.L4SumPTxt.Location = New System.Drawing.Point(1157, 283)
        Me.L4SumPTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L4SumPTxt.Name = "L4SumPTxt"
        Me.L4SumPTxt.Size = New System.Drawing.Size(102, 31)
        Me.L4SumPTxt.TabIndex = 87
        Me.L4SumPTxt.Text = "0.4"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(1687, 65)
        Me.Label11.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 25)
        Me.Label11.TabIndex = 42
        Me.Label11.Text = "Modulus " & Global.Microsoft.VisualBasic.ChrW(13)
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L1FallMTxt
        '
        Me.L1FallMTxt.Location = New System.Drawing.Point(1351, 129)
        Me.L1FallMTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L1FallMTxt.Name = "L1FallMTxt"
        Me.L1FallMTxt.Size = New System.Drawing.Size(102, 31)
        Me.L1FallMTxt.TabIndex = 49
        Me.L1FallMTxt.Text = "350"
        '
        'L1SprPTxt
        '
        Me.L1SprPTxt.Location = New System.Drawing.Point(837, 129)
        Me.L1SprPTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L1SprPTxt.Name = "L1SprPTxt"
        Me.L1SprPTxt.Size = New System.Drawing.Size(102, 31)
        Me.L1SprPTxt.TabIndex = 46
        Me.L1SprPTxt.Text = "0.35"
        '
        'L2SumPTxt
        '
        Me.L2SumPTxt.Location = New System.Drawing.Point(1157, 181)
        Me.L2SumPTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L2SumPTxt.Name = "L2SumPTxt"
        Me.L2SumPTxt.Size = New System.Drawing.Size(102, 31)
        Me.L2SumPTxt.TabIndex = 61
        Me.L2SumPTxt.Text = "0.35"
        '
        'L5FallMTxt
        '
        Me.L5FallMTxt.Location = New System.Drawing.Point(1351, 339)
        Me.L5FallMTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L5FallMTxt.Name = "L5FallMTxt"
        Me.L5FallMTxt.Size = New System.Drawing.Size(102, 31)
        Me.L5FallMTxt.TabIndex = 100
        Me.L5FallMTxt.Text = "6"
        '
        'cmdDelete1
        '
        Me.cmdDelete1.BackgroundImage = CType(resources.GetObject("cmdDelete1.BackgroundImage"), System.Drawing.Image)
        Me.cmdDelete1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdDelete1.Location = New System.Drawing.Point(1983, 127)
        Me.cmdDelete1.Name = "cmdDelete1"
        Me.cmdDelete1.Size = New System.Drawing.Size(30, 30)
        Me.cmdDelete1.TabIndex = 53
        Me.cmdDelete1.TabStop = False
        Me.cmdDelete1.UseVisualStyleBackColor = True
        '
        'L3SumPTxt
        '
        Me.L3SumPTxt.Location = New System.Drawing.Point(1157, 231)
        Me.L3SumPTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L3SumPTxt.Name = "L3SumPTxt"
        Me.L3SumPTxt.Size = New System.Drawing.Size(102, 31)
        Me.L3SumPTxt.TabIndex = 74
        Me.L3SumPTxt.Text = "0.4"
        '
        'L4FallMTxt
        '
        Me.L4FallMTxt.Location = New System.Drawing.Point(1351, 283)
        Me.L4FallMTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L4FallMTxt.Name = "L4FallMTxt"
        Me.L4FallMTxt.Size = New System.Drawing.Size(102, 31)
        Me.L4FallMTxt.TabIndex = 88
        Me.L4FallMTxt.Text = "50"
        '
        'DividerLbl
        '
        Me.DividerLbl.AutoSize = True
        Me.DividerLbl.Location = New System.Drawing.Point(12, 142)
        Me.DividerLbl.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.DividerLbl.Name = "DividerLbl"
        Me.DividerLbl.Size = New System.Drawing.Size(96, 25)
        Me.DividerLbl.TabIndex = 115
        Me.DividerLbl.Text = "_______"
        '
        'L2FallMTxt
        '
        Me.L2FallMTxt.Location = New System.Drawing.Point(1351, 181)
        Me.L2FallMTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L2FallMTxt.Name = "L2FallMTxt"
        Me.L2FallMTxt.Size = New System.Drawing.Size(102, 31)
        Me.L2FallMTxt.TabIndex = 62
        Me.L2FallMTxt.Text = "500"
        '
        'L5SprPTxt
        '
        Me.L5SprPTxt.Location = New System.Drawing.Point(837, 339)
        Me.L5SprPTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L5SprPTxt.Name = "L5SprPTxt"
        Me.L5SprPTxt.Size = New System.Drawing.Size(102, 31)
        Me.L5SprPTxt.TabIndex = 97
        Me.L5SprPTxt.Text = "0.4"
        '
        'L1SumMTxt
        '
        Me.L1SumMTxt.Location = New System.Drawing.Point(1019, 129)
        Me.L1SumMTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L1SumMTxt.Name = "L1SumMTxt"
        Me.L1SumMTxt.Size = New System.Drawing.Size(102, 31)
        Me.L1SumMTxt.TabIndex = 47
        Me.L1SumMTxt.Text = "350"
        '
        'L3FallMTxt
        '
        Me.L3FallMTxt.Location = New System.Drawing.Point(1351, 231)
        Me.L3FallMTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L3FallMTxt.Name = "L3FallMTxt"
        Me.L3FallMTxt.Size = New System.Drawing.Size(102, 31)
        Me.L3FallMTxt.TabIndex = 75
        Me.L3FallMTxt.Text = "35"
        '
        'ExistStrucLbl2
        '
        Me.ExistStrucLbl2.AutoSize = True
        Me.ExistStrucLbl2.Location = New System.Drawing.Point(12, 214)
        Me.ExistStrucLbl2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.ExistStrucLbl2.Name = "ExistStrucLbl2"
        Me.ExistStrucLbl2.Size = New System.Drawing.Size(99, 25)
        Me.ExistStrucLbl2.TabIndex = 211
        Me.ExistStrucLbl2.Text = "Structure"
        '
        'ExistStrucLbl1
        '
        Me.ExistStrucLbl1.AutoSize = True
        Me.ExistStrucLbl1.Location = New System.Drawing.Point(12, 188)
        Me.ExistStrucLbl1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.ExistStrucLbl1.Name = "ExistStrucLbl1"
        Me.ExistStrucLbl1.Size = New System.Drawing.Size(88, 25)
        Me.ExistStrucLbl1.TabIndex = 113
        Me.ExistStrucLbl1.Text = "Existing"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(1345, 67)
        Me.Label9.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 25)
        Me.Label9.TabIndex = 42
        Me.Label9.Text = "Modulus "
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L5SumMTxt
        '
        Me.L5SumMTxt.Location = New System.Drawing.Point(1019, 339)
        Me.L5SumMTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L5SumMTxt.Name = "L5SumMTxt"
        Me.L5SumMTxt.Size = New System.Drawing.Size(102, 31)
        Me.L5SumMTxt.TabIndex = 98
        Me.L5SumMTxt.Text = "6"
        '
        'L4SprPTxt
        '
        Me.L4SprPTxt.Location = New System.Drawing.Point(837, 283)
        Me.L4SprPTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L4SprPTxt.Name = "L4SprPTxt"
        Me.L4SprPTxt.Size = New System.Drawing.Size(102, 31)
        Me.L4SprPTxt.TabIndex = 85
        Me.L4SprPTxt.Text = "0.4"
        '
        'OverlayLbl
        '
        Me.OverlayLbl.AutoSize = True
        Me.OverlayLbl.Location = New System.Drawing.Point(12, 116)
        Me.OverlayLbl.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.OverlayLbl.Name = "OverlayLbl"
        Me.OverlayLbl.Size = New System.Drawing.Size(86, 25)
        Me.OverlayLbl.TabIndex = 210
        Me.OverlayLbl.Text = "Overlay"
        '
        'L4SumMTxt
        '
        Me.L4SumMTxt.Location = New System.Drawing.Point(1019, 283)
        Me.L4SumMTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L4SumMTxt.Name = "L4SumMTxt"
        Me.L4SumMTxt.Size = New System.Drawing.Size(102, 31)
        Me.L4SumMTxt.TabIndex = 86
        Me.L4SumMTxt.Text = "50"
        '
        'Thickness_unit
        '
        Me.Thickness_unit.AutoSize = True
        Me.Thickness_unit.Location = New System.Drawing.Point(556, 94)
        Me.Thickness_unit.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Thickness_unit.Name = "Thickness_unit"
        Me.Thickness_unit.Size = New System.Drawing.Size(66, 25)
        Me.Thickness_unit.TabIndex = 111
        Me.Thickness_unit.Text = "(inch)"
        '
        'L2SprPTxt
        '
        Me.L2SprPTxt.Location = New System.Drawing.Point(837, 181)
        Me.L2SprPTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L2SprPTxt.Name = "L2SprPTxt"
        Me.L2SprPTxt.Size = New System.Drawing.Size(102, 31)
        Me.L2SprPTxt.TabIndex = 59
        Me.L2SprPTxt.Text = "0.35"
        '
        'L2SumMTxt
        '
        Me.L2SumMTxt.Location = New System.Drawing.Point(1019, 181)
        Me.L2SumMTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L2SumMTxt.Name = "L2SumMTxt"
        Me.L2SumMTxt.Size = New System.Drawing.Size(102, 31)
        Me.L2SumMTxt.TabIndex = 60
        Me.L2SumMTxt.Text = "500"
        '
        'TAI4CkBx
        '
        Me.TAI4CkBx.AutoSize = True
        Me.TAI4CkBx.Location = New System.Drawing.Point(474, 290)
        Me.TAI4CkBx.Margin = New System.Windows.Forms.Padding(6)
        Me.TAI4CkBx.Name = "TAI4CkBx"
        Me.TAI4CkBx.Size = New System.Drawing.Size(28, 27)
        Me.TAI4CkBx.TabIndex = 82
        Me.TAI4CkBx.TabStop = False
        Me.TAI4CkBx.UseVisualStyleBackColor = True
        '
        'SelectLayerLbl5
        '
        Me.SelectLayerLbl5.AutoSize = True
        Me.SelectLayerLbl5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectLayerLbl5.ForeColor = System.Drawing.Color.SteelBlue
        Me.SelectLayerLbl5.Location = New System.Drawing.Point(122, 344)
        Me.SelectLayerLbl5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.SelectLayerLbl5.Name = "SelectLayerLbl5"
        Me.SelectLayerLbl5.Size = New System.Drawing.Size(72, 25)
        Me.SelectLayerLbl5.TabIndex = 206
        Me.SelectLayerLbl5.Text = "Select"
        '
        'L3SumMTxt
        '
        Me.L3SumMTxt.Location = New System.Drawing.Point(1019, 231)
        Me.L3SumMTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L3SumMTxt.Name = "L3SumMTxt"
        Me.L3SumMTxt.Size = New System.Drawing.Size(102, 31)
        Me.L3SumMTxt.TabIndex = 73
        Me.L3SumMTxt.Text = "35"
        '
        'L3SprPTxt
        '
        Me.L3SprPTxt.Location = New System.Drawing.Point(837, 231)
        Me.L3SprPTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L3SprPTxt.Name = "L3SprPTxt"
        Me.L3SprPTxt.Size = New System.Drawing.Size(102, 31)
        Me.L3SprPTxt.TabIndex = 72
        Me.L3SprPTxt.Text = "0.4"
        '
        'SelectLayerLbl4
        '
        Me.SelectLayerLbl4.AutoSize = True
        Me.SelectLayerLbl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectLayerLbl4.ForeColor = System.Drawing.Color.SteelBlue
        Me.SelectLayerLbl4.Location = New System.Drawing.Point(122, 288)
        Me.SelectLayerLbl4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.SelectLayerLbl4.Name = "SelectLayerLbl4"
        Me.SelectLayerLbl4.Size = New System.Drawing.Size(72, 25)
        Me.SelectLayerLbl4.TabIndex = 205
        Me.SelectLayerLbl4.Text = "Select"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(1019, 67)
        Me.Label7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 25)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = "Modulus " & Global.Microsoft.VisualBasic.ChrW(13)
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L1SprMTxt
        '
        Me.L1SprMTxt.Location = New System.Drawing.Point(699, 129)
        Me.L1SprMTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L1SprMTxt.Name = "L1SprMTxt"
        Me.L1SprMTxt.Size = New System.Drawing.Size(102, 31)
        Me.L1SprMTxt.TabIndex = 45
        Me.L1SprMTxt.Text = "350"
        '
        'SelectLayerLbl3
        '
        Me.SelectLayerLbl3.AutoSize = True
        Me.SelectLayerLbl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectLayerLbl3.ForeColor = System.Drawing.Color.SteelBlue
        Me.SelectLayerLbl3.Location = New System.Drawing.Point(122, 236)
        Me.SelectLayerLbl3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.SelectLayerLbl3.Name = "SelectLayerLbl3"
        Me.SelectLayerLbl3.Size = New System.Drawing.Size(72, 25)
        Me.SelectLayerLbl3.TabIndex = 204
        Me.SelectLayerLbl3.Text = "Select"
        '
        'SelectLayerLbl2
        '
        Me.SelectLayerLbl2.AutoSize = True
        Me.SelectLayerLbl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectLayerLbl2.ForeColor = System.Drawing.Color.SteelBlue
        Me.SelectLayerLbl2.Location = New System.Drawing.Point(122, 176)
        Me.SelectLayerLbl2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.SelectLayerLbl2.Name = "SelectLayerLbl2"
        Me.SelectLayerLbl2.Size = New System.Drawing.Size(72, 25)
        Me.SelectLayerLbl2.TabIndex = 203
        Me.SelectLayerLbl2.Text = "Select"
        '
        'L5SprMTxt
        '
        Me.L5SprMTxt.Location = New System.Drawing.Point(699, 339)
        Me.L5SprMTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L5SprMTxt.Name = "L5SprMTxt"
        Me.L5SprMTxt.Size = New System.Drawing.Size(102, 31)
        Me.L5SprMTxt.TabIndex = 96
        Me.L5SprMTxt.Text = "60"
        '
        'SelectLayerLbl1
        '
        Me.SelectLayerLbl1.AutoSize = True
        Me.SelectLayerLbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectLayerLbl1.ForeColor = System.Drawing.Color.SteelBlue
        Me.SelectLayerLbl1.Location = New System.Drawing.Point(122, 122)
        Me.SelectLayerLbl1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.SelectLayerLbl1.Name = "SelectLayerLbl1"
        Me.SelectLayerLbl1.Size = New System.Drawing.Size(72, 25)
        Me.SelectLayerLbl1.TabIndex = 202
        Me.SelectLayerLbl1.Text = "Select"
        '
        'L4SprMTxt
        '
        Me.L4SprMTxt.Location = New System.Drawing.Point(699, 283)
        Me.L4SprMTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L4SprMTxt.Name = "L4SprMTxt"
        Me.L4SprMTxt.Size = New System.Drawing.Size(102, 31)
        Me.L4SprMTxt.TabIndex = 84
        Me.L4SprMTxt.Text = "500"
        '
        'TAI3CkBx
        '
        Me.TAI3CkBx.AutoSize = True
        Me.TAI3CkBx.Location = New System.Drawing.Point(474, 234)
        Me.TAI3CkBx.Margin = New System.Windows.Forms.Padding(6)
        Me.TAI3CkBx.Name = "TAI3CkBx"
        Me.TAI3CkBx.Size = New System.Drawing.Size(28, 27)
        Me.TAI3CkBx.TabIndex = 69
        Me.TAI3CkBx.TabStop = False
        Me.TAI3CkBx.UseVisualStyleBackColor = True
        '
        'TAI2CkBx
        '
        Me.TAI2CkBx.AutoSize = True
        Me.TAI2CkBx.Checked = True
        Me.TAI2CkBx.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TAI2CkBx.Location = New System.Drawing.Point(474, 180)
        Me.TAI2CkBx.Margin = New System.Windows.Forms.Padding(6)
        Me.TAI2CkBx.Name = "TAI2CkBx"
        Me.TAI2CkBx.Size = New System.Drawing.Size(28, 27)
        Me.TAI2CkBx.TabIndex = 56
        Me.TAI2CkBx.TabStop = False
        Me.TAI2CkBx.UseVisualStyleBackColor = True
        '
        'L2SprMTxt
        '
        Me.L2SprMTxt.Location = New System.Drawing.Point(699, 181)
        Me.L2SprMTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L2SprMTxt.Name = "L2SprMTxt"
        Me.L2SprMTxt.Size = New System.Drawing.Size(102, 31)
        Me.L2SprMTxt.TabIndex = 58
        Me.L2SprMTxt.Text = "350"
        '
        'TAI1CkBx
        '
        Me.TAI1CkBx.AutoSize = True
        Me.TAI1CkBx.Checked = True
        Me.TAI1CkBx.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TAI1CkBx.Location = New System.Drawing.Point(474, 130)
        Me.TAI1CkBx.Margin = New System.Windows.Forms.Padding(6)
        Me.TAI1CkBx.Name = "TAI1CkBx"
        Me.TAI1CkBx.Size = New System.Drawing.Size(28, 27)
        Me.TAI1CkBx.TabIndex = 43
        Me.TAI1CkBx.TabStop = False
        Me.TAI1CkBx.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(448, 54)
        Me.Label25.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(56, 50)
        Me.Label25.TabIndex = 101
        Me.Label25.Text = "Use " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "TAI?"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L3SprMTxt
        '
        Me.L3SprMTxt.Location = New System.Drawing.Point(699, 231)
        Me.L3SprMTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L3SprMTxt.Name = "L3SprMTxt"
        Me.L3SprMTxt.Size = New System.Drawing.Size(102, 31)
        Me.L3SprMTxt.TabIndex = 71
        Me.L3SprMTxt.Text = "20"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(701, 67)
        Me.Label18.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(94, 25)
        Me.Label18.TabIndex = 42
        Me.Label18.Text = "Modulus"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(288, 62)
        Me.Label13.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 25)
        Me.Label13.TabIndex = 96
        Me.Label13.Text = "Layer"
        '
        'L1NameTxt
        '
        Me.L1NameTxt.Location = New System.Drawing.Point(218, 124)
        Me.L1NameTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L1NameTxt.Name = "L1NameTxt"
        Me.L1NameTxt.Size = New System.Drawing.Size(224, 31)
        Me.L1NameTxt.TabIndex = 42
        Me.L1NameTxt.TabStop = False
        Me.L1NameTxt.Text = "Asphalt"
        '
        'L5NameTxt
        '
        Me.L5NameTxt.Location = New System.Drawing.Point(218, 340)
        Me.L5NameTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L5NameTxt.Name = "L5NameTxt"
        Me.L5NameTxt.Size = New System.Drawing.Size(224, 31)
        Me.L5NameTxt.TabIndex = 94
        Me.L5NameTxt.TabStop = False
        Me.L5NameTxt.Text = "Subgrade"
        '
        'L4NameTxt
        '
        Me.L4NameTxt.Location = New System.Drawing.Point(218, 280)
        Me.L4NameTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L4NameTxt.Name = "L4NameTxt"
        Me.L4NameTxt.Size = New System.Drawing.Size(224, 31)
        Me.L4NameTxt.TabIndex = 81
        Me.L4NameTxt.TabStop = False
        Me.L4NameTxt.Text = "Select A"
        '
        'L2NameTxt
        '
        Me.L2NameTxt.Location = New System.Drawing.Point(218, 176)
        Me.L2NameTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L2NameTxt.Name = "L2NameTxt"
        Me.L2NameTxt.Size = New System.Drawing.Size(224, 31)
        Me.L2NameTxt.TabIndex = 55
        Me.L2NameTxt.TabStop = False
        Me.L2NameTxt.Text = "Crushed Agg Base"
        '
        'L3NameTxt
        '
        Me.L3NameTxt.Location = New System.Drawing.Point(218, 228)
        Me.L3NameTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L3NameTxt.Name = "L3NameTxt"
        Me.L3NameTxt.Size = New System.Drawing.Size(224, 31)
        Me.L3NameTxt.TabIndex = 68
        Me.L3NameTxt.TabStop = False
        Me.L3NameTxt.Text = "Subbase"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(524, 58)
        Me.Label12.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 25)
        Me.Label12.TabIndex = 90
        Me.Label12.Text = "Thickness"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L1ThickTxt
        '
        Me.L1ThickTxt.Location = New System.Drawing.Point(530, 126)
        Me.L1ThickTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L1ThickTxt.Name = "L1ThickTxt"
        Me.L1ThickTxt.Size = New System.Drawing.Size(102, 31)
        Me.L1ThickTxt.TabIndex = 44
        Me.L1ThickTxt.Text = "2"
        '
        'L5ThickTxt
        '
        Me.L5ThickTxt.Location = New System.Drawing.Point(530, 340)
        Me.L5ThickTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L5ThickTxt.Name = "L5ThickTxt"
        Me.L5ThickTxt.Size = New System.Drawing.Size(102, 31)
        Me.L5ThickTxt.TabIndex = 95
        Me.L5ThickTxt.Text = "36"
        '
        'L4ThickTxt
        '
        Me.L4ThickTxt.Location = New System.Drawing.Point(530, 280)
        Me.L4ThickTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L4ThickTxt.Name = "L4ThickTxt"
        Me.L4ThickTxt.Size = New System.Drawing.Size(102, 31)
        Me.L4ThickTxt.TabIndex = 83
        Me.L4ThickTxt.Text = "24"
        '
        'L2ThickTxt
        '
        Me.L2ThickTxt.Location = New System.Drawing.Point(530, 178)
        Me.L2ThickTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L2ThickTxt.Name = "L2ThickTxt"
        Me.L2ThickTxt.Size = New System.Drawing.Size(102, 31)
        Me.L2ThickTxt.TabIndex = 57
        Me.L2ThickTxt.Text = "3"
        '
        'L3ThickTxt
        '
        Me.L3ThickTxt.Location = New System.Drawing.Point(530, 228)
        Me.L3ThickTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.L3ThickTxt.Name = "L3ThickTxt"
        Me.L3ThickTxt.Size = New System.Drawing.Size(102, 31)
        Me.L3ThickTxt.TabIndex = 70
        Me.L3ThickTxt.Text = "6"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.EvalLoc_unit)
        Me.GroupBox2.Controls.Add(Me.LoadLoc_unit)
        Me.GroupBox2.Controls.Add(Me.DescriptionTxt)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.TireLoad_unit)
        Me.GroupBox2.Controls.Add(Me.TirePres_unit)
        Me.GroupBox2.Controls.Add(Me.SelectTireLbl)
        Me.GroupBox2.Controls.Add(Me.TireLoadTxt)
        Me.GroupBox2.Controls.Add(Me.EY_6)
        Me.GroupBox2.Controls.Add(Me.EX_6)
        Me.GroupBox2.Controls.Add(Me.EY_5)
        Me.GroupBox2.Controls.Add(Me.EX_5)
        Me.GroupBox2.Controls.Add(Me.EY_4)
        Me.GroupBox2.Controls.Add(Me.EX_4)
        Me.GroupBox2.Controls.Add(Me.EY_3)
        Me.GroupBox2.Controls.Add(Me.EX_3)
        Me.GroupBox2.Controls.Add(Me.EY_2)
        Me.GroupBox2.Controls.Add(Me.EX_2)
        Me.GroupBox2.Controls.Add(Me.EY_1)
        Me.GroupBox2.Controls.Add(Me.EX_1)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.LY_6)
        Me.GroupBox2.Controls.Add(Me.LX_6)
        Me.GroupBox2.Controls.Add(Me.LY_5)
        Me.GroupBox2.Controls.Add(Me.LX_5)
        Me.GroupBox2.Controls.Add(Me.LY_4)
        Me.GroupBox2.Controls.Add(Me.LX_4)
        Me.GroupBox2.Controls.Add(Me.LY_3)
        Me.GroupBox2.Controls.Add(Me.LX_3)
        Me.GroupBox2.Controls.Add(Me.LY_2)
        Me.GroupBox2.Controls.Add(Me.LX_2)
        Me.GroupBox2.Controls.Add(Me.LY_1)
        Me.GroupBox2.Controls.Add(Me.LX_1)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.TirePressureTxt)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Location = New System.Drawing.Point(830, 74)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBox2.Size = New System.Drawing.Size(1229, 328)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Load Configuration"
        '
        'EvalLoc_unit
        '
        Me.EvalLoc_unit.AutoSize = True
        Me.EvalLoc_unit.Location = New System.Drawing.Point(16, 286)
        Me.EvalLoc_unit.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.EvalLoc_unit.Name = "EvalLoc_unit"
        Me.EvalLoc_unit.Size = New System.Drawing.Size(66, 25)
        Me.EvalLoc_unit.TabIndex = 113
        Me.EvalLoc_unit.Text = "(inch)"
        '
        'LoadLoc_unit
        '
        Me.LoadLoc_unit.AutoSize = True
        Me.LoadLoc_unit.Location = New System.Drawing.Point(16, 189)
        Me.LoadLoc_unit.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LoadLoc_unit.Name = "LoadLoc_unit"
        Me.LoadLoc_unit.Size = New System.Drawing.Size(66, 25)
        Me.LoadLoc_unit.TabIndex = 112
        Me.LoadLoc_unit.Text = "(inch)"
        '
        'DescriptionTxt
        '
        Me.DescriptionTxt.Location = New System.Drawing.Point(417, 86)
        Me.DescriptionTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.DescriptionTxt.Name = "DescriptionTxt"
        Me.DescriptionTxt.Size = New System.Drawing.Size(439, 31)
        Me.DescriptionTxt.TabIndex = 16
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(272, 89)
        Me.Label24.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(120, 25)
        Me.Label24.TabIndex = 92
        Me.Label24.Text = "Description"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(226, 278)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(23, 25)
        Me.Label21.TabIndex = 91
        Me.Label21.Text = "y"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(226, 237)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(23, 25)
        Me.Label22.TabIndex = 90
        Me.Label22.Text = "x"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(226, 181)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(23, 25)
        Me.Label20.TabIndex = 89
        Me.Label20.Text = "y"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(226, 140)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(23, 25)
        Me.Label15.TabIndex = 88
        Me.Label15.Text = "x"
        '
        'TireLoad_unit
        '
        Me.TireLoad_unit.AutoSize = True
        Me.TireLoad_unit.Location = New System.Drawing.Point(1046, 43)
        Me.TireLoad_unit.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.TireLoad_unit.Name = "TireLoad_unit"
        Me.TireLoad_unit.Size = New System.Drawing.Size(54, 25)
        Me.TireLoad_unit.TabIndex = 87
        Me.TireLoad_unit.Text = "(lbs)"
        '
        'TirePres_unit
        '
        Me.TirePres_unit.AutoSize = True
        Me.TirePres_unit.Location = New System.Drawing.Point(619, 42)
        Me.TirePres_unit.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.TirePres_unit.Name = "TirePres_unit"
        Me.TirePres_unit.Size = New System.Drawing.Size(54, 25)
        Me.TirePres_unit.TabIndex = 86
        Me.TirePres_unit.Text = "(psi)"
        '
        'SelectTireLbl
        '
        Me.SelectTireLbl.AutoSize = True
        Me.SelectTireLbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectTireLbl.ForeColor = System.Drawing.Color.SteelBlue
        Me.SelectTireLbl.Location = New System.Drawing.Point(16, 61)
        Me.SelectTireLbl.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.SelectTireLbl.Name = "SelectTireLbl"
        Me.SelectTireLbl.Size = New System.Drawing.Size(169, 25)
        Me.SelectTireLbl.TabIndex = 201
        Me.SelectTireLbl.Text = "Select Tire Load"
        '
        'TireLoadTxt
        '
        Me.TireLoadTxt.Location = New System.Drawing.Point(843, 40)
        Me.TireLoadTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.TireLoadTxt.Name = "TireLoadTxt"
        Me.TireLoadTxt.Size = New System.Drawing.Size(190, 31)
        Me.TireLoadTxt.TabIndex = 15
        '
        'EY_6
        '
        Me.EY_6.Location = New System.Drawing.Point(1017, 275)
        Me.EY_6.Margin = New System.Windows.Forms.Padding(4)
        Me.EY_6.Name = "EY_6"
        Me.EY_6.Size = New System.Drawing.Size(112, 31)
        Me.EY_6.TabIndex = 40
        Me.EY_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'EX_6
        '
        Me.EX_6.Location = New System.Drawing.Point(1017, 234)
        Me.EX_6.Margin = New System.Windows.Forms.Padding(4)
        Me.EX_6.Name = "EX_6"
        Me.EX_6.Size = New System.Drawing.Size(112, 31)
        Me.EX_6.TabIndex = 39
        Me.EX_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'EY_5
        '
        Me.EY_5.Location = New System.Drawing.Point(869, 275)
        Me.EY_5.Margin = New System.Windows.Forms.Padding(4)
        Me.EY_5.Name = "EY_5"
        Me.EY_5.Size = New System.Drawing.Size(112, 31)
        Me.EY_5.TabIndex = 38
        Me.EY_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'EX_5
        '
        Me.EX_5.Location = New System.Drawing.Point(869, 234)
        Me.EX_5.Margin = New System.Windows.Forms.Padding(4)
        Me.EX_5.Name = "EX_5"
        Me.EX_5.Size = New System.Drawing.Size(112, 31)
        Me.EX_5.TabIndex = 37
        Me.EX_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'EY_4
        '
        Me.EY_4.Location = New System.Drawing.Point(713, 275)
        Me.EY_4.Margin = New System.Windows.Forms.Padding(4)
        Me.EY_4.Name = "EY_4"
        Me.EY_4.Size = New System.Drawing.Size(112, 31)
        Me.EY_4.TabIndex = 36
        Me.EY_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'EX_4
        '
        Me.EX_4.Location = New System.Drawing.Point(713, 234)
        Me.EX_4.Margin = New System.Windows.Forms.Padding(4)
        Me.EX_4.Name = "EX_4"
        Me.EX_4.Size = New System.Drawing.Size(112, 31)
        Me.EX_4.TabIndex = 35
        Me.EX_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'EY_3
        '
        Me.EY_3.Location = New System.Drawing.Point(569, 275)
        Me.EY_3.Margin = New System.Windows.Forms.Padding(4)
        Me.EY_3.Name = "EY_3"
        Me.EY_3.Size = New System.Drawing.Size(112, 31)
        Me.EY_3.TabIndex = 34
        Me.EY_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'EX_3
        '
        Me.EX_3.Location = New System.Drawing.Point(569, 234)
        Me.EX_3.Margin = New System.Windows.Forms.Padding(4)
        Me.EX_3.Name = "EX_3"
        Me.EX_3.Size = New System.Drawing.Size(112, 31)
        Me.EX_3.TabIndex = 33
        Me.EX_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'EY_2
        '
        Me.EY_2.Location = New System.Drawing.Point(417, 275)
        Me.EY_2.Margin = New System.Windows.Forms.Padding(4)
        Me.EY_2.Name = "EY_2"
        Me.EY_2.Size = New System.Drawing.Size(112, 31)
        Me.EY_2.TabIndex = 32
        Me.EY_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'EX_2
        '
        Me.EX_2.Location = New System.Drawing.Point(417, 234)
        Me.EX_2.Margin = New System.Windows.Forms.Padding(4)
        Me.EX_2.Name = "EX_2"
        Me.EX_2.Size = New System.Drawing.Size(112, 31)
        Me.EX_2.TabIndex = 31
        Me.EX_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'EY_1
        '
        Me.EY_1.Location = New System.Drawing.Point(265, 275)
        Me.EY_1.Margin = New System.Windows.Forms.Padding(4)
        Me.EY_1.Name = "EY_1"
        Me.EY_1.Size = New System.Drawing.Size(112, 31)
        Me.EY_1.TabIndex = 30
        Me.EY_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'EX_1
        '
        Me.EX_1.Location = New System.Drawing.Point(265, 234)
        Me.EX_1.Margin = New System.Windows.Forms.Padding(4)
        Me.EX_1.Name = "EX_1"
        Me.EX_1.Size = New System.Drawing.Size(112, 31)
        Me.EX_1.TabIndex = 29
        Me.EX_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.875!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 234)
        Me.Label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(113, 50)
        Me.Label6.TabIndex = 65
        Me.Label6.Text = "Evaluation" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Points"
        '
        'LY_6
        '
        Me.LY_6.Location = New System.Drawing.Point(1017, 178)
        Me.LY_6.Margin = New System.Windows.Forms.Padding(4)
        Me.LY_6.Name = "LY_6"
        Me.LY_6.Size = New System.Drawing.Size(112, 31)
        Me.LY_6.TabIndex = 28
        Me.LY_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LX_6
        '
        Me.LX_6.Location = New System.Drawing.Point(1017, 137)
        Me.LX_6.Margin = New System.Windows.Forms.Padding(4)
        Me.LX_6.Name = "LX_6"
        Me.LX_6.Size = New System.Drawing.Size(112, 31)
        Me.LX_6.TabIndex = 27
        Me.LX_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LY_5
        '
        Me.LY_5.Location = New System.Drawing.Point(869, 178)
        Me.LY_5.Margin = New System.Windows.Forms.Padding(4)
        Me.LY_5.Name = "LY_5"
        Me.LY_5.Size = New System.Drawing.Size(112, 31)
        Me.LY_5.TabIndex = 26
        Me.LY_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LX_5
        '
        Me.LX_5.Location = New System.Drawing.Point(869, 137)
        Me.LX_5.Margin = New System.Windows.Forms.Padding(4)
        Me.LX_5.Name = "LX_5"
        Me.LX_5.Size = New System.Drawing.Size(112, 31)
        Me.LX_5.TabIndex = 25
        Me.LX_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LY_4
        '
        Me.LY_4.Location = New System.Drawing.Point(713, 178)
        Me.LY_4.Margin = New System.Windows.Forms.Padding(4)
        Me.LY_4.Name = "LY_4"
        Me.LY_4.Size = New System.Drawing.Size(112, 31)
        Me.LY_4.TabIndex = 24
        Me.LY_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LX_4
        '
        Me.LX_4.Location = New System.Drawing.Point(713, 137)
        Me.LX_4.Margin = New System.Windows.Forms.Padding(4)
        Me.LX_4.Name = "LX_4"
        Me.LX_4.Size = New System.Drawing.Size(112, 31)
        Me.LX_4.TabIndex = 23
        Me.LX_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LY_3
        '
        Me.LY_3.Location = New System.Drawing.Point(569, 178)
        Me.LY_3.Margin = New System.Windows.Forms.Padding(4)
        Me.LY_3.Name = "LY_3"
        Me.LY_3.Size = New System.Drawing.Size(112, 31)
        Me.LY_3.TabIndex = 22
        Me.LY_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LX_3
        '
        Me.LX_3.Location = New System.Drawing.Point(569, 137)
        Me.LX_3.Margin = New System.Windows.Forms.Padding(4)
        Me.LX_3.Name = "LX_3"
        Me.LX_3.Size = New System.Drawing.Size(112, 31)
        Me.LX_3.TabIndex = 21
        Me.LX_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LY_2
        '
        Me.LY_2.Location = New System.Drawing.Point(417, 178)
        Me.LY_2.Margin = New System.Windows.Forms.Padding(4)
        Me.LY_2.Name = "LY_2"
        Me.LY_2.Size = New System.Drawing.Size(112, 31)
        Me.LY_2.TabIndex = 20
        Me.LY_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LX_2
        '
        Me.LX_2.Location = New System.Drawing.Point(417, 137)
        Me.LX_2.Margin = New System.Windows.Forms.Padding(4)
        Me.LX_2.Name = "LX_2"
        Me.LX_2.Size = New System.Drawing.Size(112, 31)
        Me.LX_2.TabIndex = 19
        Me.LX_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LY_1
        '
        Me.LY_1.Location = New System.Drawing.Point(265, 178)
        Me.LY_1.Margin = New System.Windows.Forms.Padding(4)
        Me.LY_1.Name = "LY_1"
        Me.LY_1.Size = New System.Drawing.Size(112, 31)
        Me.LY_1.TabIndex = 18
        Me.LY_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LX_1
        '
        Me.LX_1.Location = New System.Drawing.Point(265, 137)
        Me.LX_1.Margin = New System.Windows.Forms.Padding(4)
        Me.LX_1.Name = "LX_1"
        Me.LX_1.Size = New System.Drawing.Size(112, 31)
        Me.LX_1.TabIndex = 17
        Me.LX_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(16, 137)
        Me.Label26.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(105, 50)
        Me.Label26.TabIndex = 26
        Me.Label26.Text = "Load" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Locations"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TirePressureTxt
        '
        Me.TirePressureTxt.Location = New System.Drawing.Point(417, 40)
        Me.TirePressureTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.TirePressureTxt.Name = "TirePressureTxt"
        Me.TirePressureTxt.Size = New System.Drawing.Size(190, 31)
        Me.TirePressureTxt.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(256, 43)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(141, 25)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Tire Pressure"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(725, 43)
        Me.Label14.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(103, 25)
        Me.Label14.TabIndex = 16
        Me.Label14.Text = "Tire Load"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.Density_unit)
        Me.GroupBox3.Controls.Add(Me.A4DenTxt)
        Me.GroupBox3.Controls.Add(Me.A4AspTxt)
        Me.GroupBox3.Controls.Add(Me.A4AirTxt)
        Me.GroupBox3.Controls.Add(Me.A4NameTxt)
        Me.GroupBox3.Controls.Add(Me.A3DenTxt)
        Me.GroupBox3.Controls.Add(Me.A3NameTxt)
        Me.GroupBox3.Controls.Add(Me.A3AspTxt)
        Me.GroupBox3.Controls.Add(Me.A1AirTxt)
        Me.GroupBox3.Controls.Add(Me.A2DenTxt)
        Me.GroupBox3.Controls.Add(Me.A2AspTxt)
        Me.GroupBox3.Controls.Add(Me.A2NameTxt)
        Me.GroupBox3.Controls.Add(Me.A3AirTxt)
        Me.GroupBox3.Controls.Add(Me.A1DenTxt)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.A1AspTxt)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.A1NameTxt)
        Me.GroupBox3.Controls.Add(Me.A2AirTxt)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Location = New System.Drawing.Point(30, 847)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBox3.Size = New System.Drawing.Size(1198, 254)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Asphaltic Layer Properties"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(120, 103)
        Me.Label33.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(88, 25)
        Me.Label33.TabIndex = 212
        Me.Label33.Text = "Existing"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(120, 53)
        Me.Label34.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(86, 25)
        Me.Label34.TabIndex = 214
        Me.Label34.Text = "Overlay"
        '
        'Density_unit
        '
        Me.Density_unit.AutoSize = True
        Me.Density_unit.Location = New System.Drawing.Point(1062, 18)
        Me.Density_unit.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Density_unit.Name = "Density_unit"
        Me.Density_unit.Size = New System.Drawing.Size(55, 25)
        Me.Density_unit.TabIndex = 115
        Me.Density_unit.Text = "(pcf)"
        '
        'A4DenTxt
        '
        Me.A4DenTxt.Location = New System.Drawing.Point(994, 204)
        Me.A4DenTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.A4DenTxt.Name = "A4DenTxt"
        Me.A4DenTxt.Size = New System.Drawing.Size(120, 31)
        Me.A4DenTxt.TabIndex = 120
        Me.A4DenTxt.Visible = False
        '
        'A4AspTxt
        '
        Me.A4AspTxt.Location = New System.Drawing.Point(748, 204)
        Me.A4AspTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.A4AspTxt.Name = "A4AspTxt"
        Me.A4AspTxt.Size = New System.Drawing.Size(120, 31)
        Me.A4AspTxt.TabIndex = 119
        Me.A4AspTxt.Visible = False
        '
        'A4AirTxt
        '
        Me.A4AirTxt.Location = New System.Drawing.Point(524, 204)
        Me.A4AirTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.A4AirTxt.Name = "A4AirTxt"
        Me.A4AirTxt.Size = New System.Drawing.Size(120, 31)
        Me.A4AirTxt.TabIndex = 118
        Me.A4AirTxt.Visible = False
        '
        'A4NameTxt
        '
        Me.A4NameTxt.Location = New System.Drawing.Point(242, 204)
        Me.A4NameTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.A4NameTxt.Name = "A4NameTxt"
        Me.A4NameTxt.Size = New System.Drawing.Size(200, 31)
        Me.A4NameTxt.TabIndex = 117
        Me.A4NameTxt.TabStop = False
        Me.A4NameTxt.Visible = False
        '
        'A3DenTxt
        '
        Me.A3DenTxt.Location = New System.Drawing.Point(994, 154)
        Me.A3DenTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.A3DenTxt.Name = "A3DenTxt"
        Me.A3DenTxt.Size = New System.Drawing.Size(120, 31)
        Me.A3DenTxt.TabIndex = 116
        Me.A3DenTxt.Visible = False
        '
        'A3NameTxt
        '
        Me.A3NameTxt.Location = New System.Drawing.Point(242, 150)
        Me.A3NameTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.A3NameTxt.Name = "A3NameTxt"
        Me.A3NameTxt.Size = New System.Drawing.Size(200, 31)
        Me.A3NameTxt.TabIndex = 113
        Me.A3NameTxt.TabStop = False
        Me.A3NameTxt.Visible = False
        '
        'A3AspTxt
        '
        Me.A3AspTxt.Location = New System.Drawing.Point(748, 154)
        Me.A3AspTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.A3AspTxt.Name = "A3AspTxt"
        Me.A3AspTxt.Size = New System.Drawing.Size(120, 31)
        Me.A3AspTxt.TabIndex = 115
        Me.A3AspTxt.Visible = False
        '
        'A1AirTxt
        '
        Me.A1AirTxt.Location = New System.Drawing.Point(524, 50)
        Me.A1AirTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.A1AirTxt.Name = "A1AirTxt"
        Me.A1AirTxt.Size = New System.Drawing.Size(120, 31)
        Me.A1AirTxt.TabIndex = 106
        Me.A1AirTxt.Text = "5"
        Me.A1AirTxt.Visible = False
        '
        'A2DenTxt
        '
        Me.A2DenTxt.Location = New System.Drawing.Point(994, 100)
        Me.A2DenTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.A2DenTxt.Name = "A2DenTxt"
        Me.A2DenTxt.Size = New System.Drawing.Size(120, 31)
        Me.A2DenTxt.TabIndex = 112
        Me.A2DenTxt.Text = "155"
        Me.A2DenTxt.Visible = False
        '
        'A2AspTxt
        '
        Me.A2AspTxt.Location = New System.Drawing.Point(748, 100)
        Me.A2AspTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.A2AspTxt.Name = "A2AspTxt"
        Me.A2AspTxt.Size = New System.Drawing.Size(120, 31)
        Me.A2AspTxt.TabIndex = 111
        Me.A2AspTxt.Text = "6.5"
        Me.A2AspTxt.Visible = False
        '
        'A2NameTxt
        '
        Me.A2NameTxt.Location = New System.Drawing.Point(242, 100)
        Me.A2NameTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.A2NameTxt.Name = "A2NameTxt"
        Me.A2NameTxt.Size = New System.Drawing.Size(200, 31)
        Me.A2NameTxt.TabIndex = 109
        Me.A2NameTxt.TabStop = False
        Me.A2NameTxt.Text = "Asphalt"
        Me.A2NameTxt.Visible = False
        '
        'A3AirTxt
        '
        Me.A3AirTxt.Location = New System.Drawing.Point(524, 154)
        Me.A3AirTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.A3AirTxt.Name = "A3AirTxt"
        Me.A3AirTxt.Size = New System.Drawing.Size(120, 31)
        Me.A3AirTxt.TabIndex = 114
        Me.A3AirTxt.Visible = False
        '
        'A1DenTxt
        '
        Me.A1DenTxt.Location = New System.Drawing.Point(994, 50)
        Me.A1DenTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.A1DenTxt.Name = "A1DenTxt"
        Me.A1DenTxt.Size = New System.Drawing.Size(120, 31)
        Me.A1DenTxt.TabIndex = 108
        Me.A1DenTxt.Text = "149"
        Me.A1DenTxt.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(972, 18)
        Me.Label23.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(84, 25)
        Me.Label23.TabIndex = 23
        Me.Label23.Text = "Density"
        '
        'A1AspTxt
        '
        Me.A1AspTxt.Location = New System.Drawing.Point(748, 50)
        Me.A1AspTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.A1AspTxt.Name = "A1AspTxt"
        Me.A1AspTxt.Size = New System.Drawing.Size(120, 31)
        Me.A1AspTxt.TabIndex = 107
        Me.A1AspTxt.Text = "6.2"
        Me.A1AspTxt.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(756, 16)
        Me.Label16.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(109, 25)
        Me.Label16.TabIndex = 21
        Me.Label16.Text = "% Asphalt"
        '
        'A1NameTxt
        '
        Me.A1NameTxt.Location = New System.Drawing.Point(242, 48)
        Me.A1NameTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.A1NameTxt.Name = "A1NameTxt"
        Me.A1NameTxt.Size = New System.Drawing.Size(200, 31)
        Me.A1NameTxt.TabIndex = 105
        Me.A1NameTxt.TabStop = False
        Me.A1NameTxt.Text = "Overlay Asphalt"
        Me.A1NameTxt.Visible = False
        '
        'A2AirTxt
        '
        Me.A2AirTxt.Location = New System.Drawing.Point(524, 100)
        Me.A2AirTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.A2AirTxt.Name = "A2AirTxt"
        Me.A2AirTxt.Size = New System.Drawing.Size(120, 31)
        Me.A2AirTxt.TabIndex = 110
        Me.A2AirTxt.Text = "2"
        Me.A2AirTxt.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(568, 18)
        Me.Label17.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(63, 25)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "% Air"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(120, 66)
        Me.Label31.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(96, 25)
        Me.Label31.TabIndex = 213
        Me.Label31.Text = "_______"
        '
        'AnalyzeButton
        '
        Me.AnalyzeButton.Location = New System.Drawing.Point(1493, 864)
        Me.AnalyzeButton.Margin = New System.Windows.Forms.Padding(6)
        Me.AnalyzeButton.Name = "AnalyzeButton"
        Me.AnalyzeButton.Size = New System.Drawing.Size(300, 90)
        Me.AnalyzeButton.TabIndex = 121
        Me.AnalyzeButton.Text = "Analyze"
        Me.AnalyzeButton.UseVisualStyleBackColor = True
        '
        'chkOverlay
        '
        Me.chkOverlay.AutoSize = True
        Me.chkOverlay.Location = New System.Drawing.Point(24, 22)
        Me.chkOverlay.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOverlay.Name = "chkOverlay"
        Me.chkOverlay.Size = New System.Drawing.Size(191, 29)
        Me.chkOverlay.TabIndex = 124
        Me.chkOverlay.TabStop = False
        Me.chkOverlay.Text = "Overlay Design"
        Me.chkOverlay.UseVisualStyleBackColor = True
        '
        'UnitType0
        '
        Me.UnitType0.AutoSize = True
        Me.UnitType0.Checked = True
        Me.UnitType0.Location = New System.Drawing.Point(1614, 42)
        Me.UnitType0.Margin = New System.Windows.Forms.Padding(4)
        Me.UnitType0.Name = "UnitType0"
        Me.UnitType0.Size = New System.Drawing.Size(181, 29)
        Me.UnitType0.TabIndex = 125
        Me.UnitType0.TabStop = True
        Me.UnitType0.Text = "US Customary"
        Me.UnitType0.UseVisualStyleBackColor = True
        '
        'UnitType1
        '
        Me.UnitType1.AutoSize = True
        Me.UnitType1.Location = New System.Drawing.Point(1852, 42)
        Me.UnitType1.Margin = New System.Windows.Forms.Padding(4)
        Me.UnitType1.Name = "UnitType1"
        Me.UnitType1.Size = New System.Drawing.Size(102, 29)
        Me.UnitType1.TabIndex = 126
        Me.UnitType1.Text = "Metric"
        Me.UnitType1.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(1532, 44)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(56, 25)
        Me.Label19.TabIndex = 55
        Me.Label19.Text = "Unit:"
        '
        'cmdBack
        '
        Me.cmdBack.Location = New System.Drawing.Point(1305, 998)
        Me.cmdBack.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(300, 92)
        Me.cmdBack.TabIndex = 122
        Me.cmdBack.TabStop = False
        Me.cmdBack.Text = "Back to Traffic"
        Me.cmdBack.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(1693, 998)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(300, 92)
        Me.cmdCancel.TabIndex = 123
        Me.cmdCancel.TabStop = False
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'MechanisticDesign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(2074, 1129)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdBack)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.UnitType1)
        Me.Controls.Add(Me.UnitType0)
        Me.Controls.Add(Me.chkOverlay)
        Me.Controls.Add(Me.AnalyzeButton)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "MechanisticDesign"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mechanistic Design"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
