Partial Class LifeCycleCost
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label83)
        Me.GroupBox8.Controls.Add(Me.TextBox32)
        Me.GroupBox8.Controls.Add(Me.Label84)
        Me.GroupBox8.Controls.Add(Me.ComboBox5)
        Me.GroupBox8.Controls.Add(Me.Label85)
        Me.GroupBox8.ForeColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.GroupBox8.Location = New System.Drawing.Point(12, 14)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(877, 157)
        Me.GroupBox8.TabIndex = 63
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "ALTERNATIVE INFORMATION"
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(642, 106)
        Me.TextBox28.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(85, 22)
        Me.TextBox28.TabIndex = 37
        Me.TextBox28.Text = "10"
        Me.TextBox28.Visible = False
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(437, 109)
        Me.Label79.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(197, 17)
        Me.Label79.TabIndex = 36
        Me.Label79.Text = "Construction Unit Cost ($/yd2)"
        Me.Label79.Visible = False
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(385, 70)
        Me.Label80.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(119, 17)
        Me.Label80.TabIndex = 18
        Me.Label80.Text = "Traffic Control ($)"
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Checked = True
        Me.RadioButton9.Location = New System.Drawing.Point(360, 109)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(47, 21)
        Me.RadioButton9.TabIndex = 26
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Text = "No"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(301, 109)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(53, 21)
        Me.RadioButton10.TabIndex = 25
        Me.RadioButton10.Text = "Yes"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(249, 67)
        Me.TextBox29.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(105, 22)
        Me.TextBox29.TabIndex = 17
        Me.TextBox29.Text = "10"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(7, 109)
        Me.Label81.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(279, 17)
        Me.Label81.TabIndex = 22
        Me.Label81.Text = "New construction required in the first year?"
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(512, 67)
        Me.TextBox30.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(94, 22)
        Me.TextBox30.TabIndex = 19
        Me.TextBox30.Text = "10"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(7, 70)
        Me.Label82.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(234, 17)
        Me.Label82.TabIndex = 14
        Me.Label82.Text = "Engineering and Contract Admin ($)"
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(735, 65)
        Me.TextBox31.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(135, 22)
        Me.TextBox31.TabIndex = 50
        Me.TextBox31.Text = "10"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(639, 72)
        Me.Label83.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(91, 17)
        Me.Label83.TabIndex = 49
        Me.Label83.Text = "Salvage Cost"
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(362, 23)
        Me.TextBox32.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(49, 22)
        Me.TextBox32.TabIndex = 38
        Me.TextBox32.Text = "10"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(213, 28)
        Me.Label84.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(141, 17)
        Me.Label84.TabIndex = 37
        Me.Label84.Text = "Number of work days"
        '
        'ComboBox5
        '
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Items.AddRange(New Object() {"Day", "Night"})
        Me.ComboBox5.Location = New System.Drawing.Point(97, 28)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(65, 24)
        Me.ComboBox5.TabIndex = 45
        Me.ComboBox5.TabStop = False
        Me.ComboBox5.Text = "Day"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(7, 31)
        Me.Label85.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(83, 17)
        Me.Label85.TabIndex = 44
        Me.Label85.Text = "Work Hours"
        '
        'ComboBox6
        '
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.ComboBox6.Location = New System.Drawing.Point(281, 339)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(41, 24)
        Me.ComboBox6.TabIndex = 23
        Me.ComboBox6.Text = "2"
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage17)
        Me.TabControl3.Controls.Add(Me.TabPage18)
        Me.TabControl3.Controls.Add(Me.TabPage19)
        Me.TabControl3.Location = New System.Drawing.Point(13, 164)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(909, 169)
        Me.TabControl3.TabIndex = 63
        '
        'TabPage17
        '
        Me.TabPage17.Controls.Add(Me.GroupBox9)
        Me.TabPage17.Location = New System.Drawing.Point(4, 25)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage17.Size = New System.Drawing.Size(901, 140)
        Me.TabPage17.TabIndex = 0
        Me.TabPage17.Text = "M1"
        Me.TabPage17.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.TextBox33)
        Me.GroupBox9.Controls.Add(Me.TextBox34)
        Me.GroupBox9.Controls.Add(Me.Label86)
        Me.GroupBox9.Controls.Add(Me.Label87)
        Me.GroupBox9.Location = New System.Drawing.Point(23, 26)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(842, 59)
        Me.GroupBox9.TabIndex = 0
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Maintenance Activity #1"
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(98, 21)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(320, 22)
        Me.TextBox33.TabIndex = 39
        Me.TextBox33.Text = "M1 Desc Here"
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(693, 16)
        Me.TextBox34.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(140, 22)
        Me.TextBox34.TabIndex = 36
        Me.TextBox34.Text = "1"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(494, 18)
        Me.Label86.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(199, 17)
        Me.Label86.TabIndex = 35
        Me.Label86.Text = "Maintenance Unit Cost ($/yd2)"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(7, 26)
        Me.Label87.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(79, 17)
        Me.Label87.TabIndex = 34
        Me.Label87.Text = "Description"
        '
        'TabPage18
        '
        Me.TabPage18.Controls.Add(Me.GroupBox10)
        Me.TabPage18.Location = New System.Drawing.Point(4, 25)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage18.Size = New System.Drawing.Size(901, 140)
        Me.TabPage18.TabIndex = 1
        Me.TabPage18.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.TextBox35)
        Me.GroupBox10.Controls.Add(Me.TextBox36)
        Me.GroupBox10.Controls.Add(Me.Label88)
        Me.GroupBox10.Controls.Add(Me.Label89)
        Me.GroupBox10.ForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.GroupBox10.Location = New System.Drawing.Point(6, 22)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(842, 61)
        Me.GroupBox10.TabIndex = 48
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Maintenance Activity #2"
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(105, 26)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(320, 22)
        Me.TextBox35.TabIndex = 39
        Me.TextBox35.Text = "M2 Desc Here"
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(693, 16)
        Me.TextBox36.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(140, 22)
        Me.TextBox36.TabIndex = 36
        Me.TextBox36.Text = "2"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(494, 18)
        Me.Label88.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(199, 17)
        Me.Label88.TabIndex = 35
        Me.Label88.Text = "Maintenance Unit Cost ($/yd2)"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(7, 26)
        Me.Label89.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(79, 17)
        Me.Label89.TabIndex = 34
        Me.Label89.Text = "Description"
        '
        'TabPage19
        '
        Me.TabPage19.Controls.Add(Me.GroupBox11)
        Me.TabPage19.Location = New System.Drawing.Point(4, 25)
        Me.TabPage19.Name = "TabPage19"
        Me.TabPage19.Size = New System.Drawing.Size(901, 140)
        Me.TabPage19.TabIndex = 2
        Me.TabPage19.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.TextBox4)
        Me.GroupBox11.Controls.Add(Me.Label36)
        Me.GroupBox11.Controls.Add(Me.TextBox5)
        Me.GroupBox11.Controls.Add(Me.Label90)
        Me.GroupBox11.Controls.Add(Me.TextBox37)
        Me.GroupBox11.Controls.Add(Me.Label91)
        Me.GroupBox11.Controls.Add(Me.TextBox38)
        Me.GroupBox11.Controls.Add(Me.TextBox39)
        Me.GroupBox11.Controls.Add(Me.Label92)
        Me.GroupBox11.Controls.Add(Me.Label93)
        Me.GroupBox11.ForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.GroupBox11.Location = New System.Drawing.Point(10, 14)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(872, 108)
        Me.GroupBox11.TabIndex = 49
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Maintenance Activity #3"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(388, 73)
        Me.Label90.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(119, 17)
        Me.Label90.TabIndex = 42
        Me.Label90.Text = "Traffic Control ($)"
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(254, 68)
        Me.TextBox37.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(105, 22)
        Me.TextBox37.TabIndex = 41
        Me.TextBox37.Text = "10"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(7, 71)
        Me.Label91.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(234, 17)
        Me.Label91.TabIndex = 40
        Me.Label91.Text = "Engineering and Contract Admin ($)"
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(98, 21)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(320, 22)
        Me.TextBox38.TabIndex = 39
        Me.TextBox38.Text = "M3 Desc Here"
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(693, 16)
        Me.TextBox39.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(140, 22)
        Me.TextBox39.TabIndex = 36
        Me.TextBox39.Text = "3"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(494, 18)
        Me.Label92.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(199, 17)
        Me.Label92.TabIndex = 35
        Me.Label92.Text = "Maintenance Unit Cost ($/yd2)"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(7, 26)
        Me.Label93.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(79, 17)
        Me.Label93.TabIndex = 34
        Me.Label93.Text = "Description"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(755, 602)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(171, 33)
        Me.Button2.TabIndex = 36
        Me.Button2.Text = "Create Worksheets"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(14, 338)
        Me.Label94.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(260, 17)
        Me.Label94.TabIndex = 19
        Me.Label94.Text = "Number of Alternative Pavement Design"
        '
        'ComboBox7
        '
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Items.AddRange(New Object() {"1", "2", "3"})
        Me.ComboBox7.Location = New System.Drawing.Point(293, 134)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(39, 24)
        Me.ComboBox7.TabIndex = 47
        Me.ComboBox7.Text = "3"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(13, 134)
        Me.Label95.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(273, 17)
        Me.Label95.TabIndex = 46
        Me.Label95.Text = "Number of maintenance activities involved"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.ComboBox8)
        Me.GroupBox12.Controls.Add(Me.Label96)
        Me.GroupBox12.Controls.Add(Me.ComboBox9)
        Me.GroupBox12.Controls.Add(Me.Label97)
        Me.GroupBox12.Controls.Add(Me.TextBox40)
        Me.GroupBox12.Controls.Add(Me.Label98)
        Me.GroupBox12.Controls.Add(Me.RadioButton11)
        Me.GroupBox12.Controls.Add(Me.RadioButton12)
        Me.GroupBox12.Controls.Add(Me.Label99)
        Me.GroupBox12.Controls.Add(Me.TextBox41)
        Me.GroupBox12.Controls.Add(Me.Label100)
        Me.GroupBox12.Controls.Add(Me.TextBox42)
        Me.GroupBox12.Controls.Add(Me.Label101)
        Me.GroupBox12.Location = New System.Drawing.Point(13, 23)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(913, 94)
        Me.GroupBox12.TabIndex = 34
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "PROJECT INFORMATION"
        '
        'ComboBox8
        '
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.ComboBox8.Location = New System.Drawing.Point(785, 21)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(62, 24)
        Me.ComboBox8.TabIndex = 52
        Me.ComboBox8.Text = "4"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(629, 26)
        Me.Label96.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(123, 17)
        Me.Label96.TabIndex = 34
        Me.Label96.Text = "Discount Rate (%)"
        '
        'ComboBox9
        '
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Items.AddRange(New Object() {"5", "10", "15", "20", "25", "30", "35", "40", "45", "50"})
        Me.ComboBox9.Location = New System.Drawing.Point(786, 57)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(61, 24)
        Me.ComboBox9.TabIndex = 33
        Me.ComboBox9.Text = "25"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(629, 62)
        Me.Label97.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(154, 17)
        Me.Label97.TabIndex = 32
        Me.Label97.Text = "Analysis Period (years)"
        '
        'TextBox40
        '
        Me.TextBox40.Location = New System.Drawing.Point(398, 21)
        Me.TextBox40.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(123, 22)
        Me.TextBox40.TabIndex = 27
        Me.TextBox40.Text = "1000"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(345, 24)
        Me.Label98.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(45, 17)
        Me.Label98.TabIndex = 26
        Me.Label98.Text = "AADT"
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(521, 60)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(68, 21)
        Me.RadioButton11.TabIndex = 25
        Me.RadioButton11.Text = "Urban"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Checked = True
        Me.RadioButton12.Location = New System.Drawing.Point(452, 60)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(63, 21)
        Me.RadioButton12.TabIndex = 24
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Text = "Rural"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(345, 59)
        Me.Label99.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(100, 17)
        Me.Label99.TabIndex = 21
        Me.Label99.Text = "Project Setting"
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(217, 19)
        Me.TextBox41.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(102, 22)
        Me.TextBox41.TabIndex = 18
        Me.TextBox41.Text = "25"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(11, 55)
        Me.Label100.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(180, 17)
        Me.Label100.TabIndex = 17
        Me.Label100.Text = "Total Treatment Area (yd2)"
        '
        'TextBox42
        '
        Me.TextBox42.Location = New System.Drawing.Point(217, 55)
        Me.TextBox42.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(102, 22)
        Me.TextBox42.TabIndex = 16
        Me.TextBox42.Text = "10"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(11, 24)
        Me.Label101.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(146, 17)
        Me.Label101.TabIndex = 13
        Me.Label101.Text = "Project Length (Miles)"
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(790, 73)
        Me.TextBox43.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(49, 22)
        Me.TextBox43.TabIndex = 45
        Me.TextBox43.Text = "10"
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(641, 78)
        Me.Label102.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(141, 17)
        Me.Label102.TabIndex = 44
        Me.Label102.Text = "Number of work days"
        '
        'TextBox44
        '
        Me.TextBox44.Location = New System.Drawing.Point(514, 71)
        Me.TextBox44.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(94, 22)
        Me.TextBox44.TabIndex = 43
        Me.TextBox44.Text = "10"
        '
        'TabControl4
        '
        Me.TabControl4.Controls.Add(Me.TabPage20)
        Me.TabControl4.Controls.Add(Me.TabPage21)
        Me.TabControl4.Controls.Add(Me.TabPage22)
        Me.TabControl4.Controls.Add(Me.TabPage23)
        Me.TabControl4.Controls.Add(Me.TabPage24)
        Me.TabControl4.Location = New System.Drawing.Point(13, 369)
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(913, 218)
        Me.TabControl4.TabIndex = 64
        '
        'TabPage20
        '
        Me.TabPage20.Controls.Add(Me.GroupBox13)
        Me.TabPage20.Location = New System.Drawing.Point(4, 25)
        Me.TabPage20.Name = "TabPage20"
        Me.TabPage20.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage20.Size = New System.Drawing.Size(905, 189)
        Me.TabPage20.TabIndex = 0
        Me.TabPage20.Text = "A1"
        Me.TabPage20.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.TextBox45)
        Me.GroupBox13.Controls.Add(Me.Label103)
        Me.GroupBox13.Controls.Add(Me.RadioButton13)
        Me.GroupBox13.Controls.Add(Me.Label104)
        Me.GroupBox13.Controls.Add(Me.RadioButton14)
        Me.GroupBox13.Controls.Add(Me.TextBox46)
        Me.GroupBox13.Controls.Add(Me.Label105)
        Me.GroupBox13.Controls.Add(Me.TextBox47)
        Me.GroupBox13.Controls.Add(Me.Label106)
        Me.GroupBox13.Controls.Add(Me.TextBox48)
        Me.GroupBox13.Controls.Add(Me.Label107)
        Me.GroupBox13.Controls.Add(Me.TextBox49)
        Me.GroupBox13.Controls.Add(Me.Label108)
        Me.GroupBox13.Controls.Add(Me.ComboBox10)
        Me.GroupBox13.Controls.Add(Me.Label109)
        Me.GroupBox13.Location = New System.Drawing.Point(6, 15)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(877, 145)
        Me.GroupBox13.TabIndex = 62
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "ALTERNATIVE INFORMATION"
        '
        'TextBox45
        '
        Me.TextBox45.Location = New System.Drawing.Point(642, 110)
        Me.TextBox45.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(85, 22)
        Me.TextBox45.TabIndex = 37
        Me.TextBox45.Text = "10"
        Me.TextBox45.Visible = False
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(385, 70)
        Me.Label103.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(119, 17)
        Me.Label103.TabIndex = 18
        Me.Label103.Text = "Traffic Control ($)"
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Checked = True
        Me.RadioButton13.Location = New System.Drawing.Point(360, 109)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(47, 21)
        Me.RadioButton13.TabIndex = 26
        Me.RadioButton13.TabStop = True
        Me.RadioButton13.Text = "No"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(430, 113)
        Me.Label104.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(197, 17)
        Me.Label104.TabIndex = 36
        Me.Label104.Text = "Construction Unit Cost ($/yd2)"
        Me.Label104.Visible = False
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Location = New System.Drawing.Point(301, 109)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(53, 21)
        Me.RadioButton14.TabIndex = 25
        Me.RadioButton14.Text = "Yes"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'TextBox46
        '
        Me.TextBox46.Location = New System.Drawing.Point(249, 67)
        Me.TextBox46.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(105, 22)
        Me.TextBox46.TabIndex = 17
        Me.TextBox46.Text = "10"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(7, 109)
        Me.Label105.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(279, 17)
        Me.Label105.TabIndex = 22
        Me.Label105.Text = "New construction required in the first year?"
        '
        'TextBox47
        '
        Me.TextBox47.Location = New System.Drawing.Point(512, 67)
        Me.TextBox47.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(94, 22)
        Me.TextBox47.TabIndex = 19
        Me.TextBox47.Text = "10"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(7, 70)
        Me.Label106.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(234, 17)
        Me.Label106.TabIndex = 14
        Me.Label106.Text = "Engineering and Contract Admin ($)"
        '
        'TextBox48
        '
        Me.TextBox48.Location = New System.Drawing.Point(735, 65)
        Me.TextBox48.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(135, 22)
        Me.TextBox48.TabIndex = 50
        Me.TextBox48.Text = "10"
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(639, 72)
        Me.Label107.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(91, 17)
        Me.Label107.TabIndex = 49
        Me.Label107.Text = "Salvage Cost"
        '
        'TextBox49
        '
        Me.TextBox49.Location = New System.Drawing.Point(362, 23)
        Me.TextBox49.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(49, 22)
        Me.TextBox49.TabIndex = 38
        Me.TextBox49.Text = "10"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(213, 28)
        Me.Label108.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(141, 17)
        Me.Label108.TabIndex = 37
        Me.Label108.Text = "Number of work days"
        '
        'ComboBox10
        '
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Items.AddRange(New Object() {"Day", "Night"})
        Me.ComboBox10.Location = New System.Drawing.Point(97, 28)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(65, 24)
        Me.ComboBox10.TabIndex = 45
        Me.ComboBox10.TabStop = False
        Me.ComboBox10.Text = "Day"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(7, 31)
        Me.Label109.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(83, 17)
        Me.Label109.TabIndex = 44
        Me.Label109.Text = "Work Hours"
        '
        'TabPage21
        '
        Me.TabPage21.Controls.Add(Me.GroupBox14)
        Me.TabPage21.Location = New System.Drawing.Point(4, 25)
        Me.TabPage21.Name = "TabPage21"
        Me.TabPage21.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage21.Size = New System.Drawing.Size(905, 189)
        Me.TabPage21.TabIndex = 1
        Me.TabPage21.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.TextBox50)
        Me.GroupBox14.Controls.Add(Me.Label110)
        Me.GroupBox14.Controls.Add(Me.Label111)
        Me.GroupBox14.Controls.Add(Me.RadioButton15)
        Me.GroupBox14.Controls.Add(Me.RadioButton16)
        Me.GroupBox14.Controls.Add(Me.TextBox51)
        Me.GroupBox14.Controls.Add(Me.Label112)
        Me.GroupBox14.Controls.Add(Me.TextBox52)
        Me.GroupBox14.Controls.Add(Me.Label113)
        Me.GroupBox14.Controls.Add(Me.TextBox53)
        Me.GroupBox14.Controls.Add(Me.Label114)
        Me.GroupBox14.Controls.Add(Me.TextBox54)
        Me.GroupBox14.Controls.Add(Me.Label115)
        Me.GroupBox14.Controls.Add(Me.ComboBox11)
        Me.GroupBox14.Controls.Add(Me.Label116)
        Me.GroupBox14.ForeColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.GroupBox14.Location = New System.Drawing.Point(12, 14)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(877, 145)
        Me.GroupBox14.TabIndex = 63
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "ALTERNATIVE INFORMATION"
        '
        'TextBox50
        '
        Me.TextBox50.Location = New System.Drawing.Point(642, 106)
        Me.TextBox50.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(85, 22)
        Me.TextBox50.TabIndex = 37
        Me.TextBox50.Text = "10"
        Me.TextBox50.Visible = False
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(437, 109)
        Me.Label110.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(197, 17)
        Me.Label110.TabIndex = 36
        Me.Label110.Text = "Construction Unit Cost ($/yd2)"
        Me.Label110.Visible = False
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(385, 70)
        Me.Label111.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(119, 17)
        Me.Label111.TabIndex = 18
        Me.Label111.Text = "Traffic Control ($)"
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Checked = True
        Me.RadioButton15.Location = New System.Drawing.Point(360, 109)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(47, 21)
        Me.RadioButton15.TabIndex = 26
        Me.RadioButton15.TabStop = True
        Me.RadioButton15.Text = "No"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Location = New System.Drawing.Point(301, 109)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(53, 21)
        Me.RadioButton16.TabIndex = 25
        Me.RadioButton16.Text = "Yes"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'TextBox51
        '
        Me.TextBox51.Location = New System.Drawing.Point(249, 67)
        Me.TextBox51.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(105, 22)
        Me.TextBox51.TabIndex = 17
        Me.TextBox51.Text = "10"
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(7, 109)
        Me.Label112.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(279, 17)
        Me.Label112.TabIndex = 22
        Me.Label112.Text = "New construction required in the first year?"
        '
        'TextBox52
        '
        Me.TextBox52.Location = New System.Drawing.Point(512, 67)
        Me.TextBox52.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(94, 22)
        Me.TextBox52.TabIndex = 19
        Me.TextBox52.Text = "10"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(7, 70)
        Me.Label113.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(234, 17)
        Me.Label113.TabIndex = 14
        Me.Label113.Text = "Engineering and Contract Admin ($)"
        '
        'TextBox53
        '
        Me.TextBox53.Location = New System.Drawing.Point(735, 65)
        Me.TextBox53.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(135, 22)
        Me.TextBox53.TabIndex = 50
        Me.TextBox53.Text = "10"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(639, 72)
        Me.Label114.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(91, 17)
        Me.Label114.TabIndex = 49
        Me.Label114.Text = "Salvage Cost"
        '
        'TextBox54
        '
        Me.TextBox54.Location = New System.Drawing.Point(362, 23)
        Me.TextBox54.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(49, 22)
        Me.TextBox54.TabIndex = 38
        Me.TextBox54.Text = "10"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(213, 28)
        Me.Label115.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(141, 17)
        Me.Label115.TabIndex = 37
        Me.Label115.Text = "Number of work days"
        '
        'ComboBox11
        '
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Items.AddRange(New Object() {"Day", "Night"})
        Me.ComboBox11.Location = New System.Drawing.Point(97, 28)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(65, 24)
        Me.ComboBox11.TabIndex = 45
        Me.ComboBox11.TabStop = False
        Me.ComboBox11.Text = "Day"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(7, 31)
        Me.Label116.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(83, 17)
        Me.Label116.TabIndex = 44
        Me.Label116.Text = "Work Hours"
        '
        'TabPage22
        '
        Me.TabPage22.Controls.Add(Me.GroupBox15)
        Me.TabPage22.Location = New System.Drawing.Point(4, 25)
        Me.TabPage22.Name = "TabPage22"
        Me.TabPage22.Size = New System.Drawing.Size(905, 189)
        Me.TabPage22.TabIndex = 2
        Me.TabPage22.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.TextBox55)
        Me.GroupBox15.Controls.Add(Me.Label117)
        Me.GroupBox15.Controls.Add(Me.Label118)
        Me.GroupBox15.Controls.Add(Me.RadioButton17)
        Me.GroupBox15.Controls.Add(Me.RadioButton18)
        Me.GroupBox15.Controls.Add(Me.TextBox56)
        Me.GroupBox15.Controls.Add(Me.Label119)
        Me.GroupBox15.Controls.Add(Me.TextBox57)
        Me.GroupBox15.Controls.Add(Me.Label120)
        Me.GroupBox15.Controls.Add(Me.TextBox58)
        Me.GroupBox15.Controls.Add(Me.Label121)
        Me.GroupBox15.Controls.Add(Me.TextBox59)
        Me.GroupBox15.Controls.Add(Me.Label122)
        Me.GroupBox15.Controls.Add(Me.ComboBox12)
        Me.GroupBox15.Controls.Add(Me.Label123)
        Me.GroupBox15.ForeColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.GroupBox15.Location = New System.Drawing.Point(12, 14)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(877, 145)
        Me.GroupBox15.TabIndex = 63
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "ALTERNATIVE INFORMATION"
        '
        'TextBox55
        '
        Me.TextBox55.Location = New System.Drawing.Point(642, 106)
        Me.TextBox55.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(85, 22)
        Me.TextBox55.TabIndex = 37
        Me.TextBox55.Text = "10"
    End Sub

End Class
