Partial Class LifeCycleCost
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        '
        'Label201
        '
        Me.Label201.Size = New System.Drawing.Size(79, 17)
        Me.Label201.TabIndex = 34
        Me.Label201.Text = "Description"
        '
        'TabPageR33
        '
        Me.TabPageR33.Controls.Add(Me.GroupBox27)
        Me.TabPageR33.Location = New System.Drawing.Point(4, 25)
        Me.TabPageR33.Name = "TabPageR33"
        Me.TabPageR33.Size = New System.Drawing.Size(875, 140)
        Me.TabPageR33.TabIndex = 2
        Me.TabPageR33.UseVisualStyleBackColor = True
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.A3M3NumWorkDaysTxt)
        Me.GroupBox27.Controls.Add(Me.Label202)
        Me.GroupBox27.Controls.Add(Me.A3M3TrafficTxt)
        Me.GroupBox27.Controls.Add(Me.Label203)
        Me.GroupBox27.Controls.Add(Me.A3M3AdminTxt)
        Me.GroupBox27.Controls.Add(Me.Label204)
        Me.GroupBox27.Controls.Add(Me.A3M3Desc)
        Me.GroupBox27.Controls.Add(Me.A3M3UnitCostTxt)
        Me.GroupBox27.Controls.Add(Me.Label205)
        Me.GroupBox27.Controls.Add(Me.Label206)
        Me.GroupBox27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox27.Location = New System.Drawing.Point(10, 14)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(851, 108)
        Me.GroupBox27.TabIndex = 49
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "Activity #3"
        '
        'A3M3NumWorkDaysTxt
        '
        Me.A3M3NumWorkDaysTxt.Location = New System.Drawing.Point(790, 73)
        Me.A3M3NumWorkDaysTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A3M3NumWorkDaysTxt.Name = "A3M3NumWorkDaysTxt"
        Me.A3M3NumWorkDaysTxt.Size = New System.Drawing.Size(49, 22)
        Me.A3M3NumWorkDaysTxt.TabIndex = 45
        Me.A3M3NumWorkDaysTxt.Text = "150"
        '
        'Label202
        '
        Me.Label202.AutoSize = True
        Me.Label202.Location = New System.Drawing.Point(641, 78)
        Me.Label202.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(141, 17)
        Me.Label202.TabIndex = 44
        Me.Label202.Text = "Number of work days"
        '
        'A3M3TrafficTxt
        '
        Me.A3M3TrafficTxt.Location = New System.Drawing.Point(514, 71)
        Me.A3M3TrafficTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A3M3TrafficTxt.Name = "A3M3TrafficTxt"
        Me.A3M3TrafficTxt.Size = New System.Drawing.Size(94, 22)
        Me.A3M3TrafficTxt.TabIndex = 43
        Me.A3M3TrafficTxt.Text = "200000"
        '
        'Label203
        '
        Me.Label203.AutoSize = True
        Me.Label203.Location = New System.Drawing.Point(388, 73)
        Me.Label203.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(119, 17)
        Me.Label203.TabIndex = 42
        Me.Label203.Text = "Traffic Control ($)"
        '
        'A3M3AdminTxt
        '
        Me.A3M3AdminTxt.Location = New System.Drawing.Point(254, 68)
        Me.A3M3AdminTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A3M3AdminTxt.Name = "A3M3AdminTxt"
        Me.A3M3AdminTxt.Size = New System.Drawing.Size(105, 22)
        Me.A3M3AdminTxt.TabIndex = 41
        Me.A3M3AdminTxt.Text = "1500000"
        '
        'Label204
        '
        Me.Label204.AutoSize = True
        Me.Label204.Location = New System.Drawing.Point(7, 71)
        Me.Label204.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(234, 17)
        Me.Label204.TabIndex = 40
        Me.Label204.Text = "Engineering and Contract Admin ($)"
        '
        'A3M3Desc
        '
        Me.A3M3Desc.Location = New System.Drawing.Point(98, 21)
        Me.A3M3Desc.Name = "A3M3Desc"
        Me.A3M3Desc.Size = New System.Drawing.Size(320, 22)
        Me.A3M3Desc.TabIndex = 39
        Me.A3M3Desc.Text = "R3"
        '
        'A3M3UnitCostTxt
        '
        Me.A3M3UnitCostTxt.Location = New System.Drawing.Point(693, 22)
        Me.A3M3UnitCostTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A3M3UnitCostTxt.Name = "A3M3UnitCostTxt"
        Me.A3M3UnitCostTxt.Size = New System.Drawing.Size(140, 22)
        Me.A3M3UnitCostTxt.TabIndex = 36
        Me.A3M3UnitCostTxt.Text = "82"
        '
        'Label205
        '
        Me.Label205.AutoSize = True
        Me.Label205.Location = New System.Drawing.Point(480, 24)
        Me.Label205.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(205, 17)
        Me.Label205.TabIndex = 35
        Me.Label205.Text = "Rehab/Recon Unit Cost ($/yd2)"
        '
        'Label206
        '
        Me.Label206.AutoSize = True
        Me.Label206.Location = New System.Drawing.Point(7, 26)
        Me.Label206.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(79, 17)
        Me.Label206.TabIndex = 34
        Me.Label206.Text = "Description"
        '
        'TabPageR34
        '
        Me.TabPageR34.Controls.Add(Me.GroupBox28)
        Me.TabPageR34.Location = New System.Drawing.Point(4, 25)
        Me.TabPageR34.Name = "TabPageR34"
        Me.TabPageR34.Size = New System.Drawing.Size(875, 140)
        Me.TabPageR34.TabIndex = 3
        Me.TabPageR34.UseVisualStyleBackColor = True
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.A3M4NumWorkDaysTxt)
        Me.GroupBox28.Controls.Add(Me.Label207)
        Me.GroupBox28.Controls.Add(Me.A3M4TrafficTxt)
        Me.GroupBox28.Controls.Add(Me.Label208)
        Me.GroupBox28.Controls.Add(Me.A3M4AdminTxt)
        Me.GroupBox28.Controls.Add(Me.Label209)
        Me.GroupBox28.Controls.Add(Me.A3M4Desc)
        Me.GroupBox28.Controls.Add(Me.A3M4UnitCostTxt)
        Me.GroupBox28.Controls.Add(Me.Label210)
        Me.GroupBox28.Controls.Add(Me.Label211)
        Me.GroupBox28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox28.Location = New System.Drawing.Point(14, 20)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(851, 101)
        Me.GroupBox28.TabIndex = 1
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Activity #4"
        '
        'A3M4NumWorkDaysTxt
        '
        Me.A3M4NumWorkDaysTxt.Location = New System.Drawing.Point(784, 67)
        Me.A3M4NumWorkDaysTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A3M4NumWorkDaysTxt.Name = "A3M4NumWorkDaysTxt"
        Me.A3M4NumWorkDaysTxt.Size = New System.Drawing.Size(49, 22)
        Me.A3M4NumWorkDaysTxt.TabIndex = 51
        Me.A3M4NumWorkDaysTxt.Text = "150"
        '
        'Label207
        '
        Me.Label207.AutoSize = True
        Me.Label207.Location = New System.Drawing.Point(635, 70)
        Me.Label207.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(141, 17)
        Me.Label207.TabIndex = 50
        Me.Label207.Text = "Number of work days"
        '
        'A3M4TrafficTxt
        '
        Me.A3M4TrafficTxt.Location = New System.Drawing.Point(514, 65)
        Me.A3M4TrafficTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A3M4TrafficTxt.Name = "A3M4TrafficTxt"
        Me.A3M4TrafficTxt.Size = New System.Drawing.Size(94, 22)
        Me.A3M4TrafficTxt.TabIndex = 49
        Me.A3M4TrafficTxt.Text = "170000"
        '
        'Label208
        '
        Me.Label208.AutoSize = True
        Me.Label208.Location = New System.Drawing.Point(387, 68)
        Me.Label208.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(119, 17)
        Me.Label208.TabIndex = 48
        Me.Label208.Text = "Traffic Control ($)"
        '
        'A3M4AdminTxt
        '
        Me.A3M4AdminTxt.Location = New System.Drawing.Point(249, 60)
        Me.A3M4AdminTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A3M4AdminTxt.Name = "A3M4AdminTxt"
        Me.A3M4AdminTxt.Size = New System.Drawing.Size(105, 22)
        Me.A3M4AdminTxt.TabIndex = 47
        Me.A3M4AdminTxt.Text = "1100000"
        '
        'Label209
        '
        Me.Label209.AutoSize = True
        Me.Label209.Location = New System.Drawing.Point(7, 65)
        Me.Label209.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(234, 17)
        Me.Label209.TabIndex = 46
        Me.Label209.Text = "Engineering and Contract Admin ($)"
        '
        'A3M4Desc
        '
        Me.A3M4Desc.Location = New System.Drawing.Point(98, 21)
        Me.A3M4Desc.Name = "A3M4Desc"
        Me.A3M4Desc.Size = New System.Drawing.Size(320, 22)
        Me.A3M4Desc.TabIndex = 39
        Me.A3M4Desc.Text = "R4"
        '
        'A3M4UnitCostTxt
        '
        Me.A3M4UnitCostTxt.Location = New System.Drawing.Point(693, 16)
        Me.A3M4UnitCostTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A3M4UnitCostTxt.Name = "A3M4UnitCostTxt"
        Me.A3M4UnitCostTxt.Size = New System.Drawing.Size(140, 22)
        Me.A3M4UnitCostTxt.TabIndex = 36
        Me.A3M4UnitCostTxt.Text = "57"
        '
        'Label210
        '
        Me.Label210.AutoSize = True
        Me.Label210.Location = New System.Drawing.Point(480, 18)
        Me.Label210.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(205, 17)
        Me.Label210.TabIndex = 35
        Me.Label210.Text = "Rehab/Recon Unit Cost ($/yd2)"
        '
        'Label211
        '
        Me.Label211.AutoSize = True
        Me.Label211.Location = New System.Drawing.Point(7, 26)
        Me.Label211.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(79, 17)
        Me.Label211.TabIndex = 34
        Me.Label211.Text = "Description"
        '
        'TabPageR35
        '
        Me.TabPageR35.Controls.Add(Me.GroupBox29)
        Me.TabPageR35.Location = New System.Drawing.Point(4, 25)
        Me.TabPageR35.Name = "TabPageR35"
        Me.TabPageR35.Size = New System.Drawing.Size(875, 140)
        Me.TabPageR35.TabIndex = 4
        Me.TabPageR35.UseVisualStyleBackColor = True
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.A3M5NumWorkDaysTxt)
        Me.GroupBox29.Controls.Add(Me.Label212)
        Me.GroupBox29.Controls.Add(Me.A3M5TrafficTxt)
        Me.GroupBox29.Controls.Add(Me.Label213)
        Me.GroupBox29.Controls.Add(Me.A3M5AdminTxt)
        Me.GroupBox29.Controls.Add(Me.Label214)
        Me.GroupBox29.Controls.Add(Me.A3M5Desc)
        Me.GroupBox29.Controls.Add(Me.A3M5UnitCostTxt)
        Me.GroupBox29.Controls.Add(Me.Label215)
        Me.GroupBox29.Controls.Add(Me.Label216)
        Me.GroupBox29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox29.Location = New System.Drawing.Point(13, 19)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(846, 101)
        Me.GroupBox29.TabIndex = 1
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Activity #5"
        '
        'A3M5NumWorkDaysTxt
        '
        Me.A3M5NumWorkDaysTxt.Location = New System.Drawing.Point(784, 67)
        Me.A3M5NumWorkDaysTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A3M5NumWorkDaysTxt.Name = "A3M5NumWorkDaysTxt"
        Me.A3M5NumWorkDaysTxt.Size = New System.Drawing.Size(49, 22)
        Me.A3M5NumWorkDaysTxt.TabIndex = 51
        Me.A3M5NumWorkDaysTxt.Text = "10"
        '
        'Label212
        '
        Me.Label212.AutoSize = True
        Me.Label212.Location = New System.Drawing.Point(635, 70)
        Me.Label212.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(141, 17)
        Me.Label212.TabIndex = 50
        Me.Label212.Text = "Number of work days"
        '
        'A3M5TrafficTxt
        '
        Me.A3M5TrafficTxt.Location = New System.Drawing.Point(514, 65)
        Me.A3M5TrafficTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A3M5TrafficTxt.Name = "A3M5TrafficTxt"
        Me.A3M5TrafficTxt.Size = New System.Drawing.Size(94, 22)
        Me.A3M5TrafficTxt.TabIndex = 49
        Me.A3M5TrafficTxt.Text = "500"
        '
        'Label213
        '
        Me.Label213.AutoSize = True
        Me.Label213.Location = New System.Drawing.Point(387, 68)
        Me.Label213.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(119, 17)
        Me.Label213.TabIndex = 48
        Me.Label213.Text = "Traffic Control ($)"
        '
        'A3M5AdminTxt
        '
        Me.A3M5AdminTxt.Location = New System.Drawing.Point(260, 65)
        Me.A3M5AdminTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A3M5AdminTxt.Name = "A3M5AdminTxt"
        Me.A3M5AdminTxt.Size = New System.Drawing.Size(105, 22)
        Me.A3M5AdminTxt.TabIndex = 47
        Me.A3M5AdminTxt.Text = "10000"
        '
        'Label214
        '
        Me.Label214.AutoSize = True
        Me.Label214.Location = New System.Drawing.Point(7, 65)
        Me.Label214.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(234, 17)
        Me.Label214.TabIndex = 46
        Me.Label214.Text = "Engineering and Contract Admin ($)"
        '
        'A3M5Desc
        '
        Me.A3M5Desc.Location = New System.Drawing.Point(98, 21)
        Me.A3M5Desc.Name = "A3M5Desc"
        Me.A3M5Desc.Size = New System.Drawing.Size(320, 22)
        Me.A3M5Desc.TabIndex = 39
        Me.A3M5Desc.Text = "R5"
        '
        'A3M5UnitCostTxt
        '
        Me.A3M5UnitCostTxt.Location = New System.Drawing.Point(693, 16)
        Me.A3M5UnitCostTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A3M5UnitCostTxt.Name = "A3M5UnitCostTxt"
        Me.A3M5UnitCostTxt.Size = New System.Drawing.Size(140, 22)
        Me.A3M5UnitCostTxt.TabIndex = 36
        Me.A3M5UnitCostTxt.Text = "50"
        '
        'Label215
        '
        Me.Label215.AutoSize = True
        Me.Label215.Location = New System.Drawing.Point(480, 18)
        Me.Label215.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label215.Name = "Label215"
        Me.Label215.Size = New System.Drawing.Size(205, 17)
        Me.Label215.TabIndex = 35
        Me.Label215.Text = "Rehab/Recon Unit Cost ($/yd2)"
        '
        'Label216
        '
        Me.Label216.AutoSize = True
        Me.Label216.Location = New System.Drawing.Point(7, 26)
        Me.Label216.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(79, 17)
        Me.Label216.TabIndex = 34
        Me.Label216.Text = "Description"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(10, 380)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(113, 17)
        Me.Label35.TabIndex = 49
        Me.Label35.Text = "Salvage Cost ($)"
        '
        'SavageTxt3
        '
        Me.SavageTxt3.Location = New System.Drawing.Point(127, 377)
        Me.SavageTxt3.Margin = New System.Windows.Forms.Padding(4)
        Me.SavageTxt3.Name = "SavageTxt3"
        Me.SavageTxt3.Size = New System.Drawing.Size(135, 22)
        Me.SavageTxt3.TabIndex = 50
        Me.SavageTxt3.Text = "10"
        '
        'GroupBox42
        '
        Me.GroupBox42.Controls.Add(Me.NCDescTxt3)
        Me.GroupBox42.Controls.Add(Me.NCDescLbl3)
        Me.GroupBox42.Controls.Add(Me.NCTrafficTxt3)
        Me.GroupBox42.Controls.Add(Me.NCTrafficLbl3)
        Me.GroupBox42.Controls.Add(Me.NCAdminTxt3)
        Me.GroupBox42.Controls.Add(Me.NCAdminLbl3)
        Me.GroupBox42.Controls.Add(Me.NCWorkDayTxt3)
        Me.GroupBox42.Controls.Add(Me.NCWorkDayLbl3)
        Me.GroupBox42.Controls.Add(Me.NCUnitCostTxt3)
        Me.GroupBox42.Controls.Add(Me.NCUnitCostLbl3)
        Me.GroupBox42.Controls.Add(Me.NoNCRadio3)
        Me.GroupBox42.Controls.Add(Me.YesNCRadio3)
        Me.GroupBox42.Controls.Add(Me.Label33)
        Me.GroupBox42.Location = New System.Drawing.Point(16, 21)
        Me.GroupBox42.Name = "GroupBox42"
        Me.GroupBox42.Size = New System.Drawing.Size(874, 138)
        Me.GroupBox42.TabIndex = 69
        Me.GroupBox42.TabStop = False
        Me.GroupBox42.Text = "Initial Construction"
        '
        'NCDescTxt3
        '
        Me.NCDescTxt3.Location = New System.Drawing.Point(99, 70)
        Me.NCDescTxt3.Name = "NCDescTxt3"
        Me.NCDescTxt3.Size = New System.Drawing.Size(385, 22)
        Me.NCDescTxt3.TabIndex = 67
        Me.NCDescTxt3.Text = "R1"
        '
        'NCDescLbl3
        '
        Me.NCDescLbl3.AutoSize = True
        Me.NCDescLbl3.Location = New System.Drawing.Point(13, 73)
        Me.NCDescLbl3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NCDescLbl3.Name = "NCDescLbl3"
        Me.NCDescLbl3.Size = New System.Drawing.Size(79, 17)
        Me.NCDescLbl3.TabIndex = 66
        Me.NCDescLbl3.Text = "Description"
        '
        'NCTrafficTxt3
        '
        Me.NCTrafficTxt3.Location = New System.Drawing.Point(502, 105)
        Me.NCTrafficTxt3.Margin = New System.Windows.Forms.Padding(4)
        Me.NCTrafficTxt3.Name = "NCTrafficTxt3"
        Me.NCTrafficTxt3.Size = New System.Drawing.Size(94, 22)
        Me.NCTrafficTxt3.TabIndex = 63
        Me.NCTrafficTxt3.Text = "10"
        '
        'NCTrafficLbl3
        '
        Me.NCTrafficLbl3.AutoSize = True
        Me.NCTrafficLbl3.Location = New System.Drawing.Point(375, 110)
        Me.NCTrafficLbl3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NCTrafficLbl3.Name = "NCTrafficLbl3"
        Me.NCTrafficLbl3.Size = New System.Drawing.Size(119, 17)
        Me.NCTrafficLbl3.TabIndex = 62
        Me.NCTrafficLbl3.Text = "Traffic Control ($)"
        '
        'NCAdminTxt3
        '
        Me.NCAdminTxt3.Location = New System.Drawing.Point(249, 105)
        Me.NCAdminTxt3.Margin = New System.Windows.Forms.Padding(4)
        Me.NCAdminTxt3.Name = "NCAdminTxt3"
        Me.NCAdminTxt3.Size = New System.Drawing.Size(105, 22)
        Me.NCAdminTxt3.TabIndex = 61
        Me.NCAdminTxt3.Text = "10"
        '
        'NCAdminLbl3
        '
        Me.NCAdminLbl3.AutoSize = True
        Me.NCAdminLbl3.Location = New System.Drawing.Point(7, 110)
        Me.NCAdminLbl3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NCAdminLbl3.Name = "NCAdminLbl3"
        Me.NCAdminLbl3.Size = New System.Drawing.Size(234, 17)
        Me.NCAdminLbl3.TabIndex = 60
        Me.NCAdminLbl3.Text = "Engineering and Contract Admin ($)"
        '
        'NCWorkDayTxt3
        '
        Me.NCWorkDayTxt3.Location = New System.Drawing.Point(784, 105)
        Me.NCWorkDayTxt3.Margin = New System.Windows.Forms.Padding(4)
        Me.NCWorkDayTxt3.Name = "NCWorkDayTxt3"
        Me.NCWorkDayTxt3.Size = New System.Drawing.Size(49, 22)
        Me.NCWorkDayTxt3.TabIndex = 59
        Me.NCWorkDayTxt3.Text = "10"
        '
        'NCWorkDayLbl3
        '
        Me.NCWorkDayLbl3.AutoSize = True
        Me.NCWorkDayLbl3.Location = New System.Drawing.Point(638, 110)
        Me.NCWorkDayLbl3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NCWorkDayLbl3.Name = "NCWorkDayLbl3"
        Me.NCWorkDayLbl3.Size = New System.Drawing.Size(141, 17)
        Me.NCWorkDayLbl3.TabIndex = 58
        Me.NCWorkDayLbl3.Text = "Number of work days"
        '
        'NCUnitCostTxt3
        '
        Me.NCUnitCostTxt3.Location = New System.Drawing.Point(748, 68)
        Me.NCUnitCostTxt3.Margin = New System.Windows.Forms.Padding(4)
        Me.NCUnitCostTxt3.Name = "NCUnitCostTxt3"
        Me.NCUnitCostTxt3.Size = New System.Drawing.Size(85, 22)
        Me.NCUnitCostTxt3.TabIndex = 37
        Me.NCUnitCostTxt3.Text = "10"
        Me.NCUnitCostTxt3.Visible = False
        '
        'NCUnitCostLbl3
        '
        Me.NCUnitCostLbl3.AutoSize = True
        Me.NCUnitCostLbl3.Location = New System.Drawing.Point(516, 73)
        Me.NCUnitCostLbl3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NCUnitCostLbl3.Name = "NCUnitCostLbl3"
        Me.NCUnitCostLbl3.Size = New System.Drawing.Size(228, 17)
        Me.NCUnitCostLbl3.TabIndex = 36
        Me.NCUnitCostLbl3.Text = "New Construction Unit Cost ($/yd2)"
        Me.NCUnitCostLbl3.Visible = False
        '
        'NoNCRadio3
        '
        Me.NoNCRadio3.AutoSize = True
        Me.NoNCRadio3.Location = New System.Drawing.Point(363, 29)
        Me.NoNCRadio3.Name = "NoNCRadio3"
        Me.NoNCRadio3.Size = New System.Drawing.Size(47, 21)
        Me.NoNCRadio3.TabIndex = 26
        Me.NoNCRadio3.Text = "No"
        Me.NoNCRadio3.UseVisualStyleBackColor = True
        '
        'YesNCRadio3
        '
        Me.YesNCRadio3.AutoSize = True
        Me.YesNCRadio3.Checked = True
        Me.YesNCRadio3.Location = New System.Drawing.Point(304, 29)
        Me.YesNCRadio3.Name = "YesNCRadio3"
        Me.YesNCRadio3.Size = New System.Drawing.Size(53, 21)
        Me.YesNCRadio3.TabIndex = 25
        Me.YesNCRadio3.TabStop = True
        Me.YesNCRadio3.Text = "Yes"
        Me.YesNCRadio3.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(9, 29)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(279, 17)
        Me.Label33.TabIndex = 22
        Me.Label33.Text = "New construction required in the first year?"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.GroupBoxA4)
        Me.TabPage9.Location = New System.Drawing.Point(4, 25)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(922, 423)
        Me.TabPage9.TabIndex = 3
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'GroupBoxA4
        '
        Me.GroupBoxA4.Controls.Add(Me.A4NumMaintMethodCombo)
        Me.GroupBoxA4.Controls.Add(Me.Label269)
        Me.GroupBoxA4.Controls.Add(Me.SavageTxt4)
        Me.GroupBoxA4.Controls.Add(Me.Label43)
        Me.GroupBoxA4.Controls.Add(Me.A4MaintTabControl)
        Me.GroupBoxA4.Controls.Add(Me.GroupBox43)
        Me.GroupBoxA4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBoxA4.Location = New System.Drawing.Point(12, 14)
        Me.GroupBoxA4.Name = "GroupBoxA4"
        Me.GroupBoxA4.Size = New System.Drawing.Size(901, 406)
        Me.GroupBoxA4.TabIndex = 63
        Me.GroupBoxA4.TabStop = False
        Me.GroupBoxA4.Text = "ALTERNATIVE INFORMATION"
        '
        'A4NumMaintMethodCombo
        '
        Me.A4NumMaintMethodCombo.FormattingEnabled = True
        Me.A4NumMaintMethodCombo.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.A4NumMaintMethodCombo.Location = New System.Drawing.Point(400, 160)
        Me.A4NumMaintMethodCombo.Name = "A4NumMaintMethodCombo"
        Me.A4NumMaintMethodCombo.Size = New System.Drawing.Size(39, 24)
        Me.A4NumMaintMethodCombo.TabIndex = 70
        Me.A4NumMaintMethodCombo.Text = "1"
        '
        'Label269
        '
        Me.Label269.AutoSize = True
        Me.Label269.Location = New System.Drawing.Point(16, 167)
        Me.Label269.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label269.Name = "Label269"
        Me.Label269.Size = New System.Drawing.Size(377, 17)
        Me.Label269.TabIndex = 69
        Me.Label269.Text = "Number of Rehabilitation/Reconstruction activities involved"
        '
        'SavageTxt4
        '
        Me.SavageTxt4.Location = New System.Drawing.Point(134, 374)
        Me.SavageTxt4.Margin = New System.Windows.Forms.Padding(4)
        Me.SavageTxt4.Name = "SavageTxt4"
        Me.SavageTxt4.Size = New System.Drawing.Size(135, 22)
        Me.SavageTxt4.TabIndex = 50
        Me.SavageTxt4.Text = "10"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(16, 377)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(113, 17)
        Me.Label43.TabIndex = 49
        Me.Label43.Text = "Salvage Cost ($)"
        '
        'A4MaintTabControl
        '
        Me.A4MaintTabControl.Controls.Add(Me.TabPageR41)
        Me.A4MaintTabControl.Controls.Add(Me.TabPageR42)
        Me.A4MaintTabControl.Controls.Add(Me.TabPageR43)
        Me.A4MaintTabControl.Controls.Add(Me.TabPageR44)
        Me.A4MaintTabControl.Controls.Add(Me.TabPageR45)
        Me.A4MaintTabControl.Location = New System.Drawing.Point(14, 198)
        Me.A4MaintTabControl.Name = "A4MaintTabControl"
        Me.A4MaintTabControl.SelectedIndex = 0
        Me.A4MaintTabControl.Size = New System.Drawing.Size(881, 169)
        Me.A4MaintTabControl.TabIndex = 66
        '
        'TabPageR41
        '
        Me.TabPageR41.Controls.Add(Me.GroupBox30)
        Me.TabPageR41.Location = New System.Drawing.Point(4, 25)
        Me.TabPageR41.Name = "TabPageR41"
        Me.TabPageR41.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageR41.Size = New System.Drawing.Size(873, 140)
        Me.TabPageR41.TabIndex = 0
        Me.TabPageR41.Text = "R1"
        Me.TabPageR41.UseVisualStyleBackColor = True
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.A4M1NumWorkDaysTxt)
        Me.GroupBox30.Controls.Add(Me.Label217)
        Me.GroupBox30.Controls.Add(Me.A4M1TrafficTxt)
        Me.GroupBox30.Controls.Add(Me.Label218)
        Me.GroupBox30.Controls.Add(Me.A4M1AdminTxt)
        Me.GroupBox30.Controls.Add(Me.Label219)
        Me.GroupBox30.Controls.Add(Me.A4M1Desc)
        Me.GroupBox30.Controls.Add(Me.A4M1UnitCostTxt)
        Me.GroupBox30.Controls.Add(Me.Label220)
        Me.GroupBox30.Controls.Add(Me.Label221)
        Me.GroupBox30.Location = New System.Drawing.Point(10, 19)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(847, 101)
        Me.GroupBox30.TabIndex = 0
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "Activity #1"
        '
        'A4M1NumWorkDaysTxt
        '
        Me.A4M1NumWorkDaysTxt.Location = New System.Drawing.Point(776, 67)
        Me.A4M1NumWorkDaysTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A4M1NumWorkDaysTxt.Name = "A4M1NumWorkDaysTxt"
        Me.A4M1NumWorkDaysTxt.Size = New System.Drawing.Size(49, 22)
        Me.A4M1NumWorkDaysTxt.TabIndex = 51
        Me.A4M1NumWorkDaysTxt.Text = "150"
        '
        'Label217
        '
        Me.Label217.AutoSize = True
        Me.Label217.Location = New System.Drawing.Point(627, 70)
        Me.Label217.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label217.Name = "Label217"
        Me.Label217.Size = New System.Drawing.Size(141, 17)
        Me.Label217.TabIndex = 50
        Me.Label217.Text = "Number of work days"
        '
        'A4M1TrafficTxt
        '
        Me.A4M1TrafficTxt.Location = New System.Drawing.Point(514, 67)
        Me.A4M1TrafficTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A4M1TrafficTxt.Name = "A4M1TrafficTxt"
        Me.A4M1TrafficTxt.Size = New System.Drawing.Size(94, 22)
        Me.A4M1TrafficTxt.TabIndex = 49
        Me.A4M1TrafficTxt.Text = "140000"
        '
        'Label218
        '
        Me.Label218.AutoSize = True
        Me.Label218.Location = New System.Drawing.Point(387, 70)
        Me.Label218.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(119, 17)
        Me.Label218.TabIndex = 48
        Me.Label218.Text = "Traffic Control ($)"
        '
        'A4M1AdminTxt
        '
        Me.A4M1AdminTxt.Location = New System.Drawing.Point(249, 65)
        Me.A4M1AdminTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A4M1AdminTxt.Name = "A4M1AdminTxt"
        Me.A4M1AdminTxt.Size = New System.Drawing.Size(105, 22)
        Me.A4M1AdminTxt.TabIndex = 47
        Me.A4M1AdminTxt.Text = "500000"
        '
        'Label219
        '
        Me.Label219.AutoSize = True
        Me.Label219.Location = New System.Drawing.Point(7, 65)
        Me.Label219.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label219.Name = "Label219"
        Me.Label219.Size = New System.Drawing.Size(234, 17)
        Me.Label219.TabIndex = 46
        Me.Label219.Text = "Engineering and Contract Admin ($)"
        '
        'A4M1Desc
        '
        Me.A4M1Desc.Location = New System.Drawing.Point(98, 21)
        Me.A4M1Desc.Name = "A4M1Desc"
        Me.A4M1Desc.Size = New System.Drawing.Size(320, 22)
        Me.A4M1Desc.TabIndex = 39
        Me.A4M1Desc.Text = "R1"
        '
        'A4M1UnitCostTxt
        '
        Me.A4M1UnitCostTxt.Location = New System.Drawing.Point(670, 18)
        Me.A4M1UnitCostTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A4M1UnitCostTxt.Name = "A4M1UnitCostTxt"
        Me.A4M1UnitCostTxt.Size = New System.Drawing.Size(140, 22)
        Me.A4M1UnitCostTxt.TabIndex = 36
        Me.A4M1UnitCostTxt.Text = "28"
        '
        'Label220
        '
        Me.Label220.AutoSize = True
        Me.Label220.Location = New System.Drawing.Point(457, 21)
        Me.Label220.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(205, 17)
        Me.Label220.TabIndex = 35
        Me.Label220.Text = "Rehab/Recon Unit Cost ($/yd2)"
        '
        'Label221
        '
        Me.Label221.AutoSize = True
        Me.Label221.Location = New System.Drawing.Point(7, 26)
        Me.Label221.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label221.Name = "Label221"
        Me.Label221.Size = New System.Drawing.Size(79, 17)
        Me.Label221.TabIndex = 34
        Me.Label221.Text = "Description"
        '
        'TabPageR42
        '
        Me.TabPageR42.Controls.Add(Me.GroupBox31)
        Me.TabPageR42.Location = New System.Drawing.Point(4, 25)
        Me.TabPageR42.Name = "TabPageR42"
        Me.TabPageR42.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageR42.Size = New System.Drawing.Size(873, 140)
        Me.TabPageR42.TabIndex = 1
        Me.TabPageR42.UseVisualStyleBackColor = True
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.A4M2NumWorkDaysTxt)
        Me.GroupBox31.Controls.Add(Me.Label222)
        Me.GroupBox31.Controls.Add(Me.A4M2TrafficTxt)
        Me.GroupBox31.Controls.Add(Me.Label223)
        Me.GroupBox31.Controls.Add(Me.A4M2AdminTxt)
        Me.GroupBox31.Controls.Add(Me.Label224)
        Me.GroupBox31.Controls.Add(Me.A4M2Desc)
        Me.GroupBox31.Controls.Add(Me.A4M2UnitCostTxt)
        Me.GroupBox31.Controls.Add(Me.Label225)
        Me.GroupBox31.Controls.Add(Me.Label226)
        Me.GroupBox31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox31.Location = New System.Drawing.Point(6, 22)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(861, 112)
        Me.GroupBox31.TabIndex = 48
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "Activity #2"
        '
        'A4M2NumWorkDaysTxt
        '
        Me.A4M2NumWorkDaysTxt.Location = New System.Drawing.Point(800, 74)
        Me.A4M2NumWorkDaysTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A4M2NumWorkDaysTxt.Name = "A4M2NumWorkDaysTxt"
        Me.A4M2NumWorkDaysTxt.Size = New System.Drawing.Size(49, 22)
        Me.A4M2NumWorkDaysTxt.TabIndex = 51
        Me.A4M2NumWorkDaysTxt.Text = "150"
        '
        'Label222
        '
        Me.Label222.AutoSize = True
        Me.Label222.Location = New System.Drawing.Point(651, 79)
        Me.Label222.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(141, 17)
        Me.Label222.TabIndex = 50
        Me.Label222.Text = "Number of work days"
        '
        'A4M2TrafficTxt
        '
        Me.A4M2TrafficTxt.Location = New System.Drawing.Point(525, 71)
        Me.A4M2TrafficTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A4M2TrafficTxt.Name = "A4M2TrafficTxt"
        Me.A4M2TrafficTxt.Size = New System.Drawing.Size(94, 22)
        Me.A4M2TrafficTxt.TabIndex = 49
        Me.A4M2TrafficTxt.Text = "80000"
        '
        'Label223
        '
        Me.Label223.AutoSize = True
        Me.Label223.Location = New System.Drawing.Point(398, 74)
        Me.Label223.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label223.Name = "Label223"
        Me.Label223.Size = New System.Drawing.Size(119, 17)
        Me.Label223.TabIndex = 48
        Me.Label223.Text = "Traffic Control ($)"
        '
        'A4M2AdminTxt
        '
        Me.A4M2AdminTxt.Location = New System.Drawing.Point(264, 69)
        Me.A4M2AdminTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A4M2AdminTxt.Name = "A4M2AdminTxt"
        Me.A4M2AdminTxt.Size = New System.Drawing.Size(105, 22)
        Me.A4M2AdminTxt.TabIndex = 47
        Me.A4M2AdminTxt.Text = "350000"
        '
        'Label224
        '
        Me.Label224.AutoSize = True
        Me.Label224.Location = New System.Drawing.Point(17, 72)
        Me.Label224.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label224.Name = "Label224"
        Me.Label224.Size = New System.Drawing.Size(234, 17)
        Me.Label224.TabIndex = 46
        Me.Label224.Text = "Engineering and Contract Admin ($)"
        '
        'A4M2Desc
        '
        Me.A4M2Desc.Location = New System.Drawing.Point(105, 26)
        Me.A4M2Desc.Name = "A4M2Desc"
        Me.A4M2Desc.Size = New System.Drawing.Size(320, 22)
        Me.A4M2Desc.TabIndex = 39
        Me.A4M2Desc.Text = "R2"
        '
        'A4M2UnitCostTxt
        '
        Me.A4M2UnitCostTxt.Location = New System.Drawing.Point(690, 26)
        Me.A4M2UnitCostTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A4M2UnitCostTxt.Name = "A4M2UnitCostTxt"
        Me.A4M2UnitCostTxt.Size = New System.Drawing.Size(140, 22)
        Me.A4M2UnitCostTxt.TabIndex = 36
        Me.A4M2UnitCostTxt.Text = "17"
        '
        'Label225
        '
        Me.Label225.AutoSize = True
        Me.Label225.Location = New System.Drawing.Point(477, 31)
        Me.Label225.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label225.Name = "Label225"
        Me.Label225.Size = New System.Drawing.Size(205, 17)
        Me.Label225.TabIndex = 35
        Me.Label225.Text = "Rehab/Recon Unit Cost ($/yd2)"
        '
        'Label226
        '
        Me.Label226.AutoSize = True
        Me.Label226.Location = New System.Drawing.Point(7, 26)
        Me.Label226.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label226.Name = "Label226"
        Me.Label226.Size = New System.Drawing.Size(79, 17)
        Me.Label226.TabIndex = 34
        Me.Label226.Text = "Description"
        '
        'TabPageR43
        '
        Me.TabPageR43.Controls.Add(Me.GroupBox32)
        Me.TabPageR43.Location = New System.Drawing.Point(4, 25)
        Me.TabPageR43.Name = "TabPageR43"
        Me.TabPageR43.Size = New System.Drawing.Size(873, 140)
        Me.TabPageR43.TabIndex = 2
        Me.TabPageR43.UseVisualStyleBackColor = True
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.A4M3NumWorkDaysTxt)
        Me.GroupBox32.Controls.Add(Me.Label227)
        Me.GroupBox32.Controls.Add(Me.A4M3TrafficTxt)
        Me.GroupBox32.Controls.Add(Me.Label228)
        Me.GroupBox32.Controls.Add(Me.A4M3AdminTxt)
        Me.GroupBox32.Controls.Add(Me.Label229)
        Me.GroupBox32.Controls.Add(Me.A4M3Desc)
        Me.GroupBox32.Controls.Add(Me.A4M3UnitCostTxt)
        Me.GroupBox32.Controls.Add(Me.Label230)
        Me.GroupBox32.Controls.Add(Me.Label231)
        Me.GroupBox32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox32.Location = New System.Drawing.Point(11, 14)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(847, 108)
        Me.GroupBox32.TabIndex = 49
        Me.GroupBox32.TabStop = False
        Me.GroupBox32.Text = "Activity #3"
        '
        'A4M3NumWorkDaysTxt
        '
        Me.A4M3NumWorkDaysTxt.Location = New System.Drawing.Point(790, 73)
        Me.A4M3NumWorkDaysTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A4M3NumWorkDaysTxt.Name = "A4M3NumWorkDaysTxt"
        Me.A4M3NumWorkDaysTxt.Size = New System.Drawing.Size(49, 22)
        Me.A4M3NumWorkDaysTxt.TabIndex = 45
        Me.A4M3NumWorkDaysTxt.Text = "150"
        '
        'Label227
        '
        Me.Label227.AutoSize = True
        Me.Label227.Location = New System.Drawing.Point(641, 78)
        Me.Label227.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label227.Name = "Label227"
        Me.Label227.Size = New System.Drawing.Size(141, 17)
        Me.Label227.TabIndex = 44
        Me.Label227.Text = "Number of work days"
        '
        'A4M3TrafficTxt
        '
        Me.A4M3TrafficTxt.Location = New System.Drawing.Point(514, 71)
        Me.A4M3TrafficTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A4M3TrafficTxt.Name = "A4M3TrafficTxt"
        Me.A4M3TrafficTxt.Size = New System.Drawing.Size(94, 22)
        Me.A4M3TrafficTxt.TabIndex = 43
        Me.A4M3TrafficTxt.Text = "200000"
        '
        'Label228
        '
        Me.Label228.AutoSize = True
        Me.Label228.Location = New System.Drawing.Point(388, 73)
        Me.Label228.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label228.Name = "Label228"
        Me.Label228.Size = New System.Drawing.Size(119, 17)
        Me.Label228.TabIndex = 42
        Me.Label228.Text = "Traffic Control ($)"
        '
        'A4M3AdminTxt
        '
        Me.A4M3AdminTxt.Location = New System.Drawing.Point(254, 68)
        Me.A4M3AdminTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A4M3AdminTxt.Name = "A4M3AdminTxt"
        Me.A4M3AdminTxt.Size = New System.Drawing.Size(105, 22)
        Me.A4M3AdminTxt.TabIndex = 41
        Me.A4M3AdminTxt.Text = "1500000"
        '
        'Label229
        '
        Me.Label229.AutoSize = True
        Me.Label229.Location = New System.Drawing.Point(7, 71)
        Me.Label229.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label229.Name = "Label229"
        Me.Label229.Size = New System.Drawing.Size(234, 17)
        Me.Label229.TabIndex = 40
        Me.Label229.Text = "Engineering and Contract Admin ($)"
        '
        'A4M3Desc
        '
        Me.A4M3Desc.Location = New System.Drawing.Point(98, 21)
        Me.A4M3Desc.Name = "A4M3Desc"
        Me.A4M3Desc.Size = New System.Drawing.Size(320, 22)
        Me.A4M3Desc.TabIndex = 39
        Me.A4M3Desc.Text = "R3"
        '
        'A4M3UnitCostTxt
        '
        Me.A4M3UnitCostTxt.Location = New System.Drawing.Point(693, 22)
        Me.A4M3UnitCostTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A4M3UnitCostTxt.Name = "A4M3UnitCostTxt"
        Me.A4M3UnitCostTxt.Size = New System.Drawing.Size(140, 22)
        Me.A4M3UnitCostTxt.TabIndex = 36
        Me.A4M3UnitCostTxt.Text = "82"
        '
        'Label230
        '
        Me.Label230.AutoSize = True
        Me.Label230.Location = New System.Drawing.Point(480, 24)
        Me.Label230.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label230.Name = "Label230"
        Me.Label230.Size = New System.Drawing.Size(205, 17)
        Me.Label230.TabIndex = 35
        Me.Label230.Text = "Rehab/Recon Unit Cost ($/yd2)"
        '
        'Label231
        '
        Me.Label231.AutoSize = True
        Me.Label231.Location = New System.Drawing.Point(7, 26)
        Me.Label231.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label231.Name = "Label231"
        Me.Label231.Size = New System.Drawing.Size(79, 17)
        Me.Label231.TabIndex = 34
        Me.Label231.Text = "Description"
        '
        'TabPageR44
        '
        Me.TabPageR44.Controls.Add(Me.GroupBox33)
        Me.TabPageR44.Location = New System.Drawing.Point(4, 25)
        Me.TabPageR44.Name = "TabPageR44"
        Me.TabPageR44.Size = New System.Drawing.Size(873, 140)
        Me.TabPageR44.TabIndex = 3
        Me.TabPageR44.UseVisualStyleBackColor = True
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.A4M4NumWorkDaysTxt)
        Me.GroupBox33.Controls.Add(Me.Label232)
        Me.GroupBox33.Controls.Add(Me.A4M4TrafficTxt)
        Me.GroupBox33.Controls.Add(Me.Label233)
        Me.GroupBox33.Controls.Add(Me.A4M4AdminTxt)
        Me.GroupBox33.Controls.Add(Me.Label234)
        Me.GroupBox33.Controls.Add(Me.A4M4Desc)
        Me.GroupBox33.Controls.Add(Me.A4M4UnitCostTxt)
        Me.GroupBox33.Controls.Add(Me.Label235)
        Me.GroupBox33.Controls.Add(Me.Label236)
        Me.GroupBox33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox33.Location = New System.Drawing.Point(11, 17)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(845, 101)
        Me.GroupBox33.TabIndex = 1
        Me.GroupBox33.TabStop = False
        Me.GroupBox33.Text = "Activity #4"
        '
        'A4M4NumWorkDaysTxt
        '
        Me.A4M4NumWorkDaysTxt.Location = New System.Drawing.Point(784, 67)
        Me.A4M4NumWorkDaysTxt.Margin = New System.Windows.Forms.Padding(4)
    End Sub

End Class
