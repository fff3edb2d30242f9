Partial Class LifeCycleCost
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        '
        'A2M1Desc
        '
        Me.A2M1Desc.Name = "A2M1Desc"
        Me.A2M1Desc.Size = New System.Drawing.Size(320, 22)
        Me.A2M1Desc.TabIndex = 39
        Me.A2M1Desc.Text = "R1"
        '
        'A2M1UnitCostTxt
        '
        Me.A2M1UnitCostTxt.Location = New System.Drawing.Point(670, 18)
        Me.A2M1UnitCostTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A2M1UnitCostTxt.Name = "A2M1UnitCostTxt"
        Me.A2M1UnitCostTxt.Size = New System.Drawing.Size(140, 22)
        Me.A2M1UnitCostTxt.TabIndex = 36
        Me.A2M1UnitCostTxt.Text = "28"
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Location = New System.Drawing.Point(457, 21)
        Me.Label170.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(205, 17)
        Me.Label170.TabIndex = 35
        Me.Label170.Text = "Rehab/Recon Unit Cost ($/yd2)"
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.Location = New System.Drawing.Point(7, 26)
        Me.Label171.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(79, 17)
        Me.Label171.TabIndex = 34
        Me.Label171.Text = "Description"
        '
        'TabPageR22
        '
        Me.TabPageR22.Controls.Add(Me.A2M2GroupBox)
        Me.TabPageR22.Location = New System.Drawing.Point(4, 25)
        Me.TabPageR22.Name = "TabPageR22"
        Me.TabPageR22.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageR22.Size = New System.Drawing.Size(878, 129)
        Me.TabPageR22.TabIndex = 1
        Me.TabPageR22.UseVisualStyleBackColor = True
        '
        'A2M2GroupBox
        '
        Me.A2M2GroupBox.Controls.Add(Me.A2M2NumWorkDaysTxt)
        Me.A2M2GroupBox.Controls.Add(Me.Label172)
        Me.A2M2GroupBox.Controls.Add(Me.A2M2TrafficTxt)
        Me.A2M2GroupBox.Controls.Add(Me.Label173)
        Me.A2M2GroupBox.Controls.Add(Me.A2M2AdminTxt)
        Me.A2M2GroupBox.Controls.Add(Me.Label174)
        Me.A2M2GroupBox.Controls.Add(Me.A2M2Desc)
        Me.A2M2GroupBox.Controls.Add(Me.A2M2UnitCostTxt)
        Me.A2M2GroupBox.Controls.Add(Me.Label175)
        Me.A2M2GroupBox.Controls.Add(Me.Label176)
        Me.A2M2GroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.A2M2GroupBox.Location = New System.Drawing.Point(12, 11)
        Me.A2M2GroupBox.Name = "A2M2GroupBox"
        Me.A2M2GroupBox.Size = New System.Drawing.Size(860, 112)
        Me.A2M2GroupBox.TabIndex = 48
        Me.A2M2GroupBox.TabStop = False
        Me.A2M2GroupBox.Text = "Activity #2"
        '
        'A2M2NumWorkDaysTxt
        '
        Me.A2M2NumWorkDaysTxt.Location = New System.Drawing.Point(800, 74)
        Me.A2M2NumWorkDaysTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A2M2NumWorkDaysTxt.Name = "A2M2NumWorkDaysTxt"
        Me.A2M2NumWorkDaysTxt.Size = New System.Drawing.Size(49, 22)
        Me.A2M2NumWorkDaysTxt.TabIndex = 51
        Me.A2M2NumWorkDaysTxt.Text = "150"
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Location = New System.Drawing.Point(651, 79)
        Me.Label172.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(141, 17)
        Me.Label172.TabIndex = 50
        Me.Label172.Text = "Number of work days"
        '
        'A2M2TrafficTxt
        '
        Me.A2M2TrafficTxt.Location = New System.Drawing.Point(524, 72)
        Me.A2M2TrafficTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A2M2TrafficTxt.Name = "A2M2TrafficTxt"
        Me.A2M2TrafficTxt.Size = New System.Drawing.Size(94, 22)
        Me.A2M2TrafficTxt.TabIndex = 49
        Me.A2M2TrafficTxt.Text = "80000"
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Location = New System.Drawing.Point(398, 74)
        Me.Label173.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(119, 17)
        Me.Label173.TabIndex = 48
        Me.Label173.Text = "Traffic Control ($)"
        '
        'A2M2AdminTxt
        '
        Me.A2M2AdminTxt.Location = New System.Drawing.Point(264, 69)
        Me.A2M2AdminTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A2M2AdminTxt.Name = "A2M2AdminTxt"
        Me.A2M2AdminTxt.Size = New System.Drawing.Size(105, 22)
        Me.A2M2AdminTxt.TabIndex = 47
        Me.A2M2AdminTxt.Text = "350000"
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Location = New System.Drawing.Point(17, 72)
        Me.Label174.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(234, 17)
        Me.Label174.TabIndex = 46
        Me.Label174.Text = "Engineering and Contract Admin ($)"
        '
        'A2M2Desc
        '
        Me.A2M2Desc.Location = New System.Drawing.Point(105, 26)
        Me.A2M2Desc.Name = "A2M2Desc"
        Me.A2M2Desc.Size = New System.Drawing.Size(320, 22)
        Me.A2M2Desc.TabIndex = 39
        Me.A2M2Desc.Text = "R2"
        '
        'A2M2UnitCostTxt
        '
        Me.A2M2UnitCostTxt.Location = New System.Drawing.Point(704, 26)
        Me.A2M2UnitCostTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A2M2UnitCostTxt.Name = "A2M2UnitCostTxt"
        Me.A2M2UnitCostTxt.Size = New System.Drawing.Size(140, 22)
        Me.A2M2UnitCostTxt.TabIndex = 36
        Me.A2M2UnitCostTxt.Text = "17"
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Location = New System.Drawing.Point(480, 29)
        Me.Label175.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(205, 17)
        Me.Label175.TabIndex = 35
        Me.Label175.Text = "Rehab/Recon Unit Cost ($/yd2)"
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Location = New System.Drawing.Point(7, 26)
        Me.Label176.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(79, 17)
        Me.Label176.TabIndex = 34
        Me.Label176.Text = "Description"
        '
        'TabPageR23
        '
        Me.TabPageR23.Controls.Add(Me.A2M3GroupBox)
        Me.TabPageR23.Location = New System.Drawing.Point(4, 25)
        Me.TabPageR23.Name = "TabPageR23"
        Me.TabPageR23.Size = New System.Drawing.Size(878, 129)
        Me.TabPageR23.TabIndex = 2
        Me.TabPageR23.UseVisualStyleBackColor = True
        '
        'A2M3GroupBox
        '
        Me.A2M3GroupBox.Controls.Add(Me.A2M3NumWorkDaysTxt)
        Me.A2M3GroupBox.Controls.Add(Me.Label177)
        Me.A2M3GroupBox.Controls.Add(Me.A2M3TrafficTxt)
        Me.A2M3GroupBox.Controls.Add(Me.Label178)
        Me.A2M3GroupBox.Controls.Add(Me.A2M3AdminTxt)
        Me.A2M3GroupBox.Controls.Add(Me.Label179)
        Me.A2M3GroupBox.Controls.Add(Me.A2M3Desc)
        Me.A2M3GroupBox.Controls.Add(Me.A2M3UnitCostTxt)
        Me.A2M3GroupBox.Controls.Add(Me.Label180)
        Me.A2M3GroupBox.Controls.Add(Me.Label181)
        Me.A2M3GroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.A2M3GroupBox.Location = New System.Drawing.Point(10, 14)
        Me.A2M3GroupBox.Name = "A2M3GroupBox"
        Me.A2M3GroupBox.Size = New System.Drawing.Size(846, 108)
        Me.A2M3GroupBox.TabIndex = 49
        Me.A2M3GroupBox.TabStop = False
        Me.A2M3GroupBox.Text = "Activity #3"
        '
        'A2M3NumWorkDaysTxt
        '
        Me.A2M3NumWorkDaysTxt.Location = New System.Drawing.Point(790, 73)
        Me.A2M3NumWorkDaysTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A2M3NumWorkDaysTxt.Name = "A2M3NumWorkDaysTxt"
        Me.A2M3NumWorkDaysTxt.Size = New System.Drawing.Size(49, 22)
        Me.A2M3NumWorkDaysTxt.TabIndex = 45
        Me.A2M3NumWorkDaysTxt.Text = "150"
        '
        'Label177
        '
        Me.Label177.AutoSize = True
        Me.Label177.Location = New System.Drawing.Point(641, 78)
        Me.Label177.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(141, 17)
        Me.Label177.TabIndex = 44
        Me.Label177.Text = "Number of work days"
        '
        'A2M3TrafficTxt
        '
        Me.A2M3TrafficTxt.Location = New System.Drawing.Point(514, 71)
        Me.A2M3TrafficTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A2M3TrafficTxt.Name = "A2M3TrafficTxt"
        Me.A2M3TrafficTxt.Size = New System.Drawing.Size(94, 22)
        Me.A2M3TrafficTxt.TabIndex = 43
        Me.A2M3TrafficTxt.Text = "200000"
        '
        'Label178
        '
        Me.Label178.AutoSize = True
        Me.Label178.Location = New System.Drawing.Point(388, 73)
        Me.Label178.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(119, 17)
        Me.Label178.TabIndex = 42
        Me.Label178.Text = "Traffic Control ($)"
        '
        'A2M3AdminTxt
        '
        Me.A2M3AdminTxt.Location = New System.Drawing.Point(254, 68)
        Me.A2M3AdminTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A2M3AdminTxt.Name = "A2M3AdminTxt"
        Me.A2M3AdminTxt.Size = New System.Drawing.Size(105, 22)
        Me.A2M3AdminTxt.TabIndex = 41
        Me.A2M3AdminTxt.Text = "1500000"
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.Location = New System.Drawing.Point(7, 71)
        Me.Label179.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(234, 17)
        Me.Label179.TabIndex = 40
        Me.Label179.Text = "Engineering and Contract Admin ($)"
        '
        'A2M3Desc
        '
        Me.A2M3Desc.Location = New System.Drawing.Point(98, 21)
        Me.A2M3Desc.Name = "A2M3Desc"
        Me.A2M3Desc.Size = New System.Drawing.Size(320, 22)
        Me.A2M3Desc.TabIndex = 39
        Me.A2M3Desc.Text = "R3"
        '
        'A2M3UnitCostTxt
        '
        Me.A2M3UnitCostTxt.Location = New System.Drawing.Point(693, 22)
        Me.A2M3UnitCostTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A2M3UnitCostTxt.Name = "A2M3UnitCostTxt"
        Me.A2M3UnitCostTxt.Size = New System.Drawing.Size(140, 22)
        Me.A2M3UnitCostTxt.TabIndex = 36
        Me.A2M3UnitCostTxt.Text = "82"
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Location = New System.Drawing.Point(480, 24)
        Me.Label180.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(205, 17)
        Me.Label180.TabIndex = 35
        Me.Label180.Text = "Rehab/Recon Unit Cost ($/yd2)"
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Location = New System.Drawing.Point(7, 26)
        Me.Label181.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(79, 17)
        Me.Label181.TabIndex = 34
        Me.Label181.Text = "Description"
        '
        'TabPageR24
        '
        Me.TabPageR24.Controls.Add(Me.A2M4GroupBox)
        Me.TabPageR24.Location = New System.Drawing.Point(4, 25)
        Me.TabPageR24.Name = "TabPageR24"
        Me.TabPageR24.Size = New System.Drawing.Size(878, 129)
        Me.TabPageR24.TabIndex = 3
        Me.TabPageR24.UseVisualStyleBackColor = True
        '
        'A2M4GroupBox
        '
        Me.A2M4GroupBox.Controls.Add(Me.A2M4NumWorkDaysTxt)
        Me.A2M4GroupBox.Controls.Add(Me.Label182)
        Me.A2M4GroupBox.Controls.Add(Me.A2M4TrafficTxt)
        Me.A2M4GroupBox.Controls.Add(Me.Label183)
        Me.A2M4GroupBox.Controls.Add(Me.A2M4AdminTxt)
        Me.A2M4GroupBox.Controls.Add(Me.Label184)
        Me.A2M4GroupBox.Controls.Add(Me.A2M4Desc)
        Me.A2M4GroupBox.Controls.Add(Me.A2M4UnitCostTxt)
        Me.A2M4GroupBox.Controls.Add(Me.Label185)
        Me.A2M4GroupBox.Controls.Add(Me.Label186)
        Me.A2M4GroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.A2M4GroupBox.Location = New System.Drawing.Point(7, 13)
        Me.A2M4GroupBox.Name = "A2M4GroupBox"
        Me.A2M4GroupBox.Size = New System.Drawing.Size(859, 101)
        Me.A2M4GroupBox.TabIndex = 1
        Me.A2M4GroupBox.TabStop = False
        Me.A2M4GroupBox.Text = "Activity #4"
        '
        'A2M4NumWorkDaysTxt
        '
        Me.A2M4NumWorkDaysTxt.Location = New System.Drawing.Point(784, 67)
        Me.A2M4NumWorkDaysTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A2M4NumWorkDaysTxt.Name = "A2M4NumWorkDaysTxt"
        Me.A2M4NumWorkDaysTxt.Size = New System.Drawing.Size(49, 22)
        Me.A2M4NumWorkDaysTxt.TabIndex = 51
        Me.A2M4NumWorkDaysTxt.Text = "150"
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Location = New System.Drawing.Point(635, 70)
        Me.Label182.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(141, 17)
        Me.Label182.TabIndex = 50
        Me.Label182.Text = "Number of work days"
        '
        'A2M4TrafficTxt
        '
        Me.A2M4TrafficTxt.Location = New System.Drawing.Point(514, 65)
        Me.A2M4TrafficTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A2M4TrafficTxt.Name = "A2M4TrafficTxt"
        Me.A2M4TrafficTxt.Size = New System.Drawing.Size(94, 22)
        Me.A2M4TrafficTxt.TabIndex = 49
        Me.A2M4TrafficTxt.Text = "170000"
        '
        'Label183
        '
        Me.Label183.AutoSize = True
        Me.Label183.Location = New System.Drawing.Point(387, 68)
        Me.Label183.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(119, 17)
        Me.Label183.TabIndex = 48
        Me.Label183.Text = "Traffic Control ($)"
        '
        'A2M4AdminTxt
        '
        Me.A2M4AdminTxt.Location = New System.Drawing.Point(249, 60)
        Me.A2M4AdminTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A2M4AdminTxt.Name = "A2M4AdminTxt"
        Me.A2M4AdminTxt.Size = New System.Drawing.Size(105, 22)
        Me.A2M4AdminTxt.TabIndex = 47
        Me.A2M4AdminTxt.Text = "1100000"
        '
        'Label184
        '
        Me.Label184.AutoSize = True
        Me.Label184.Location = New System.Drawing.Point(7, 65)
        Me.Label184.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(234, 17)
        Me.Label184.TabIndex = 46
        Me.Label184.Text = "Engineering and Contract Admin ($)"
        '
        'A2M4Desc
        '
        Me.A2M4Desc.Location = New System.Drawing.Point(98, 21)
        Me.A2M4Desc.Name = "A2M4Desc"
        Me.A2M4Desc.Size = New System.Drawing.Size(320, 22)
        Me.A2M4Desc.TabIndex = 39
        Me.A2M4Desc.Text = "R4"
        '
        'A2M4UnitCostTxt
        '
        Me.A2M4UnitCostTxt.Location = New System.Drawing.Point(693, 16)
        Me.A2M4UnitCostTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A2M4UnitCostTxt.Name = "A2M4UnitCostTxt"
        Me.A2M4UnitCostTxt.Size = New System.Drawing.Size(140, 22)
        Me.A2M4UnitCostTxt.TabIndex = 36
        Me.A2M4UnitCostTxt.Text = "57"
        '
        'Label185
        '
        Me.Label185.AutoSize = True
        Me.Label185.Location = New System.Drawing.Point(480, 18)
        Me.Label185.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(205, 17)
        Me.Label185.TabIndex = 35
        Me.Label185.Text = "Rehab/Recon Unit Cost ($/yd2)"
        '
        'Label186
        '
        Me.Label186.AutoSize = True
        Me.Label186.Location = New System.Drawing.Point(7, 26)
        Me.Label186.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(79, 17)
        Me.Label186.TabIndex = 34
        Me.Label186.Text = "Description"
        '
        'TabPageR25
        '
        Me.TabPageR25.Controls.Add(Me.A2M5GroupBox)
        Me.TabPageR25.Location = New System.Drawing.Point(4, 25)
        Me.TabPageR25.Name = "TabPageR25"
        Me.TabPageR25.Size = New System.Drawing.Size(878, 129)
        Me.TabPageR25.TabIndex = 4
        Me.TabPageR25.UseVisualStyleBackColor = True
        '
        'A2M5GroupBox
        '
        Me.A2M5GroupBox.Controls.Add(Me.A2M5NumWorkDaysTxt)
        Me.A2M5GroupBox.Controls.Add(Me.Label187)
        Me.A2M5GroupBox.Controls.Add(Me.A2M5TrafficTxt)
        Me.A2M5GroupBox.Controls.Add(Me.Label188)
        Me.A2M5GroupBox.Controls.Add(Me.A2M5AdminTxt)
        Me.A2M5GroupBox.Controls.Add(Me.Label189)
        Me.A2M5GroupBox.Controls.Add(Me.A2M5Desc)
        Me.A2M5GroupBox.Controls.Add(Me.A2M5UnitCostTxt)
        Me.A2M5GroupBox.Controls.Add(Me.Label190)
        Me.A2M5GroupBox.Controls.Add(Me.Label191)
        Me.A2M5GroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.A2M5GroupBox.Location = New System.Drawing.Point(7, 14)
        Me.A2M5GroupBox.Name = "A2M5GroupBox"
        Me.A2M5GroupBox.Size = New System.Drawing.Size(859, 101)
        Me.A2M5GroupBox.TabIndex = 1
        Me.A2M5GroupBox.TabStop = False
        Me.A2M5GroupBox.Text = "Activity #5"
        '
        'A2M5NumWorkDaysTxt
        '
        Me.A2M5NumWorkDaysTxt.Location = New System.Drawing.Point(784, 67)
        Me.A2M5NumWorkDaysTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A2M5NumWorkDaysTxt.Name = "A2M5NumWorkDaysTxt"
        Me.A2M5NumWorkDaysTxt.Size = New System.Drawing.Size(49, 22)
        Me.A2M5NumWorkDaysTxt.TabIndex = 51
        Me.A2M5NumWorkDaysTxt.Text = "10"
        '
        'Label187
        '
        Me.Label187.AutoSize = True
        Me.Label187.Location = New System.Drawing.Point(635, 70)
        Me.Label187.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(141, 17)
        Me.Label187.TabIndex = 50
        Me.Label187.Text = "Number of work days"
        '
        'A2M5TrafficTxt
        '
        Me.A2M5TrafficTxt.Location = New System.Drawing.Point(514, 65)
        Me.A2M5TrafficTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A2M5TrafficTxt.Name = "A2M5TrafficTxt"
        Me.A2M5TrafficTxt.Size = New System.Drawing.Size(94, 22)
        Me.A2M5TrafficTxt.TabIndex = 49
        Me.A2M5TrafficTxt.Text = "500"
        '
        'Label188
        '
        Me.Label188.AutoSize = True
        Me.Label188.Location = New System.Drawing.Point(387, 68)
        Me.Label188.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(119, 17)
        Me.Label188.TabIndex = 48
        Me.Label188.Text = "Traffic Control ($)"
        '
        'A2M5AdminTxt
        '
        Me.A2M5AdminTxt.Location = New System.Drawing.Point(260, 65)
        Me.A2M5AdminTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A2M5AdminTxt.Name = "A2M5AdminTxt"
        Me.A2M5AdminTxt.Size = New System.Drawing.Size(105, 22)
        Me.A2M5AdminTxt.TabIndex = 47
        Me.A2M5AdminTxt.Text = "10000"
        '
        'Label189
        '
        Me.Label189.AutoSize = True
        Me.Label189.Location = New System.Drawing.Point(7, 65)
        Me.Label189.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(234, 17)
        Me.Label189.TabIndex = 46
        Me.Label189.Text = "Engineering and Contract Admin ($)"
        '
        'A2M5Desc
        '
        Me.A2M5Desc.Location = New System.Drawing.Point(98, 21)
        Me.A2M5Desc.Name = "A2M5Desc"
        Me.A2M5Desc.Size = New System.Drawing.Size(320, 22)
        Me.A2M5Desc.TabIndex = 39
        Me.A2M5Desc.Text = "R5"
        '
        'A2M5UnitCostTxt
        '
        Me.A2M5UnitCostTxt.Location = New System.Drawing.Point(693, 16)
        Me.A2M5UnitCostTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A2M5UnitCostTxt.Name = "A2M5UnitCostTxt"
        Me.A2M5UnitCostTxt.Size = New System.Drawing.Size(140, 22)
        Me.A2M5UnitCostTxt.TabIndex = 36
        Me.A2M5UnitCostTxt.Text = "50"
        '
        'Label190
        '
        Me.Label190.AutoSize = True
        Me.Label190.Location = New System.Drawing.Point(480, 18)
        Me.Label190.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(205, 17)
        Me.Label190.TabIndex = 35
        Me.Label190.Text = "Rehab/Recon Unit Cost ($/yd2)"
        '
        'Label191
        '
        Me.Label191.AutoSize = True
        Me.Label191.Location = New System.Drawing.Point(7, 26)
        Me.Label191.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(79, 17)
        Me.Label191.TabIndex = 34
        Me.Label191.Text = "Description"
        '
        'A2NumMaintMethodCombo
        '
        Me.A2NumMaintMethodCombo.FormattingEnabled = True
        Me.A2NumMaintMethodCombo.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.A2NumMaintMethodCombo.Location = New System.Drawing.Point(402, 162)
        Me.A2NumMaintMethodCombo.Name = "A2NumMaintMethodCombo"
        Me.A2NumMaintMethodCombo.Size = New System.Drawing.Size(39, 24)
        Me.A2NumMaintMethodCombo.TabIndex = 65
        Me.A2NumMaintMethodCombo.Text = "1"
        '
        'Label267
        '
        Me.Label267.AutoSize = True
        Me.Label267.Location = New System.Drawing.Point(11, 169)
        Me.Label267.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label267.Name = "Label267"
        Me.Label267.Size = New System.Drawing.Size(377, 17)
        Me.Label267.TabIndex = 64
        Me.Label267.Text = "Number of Rehabilitation/Reconstruction activities involved"
        '
        'SavageTxt2
        '
        Me.SavageTxt2.Location = New System.Drawing.Point(128, 366)
        Me.SavageTxt2.Margin = New System.Windows.Forms.Padding(4)
        Me.SavageTxt2.Name = "SavageTxt2"
        Me.SavageTxt2.Size = New System.Drawing.Size(135, 22)
        Me.SavageTxt2.TabIndex = 50
        Me.SavageTxt2.Text = "5113000"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(12, 369)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(113, 17)
        Me.Label27.TabIndex = 49
        Me.Label27.Text = "Salvage Cost ($)"
        '
        'GroupBox41
        '
        Me.GroupBox41.Controls.Add(Me.NCDescTxt2)
        Me.GroupBox41.Controls.Add(Me.NCDescLbl2)
        Me.GroupBox41.Controls.Add(Me.NCTrafficTxt2)
        Me.GroupBox41.Controls.Add(Me.NCTrafficLbl2)
        Me.GroupBox41.Controls.Add(Me.NCAdminTxt2)
        Me.GroupBox41.Controls.Add(Me.NCAdminLbl2)
        Me.GroupBox41.Controls.Add(Me.NCWorkDayTxt2)
        Me.GroupBox41.Controls.Add(Me.Label25)
        Me.GroupBox41.Controls.Add(Me.NCWorkDayLbl2)
        Me.GroupBox41.Controls.Add(Me.NCUnitCostTxt2)
        Me.GroupBox41.Controls.Add(Me.NCUnitCostLbl2)
        Me.GroupBox41.Controls.Add(Me.NoNCRadio2)
        Me.GroupBox41.Controls.Add(Me.YesNCRadio2)
        Me.GroupBox41.Location = New System.Drawing.Point(10, 21)
        Me.GroupBox41.Name = "GroupBox41"
        Me.GroupBox41.Size = New System.Drawing.Size(883, 135)
        Me.GroupBox41.TabIndex = 66
        Me.GroupBox41.TabStop = False
        Me.GroupBox41.Text = "Initial Construction"
        '
        'NCDescTxt2
        '
        Me.NCDescTxt2.Location = New System.Drawing.Point(98, 54)
        Me.NCDescTxt2.Name = "NCDescTxt2"
        Me.NCDescTxt2.Size = New System.Drawing.Size(385, 22)
        Me.NCDescTxt2.TabIndex = 65
        Me.NCDescTxt2.Text = "R1"
        '
        'NCDescLbl2
        '
        Me.NCDescLbl2.AutoSize = True
        Me.NCDescLbl2.Location = New System.Drawing.Point(12, 57)
        Me.NCDescLbl2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NCDescLbl2.Name = "NCDescLbl2"
        Me.NCDescLbl2.Size = New System.Drawing.Size(79, 17)
        Me.NCDescLbl2.TabIndex = 64
        Me.NCDescLbl2.Text = "Description"
        '
        'NCTrafficTxt2
        '
        Me.NCTrafficTxt2.Location = New System.Drawing.Point(512, 94)
        Me.NCTrafficTxt2.Margin = New System.Windows.Forms.Padding(4)
        Me.NCTrafficTxt2.Name = "NCTrafficTxt2"
        Me.NCTrafficTxt2.Size = New System.Drawing.Size(94, 22)
        Me.NCTrafficTxt2.TabIndex = 63
        Me.NCTrafficTxt2.Text = "170000"
        '
        'NCTrafficLbl2
        '
        Me.NCTrafficLbl2.AutoSize = True
        Me.NCTrafficLbl2.Location = New System.Drawing.Point(385, 99)
        Me.NCTrafficLbl2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NCTrafficLbl2.Name = "NCTrafficLbl2"
        Me.NCTrafficLbl2.Size = New System.Drawing.Size(119, 17)
        Me.NCTrafficLbl2.TabIndex = 62
        Me.NCTrafficLbl2.Text = "Traffic Control ($)"
        '
        'NCAdminTxt2
        '
        Me.NCAdminTxt2.Location = New System.Drawing.Point(249, 96)
        Me.NCAdminTxt2.Margin = New System.Windows.Forms.Padding(4)
        Me.NCAdminTxt2.Name = "NCAdminTxt2"
        Me.NCAdminTxt2.Size = New System.Drawing.Size(105, 22)
        Me.NCAdminTxt2.TabIndex = 61
        Me.NCAdminTxt2.Text = "900000"
        '
        'NCAdminLbl2
        '
        Me.NCAdminLbl2.AutoSize = True
        Me.NCAdminLbl2.Location = New System.Drawing.Point(7, 99)
        Me.NCAdminLbl2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NCAdminLbl2.Name = "NCAdminLbl2"
        Me.NCAdminLbl2.Size = New System.Drawing.Size(234, 17)
        Me.NCAdminLbl2.TabIndex = 60
        Me.NCAdminLbl2.Text = "Engineering and Contract Admin ($)"
        '
        'NCWorkDayTxt2
        '
        Me.NCWorkDayTxt2.Location = New System.Drawing.Point(802, 92)
        Me.NCWorkDayTxt2.Margin = New System.Windows.Forms.Padding(4)
        Me.NCWorkDayTxt2.Name = "NCWorkDayTxt2"
        Me.NCWorkDayTxt2.Size = New System.Drawing.Size(49, 22)
        Me.NCWorkDayTxt2.TabIndex = 59
        Me.NCWorkDayTxt2.Text = "200"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(9, 30)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(279, 17)
        Me.Label25.TabIndex = 22
        Me.Label25.Text = "New construction required in the first year?"
        '
        'NCWorkDayLbl2
        '
        Me.NCWorkDayLbl2.AutoSize = True
        Me.NCWorkDayLbl2.Location = New System.Drawing.Point(653, 97)
        Me.NCWorkDayLbl2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NCWorkDayLbl2.Name = "NCWorkDayLbl2"
        Me.NCWorkDayLbl2.Size = New System.Drawing.Size(141, 17)
        Me.NCWorkDayLbl2.TabIndex = 58
        Me.NCWorkDayLbl2.Text = "Number of work days"
        '
        'NCUnitCostTxt2
        '
        Me.NCUnitCostTxt2.Location = New System.Drawing.Point(766, 54)
        Me.NCUnitCostTxt2.Margin = New System.Windows.Forms.Padding(4)
        Me.NCUnitCostTxt2.Name = "NCUnitCostTxt2"
        Me.NCUnitCostTxt2.Size = New System.Drawing.Size(85, 22)
        Me.NCUnitCostTxt2.TabIndex = 37
        Me.NCUnitCostTxt2.Text = "49"
        Me.NCUnitCostTxt2.Visible = False
        '
        'NCUnitCostLbl2
        '
        Me.NCUnitCostLbl2.AutoSize = True
        Me.NCUnitCostLbl2.Location = New System.Drawing.Point(525, 57)
        Me.NCUnitCostLbl2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NCUnitCostLbl2.Name = "NCUnitCostLbl2"
        Me.NCUnitCostLbl2.Size = New System.Drawing.Size(228, 17)
        Me.NCUnitCostLbl2.TabIndex = 36
        Me.NCUnitCostLbl2.Text = "New Construction Unit Cost ($/yd2)"
        Me.NCUnitCostLbl2.Visible = False
        '
        'NoNCRadio2
        '
        Me.NoNCRadio2.AutoSize = True
        Me.NoNCRadio2.Location = New System.Drawing.Point(370, 27)
        Me.NoNCRadio2.Name = "NoNCRadio2"
        Me.NoNCRadio2.Size = New System.Drawing.Size(47, 21)
        Me.NoNCRadio2.TabIndex = 26
        Me.NoNCRadio2.Text = "No"
        Me.NoNCRadio2.UseVisualStyleBackColor = True
        '
        'YesNCRadio2
        '
        Me.YesNCRadio2.AutoSize = True
        Me.YesNCRadio2.Checked = True
        Me.YesNCRadio2.Location = New System.Drawing.Point(306, 26)
        Me.YesNCRadio2.Name = "YesNCRadio2"
        Me.YesNCRadio2.Size = New System.Drawing.Size(53, 21)
        Me.YesNCRadio2.TabIndex = 25
        Me.YesNCRadio2.TabStop = True
        Me.YesNCRadio2.Text = "Yes"
        Me.YesNCRadio2.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.GroupBoxA3)
        Me.TabPage8.Location = New System.Drawing.Point(4, 25)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(922, 423)
        Me.TabPage8.TabIndex = 2
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'GroupBoxA3
        '
        Me.GroupBoxA3.Controls.Add(Me.A3NumMaintMethodCombo)
        Me.GroupBoxA3.Controls.Add(Me.Label268)
        Me.GroupBoxA3.Controls.Add(Me.A3MaintTabControl)
        Me.GroupBoxA3.Controls.Add(Me.Label35)
        Me.GroupBoxA3.Controls.Add(Me.SavageTxt3)
        Me.GroupBoxA3.Controls.Add(Me.GroupBox42)
        Me.GroupBoxA3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBoxA3.Location = New System.Drawing.Point(12, 14)
        Me.GroupBoxA3.Name = "GroupBoxA3"
        Me.GroupBoxA3.Size = New System.Drawing.Size(901, 406)
        Me.GroupBoxA3.TabIndex = 63
        Me.GroupBoxA3.TabStop = False
        Me.GroupBoxA3.Text = "ALTERNATIVE INFORMATION"
        '
        'A3NumMaintMethodCombo
        '
        Me.A3NumMaintMethodCombo.FormattingEnabled = True
        Me.A3NumMaintMethodCombo.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.A3NumMaintMethodCombo.Location = New System.Drawing.Point(393, 165)
        Me.A3NumMaintMethodCombo.Name = "A3NumMaintMethodCombo"
        Me.A3NumMaintMethodCombo.Size = New System.Drawing.Size(39, 24)
        Me.A3NumMaintMethodCombo.TabIndex = 68
        Me.A3NumMaintMethodCombo.Text = "1"
        '
        'Label268
        '
        Me.Label268.AutoSize = True
        Me.Label268.Location = New System.Drawing.Point(10, 172)
        Me.Label268.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label268.Name = "Label268"
        Me.Label268.Size = New System.Drawing.Size(377, 17)
        Me.Label268.TabIndex = 67
        Me.Label268.Text = "Number of Rehabilitation/Reconstruction activities involved"
        '
        'A3MaintTabControl
        '
        Me.A3MaintTabControl.Controls.Add(Me.TabPageR31)
        Me.A3MaintTabControl.Controls.Add(Me.TabPageR32)
        Me.A3MaintTabControl.Controls.Add(Me.TabPageR33)
        Me.A3MaintTabControl.Controls.Add(Me.TabPageR34)
        Me.A3MaintTabControl.Controls.Add(Me.TabPageR35)
        Me.A3MaintTabControl.Location = New System.Drawing.Point(7, 201)
        Me.A3MaintTabControl.Name = "A3MaintTabControl"
        Me.A3MaintTabControl.SelectedIndex = 0
        Me.A3MaintTabControl.Size = New System.Drawing.Size(883, 169)
        Me.A3MaintTabControl.TabIndex = 66
        '
        'TabPageR31
        '
        Me.TabPageR31.Controls.Add(Me.GroupBox25)
        Me.TabPageR31.Location = New System.Drawing.Point(4, 25)
        Me.TabPageR31.Name = "TabPageR31"
        Me.TabPageR31.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageR31.Size = New System.Drawing.Size(875, 140)
        Me.TabPageR31.TabIndex = 0
        Me.TabPageR31.Text = "R1"
        Me.TabPageR31.UseVisualStyleBackColor = True
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.A3M1NumWorkDaysTxt)
        Me.GroupBox25.Controls.Add(Me.Label192)
        Me.GroupBox25.Controls.Add(Me.A3M1TrafficTxt)
        Me.GroupBox25.Controls.Add(Me.Label193)
        Me.GroupBox25.Controls.Add(Me.A3M1AdminTxt)
        Me.GroupBox25.Controls.Add(Me.Label194)
        Me.GroupBox25.Controls.Add(Me.A3M1Desc)
        Me.GroupBox25.Controls.Add(Me.A3M1UnitCostTxt)
        Me.GroupBox25.Controls.Add(Me.Label195)
        Me.GroupBox25.Controls.Add(Me.Label196)
        Me.GroupBox25.Location = New System.Drawing.Point(10, 19)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(847, 101)
        Me.GroupBox25.TabIndex = 0
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Activity #1"
        '
        'A3M1NumWorkDaysTxt
        '
        Me.A3M1NumWorkDaysTxt.Location = New System.Drawing.Point(776, 67)
        Me.A3M1NumWorkDaysTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A3M1NumWorkDaysTxt.Name = "A3M1NumWorkDaysTxt"
        Me.A3M1NumWorkDaysTxt.Size = New System.Drawing.Size(49, 22)
        Me.A3M1NumWorkDaysTxt.TabIndex = 51
        Me.A3M1NumWorkDaysTxt.Text = "150"
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.Location = New System.Drawing.Point(627, 70)
        Me.Label192.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(141, 17)
        Me.Label192.TabIndex = 50
        Me.Label192.Text = "Number of work days"
        '
        'A3M1TrafficTxt
        '
        Me.A3M1TrafficTxt.Location = New System.Drawing.Point(514, 67)
        Me.A3M1TrafficTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A3M1TrafficTxt.Name = "A3M1TrafficTxt"
        Me.A3M1TrafficTxt.Size = New System.Drawing.Size(94, 22)
        Me.A3M1TrafficTxt.TabIndex = 49
        Me.A3M1TrafficTxt.Text = "140000"
        '
        'Label193
        '
        Me.Label193.AutoSize = True
        Me.Label193.Location = New System.Drawing.Point(387, 70)
        Me.Label193.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(119, 17)
        Me.Label193.TabIndex = 48
        Me.Label193.Text = "Traffic Control ($)"
        '
        'A3M1AdminTxt
        '
        Me.A3M1AdminTxt.Location = New System.Drawing.Point(249, 65)
        Me.A3M1AdminTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A3M1AdminTxt.Name = "A3M1AdminTxt"
        Me.A3M1AdminTxt.Size = New System.Drawing.Size(105, 22)
        Me.A3M1AdminTxt.TabIndex = 47
        Me.A3M1AdminTxt.Text = "500000"
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.Location = New System.Drawing.Point(7, 65)
        Me.Label194.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(234, 17)
        Me.Label194.TabIndex = 46
        Me.Label194.Text = "Engineering and Contract Admin ($)"
        '
        'A3M1Desc
        '
        Me.A3M1Desc.Location = New System.Drawing.Point(98, 21)
        Me.A3M1Desc.Name = "A3M1Desc"
        Me.A3M1Desc.Size = New System.Drawing.Size(320, 22)
        Me.A3M1Desc.TabIndex = 39
        Me.A3M1Desc.Text = "R1"
        '
        'A3M1UnitCostTxt
        '
        Me.A3M1UnitCostTxt.Location = New System.Drawing.Point(670, 18)
        Me.A3M1UnitCostTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A3M1UnitCostTxt.Name = "A3M1UnitCostTxt"
        Me.A3M1UnitCostTxt.Size = New System.Drawing.Size(140, 22)
        Me.A3M1UnitCostTxt.TabIndex = 36
        Me.A3M1UnitCostTxt.Text = "28"
        '
        'Label195
        '
        Me.Label195.AutoSize = True
        Me.Label195.Location = New System.Drawing.Point(457, 21)
        Me.Label195.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(205, 17)
        Me.Label195.TabIndex = 35
        Me.Label195.Text = "Rehab/Recon Unit Cost ($/yd2)"
        '
        'Label196
        '
        Me.Label196.AutoSize = True
        Me.Label196.Location = New System.Drawing.Point(7, 26)
        Me.Label196.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(79, 17)
        Me.Label196.TabIndex = 34
        Me.Label196.Text = "Description"
        '
        'TabPageR32
        '
        Me.TabPageR32.Controls.Add(Me.GroupBox26)
        Me.TabPageR32.Location = New System.Drawing.Point(4, 25)
        Me.TabPageR32.Name = "TabPageR32"
        Me.TabPageR32.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageR32.Size = New System.Drawing.Size(875, 140)
        Me.TabPageR32.TabIndex = 1
        Me.TabPageR32.UseVisualStyleBackColor = True
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.A3M2NumWorkDaysTxt)
        Me.GroupBox26.Controls.Add(Me.Label197)
        Me.GroupBox26.Controls.Add(Me.A3M2TrafficTxt)
        Me.GroupBox26.Controls.Add(Me.Label198)
        Me.GroupBox26.Controls.Add(Me.A3M2AdminTxt)
        Me.GroupBox26.Controls.Add(Me.Label199)
        Me.GroupBox26.Controls.Add(Me.A3M2Desc)
        Me.GroupBox26.Controls.Add(Me.A3M2UnitCostTxt)
        Me.GroupBox26.Controls.Add(Me.Label200)
        Me.GroupBox26.Controls.Add(Me.Label201)
        Me.GroupBox26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox26.Location = New System.Drawing.Point(9, 22)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(860, 112)
        Me.GroupBox26.TabIndex = 48
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Activity #2"
        '
        'A3M2NumWorkDaysTxt
        '
        Me.A3M2NumWorkDaysTxt.Location = New System.Drawing.Point(800, 74)
        Me.A3M2NumWorkDaysTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A3M2NumWorkDaysTxt.Name = "A3M2NumWorkDaysTxt"
        Me.A3M2NumWorkDaysTxt.Size = New System.Drawing.Size(49, 22)
        Me.A3M2NumWorkDaysTxt.TabIndex = 51
        Me.A3M2NumWorkDaysTxt.Text = "150"
        '
        'Label197
        '
        Me.Label197.AutoSize = True
        Me.Label197.Location = New System.Drawing.Point(651, 79)
        Me.Label197.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(141, 17)
        Me.Label197.TabIndex = 50
        Me.Label197.Text = "Number of work days"
        '
        'A3M2TrafficTxt
        '
        Me.A3M2TrafficTxt.Location = New System.Drawing.Point(524, 72)
        Me.A3M2TrafficTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A3M2TrafficTxt.Name = "A3M2TrafficTxt"
        Me.A3M2TrafficTxt.Size = New System.Drawing.Size(94, 22)
        Me.A3M2TrafficTxt.TabIndex = 49
        Me.A3M2TrafficTxt.Text = "80000"
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.Location = New System.Drawing.Point(398, 74)
        Me.Label198.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(119, 17)
        Me.Label198.TabIndex = 48
        Me.Label198.Text = "Traffic Control ($)"
        '
        'A3M2AdminTxt
        '
        Me.A3M2AdminTxt.Location = New System.Drawing.Point(264, 69)
        Me.A3M2AdminTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A3M2AdminTxt.Name = "A3M2AdminTxt"
        Me.A3M2AdminTxt.Size = New System.Drawing.Size(105, 22)
        Me.A3M2AdminTxt.TabIndex = 47
        Me.A3M2AdminTxt.Text = "350000"
        '
        'Label199
        '
        Me.Label199.AutoSize = True
        Me.Label199.Location = New System.Drawing.Point(17, 72)
        Me.Label199.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(234, 17)
        Me.Label199.TabIndex = 46
        Me.Label199.Text = "Engineering and Contract Admin ($)"
        '
        'A3M2Desc
        '
        Me.A3M2Desc.Location = New System.Drawing.Point(105, 26)
        Me.A3M2Desc.Name = "A3M2Desc"
        Me.A3M2Desc.Size = New System.Drawing.Size(320, 22)
        Me.A3M2Desc.TabIndex = 39
        Me.A3M2Desc.Text = "R2"
        '
        'A3M2UnitCostTxt
        '
        Me.A3M2UnitCostTxt.Location = New System.Drawing.Point(693, 16)
        Me.A3M2UnitCostTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.A3M2UnitCostTxt.Name = "A3M2UnitCostTxt"
        Me.A3M2UnitCostTxt.Size = New System.Drawing.Size(140, 22)
        Me.A3M2UnitCostTxt.TabIndex = 36
        Me.A3M2UnitCostTxt.Text = "17"
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.Location = New System.Drawing.Point(480, 19)
        Me.Label200.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(205, 17)
        Me.Label200.TabIndex = 35
        Me.Label200.Text = "Rehab/Recon Unit Cost ($/yd2)"
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.Location = New System.Drawing.Point(7, 26)
        Me.Label201.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label201.Name = "Label201"
    End Sub

End Class
