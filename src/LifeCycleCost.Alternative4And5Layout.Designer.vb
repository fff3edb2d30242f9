Partial Class LifeCycleCost
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        '
        'A4M4NumWorkDaysTxt
        '
        Me.A4M4NumWorkDaysTxt.Name = "A4M4NumWorkDaysTxt"
        Me.A4M4NumWorkDaysTxt.Size = New System.Drawing.Size(49, 22)
        Me.A4M4NumWorkDaysTxt.TabIndex = 51
        Me.A4M4NumWorkDaysTxt.Text = "150"
        '
        'Label232
        '
        Me.Label232.AutoSize = True
        Me.Label232.Location = New System.Drawing.Point(635, 70)
        Me.Label232.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label232.Name = "Label232"
        Me.Label232.Size = New System.Drawing.Size(141, 17)
        Me.Label232.TabIndex = 50
        Me.Label232.Text = "Number of work days"
        '
        'A4M4TrafficTxt
        '
        Me.A4M4TrafficTxt.Location = New System.Drawing.Point(514, 65)
        Me.A4M4TrafficTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A4M4TrafficTxt.Name = "A4M4TrafficTxt"
        Me.A4M4TrafficTxt.Size = New System.Drawing.Size(94, 22)
        Me.A4M4TrafficTxt.TabIndex = 49
        Me.A4M4TrafficTxt.Text = "170000"
        '
        'Label233
        '
        Me.Label233.AutoSize = True
        Me.Label233.Location = New System.Drawing.Point(387, 68)
        Me.Label233.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label233.Name = "Label233"
        Me.Label233.Size = New System.Drawing.Size(119, 17)
        Me.Label233.TabIndex = 48
        Me.Label233.Text = "Traffic Control ($)"
        '
        'A4M4AdminTxt
        '
        Me.A4M4AdminTxt.Location = New System.Drawing.Point(249, 60)
        Me.A4M4AdminTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A4M4AdminTxt.Name = "A4M4AdminTxt"
        Me.A4M4AdminTxt.Size = New System.Drawing.Size(105, 22)
        Me.A4M4AdminTxt.TabIndex = 47
        Me.A4M4AdminTxt.Text = "1100000"
        '
        'Label234
        '
        Me.Label234.AutoSize = True
        Me.Label234.Location = New System.Drawing.Point(7, 65)
        Me.Label234.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label234.Name = "Label234"
        Me.Label234.Size = New System.Drawing.Size(234, 17)
        Me.Label234.TabIndex = 46
        Me.Label234.Text = "Engineering and Contract Admin ($)"
        '
        'A4M4Desc
        '
        Me.A4M4Desc.Location = New System.Drawing.Point(98, 21)
        Me.A4M4Desc.Name = "A4M4Desc"
        Me.A4M4Desc.Size = New System.Drawing.Size(320, 22)
        Me.A4M4Desc.TabIndex = 39
        Me.A4M4Desc.Text = "R4"
        '
        'A4M4UnitCostTxt
        '
        Me.A4M4UnitCostTxt.Location = New System.Drawing.Point(693, 16)
        Me.A4M4UnitCostTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A4M4UnitCostTxt.Name = "A4M4UnitCostTxt"
        Me.A4M4UnitCostTxt.Size = New System.Drawing.Size(140, 22)
        Me.A4M4UnitCostTxt.TabIndex = 36
        Me.A4M4UnitCostTxt.Text = "57"
        '
        'Label235
        '
        Me.Label235.AutoSize = True
        Me.Label235.Location = New System.Drawing.Point(480, 18)
        Me.Label235.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label235.Name = "Label235"
        Me.Label235.Size = New System.Drawing.Size(205, 17)
        Me.Label235.TabIndex = 35
        Me.Label235.Text = "Rehab/Recon Unit Cost ($/yd2)"
        '
        'Label236
        '
        Me.Label236.AutoSize = True
        Me.Label236.Location = New System.Drawing.Point(7, 26)
        Me.Label236.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label236.Name = "Label236"
        Me.Label236.Size = New System.Drawing.Size(79, 17)
        Me.Label236.TabIndex = 34
        Me.Label236.Text = "Description"
        '
        'TabPageR45
        '
        Me.TabPageR45.Controls.Add(Me.GroupBox34)
        Me.TabPageR45.Location = New System.Drawing.Point(4, 25)
        Me.TabPageR45.Name = "TabPageR45"
        Me.TabPageR45.Size = New System.Drawing.Size(873, 140)
        Me.TabPageR45.TabIndex = 4
        Me.TabPageR45.UseVisualStyleBackColor = True
        '
        'GroupBox34
        '
        Me.GroupBox34.Controls.Add(Me.A4M5NumWorkDaysTxt)
        Me.GroupBox34.Controls.Add(Me.Label237)
        Me.GroupBox34.Controls.Add(Me.A4M5TrafficTxt)
        Me.GroupBox34.Controls.Add(Me.Label238)
        Me.GroupBox34.Controls.Add(Me.A4M5AdminTxt)
        Me.GroupBox34.Controls.Add(Me.Label239)
        Me.GroupBox34.Controls.Add(Me.A4M5Desc)
        Me.GroupBox34.Controls.Add(Me.A4M5UnitCostTxt)
        Me.GroupBox34.Controls.Add(Me.Label240)
        Me.GroupBox34.Controls.Add(Me.Label241)
        Me.GroupBox34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox34.Location = New System.Drawing.Point(11, 19)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Size = New System.Drawing.Size(844, 101)
        Me.GroupBox34.TabIndex = 1
        Me.GroupBox34.TabStop = False
        Me.GroupBox34.Text = "Activity #5"
        '
        'A4M5NumWorkDaysTxt
        '
        Me.A4M5NumWorkDaysTxt.Location = New System.Drawing.Point(784, 67)
        Me.A4M5NumWorkDaysTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A4M5NumWorkDaysTxt.Name = "A4M5NumWorkDaysTxt"
        Me.A4M5NumWorkDaysTxt.Size = New System.Drawing.Size(49, 22)
        Me.A4M5NumWorkDaysTxt.TabIndex = 51
        Me.A4M5NumWorkDaysTxt.Text = "10"
        '
        'Label237
        '
        Me.Label237.AutoSize = True
        Me.Label237.Location = New System.Drawing.Point(635, 70)
        Me.Label237.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label237.Name = "Label237"
        Me.Label237.Size = New System.Drawing.Size(141, 17)
        Me.Label237.TabIndex = 50
        Me.Label237.Text = "Number of work days"
        '
        'A4M5TrafficTxt
        '
        Me.A4M5TrafficTxt.Location = New System.Drawing.Point(514, 65)
        Me.A4M5TrafficTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A4M5TrafficTxt.Name = "A4M5TrafficTxt"
        Me.A4M5TrafficTxt.Size = New System.Drawing.Size(94, 22)
        Me.A4M5TrafficTxt.TabIndex = 49
        Me.A4M5TrafficTxt.Text = "500"
        '
        'Label238
        '
        Me.Label238.AutoSize = True
        Me.Label238.Location = New System.Drawing.Point(387, 68)
        Me.Label238.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label238.Name = "Label238"
        Me.Label238.Size = New System.Drawing.Size(119, 17)
        Me.Label238.TabIndex = 48
        Me.Label238.Text = "Traffic Control ($)"
        '
        'A4M5AdminTxt
        '
        Me.A4M5AdminTxt.Location = New System.Drawing.Point(260, 65)
        Me.A4M5AdminTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A4M5AdminTxt.Name = "A4M5AdminTxt"
        Me.A4M5AdminTxt.Size = New System.Drawing.Size(105, 22)
        Me.A4M5AdminTxt.TabIndex = 47
        Me.A4M5AdminTxt.Text = "10000"
        '
        'Label239
        '
        Me.Label239.AutoSize = True
        Me.Label239.Location = New System.Drawing.Point(7, 65)
        Me.Label239.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label239.Name = "Label239"
        Me.Label239.Size = New System.Drawing.Size(234, 17)
        Me.Label239.TabIndex = 46
        Me.Label239.Text = "Engineering and Contract Admin ($)"
        '
        'A4M5Desc
        '
        Me.A4M5Desc.Location = New System.Drawing.Point(98, 21)
        Me.A4M5Desc.Name = "A4M5Desc"
        Me.A4M5Desc.Size = New System.Drawing.Size(320, 22)
        Me.A4M5Desc.TabIndex = 39
        Me.A4M5Desc.Text = "R5"
        '
        'A4M5UnitCostTxt
        '
        Me.A4M5UnitCostTxt.Location = New System.Drawing.Point(693, 16)
        Me.A4M5UnitCostTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A4M5UnitCostTxt.Name = "A4M5UnitCostTxt"
        Me.A4M5UnitCostTxt.Size = New System.Drawing.Size(140, 22)
        Me.A4M5UnitCostTxt.TabIndex = 36
        Me.A4M5UnitCostTxt.Text = "50"
        '
        'Label240
        '
        Me.Label240.AutoSize = True
        Me.Label240.Location = New System.Drawing.Point(480, 18)
        Me.Label240.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label240.Name = "Label240"
        Me.Label240.Size = New System.Drawing.Size(205, 17)
        Me.Label240.TabIndex = 35
        Me.Label240.Text = "Rehab/Recon Unit Cost ($/yd2)"
        '
        'Label241
        '
        Me.Label241.AutoSize = True
        Me.Label241.Location = New System.Drawing.Point(7, 26)
        Me.Label241.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label241.Name = "Label241"
        Me.Label241.Size = New System.Drawing.Size(79, 17)
        Me.Label241.TabIndex = 34
        Me.Label241.Text = "Description"
        '
        'GroupBox43
        '
        Me.GroupBox43.Controls.Add(Me.NCDescTxt4)
        Me.GroupBox43.Controls.Add(Me.NCDescLbl4)
        Me.GroupBox43.Controls.Add(Me.NCTrafficTxt4)
        Me.GroupBox43.Controls.Add(Me.NCTrafficLbl4)
        Me.GroupBox43.Controls.Add(Me.NCAdminTxt4)
        Me.GroupBox43.Controls.Add(Me.NCAdminLbl4)
        Me.GroupBox43.Controls.Add(Me.NCWorkDayTxt4)
        Me.GroupBox43.Controls.Add(Me.Label41)
        Me.GroupBox43.Controls.Add(Me.NCWorkDayLbl4)
        Me.GroupBox43.Controls.Add(Me.NCUnitCostTxt4)
        Me.GroupBox43.Controls.Add(Me.NCUnitCostLbl4)
        Me.GroupBox43.Controls.Add(Me.NoNCRadio4)
        Me.GroupBox43.Controls.Add(Me.YesNCRadio4)
        Me.GroupBox43.Location = New System.Drawing.Point(13, 21)
        Me.GroupBox43.Name = "GroupBox43"
        Me.GroupBox43.Size = New System.Drawing.Size(878, 133)
        Me.GroupBox43.TabIndex = 71
        Me.GroupBox43.TabStop = False
        Me.GroupBox43.Text = "Initial Construction"
        '
        'NCDescTxt4
        '
        Me.NCDescTxt4.Location = New System.Drawing.Point(102, 62)
        Me.NCDescTxt4.Name = "NCDescTxt4"
        Me.NCDescTxt4.Size = New System.Drawing.Size(385, 22)
        Me.NCDescTxt4.TabIndex = 69
        Me.NCDescTxt4.Text = "R1"
        '
        'NCDescLbl4
        '
        Me.NCDescLbl4.AutoSize = True
        Me.NCDescLbl4.Location = New System.Drawing.Point(16, 65)
        Me.NCDescLbl4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NCDescLbl4.Name = "NCDescLbl4"
        Me.NCDescLbl4.Size = New System.Drawing.Size(79, 17)
        Me.NCDescLbl4.TabIndex = 68
        Me.NCDescLbl4.Text = "Description"
        '
        'NCTrafficTxt4
        '
        Me.NCTrafficTxt4.Location = New System.Drawing.Point(502, 99)
        Me.NCTrafficTxt4.Margin = New System.Windows.Forms.Padding(4)
        Me.NCTrafficTxt4.Name = "NCTrafficTxt4"
        Me.NCTrafficTxt4.Size = New System.Drawing.Size(94, 22)
        Me.NCTrafficTxt4.TabIndex = 63
        Me.NCTrafficTxt4.Text = "10"
        '
        'NCTrafficLbl4
        '
        Me.NCTrafficLbl4.AutoSize = True
        Me.NCTrafficLbl4.Location = New System.Drawing.Point(378, 104)
        Me.NCTrafficLbl4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NCTrafficLbl4.Name = "NCTrafficLbl4"
        Me.NCTrafficLbl4.Size = New System.Drawing.Size(119, 17)
        Me.NCTrafficLbl4.TabIndex = 62
        Me.NCTrafficLbl4.Text = "Traffic Control ($)"
        '
        'NCAdminTxt4
        '
        Me.NCAdminTxt4.Location = New System.Drawing.Point(254, 104)
        Me.NCAdminTxt4.Margin = New System.Windows.Forms.Padding(4)
        Me.NCAdminTxt4.Name = "NCAdminTxt4"
        Me.NCAdminTxt4.Size = New System.Drawing.Size(105, 22)
        Me.NCAdminTxt4.TabIndex = 61
        Me.NCAdminTxt4.Text = "10"
        '
        'NCAdminLbl4
        '
        Me.NCAdminLbl4.AutoSize = True
        Me.NCAdminLbl4.Location = New System.Drawing.Point(13, 104)
        Me.NCAdminLbl4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NCAdminLbl4.Name = "NCAdminLbl4"
        Me.NCAdminLbl4.Size = New System.Drawing.Size(234, 17)
        Me.NCAdminLbl4.TabIndex = 60
        Me.NCAdminLbl4.Text = "Engineering and Contract Admin ($)"
        '
        'NCWorkDayTxt4
        '
        Me.NCWorkDayTxt4.Location = New System.Drawing.Point(778, 96)
        Me.NCWorkDayTxt4.Margin = New System.Windows.Forms.Padding(4)
        Me.NCWorkDayTxt4.Name = "NCWorkDayTxt4"
        Me.NCWorkDayTxt4.Size = New System.Drawing.Size(49, 22)
        Me.NCWorkDayTxt4.TabIndex = 59
        Me.NCWorkDayTxt4.Text = "10"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(13, 29)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(279, 17)
        Me.Label41.TabIndex = 22
        Me.Label41.Text = "New construction required in the first year?"
        '
        'NCWorkDayLbl4
        '
        Me.NCWorkDayLbl4.AutoSize = True
        Me.NCWorkDayLbl4.Location = New System.Drawing.Point(629, 99)
        Me.NCWorkDayLbl4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NCWorkDayLbl4.Name = "NCWorkDayLbl4"
        Me.NCWorkDayLbl4.Size = New System.Drawing.Size(141, 17)
        Me.NCWorkDayLbl4.TabIndex = 58
        Me.NCWorkDayLbl4.Text = "Number of work days"
        '
        'NCUnitCostTxt4
        '
        Me.NCUnitCostTxt4.Location = New System.Drawing.Point(742, 60)
        Me.NCUnitCostTxt4.Margin = New System.Windows.Forms.Padding(4)
        Me.NCUnitCostTxt4.Name = "NCUnitCostTxt4"
        Me.NCUnitCostTxt4.Size = New System.Drawing.Size(85, 22)
        Me.NCUnitCostTxt4.TabIndex = 37
        Me.NCUnitCostTxt4.Text = "10"
        Me.NCUnitCostTxt4.Visible = False
        '
        'NCUnitCostLbl4
        '
        Me.NCUnitCostLbl4.AutoSize = True
        Me.NCUnitCostLbl4.Location = New System.Drawing.Point(499, 65)
        Me.NCUnitCostLbl4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NCUnitCostLbl4.Name = "NCUnitCostLbl4"
        Me.NCUnitCostLbl4.Size = New System.Drawing.Size(228, 17)
        Me.NCUnitCostLbl4.TabIndex = 36
        Me.NCUnitCostLbl4.Text = "New Construction Unit Cost ($/yd2)"
        Me.NCUnitCostLbl4.Visible = False
        '
        'NoNCRadio4
        '
        Me.NoNCRadio4.AutoSize = True
        Me.NoNCRadio4.Location = New System.Drawing.Point(358, 29)
        Me.NoNCRadio4.Name = "NoNCRadio4"
        Me.NoNCRadio4.Size = New System.Drawing.Size(47, 21)
        Me.NoNCRadio4.TabIndex = 26
        Me.NoNCRadio4.Text = "No"
        Me.NoNCRadio4.UseVisualStyleBackColor = True
        '
        'YesNCRadio4
        '
        Me.YesNCRadio4.AutoSize = True
        Me.YesNCRadio4.Checked = True
        Me.YesNCRadio4.Location = New System.Drawing.Point(299, 29)
        Me.YesNCRadio4.Name = "YesNCRadio4"
        Me.YesNCRadio4.Size = New System.Drawing.Size(53, 21)
        Me.YesNCRadio4.TabIndex = 25
        Me.YesNCRadio4.TabStop = True
        Me.YesNCRadio4.Text = "Yes"
        Me.YesNCRadio4.UseVisualStyleBackColor = True
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.GroupBoxA5)
        Me.TabPage10.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage10.Location = New System.Drawing.Point(4, 25)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(922, 423)
        Me.TabPage10.TabIndex = 4
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'GroupBoxA5
        '
        Me.GroupBoxA5.Controls.Add(Me.A5NumMaintMethodCombo)
        Me.GroupBoxA5.Controls.Add(Me.Label270)
        Me.GroupBoxA5.Controls.Add(Me.A5MaintTabControl)
        Me.GroupBoxA5.Controls.Add(Me.Label51)
        Me.GroupBoxA5.Controls.Add(Me.SavageTxt5)
        Me.GroupBoxA5.Controls.Add(Me.GroupBox44)
        Me.GroupBoxA5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBoxA5.Location = New System.Drawing.Point(3, 14)
        Me.GroupBoxA5.Name = "GroupBoxA5"
        Me.GroupBoxA5.Size = New System.Drawing.Size(910, 406)
        Me.GroupBoxA5.TabIndex = 63
        Me.GroupBoxA5.TabStop = False
        Me.GroupBoxA5.Text = "ALTERNATIVE INFORMATION"
        '
        'A5NumMaintMethodCombo
        '
        Me.A5NumMaintMethodCombo.FormattingEnabled = True
        Me.A5NumMaintMethodCombo.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.A5NumMaintMethodCombo.Location = New System.Drawing.Point(399, 163)
        Me.A5NumMaintMethodCombo.Name = "A5NumMaintMethodCombo"
        Me.A5NumMaintMethodCombo.Size = New System.Drawing.Size(39, 24)
        Me.A5NumMaintMethodCombo.TabIndex = 72
        Me.A5NumMaintMethodCombo.Text = "1"
        '
        'Label270
        '
        Me.Label270.AutoSize = True
        Me.Label270.Location = New System.Drawing.Point(15, 166)
        Me.Label270.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label270.Name = "Label270"
        Me.Label270.Size = New System.Drawing.Size(377, 17)
        Me.Label270.TabIndex = 71
        Me.Label270.Text = "Number of Rehabilitation/Reconstruction activities involved"
        '
        'A5MaintTabControl
        '
        Me.A5MaintTabControl.Controls.Add(Me.TabPageR51)
        Me.A5MaintTabControl.Controls.Add(Me.TabPageR52)
        Me.A5MaintTabControl.Controls.Add(Me.TabPageR53)
        Me.A5MaintTabControl.Controls.Add(Me.TabPageR54)
        Me.A5MaintTabControl.Controls.Add(Me.TabPageR55)
        Me.A5MaintTabControl.Location = New System.Drawing.Point(14, 196)
        Me.A5MaintTabControl.Name = "A5MaintTabControl"
        Me.A5MaintTabControl.SelectedIndex = 0
        Me.A5MaintTabControl.Size = New System.Drawing.Size(886, 169)
        Me.A5MaintTabControl.TabIndex = 66
        '
        'TabPageR51
        '
        Me.TabPageR51.Controls.Add(Me.GroupBox35)
        Me.TabPageR51.Location = New System.Drawing.Point(4, 25)
        Me.TabPageR51.Name = "TabPageR51"
        Me.TabPageR51.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageR51.Size = New System.Drawing.Size(878, 140)
        Me.TabPageR51.TabIndex = 0
        Me.TabPageR51.Text = "R1"
        Me.TabPageR51.UseVisualStyleBackColor = True
        '
        'GroupBox35
        '
        Me.GroupBox35.Controls.Add(Me.A5M1NumWorkDaysTxt)
        Me.GroupBox35.Controls.Add(Me.Label242)
        Me.GroupBox35.Controls.Add(Me.A5M1TrafficTxt)
        Me.GroupBox35.Controls.Add(Me.Label243)
        Me.GroupBox35.Controls.Add(Me.A5M1AdminTxt)
        Me.GroupBox35.Controls.Add(Me.Label244)
        Me.GroupBox35.Controls.Add(Me.A5M1Desc)
        Me.GroupBox35.Controls.Add(Me.A5M1UnitCostTxt)
        Me.GroupBox35.Controls.Add(Me.Label245)
        Me.GroupBox35.Controls.Add(Me.Label246)
        Me.GroupBox35.Location = New System.Drawing.Point(10, 19)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(847, 101)
        Me.GroupBox35.TabIndex = 0
        Me.GroupBox35.TabStop = False
        Me.GroupBox35.Text = "Activity #1"
        '
        'A5M1NumWorkDaysTxt
        '
        Me.A5M1NumWorkDaysTxt.Location = New System.Drawing.Point(776, 67)
        Me.A5M1NumWorkDaysTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A5M1NumWorkDaysTxt.Name = "A5M1NumWorkDaysTxt"
        Me.A5M1NumWorkDaysTxt.Size = New System.Drawing.Size(49, 22)
        Me.A5M1NumWorkDaysTxt.TabIndex = 51
        Me.A5M1NumWorkDaysTxt.Text = "150"
        '
        'Label242
        '
        Me.Label242.AutoSize = True
        Me.Label242.Location = New System.Drawing.Point(627, 70)
        Me.Label242.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label242.Name = "Label242"
        Me.Label242.Size = New System.Drawing.Size(141, 17)
        Me.Label242.TabIndex = 50
        Me.Label242.Text = "Number of work days"
        '
        'A5M1TrafficTxt
        '
        Me.A5M1TrafficTxt.Location = New System.Drawing.Point(514, 67)
        Me.A5M1TrafficTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A5M1TrafficTxt.Name = "A5M1TrafficTxt"
        Me.A5M1TrafficTxt.Size = New System.Drawing.Size(94, 22)
        Me.A5M1TrafficTxt.TabIndex = 49
        Me.A5M1TrafficTxt.Text = "140000"
        '
        'Label243
        '
        Me.Label243.AutoSize = True
        Me.Label243.Location = New System.Drawing.Point(387, 70)
        Me.Label243.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label243.Name = "Label243"
        Me.Label243.Size = New System.Drawing.Size(119, 17)
        Me.Label243.TabIndex = 48
        Me.Label243.Text = "Traffic Control ($)"
        '
        'A5M1AdminTxt
        '
        Me.A5M1AdminTxt.Location = New System.Drawing.Point(249, 65)
        Me.A5M1AdminTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A5M1AdminTxt.Name = "A5M1AdminTxt"
        Me.A5M1AdminTxt.Size = New System.Drawing.Size(105, 22)
        Me.A5M1AdminTxt.TabIndex = 47
        Me.A5M1AdminTxt.Text = "500000"
        '
        'Label244
        '
        Me.Label244.AutoSize = True
        Me.Label244.Location = New System.Drawing.Point(7, 65)
        Me.Label244.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label244.Name = "Label244"
        Me.Label244.Size = New System.Drawing.Size(234, 17)
        Me.Label244.TabIndex = 46
        Me.Label244.Text = "Engineering and Contract Admin ($)"
        '
        'A5M1Desc
        '
        Me.A5M1Desc.Location = New System.Drawing.Point(98, 21)
        Me.A5M1Desc.Name = "A5M1Desc"
        Me.A5M1Desc.Size = New System.Drawing.Size(320, 22)
        Me.A5M1Desc.TabIndex = 39
        Me.A5M1Desc.Text = "R1"
        '
        'A5M1UnitCostTxt
        '
        Me.A5M1UnitCostTxt.Location = New System.Drawing.Point(670, 18)
        Me.A5M1UnitCostTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A5M1UnitCostTxt.Name = "A5M1UnitCostTxt"
        Me.A5M1UnitCostTxt.Size = New System.Drawing.Size(140, 22)
        Me.A5M1UnitCostTxt.TabIndex = 36
        Me.A5M1UnitCostTxt.Text = "28"
        '
        'Label245
        '
        Me.Label245.AutoSize = True
        Me.Label245.Location = New System.Drawing.Point(457, 21)
        Me.Label245.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label245.Name = "Label245"
        Me.Label245.Size = New System.Drawing.Size(205, 17)
        Me.Label245.TabIndex = 35
        Me.Label245.Text = "Rehab/Recon Unit Cost ($/yd2)"
        '
        'Label246
        '
        Me.Label246.AutoSize = True
        Me.Label246.Location = New System.Drawing.Point(7, 26)
        Me.Label246.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label246.Name = "Label246"
        Me.Label246.Size = New System.Drawing.Size(79, 17)
        Me.Label246.TabIndex = 34
        Me.Label246.Text = "Description"
        '
        'TabPageR52
        '
        Me.TabPageR52.Controls.Add(Me.GroupBox36)
        Me.TabPageR52.Location = New System.Drawing.Point(4, 25)
        Me.TabPageR52.Name = "TabPageR52"
        Me.TabPageR52.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageR52.Size = New System.Drawing.Size(878, 140)
        Me.TabPageR52.TabIndex = 1
        Me.TabPageR52.UseVisualStyleBackColor = True
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.A5M2NumWorkDaysTxt)
        Me.GroupBox36.Controls.Add(Me.Label247)
        Me.GroupBox36.Controls.Add(Me.A5M2TrafficTxt)
        Me.GroupBox36.Controls.Add(Me.Label248)
        Me.GroupBox36.Controls.Add(Me.A5M2AdminTxt)
        Me.GroupBox36.Controls.Add(Me.Label249)
        Me.GroupBox36.Controls.Add(Me.A5M2Desc)
        Me.GroupBox36.Controls.Add(Me.A5M2UnitCostTxt)
        Me.GroupBox36.Controls.Add(Me.Label250)
        Me.GroupBox36.Controls.Add(Me.Label251)
        Me.GroupBox36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox36.Location = New System.Drawing.Point(7, 22)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Size = New System.Drawing.Size(865, 112)
        Me.GroupBox36.TabIndex = 48
        Me.GroupBox36.TabStop = False
        Me.GroupBox36.Text = "Activity #2"
        '
        'A5M2NumWorkDaysTxt
        '
        Me.A5M2NumWorkDaysTxt.Location = New System.Drawing.Point(800, 74)
        Me.A5M2NumWorkDaysTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A5M2NumWorkDaysTxt.Name = "A5M2NumWorkDaysTxt"
        Me.A5M2NumWorkDaysTxt.Size = New System.Drawing.Size(49, 22)
        Me.A5M2NumWorkDaysTxt.TabIndex = 51
        Me.A5M2NumWorkDaysTxt.Text = "150"
        '
        'Label247
        '
        Me.Label247.AutoSize = True
        Me.Label247.Location = New System.Drawing.Point(651, 79)
        Me.Label247.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label247.Name = "Label247"
        Me.Label247.Size = New System.Drawing.Size(141, 17)
        Me.Label247.TabIndex = 50
        Me.Label247.Text = "Number of work days"
        '
        'A5M2TrafficTxt
        '
        Me.A5M2TrafficTxt.Location = New System.Drawing.Point(524, 72)
        Me.A5M2TrafficTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A5M2TrafficTxt.Name = "A5M2TrafficTxt"
        Me.A5M2TrafficTxt.Size = New System.Drawing.Size(94, 22)
        Me.A5M2TrafficTxt.TabIndex = 49
        Me.A5M2TrafficTxt.Text = "80000"
        '
        'Label248
        '
        Me.Label248.AutoSize = True
        Me.Label248.Location = New System.Drawing.Point(398, 74)
        Me.Label248.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label248.Name = "Label248"
        Me.Label248.Size = New System.Drawing.Size(119, 17)
        Me.Label248.TabIndex = 48
        Me.Label248.Text = "Traffic Control ($)"
        '
        'A5M2AdminTxt
        '
        Me.A5M2AdminTxt.Location = New System.Drawing.Point(264, 69)
        Me.A5M2AdminTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A5M2AdminTxt.Name = "A5M2AdminTxt"
        Me.A5M2AdminTxt.Size = New System.Drawing.Size(105, 22)
        Me.A5M2AdminTxt.TabIndex = 47
        Me.A5M2AdminTxt.Text = "350000"
        '
        'Label249
        '
        Me.Label249.AutoSize = True
        Me.Label249.Location = New System.Drawing.Point(17, 72)
        Me.Label249.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label249.Name = "Label249"
        Me.Label249.Size = New System.Drawing.Size(234, 17)
        Me.Label249.TabIndex = 46
        Me.Label249.Text = "Engineering and Contract Admin ($)"
        '
        'A5M2Desc
        '
        Me.A5M2Desc.Location = New System.Drawing.Point(105, 26)
        Me.A5M2Desc.Name = "A5M2Desc"
        Me.A5M2Desc.Size = New System.Drawing.Size(320, 22)
        Me.A5M2Desc.TabIndex = 39
        Me.A5M2Desc.Text = "R2"
        '
        'A5M2UnitCostTxt
        '
        Me.A5M2UnitCostTxt.Location = New System.Drawing.Point(693, 16)
        Me.A5M2UnitCostTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A5M2UnitCostTxt.Name = "A5M2UnitCostTxt"
        Me.A5M2UnitCostTxt.Size = New System.Drawing.Size(140, 22)
        Me.A5M2UnitCostTxt.TabIndex = 36
        Me.A5M2UnitCostTxt.Text = "17"
        '
        'Label250
        '
        Me.Label250.AutoSize = True
        Me.Label250.Location = New System.Drawing.Point(480, 19)
        Me.Label250.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label250.Name = "Label250"
        Me.Label250.Size = New System.Drawing.Size(205, 17)
        Me.Label250.TabIndex = 35
        Me.Label250.Text = "Rehab/Recon Unit Cost ($/yd2)"
        '
        'Label251
        '
        Me.Label251.AutoSize = True
        Me.Label251.Location = New System.Drawing.Point(7, 26)
        Me.Label251.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label251.Name = "Label251"
        Me.Label251.Size = New System.Drawing.Size(79, 17)
        Me.Label251.TabIndex = 34
        Me.Label251.Text = "Description"
        '
        'TabPageR53
        '
        Me.TabPageR53.Controls.Add(Me.GroupBox37)
        Me.TabPageR53.Location = New System.Drawing.Point(4, 25)
        Me.TabPageR53.Name = "TabPageR53"
        Me.TabPageR53.Size = New System.Drawing.Size(878, 140)
        Me.TabPageR53.TabIndex = 2
        Me.TabPageR53.UseVisualStyleBackColor = True
        '
        'GroupBox37
        '
        Me.GroupBox37.Controls.Add(Me.A5M3NumWorkDaysTxt)
        Me.GroupBox37.Controls.Add(Me.Label252)
        Me.GroupBox37.Controls.Add(Me.A5M3TrafficTxt)
        Me.GroupBox37.Controls.Add(Me.Label253)
        Me.GroupBox37.Controls.Add(Me.A5M3AdminTxt)
        Me.GroupBox37.Controls.Add(Me.Label254)
        Me.GroupBox37.Controls.Add(Me.A5M3Desc)
        Me.GroupBox37.Controls.Add(Me.A5M3UnitCostTxt)
        Me.GroupBox37.Controls.Add(Me.Label255)
        Me.GroupBox37.Controls.Add(Me.Label256)
        Me.GroupBox37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox37.Location = New System.Drawing.Point(10, 14)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Size = New System.Drawing.Size(847, 108)
        Me.GroupBox37.TabIndex = 49
        Me.GroupBox37.TabStop = False
        Me.GroupBox37.Text = "Activity #3"
        '
        'A5M3NumWorkDaysTxt
        '
        Me.A5M3NumWorkDaysTxt.Location = New System.Drawing.Point(790, 73)
        Me.A5M3NumWorkDaysTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A5M3NumWorkDaysTxt.Name = "A5M3NumWorkDaysTxt"
        Me.A5M3NumWorkDaysTxt.Size = New System.Drawing.Size(49, 22)
        Me.A5M3NumWorkDaysTxt.TabIndex = 45
        Me.A5M3NumWorkDaysTxt.Text = "150"
        '
        'Label252
        '
        Me.Label252.AutoSize = True
        Me.Label252.Location = New System.Drawing.Point(641, 78)
        Me.Label252.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label252.Name = "Label252"
        Me.Label252.Size = New System.Drawing.Size(141, 17)
        Me.Label252.TabIndex = 44
        Me.Label252.Text = "Number of work days"
        '
        'A5M3TrafficTxt
        '
        Me.A5M3TrafficTxt.Location = New System.Drawing.Point(514, 71)
        Me.A5M3TrafficTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A5M3TrafficTxt.Name = "A5M3TrafficTxt"
        Me.A5M3TrafficTxt.Size = New System.Drawing.Size(94, 22)
        Me.A5M3TrafficTxt.TabIndex = 43
        Me.A5M3TrafficTxt.Text = "200000"
        '
        'Label253
        '
        Me.Label253.AutoSize = True
        Me.Label253.Location = New System.Drawing.Point(388, 73)
        Me.Label253.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label253.Name = "Label253"
        Me.Label253.Size = New System.Drawing.Size(119, 17)
        Me.Label253.TabIndex = 42
        Me.Label253.Text = "Traffic Control ($)"
        '
        'A5M3AdminTxt
        '
        Me.A5M3AdminTxt.Location = New System.Drawing.Point(254, 68)
        Me.A5M3AdminTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A5M3AdminTxt.Name = "A5M3AdminTxt"
        Me.A5M3AdminTxt.Size = New System.Drawing.Size(105, 22)
        Me.A5M3AdminTxt.TabIndex = 41
        Me.A5M3AdminTxt.Text = "1500000"
        '
        'Label254
        '
        Me.Label254.AutoSize = True
        Me.Label254.Location = New System.Drawing.Point(7, 71)
        Me.Label254.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label254.Name = "Label254"
        Me.Label254.Size = New System.Drawing.Size(234, 17)
        Me.Label254.TabIndex = 40
        Me.Label254.Text = "Engineering and Contract Admin ($)"
        '
        'A5M3Desc
        '
        Me.A5M3Desc.Location = New System.Drawing.Point(98, 21)
        Me.A5M3Desc.Name = "A5M3Desc"
        Me.A5M3Desc.Size = New System.Drawing.Size(320, 22)
        Me.A5M3Desc.TabIndex = 39
        Me.A5M3Desc.Text = "R3"
        '
        'A5M3UnitCostTxt
        '
        Me.A5M3UnitCostTxt.Location = New System.Drawing.Point(693, 22)
        Me.A5M3UnitCostTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A5M3UnitCostTxt.Name = "A5M3UnitCostTxt"
        Me.A5M3UnitCostTxt.Size = New System.Drawing.Size(140, 22)
        Me.A5M3UnitCostTxt.TabIndex = 36
        Me.A5M3UnitCostTxt.Text = "82"
        '
        'Label255
        '
        Me.Label255.AutoSize = True
        Me.Label255.Location = New System.Drawing.Point(480, 24)
        Me.Label255.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label255.Name = "Label255"
        Me.Label255.Size = New System.Drawing.Size(205, 17)
        Me.Label255.TabIndex = 35
        Me.Label255.Text = "Rehab/Recon Unit Cost ($/yd2)"
        '
        'Label256
        '
        Me.Label256.AutoSize = True
        Me.Label256.Location = New System.Drawing.Point(7, 26)
        Me.Label256.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label256.Name = "Label256"
        Me.Label256.Size = New System.Drawing.Size(79, 17)
        Me.Label256.TabIndex = 34
        Me.Label256.Text = "Description"
        '
        'TabPageR54
        '
        Me.TabPageR54.Controls.Add(Me.GroupBox38)
        Me.TabPageR54.Location = New System.Drawing.Point(4, 25)
        Me.TabPageR54.Name = "TabPageR54"
        Me.TabPageR54.Size = New System.Drawing.Size(878, 140)
        Me.TabPageR54.TabIndex = 3
        Me.TabPageR54.UseVisualStyleBackColor = True
        '
        'GroupBox38
        '
        Me.GroupBox38.Controls.Add(Me.A5M4NumWorkDaysTxt)
        Me.GroupBox38.Controls.Add(Me.Label257)
        Me.GroupBox38.Controls.Add(Me.A5M4TrafficTxt)
        Me.GroupBox38.Controls.Add(Me.Label258)
        Me.GroupBox38.Controls.Add(Me.A5M4AdminTxt)
        Me.GroupBox38.Controls.Add(Me.Label259)
        Me.GroupBox38.Controls.Add(Me.A5M4Desc)
        Me.GroupBox38.Controls.Add(Me.A5M4UnitCostTxt)
        Me.GroupBox38.Controls.Add(Me.Label260)
        Me.GroupBox38.Controls.Add(Me.Label261)
        Me.GroupBox38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox38.Location = New System.Drawing.Point(21, 20)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Size = New System.Drawing.Size(846, 101)
        Me.GroupBox38.TabIndex = 1
        Me.GroupBox38.TabStop = False
        Me.GroupBox38.Text = "Activity #4"
        '
        'A5M4NumWorkDaysTxt
        '
        Me.A5M4NumWorkDaysTxt.Location = New System.Drawing.Point(784, 67)
        Me.A5M4NumWorkDaysTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A5M4NumWorkDaysTxt.Name = "A5M4NumWorkDaysTxt"
        Me.A5M4NumWorkDaysTxt.Size = New System.Drawing.Size(49, 22)
        Me.A5M4NumWorkDaysTxt.TabIndex = 51
        Me.A5M4NumWorkDaysTxt.Text = "150"
        '
        'Label257
        '
        Me.Label257.AutoSize = True
        Me.Label257.Location = New System.Drawing.Point(635, 70)
        Me.Label257.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label257.Name = "Label257"
        Me.Label257.Size = New System.Drawing.Size(141, 17)
        Me.Label257.TabIndex = 50
        Me.Label257.Text = "Number of work days"
        '
        'A5M4TrafficTxt
        '
        Me.A5M4TrafficTxt.Location = New System.Drawing.Point(514, 65)
        Me.A5M4TrafficTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A5M4TrafficTxt.Name = "A5M4TrafficTxt"
        Me.A5M4TrafficTxt.Size = New System.Drawing.Size(94, 22)
        Me.A5M4TrafficTxt.TabIndex = 49
        Me.A5M4TrafficTxt.Text = "170000"
        '
        'Label258
        '
        Me.Label258.AutoSize = True
        Me.Label258.Location = New System.Drawing.Point(387, 68)
        Me.Label258.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label258.Name = "Label258"
        Me.Label258.Size = New System.Drawing.Size(119, 17)
        Me.Label258.TabIndex = 48
        Me.Label258.Text = "Traffic Control ($)"
        '
        'A5M4AdminTxt
        '
        Me.A5M4AdminTxt.Location = New System.Drawing.Point(249, 60)
        Me.A5M4AdminTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A5M4AdminTxt.Name = "A5M4AdminTxt"
        Me.A5M4AdminTxt.Size = New System.Drawing.Size(105, 22)
        Me.A5M4AdminTxt.TabIndex = 47
        Me.A5M4AdminTxt.Text = "1100000"
        '
        'Label259
        '
        Me.Label259.AutoSize = True
        Me.Label259.Location = New System.Drawing.Point(7, 65)
        Me.Label259.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label259.Name = "Label259"
        Me.Label259.Size = New System.Drawing.Size(234, 17)
        Me.Label259.TabIndex = 46
        Me.Label259.Text = "Engineering and Contract Admin ($)"
        '
        'A5M4Desc
        '
        Me.A5M4Desc.Location = New System.Drawing.Point(98, 21)
        Me.A5M4Desc.Name = "A5M4Desc"
        Me.A5M4Desc.Size = New System.Drawing.Size(320, 22)
        Me.A5M4Desc.TabIndex = 39
        Me.A5M4Desc.Text = "R4"
        '
        'A5M4UnitCostTxt
        '
        Me.A5M4UnitCostTxt.Location = New System.Drawing.Point(693, 16)
        Me.A5M4UnitCostTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A5M4UnitCostTxt.Name = "A5M4UnitCostTxt"
        Me.A5M4UnitCostTxt.Size = New System.Drawing.Size(140, 22)
        Me.A5M4UnitCostTxt.TabIndex = 36
        Me.A5M4UnitCostTxt.Text = "57"
        '
        'Label260
        '
        Me.Label260.AutoSize = True
        Me.Label260.Location = New System.Drawing.Point(480, 18)
        Me.Label260.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label260.Name = "Label260"
        Me.Label260.Size = New System.Drawing.Size(205, 17)
        Me.Label260.TabIndex = 35
        Me.Label260.Text = "Rehab/Recon Unit Cost ($/yd2)"
        '
        'Label261
        '
        Me.Label261.AutoSize = True
        Me.Label261.Location = New System.Drawing.Point(7, 26)
        Me.Label261.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label261.Name = "Label261"
        Me.Label261.Size = New System.Drawing.Size(79, 17)
        Me.Label261.TabIndex = 34
        Me.Label261.Text = "Description"
        '
        'TabPageR55
        '
        Me.TabPageR55.Controls.Add(Me.GroupBox39)
        Me.TabPageR55.Location = New System.Drawing.Point(4, 25)
        Me.TabPageR55.Name = "TabPageR55"
        Me.TabPageR55.Size = New System.Drawing.Size(878, 140)
        Me.TabPageR55.TabIndex = 4
        Me.TabPageR55.UseVisualStyleBackColor = True
        '
        'GroupBox39
        '
        Me.GroupBox39.Controls.Add(Me.A5M5NumWorkDaysTxt)
        Me.GroupBox39.Controls.Add(Me.Label262)
        Me.GroupBox39.Controls.Add(Me.A5M5TrafficTxt)
        Me.GroupBox39.Controls.Add(Me.Label263)
        Me.GroupBox39.Controls.Add(Me.A5M5AdminTxt)
        Me.GroupBox39.Controls.Add(Me.Label264)
        Me.GroupBox39.Controls.Add(Me.A5M5Desc)
        Me.GroupBox39.Controls.Add(Me.A5M5UnitCostTxt)
        Me.GroupBox39.Controls.Add(Me.Label265)
        Me.GroupBox39.Controls.Add(Me.Label266)
        Me.GroupBox39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox39.Location = New System.Drawing.Point(21, 20)
        Me.GroupBox39.Name = "GroupBox39"
        Me.GroupBox39.Size = New System.Drawing.Size(844, 101)
        Me.GroupBox39.TabIndex = 1
        Me.GroupBox39.TabStop = False
        Me.GroupBox39.Text = "Activity #5"
        '
        'A5M5NumWorkDaysTxt
        '
        Me.A5M5NumWorkDaysTxt.Location = New System.Drawing.Point(784, 67)
        Me.A5M5NumWorkDaysTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A5M5NumWorkDaysTxt.Name = "A5M5NumWorkDaysTxt"
        Me.A5M5NumWorkDaysTxt.Size = New System.Drawing.Size(49, 22)
        Me.A5M5NumWorkDaysTxt.TabIndex = 51
        Me.A5M5NumWorkDaysTxt.Text = "10"
        '
        'Label262
        '
        Me.Label262.AutoSize = True
        Me.Label262.Location = New System.Drawing.Point(635, 70)
        Me.Label262.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label262.Name = "Label262"
        Me.Label262.Size = New System.Drawing.Size(141, 17)
        Me.Label262.TabIndex = 50
        Me.Label262.Text = "Number of work days"
        '
        'A5M5TrafficTxt
        '
        Me.A5M5TrafficTxt.Location = New System.Drawing.Point(514, 65)
        Me.A5M5TrafficTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A5M5TrafficTxt.Name = "A5M5TrafficTxt"
        Me.A5M5TrafficTxt.Size = New System.Drawing.Size(94, 22)
        Me.A5M5TrafficTxt.TabIndex = 49
        Me.A5M5TrafficTxt.Text = "500"
        '
        'Label263
        '
        Me.Label263.AutoSize = True
        Me.Label263.Location = New System.Drawing.Point(387, 68)
        Me.Label263.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label263.Name = "Label263"
        Me.Label263.Size = New System.Drawing.Size(119, 17)
        Me.Label263.TabIndex = 48
        Me.Label263.Text = "Traffic Control ($)"
        '
        'A5M5AdminTxt
        '
        Me.A5M5AdminTxt.Location = New System.Drawing.Point(260, 65)
        Me.A5M5AdminTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A5M5AdminTxt.Name = "A5M5AdminTxt"
        Me.A5M5AdminTxt.Size = New System.Drawing.Size(105, 22)
        Me.A5M5AdminTxt.TabIndex = 47
        Me.A5M5AdminTxt.Text = "10000"
        '
        'Label264
        '
        Me.Label264.AutoSize = True
        Me.Label264.Location = New System.Drawing.Point(7, 65)
        Me.Label264.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label264.Name = "Label264"
        Me.Label264.Size = New System.Drawing.Size(234, 17)
        Me.Label264.TabIndex = 46
        Me.Label264.Text = "Engineering and Contract Admin ($)"
        '
        'A5M5Desc
        '
        Me.A5M5Desc.Location = New System.Drawing.Point(98, 21)
        Me.A5M5Desc.Name = "A5M5Desc"
        Me.A5M5Desc.Size = New System.Drawing.Size(320, 22)
        Me.A5M5Desc.TabIndex = 39
        Me.A5M5Desc.Text = "R5"
        '
        'A5M5UnitCostTxt
        '
        Me.A5M5UnitCostTxt.Location = New System.Drawing.Point(693, 16)
        Me.A5M5UnitCostTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A5M5UnitCostTxt.Name = "A5M5UnitCostTxt"
        Me.A5M5UnitCostTxt.Size = New System.Drawing.Size(140, 22)
        Me.A5M5UnitCostTxt.TabIndex = 36
        Me.A5M5UnitCostTxt.Text = "50"
        '
        'Label265
        '
        Me.Label265.AutoSize = True
        Me.Label265.Location = New System.Drawing.Point(480, 18)
    End Sub
End Class
