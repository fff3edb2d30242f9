Partial Class LifeCycleCost
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        '
        'Label265
        '
        Me.Label265.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label265.Name = "Label265"
        Me.Label265.Size = New System.Drawing.Size(205, 17)
        Me.Label265.TabIndex = 35
        Me.Label265.Text = "Rehab/Recon Unit Cost ($/yd2)"
        '
        'Label266
        '
        Me.Label266.AutoSize = True
        Me.Label266.Location = New System.Drawing.Point(7, 26)
        Me.Label266.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label266.Name = "Label266"
        Me.Label266.Size = New System.Drawing.Size(79, 17)
        Me.Label266.TabIndex = 34
        Me.Label266.Text = "Description"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(18, 377)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(113, 17)
        Me.Label51.TabIndex = 49
        Me.Label51.Text = "Salvage Cost ($)"
        '
        'SavageTxt5
        '
        Me.SavageTxt5.Location = New System.Drawing.Point(139, 372)
        Me.SavageTxt5.Margin = New System.Windows.Forms.Padding(4)
        Me.SavageTxt5.Name = "SavageTxt5"
        Me.SavageTxt5.Size = New System.Drawing.Size(135, 22)
        Me.SavageTxt5.TabIndex = 50
        Me.SavageTxt5.Text = "10"
        '
        'GroupBox44
        '
        Me.GroupBox44.Controls.Add(Me.NCDescTxt5)
        Me.GroupBox44.Controls.Add(Me.NCDescLbl5)
        Me.GroupBox44.Controls.Add(Me.NCTrafficTxt5)
        Me.GroupBox44.Controls.Add(Me.NCTrafficLbl5)
        Me.GroupBox44.Controls.Add(Me.NCAdminTxt5)
        Me.GroupBox44.Controls.Add(Me.NCAdminLbl5)
        Me.GroupBox44.Controls.Add(Me.NCWorkDayTxt5)
        Me.GroupBox44.Controls.Add(Me.NCWorkDayLbl5)
        Me.GroupBox44.Controls.Add(Me.NCUnitCostTxt5)
        Me.GroupBox44.Controls.Add(Me.NCUnitCostLbl5)
        Me.GroupBox44.Controls.Add(Me.NoNCRadio5)
        Me.GroupBox44.Controls.Add(Me.YesNCRadio5)
        Me.GroupBox44.Controls.Add(Me.Label49)
        Me.GroupBox44.Location = New System.Drawing.Point(14, 21)
        Me.GroupBox44.Name = "GroupBox44"
        Me.GroupBox44.Size = New System.Drawing.Size(882, 132)
        Me.GroupBox44.TabIndex = 67
        Me.GroupBox44.TabStop = False
        Me.GroupBox44.Text = "Initial Construction"
        '
        'NCDescTxt5
        '
        Me.NCDescTxt5.Location = New System.Drawing.Point(93, 62)
        Me.NCDescTxt5.Name = "NCDescTxt5"
        Me.NCDescTxt5.Size = New System.Drawing.Size(385, 22)
        Me.NCDescTxt5.TabIndex = 69
        Me.NCDescTxt5.Text = "R1"
        '
        'NCDescLbl5
        '
        Me.NCDescLbl5.AutoSize = True
        Me.NCDescLbl5.Location = New System.Drawing.Point(7, 65)
        Me.NCDescLbl5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NCDescLbl5.Name = "NCDescLbl5"
        Me.NCDescLbl5.Size = New System.Drawing.Size(79, 17)
        Me.NCDescLbl5.TabIndex = 68
        Me.NCDescLbl5.Text = "Description"
        '
        'NCTrafficTxt5
        '
        Me.NCTrafficTxt5.Location = New System.Drawing.Point(508, 97)
        Me.NCTrafficTxt5.Margin = New System.Windows.Forms.Padding(4)
        Me.NCTrafficTxt5.Name = "NCTrafficTxt5"
        Me.NCTrafficTxt5.Size = New System.Drawing.Size(94, 22)
        Me.NCTrafficTxt5.TabIndex = 63
        Me.NCTrafficTxt5.Text = "10"
        '
        'NCTrafficLbl5
        '
        Me.NCTrafficLbl5.AutoSize = True
        Me.NCTrafficLbl5.Location = New System.Drawing.Point(380, 100)
        Me.NCTrafficLbl5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NCTrafficLbl5.Name = "NCTrafficLbl5"
        Me.NCTrafficLbl5.Size = New System.Drawing.Size(119, 17)
        Me.NCTrafficLbl5.TabIndex = 62
        Me.NCTrafficLbl5.Text = "Traffic Control ($)"
        '
        'NCAdminTxt5
        '
        Me.NCAdminTxt5.Location = New System.Drawing.Point(257, 95)
        Me.NCAdminTxt5.Margin = New System.Windows.Forms.Padding(4)
        Me.NCAdminTxt5.Name = "NCAdminTxt5"
        Me.NCAdminTxt5.Size = New System.Drawing.Size(105, 22)
        Me.NCAdminTxt5.TabIndex = 61
        Me.NCAdminTxt5.Text = "10"
        '
        'NCAdminLbl5
        '
        Me.NCAdminLbl5.AutoSize = True
        Me.NCAdminLbl5.Location = New System.Drawing.Point(15, 100)
        Me.NCAdminLbl5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NCAdminLbl5.Name = "NCAdminLbl5"
        Me.NCAdminLbl5.Size = New System.Drawing.Size(234, 17)
        Me.NCAdminLbl5.TabIndex = 60
        Me.NCAdminLbl5.Text = "Engineering and Contract Admin ($)"
        '
        'NCWorkDayTxt5
        '
        Me.NCWorkDayTxt5.Location = New System.Drawing.Point(778, 93)
        Me.NCWorkDayTxt5.Margin = New System.Windows.Forms.Padding(4)
        Me.NCWorkDayTxt5.Name = "NCWorkDayTxt5"
        Me.NCWorkDayTxt5.Size = New System.Drawing.Size(49, 22)
        Me.NCWorkDayTxt5.TabIndex = 59
        Me.NCWorkDayTxt5.Text = "10"
        '
        'NCWorkDayLbl5
        '
        Me.NCWorkDayLbl5.AutoSize = True
        Me.NCWorkDayLbl5.Location = New System.Drawing.Point(622, 98)
        Me.NCWorkDayLbl5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NCWorkDayLbl5.Name = "NCWorkDayLbl5"
        Me.NCWorkDayLbl5.Size = New System.Drawing.Size(141, 17)
        Me.NCWorkDayLbl5.TabIndex = 58
        Me.NCWorkDayLbl5.Text = "Number of work days"
        '
        'NCUnitCostTxt5
        '
        Me.NCUnitCostTxt5.Location = New System.Drawing.Point(742, 60)
        Me.NCUnitCostTxt5.Margin = New System.Windows.Forms.Padding(4)
        Me.NCUnitCostTxt5.Name = "NCUnitCostTxt5"
        Me.NCUnitCostTxt5.Size = New System.Drawing.Size(85, 22)
        Me.NCUnitCostTxt5.TabIndex = 37
        Me.NCUnitCostTxt5.Text = "10"
        Me.NCUnitCostTxt5.Visible = False
        '
        'NCUnitCostLbl5
        '
        Me.NCUnitCostLbl5.AutoSize = True
        Me.NCUnitCostLbl5.Location = New System.Drawing.Point(505, 65)
        Me.NCUnitCostLbl5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NCUnitCostLbl5.Name = "NCUnitCostLbl5"
        Me.NCUnitCostLbl5.Size = New System.Drawing.Size(228, 17)
        Me.NCUnitCostLbl5.TabIndex = 36
        Me.NCUnitCostLbl5.Text = "New Construction Unit Cost ($/yd2)"
        Me.NCUnitCostLbl5.Visible = False
        '
        'NoNCRadio5
        '
        Me.NoNCRadio5.AutoSize = True
        Me.NoNCRadio5.Location = New System.Drawing.Point(352, 29)
        Me.NoNCRadio5.Name = "NoNCRadio5"
        Me.NoNCRadio5.Size = New System.Drawing.Size(47, 21)
        Me.NoNCRadio5.TabIndex = 26
        Me.NoNCRadio5.Text = "No"
        Me.NoNCRadio5.UseVisualStyleBackColor = True
        '
        'YesNCRadio5
        '
        Me.YesNCRadio5.AutoSize = True
        Me.YesNCRadio5.Checked = True
        Me.YesNCRadio5.Location = New System.Drawing.Point(293, 29)
        Me.YesNCRadio5.Name = "YesNCRadio5"
        Me.YesNCRadio5.Size = New System.Drawing.Size(53, 21)
        Me.YesNCRadio5.TabIndex = 25
        Me.YesNCRadio5.TabStop = True
        Me.YesNCRadio5.Text = "Yes"
        Me.YesNCRadio5.UseVisualStyleBackColor = True
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(7, 31)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(279, 17)
        Me.Label49.TabIndex = 22
        Me.Label49.Text = "New construction required in the first year?"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.FpSpread1)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(957, 718)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "LCCA Worksheets"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.Location = New System.Drawing.Point(666, 662)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(112, 40)
        Me.Button4.TabIndex = 39
        Me.Button4.Text = "Cancel"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(831, 662)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 40)
        Me.Button1.TabIndex = 38
        Me.Button1.Text = "Save/Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(98, 21)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(320, 22)
        Me.TextBox15.TabIndex = 39
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(693, 16)
        Me.TextBox16.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(140, 22)
        Me.TextBox16.TabIndex = 36
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(494, 18)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(199, 17)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = "Maintenance Unit Cost ($/yd2)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(19, 21)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(79, 17)
        Me.Label18.TabIndex = 34
        Me.Label18.Text = "Description"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(790, 73)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(49, 22)
        Me.TextBox4.TabIndex = 45
        Me.TextBox4.Text = "10"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(641, 78)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(141, 17)
        Me.Label36.TabIndex = 44
        Me.Label36.Text = "Number of work days"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(514, 71)
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(94, 22)
        Me.TextBox5.TabIndex = 43
        Me.TextBox5.Text = "10"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage12)
        Me.TabControl2.Controls.Add(Me.TabPage13)
        Me.TabControl2.Controls.Add(Me.TabPage14)
        Me.TabControl2.Controls.Add(Me.TabPage15)
        Me.TabControl2.Controls.Add(Me.TabPage16)
        Me.TabControl2.Location = New System.Drawing.Point(13, 369)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(913, 218)
        Me.TabControl2.TabIndex = 64
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.GroupBox2)
        Me.TabPage12.Location = New System.Drawing.Point(4, 25)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(905, 189)
        Me.TabPage12.TabIndex = 0
        Me.TabPage12.Text = "A1"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox6)
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.RadioButton1)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.RadioButton2)
        Me.GroupBox2.Controls.Add(Me.TextBox7)
        Me.GroupBox2.Controls.Add(Me.Label47)
        Me.GroupBox2.Controls.Add(Me.TextBox8)
        Me.GroupBox2.Controls.Add(Me.Label52)
        Me.GroupBox2.Controls.Add(Me.TextBox9)
        Me.GroupBox2.Controls.Add(Me.Label55)
        Me.GroupBox2.Controls.Add(Me.TextBox10)
        Me.GroupBox2.Controls.Add(Me.Label56)
        Me.GroupBox2.Controls.Add(Me.ComboBox1)
        Me.GroupBox2.Controls.Add(Me.Label57)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 15)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(877, 145)
        Me.GroupBox2.TabIndex = 62
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ALTERNATIVE INFORMATION"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(642, 110)
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(85, 22)
        Me.TextBox6.TabIndex = 37
        Me.TextBox6.Text = "10"
        Me.TextBox6.Visible = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(385, 70)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(119, 17)
        Me.Label39.TabIndex = 18
        Me.Label39.Text = "Traffic Control ($)"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(360, 109)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(47, 21)
        Me.RadioButton1.TabIndex = 26
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "No"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(430, 113)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(197, 17)
        Me.Label44.TabIndex = 36
        Me.Label44.Text = "Construction Unit Cost ($/yd2)"
        Me.Label44.Visible = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(301, 109)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(53, 21)
        Me.RadioButton2.TabIndex = 25
        Me.RadioButton2.Text = "Yes"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(249, 67)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(105, 22)
        Me.TextBox7.TabIndex = 17
        Me.TextBox7.Text = "10"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(7, 109)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(279, 17)
        Me.Label47.TabIndex = 22
        Me.Label47.Text = "New construction required in the first year?"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(512, 67)
        Me.TextBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(94, 22)
        Me.TextBox8.TabIndex = 19
        Me.TextBox8.Text = "10"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(7, 70)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(234, 17)
        Me.Label52.TabIndex = 14
        Me.Label52.Text = "Engineering and Contract Admin ($)"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(735, 65)
        Me.TextBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(135, 22)
        Me.TextBox9.TabIndex = 50
        Me.TextBox9.Text = "10"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(639, 72)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(91, 17)
        Me.Label55.TabIndex = 49
        Me.Label55.Text = "Salvage Cost"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(362, 23)
        Me.TextBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(49, 22)
        Me.TextBox10.TabIndex = 38
        Me.TextBox10.Text = "10"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(213, 28)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(141, 17)
        Me.Label56.TabIndex = 37
        Me.Label56.Text = "Number of work days"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Day", "Night"})
        Me.ComboBox1.Location = New System.Drawing.Point(97, 28)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(65, 24)
        Me.ComboBox1.TabIndex = 45
        Me.ComboBox1.TabStop = False
        Me.ComboBox1.Text = "Day"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(7, 31)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(83, 17)
        Me.Label57.TabIndex = 44
        Me.Label57.Text = "Work Hours"
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.GroupBox3)
        Me.TabPage13.Location = New System.Drawing.Point(4, 25)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage13.Size = New System.Drawing.Size(905, 189)
        Me.TabPage13.TabIndex = 1
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBox11)
        Me.GroupBox3.Controls.Add(Me.Label58)
        Me.GroupBox3.Controls.Add(Me.Label59)
        Me.GroupBox3.Controls.Add(Me.RadioButton3)
        Me.GroupBox3.Controls.Add(Me.RadioButton4)
        Me.GroupBox3.Controls.Add(Me.TextBox12)
        Me.GroupBox3.Controls.Add(Me.Label60)
        Me.GroupBox3.Controls.Add(Me.TextBox13)
        Me.GroupBox3.Controls.Add(Me.Label61)
        Me.GroupBox3.Controls.Add(Me.TextBox14)
        Me.GroupBox3.Controls.Add(Me.Label62)
        Me.GroupBox3.Controls.Add(Me.TextBox17)
        Me.GroupBox3.Controls.Add(Me.Label63)
        Me.GroupBox3.Controls.Add(Me.ComboBox2)
        Me.GroupBox3.Controls.Add(Me.Label64)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.GroupBox3.Location = New System.Drawing.Point(12, 14)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(877, 145)
        Me.GroupBox3.TabIndex = 63
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ALTERNATIVE INFORMATION"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(642, 106)
        Me.TextBox11.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(85, 22)
        Me.TextBox11.TabIndex = 37
        Me.TextBox11.Text = "10"
        Me.TextBox11.Visible = False
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(437, 109)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(197, 17)
        Me.Label58.TabIndex = 36
        Me.Label58.Text = "Construction Unit Cost ($/yd2)"
        Me.Label58.Visible = False
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(385, 70)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(119, 17)
        Me.Label59.TabIndex = 18
        Me.Label59.Text = "Traffic Control ($)"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Location = New System.Drawing.Point(360, 109)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(47, 21)
        Me.RadioButton3.TabIndex = 26
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "No"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(301, 109)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(53, 21)
        Me.RadioButton4.TabIndex = 25
        Me.RadioButton4.Text = "Yes"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(249, 67)
        Me.TextBox12.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(105, 22)
        Me.TextBox12.TabIndex = 17
        Me.TextBox12.Text = "10"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(7, 109)
        Me.Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(279, 17)
        Me.Label60.TabIndex = 22
        Me.Label60.Text = "New construction required in the first year?"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(512, 67)
        Me.TextBox13.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(94, 22)
        Me.TextBox13.TabIndex = 19
        Me.TextBox13.Text = "10"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(7, 70)
        Me.Label61.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(234, 17)
        Me.Label61.TabIndex = 14
        Me.Label61.Text = "Engineering and Contract Admin ($)"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(735, 65)
        Me.TextBox14.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(135, 22)
        Me.TextBox14.TabIndex = 50
        Me.TextBox14.Text = "10"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(639, 72)
        Me.Label62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(91, 17)
        Me.Label62.TabIndex = 49
        Me.Label62.Text = "Salvage Cost"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(362, 23)
        Me.TextBox17.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(49, 22)
        Me.TextBox17.TabIndex = 38
        Me.TextBox17.Text = "10"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(213, 28)
        Me.Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(141, 17)
        Me.Label63.TabIndex = 37
        Me.Label63.Text = "Number of work days"
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"Day", "Night"})
        Me.ComboBox2.Location = New System.Drawing.Point(97, 28)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(65, 24)
        Me.ComboBox2.TabIndex = 45
        Me.ComboBox2.TabStop = False
        Me.ComboBox2.Text = "Day"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(7, 31)
        Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(83, 17)
        Me.Label64.TabIndex = 44
        Me.Label64.Text = "Work Hours"
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.GroupBox4)
        Me.TabPage14.Location = New System.Drawing.Point(4, 25)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(905, 189)
        Me.TabPage14.TabIndex = 2
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TextBox18)
        Me.GroupBox4.Controls.Add(Me.Label65)
        Me.GroupBox4.Controls.Add(Me.Label66)
        Me.GroupBox4.Controls.Add(Me.RadioButton5)
        Me.GroupBox4.Controls.Add(Me.RadioButton6)
        Me.GroupBox4.Controls.Add(Me.TextBox19)
        Me.GroupBox4.Controls.Add(Me.Label67)
        Me.GroupBox4.Controls.Add(Me.TextBox20)
        Me.GroupBox4.Controls.Add(Me.Label68)
        Me.GroupBox4.Controls.Add(Me.TextBox21)
        Me.GroupBox4.Controls.Add(Me.Label69)
        Me.GroupBox4.Controls.Add(Me.TextBox22)
        Me.GroupBox4.Controls.Add(Me.Label70)
        Me.GroupBox4.Controls.Add(Me.ComboBox3)
        Me.GroupBox4.Controls.Add(Me.Label71)
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.GroupBox4.Location = New System.Drawing.Point(12, 14)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(877, 145)
        Me.GroupBox4.TabIndex = 63
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "ALTERNATIVE INFORMATION"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(642, 106)
        Me.TextBox18.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(85, 22)
        Me.TextBox18.TabIndex = 37
        Me.TextBox18.Text = "10"
        Me.TextBox18.Visible = False
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(437, 109)
        Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(197, 17)
        Me.Label65.TabIndex = 36
        Me.Label65.Text = "Construction Unit Cost ($/yd2)"
        Me.Label65.Visible = False
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(385, 70)
        Me.Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(119, 17)
        Me.Label66.TabIndex = 18
        Me.Label66.Text = "Traffic Control ($)"
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Checked = True
        Me.RadioButton5.Location = New System.Drawing.Point(360, 109)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(47, 21)
        Me.RadioButton5.TabIndex = 26
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "No"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(301, 109)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(53, 21)
        Me.RadioButton6.TabIndex = 25
        Me.RadioButton6.Text = "Yes"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(249, 67)
        Me.TextBox19.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(105, 22)
        Me.TextBox19.TabIndex = 17
        Me.TextBox19.Text = "10"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(7, 109)
        Me.Label67.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(279, 17)
        Me.Label67.TabIndex = 22
        Me.Label67.Text = "New construction required in the first year?"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(512, 67)
        Me.TextBox20.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(94, 22)
        Me.TextBox20.TabIndex = 19
        Me.TextBox20.Text = "10"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(7, 70)
        Me.Label68.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(234, 17)
        Me.Label68.TabIndex = 14
        Me.Label68.Text = "Engineering and Contract Admin ($)"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(735, 65)
        Me.TextBox21.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(135, 22)
        Me.TextBox21.TabIndex = 50
        Me.TextBox21.Text = "10"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(639, 72)
        Me.Label69.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(91, 17)
        Me.Label69.TabIndex = 49
        Me.Label69.Text = "Salvage Cost"
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(362, 23)
        Me.TextBox22.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(49, 22)
        Me.TextBox22.TabIndex = 38
        Me.TextBox22.Text = "10"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(213, 28)
        Me.Label70.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(141, 17)
        Me.Label70.TabIndex = 37
        Me.Label70.Text = "Number of work days"
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"Day", "Night"})
        Me.ComboBox3.Location = New System.Drawing.Point(97, 28)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(65, 24)
        Me.ComboBox3.TabIndex = 45
        Me.ComboBox3.TabStop = False
        Me.ComboBox3.Text = "Day"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(7, 31)
        Me.Label71.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(83, 17)
        Me.Label71.TabIndex = 44
        Me.Label71.Text = "Work Hours"
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.GroupBox7)
        Me.TabPage15.Location = New System.Drawing.Point(4, 25)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Size = New System.Drawing.Size(905, 189)
        Me.TabPage15.TabIndex = 3
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TextBox23)
        Me.GroupBox7.Controls.Add(Me.Label72)
        Me.GroupBox7.Controls.Add(Me.Label73)
        Me.GroupBox7.Controls.Add(Me.RadioButton7)
        Me.GroupBox7.Controls.Add(Me.RadioButton8)
        Me.GroupBox7.Controls.Add(Me.TextBox24)
        Me.GroupBox7.Controls.Add(Me.Label74)
        Me.GroupBox7.Controls.Add(Me.TextBox25)
        Me.GroupBox7.Controls.Add(Me.Label75)
        Me.GroupBox7.Controls.Add(Me.TextBox26)
        Me.GroupBox7.Controls.Add(Me.Label76)
        Me.GroupBox7.Controls.Add(Me.TextBox27)
        Me.GroupBox7.Controls.Add(Me.Label77)
        Me.GroupBox7.Controls.Add(Me.ComboBox4)
        Me.GroupBox7.Controls.Add(Me.Label78)
        Me.GroupBox7.ForeColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.GroupBox7.Location = New System.Drawing.Point(12, 14)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(877, 145)
        Me.GroupBox7.TabIndex = 63
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "ALTERNATIVE INFORMATION"
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(642, 106)
        Me.TextBox23.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(85, 22)
        Me.TextBox23.TabIndex = 37
        Me.TextBox23.Text = "10"
        Me.TextBox23.Visible = False
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(437, 109)
        Me.Label72.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(197, 17)
        Me.Label72.TabIndex = 36
        Me.Label72.Text = "Construction Unit Cost ($/yd2)"
        Me.Label72.Visible = False
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(385, 70)
        Me.Label73.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(119, 17)
        Me.Label73.TabIndex = 18
        Me.Label73.Text = "Traffic Control ($)"
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Checked = True
        Me.RadioButton7.Location = New System.Drawing.Point(360, 109)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(47, 21)
        Me.RadioButton7.TabIndex = 26
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "No"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(301, 109)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(53, 21)
        Me.RadioButton8.TabIndex = 25
        Me.RadioButton8.Text = "Yes"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(249, 67)
        Me.TextBox24.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(105, 22)
        Me.TextBox24.TabIndex = 17
        Me.TextBox24.Text = "10"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(7, 109)
        Me.Label74.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(279, 17)
        Me.Label74.TabIndex = 22
        Me.Label74.Text = "New construction required in the first year?"
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(512, 67)
        Me.TextBox25.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(94, 22)
        Me.TextBox25.TabIndex = 19
        Me.TextBox25.Text = "10"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(7, 70)
        Me.Label75.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(234, 17)
        Me.Label75.TabIndex = 14
        Me.Label75.Text = "Engineering and Contract Admin ($)"
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(735, 65)
        Me.TextBox26.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(135, 22)
        Me.TextBox26.TabIndex = 50
        Me.TextBox26.Text = "10"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(639, 72)
        Me.Label76.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(91, 17)
        Me.Label76.TabIndex = 49
        Me.Label76.Text = "Salvage Cost"
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(362, 23)
        Me.TextBox27.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(49, 22)
        Me.TextBox27.TabIndex = 38
        Me.TextBox27.Text = "10"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(213, 28)
        Me.Label77.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(141, 17)
        Me.Label77.TabIndex = 37
        Me.Label77.Text = "Number of work days"
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"Day", "Night"})
        Me.ComboBox4.Location = New System.Drawing.Point(97, 28)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(65, 24)
        Me.ComboBox4.TabIndex = 45
        Me.ComboBox4.TabStop = False
        Me.ComboBox4.Text = "Day"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(7, 31)
        Me.Label78.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(83, 17)
        Me.Label78.TabIndex = 44
        Me.Label78.Text = "Work Hours"
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.GroupBox8)
        Me.TabPage16.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage16.Location = New System.Drawing.Point(4, 25)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Size = New System.Drawing.Size(905, 189)
        Me.TabPage16.TabIndex = 4
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.TextBox28)
        Me.GroupBox8.Controls.Add(Me.Label79)
        Me.GroupBox8.Controls.Add(Me.Label80)
        Me.GroupBox8.Controls.Add(Me.RadioButton9)
        Me.GroupBox8.Controls.Add(Me.RadioButton10)
        Me.GroupBox8.Controls.Add(Me.TextBox29)
        Me.GroupBox8.Controls.Add(Me.Label81)
        Me.GroupBox8.Controls.Add(Me.TextBox30)
        Me.GroupBox8.Controls.Add(Me.Label82)
        Me.GroupBox8.Controls.Add(Me.TextBox31)
    End Sub

End Class
