Partial Class ExcessFineDesign
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ExcessFineDesign))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me._traffictxt_0 = New System.Windows.Forms.TextBox
        Me._traffictxt_1 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.deflectionlbl = New System.Windows.Forms.Label
        Me.DeflectionText = New System.Windows.Forms.TextBox
        Me.Thickness = New System.Windows.Forms.TextBox
        Me.totalpavethicklbl = New System.Windows.Forms.Label
        Me.L1lbl = New System.Windows.Forms.Label
        Me._Depth_0 = New System.Windows.Forms.TextBox
        Me.L2lbl = New System.Windows.Forms.Label
        Me.L3lbl = New System.Windows.Forms.Label
        Me.L4lbl = New System.Windows.Forms.Label
        Me.L5lbl = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.depthlbl = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblNLayers = New System.Windows.Forms.Label
        Me._p200_6 = New System.Windows.Forms.TextBox
        Me._thick_6 = New System.Windows.Forms.TextBox
        Me._Depth_6 = New System.Windows.Forms.TextBox
        Me._p200_5 = New System.Windows.Forms.TextBox
        Me._thick_5 = New System.Windows.Forms.TextBox
        Me._Depth_5 = New System.Windows.Forms.TextBox
        Me._p200_4 = New System.Windows.Forms.TextBox
        Me._thick_4 = New System.Windows.Forms.TextBox
        Me._Depth_4 = New System.Windows.Forms.TextBox
        Me._p200_3 = New System.Windows.Forms.TextBox
        Me._thick_3 = New System.Windows.Forms.TextBox
        Me._Depth_3 = New System.Windows.Forms.TextBox
        Me._p200_2 = New System.Windows.Forms.TextBox
        Me._thick_2 = New System.Windows.Forms.TextBox
        Me._Depth_2 = New System.Windows.Forms.TextBox
        Me._p200_1 = New System.Windows.Forms.TextBox
        Me._thick_1 = New System.Windows.Forms.TextBox
        Me._Depth_1 = New System.Windows.Forms.TextBox
        Me._p200_0 = New System.Windows.Forms.TextBox
        Me._thick_0 = New System.Windows.Forms.TextBox
        Me.L7lbl = New System.Windows.Forms.Label
        Me.L6lbl = New System.Windows.Forms.Label
        Me.LayerCombo = New System.Windows.Forms.ComboBox
        Me.Fines = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.thicklbl = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.lblNDesigns = New System.Windows.Forms.Label
        Me.thick2lbl = New System.Windows.Forms.Label
        Me.lblDesign7 = New System.Windows.Forms.Label
        Me.lblDesign8 = New System.Windows.Forms.Label
        Me.lblDesign9 = New System.Windows.Forms.Label
        Me.lblDesign10 = New System.Windows.Forms.Label
        Me.lblDesign11 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Marshall_Stab = New System.Windows.Forms.TextBox
        Me.lblDesign6 = New System.Windows.Forms.Label
        Me.Marshall = New System.Windows.Forms.Label
        Me.lblDesign5 = New System.Windows.Forms.Label
        Me.lblDesign4 = New System.Windows.Forms.Label
        Me.lblDesign3 = New System.Windows.Forms.Label
        Me.lblDesign2 = New System.Windows.Forms.Label
        Me.lblDesign1 = New System.Windows.Forms.Label
        Me.lblDesign0 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me._BaseThick_11 = New System.Windows.Forms.TextBox
        Me._PaveThick_11 = New System.Windows.Forms.TextBox
        Me._BaseThick_5 = New System.Windows.Forms.TextBox
        Me._PaveThick_5 = New System.Windows.Forms.TextBox
        Me._BaseThick_10 = New System.Windows.Forms.TextBox
        Me._PaveThick_10 = New System.Windows.Forms.TextBox
        Me._BaseThick_4 = New System.Windows.Forms.TextBox
        Me._PaveThick_4 = New System.Windows.Forms.TextBox
        Me._BaseThick_9 = New System.Windows.Forms.TextBox
        Me._PaveThick_9 = New System.Windows.Forms.TextBox
        Me._BaseThick_3 = New System.Windows.Forms.TextBox
        Me._PaveThick_3 = New System.Windows.Forms.TextBox
        Me._BaseThick_8 = New System.Windows.Forms.TextBox
        Me._PaveThick_8 = New System.Windows.Forms.TextBox
        Me._BaseThick_2 = New System.Windows.Forms.TextBox
        Me._PaveThick_2 = New System.Windows.Forms.TextBox
        Me._BaseThick_7 = New System.Windows.Forms.TextBox
        Me._PaveThick_7 = New System.Windows.Forms.TextBox
        Me._BaseThick_1 = New System.Windows.Forms.TextBox
        Me._PaveThick_1 = New System.Windows.Forms.TextBox
        Me._BaseThick_6 = New System.Windows.Forms.TextBox
        Me._PaveThick_6 = New System.Windows.Forms.TextBox
        Me._BaseThick_0 = New System.Windows.Forms.TextBox
        Me._BaseLbl_0 = New System.Windows.Forms.Label
        Me._PaveThick_0 = New System.Windows.Forms.TextBox
        Me._AsphaltThick_0 = New System.Windows.Forms.Label
        Me._unitsOption_0 = New System.Windows.Forms.RadioButton
        Me._unitsOption_1 = New System.Windows.Forms.RadioButton
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmdBackTraffic = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me._traffictxt_0)
        Me.GroupBox1.Controls.Add(Me._traffictxt_1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(34, 80)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBox1.Size = New System.Drawing.Size(740, 150)
        Me.GroupBox1.TabIndex = 26
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Traffic Data"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(288, 100)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 25)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "AADT"
        '
        '_traffictxt_0
        '
        Me._traffictxt_0.Enabled = False
        Me._traffictxt_0.Location = New System.Drawing.Point(375, 34)
        Me._traffictxt_0.Margin = New System.Windows.Forms.Padding(6)
        Me._traffictxt_0.Name = "_traffictxt_0"
        Me._traffictxt_0.Size = New System.Drawing.Size(158, 31)
        Me._traffictxt_0.TabIndex = 14
        '
        '_traffictxt_1
        '
        Me._traffictxt_1.Enabled = False
        Me._traffictxt_1.Location = New System.Drawing.Point(375, 92)
        Me._traffictxt_1.Margin = New System.Windows.Forms.Padding(6)
        Me._traffictxt_1.Name = "_traffictxt_1"
        Me._traffictxt_1.Size = New System.Drawing.Size(158, 31)
        Me._traffictxt_1.TabIndex = 20
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(226, 42)
        Me.Label5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(131, 25)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Total ESALs"
        '
        'deflectionlbl
        '
        Me.deflectionlbl.AutoSize = True
        Me.deflectionlbl.Location = New System.Drawing.Point(107, 53)
        Me.deflectionlbl.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.deflectionlbl.Name = "deflectionlbl"
        Me.deflectionlbl.Size = New System.Drawing.Size(211, 25)
        Me.deflectionlbl.TabIndex = 13
        Me.deflectionlbl.Text = "Predicted Deflection:"
        '
        'DeflectionText
        '
        Me.DeflectionText.BackColor = System.Drawing.SystemColors.ControlLight
        Me.DeflectionText.Location = New System.Drawing.Point(330, 50)
        Me.DeflectionText.Margin = New System.Windows.Forms.Padding(6)
        Me.DeflectionText.Name = "DeflectionText"
        Me.DeflectionText.ReadOnly = True
        Me.DeflectionText.Size = New System.Drawing.Size(126, 31)
        Me.DeflectionText.TabIndex = 14
        '
        'Thickness
        '
        Me.Thickness.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Thickness.Location = New System.Drawing.Point(330, 100)
        Me.Thickness.Margin = New System.Windows.Forms.Padding(6)
        Me.Thickness.Name = "Thickness"
        Me.Thickness.ReadOnly = True
        Me.Thickness.Size = New System.Drawing.Size(126, 31)
        Me.Thickness.TabIndex = 20
        '
        'totalpavethicklbl
        '
        Me.totalpavethicklbl.AutoSize = True
        Me.totalpavethicklbl.Location = New System.Drawing.Point(107, 103)
        Me.totalpavethicklbl.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.totalpavethicklbl.Name = "totalpavethicklbl"
        Me.totalpavethicklbl.Size = New System.Drawing.Size(211, 25)
        Me.totalpavethicklbl.TabIndex = 16
        Me.totalpavethicklbl.Text = "AC Layer Thickness:"
        '
        'L1lbl
        '
        Me.L1lbl.AutoSize = True
        Me.L1lbl.Location = New System.Drawing.Point(57, 263)
        Me.L1lbl.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.L1lbl.Name = "L1lbl"
        Me.L1lbl.Size = New System.Drawing.Size(24, 25)
        Me.L1lbl.TabIndex = 12
        Me.L1lbl.Text = "1"
        '
        '_Depth_0
        '
        Me._Depth_0.BackColor = System.Drawing.SystemColors.ControlLight
        Me._Depth_0.Location = New System.Drawing.Point(170, 260)
        Me._Depth_0.Margin = New System.Windows.Forms.Padding(6)
        Me._Depth_0.Name = "_Depth_0"
        Me._Depth_0.ReadOnly = True
        Me._Depth_0.Size = New System.Drawing.Size(126, 31)
        Me._Depth_0.TabIndex = 15
        '
        'L2lbl
        '
        Me.L2lbl.AutoSize = True
        Me.L2lbl.Location = New System.Drawing.Point(57, 307)
        Me.L2lbl.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.L2lbl.Name = "L2lbl"
        Me.L2lbl.Size = New System.Drawing.Size(24, 25)
        Me.L2lbl.TabIndex = 24
        Me.L2lbl.Text = "2"
        '
        'L3lbl
        '
        Me.L3lbl.AutoSize = True
        Me.L3lbl.Location = New System.Drawing.Point(57, 351)
        Me.L3lbl.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.L3lbl.Name = "L3lbl"
        Me.L3lbl.Size = New System.Drawing.Size(24, 25)
        Me.L3lbl.TabIndex = 25
        Me.L3lbl.Text = "3"
        '
        'L4lbl
        '
        Me.L4lbl.AutoSize = True
        Me.L4lbl.Location = New System.Drawing.Point(57, 395)
        Me.L4lbl.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.L4lbl.Name = "L4lbl"
        Me.L4lbl.Size = New System.Drawing.Size(24, 25)
        Me.L4lbl.TabIndex = 26
        Me.L4lbl.Text = "4"
        '
        'L5lbl
        '
        Me.L5lbl.AutoSize = True
        Me.L5lbl.Location = New System.Drawing.Point(57, 439)
        Me.L5lbl.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.L5lbl.Name = "L5lbl"
        Me.L5lbl.Size = New System.Drawing.Size(24, 25)
        Me.L5lbl.TabIndex = 27
        Me.L5lbl.Text = "5"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(17, 219)
        Me.Label14.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(105, 25)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "Layer No."
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'depthlbl
        '
        Me.depthlbl.AutoSize = True
        Me.depthlbl.Location = New System.Drawing.Point(134, 219)
        Me.depthlbl.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.depthlbl.Name = "depthlbl"
        Me.depthlbl.Size = New System.Drawing.Size(199, 25)
        Me.depthlbl.TabIndex = 29
        Me.depthlbl.Text = "Depth Interval (mm)"
        Me.depthlbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblNLayers)
        Me.GroupBox3.Controls.Add(Me._p200_6)
        Me.GroupBox3.Controls.Add(Me._thick_6)
        Me.GroupBox3.Controls.Add(Me._Depth_6)
        Me.GroupBox3.Controls.Add(Me._p200_5)
        Me.GroupBox3.Controls.Add(Me._thick_5)
        Me.GroupBox3.Controls.Add(Me._Depth_5)
        Me.GroupBox3.Controls.Add(Me._p200_4)
        Me.GroupBox3.Controls.Add(Me._thick_4)
        Me.GroupBox3.Controls.Add(Me._Depth_4)
        Me.GroupBox3.Controls.Add(Me._p200_3)
        Me.GroupBox3.Controls.Add(Me._thick_3)
        Me.GroupBox3.Controls.Add(Me._Depth_3)
        Me.GroupBox3.Controls.Add(Me._p200_2)
        Me.GroupBox3.Controls.Add(Me._thick_2)
        Me.GroupBox3.Controls.Add(Me._Depth_2)
        Me.GroupBox3.Controls.Add(Me._p200_1)
        Me.GroupBox3.Controls.Add(Me._thick_1)
        Me.GroupBox3.Controls.Add(Me._Depth_1)
        Me.GroupBox3.Controls.Add(Me._p200_0)
        Me.GroupBox3.Controls.Add(Me._thick_0)
        Me.GroupBox3.Controls.Add(Me.L7lbl)
        Me.GroupBox3.Controls.Add(Me.L6lbl)
        Me.GroupBox3.Controls.Add(Me.LayerCombo)
        Me.GroupBox3.Controls.Add(Me.Fines)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.thicklbl)
        Me.GroupBox3.Controls.Add(Me.depthlbl)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.L5lbl)
        Me.GroupBox3.Controls.Add(Me.L4lbl)
        Me.GroupBox3.Controls.Add(Me.L3lbl)
        Me.GroupBox3.Controls.Add(Me.L2lbl)
        Me.GroupBox3.Controls.Add(Me._Depth_0)
        Me.GroupBox3.Controls.Add(Me.L1lbl)
        Me.GroupBox3.Location = New System.Drawing.Point(34, 250)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBox3.Size = New System.Drawing.Size(740, 852)
        Me.GroupBox3.TabIndex = 99
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Unbound Layer Data"
        '
        'lblNLayers
        '
        Me.lblNLayers.Location = New System.Drawing.Point(647, 579)
        Me.lblNLayers.Name = "lblNLayers"
        Me.lblNLayers.Size = New System.Drawing.Size(50, 25)
        Me.lblNLayers.TabIndex = 92
        Me.lblNLayers.Text = "1"
        Me.lblNLayers.Visible = False
        '
        '_p200_6
        '
        Me._p200_6.Location = New System.Drawing.Point(571, 524)
        Me._p200_6.Margin = New System.Windows.Forms.Padding(6)
        Me._p200_6.Name = "_p200_6"
        Me._p200_6.Size = New System.Drawing.Size(126, 31)
        Me._p200_6.TabIndex = 71

        '
        '_thick_6
        '
        Me._thick_6.Location = New System.Drawing.Point(387, 524)
        Me._thick_6.Margin = New System.Windows.Forms.Padding(6)
        Me._thick_6.Name = "_thick_6"
        Me._thick_6.Size = New System.Drawing.Size(126, 31)
        Me._thick_6.TabIndex = 70
        '
        '_Depth_6
        '
        Me._Depth_6.BackColor = System.Drawing.SystemColors.ControlLight
        Me._Depth_6.Location = New System.Drawing.Point(170, 524)
        Me._Depth_6.Margin = New System.Windows.Forms.Padding(6)
        Me._Depth_6.Name = "_Depth_6"
        Me._Depth_6.ReadOnly = True
        Me._Depth_6.Size = New System.Drawing.Size(126, 31)
        Me._Depth_6.TabIndex = 69
        '
        '_p200_5
        '
        Me._p200_5.Location = New System.Drawing.Point(571, 480)
        Me._p200_5.Margin = New System.Windows.Forms.Padding(6)
        Me._p200_5.Name = "_p200_5"
        Me._p200_5.Size = New System.Drawing.Size(126, 31)
        Me._p200_5.TabIndex = 68
        '
        '_thick_5
        '
        Me._thick_5.Location = New System.Drawing.Point(387, 480)
        Me._thick_5.Margin = New System.Windows.Forms.Padding(6)
        Me._thick_5.Name = "_thick_5"
        Me._thick_5.Size = New System.Drawing.Size(126, 31)
        Me._thick_5.TabIndex = 67
        '
        '_Depth_5
        '
        Me._Depth_5.BackColor = System.Drawing.SystemColors.ControlLight
        Me._Depth_5.Location = New System.Drawing.Point(170, 480)
        Me._Depth_5.Margin = New System.Windows.Forms.Padding(6)
        Me._Depth_5.Name = "_Depth_5"
        Me._Depth_5.ReadOnly = True
        Me._Depth_5.Size = New System.Drawing.Size(126, 31)
        Me._Depth_5.TabIndex = 66
        '
        '_p200_4
        '
        Me._p200_4.Location = New System.Drawing.Point(571, 436)
        Me._p200_4.Margin = New System.Windows.Forms.Padding(6)
        Me._p200_4.Name = "_p200_4"
        Me._p200_4.Size = New System.Drawing.Size(126, 31)
        Me._p200_4.TabIndex = 65
        '
        '_thick_4
        '
        Me._thick_4.Location = New System.Drawing.Point(387, 436)
        Me._thick_4.Margin = New System.Windows.Forms.Padding(6)
        Me._thick_4.Name = "_thick_4"
        Me._thick_4.Size = New System.Drawing.Size(126, 31)
        Me._thick_4.TabIndex = 64
        '
        '_Depth_4
        '
        Me._Depth_4.BackColor = System.Drawing.SystemColors.ControlLight
        Me._Depth_4.Location = New System.Drawing.Point(170, 436)
        Me._Depth_4.Margin = New System.Windows.Forms.Padding(6)
        Me._Depth_4.Name = "_Depth_4"
        Me._Depth_4.ReadOnly = True
        Me._Depth_4.Size = New System.Drawing.Size(126, 31)
        Me._Depth_4.TabIndex = 63
        '
        '_p200_3
        '
        Me._p200_3.Location = New System.Drawing.Point(571, 392)
        Me._p200_3.Margin = New System.Windows.Forms.Padding(6)
        Me._p200_3.Name = "_p200_3"
        Me._p200_3.Size = New System.Drawing.Size(126, 31)
        Me._p200_3.TabIndex = 62
        '
        '_thick_3
        '
        Me._thick_3.Location = New System.Drawing.Point(387, 392)
        Me._thick_3.Margin = New System.Windows.Forms.Padding(6)
        Me._thick_3.Name = "_thick_3"
        Me._thick_3.Size = New System.Drawing.Size(126, 31)
        Me._thick_3.TabIndex = 61
        '
        '_Depth_3
        '
        Me._Depth_3.BackColor = System.Drawing.SystemColors.ControlLight
        Me._Depth_3.Location = New System.Drawing.Point(170, 392)
        Me._Depth_3.Margin = New System.Windows.Forms.Padding(6)
        Me._Depth_3.Name = "_Depth_3"
        Me._Depth_3.ReadOnly = True
        Me._Depth_3.Size = New System.Drawing.Size(126, 31)
        Me._Depth_3.TabIndex = 60
        '
        '_p200_2
        '
        Me._p200_2.Location = New System.Drawing.Point(571, 348)
        Me._p200_2.Margin = New System.Windows.Forms.Padding(6)
        Me._p200_2.Name = "_p200_2"
        Me._p200_2.Size = New System.Drawing.Size(126, 31)
        Me._p200_2.TabIndex = 59
        '
        '_thick_2
        '
        Me._thick_2.Location = New System.Drawing.Point(387, 348)
        Me._thick_2.Margin = New System.Windows.Forms.Padding(6)
        Me._thick_2.Name = "_thick_2"
        Me._thick_2.Size = New System.Drawing.Size(126, 31)
        Me._thick_2.TabIndex = 58
        '
        '_Depth_2
        '
        Me._Depth_2.BackColor = System.Drawing.SystemColors.ControlLight
        Me._Depth_2.Location = New System.Drawing.Point(170, 348)
        Me._Depth_2.Margin = New System.Windows.Forms.Padding(6)
        Me._Depth_2.Name = "_Depth_2"
        Me._Depth_2.ReadOnly = True
        Me._Depth_2.Size = New System.Drawing.Size(126, 31)
        Me._Depth_2.TabIndex = 57
        '
        '_p200_1
        '
        Me._p200_1.Location = New System.Drawing.Point(571, 304)
        Me._p200_1.Margin = New System.Windows.Forms.Padding(6)
        Me._p200_1.Name = "_p200_1"
        Me._p200_1.Size = New System.Drawing.Size(126, 31)
        Me._p200_1.TabIndex = 56
        '
        '_thick_1
        '
        Me._thick_1.Location = New System.Drawing.Point(387, 304)
        Me._thick_1.Margin = New System.Windows.Forms.Padding(6)
        Me._thick_1.Name = "_thick_1"
        Me._thick_1.Size = New System.Drawing.Size(126, 31)
        Me._thick_1.TabIndex = 55
        '
        '_Depth_1
        '
        Me._Depth_1.BackColor = System.Drawing.SystemColors.ControlLight
        Me._Depth_1.Location = New System.Drawing.Point(170, 304)
        Me._Depth_1.Margin = New System.Windows.Forms.Padding(6)
        Me._Depth_1.Name = "_Depth_1"
        Me._Depth_1.ReadOnly = True
        Me._Depth_1.Size = New System.Drawing.Size(126, 31)
        Me._Depth_1.TabIndex = 54
        '
        '_p200_0
        '
        Me._p200_0.Location = New System.Drawing.Point(571, 260)
        Me._p200_0.Margin = New System.Windows.Forms.Padding(6)
        Me._p200_0.Name = "_p200_0"
        Me._p200_0.Size = New System.Drawing.Size(126, 31)
        Me._p200_0.TabIndex = 53
        '
        '_thick_0
        '
        Me._thick_0.Location = New System.Drawing.Point(387, 260)
        Me._thick_0.Margin = New System.Windows.Forms.Padding(6)
        Me._thick_0.Name = "_thick_0"
        Me._thick_0.Size = New System.Drawing.Size(126, 31)
        Me._thick_0.TabIndex = 52
        '
        'L7lbl
        '
        Me.L7lbl.AutoSize = True
        Me.L7lbl.Location = New System.Drawing.Point(57, 527)
        Me.L7lbl.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.L7lbl.Name = "L7lbl"
        Me.L7lbl.Size = New System.Drawing.Size(24, 25)
        Me.L7lbl.TabIndex = 51
        Me.L7lbl.Text = "7"
        '
        'L6lbl
        '
        Me.L6lbl.AutoSize = True
        Me.L6lbl.Location = New System.Drawing.Point(57, 483)
        Me.L6lbl.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.L6lbl.Name = "L6lbl"
        Me.L6lbl.Size = New System.Drawing.Size(24, 25)
        Me.L6lbl.TabIndex = 47
        Me.L6lbl.Text = "6"
        '
        'LayerCombo
        '
        Me.LayerCombo.FormattingEnabled = True
        Me.LayerCombo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7"})
        Me.LayerCombo.Location = New System.Drawing.Point(270, 114)
        Me.LayerCombo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LayerCombo.Name = "LayerCombo"
        Me.LayerCombo.Size = New System.Drawing.Size(101, 33)
        Me.LayerCombo.TabIndex = 45
        Me.LayerCombo.Text = "3"
        '
        'Fines
        '
        Me.Fines.Location = New System.Drawing.Point(571, 216)
        Me.Fines.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Fines.Name = "Fines"
        Me.Fines.Size = New System.Drawing.Size(126, 31)
        Me.Fines.TabIndex = 44
        Me.Fines.Text = "P200 (%)"
        Me.Fines.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(57, 117)
        Me.Label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(188, 25)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "Number of Layers:"
        '
        'thicklbl
        '
        Me.thicklbl.Location = New System.Drawing.Point(368, 216)
        Me.thicklbl.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.thicklbl.Name = "thicklbl"
        Me.thicklbl.Size = New System.Drawing.Size(165, 31)
        Me.thicklbl.TabIndex = 35
        Me.thicklbl.Text = "Thickness (mm)"
        Me.thicklbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(812, 1187)
        Me.Button1.Margin = New System.Windows.Forms.Padding(6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(166, 72)
        Me.Button1.TabIndex = 100
        Me.Button1.Text = "Analyze"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Thickness)
        Me.GroupBox7.Controls.Add(Me.totalpavethicklbl)
        Me.GroupBox7.Controls.Add(Me.deflectionlbl)
        Me.GroupBox7.Controls.Add(Me.GroupBox4)
        Me.GroupBox7.Controls.Add(Me.DeflectionText)
        Me.GroupBox7.Location = New System.Drawing.Point(814, 80)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBox7.Size = New System.Drawing.Size(715, 1022)
        Me.GroupBox7.TabIndex = 101
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Solution"
        Me.GroupBox7.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblNDesigns)
        Me.GroupBox4.Controls.Add(Me.thick2lbl)
        Me.GroupBox4.Controls.Add(Me.lblDesign7)
        Me.GroupBox4.Controls.Add(Me.lblDesign8)
        Me.GroupBox4.Controls.Add(Me.lblDesign9)
        Me.GroupBox4.Controls.Add(Me.lblDesign10)
        Me.GroupBox4.Controls.Add(Me.lblDesign11)
        Me.GroupBox4.Controls.Add(Me.Button2)
        Me.GroupBox4.Controls.Add(Me.Marshall_Stab)
        Me.GroupBox4.Controls.Add(Me.lblDesign6)
        Me.GroupBox4.Controls.Add(Me.Marshall)
        Me.GroupBox4.Controls.Add(Me.lblDesign5)
        Me.GroupBox4.Controls.Add(Me.lblDesign4)
        Me.GroupBox4.Controls.Add(Me.lblDesign3)
        Me.GroupBox4.Controls.Add(Me.lblDesign2)
        Me.GroupBox4.Controls.Add(Me.lblDesign1)
        Me.GroupBox4.Controls.Add(Me.lblDesign0)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me._BaseThick_11)
        Me.GroupBox4.Controls.Add(Me._PaveThick_11)
        Me.GroupBox4.Controls.Add(Me._BaseThick_5)
        Me.GroupBox4.Controls.Add(Me._PaveThick_5)
        Me.GroupBox4.Controls.Add(Me._BaseThick_10)
        Me.GroupBox4.Controls.Add(Me._PaveThick_10)
        Me.GroupBox4.Controls.Add(Me._BaseThick_4)
        Me.GroupBox4.Controls.Add(Me._PaveThick_4)
        Me.GroupBox4.Controls.Add(Me._BaseThick_9)
        Me.GroupBox4.Controls.Add(Me._PaveThick_9)
        Me.GroupBox4.Controls.Add(Me._BaseThick_3)
        Me.GroupBox4.Controls.Add(Me._PaveThick_3)
        Me.GroupBox4.Controls.Add(Me._BaseThick_8)
        Me.GroupBox4.Controls.Add(Me._PaveThick_8)
        Me.GroupBox4.Controls.Add(Me._BaseThick_2)
        Me.GroupBox4.Controls.Add(Me._PaveThick_2)
        Me.GroupBox4.Controls.Add(Me._BaseThick_7)
        Me.GroupBox4.Controls.Add(Me._PaveThick_7)
        Me.GroupBox4.Controls.Add(Me._BaseThick_1)
        Me.GroupBox4.Controls.Add(Me._PaveThick_1)
        Me.GroupBox4.Controls.Add(Me._BaseThick_6)
        Me.GroupBox4.Controls.Add(Me._PaveThick_6)
        Me.GroupBox4.Controls.Add(Me._BaseThick_0)
        Me.GroupBox4.Controls.Add(Me._BaseLbl_0)
        Me.GroupBox4.Controls.Add(Me._PaveThick_0)
        Me.GroupBox4.Controls.Add(Me._AsphaltThick_0)
        Me.GroupBox4.Location = New System.Drawing.Point(62, 170)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(611, 806)
        Me.GroupBox4.TabIndex = 90
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Alternative Stabilized Base Design"
        '
        'lblNDesigns
        '
        Me.lblNDesigns.Location = New System.Drawing.Point(527, 753)
        Me.lblNDesigns.Name = "lblNDesigns"
        Me.lblNDesigns.Size = New System.Drawing.Size(50, 25)
        Me.lblNDesigns.TabIndex = 91
        Me.lblNDesigns.Text = "1"
        Me.lblNDesigns.Visible = False
        '
        'thick2lbl
        '
        Me.thick2lbl.Location = New System.Drawing.Point(213, 158)
        Me.thick2lbl.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.thick2lbl.Name = "thick2lbl"
        Me.thick2lbl.Size = New System.Drawing.Size(275, 31)
        Me.thick2lbl.TabIndex = 90
        Me.thick2lbl.Text = "Thickness (mm)"
        Me.thick2lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDesign7
        '
        Me.lblDesign7.AutoSize = True
        Me.lblDesign7.Location = New System.Drawing.Point(126, 582)
        Me.lblDesign7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDesign7.Name = "lblDesign7"
        Me.lblDesign7.Size = New System.Drawing.Size(24, 25)
        Me.lblDesign7.TabIndex = 89
        Me.lblDesign7.Text = "8"
        '
        'lblDesign8
        '
        Me.lblDesign8.AutoSize = True
        Me.lblDesign8.Location = New System.Drawing.Point(126, 625)
        Me.lblDesign8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDesign8.Name = "lblDesign8"
        Me.lblDesign8.Size = New System.Drawing.Size(24, 25)
        Me.lblDesign8.TabIndex = 88
        Me.lblDesign8.Text = "9"
        '
        'lblDesign9
        '
        Me.lblDesign9.AutoSize = True
        Me.lblDesign9.Location = New System.Drawing.Point(126, 668)
        Me.lblDesign9.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDesign9.Name = "lblDesign9"
        Me.lblDesign9.Size = New System.Drawing.Size(36, 25)
        Me.lblDesign9.TabIndex = 87
        Me.lblDesign9.Text = "10"
        '
        'lblDesign10
        '
        Me.lblDesign10.AutoSize = True
        Me.lblDesign10.Location = New System.Drawing.Point(126, 711)
        Me.lblDesign10.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDesign10.Name = "lblDesign10"
        Me.lblDesign10.Size = New System.Drawing.Size(36, 25)
        Me.lblDesign10.TabIndex = 86
        Me.lblDesign10.Text = "11"
        '
        'lblDesign11
        '
        Me.lblDesign11.AutoSize = True
        Me.lblDesign11.Location = New System.Drawing.Point(126, 754)
        Me.lblDesign11.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDesign11.Name = "lblDesign11"
        Me.lblDesign11.Size = New System.Drawing.Size(36, 25)
        Me.lblDesign11.TabIndex = 85
        Me.lblDesign11.Text = "12"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(436, 72)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(152, 42)
        Me.Button2.TabIndex = 76
        Me.Button2.Text = "Re-Calculate"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Marshall_Stab
        '
        Me.Marshall_Stab.Location = New System.Drawing.Point(287, 78)
        Me.Marshall_Stab.Margin = New System.Windows.Forms.Padding(6)
        Me.Marshall_Stab.Name = "Marshall_Stab"
        Me.Marshall_Stab.Size = New System.Drawing.Size(126, 31)
        Me.Marshall_Stab.TabIndex = 50
        '
        'lblDesign6
        '
        Me.lblDesign6.AutoSize = True
        Me.lblDesign6.Location = New System.Drawing.Point(126, 539)
        Me.lblDesign6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDesign6.Name = "lblDesign6"
        Me.lblDesign6.Size = New System.Drawing.Size(24, 25)
        Me.lblDesign6.TabIndex = 84
        Me.lblDesign6.Text = "7"
        '
        'Marshall
        '
        Me.Marshall.Location = New System.Drawing.Point(25, 81)
        Me.Marshall.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Marshall.Name = "Marshall"
        Me.Marshall.Size = New System.Drawing.Size(250, 31)
        Me.Marshall.TabIndex = 49
        Me.Marshall.Text = "Marshall Stability (lbs):"
        Me.Marshall.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDesign5
        '
        Me.lblDesign5.AutoSize = True
        Me.lblDesign5.Location = New System.Drawing.Point(126, 496)
        Me.lblDesign5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDesign5.Name = "lblDesign5"
        Me.lblDesign5.Size = New System.Drawing.Size(24, 25)
        Me.lblDesign5.TabIndex = 83
        Me.lblDesign5.Text = "6"
        '
        'lblDesign4
        '
        Me.lblDesign4.AutoSize = True
        Me.lblDesign4.Location = New System.Drawing.Point(126, 453)
        Me.lblDesign4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDesign4.Name = "lblDesign4"
        Me.lblDesign4.Size = New System.Drawing.Size(24, 25)
        Me.lblDesign4.TabIndex = 82
        Me.lblDesign4.Text = "5"
        '
        'lblDesign3
        '
        Me.lblDesign3.AutoSize = True
        Me.lblDesign3.Location = New System.Drawing.Point(126, 410)
        Me.lblDesign3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDesign3.Name = "lblDesign3"
        Me.lblDesign3.Size = New System.Drawing.Size(24, 25)
        Me.lblDesign3.TabIndex = 81
        Me.lblDesign3.Text = "4"
        '
        'lblDesign2
        '
        Me.lblDesign2.AutoSize = True
        Me.lblDesign2.Location = New System.Drawing.Point(126, 367)
        Me.lblDesign2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDesign2.Name = "lblDesign2"
        Me.lblDesign2.Size = New System.Drawing.Size(24, 25)
        Me.lblDesign2.TabIndex = 80
        Me.lblDesign2.Text = "3"
        '
        'lblDesign1
        '
        Me.lblDesign1.AutoSize = True
        Me.lblDesign1.Location = New System.Drawing.Point(126, 324)
        Me.lblDesign1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDesign1.Name = "lblDesign1"
        Me.lblDesign1.Size = New System.Drawing.Size(24, 25)
        Me.lblDesign1.TabIndex = 79
        Me.lblDesign1.Text = "2"
        '
        'lblDesign0
        '
        Me.lblDesign0.AutoSize = True
        Me.lblDesign0.Location = New System.Drawing.Point(126, 281)
        Me.lblDesign0.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDesign0.Name = "lblDesign0"
        Me.lblDesign0.Size = New System.Drawing.Size(24, 25)
        Me.lblDesign0.TabIndex = 78
        Me.lblDesign0.Text = "1"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(75, 200)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(126, 62)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = "Design Alternative"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_BaseThick_11
        '
        Me._BaseThick_11.Location = New System.Drawing.Point(362, 751)
        Me._BaseThick_11.Margin = New System.Windows.Forms.Padding(6)
        Me._BaseThick_11.Name = "_BaseThick_11"
        Me._BaseThick_11.Size = New System.Drawing.Size(126, 31)
        Me._BaseThick_11.TabIndex = 75
        '
        '_PaveThick_11
        '
        Me._PaveThick_11.Location = New System.Drawing.Point(213, 751)
        Me._PaveThick_11.Margin = New System.Windows.Forms.Padding(6)
        Me._PaveThick_11.Name = "_PaveThick_11"
        Me._PaveThick_11.Size = New System.Drawing.Size(126, 31)
        Me._PaveThick_11.TabIndex = 74
        '
        '_BaseThick_5
        '
        Me._BaseThick_5.Location = New System.Drawing.Point(362, 493)
        Me._BaseThick_5.Margin = New System.Windows.Forms.Padding(6)
        Me._BaseThick_5.Name = "_BaseThick_5"
        Me._BaseThick_5.Size = New System.Drawing.Size(126, 31)
        Me._BaseThick_5.TabIndex = 73

        '
        '_PaveThick_5
        '
        Me._PaveThick_5.Location = New System.Drawing.Point(213, 493)
        Me._PaveThick_5.Margin = New System.Windows.Forms.Padding(6)
        Me._PaveThick_5.Name = "_PaveThick_5"
        Me._PaveThick_5.Size = New System.Drawing.Size(126, 31)
        Me._PaveThick_5.TabIndex = 72

        '
        '_BaseThick_10
        '
        Me._BaseThick_10.Location = New System.Drawing.Point(362, 708)
        Me._BaseThick_10.Margin = New System.Windows.Forms.Padding(6)
        Me._BaseThick_10.Name = "_BaseThick_10"
        Me._BaseThick_10.Size = New System.Drawing.Size(126, 31)
        Me._BaseThick_10.TabIndex = 71

        '
        '_PaveThick_10
        '
        Me._PaveThick_10.Location = New System.Drawing.Point(213, 708)
        Me._PaveThick_10.Margin = New System.Windows.Forms.Padding(6)
        Me._PaveThick_10.Name = "_PaveThick_10"
        Me._PaveThick_10.Size = New System.Drawing.Size(126, 31)
        Me._PaveThick_10.TabIndex = 70

        '
        '_BaseThick_4
        '
        Me._BaseThick_4.Location = New System.Drawing.Point(362, 450)
        Me._BaseThick_4.Margin = New System.Windows.Forms.Padding(6)
        Me._BaseThick_4.Name = "_BaseThick_4"
        Me._BaseThick_4.Size = New System.Drawing.Size(126, 31)
        Me._BaseThick_4.TabIndex = 69

        '
        '_PaveThick_4
        '
        Me._PaveThick_4.Location = New System.Drawing.Point(213, 450)
        Me._PaveThick_4.Margin = New System.Windows.Forms.Padding(6)
        Me._PaveThick_4.Name = "_PaveThick_4"
        Me._PaveThick_4.Size = New System.Drawing.Size(126, 31)
        Me._PaveThick_4.TabIndex = 68

        '
        '_BaseThick_9
        '
        Me._BaseThick_9.Location = New System.Drawing.Point(362, 665)
        Me._BaseThick_9.Margin = New System.Windows.Forms.Padding(6)
        Me._BaseThick_9.Name = "_BaseThick_9"
        Me._BaseThick_9.Size = New System.Drawing.Size(126, 31)
        Me._BaseThick_9.TabIndex = 67

        '
        '_PaveThick_9
        '
        Me._PaveThick_9.Location = New System.Drawing.Point(213, 665)
        Me._PaveThick_9.Margin = New System.Windows.Forms.Padding(6)
        Me._PaveThick_9.Name = "_PaveThick_9"
        Me._PaveThick_9.Size = New System.Drawing.Size(126, 31)
        Me._PaveThick_9.TabIndex = 66

        '
        '_BaseThick_3
        '
        Me._BaseThick_3.Location = New System.Drawing.Point(362, 407)
        Me._BaseThick_3.Margin = New System.Windows.Forms.Padding(6)
        Me._BaseThick_3.Name = "_BaseThick_3"
        Me._BaseThick_3.Size = New System.Drawing.Size(126, 31)
        Me._BaseThick_3.TabIndex = 65

        '
        '_PaveThick_3
        '
        Me._PaveThick_3.Location = New System.Drawing.Point(213, 407)
        Me._PaveThick_3.Margin = New System.Windows.Forms.Padding(6)
        Me._PaveThick_3.Name = "_PaveThick_3"
        Me._PaveThick_3.Size = New System.Drawing.Size(126, 31)
        Me._PaveThick_3.TabIndex = 64

        '
        '_BaseThick_8
        '
        Me._BaseThick_8.Location = New System.Drawing.Point(362, 622)
        Me._BaseThick_8.Margin = New System.Windows.Forms.Padding(6)
        Me._BaseThick_8.Name = "_BaseThick_8"
        Me._BaseThick_8.Size = New System.Drawing.Size(126, 31)
        Me._BaseThick_8.TabIndex = 63

        '
        '_PaveThick_8
        '
        Me._PaveThick_8.Location = New System.Drawing.Point(213, 622)
        Me._PaveThick_8.Margin = New System.Windows.Forms.Padding(6)
        Me._PaveThick_8.Name = "_PaveThick_8"
        Me._PaveThick_8.Size = New System.Drawing.Size(126, 31)
        Me._PaveThick_8.TabIndex = 62

        '
        '_BaseThick_2
        '
        Me._BaseThick_2.Location = New System.Drawing.Point(362, 364)
        Me._BaseThick_2.Margin = New System.Windows.Forms.Padding(6)
        Me._BaseThick_2.Name = "_BaseThick_2"
        Me._BaseThick_2.Size = New System.Drawing.Size(126, 31)
        Me._BaseThick_2.TabIndex = 61

        '
        '_PaveThick_2
        '
        Me._PaveThick_2.Location = New System.Drawing.Point(213, 364)
        Me._PaveThick_2.Margin = New System.Windows.Forms.Padding(6)
        Me._PaveThick_2.Name = "_PaveThick_2"
        Me._PaveThick_2.Size = New System.Drawing.Size(126, 31)
        Me._PaveThick_2.TabIndex = 60

        '
        '_BaseThick_7
        '
        Me._BaseThick_7.Location = New System.Drawing.Point(362, 579)
        Me._BaseThick_7.Margin = New System.Windows.Forms.Padding(6)
        Me._BaseThick_7.Name = "_BaseThick_7"
        Me._BaseThick_7.Size = New System.Drawing.Size(126, 31)
        Me._BaseThick_7.TabIndex = 59

        '
        '_PaveThick_7
        '
        Me._PaveThick_7.Location = New System.Drawing.Point(213, 579)
        Me._PaveThick_7.Margin = New System.Windows.Forms.Padding(6)
        Me._PaveThick_7.Name = "_PaveThick_7"
        Me._PaveThick_7.Size = New System.Drawing.Size(126, 31)
        Me._PaveThick_7.TabIndex = 58

        '
        '_BaseThick_1
        '
        Me._BaseThick_1.Location = New System.Drawing.Point(362, 321)
        Me._BaseThick_1.Margin = New System.Windows.Forms.Padding(6)
        Me._BaseThick_1.Name = "_BaseThick_1"
        Me._BaseThick_1.Size = New System.Drawing.Size(126, 31)
        Me._BaseThick_1.TabIndex = 57

        '
        '_PaveThick_1
        '
        Me._PaveThick_1.Location = New System.Drawing.Point(213, 321)
        Me._PaveThick_1.Margin = New System.Windows.Forms.Padding(6)
        Me._PaveThick_1.Name = "_PaveThick_1"
        Me._PaveThick_1.Size = New System.Drawing.Size(126, 31)
        Me._PaveThick_1.TabIndex = 56

        '
        '_BaseThick_6
        '
        Me._BaseThick_6.Location = New System.Drawing.Point(362, 536)
        Me._BaseThick_6.Margin = New System.Windows.Forms.Padding(6)
        Me._BaseThick_6.Name = "_BaseThick_6"
        Me._BaseThick_6.Size = New System.Drawing.Size(126, 31)
        Me._BaseThick_6.TabIndex = 53

        '
        '_PaveThick_6
        '
        Me._PaveThick_6.Location = New System.Drawing.Point(213, 536)
        Me._PaveThick_6.Margin = New System.Windows.Forms.Padding(6)
        Me._PaveThick_6.Name = "_PaveThick_6"
        Me._PaveThick_6.Size = New System.Drawing.Size(126, 31)
        Me._PaveThick_6.TabIndex = 52

        '
        '_BaseThick_0
        '
        Me._BaseThick_0.Location = New System.Drawing.Point(362, 278)
        Me._BaseThick_0.Margin = New System.Windows.Forms.Padding(6)
        Me._BaseThick_0.Name = "_BaseThick_0"
        Me._BaseThick_0.Size = New System.Drawing.Size(126, 31)
        Me._BaseThick_0.TabIndex = 51

        '
        '_BaseLbl_0
        '
        Me._BaseLbl_0.Location = New System.Drawing.Point(362, 200)
        Me._BaseLbl_0.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._BaseLbl_0.Name = "_BaseLbl_0"
        Me._BaseLbl_0.Size = New System.Drawing.Size(126, 62)
        Me._BaseLbl_0.TabIndex = 48
        Me._BaseLbl_0.Text = "Stabilized Base"
        Me._BaseLbl_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_PaveThick_0
        '
        Me._PaveThick_0.Location = New System.Drawing.Point(213, 278)
        Me._PaveThick_0.Margin = New System.Windows.Forms.Padding(6)
        Me._PaveThick_0.Name = "_PaveThick_0"
        Me._PaveThick_0.Size = New System.Drawing.Size(126, 31)
        Me._PaveThick_0.TabIndex = 31

        '
        '_AsphaltThick_0
        '
        Me._AsphaltThick_0.Location = New System.Drawing.Point(213, 200)
        Me._AsphaltThick_0.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._AsphaltThick_0.Name = "_AsphaltThick_0"
        Me._AsphaltThick_0.Size = New System.Drawing.Size(126, 62)
        Me._AsphaltThick_0.TabIndex = 42
        Me._AsphaltThick_0.Text = "Asphalt Concrete"
        Me._AsphaltThick_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_unitsOption_0
        '
        Me._unitsOption_0.AutoSize = True
        Me._unitsOption_0.Location = New System.Drawing.Point(1416, 35)
        Me._unitsOption_0.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me._unitsOption_0.Name = "_unitsOption_0"
        Me._unitsOption_0.Size = New System.Drawing.Size(113, 29)
        Me._unitsOption_0.TabIndex = 104
        Me._unitsOption_0.Text = "Metrics"
        Me._unitsOption_0.UseVisualStyleBackColor = True
        '
        '_unitsOption_1
        '
        Me._unitsOption_1.AutoSize = True
        Me._unitsOption_1.Checked = True
        Me._unitsOption_1.Location = New System.Drawing.Point(1227, 35)
        Me._unitsOption_1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me._unitsOption_1.Name = "_unitsOption_1"
        Me._unitsOption_1.Size = New System.Drawing.Size(181, 29)
        Me._unitsOption_1.TabIndex = 105
        Me._unitsOption_1.TabStop = True
        Me._unitsOption_1.Text = "US Customary"
        Me._unitsOption_1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(1028, 1187)
        Me.Button3.Margin = New System.Windows.Forms.Padding(6)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(168, 72)
        Me.Button3.TabIndex = 106
        Me.Button3.Text = "Generate Report"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(376, 1187)
        Me.Button4.Margin = New System.Windows.Forms.Padding(6)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(168, 72)
        Me.Button4.TabIndex = 107
        Me.Button4.Text = "Cancel"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(1164, 37)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 25)
        Me.Label18.TabIndex = 108
        Me.Label18.Text = "Unit:"
        '
        'cmdBackTraffic
        '
        Me.cmdBackTraffic.Location = New System.Drawing.Point(594, 1187)
        Me.cmdBackTraffic.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdBackTraffic.Name = "cmdBackTraffic"
        Me.cmdBackTraffic.Size = New System.Drawing.Size(168, 72)
        Me.cmdBackTraffic.TabIndex = 109
        Me.cmdBackTraffic.Text = "Back to Traffic"
        Me.cmdBackTraffic.UseVisualStyleBackColor = True
        '
        'ExcessFineDesign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1572, 1312)
        Me.Controls.Add(Me.cmdBackTraffic)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me._unitsOption_1)
        Me.Controls.Add(Me._unitsOption_0)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "ExcessFineDesign"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Excess Fine Design"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
