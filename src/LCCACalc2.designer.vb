Partial Class LCCACalc2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmdRunLCCA = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtProjectScenarios = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdAddScenario = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CBScenario = New System.Windows.Forms.ComboBox()
        Me.cmdDeleteScenario = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdDown = New System.Windows.Forms.Button()
        Me.cmdUp = New System.Windows.Forms.Button()
        Me.cmdComputePV = New System.Windows.Forms.Button()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtRemainLife = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtScenarioPV = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Activity2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Year2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ETNM2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AgCosts2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AADT2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WZ2 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.LaneMiles2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Days2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UC2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AnnMaint2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PV2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtActDesc = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDR = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtStartYear = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rbRoadClosed = New System.Windows.Forms.RadioButton()
        Me.rb24h = New System.Windows.Forms.RadioButton()
        Me.rbNight = New System.Windows.Forms.RadioButton()
        Me.rbDay = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rbUrban = New System.Windows.Forms.RadioButton()
        Me.rbRural = New System.Windows.Forms.RadioButton()
        Me.txtNoLanes = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtTrafficGrowth = New System.Windows.Forms.TextBox()
        Me.txtAnaPer = New System.Windows.Forms.TextBox()
        Me.txtAnaDate = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label274 = New System.Windows.Forms.Label()
        Me.txtAnalyst = New System.Windows.Forms.TextBox()
        Me.Label273 = New System.Windows.Forms.Label()
        Me.txtProjNo = New System.Windows.Forms.TextBox()
        Me.Label272 = New System.Windows.Forms.Label()
        Me.txtProjName = New System.Windows.Forms.TextBox()
        Me.Label271 = New System.Windows.Forms.Label()
        Me.txtAADT = New System.Windows.Forms.TextBox()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtProjLength = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtProjArea = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdRunLCCA
        '
        Me.cmdRunLCCA.Location = New System.Drawing.Point(1113, 1525)
        Me.cmdRunLCCA.Name = "cmdRunLCCA"
        Me.cmdRunLCCA.Size = New System.Drawing.Size(200, 76)
        Me.cmdRunLCCA.TabIndex = 13
        Me.cmdRunLCCA.Text = "Generate Report"
        Me.cmdRunLCCA.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.txtRemainLife)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.txtScenarioPV)
        Me.GroupBox1.Controls.Add(Me.DataGridView1)
        Me.GroupBox1.Location = New System.Drawing.Point(42, 639)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1845, 871)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Analysis"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtProjectScenarios)
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.cmdAddScenario)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.CBScenario)
        Me.GroupBox6.Controls.Add(Me.cmdDeleteScenario)
        Me.GroupBox6.Location = New System.Drawing.Point(69, 65)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(776, 137)
        Me.GroupBox6.TabIndex = 126
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Scenario Selection"
        '
        'txtProjectScenarios
        '
        Me.txtProjectScenarios.Enabled = False
        Me.txtProjectScenarios.Location = New System.Drawing.Point(275, 97)
        Me.txtProjectScenarios.Margin = New System.Windows.Forms.Padding(6)
        Me.txtProjectScenarios.Name = "txtProjectScenarios"
        Me.txtProjectScenarios.Size = New System.Drawing.Size(60, 31)
        Me.txtProjectScenarios.TabIndex = 119
        Me.txtProjectScenarios.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(286, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 25)
        Me.Label4.TabIndex = 118
        Me.Label4.Text = "Of"
        Me.Label4.Visible = False
        '
        'cmdAddScenario
        '
        Me.cmdAddScenario.Location = New System.Drawing.Point(355, 59)
        Me.cmdAddScenario.Name = "cmdAddScenario"
        Me.cmdAddScenario.Size = New System.Drawing.Size(170, 49)
        Me.cmdAddScenario.TabIndex = 5
        Me.cmdAddScenario.Text = "Add"
        Me.cmdAddScenario.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(38, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 25)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "View: "
        '
        'CBScenario
        '
        Me.CBScenario.FormattingEnabled = True
        Me.CBScenario.Location = New System.Drawing.Point(125, 63)
        Me.CBScenario.Name = "CBScenario"
        Me.CBScenario.Size = New System.Drawing.Size(121, 33)
        Me.CBScenario.TabIndex = 3
        '
        'cmdDeleteScenario
        '
        Me.cmdDeleteScenario.Location = New System.Drawing.Point(584, 59)
        Me.cmdDeleteScenario.Name = "cmdDeleteScenario"
        Me.cmdDeleteScenario.Size = New System.Drawing.Size(170, 49)
        Me.cmdDeleteScenario.TabIndex = 6
        Me.cmdDeleteScenario.Text = "Delete"
        Me.cmdDeleteScenario.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.cmdDown)
        Me.GroupBox5.Controls.Add(Me.cmdUp)
        Me.GroupBox5.Controls.Add(Me.cmdComputePV)
        Me.GroupBox5.Controls.Add(Me.cmdSelect)
        Me.GroupBox5.Location = New System.Drawing.Point(895, 65)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox5.Size = New System.Drawing.Size(875, 137)
        Me.GroupBox5.TabIndex = 125
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Activity Selection"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(387, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 25)
        Me.Label5.TabIndex = 118
        Me.Label5.Text = "Move"
        '
        'cmdDown
        '
        Me.cmdDown.Location = New System.Drawing.Point(430, 59)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(90, 49)
        Me.cmdDown.TabIndex = 117
        Me.cmdDown.Text = "Down"
        Me.cmdDown.UseVisualStyleBackColor = True
        '
        'cmdUp
        '
        Me.cmdUp.Location = New System.Drawing.Point(321, 59)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.Size = New System.Drawing.Size(90, 49)
        Me.cmdUp.TabIndex = 116
        Me.cmdUp.Text = "Up"
        Me.cmdUp.UseVisualStyleBackColor = True
        '
        'cmdComputePV
        '
        Me.cmdComputePV.Location = New System.Drawing.Point(629, 56)
        Me.cmdComputePV.Name = "cmdComputePV"
        Me.cmdComputePV.Size = New System.Drawing.Size(200, 54)
        Me.cmdComputePV.TabIndex = 113
        Me.cmdComputePV.Text = "Compute PV"
        Me.cmdComputePV.UseVisualStyleBackColor = True
        '
        'cmdSelect
        '
        Me.cmdSelect.Location = New System.Drawing.Point(53, 59)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(170, 49)
        Me.cmdSelect.TabIndex = 112
        Me.cmdSelect.Text = "Add"
        Me.cmdSelect.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(1030, 825)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(161, 25)
        Me.Label25.TabIndex = 124
        Me.Label25.Text = "Remaining Life:"
        '
        'txtRemainLife
        '
        Me.txtRemainLife.Location = New System.Drawing.Point(1197, 822)
        Me.txtRemainLife.Name = "txtRemainLife"
        Me.txtRemainLife.Size = New System.Drawing.Size(180, 31)
        Me.txtRemainLife.TabIndex = 123
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(360, 825)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(244, 25)
        Me.Label24.TabIndex = 122
        Me.Label24.Text = "Scenario Present Value:"
        '
        'txtScenarioPV
        '
        Me.txtScenarioPV.Location = New System.Drawing.Point(610, 822)
        Me.txtScenarioPV.Name = "txtScenarioPV"
        Me.txtScenarioPV.Size = New System.Drawing.Size(180, 31)
        Me.txtScenarioPV.TabIndex = 121
        '
        'DataGridView1
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.875!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Activity2, Me.Year2, Me.ETNM2, Me.AgCosts2, Me.AADT2, Me.WZ2, Me.LaneMiles2, Me.Days2, Me.UC2, Me.AnnMaint2, Me.PV2})
        Me.DataGridView1.Location = New System.Drawing.Point(69, 222)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowTemplate.Height = 33
        Me.DataGridView1.Size = New System.Drawing.Size(1710, 581)
        Me.DataGridView1.TabIndex = 9
        '
        'Activity2
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.875!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Activity2.DefaultCellStyle = DataGridViewCellStyle2
        Me.Activity2.HeaderText = "Activity"
        Me.Activity2.Name = "Activity2"
        Me.Activity2.Width = 150
        '
        'Year2
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.875!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Year2.DefaultCellStyle = DataGridViewCellStyle3
        Me.Year2.HeaderText = "Year Activity Occurs"
        Me.Year2.Name = "Year2"
        Me.Year2.ReadOnly = True
        Me.Year2.Width = 55
        '
        'ETNM2
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.875!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ETNM2.DefaultCellStyle = DataGridViewCellStyle4
        Me.ETNM2.HeaderText = "Estimated Design Life (yrs)"
        Me.ETNM2.Name = "ETNM2"
        Me.ETNM2.Width = 110
        '
        'AgCosts2
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.875!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.Format = "C0"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.AgCosts2.DefaultCellStyle = DataGridViewCellStyle5
        Me.AgCosts2.HeaderText = "Agency Costs ($/LM)"
        Me.AgCosts2.Name = "AgCosts2"
        Me.AgCosts2.Width = 80
        '
        'AADT2
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.875!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AADT2.DefaultCellStyle = DataGridViewCellStyle6
        Me.AADT2.HeaderText = "AADT"
        Me.AADT2.Name = "AADT2"
        Me.AADT2.ReadOnly = True
        Me.AADT2.Width = 50
        '
        'WZ2
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.875!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WZ2.DefaultCellStyle = DataGridViewCellStyle7
        Me.WZ2.HeaderText = "Work Period"
        Me.WZ2.Items.AddRange(New Object() {"Urban/Day", "Urban/Night", "Urban/24h", "Urban/Road closed", "Rural/Day", "Rural/Night", "Rural/24h", "Rural/Road closed"})
        Me.WZ2.Name = "WZ2"
        Me.WZ2.Visible = False
        '
        'LaneMiles2
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.875!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LaneMiles2.DefaultCellStyle = DataGridViewCellStyle8
        Me.LaneMiles2.HeaderText = "Lane Miles"
        Me.LaneMiles2.Name = "LaneMiles2"
        Me.LaneMiles2.ReadOnly = True
        Me.LaneMiles2.Width = 50
        '
        'Days2
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.875!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Days2.DefaultCellStyle = DataGridViewCellStyle9
        Me.Days2.HeaderText = "Con. Days (/LM)"
        Me.Days2.Name = "Days2"
        Me.Days2.Width = 55
        '
        'UC2
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "C0"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.UC2.DefaultCellStyle = DataGridViewCellStyle10
        Me.UC2.HeaderText = "Total User Costs ($)"
        Me.UC2.Name = "UC2"
        Me.UC2.ReadOnly = True
        Me.UC2.Width = 80
        '
        'AnnMaint2
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.875!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.Format = "C0"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.AnnMaint2.DefaultCellStyle = DataGridViewCellStyle11
        Me.AnnMaint2.HeaderText = "Annual Maintenance ($/LM)"
        Me.AnnMaint2.Name = "AnnMaint2"
        Me.AnnMaint2.Width = 80
        '
        'PV2
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "C0"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.PV2.DefaultCellStyle = DataGridViewCellStyle12
        Me.PV2.HeaderText = "Present Value"
        Me.PV2.Name = "PV2"
        Me.PV2.ReadOnly = True
        '
        'txtActDesc
        '
        Me.txtActDesc.Location = New System.Drawing.Point(1285, 12)
        Me.txtActDesc.Multiline = True
        Me.txtActDesc.Name = "txtActDesc"
        Me.txtActDesc.Size = New System.Drawing.Size(637, 31)
        Me.txtActDesc.TabIndex = 15
        Me.txtActDesc.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1417, 220)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(198, 25)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Discount Rate (%): "
        '
        'txtDR
        '
        Me.txtDR.Location = New System.Drawing.Point(1627, 217)
        Me.txtDR.Name = "txtDR"
        Me.txtDR.Size = New System.Drawing.Size(97, 31)
        Me.txtDR.TabIndex = 7
        Me.txtDR.Text = "4"
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1910, 37)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Life Cycle Cost Analysis"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtStartYear)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.txtNoLanes)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.txtTrafficGrowth)
        Me.GroupBox2.Controls.Add(Me.txtAnaPer)
        Me.GroupBox2.Controls.Add(Me.txtAnaDate)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label274)
        Me.GroupBox2.Controls.Add(Me.txtDR)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtAnalyst)
        Me.GroupBox2.Controls.Add(Me.Label273)
        Me.GroupBox2.Controls.Add(Me.txtProjNo)
        Me.GroupBox2.Controls.Add(Me.Label272)
        Me.GroupBox2.Controls.Add(Me.txtProjName)
        Me.GroupBox2.Controls.Add(Me.Label271)
        Me.GroupBox2.Controls.Add(Me.txtAADT)
        Me.GroupBox2.Controls.Add(Me.Label166)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtProjLength)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.txtProjArea)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Location = New System.Drawing.Point(42, 92)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(5)
        Me.GroupBox2.Size = New System.Drawing.Size(1845, 523)
        Me.GroupBox2.TabIndex = 35
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Project Information"
        '
        'txtStartYear
        '
        Me.txtStartYear.Location = New System.Drawing.Point(992, 285)
        Me.txtStartYear.Name = "txtStartYear"
        Me.txtStartYear.Size = New System.Drawing.Size(160, 31)
        Me.txtStartYear.TabIndex = 4
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(781, 288)
        Me.Label16.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(202, 25)
        Me.Label16.TabIndex = 83
        Me.Label16.Text = "Analysis Start Year:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rbRoadClosed)
        Me.GroupBox4.Controls.Add(Me.rb24h)
        Me.GroupBox4.Controls.Add(Me.rbNight)
        Me.GroupBox4.Controls.Add(Me.rbDay)
        Me.GroupBox4.Location = New System.Drawing.Point(1422, 379)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(374, 115)
        Me.GroupBox4.TabIndex = 9
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Work Period"
        '
        'rbRoadClosed
        '
        Me.rbRoadClosed.AutoSize = True
        Me.rbRoadClosed.Location = New System.Drawing.Point(193, 75)
        Me.rbRoadClosed.Margin = New System.Windows.Forms.Padding(5)
        Me.rbRoadClosed.Name = "rbRoadClosed"
        Me.rbRoadClosed.Size = New System.Drawing.Size(167, 29)
        Me.rbRoadClosed.TabIndex = 85
        Me.rbRoadClosed.Text = "Road Closed"
        Me.rbRoadClosed.UseVisualStyleBackColor = True
        '
        'rb24h
        '
        Me.rb24h.AutoSize = True
        Me.rb24h.Location = New System.Drawing.Point(193, 36)
        Me.rb24h.Margin = New System.Windows.Forms.Padding(5)
        Me.rb24h.Name = "rb24h"
        Me.rb24h.Size = New System.Drawing.Size(85, 29)
        Me.rb24h.TabIndex = 84
        Me.rb24h.Text = "24 h"
        Me.rb24h.UseVisualStyleBackColor = True
        '
        'rbNight
        '
        Me.rbNight.AutoSize = True
        Me.rbNight.Location = New System.Drawing.Point(57, 75)
        Me.rbNight.Margin = New System.Windows.Forms.Padding(5)
        Me.rbNight.Name = "rbNight"
        Me.rbNight.Size = New System.Drawing.Size(93, 29)
        Me.rbNight.TabIndex = 83
        Me.rbNight.Text = "Night"
        Me.rbNight.UseVisualStyleBackColor = True
        '
        'rbDay
        '
        Me.rbDay.AutoSize = True
        Me.rbDay.Checked = True
        Me.rbDay.Location = New System.Drawing.Point(57, 36)
        Me.rbDay.Margin = New System.Windows.Forms.Padding(5)
        Me.rbDay.Name = "rbDay"
        Me.rbDay.Size = New System.Drawing.Size(81, 29)
        Me.rbDay.TabIndex = 82
        Me.rbDay.TabStop = True
        Me.rbDay.Text = "Day"
        Me.rbDay.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbUrban)
        Me.GroupBox3.Controls.Add(Me.rbRural)
        Me.GroupBox3.Location = New System.Drawing.Point(1422, 285)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(374, 83)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Project Setting"
        '
        'rbUrban
        '
        Me.rbUrban.AutoSize = True
        Me.rbUrban.Location = New System.Drawing.Point(195, 40)
        Me.rbUrban.Margin = New System.Windows.Forms.Padding(5)
        Me.rbUrban.Name = "rbUrban"
        Me.rbUrban.Size = New System.Drawing.Size(101, 29)
        Me.rbUrban.TabIndex = 28
        Me.rbUrban.Text = "Urban"
        Me.rbUrban.UseVisualStyleBackColor = True
        '
        'rbRural
        '
        Me.rbRural.AutoSize = True
        Me.rbRural.Checked = True
        Me.rbRural.Location = New System.Drawing.Point(54, 40)
        Me.rbRural.Margin = New System.Windows.Forms.Padding(5)
        Me.rbRural.Name = "rbRural"
        Me.rbRural.Size = New System.Drawing.Size(94, 29)
        Me.rbRural.TabIndex = 27
        Me.rbRural.TabStop = True
        Me.rbRural.Text = "Rural"
        Me.rbRural.UseVisualStyleBackColor = True
        '
        'txtNoLanes
        '
        Me.txtNoLanes.Location = New System.Drawing.Point(360, 285)
        Me.txtNoLanes.Margin = New System.Windows.Forms.Padding(6)
        Me.txtNoLanes.Name = "txtNoLanes"
        Me.txtNoLanes.Size = New System.Drawing.Size(169, 31)
        Me.txtNoLanes.TabIndex = 2
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(166, 288)
        Me.Label21.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(182, 25)
        Me.Label21.TabIndex = 76
        Me.Label21.Text = "Number of Lanes:"
        '
        'txtTrafficGrowth
        '
        Me.txtTrafficGrowth.Location = New System.Drawing.Point(992, 425)
        Me.txtTrafficGrowth.Margin = New System.Windows.Forms.Padding(5)
        Me.txtTrafficGrowth.Name = "txtTrafficGrowth"
        Me.txtTrafficGrowth.Size = New System.Drawing.Size(160, 31)
        Me.txtTrafficGrowth.TabIndex = 6
        '
        'txtAnaPer
        '
        Me.txtAnaPer.Location = New System.Drawing.Point(992, 217)
        Me.txtAnaPer.Name = "txtAnaPer"
        Me.txtAnaPer.Size = New System.Drawing.Size(160, 31)
        Me.txtAnaPer.TabIndex = 3
        '
        'txtAnaDate
        '
        Me.txtAnaDate.Location = New System.Drawing.Point(1627, 107)
        Me.txtAnaDate.Margin = New System.Windows.Forms.Padding(5)
        Me.txtAnaDate.Name = "txtAnaDate"
        Me.txtAnaDate.Size = New System.Drawing.Size(169, 31)
        Me.txtAnaDate.TabIndex = 74
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(743, 220)
        Me.Label20.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(240, 25)
        Me.Label20.TabIndex = 38
        Me.Label20.Text = "Analysis Period (years):"
        '
        'Label274
        '
        Me.Label274.AutoSize = True
        Me.Label274.Location = New System.Drawing.Point(1553, 110)
        Me.Label274.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label274.Name = "Label274"
        Me.Label274.Size = New System.Drawing.Size(63, 25)
        Me.Label274.TabIndex = 73
        Me.Label274.Text = "Date:"
        '
        'txtAnalyst
        '
        Me.txtAnalyst.Location = New System.Drawing.Point(362, 108)
        Me.txtAnalyst.Margin = New System.Windows.Forms.Padding(5)
        Me.txtAnalyst.Name = "txtAnalyst"
        Me.txtAnalyst.Size = New System.Drawing.Size(422, 31)
        Me.txtAnalyst.TabIndex = 72
        '
        'Label273
        '
        Me.Label273.AutoSize = True
        Me.Label273.Location = New System.Drawing.Point(262, 111)
        Me.Label273.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label273.Name = "Label273"
        Me.Label273.Size = New System.Drawing.Size(89, 25)
        Me.Label273.TabIndex = 71
        Me.Label273.Text = "Analyst:"
        '
        'txtProjNo
        '
        Me.txtProjNo.Location = New System.Drawing.Point(1627, 38)
        Me.txtProjNo.Margin = New System.Windows.Forms.Padding(5)
        Me.txtProjNo.Name = "txtProjNo"
        Me.txtProjNo.Size = New System.Drawing.Size(169, 31)
        Me.txtProjNo.TabIndex = 70
        '
        'Label272
        '
        Me.Label272.AutoSize = True
        Me.Label272.Location = New System.Drawing.Point(1450, 42)
        Me.Label272.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label272.Name = "Label272"
        Me.Label272.Size = New System.Drawing.Size(166, 25)
        Me.Label272.TabIndex = 69
        Me.Label272.Text = "Project Number:"
        '
        'txtProjName
        '
        Me.txtProjName.Location = New System.Drawing.Point(362, 39)
        Me.txtProjName.Margin = New System.Windows.Forms.Padding(5)
        Me.txtProjName.Name = "txtProjName"
        Me.txtProjName.Size = New System.Drawing.Size(612, 31)
        Me.txtProjName.TabIndex = 68
        '
        'Label271
        '
        Me.Label271.AutoSize = True
        Me.Label271.Location = New System.Drawing.Point(204, 43)
        Me.Label271.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label271.Name = "Label271"
        Me.Label271.Size = New System.Drawing.Size(147, 25)
        Me.Label271.TabIndex = 67
        Me.Label271.Text = "Project Name:"
        '
        'txtAADT
        '
        Me.txtAADT.Location = New System.Drawing.Point(992, 355)
        Me.txtAADT.Margin = New System.Windows.Forms.Padding(5)
        Me.txtAADT.Name = "txtAADT"
        Me.txtAADT.Size = New System.Drawing.Size(160, 31)
        Me.txtAADT.TabIndex = 5
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Location = New System.Drawing.Point(743, 431)
        Me.Label166.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(238, 25)
        Me.Label166.TabIndex = 65
        Me.Label166.Text = "AADT Growth Rate (%):"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(907, 358)
        Me.Label15.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(74, 25)
        Me.Label15.TabIndex = 26
        Me.Label15.Text = "AADT:"
        '
        'txtProjLength
        '
        Me.txtProjLength.Location = New System.Drawing.Point(360, 217)
        Me.txtProjLength.Margin = New System.Windows.Forms.Padding(6)
        Me.txtProjLength.Name = "txtProjLength"
        Me.txtProjLength.Size = New System.Drawing.Size(169, 31)
        Me.txtProjLength.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(76, 358)
        Me.Label17.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(275, 25)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "Total Treatment Area (yd2):"
        '
        'txtProjArea
        '
        Me.txtProjArea.Location = New System.Drawing.Point(360, 355)
        Me.txtProjArea.Margin = New System.Windows.Forms.Padding(6)
        Me.txtProjArea.Name = "txtProjArea"
        Me.txtProjArea.Size = New System.Drawing.Size(169, 31)
        Me.txtProjArea.TabIndex = 16
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(120, 220)
        Me.Label18.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(228, 25)
        Me.Label18.TabIndex = 13
        Me.Label18.Text = "Project Length (Miles):"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(823, 1525)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(200, 76)
        Me.cmdClose.TabIndex = 36
        Me.cmdClose.Text = "Close Without Saving"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(525, 1525)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(200, 76)
        Me.cmdSave.TabIndex = 37
        Me.cmdSave.Text = "Save and Close"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'LCCACalc2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1934, 1613)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmdRunLCCA)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtActDesc)
        Me.Name = "LCCACalc2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Life Cycle Cost Analysis (LCCA)"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
