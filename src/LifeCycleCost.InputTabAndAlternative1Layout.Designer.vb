Partial Public Class LifeCycleCost
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        FpSpread1_Sheet1.Columns.Get(8).Locked = True
        FpSpread1_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        FpSpread1_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FpSpread1_Sheet1.Columns.Get(9).Locked = True
        FpSpread1_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        FpSpread1_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FpSpread1_Sheet1.Columns.Get(10).Locked = True
        FpSpread1_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        FpSpread1_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FpSpread1_Sheet1.Columns.Get(11).Locked = True
        FpSpread1_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        DirectCast(FpSpread1_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        DirectCast(FpSpread1_Sheet1.Rows.Default, FarPoint.Win.Spread.Row).Height = 30
        FpSpread1_Sheet1.Rows.Get(0).Locked = True
        FpSpread1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(14, 11)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(965, 747)
        Me.TabControl1.TabIndex = 38
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TabControlAlternative)
        Me.TabPage1.Controls.Add(Me.CreateWSButton)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.NumAltCombo)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.PeriodCombo)
        Me.TabPage1.Controls.Add(Me.DiscountCombo)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(957, 718)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Input Data"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabControlAlternative
        '
        Me.TabControlAlternative.Controls.Add(Me.TabPage6)
        Me.TabControlAlternative.Controls.Add(Me.TabPage7)
        Me.TabControlAlternative.Controls.Add(Me.TabPage8)
        Me.TabControlAlternative.Controls.Add(Me.TabPage9)
        Me.TabControlAlternative.Controls.Add(Me.TabPage10)
        Me.TabControlAlternative.Location = New System.Drawing.Point(13, 221)
        Me.TabControlAlternative.Name = "TabControlAlternative"
        Me.TabControlAlternative.SelectedIndex = 0
        Me.TabControlAlternative.Size = New System.Drawing.Size(930, 452)
        Me.TabControlAlternative.TabIndex = 64
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.Transparent
        Me.TabPage6.Controls.Add(Me.GroupBoxA1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(922, 423)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "A1"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'GroupBoxA1
        '
        Me.GroupBoxA1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxA1.Controls.Add(Me.A1MaintTabControl)
        Me.GroupBoxA1.Controls.Add(Me.Label16)
        Me.GroupBoxA1.Controls.Add(Me.SavageTxt1)
        Me.GroupBoxA1.Controls.Add(Me.A1NumMaintMethodCombo)
        Me.GroupBoxA1.Controls.Add(Me.Label21)
        Me.GroupBoxA1.Controls.Add(Me.GroupBox40)
        Me.GroupBoxA1.Location = New System.Drawing.Point(6, 15)
        Me.GroupBoxA1.Name = "GroupBoxA1"
        Me.GroupBoxA1.Size = New System.Drawing.Size(903, 402)
        Me.GroupBoxA1.TabIndex = 62
        Me.GroupBoxA1.TabStop = False
        Me.GroupBoxA1.Text = "ALTERNATIVE INFORMATION"
        '
        'A1MaintTabControl
        '
        Me.A1MaintTabControl.Controls.Add(Me.TabPageR1)
        Me.A1MaintTabControl.Controls.Add(Me.TabPageR2)
        Me.A1MaintTabControl.Controls.Add(Me.TabPageR3)
        Me.A1MaintTabControl.Controls.Add(Me.TabPageR4)
        Me.A1MaintTabControl.Controls.Add(Me.TabPageR5)
        Me.A1MaintTabControl.Location = New System.Drawing.Point(9, 197)
        Me.A1MaintTabControl.Name = "A1MaintTabControl"
        Me.A1MaintTabControl.SelectedIndex = 0
        Me.A1MaintTabControl.Size = New System.Drawing.Size(883, 169)
        Me.A1MaintTabControl.TabIndex = 64
        '
        'TabPageR1
        '
        Me.TabPageR1.BackColor = System.Drawing.Color.Transparent
        Me.TabPageR1.Controls.Add(Me.M1GroupBox)
        Me.TabPageR1.Location = New System.Drawing.Point(4, 25)
        Me.TabPageR1.Name = "TabPageR1"
        Me.TabPageR1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageR1.Size = New System.Drawing.Size(875, 140)
        Me.TabPageR1.TabIndex = 0
        Me.TabPageR1.Text = "R1"
        Me.TabPageR1.UseVisualStyleBackColor = True
        '
        'M1GroupBox
        '
        Me.M1GroupBox.Controls.Add(Me.A1M1NumWorkDaysTxt)
        Me.M1GroupBox.Controls.Add(Me.Label157)
        Me.M1GroupBox.Controls.Add(Me.A1M1TrafficTxt)
        Me.M1GroupBox.Controls.Add(Me.Label158)
        Me.M1GroupBox.Controls.Add(Me.A1M1AdminTxt)
        Me.M1GroupBox.Controls.Add(Me.Label159)
        Me.M1GroupBox.Controls.Add(Me.A1M1Desc)
        Me.M1GroupBox.Controls.Add(Me.A1M1UnitCostTxt)
        Me.M1GroupBox.Controls.Add(Me.Label12)
        Me.M1GroupBox.Controls.Add(Me.Label9)
        Me.M1GroupBox.Location = New System.Drawing.Point(21, 18)
        Me.M1GroupBox.Name = "M1GroupBox"
        Me.M1GroupBox.Size = New System.Drawing.Size(848, 101)
        Me.M1GroupBox.TabIndex = 0
        Me.M1GroupBox.TabStop = False
        Me.M1GroupBox.Text = "Activity #1"
        '
        'A1M1NumWorkDaysTxt
        '
        Me.A1M1NumWorkDaysTxt.Location = New System.Drawing.Point(784, 67)
        Me.A1M1NumWorkDaysTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A1M1NumWorkDaysTxt.Name = "A1M1NumWorkDaysTxt"
        Me.A1M1NumWorkDaysTxt.Size = New System.Drawing.Size(49, 22)
        Me.A1M1NumWorkDaysTxt.TabIndex = 51
        Me.A1M1NumWorkDaysTxt.Text = "150"
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.Location = New System.Drawing.Point(635, 70)
        Me.Label157.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(141, 17)
        Me.Label157.TabIndex = 50
        Me.Label157.Text = "Number of work days"
        '
        'A1M1TrafficTxt
        '
        Me.A1M1TrafficTxt.Location = New System.Drawing.Point(514, 65)
        Me.A1M1TrafficTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A1M1TrafficTxt.Name = "A1M1TrafficTxt"
        Me.A1M1TrafficTxt.Size = New System.Drawing.Size(94, 22)
        Me.A1M1TrafficTxt.TabIndex = 49
        Me.A1M1TrafficTxt.Text = "140000"
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Location = New System.Drawing.Point(387, 68)
        Me.Label158.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(119, 17)
        Me.Label158.TabIndex = 48
        Me.Label158.Text = "Traffic Control ($)"
        '
        'A1M1AdminTxt
        '
        Me.A1M1AdminTxt.Location = New System.Drawing.Point(249, 60)
        Me.A1M1AdminTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A1M1AdminTxt.Name = "A1M1AdminTxt"
        Me.A1M1AdminTxt.Size = New System.Drawing.Size(105, 22)
        Me.A1M1AdminTxt.TabIndex = 47
        Me.A1M1AdminTxt.Text = "500000"
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Location = New System.Drawing.Point(7, 65)
        Me.Label159.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(234, 17)
        Me.Label159.TabIndex = 46
        Me.Label159.Text = "Engineering and Contract Admin ($)"
        '
        'A1M1Desc
        '
        Me.A1M1Desc.Location = New System.Drawing.Point(98, 21)
        Me.A1M1Desc.Name = "A1M1Desc"
        Me.A1M1Desc.Size = New System.Drawing.Size(320, 22)
        Me.A1M1Desc.TabIndex = 39
        Me.A1M1Desc.Text = "R1"
        '
        'A1M1UnitCostTxt
        '
        Me.A1M1UnitCostTxt.Location = New System.Drawing.Point(693, 16)
        Me.A1M1UnitCostTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A1M1UnitCostTxt.Name = "A1M1UnitCostTxt"
        Me.A1M1UnitCostTxt.Size = New System.Drawing.Size(140, 22)
        Me.A1M1UnitCostTxt.TabIndex = 36
        Me.A1M1UnitCostTxt.Text = "28"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(480, 19)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(205, 17)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = "Rehab/Recon Unit Cost ($/yd2)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 26)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(79, 17)
        Me.Label9.TabIndex = 34
        Me.Label9.Text = "Description"
        '
        'TabPageR2
        '
        Me.TabPageR2.BackColor = System.Drawing.Color.Transparent
        Me.TabPageR2.Controls.Add(Me.M2GroupBox)
        Me.TabPageR2.Location = New System.Drawing.Point(4, 25)
        Me.TabPageR2.Name = "TabPageR2"
        Me.TabPageR2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageR2.Size = New System.Drawing.Size(875, 140)
        Me.TabPageR2.TabIndex = 1
        Me.TabPageR2.UseVisualStyleBackColor = True
        '
        'M2GroupBox
        '
        Me.M2GroupBox.Controls.Add(Me.A1M2NumWorkDaysTxt)
        Me.M2GroupBox.Controls.Add(Me.Label154)
        Me.M2GroupBox.Controls.Add(Me.A1M2TrafficTxt)
        Me.M2GroupBox.Controls.Add(Me.Label155)
        Me.M2GroupBox.Controls.Add(Me.A1M2AdminTxt)
        Me.M2GroupBox.Controls.Add(Me.Label156)
        Me.M2GroupBox.Controls.Add(Me.A1M2Desc)
        Me.M2GroupBox.Controls.Add(Me.A1M2UnitCostTxt)
        Me.M2GroupBox.Controls.Add(Me.Label14)
        Me.M2GroupBox.Controls.Add(Me.Label15)
        Me.M2GroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.M2GroupBox.Location = New System.Drawing.Point(10, 22)
        Me.M2GroupBox.Name = "M2GroupBox"
        Me.M2GroupBox.Size = New System.Drawing.Size(848, 112)
        Me.M2GroupBox.TabIndex = 48
        Me.M2GroupBox.TabStop = False
        Me.M2GroupBox.Text = "Activity #2"
        '
        'A1M2NumWorkDaysTxt
        '
        Me.A1M2NumWorkDaysTxt.Location = New System.Drawing.Point(792, 76)
        Me.A1M2NumWorkDaysTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A1M2NumWorkDaysTxt.Name = "A1M2NumWorkDaysTxt"
        Me.A1M2NumWorkDaysTxt.Size = New System.Drawing.Size(49, 22)
        Me.A1M2NumWorkDaysTxt.TabIndex = 51
        Me.A1M2NumWorkDaysTxt.Text = "150"
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.Location = New System.Drawing.Point(651, 79)
        Me.Label154.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(141, 17)
        Me.Label154.TabIndex = 50
        Me.Label154.Text = "Number of work days"
        '
        'A1M2TrafficTxt
        '
        Me.A1M2TrafficTxt.Location = New System.Drawing.Point(524, 72)
        Me.A1M2TrafficTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A1M2TrafficTxt.Name = "A1M2TrafficTxt"
        Me.A1M2TrafficTxt.Size = New System.Drawing.Size(94, 22)
        Me.A1M2TrafficTxt.TabIndex = 49
        Me.A1M2TrafficTxt.Text = "80000"
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.Location = New System.Drawing.Point(398, 74)
        Me.Label155.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(119, 17)
        Me.Label155.TabIndex = 48
        Me.Label155.Text = "Traffic Control ($)"
        '
        'A1M2AdminTxt
        '
        Me.A1M2AdminTxt.Location = New System.Drawing.Point(264, 69)
        Me.A1M2AdminTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A1M2AdminTxt.Name = "A1M2AdminTxt"
        Me.A1M2AdminTxt.Size = New System.Drawing.Size(105, 22)
        Me.A1M2AdminTxt.TabIndex = 47
        Me.A1M2AdminTxt.Text = "350000"
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Location = New System.Drawing.Point(17, 72)
        Me.Label156.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(234, 17)
        Me.Label156.TabIndex = 46
        Me.Label156.Text = "Engineering and Contract Admin ($)"
        '
        'A1M2Desc
        '
        Me.A1M2Desc.Location = New System.Drawing.Point(105, 26)
        Me.A1M2Desc.Name = "A1M2Desc"
        Me.A1M2Desc.Size = New System.Drawing.Size(320, 22)
        Me.A1M2Desc.TabIndex = 39
        Me.A1M2Desc.Text = "R2"
        '
        'A1M2UnitCostTxt
        '
        Me.A1M2UnitCostTxt.Location = New System.Drawing.Point(693, 16)
        Me.A1M2UnitCostTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A1M2UnitCostTxt.Name = "A1M2UnitCostTxt"
        Me.A1M2UnitCostTxt.Size = New System.Drawing.Size(140, 22)
        Me.A1M2UnitCostTxt.TabIndex = 36
        Me.A1M2UnitCostTxt.Text = "17"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(480, 19)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(205, 17)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "Rehab/Recon Unit Cost ($/yd2)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(7, 26)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, 17)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = "Description"
        '
        'TabPageR3
        '
        Me.TabPageR3.BackColor = System.Drawing.Color.Transparent
        Me.TabPageR3.Controls.Add(Me.M3GroupBox)
        Me.TabPageR3.Location = New System.Drawing.Point(4, 25)
        Me.TabPageR3.Name = "TabPageR3"
        Me.TabPageR3.Size = New System.Drawing.Size(875, 140)
        Me.TabPageR3.TabIndex = 2
        Me.TabPageR3.UseVisualStyleBackColor = True
        '
        'M3GroupBox
        '
        Me.M3GroupBox.Controls.Add(Me.A1M3NumWorkDaysTxt)
        Me.M3GroupBox.Controls.Add(Me.Label31)
        Me.M3GroupBox.Controls.Add(Me.A1M3TrafficTxt)
        Me.M3GroupBox.Controls.Add(Me.Label28)
        Me.M3GroupBox.Controls.Add(Me.A1M3AdminTxt)
        Me.M3GroupBox.Controls.Add(Me.Label7)
        Me.M3GroupBox.Controls.Add(Me.A1M3Desc)
        Me.M3GroupBox.Controls.Add(Me.A1M3UnitCostTxt)
        Me.M3GroupBox.Controls.Add(Me.Label19)
        Me.M3GroupBox.Controls.Add(Me.Label22)
        Me.M3GroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.M3GroupBox.Location = New System.Drawing.Point(10, 14)
        Me.M3GroupBox.Name = "M3GroupBox"
        Me.M3GroupBox.Size = New System.Drawing.Size(848, 108)
        Me.M3GroupBox.TabIndex = 49
        Me.M3GroupBox.TabStop = False
        Me.M3GroupBox.Text = "Activity #3"
        '
        'A1M3NumWorkDaysTxt
        '
        Me.A1M3NumWorkDaysTxt.Location = New System.Drawing.Point(790, 73)
        Me.A1M3NumWorkDaysTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A1M3NumWorkDaysTxt.Name = "A1M3NumWorkDaysTxt"
        Me.A1M3NumWorkDaysTxt.Size = New System.Drawing.Size(49, 22)
        Me.A1M3NumWorkDaysTxt.TabIndex = 45
        Me.A1M3NumWorkDaysTxt.Text = "150"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(641, 78)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(141, 17)
        Me.Label31.TabIndex = 44
        Me.Label31.Text = "Number of work days"
        '
        'A1M3TrafficTxt
        '
        Me.A1M3TrafficTxt.Location = New System.Drawing.Point(514, 71)
        Me.A1M3TrafficTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A1M3TrafficTxt.Name = "A1M3TrafficTxt"
        Me.A1M3TrafficTxt.Size = New System.Drawing.Size(94, 22)
        Me.A1M3TrafficTxt.TabIndex = 43
        Me.A1M3TrafficTxt.Text = "200000"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(388, 73)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(119, 17)
        Me.Label28.TabIndex = 42
        Me.Label28.Text = "Traffic Control ($)"
        '
        'A1M3AdminTxt
        '
        Me.A1M3AdminTxt.Location = New System.Drawing.Point(254, 68)
        Me.A1M3AdminTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A1M3AdminTxt.Name = "A1M3AdminTxt"
        Me.A1M3AdminTxt.Size = New System.Drawing.Size(105, 22)
        Me.A1M3AdminTxt.TabIndex = 41
        Me.A1M3AdminTxt.Text = "1500000"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 71)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(234, 17)
        Me.Label7.TabIndex = 40
        Me.Label7.Text = "Engineering and Contract Admin ($)"
        '
        'A1M3Desc
        '
        Me.A1M3Desc.Location = New System.Drawing.Point(98, 21)
        Me.A1M3Desc.Name = "A1M3Desc"
        Me.A1M3Desc.Size = New System.Drawing.Size(320, 22)
        Me.A1M3Desc.TabIndex = 39
        Me.A1M3Desc.Text = "R3"
        '
        'A1M3UnitCostTxt
        '
        Me.A1M3UnitCostTxt.Location = New System.Drawing.Point(693, 22)
        Me.A1M3UnitCostTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A1M3UnitCostTxt.Name = "A1M3UnitCostTxt"
        Me.A1M3UnitCostTxt.Size = New System.Drawing.Size(140, 22)
        Me.A1M3UnitCostTxt.TabIndex = 36
        Me.A1M3UnitCostTxt.Text = "82"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(480, 24)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(205, 17)
        Me.Label19.TabIndex = 35
        Me.Label19.Text = "Rehab/Recon Unit Cost ($/yd2)"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(7, 26)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(79, 17)
        Me.Label22.TabIndex = 34
        Me.Label22.Text = "Description"
        '
        'TabPageR4
        '
        Me.TabPageR4.BackColor = System.Drawing.Color.Transparent
        Me.TabPageR4.Controls.Add(Me.M4GroupBox)
        Me.TabPageR4.Location = New System.Drawing.Point(4, 25)
        Me.TabPageR4.Name = "TabPageR4"
        Me.TabPageR4.Size = New System.Drawing.Size(875, 140)
        Me.TabPageR4.TabIndex = 3
        Me.TabPageR4.UseVisualStyleBackColor = True
        '
        'M4GroupBox
        '
        Me.M4GroupBox.Controls.Add(Me.A1M4NumWorkDaysTxt)
        Me.M4GroupBox.Controls.Add(Me.Label46)
        Me.M4GroupBox.Controls.Add(Me.A1M4TrafficTxt)
        Me.M4GroupBox.Controls.Add(Me.Label48)
        Me.M4GroupBox.Controls.Add(Me.A1M4AdminTxt)
        Me.M4GroupBox.Controls.Add(Me.Label50)
        Me.M4GroupBox.Controls.Add(Me.A1M4Desc)
        Me.M4GroupBox.Controls.Add(Me.A1M4UnitCostTxt)
        Me.M4GroupBox.Controls.Add(Me.Label53)
        Me.M4GroupBox.Controls.Add(Me.Label54)
        Me.M4GroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.M4GroupBox.Location = New System.Drawing.Point(7, 21)
        Me.M4GroupBox.Name = "M4GroupBox"
        Me.M4GroupBox.Size = New System.Drawing.Size(859, 101)
        Me.M4GroupBox.TabIndex = 1
        Me.M4GroupBox.TabStop = False
        Me.M4GroupBox.Text = "Activity #4"
        '
        'A1M4NumWorkDaysTxt
        '
        Me.A1M4NumWorkDaysTxt.Location = New System.Drawing.Point(784, 67)
        Me.A1M4NumWorkDaysTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A1M4NumWorkDaysTxt.Name = "A1M4NumWorkDaysTxt"
        Me.A1M4NumWorkDaysTxt.Size = New System.Drawing.Size(49, 22)
        Me.A1M4NumWorkDaysTxt.TabIndex = 51
        Me.A1M4NumWorkDaysTxt.Text = "150"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(635, 70)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(141, 17)
        Me.Label46.TabIndex = 50
        Me.Label46.Text = "Number of work days"
        '
        'A1M4TrafficTxt
        '
        Me.A1M4TrafficTxt.Location = New System.Drawing.Point(514, 65)
        Me.A1M4TrafficTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A1M4TrafficTxt.Name = "A1M4TrafficTxt"
        Me.A1M4TrafficTxt.Size = New System.Drawing.Size(94, 22)
        Me.A1M4TrafficTxt.TabIndex = 49
        Me.A1M4TrafficTxt.Text = "170000"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(387, 68)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(119, 17)
        Me.Label48.TabIndex = 48
        Me.Label48.Text = "Traffic Control ($)"
        '
        'A1M4AdminTxt
        '
        Me.A1M4AdminTxt.Location = New System.Drawing.Point(249, 60)
        Me.A1M4AdminTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A1M4AdminTxt.Name = "A1M4AdminTxt"
        Me.A1M4AdminTxt.Size = New System.Drawing.Size(105, 22)
        Me.A1M4AdminTxt.TabIndex = 47
        Me.A1M4AdminTxt.Text = "1100000"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(7, 65)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(234, 17)
        Me.Label50.TabIndex = 46
        Me.Label50.Text = "Engineering and Contract Admin ($)"
        '
        'A1M4Desc
        '
        Me.A1M4Desc.Location = New System.Drawing.Point(98, 21)
        Me.A1M4Desc.Name = "A1M4Desc"
        Me.A1M4Desc.Size = New System.Drawing.Size(320, 22)
        Me.A1M4Desc.TabIndex = 39
        Me.A1M4Desc.Text = "R4"
        '
        'A1M4UnitCostTxt
        '
        Me.A1M4UnitCostTxt.Location = New System.Drawing.Point(693, 16)
        Me.A1M4UnitCostTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A1M4UnitCostTxt.Name = "A1M4UnitCostTxt"
        Me.A1M4UnitCostTxt.Size = New System.Drawing.Size(140, 22)
        Me.A1M4UnitCostTxt.TabIndex = 36
        Me.A1M4UnitCostTxt.Text = "57"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(480, 18)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(205, 17)
        Me.Label53.TabIndex = 35
        Me.Label53.Text = "Rehab/Recon Unit Cost ($/yd2)"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(7, 26)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(79, 17)
        Me.Label54.TabIndex = 34
        Me.Label54.Text = "Description"
        '
        'TabPageR5
        '
        Me.TabPageR5.BackColor = System.Drawing.Color.Transparent
        Me.TabPageR5.Controls.Add(Me.M5GroupBox)
        Me.TabPageR5.Location = New System.Drawing.Point(4, 25)
        Me.TabPageR5.Name = "TabPageR5"
        Me.TabPageR5.Size = New System.Drawing.Size(875, 140)
        Me.TabPageR5.TabIndex = 4
        Me.TabPageR5.UseVisualStyleBackColor = True
        '
        'M5GroupBox
        '
        Me.M5GroupBox.Controls.Add(Me.A1M5NumWorkDaysTxt)
        Me.M5GroupBox.Controls.Add(Me.Label160)
        Me.M5GroupBox.Controls.Add(Me.A1M5TrafficTxt)
        Me.M5GroupBox.Controls.Add(Me.Label161)
        Me.M5GroupBox.Controls.Add(Me.A1M5AdminTxt)
        Me.M5GroupBox.Controls.Add(Me.Label162)
        Me.M5GroupBox.Controls.Add(Me.A1M5Desc)
        Me.M5GroupBox.Controls.Add(Me.A1M5UnitCostTxt)
        Me.M5GroupBox.Controls.Add(Me.Label163)
        Me.M5GroupBox.Controls.Add(Me.Label164)
        Me.M5GroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.M5GroupBox.Location = New System.Drawing.Point(15, 19)
        Me.M5GroupBox.Name = "M5GroupBox"
        Me.M5GroupBox.Size = New System.Drawing.Size(845, 101)
        Me.M5GroupBox.TabIndex = 1
        Me.M5GroupBox.TabStop = False
        Me.M5GroupBox.Text = "Activity #5"
        '
        'A1M5NumWorkDaysTxt
        '
        Me.A1M5NumWorkDaysTxt.Location = New System.Drawing.Point(784, 67)
        Me.A1M5NumWorkDaysTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A1M5NumWorkDaysTxt.Name = "A1M5NumWorkDaysTxt"
        Me.A1M5NumWorkDaysTxt.Size = New System.Drawing.Size(49, 22)
        Me.A1M5NumWorkDaysTxt.TabIndex = 51
        Me.A1M5NumWorkDaysTxt.Text = "10"
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Location = New System.Drawing.Point(635, 70)
        Me.Label160.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(141, 17)
        Me.Label160.TabIndex = 50
        Me.Label160.Text = "Number of work days"
        '
        'A1M5TrafficTxt
        '
        Me.A1M5TrafficTxt.Location = New System.Drawing.Point(514, 65)
        Me.A1M5TrafficTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A1M5TrafficTxt.Name = "A1M5TrafficTxt"
        Me.A1M5TrafficTxt.Size = New System.Drawing.Size(94, 22)
        Me.A1M5TrafficTxt.TabIndex = 49
        Me.A1M5TrafficTxt.Text = "500"
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.Location = New System.Drawing.Point(387, 68)
        Me.Label161.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(119, 17)
        Me.Label161.TabIndex = 48
        Me.Label161.Text = "Traffic Control ($)"
        '
        'A1M5AdminTxt
        '
        Me.A1M5AdminTxt.Location = New System.Drawing.Point(260, 65)
        Me.A1M5AdminTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A1M5AdminTxt.Name = "A1M5AdminTxt"
        Me.A1M5AdminTxt.Size = New System.Drawing.Size(105, 22)
        Me.A1M5AdminTxt.TabIndex = 47
        Me.A1M5AdminTxt.Text = "10000"
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.Location = New System.Drawing.Point(7, 65)
        Me.Label162.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(234, 17)
        Me.Label162.TabIndex = 46
        Me.Label162.Text = "Engineering and Contract Admin ($)"
        '
        'A1M5Desc
        '
        Me.A1M5Desc.Location = New System.Drawing.Point(98, 21)
        Me.A1M5Desc.Name = "A1M5Desc"
        Me.A1M5Desc.Size = New System.Drawing.Size(320, 22)
        Me.A1M5Desc.TabIndex = 39
        Me.A1M5Desc.Text = "R5"
        '
        'A1M5UnitCostTxt
        '
        Me.A1M5UnitCostTxt.Location = New System.Drawing.Point(693, 23)
        Me.A1M5UnitCostTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A1M5UnitCostTxt.Name = "A1M5UnitCostTxt"
        Me.A1M5UnitCostTxt.Size = New System.Drawing.Size(140, 22)
        Me.A1M5UnitCostTxt.TabIndex = 36
        Me.A1M5UnitCostTxt.Text = "50"
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.Location = New System.Drawing.Point(480, 24)
        Me.Label163.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(205, 17)
        Me.Label163.TabIndex = 35
        Me.Label163.Text = "Rehab/Recon Unit Cost ($/yd2)"
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Location = New System.Drawing.Point(7, 26)
        Me.Label164.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(79, 17)
        Me.Label164.TabIndex = 34
        Me.Label164.Text = "Description"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(11, 373)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(113, 17)
        Me.Label16.TabIndex = 49
        Me.Label16.Text = "Salvage Cost ($)"
        '
        'SavageTxt1
        '
        Me.SavageTxt1.Location = New System.Drawing.Point(127, 370)
        Me.SavageTxt1.Margin = New System.Windows.Forms.Padding(4)
        Me.SavageTxt1.Name = "SavageTxt1"
        Me.SavageTxt1.Size = New System.Drawing.Size(135, 22)
        Me.SavageTxt1.TabIndex = 50
        Me.SavageTxt1.Text = "9265000"
        '
        'GroupBox40
        '
        Me.GroupBox40.Controls.Add(Me.NCDescTxt1)
        Me.GroupBox40.Controls.Add(Me.NCDescLbl1)
        Me.GroupBox40.Controls.Add(Me.NCTrafficTxt1)
        Me.GroupBox40.Controls.Add(Me.NCTrafficLbl1)
        Me.GroupBox40.Controls.Add(Me.NCAdminTxt1)
        Me.GroupBox40.Controls.Add(Me.NCWorkDayTxt1)
        Me.GroupBox40.Controls.Add(Me.NCAdminLbl1)
        Me.GroupBox40.Controls.Add(Me.Label20)
        Me.GroupBox40.Controls.Add(Me.NCWorkDayLbl1)
        Me.GroupBox40.Controls.Add(Me.NCUnitCostTxt1)
        Me.GroupBox40.Controls.Add(Me.NoNCRadio1)
        Me.GroupBox40.Controls.Add(Me.NCUnitCostLbl1)
        Me.GroupBox40.Controls.Add(Me.YesNCRadio1)
        Me.GroupBox40.Location = New System.Drawing.Point(9, 21)
        Me.GroupBox40.Name = "GroupBox40"
        Me.GroupBox40.Size = New System.Drawing.Size(870, 131)
        Me.GroupBox40.TabIndex = 65
        Me.GroupBox40.TabStop = False
        Me.GroupBox40.Text = "Initial Construction"
        '
        'NCDescTxt1
        '
        Me.NCDescTxt1.Location = New System.Drawing.Point(102, 56)
        Me.NCDescTxt1.Name = "NCDescTxt1"
        Me.NCDescTxt1.Size = New System.Drawing.Size(385, 22)
        Me.NCDescTxt1.TabIndex = 59
        Me.NCDescTxt1.Text = "R1"
        '
        'NCDescLbl1
        '
        Me.NCDescLbl1.AutoSize = True
        Me.NCDescLbl1.Location = New System.Drawing.Point(16, 59)
        Me.NCDescLbl1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NCDescLbl1.Name = "NCDescLbl1"
        Me.NCDescLbl1.Size = New System.Drawing.Size(79, 17)
        Me.NCDescLbl1.TabIndex = 58
        Me.NCDescLbl1.Text = "Description"
        '
        'NCTrafficTxt1
        '
        Me.NCTrafficTxt1.Location = New System.Drawing.Point(523, 93)
        Me.NCTrafficTxt1.Margin = New System.Windows.Forms.Padding(4)
        Me.NCTrafficTxt1.Name = "NCTrafficTxt1"
        Me.NCTrafficTxt1.Size = New System.Drawing.Size(94, 22)
        Me.NCTrafficTxt1.TabIndex = 57
        Me.NCTrafficTxt1.Text = "200000"
        '
        'NCTrafficLbl1
        '
        Me.NCTrafficLbl1.AutoSize = True
        Me.NCTrafficLbl1.Location = New System.Drawing.Point(388, 96)
        Me.NCTrafficLbl1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NCTrafficLbl1.Name = "NCTrafficLbl1"
        Me.NCTrafficLbl1.Size = New System.Drawing.Size(119, 17)
        Me.NCTrafficLbl1.TabIndex = 56
        Me.NCTrafficLbl1.Text = "Traffic Control ($)"
        '
        'NCAdminTxt1
        '
        Me.NCAdminTxt1.Location = New System.Drawing.Point(258, 93)
        Me.NCAdminTxt1.Margin = New System.Windows.Forms.Padding(4)
        Me.NCAdminTxt1.Name = "NCAdminTxt1"
        Me.NCAdminTxt1.Size = New System.Drawing.Size(105, 22)
        Me.NCAdminTxt1.TabIndex = 55
        Me.NCAdminTxt1.Text = "1300000"
        '
        'NCWorkDayTxt1
        '
        Me.NCWorkDayTxt1.Location = New System.Drawing.Point(787, 95)
        Me.NCWorkDayTxt1.Margin = New System.Windows.Forms.Padding(4)
        Me.NCWorkDayTxt1.Name = "NCWorkDayTxt1"
        Me.NCWorkDayTxt1.Size = New System.Drawing.Size(49, 22)
        Me.NCWorkDayTxt1.TabIndex = 53
        Me.NCWorkDayTxt1.Text = "150"
        '
        'NCAdminLbl1
        '
        Me.NCAdminLbl1.AutoSize = True
        Me.NCAdminLbl1.Location = New System.Drawing.Point(16, 96)
        Me.NCAdminLbl1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NCAdminLbl1.Name = "NCAdminLbl1"
        Me.NCAdminLbl1.Size = New System.Drawing.Size(234, 17)
        Me.NCAdminLbl1.TabIndex = 54
        Me.NCAdminLbl1.Text = "Engineering and Contract Admin ($)"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(16, 28)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(279, 17)
        Me.Label20.TabIndex = 22
        Me.Label20.Text = "New construction required in the first year?"
        '
        'NCWorkDayLbl1
        '
        Me.NCWorkDayLbl1.AutoSize = True
        Me.NCWorkDayLbl1.Location = New System.Drawing.Point(639, 98)
        Me.NCWorkDayLbl1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NCWorkDayLbl1.Name = "NCWorkDayLbl1"
        Me.NCWorkDayLbl1.Size = New System.Drawing.Size(141, 17)
        Me.NCWorkDayLbl1.TabIndex = 52
        Me.NCWorkDayLbl1.Text = "Number of work days"
        '
        'NCUnitCostTxt1
        '
        Me.NCUnitCostTxt1.Location = New System.Drawing.Point(751, 56)
        Me.NCUnitCostTxt1.Margin = New System.Windows.Forms.Padding(4)
        Me.NCUnitCostTxt1.Name = "NCUnitCostTxt1"
        Me.NCUnitCostTxt1.Size = New System.Drawing.Size(85, 22)
        Me.NCUnitCostTxt1.TabIndex = 37
        Me.NCUnitCostTxt1.Text = "67"
        Me.NCUnitCostTxt1.Visible = False
        '
        'NoNCRadio1
        '
        Me.NoNCRadio1.AutoSize = True
        Me.NoNCRadio1.Location = New System.Drawing.Point(361, 26)
        Me.NoNCRadio1.Name = "NoNCRadio1"
        Me.NoNCRadio1.Size = New System.Drawing.Size(47, 21)
        Me.NoNCRadio1.TabIndex = 26
        Me.NoNCRadio1.Text = "No"
        Me.NoNCRadio1.UseVisualStyleBackColor = True
        '
        'NCUnitCostLbl1
        '
        Me.NCUnitCostLbl1.AutoSize = True
        Me.NCUnitCostLbl1.Location = New System.Drawing.Point(506, 61)
        Me.NCUnitCostLbl1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NCUnitCostLbl1.Name = "NCUnitCostLbl1"
        Me.NCUnitCostLbl1.Size = New System.Drawing.Size(228, 17)
        Me.NCUnitCostLbl1.TabIndex = 36
        Me.NCUnitCostLbl1.Text = "New Construction Unit Cost ($/yd2)"
        Me.NCUnitCostLbl1.Visible = False
        '
        'YesNCRadio1
        '
        Me.YesNCRadio1.AutoSize = True
        Me.YesNCRadio1.Checked = True
        Me.YesNCRadio1.Location = New System.Drawing.Point(302, 26)
        Me.YesNCRadio1.Name = "YesNCRadio1"
        Me.YesNCRadio1.Size = New System.Drawing.Size(53, 21)
        Me.YesNCRadio1.TabIndex = 25
        Me.YesNCRadio1.TabStop = True
        Me.YesNCRadio1.Text = "Yes"
        Me.YesNCRadio1.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.GroupBoxA2)
        Me.TabPage7.Location = New System.Drawing.Point(4, 25)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(922, 423)
        Me.TabPage7.TabIndex = 1
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'GroupBoxA2
        '
        Me.GroupBoxA2.Controls.Add(Me.A2MaintTabControl)
        Me.GroupBoxA2.Controls.Add(Me.A2NumMaintMethodCombo)
        Me.GroupBoxA2.Controls.Add(Me.Label267)
        Me.GroupBoxA2.Controls.Add(Me.SavageTxt2)
        Me.GroupBoxA2.Controls.Add(Me.Label27)
        Me.GroupBoxA2.Controls.Add(Me.GroupBox41)
        Me.GroupBoxA2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBoxA2.Location = New System.Drawing.Point(3, 14)
        Me.GroupBoxA2.Name = "GroupBoxA2"
        Me.GroupBoxA2.Size = New System.Drawing.Size(910, 403)
        Me.GroupBoxA2.TabIndex = 63
        Me.GroupBoxA2.TabStop = False
        Me.GroupBoxA2.Text = "ALTERNATIVE INFORMATION"
        '
        'A2MaintTabControl
        '
        Me.A2MaintTabControl.Controls.Add(Me.TabPageR21)
        Me.A2MaintTabControl.Controls.Add(Me.TabPageR22)
        Me.A2MaintTabControl.Controls.Add(Me.TabPageR23)
        Me.A2MaintTabControl.Controls.Add(Me.TabPageR24)
        Me.A2MaintTabControl.Controls.Add(Me.TabPageR25)
        Me.A2MaintTabControl.Location = New System.Drawing.Point(10, 199)
        Me.A2MaintTabControl.Name = "A2MaintTabControl"
        Me.A2MaintTabControl.SelectedIndex = 0
        Me.A2MaintTabControl.Size = New System.Drawing.Size(886, 158)
        Me.A2MaintTabControl.TabIndex = 65
        '
        'TabPageR21
        '
        Me.TabPageR21.Controls.Add(Me.A2M1GroupBox)
        Me.TabPageR21.Location = New System.Drawing.Point(4, 25)
        Me.TabPageR21.Name = "TabPageR21"
        Me.TabPageR21.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageR21.Size = New System.Drawing.Size(878, 129)
        Me.TabPageR21.TabIndex = 0
        Me.TabPageR21.Text = "R1"
        Me.TabPageR21.UseVisualStyleBackColor = True
        '
        'A2M1GroupBox
        '
        Me.A2M1GroupBox.Controls.Add(Me.A2M1NumWorkDaysTxt)
        Me.A2M1GroupBox.Controls.Add(Me.Label167)
        Me.A2M1GroupBox.Controls.Add(Me.A2M1TrafficTxt)
        Me.A2M1GroupBox.Controls.Add(Me.Label168)
        Me.A2M1GroupBox.Controls.Add(Me.A2M1AdminTxt)
        Me.A2M1GroupBox.Controls.Add(Me.Label169)
        Me.A2M1GroupBox.Controls.Add(Me.A2M1Desc)
        Me.A2M1GroupBox.Controls.Add(Me.A2M1UnitCostTxt)
        Me.A2M1GroupBox.Controls.Add(Me.Label170)
        Me.A2M1GroupBox.Controls.Add(Me.Label171)
        Me.A2M1GroupBox.Location = New System.Drawing.Point(10, 19)
        Me.A2M1GroupBox.Name = "A2M1GroupBox"
        Me.A2M1GroupBox.Size = New System.Drawing.Size(847, 101)
        Me.A2M1GroupBox.TabIndex = 0
        Me.A2M1GroupBox.TabStop = False
        Me.A2M1GroupBox.Text = "Activity #1"
        '
        'A2M1NumWorkDaysTxt
        '
        Me.A2M1NumWorkDaysTxt.Location = New System.Drawing.Point(776, 67)
        Me.A2M1NumWorkDaysTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A2M1NumWorkDaysTxt.Name = "A2M1NumWorkDaysTxt"
        Me.A2M1NumWorkDaysTxt.Size = New System.Drawing.Size(49, 22)
        Me.A2M1NumWorkDaysTxt.TabIndex = 51
        Me.A2M1NumWorkDaysTxt.Text = "150"
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Location = New System.Drawing.Point(627, 70)
        Me.Label167.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(141, 17)
        Me.Label167.TabIndex = 50
        Me.Label167.Text = "Number of work days"
        '
        'A2M1TrafficTxt
        '
        Me.A2M1TrafficTxt.Location = New System.Drawing.Point(514, 67)
        Me.A2M1TrafficTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A2M1TrafficTxt.Name = "A2M1TrafficTxt"
        Me.A2M1TrafficTxt.Size = New System.Drawing.Size(94, 22)
        Me.A2M1TrafficTxt.TabIndex = 49
        Me.A2M1TrafficTxt.Text = "140000"
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.Location = New System.Drawing.Point(387, 70)
        Me.Label168.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(119, 17)
        Me.Label168.TabIndex = 48
        Me.Label168.Text = "Traffic Control ($)"
        '
        'A2M1AdminTxt
        '
        Me.A2M1AdminTxt.Location = New System.Drawing.Point(249, 65)
        Me.A2M1AdminTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A2M1AdminTxt.Name = "A2M1AdminTxt"
        Me.A2M1AdminTxt.Size = New System.Drawing.Size(105, 22)
        Me.A2M1AdminTxt.TabIndex = 47
        Me.A2M1AdminTxt.Text = "500000"
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.Location = New System.Drawing.Point(7, 65)
        Me.Label169.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(234, 17)
        Me.Label169.TabIndex = 46
        Me.Label169.Text = "Engineering and Contract Admin ($)"
        '
        'A2M1Desc
        '
        Me.A2M1Desc.Location = New System.Drawing.Point(98, 21)
    End Sub

End Class
