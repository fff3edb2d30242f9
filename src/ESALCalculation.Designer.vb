Partial Class ESALCalculation
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ESALCalculation))
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.HistoricESALTxt = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.DesignESALTxt = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.DoHistoricESALCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.HistLane6PTxt = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Hist2AxlAADT = New System.Windows.Forms.TextBox()
        Me.Hist6AxlAADT = New System.Windows.Forms.TextBox()
        Me.HistLane5PTxt = New System.Windows.Forms.TextBox()
        Me.HistLane1PTxt = New System.Windows.Forms.TextBox()
        Me.HistLane4PTxt = New System.Windows.Forms.TextBox()
        Me.Hist5AxlAADT = New System.Windows.Forms.TextBox()
        Me.HistLane3PTxt = New System.Windows.Forms.TextBox()
        Me.HistLane2PTxt = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Hist3AxlAADT = New System.Windows.Forms.TextBox()
        Me.Hist4AxlAADT = New System.Windows.Forms.TextBox()
        Me.Hist2AxlLF = New System.Windows.Forms.TextBox()
        Me.Hist6AxlLF = New System.Windows.Forms.TextBox()
        Me.Hist5AxlLF = New System.Windows.Forms.TextBox()
        Me.Hist3AxlLF = New System.Windows.Forms.TextBox()
        Me.Hist4AxlLF = New System.Windows.Forms.TextBox()
        Me.BackCastTxt = New System.Windows.Forms.TextBox()
        Me.HistoricYearTxt = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdManualESAL = New System.Windows.Forms.Button()
        Me.PercentTruckTxt = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.cmdUnlock = New System.Windows.Forms.Button()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.DesignPeriodTxt = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.BaseLane6PTxt = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Base2AxlAADT = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Base6AxlAADT = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.BaseLane5pTxt = New System.Windows.Forms.TextBox()
        Me.BaseLane1PTxt = New System.Windows.Forms.TextBox()
        Me.BaseLane4PTxt = New System.Windows.Forms.TextBox()
        Me.Base5AxlAADT = New System.Windows.Forms.TextBox()
        Me.BaseLane3PTxt = New System.Windows.Forms.TextBox()
        Me.BaseLane2PTxt = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Base3AxlAADT = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Base4AxlAADT = New System.Windows.Forms.TextBox()
        Me.Base2AxlLF = New System.Windows.Forms.TextBox()
        Me.Base6AxlLF = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.DesignYearTxt = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GrowRateTxt = New System.Windows.Forms.TextBox()
        Me.Base5AxlLF = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Base3AxlLF = New System.Windows.Forms.TextBox()
        Me.Base4AxlLF = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BaseAADTTxt = New System.Windows.Forms.TextBox()
        Me.BaseYearTxt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.cmdNextStep = New System.Windows.Forms.Button()
        Me.cmdBack = New System.Windows.Forms.Button()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(539, 1073)
        Me.Button3.Margin = New System.Windows.Forms.Padding(6)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(200, 54)
        Me.Button3.TabIndex = 53
        Me.Button3.Text = "Close"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(1322, 1007)
        Me.Button2.Margin = New System.Windows.Forms.Padding(6)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(200, 54)
        Me.Button2.TabIndex = 33
        Me.Button2.Text = "Save"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'HistoricESALTxt
        '
        Me.HistoricESALTxt.Enabled = False
        Me.HistoricESALTxt.Location = New System.Drawing.Point(1100, 972)
        Me.HistoricESALTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.HistoricESALTxt.Name = "HistoricESALTxt"
        Me.HistoricESALTxt.Size = New System.Drawing.Size(316, 31)
        Me.HistoricESALTxt.TabIndex = 51
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(780, 975)
        Me.Label22.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(308, 25)
        Me.Label22.TabIndex = 50
        Me.Label22.Text = "Computed Historical ESALs:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(45, 975)
        Me.Label21.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(282, 25)
        Me.Label21.TabIndex = 49
        Me.Label21.Text = "Computed Design ESALs:"
        '
        'DesignESALTxt
        '
        Me.DesignESALTxt.Location = New System.Drawing.Point(359, 972)
        Me.DesignESALTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.DesignESALTxt.Name = "DesignESALTxt"
        Me.DesignESALTxt.Size = New System.Drawing.Size(316, 31)
        Me.DesignESALTxt.TabIndex = 48
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(807, 1073)
        Me.Button1.Margin = New System.Windows.Forms.Padding(6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(200, 54)
        Me.Button1.TabIndex = 32
        Me.Button1.Text = "Calculate"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Controls.Add(Me.Label43)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.Label45)
        Me.GroupBox2.Controls.Add(Me.Label46)
        Me.GroupBox2.Controls.Add(Me.Label47)
        Me.GroupBox2.Controls.Add(Me.Label48)
        Me.GroupBox2.Controls.Add(Me.DoHistoricESALCheckBox)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.HistLane6PTxt)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Hist2AxlAADT)
        Me.GroupBox2.Controls.Add(Me.Hist6AxlAADT)
        Me.GroupBox2.Controls.Add(Me.HistLane5PTxt)
        Me.GroupBox2.Controls.Add(Me.HistLane1PTxt)
        Me.GroupBox2.Controls.Add(Me.HistLane4PTxt)
        Me.GroupBox2.Controls.Add(Me.Hist5AxlAADT)
        Me.GroupBox2.Controls.Add(Me.HistLane3PTxt)
        Me.GroupBox2.Controls.Add(Me.HistLane2PTxt)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.Hist3AxlAADT)
        Me.GroupBox2.Controls.Add(Me.Hist4AxlAADT)
        Me.GroupBox2.Controls.Add(Me.Hist2AxlLF)
        Me.GroupBox2.Controls.Add(Me.Hist6AxlLF)
        Me.GroupBox2.Controls.Add(Me.Hist5AxlLF)
        Me.GroupBox2.Controls.Add(Me.Hist3AxlLF)
        Me.GroupBox2.Controls.Add(Me.Hist4AxlLF)
        Me.GroupBox2.Controls.Add(Me.BackCastTxt)
        Me.GroupBox2.Controls.Add(Me.HistoricYearTxt)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(772, 12)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBox2.Size = New System.Drawing.Size(732, 928)
        Me.GroupBox2.TabIndex = 46
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Historic Data"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 861)
        Me.Label8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(273, 25)
        Me.Label8.TabIndex = 102
        Me.Label8.Text = ">=6-Axle (Class 10, 12, 13)"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(87, 818)
        Me.Label33.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(201, 25)
        Me.Label33.TabIndex = 101
        Me.Label33.Text = "5-Axle (Class 9, 11)"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(100, 773)
        Me.Label35.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(189, 25)
        Me.Label35.TabIndex = 100
        Me.Label35.Text = "4-Axle (Class 7, 8)"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(100, 732)
        Me.Label36.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(189, 25)
        Me.Label36.TabIndex = 99
        Me.Label36.Text = "3-Axle (Class 6, 8)"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(124, 688)
        Me.Label38.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(165, 25)
        Me.Label38.TabIndex = 98
        Me.Label38.Text = "2-Axle (Class 5)"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(144, 549)
        Me.Label43.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(24, 25)
        Me.Label43.TabIndex = 97
        Me.Label43.Text = "6"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(144, 506)
        Me.Label44.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(24, 25)
        Me.Label44.TabIndex = 96
        Me.Label44.Text = "5"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(144, 463)
        Me.Label45.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(24, 25)
        Me.Label45.TabIndex = 95
        Me.Label45.Text = "4"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(144, 420)
        Me.Label46.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(24, 25)
        Me.Label46.TabIndex = 94
        Me.Label46.Text = "3"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(144, 377)
        Me.Label47.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(24, 25)
        Me.Label47.TabIndex = 93
        Me.Label47.Text = "2"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(144, 334)
        Me.Label48.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(24, 25)
        Me.Label48.TabIndex = 92
        Me.Label48.Text = "1"
        '
        'DoHistoricESALCheckBox
        '
        Me.DoHistoricESALCheckBox.AutoSize = True
        Me.DoHistoricESALCheckBox.Checked = True
        Me.DoHistoricESALCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DoHistoricESALCheckBox.Location = New System.Drawing.Point(18, 36)
        Me.DoHistoricESALCheckBox.Margin = New System.Windows.Forms.Padding(4)
        Me.DoHistoricESALCheckBox.Name = "DoHistoricESALCheckBox"
        Me.DoHistoricESALCheckBox.Size = New System.Drawing.Size(283, 29)
        Me.DoHistoricESALCheckBox.TabIndex = 18
        Me.DoHistoricESALCheckBox.Text = "Calculate Historic ESALs"
        Me.DoHistoricESALCheckBox.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(260, 282)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(278, 25)
        Me.Label3.TabIndex = 91
        Me.Label3.Text = "% of Historic AADT by Lane"
        '
        'HistLane6PTxt
        '
        Me.HistLane6PTxt.Enabled = False
        Me.HistLane6PTxt.Location = New System.Drawing.Point(330, 546)
        Me.HistLane6PTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.HistLane6PTxt.Name = "HistLane6PTxt"
        Me.HistLane6PTxt.Size = New System.Drawing.Size(95, 31)
        Me.HistLane6PTxt.TabIndex = 26
        Me.HistLane6PTxt.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(312, 637)
        Me.Label9.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(127, 25)
        Me.Label9.TabIndex = 81
        Me.Label9.Text = "Load Factor"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(451, 637)
        Me.Label16.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(269, 25)
        Me.Label16.TabIndex = 88
        Me.Label16.Text = "% AADT in Truck Category"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(38, 637)
        Me.Label18.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(159, 25)
        Me.Label18.TabIndex = 79
        Me.Label18.Text = "Truck Category"
        '
        'Hist2AxlAADT
        '
        Me.Hist2AxlAADT.Enabled = False
        Me.Hist2AxlAADT.Location = New System.Drawing.Point(570, 685)
        Me.Hist2AxlAADT.Margin = New System.Windows.Forms.Padding(6)
        Me.Hist2AxlAADT.Name = "Hist2AxlAADT"
        Me.Hist2AxlAADT.Size = New System.Drawing.Size(95, 31)
        Me.Hist2AxlAADT.TabIndex = 27
        Me.Hist2AxlAADT.Text = "2"
        '
        'Hist6AxlAADT
        '
        Me.Hist6AxlAADT.Enabled = False
        Me.Hist6AxlAADT.Location = New System.Drawing.Point(570, 858)
        Me.Hist6AxlAADT.Margin = New System.Windows.Forms.Padding(6)
        Me.Hist6AxlAADT.Name = "Hist6AxlAADT"
        Me.Hist6AxlAADT.Size = New System.Drawing.Size(95, 31)
        Me.Hist6AxlAADT.TabIndex = 31
        Me.Hist6AxlAADT.Text = "1"
        '
        'HistLane5PTxt
        '
        Me.HistLane5PTxt.Enabled = False
        Me.HistLane5PTxt.Location = New System.Drawing.Point(331, 503)
        Me.HistLane5PTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.HistLane5PTxt.Name = "HistLane5PTxt"
        Me.HistLane5PTxt.Size = New System.Drawing.Size(95, 31)
        Me.HistLane5PTxt.TabIndex = 25
        Me.HistLane5PTxt.Text = "0"
        '
        'HistLane1PTxt
        '
        Me.HistLane1PTxt.Enabled = False
        Me.HistLane1PTxt.Location = New System.Drawing.Point(330, 331)
        Me.HistLane1PTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.HistLane1PTxt.Name = "HistLane1PTxt"
        Me.HistLane1PTxt.Size = New System.Drawing.Size(95, 31)
        Me.HistLane1PTxt.TabIndex = 21
        Me.HistLane1PTxt.Text = "50"
        '
        'HistLane4PTxt
        '
        Me.HistLane4PTxt.Enabled = False
        Me.HistLane4PTxt.Location = New System.Drawing.Point(331, 460)
        Me.HistLane4PTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.HistLane4PTxt.Name = "HistLane4PTxt"
        Me.HistLane4PTxt.Size = New System.Drawing.Size(95, 31)
        Me.HistLane4PTxt.TabIndex = 24
        Me.HistLane4PTxt.Text = "0"
        '
        'Hist5AxlAADT
        '
        Me.Hist5AxlAADT.Enabled = False
        Me.Hist5AxlAADT.Location = New System.Drawing.Point(570, 815)
        Me.Hist5AxlAADT.Margin = New System.Windows.Forms.Padding(6)
        Me.Hist5AxlAADT.Name = "Hist5AxlAADT"
        Me.Hist5AxlAADT.Size = New System.Drawing.Size(95, 31)
        Me.Hist5AxlAADT.TabIndex = 30
        Me.Hist5AxlAADT.Text = "3"
        '
        'HistLane3PTxt
        '
        Me.HistLane3PTxt.Enabled = False
        Me.HistLane3PTxt.Location = New System.Drawing.Point(331, 417)
        Me.HistLane3PTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.HistLane3PTxt.Name = "HistLane3PTxt"
        Me.HistLane3PTxt.Size = New System.Drawing.Size(95, 31)
        Me.HistLane3PTxt.TabIndex = 23
        Me.HistLane3PTxt.Text = "0"
        '
        'HistLane2PTxt
        '
        Me.HistLane2PTxt.Enabled = False
        Me.HistLane2PTxt.Location = New System.Drawing.Point(331, 374)
        Me.HistLane2PTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.HistLane2PTxt.Name = "HistLane2PTxt"
        Me.HistLane2PTxt.Size = New System.Drawing.Size(95, 31)
        Me.HistLane2PTxt.TabIndex = 22
        Me.HistLane2PTxt.Text = "50"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(108, 282)
        Me.Label34.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(99, 25)
        Me.Label34.TabIndex = 82
        Me.Label34.Text = "Lane No."
        '
        'Hist3AxlAADT
        '
        Me.Hist3AxlAADT.Enabled = False
        Me.Hist3AxlAADT.Location = New System.Drawing.Point(570, 728)
        Me.Hist3AxlAADT.Margin = New System.Windows.Forms.Padding(6)
        Me.Hist3AxlAADT.Name = "Hist3AxlAADT"
        Me.Hist3AxlAADT.Size = New System.Drawing.Size(95, 31)
        Me.Hist3AxlAADT.TabIndex = 28
        Me.Hist3AxlAADT.Text = "4"
        '
        'Hist4AxlAADT
        '
        Me.Hist4AxlAADT.Enabled = False
        Me.Hist4AxlAADT.Location = New System.Drawing.Point(570, 771)
        Me.Hist4AxlAADT.Margin = New System.Windows.Forms.Padding(6)
        Me.Hist4AxlAADT.Name = "Hist4AxlAADT"
        Me.Hist4AxlAADT.Size = New System.Drawing.Size(95, 31)
        Me.Hist4AxlAADT.TabIndex = 29
        Me.Hist4AxlAADT.Text = "4"
        '
        'Hist2AxlLF
        '
        Me.Hist2AxlLF.Enabled = False
        Me.Hist2AxlLF.Location = New System.Drawing.Point(331, 685)
        Me.Hist2AxlLF.Margin = New System.Windows.Forms.Padding(6)
        Me.Hist2AxlLF.Name = "Hist2AxlLF"
        Me.Hist2AxlLF.Size = New System.Drawing.Size(95, 31)
        Me.Hist2AxlLF.TabIndex = 63
        Me.Hist2AxlLF.Text = "0.5"
        '
        'Hist6AxlLF
        '
        Me.Hist6AxlLF.Enabled = False
        Me.Hist6AxlLF.Location = New System.Drawing.Point(331, 858)
        Me.Hist6AxlLF.Margin = New System.Windows.Forms.Padding(6)
        Me.Hist6AxlLF.Name = "Hist6AxlLF"
        Me.Hist6AxlLF.Size = New System.Drawing.Size(95, 31)
        Me.Hist6AxlLF.TabIndex = 70
        Me.Hist6AxlLF.Text = "2.24"
        '
        'Hist5AxlLF
        '
        Me.Hist5AxlLF.Enabled = False
        Me.Hist5AxlLF.Location = New System.Drawing.Point(331, 815)
        Me.Hist5AxlLF.Margin = New System.Windows.Forms.Padding(6)
        Me.Hist5AxlLF.Name = "Hist5AxlLF"
        Me.Hist5AxlLF.Size = New System.Drawing.Size(95, 31)
        Me.Hist5AxlLF.TabIndex = 68
        Me.Hist5AxlLF.Text = "1.55"
        '
        'Hist3AxlLF
        '
        Me.Hist3AxlLF.Enabled = False
        Me.Hist3AxlLF.Location = New System.Drawing.Point(330, 729)
        Me.Hist3AxlLF.Margin = New System.Windows.Forms.Padding(6)
        Me.Hist3AxlLF.Name = "Hist3AxlLF"
        Me.Hist3AxlLF.Size = New System.Drawing.Size(95, 31)
        Me.Hist3AxlLF.TabIndex = 61
        Me.Hist3AxlLF.Text = "0.85"
        '
        'Hist4AxlLF
        '
        Me.Hist4AxlLF.Enabled = False
        Me.Hist4AxlLF.Location = New System.Drawing.Point(330, 771)
        Me.Hist4AxlLF.Margin = New System.Windows.Forms.Padding(6)
        Me.Hist4AxlLF.Name = "Hist4AxlLF"
        Me.Hist4AxlLF.Size = New System.Drawing.Size(95, 31)
        Me.Hist4AxlLF.TabIndex = 66
        Me.Hist4AxlLF.Text = "1.2"
        '
        'BackCastTxt
        '
        Me.BackCastTxt.Enabled = False
        Me.BackCastTxt.Location = New System.Drawing.Point(300, 164)
        Me.BackCastTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.BackCastTxt.Name = "BackCastTxt"
        Me.BackCastTxt.Size = New System.Drawing.Size(152, 31)
        Me.BackCastTxt.TabIndex = 20
        Me.BackCastTxt.Text = "1.6"
        '
        'HistoricYearTxt
        '
        Me.HistoricYearTxt.Enabled = False
        Me.HistoricYearTxt.Location = New System.Drawing.Point(300, 92)
        Me.HistoricYearTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.HistoricYearTxt.Name = "HistoricYearTxt"
        Me.HistoricYearTxt.Size = New System.Drawing.Size(152, 31)
        Me.HistoricYearTxt.TabIndex = 19
        Me.HistoricYearTxt.Text = "1990"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(58, 164)
        Me.Label30.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(214, 25)
        Me.Label30.TabIndex = 21
        Me.Label30.Text = "Backcast % per Year"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 92)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(263, 25)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Historic Construction Year"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdManualESAL)
        Me.GroupBox1.Controls.Add(Me.PercentTruckTxt)
        Me.GroupBox1.Controls.Add(Me.Label42)
        Me.GroupBox1.Controls.Add(Me.cmdUnlock)
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Controls.Add(Me.DesignPeriodTxt)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.BaseLane6PTxt)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Base2AxlAADT)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Base6AxlAADT)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.BaseLane5pTxt)
        Me.GroupBox1.Controls.Add(Me.BaseLane1PTxt)
        Me.GroupBox1.Controls.Add(Me.BaseLane4PTxt)
        Me.GroupBox1.Controls.Add(Me.Base5AxlAADT)
        Me.GroupBox1.Controls.Add(Me.BaseLane3PTxt)
        Me.GroupBox1.Controls.Add(Me.BaseLane2PTxt)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Base3AxlAADT)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Base4AxlAADT)
        Me.GroupBox1.Controls.Add(Me.Base2AxlLF)
        Me.GroupBox1.Controls.Add(Me.Base6AxlLF)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.DesignYearTxt)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.GrowRateTxt)
        Me.GroupBox1.Controls.Add(Me.Base5AxlLF)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Base3AxlLF)
        Me.GroupBox1.Controls.Add(Me.Base4AxlLF)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.BaseAADTTxt)
        Me.GroupBox1.Controls.Add(Me.BaseYearTxt)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Location = New System.Drawing.Point(20, 12)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBox1.Size = New System.Drawing.Size(726, 932)
        Me.GroupBox1.TabIndex = 45
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Base Data"
        '
        'cmdManualESAL
        '
        Me.cmdManualESAL.Location = New System.Drawing.Point(493, 50)
        Me.cmdManualESAL.Name = "cmdManualESAL"
        Me.cmdManualESAL.Size = New System.Drawing.Size(201, 111)
        Me.cmdManualESAL.TabIndex = 62
        Me.cmdManualESAL.Text = "Manual ESALs"
        Me.cmdManualESAL.UseVisualStyleBackColor = True
        '
        'PercentTruckTxt
        '
        Me.PercentTruckTxt.Enabled = False
        Me.PercentTruckTxt.Location = New System.Drawing.Point(592, 176)
        Me.PercentTruckTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.PercentTruckTxt.Name = "PercentTruckTxt"
        Me.PercentTruckTxt.Size = New System.Drawing.Size(103, 31)
        Me.PercentTruckTxt.TabIndex = 5
        Me.PercentTruckTxt.Text = "10"
        Me.PercentTruckTxt.Visible = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(478, 176)
        Me.Label42.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(102, 25)
        Me.Label42.TabIndex = 61
        Me.Label42.Text = "% Trucks"
        Me.Label42.Visible = False
        '
        'cmdUnlock
        '
        Me.cmdUnlock.Location = New System.Drawing.Point(254, 895)
        Me.cmdUnlock.Name = "cmdUnlock"
        Me.cmdUnlock.Size = New System.Drawing.Size(198, 28)
        Me.cmdUnlock.TabIndex = 60
        Me.cmdUnlock.Text = "&Unlock"
        Me.cmdUnlock.UseVisualStyleBackColor = True
        Me.cmdUnlock.Visible = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(74, 52)
        Me.Label41.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(196, 25)
        Me.Label41.TabIndex = 59
        Me.Label41.Text = "Design Period (yrs)"
        '
        'DesignPeriodTxt
        '
        Me.DesignPeriodTxt.BackColor = System.Drawing.SystemColors.HighlightText
        Me.DesignPeriodTxt.ForeColor = System.Drawing.SystemColors.InfoText
        Me.DesignPeriodTxt.Location = New System.Drawing.Point(296, 49)
        Me.DesignPeriodTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.DesignPeriodTxt.Name = "DesignPeriodTxt"
        Me.DesignPeriodTxt.Size = New System.Drawing.Size(152, 31)
        Me.DesignPeriodTxt.TabIndex = 1
        Me.DesignPeriodTxt.Text = "12"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(301, 286)
        Me.Label29.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(307, 25)
        Me.Label29.TabIndex = 57
        Me.Label29.Text = "% of Base Year AADT by Lane"
        '
        'BaseLane6PTxt
        '
        Me.BaseLane6PTxt.Location = New System.Drawing.Point(393, 546)
        Me.BaseLane6PTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.BaseLane6PTxt.Name = "BaseLane6PTxt"
        Me.BaseLane6PTxt.Size = New System.Drawing.Size(95, 31)
        Me.BaseLane6PTxt.TabIndex = 12
        Me.BaseLane6PTxt.Text = "0"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(202, 549)
        Me.Label28.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(24, 25)
        Me.Label28.TabIndex = 55
        Me.Label28.Text = "6"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(296, 637)
        Me.Label15.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(127, 25)
        Me.Label15.TabIndex = 46
        Me.Label15.Text = "Load Factor"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(450, 637)
        Me.Label17.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(269, 25)
        Me.Label17.TabIndex = 52
        Me.Label17.Text = "% AADT in Truck Category"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(54, 637)
        Me.Label14.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(159, 25)
        Me.Label14.TabIndex = 45
        Me.Label14.Text = "Truck Category"
        '
        'Base2AxlAADT
        '
        Me.Base2AxlAADT.Location = New System.Drawing.Point(541, 685)
        Me.Base2AxlAADT.Margin = New System.Windows.Forms.Padding(6)
        Me.Base2AxlAADT.Name = "Base2AxlAADT"
        Me.Base2AxlAADT.Size = New System.Drawing.Size(95, 31)
        Me.Base2AxlAADT.TabIndex = 13
        Me.Base2AxlAADT.Text = "2"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 861)
        Me.Label13.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(273, 25)
        Me.Label13.TabIndex = 44
        Me.Label13.Text = ">=6-Axle (Class 10, 12, 13)"
        '
        'Base6AxlAADT
        '
        Me.Base6AxlAADT.Location = New System.Drawing.Point(541, 858)
        Me.Base6AxlAADT.Margin = New System.Windows.Forms.Padding(6)
        Me.Base6AxlAADT.Name = "Base6AxlAADT"
        Me.Base6AxlAADT.Size = New System.Drawing.Size(95, 31)
        Me.Base6AxlAADT.TabIndex = 17
        Me.Base6AxlAADT.Text = "1"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(74, 818)
        Me.Label12.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(201, 25)
        Me.Label12.TabIndex = 43
        Me.Label12.Text = "5-Axle (Class 9, 11)"
        '
        'BaseLane5pTxt
        '
        Me.BaseLane5pTxt.Location = New System.Drawing.Point(393, 503)
        Me.BaseLane5pTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.BaseLane5pTxt.Name = "BaseLane5pTxt"
        Me.BaseLane5pTxt.Size = New System.Drawing.Size(95, 31)
        Me.BaseLane5pTxt.TabIndex = 11
        Me.BaseLane5pTxt.Text = "0"
        '
        'BaseLane1PTxt
        '
        Me.BaseLane1PTxt.Location = New System.Drawing.Point(393, 331)
        Me.BaseLane1PTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.BaseLane1PTxt.Name = "BaseLane1PTxt"
        Me.BaseLane1PTxt.Size = New System.Drawing.Size(95, 31)
        Me.BaseLane1PTxt.TabIndex = 7
        Me.BaseLane1PTxt.Text = "60"
        '
        'BaseLane4PTxt
        '
        Me.BaseLane4PTxt.Location = New System.Drawing.Point(393, 460)
        Me.BaseLane4PTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.BaseLane4PTxt.Name = "BaseLane4PTxt"
        Me.BaseLane4PTxt.Size = New System.Drawing.Size(95, 31)
        Me.BaseLane4PTxt.TabIndex = 10
        Me.BaseLane4PTxt.Text = "0"
        '
        'Base5AxlAADT
        '
        Me.Base5AxlAADT.Location = New System.Drawing.Point(541, 815)
        Me.Base5AxlAADT.Margin = New System.Windows.Forms.Padding(6)
        Me.Base5AxlAADT.Name = "Base5AxlAADT"
        Me.Base5AxlAADT.Size = New System.Drawing.Size(95, 31)
        Me.Base5AxlAADT.TabIndex = 16
        Me.Base5AxlAADT.Text = "3"
        '
        'BaseLane3PTxt
        '
        Me.BaseLane3PTxt.Location = New System.Drawing.Point(393, 417)
        Me.BaseLane3PTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.BaseLane3PTxt.Name = "BaseLane3PTxt"
        Me.BaseLane3PTxt.Size = New System.Drawing.Size(95, 31)
        Me.BaseLane3PTxt.TabIndex = 9
        Me.BaseLane3PTxt.Text = "0"
        '
        'BaseLane2PTxt
        '
        Me.BaseLane2PTxt.Location = New System.Drawing.Point(393, 374)
        Me.BaseLane2PTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.BaseLane2PTxt.Name = "BaseLane2PTxt"
        Me.BaseLane2PTxt.Size = New System.Drawing.Size(95, 31)
        Me.BaseLane2PTxt.TabIndex = 8
        Me.BaseLane2PTxt.Text = "40"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(87, 773)
        Me.Label10.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(189, 25)
        Me.Label10.TabIndex = 42
        Me.Label10.Text = "4-Axle (Class 7, 8)"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(202, 506)
        Me.Label23.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(24, 25)
        Me.Label23.TabIndex = 45
        Me.Label23.Text = "5"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(164, 286)
        Me.Label20.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(99, 25)
        Me.Label20.TabIndex = 46
        Me.Label20.Text = "Lane No."
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(202, 463)
        Me.Label24.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(24, 25)
        Me.Label24.TabIndex = 44
        Me.Label24.Text = "4"
        '
        'Base3AxlAADT
        '
        Me.Base3AxlAADT.Location = New System.Drawing.Point(541, 728)
        Me.Base3AxlAADT.Margin = New System.Windows.Forms.Padding(6)
        Me.Base3AxlAADT.Name = "Base3AxlAADT"
        Me.Base3AxlAADT.Size = New System.Drawing.Size(95, 31)
        Me.Base3AxlAADT.TabIndex = 14
        Me.Base3AxlAADT.Text = "4"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(202, 420)
        Me.Label25.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(24, 25)
        Me.Label25.TabIndex = 43
        Me.Label25.Text = "3"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(87, 732)
        Me.Label7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(189, 25)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "3-Axle (Class 6, 8)"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(202, 377)
        Me.Label26.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(24, 25)
        Me.Label26.TabIndex = 42
        Me.Label26.Text = "2"
        '
        'Base4AxlAADT
        '
        Me.Base4AxlAADT.Location = New System.Drawing.Point(541, 771)
        Me.Base4AxlAADT.Margin = New System.Windows.Forms.Padding(6)
        Me.Base4AxlAADT.Name = "Base4AxlAADT"
        Me.Base4AxlAADT.Size = New System.Drawing.Size(95, 31)
        Me.Base4AxlAADT.TabIndex = 15
        Me.Base4AxlAADT.Text = "4"
        '
        'Base2AxlLF
        '
        Me.Base2AxlLF.Enabled = False
        Me.Base2AxlLF.Location = New System.Drawing.Point(314, 685)
        Me.Base2AxlLF.Margin = New System.Windows.Forms.Padding(6)
        Me.Base2AxlLF.Name = "Base2AxlLF"
        Me.Base2AxlLF.Size = New System.Drawing.Size(95, 31)
        Me.Base2AxlLF.TabIndex = 37
        Me.Base2AxlLF.Text = "0.5"
        '
        'Base6AxlLF
        '
        Me.Base6AxlLF.Enabled = False
        Me.Base6AxlLF.Location = New System.Drawing.Point(314, 858)
        Me.Base6AxlLF.Margin = New System.Windows.Forms.Padding(6)
        Me.Base6AxlLF.Name = "Base6AxlLF"
        Me.Base6AxlLF.Size = New System.Drawing.Size(95, 31)
        Me.Base6AxlLF.TabIndex = 40
        Me.Base6AxlLF.Text = "2.24"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(202, 334)
        Me.Label27.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(24, 25)
        Me.Label27.TabIndex = 36
        Me.Label27.Text = "1"
        '
        'DesignYearTxt
        '
        Me.DesignYearTxt.Location = New System.Drawing.Point(296, 92)
        Me.DesignYearTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.DesignYearTxt.Name = "DesignYearTxt"
        Me.DesignYearTxt.Size = New System.Drawing.Size(152, 31)
        Me.DesignYearTxt.TabIndex = 2
        Me.DesignYearTxt.Text = "2017"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(111, 688)
        Me.Label11.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(165, 25)
        Me.Label11.TabIndex = 35
        Me.Label11.Text = "2-Axle (Class 5)"
        '
        'GrowRateTxt
        '
        Me.GrowRateTxt.Location = New System.Drawing.Point(296, 224)
        Me.GrowRateTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.GrowRateTxt.Name = "GrowRateTxt"
        Me.GrowRateTxt.Size = New System.Drawing.Size(152, 31)
        Me.GrowRateTxt.TabIndex = 6
        Me.GrowRateTxt.Text = "2.5"
        '
        'Base5AxlLF
        '
        Me.Base5AxlLF.Enabled = False
        Me.Base5AxlLF.Location = New System.Drawing.Point(314, 815)
        Me.Base5AxlLF.Margin = New System.Windows.Forms.Padding(6)
        Me.Base5AxlLF.Name = "Base5AxlLF"
        Me.Base5AxlLF.Size = New System.Drawing.Size(95, 31)
        Me.Base5AxlLF.TabIndex = 39
        Me.Base5AxlLF.Text = "1.55"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(157, 137)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 25)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Base Year"
        '
        'Base3AxlLF
        '
        Me.Base3AxlLF.Enabled = False
        Me.Base3AxlLF.Location = New System.Drawing.Point(314, 728)
        Me.Base3AxlLF.Margin = New System.Windows.Forms.Padding(6)
        Me.Base3AxlLF.Name = "Base3AxlLF"
        Me.Base3AxlLF.Size = New System.Drawing.Size(95, 31)
        Me.Base3AxlLF.TabIndex = 36
        Me.Base3AxlLF.Text = "0.85"
        '
        'Base4AxlLF
        '
        Me.Base4AxlLF.Enabled = False
        Me.Base4AxlLF.Location = New System.Drawing.Point(314, 771)
        Me.Base4AxlLF.Margin = New System.Windows.Forms.Padding(6)
        Me.Base4AxlLF.Name = "Base4AxlLF"
        Me.Base4AxlLF.Size = New System.Drawing.Size(95, 31)
        Me.Base4AxlLF.TabIndex = 38
        Me.Base4AxlLF.Text = "1.2"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(41, 184)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(229, 25)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Base Year Total AADT"
        '
        'BaseAADTTxt
        '
        Me.BaseAADTTxt.Location = New System.Drawing.Point(296, 181)
        Me.BaseAADTTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.BaseAADTTxt.Name = "BaseAADTTxt"
        Me.BaseAADTTxt.Size = New System.Drawing.Size(152, 31)
        Me.BaseAADTTxt.TabIndex = 4
        Me.BaseAADTTxt.Text = "250"
        '
        'BaseYearTxt
        '
        Me.BaseYearTxt.Location = New System.Drawing.Point(296, 134)
        Me.BaseYearTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.BaseYearTxt.Name = "BaseYearTxt"
        Me.BaseYearTxt.Size = New System.Drawing.Size(152, 31)
        Me.BaseYearTxt.TabIndex = 3
        Me.BaseYearTxt.Text = "2003"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(25, 227)
        Me.Label5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(245, 25)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Growth Rate % per Year"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 95)
        Me.Label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(258, 25)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Design Construction Year"
        '
        'Button4
        '
        Me.Button4.Enabled = False
        Me.Button4.Location = New System.Drawing.Point(1110, 1007)
        Me.Button4.Margin = New System.Windows.Forms.Padding(6)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(200, 54)
        Me.Button4.TabIndex = 54
        Me.Button4.Text = "Transfer Values"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'cmdNextStep
        '
        Me.cmdNextStep.Location = New System.Drawing.Point(1075, 1073)
        Me.cmdNextStep.Name = "cmdNextStep"
        Me.cmdNextStep.Size = New System.Drawing.Size(200, 54)
        Me.cmdNextStep.TabIndex = 34
        Me.cmdNextStep.Text = "Next"
        Me.cmdNextStep.UseVisualStyleBackColor = True
        '
        'cmdBack
        '
        Me.cmdBack.Location = New System.Drawing.Point(271, 1073)
        Me.cmdBack.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(200, 54)
        Me.cmdBack.TabIndex = 57
        Me.cmdBack.Text = "Back"
        Me.cmdBack.UseVisualStyleBackColor = True
        '
        'ESALCalculation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1546, 1165)
        Me.Controls.Add(Me.cmdBack)
        Me.Controls.Add(Me.cmdNextStep)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.HistoricESALTxt)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.DesignESALTxt)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "ESALCalculation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ESALCalculation"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
