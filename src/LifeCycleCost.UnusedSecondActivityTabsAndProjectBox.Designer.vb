Partial Class LifeCycleCost
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        Me.TextBox55.Visible = False
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(437, 109)
        Me.Label117.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(197, 17)
        Me.Label117.TabIndex = 36
        Me.Label117.Text = "Construction Unit Cost ($/yd2)"
        Me.Label117.Visible = False
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(385, 70)
        Me.Label118.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(119, 17)
        Me.Label118.TabIndex = 18
        Me.Label118.Text = "Traffic Control ($)"
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.Checked = True
        Me.RadioButton17.Location = New System.Drawing.Point(360, 109)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(47, 21)
        Me.RadioButton17.TabIndex = 26
        Me.RadioButton17.TabStop = True
        Me.RadioButton17.Text = "No"
        Me.RadioButton17.UseVisualStyleBackColor = True
        Me.RadioButton18.AutoSize = True
        Me.RadioButton18.Location = New System.Drawing.Point(301, 109)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(53, 21)
        Me.RadioButton18.TabIndex = 25
        Me.RadioButton18.Text = "Yes"
        Me.RadioButton18.UseVisualStyleBackColor = True
        Me.TextBox56.Location = New System.Drawing.Point(249, 67)
        Me.TextBox56.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(105, 22)
        Me.TextBox56.TabIndex = 17
        Me.TextBox56.Text = "10"
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(7, 109)
        Me.Label119.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(279, 17)
        Me.Label119.TabIndex = 22
        Me.Label119.Text = "New construction required in the first year?"
        Me.TextBox57.Location = New System.Drawing.Point(512, 67)
        Me.TextBox57.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(94, 22)
        Me.TextBox57.TabIndex = 19
        Me.TextBox57.Text = "10"
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(7, 70)
        Me.Label120.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(234, 17)
        Me.Label120.TabIndex = 14
        Me.Label120.Text = "Engineering and Contract Admin ($)"
        Me.TextBox58.Location = New System.Drawing.Point(735, 65)
        Me.TextBox58.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Size = New System.Drawing.Size(135, 22)
        Me.TextBox58.TabIndex = 50
        Me.TextBox58.Text = "10"
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(639, 72)
        Me.Label121.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(91, 17)
        Me.Label121.TabIndex = 49
        Me.Label121.Text = "Salvage Cost"
        Me.TextBox59.Location = New System.Drawing.Point(362, 23)
        Me.TextBox59.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Size = New System.Drawing.Size(49, 22)
        Me.TextBox59.TabIndex = 38
        Me.TextBox59.Text = "10"
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(213, 28)
        Me.Label122.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(141, 17)
        Me.Label122.TabIndex = 37
        Me.Label122.Text = "Number of work days"
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Items.AddRange(New Object() {"Day", "Night"})
        Me.ComboBox12.Location = New System.Drawing.Point(97, 28)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(65, 24)
        Me.ComboBox12.TabIndex = 45
        Me.ComboBox12.TabStop = False
        Me.ComboBox12.Text = "Day"
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(7, 31)
        Me.Label123.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(83, 17)
        Me.Label123.TabIndex = 44
        Me.Label123.Text = "Work Hours"
        Me.TabPage23.Controls.Add(Me.GroupBox16)
        Me.TabPage23.Location = New System.Drawing.Point(4, 25)
        Me.TabPage23.Name = "TabPage23"
        Me.TabPage23.Size = New System.Drawing.Size(905, 189)
        Me.TabPage23.TabIndex = 3
        Me.TabPage23.UseVisualStyleBackColor = True
        Me.GroupBox16.Controls.Add(Me.TextBox60)
        Me.GroupBox16.Controls.Add(Me.Label124)
        Me.GroupBox16.Controls.Add(Me.Label125)
        Me.GroupBox16.Controls.Add(Me.RadioButton19)
        Me.GroupBox16.Controls.Add(Me.RadioButton20)
        Me.GroupBox16.Controls.Add(Me.TextBox61)
        Me.GroupBox16.Controls.Add(Me.Label126)
        Me.GroupBox16.Controls.Add(Me.TextBox62)
        Me.GroupBox16.Controls.Add(Me.Label127)
        Me.GroupBox16.Controls.Add(Me.TextBox63)
        Me.GroupBox16.Controls.Add(Me.Label128)
        Me.GroupBox16.Controls.Add(Me.TextBox64)
        Me.GroupBox16.Controls.Add(Me.Label129)
        Me.GroupBox16.Controls.Add(Me.ComboBox13)
        Me.GroupBox16.Controls.Add(Me.Label130)
        Me.GroupBox16.ForeColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.GroupBox16.Location = New System.Drawing.Point(12, 14)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(877, 145)
        Me.GroupBox16.TabIndex = 63
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "ALTERNATIVE INFORMATION"
        Me.TextBox60.Location = New System.Drawing.Point(642, 106)
        Me.TextBox60.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Size = New System.Drawing.Size(85, 22)
        Me.TextBox60.TabIndex = 37
        Me.TextBox60.Text = "10"
        Me.TextBox60.Visible = False
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(437, 109)
        Me.Label124.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(197, 17)
        Me.Label124.TabIndex = 36
        Me.Label124.Text = "Construction Unit Cost ($/yd2)"
        Me.Label124.Visible = False
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(385, 70)
        Me.Label125.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(119, 17)
        Me.Label125.TabIndex = 18
        Me.Label125.Text = "Traffic Control ($)"
        Me.RadioButton19.AutoSize = True
        Me.RadioButton19.Checked = True
        Me.RadioButton19.Location = New System.Drawing.Point(360, 109)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(47, 21)
        Me.RadioButton19.TabIndex = 26
        Me.RadioButton19.TabStop = True
        Me.RadioButton19.Text = "No"
        Me.RadioButton19.UseVisualStyleBackColor = True
        Me.RadioButton20.AutoSize = True
        Me.RadioButton20.Location = New System.Drawing.Point(301, 109)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(53, 21)
        Me.RadioButton20.TabIndex = 25
        Me.RadioButton20.Text = "Yes"
        Me.RadioButton20.UseVisualStyleBackColor = True
        Me.TextBox61.Location = New System.Drawing.Point(249, 67)
        Me.TextBox61.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(105, 22)
        Me.TextBox61.TabIndex = 17
        Me.TextBox61.Text = "10"
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(7, 109)
        Me.Label126.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(279, 17)
        Me.Label126.TabIndex = 22
        Me.Label126.Text = "New construction required in the first year?"
        Me.TextBox62.Location = New System.Drawing.Point(512, 67)
        Me.TextBox62.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(94, 22)
        Me.TextBox62.TabIndex = 19
        Me.TextBox62.Text = "10"
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(7, 70)
        Me.Label127.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(234, 17)
        Me.Label127.TabIndex = 14
        Me.Label127.Text = "Engineering and Contract Admin ($)"
        Me.TextBox63.Location = New System.Drawing.Point(735, 65)
        Me.TextBox63.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New System.Drawing.Size(135, 22)
        Me.TextBox63.TabIndex = 50
        Me.TextBox63.Text = "10"
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(639, 72)
        Me.Label128.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(91, 17)
        Me.Label128.TabIndex = 49
        Me.Label128.Text = "Salvage Cost"
        Me.TextBox64.Location = New System.Drawing.Point(362, 23)
        Me.TextBox64.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(49, 22)
        Me.TextBox64.TabIndex = 38
        Me.TextBox64.Text = "10"
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(213, 28)
        Me.Label129.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(141, 17)
        Me.Label129.TabIndex = 37
        Me.Label129.Text = "Number of work days"
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.Items.AddRange(New Object() {"Day", "Night"})
        Me.ComboBox13.Location = New System.Drawing.Point(97, 28)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(65, 24)
        Me.ComboBox13.TabIndex = 45
        Me.ComboBox13.TabStop = False
        Me.ComboBox13.Text = "Day"
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(7, 31)
        Me.Label130.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(83, 17)
        Me.Label130.TabIndex = 44
        Me.Label130.Text = "Work Hours"
        Me.TabPage24.Controls.Add(Me.GroupBox17)
        Me.TabPage24.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage24.Location = New System.Drawing.Point(4, 25)
        Me.TabPage24.Name = "TabPage24"
        Me.TabPage24.Size = New System.Drawing.Size(905, 189)
        Me.TabPage24.TabIndex = 4
        Me.TabPage24.UseVisualStyleBackColor = True
        Me.GroupBox17.Controls.Add(Me.TextBox65)
        Me.GroupBox17.Controls.Add(Me.Label131)
        Me.GroupBox17.Controls.Add(Me.Label132)
        Me.GroupBox17.Controls.Add(Me.RadioButton21)
        Me.GroupBox17.Controls.Add(Me.RadioButton22)
        Me.GroupBox17.Controls.Add(Me.TextBox66)
        Me.GroupBox17.Controls.Add(Me.Label133)
        Me.GroupBox17.Controls.Add(Me.TextBox67)
        Me.GroupBox17.Controls.Add(Me.Label134)
        Me.GroupBox17.Controls.Add(Me.TextBox68)
        Me.GroupBox17.Controls.Add(Me.Label135)
        Me.GroupBox17.Controls.Add(Me.TextBox69)
        Me.GroupBox17.Controls.Add(Me.Label136)
        Me.GroupBox17.Controls.Add(Me.ComboBox14)
        Me.GroupBox17.Controls.Add(Me.Label137)
        Me.GroupBox17.ForeColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.GroupBox17.Location = New System.Drawing.Point(12, 14)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(877, 157)
        Me.GroupBox17.TabIndex = 63
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "ALTERNATIVE INFORMATION"
        Me.TextBox65.Location = New System.Drawing.Point(642, 106)
        Me.TextBox65.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Size = New System.Drawing.Size(85, 22)
        Me.TextBox65.TabIndex = 37
        Me.TextBox65.Text = "10"
        Me.TextBox65.Visible = False
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(437, 109)
        Me.Label131.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(197, 17)
        Me.Label131.TabIndex = 36
        Me.Label131.Text = "Construction Unit Cost ($/yd2)"
        Me.Label131.Visible = False
        Me.Label132.AutoSize = True
        Me.Label132.Location = New System.Drawing.Point(385, 70)
        Me.Label132.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(119, 17)
        Me.Label132.TabIndex = 18
        Me.Label132.Text = "Traffic Control ($)"
        Me.RadioButton21.AutoSize = True
        Me.RadioButton21.Checked = True
        Me.RadioButton21.Location = New System.Drawing.Point(360, 109)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(47, 21)
        Me.RadioButton21.TabIndex = 26
        Me.RadioButton21.TabStop = True
        Me.RadioButton21.Text = "No"
        Me.RadioButton21.UseVisualStyleBackColor = True
        Me.RadioButton22.AutoSize = True
        Me.RadioButton22.Location = New System.Drawing.Point(301, 109)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(53, 21)
        Me.RadioButton22.TabIndex = 25
        Me.RadioButton22.Text = "Yes"
        Me.RadioButton22.UseVisualStyleBackColor = True
        Me.TextBox66.Location = New System.Drawing.Point(249, 67)
        Me.TextBox66.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Size = New System.Drawing.Size(105, 22)
        Me.TextBox66.TabIndex = 17
        Me.TextBox66.Text = "10"
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(7, 109)
        Me.Label133.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(279, 17)
        Me.Label133.TabIndex = 22
        Me.Label133.Text = "New construction required in the first year?"
        Me.TextBox67.Location = New System.Drawing.Point(512, 67)
        Me.TextBox67.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(94, 22)
        Me.TextBox67.TabIndex = 19
        Me.TextBox67.Text = "10"
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(7, 70)
        Me.Label134.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(234, 17)
        Me.Label134.TabIndex = 14
        Me.Label134.Text = "Engineering and Contract Admin ($)"
        Me.TextBox68.Location = New System.Drawing.Point(735, 65)
        Me.TextBox68.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(135, 22)
        Me.TextBox68.TabIndex = 50
        Me.TextBox68.Text = "10"
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(639, 72)
        Me.Label135.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(91, 17)
        Me.Label135.TabIndex = 49
        Me.Label135.Text = "Salvage Cost"
        Me.TextBox69.Location = New System.Drawing.Point(362, 23)
        Me.TextBox69.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(49, 22)
        Me.TextBox69.TabIndex = 38
        Me.TextBox69.Text = "10"
        Me.Label136.AutoSize = True
        Me.Label136.Location = New System.Drawing.Point(213, 28)
        Me.Label136.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(141, 17)
        Me.Label136.TabIndex = 37
        Me.Label136.Text = "Number of work days"
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Items.AddRange(New Object() {"Day", "Night"})
        Me.ComboBox14.Location = New System.Drawing.Point(97, 28)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(65, 24)
        Me.ComboBox14.TabIndex = 45
        Me.ComboBox14.TabStop = False
        Me.ComboBox14.Text = "Day"
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(7, 31)
        Me.Label137.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(83, 17)
        Me.Label137.TabIndex = 44
        Me.Label137.Text = "Work Hours"
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.ComboBox15.Location = New System.Drawing.Point(281, 339)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(41, 24)
        Me.ComboBox15.TabIndex = 23
        Me.ComboBox15.Text = "2"
        Me.TabControl5.Controls.Add(Me.TabPage25)
        Me.TabControl5.Controls.Add(Me.TabPage26)
        Me.TabControl5.Controls.Add(Me.TabPage27)
        Me.TabControl5.Location = New System.Drawing.Point(13, 164)
        Me.TabControl5.Name = "TabControl5"
        Me.TabControl5.SelectedIndex = 0
        Me.TabControl5.Size = New System.Drawing.Size(909, 169)
        Me.TabControl5.TabIndex = 63
        Me.TabPage25.Controls.Add(Me.GroupBox18)
        Me.TabPage25.Location = New System.Drawing.Point(4, 25)
        Me.TabPage25.Name = "TabPage25"
        Me.TabPage25.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage25.Size = New System.Drawing.Size(901, 140)
        Me.TabPage25.TabIndex = 0
        Me.TabPage25.Text = "M1"
        Me.TabPage25.UseVisualStyleBackColor = True
        Me.GroupBox18.Controls.Add(Me.TextBox70)
        Me.GroupBox18.Controls.Add(Me.TextBox71)
        Me.GroupBox18.Controls.Add(Me.Label138)
        Me.GroupBox18.Controls.Add(Me.Label139)
        Me.GroupBox18.Location = New System.Drawing.Point(23, 26)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(842, 59)
        Me.GroupBox18.TabIndex = 0
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Maintenance Activity #1"
        Me.TextBox70.Location = New System.Drawing.Point(98, 21)
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Size = New System.Drawing.Size(320, 22)
        Me.TextBox70.TabIndex = 39
        Me.TextBox70.Text = "M1 Desc Here"
        Me.TextBox71.Location = New System.Drawing.Point(693, 16)
        Me.TextBox71.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(140, 22)
        Me.TextBox71.TabIndex = 36
        Me.TextBox71.Text = "1"
        Me.Label138.AutoSize = True
        Me.Label138.Location = New System.Drawing.Point(494, 18)
        Me.Label138.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(199, 17)
        Me.Label138.TabIndex = 35
        Me.Label138.Text = "Maintenance Unit Cost ($/yd2)"
        Me.Label139.AutoSize = True
        Me.Label139.Location = New System.Drawing.Point(7, 26)
        Me.Label139.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(79, 17)
        Me.Label139.TabIndex = 34
        Me.Label139.Text = "Description"
        Me.TabPage26.Controls.Add(Me.GroupBox19)
        Me.TabPage26.Location = New System.Drawing.Point(4, 25)
        Me.TabPage26.Name = "TabPage26"
        Me.TabPage26.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage26.Size = New System.Drawing.Size(901, 140)
        Me.TabPage26.TabIndex = 1
        Me.TabPage26.UseVisualStyleBackColor = True
        Me.GroupBox19.Controls.Add(Me.TextBox72)
        Me.GroupBox19.Controls.Add(Me.TextBox73)
        Me.GroupBox19.Controls.Add(Me.Label140)
        Me.GroupBox19.Controls.Add(Me.Label141)
        Me.GroupBox19.ForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.GroupBox19.Location = New System.Drawing.Point(6, 22)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(842, 61)
        Me.GroupBox19.TabIndex = 48
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Maintenance Activity #2"
        Me.TextBox72.Location = New System.Drawing.Point(105, 26)
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Size = New System.Drawing.Size(320, 22)
        Me.TextBox72.TabIndex = 39
        Me.TextBox72.Text = "M2 Desc Here"
        Me.TextBox73.Location = New System.Drawing.Point(693, 16)
        Me.TextBox73.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Size = New System.Drawing.Size(140, 22)
        Me.TextBox73.TabIndex = 36
        Me.TextBox73.Text = "2"
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(494, 18)
        Me.Label140.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(199, 17)
        Me.Label140.TabIndex = 35
        Me.Label140.Text = "Maintenance Unit Cost ($/yd2)"
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(7, 26)
        Me.Label141.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(79, 17)
        Me.Label141.TabIndex = 34
        Me.Label141.Text = "Description"
        Me.TabPage27.Controls.Add(Me.GroupBox20)
        Me.TabPage27.Location = New System.Drawing.Point(4, 25)
        Me.TabPage27.Name = "TabPage27"
        Me.TabPage27.Size = New System.Drawing.Size(901, 140)
        Me.TabPage27.TabIndex = 2
        Me.TabPage27.UseVisualStyleBackColor = True
        Me.GroupBox20.Controls.Add(Me.TextBox43)
        Me.GroupBox20.Controls.Add(Me.Label102)
        Me.GroupBox20.Controls.Add(Me.TextBox44)
        Me.GroupBox20.Controls.Add(Me.Label142)
        Me.GroupBox20.Controls.Add(Me.TextBox74)
        Me.GroupBox20.Controls.Add(Me.Label143)
        Me.GroupBox20.Controls.Add(Me.TextBox75)
        Me.GroupBox20.Controls.Add(Me.TextBox76)
        Me.GroupBox20.Controls.Add(Me.Label144)
        Me.GroupBox20.Controls.Add(Me.Label145)
        Me.GroupBox20.ForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.GroupBox20.Location = New System.Drawing.Point(10, 14)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(872, 108)
        Me.GroupBox20.TabIndex = 49
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Maintenance Activity #3"
        Me.Label142.AutoSize = True
        Me.Label142.Location = New System.Drawing.Point(388, 73)
        Me.Label142.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(119, 17)
        Me.Label142.TabIndex = 42
        Me.Label142.Text = "Traffic Control ($)"
        Me.TextBox74.Location = New System.Drawing.Point(254, 68)
        Me.TextBox74.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Size = New System.Drawing.Size(105, 22)
        Me.TextBox74.TabIndex = 41
        Me.TextBox74.Text = "10"
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(7, 71)
        Me.Label143.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(234, 17)
        Me.Label143.TabIndex = 40
        Me.Label143.Text = "Engineering and Contract Admin ($)"
        Me.TextBox75.Location = New System.Drawing.Point(98, 21)
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Size = New System.Drawing.Size(320, 22)
        Me.TextBox75.TabIndex = 39
        Me.TextBox75.Text = "M3 Desc Here"
        Me.TextBox76.Location = New System.Drawing.Point(693, 16)
        Me.TextBox76.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Size = New System.Drawing.Size(140, 22)
        Me.TextBox76.TabIndex = 36
        Me.TextBox76.Text = "3"
        Me.Label144.AutoSize = True
        Me.Label144.Location = New System.Drawing.Point(494, 18)
        Me.Label144.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(199, 17)
        Me.Label144.TabIndex = 35
        Me.Label144.Text = "Maintenance Unit Cost ($/yd2)"
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(7, 26)
        Me.Label145.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(79, 17)
        Me.Label145.TabIndex = 34
        Me.Label145.Text = "Description"
        Me.Button3.Location = New System.Drawing.Point(755, 602)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(171, 33)
        Me.Button3.TabIndex = 36
        Me.Button3.Text = "Create Worksheets"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Label146.AutoSize = True
        Me.Label146.Location = New System.Drawing.Point(14, 338)
        Me.Label146.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(260, 17)
        Me.Label146.TabIndex = 19
        Me.Label146.Text = "Number of Alternative Pavement Design"
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.Items.AddRange(New Object() {"1", "2", "3"})
        Me.ComboBox16.Location = New System.Drawing.Point(293, 134)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(39, 24)
        Me.ComboBox16.TabIndex = 47
        Me.ComboBox16.Text = "3"
        Me.Label147.AutoSize = True
        Me.Label147.Location = New System.Drawing.Point(13, 134)
        Me.Label147.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(273, 17)
        Me.Label147.TabIndex = 46
        Me.Label147.Text = "Number of maintenance activities involved"
        Me.GroupBox21.Controls.Add(Me.ComboBox17)
        Me.GroupBox21.Controls.Add(Me.Label148)
        Me.GroupBox21.Controls.Add(Me.ComboBox18)
        Me.GroupBox21.Controls.Add(Me.Label149)
        Me.GroupBox21.Controls.Add(Me.TextBox77)
        Me.GroupBox21.Controls.Add(Me.Label150)
        Me.GroupBox21.Controls.Add(Me.RadioButton23)
        Me.GroupBox21.Controls.Add(Me.RadioButton24)
        Me.GroupBox21.Controls.Add(Me.Label151)
        Me.GroupBox21.Controls.Add(Me.TextBox78)
        Me.GroupBox21.Controls.Add(Me.Label152)
        Me.GroupBox21.Controls.Add(Me.TextBox79)
        Me.GroupBox21.Controls.Add(Me.Label153)
        Me.GroupBox21.Location = New System.Drawing.Point(13, 23)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(913, 94)
        Me.GroupBox21.TabIndex = 34
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "PROJECT INFORMATION"
        Me.ComboBox17.FormattingEnabled = True
        Me.ComboBox17.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.ComboBox17.Location = New System.Drawing.Point(785, 21)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(62, 24)
        Me.ComboBox17.TabIndex = 52
        Me.ComboBox17.Text = "4"
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(629, 26)
        Me.Label148.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label148.Name = "Label148"
    End Sub

End Class
