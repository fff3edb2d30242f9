Partial Class LifeCycleCost
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart12()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LifeCycleCost))
        Me.Label148.Size = New System.Drawing.Size(123, 17)
        Me.Label148.TabIndex = 34
        Me.Label148.Text = "Discount Rate (%)"
        Me.ComboBox18.FormattingEnabled = True
        Me.ComboBox18.Items.AddRange(New Object() {"5", "10", "15", "20", "25", "30", "35", "40", "45", "50"})
        Me.ComboBox18.Location = New System.Drawing.Point(786, 57)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(61, 24)
        Me.ComboBox18.TabIndex = 33
        Me.ComboBox18.Text = "25"
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(629, 62)
        Me.Label149.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(154, 17)
        Me.Label149.TabIndex = 32
        Me.Label149.Text = "Analysis Period (years)"
        Me.TextBox77.Location = New System.Drawing.Point(398, 21)
        Me.TextBox77.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.Size = New System.Drawing.Size(123, 22)
        Me.TextBox77.TabIndex = 27
        Me.TextBox77.Text = "1000"
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(345, 24)
        Me.Label150.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(45, 17)
        Me.Label150.TabIndex = 26
        Me.Label150.Text = "AADT"
        Me.RadioButton23.AutoSize = True
        Me.RadioButton23.Location = New System.Drawing.Point(521, 60)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.Size = New System.Drawing.Size(68, 21)
        Me.RadioButton23.TabIndex = 25
        Me.RadioButton23.Text = "Urban"
        Me.RadioButton23.UseVisualStyleBackColor = True
        Me.RadioButton24.AutoSize = True
        Me.RadioButton24.Checked = True
        Me.RadioButton24.Location = New System.Drawing.Point(452, 60)
        Me.RadioButton24.Name = "RadioButton24"
        Me.RadioButton24.Size = New System.Drawing.Size(63, 21)
        Me.RadioButton24.TabIndex = 24
        Me.RadioButton24.TabStop = True
        Me.RadioButton24.Text = "Rural"
        Me.RadioButton24.UseVisualStyleBackColor = True
        Me.Label151.AutoSize = True
        Me.Label151.Location = New System.Drawing.Point(345, 59)
        Me.Label151.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(100, 17)
        Me.Label151.TabIndex = 21
        Me.Label151.Text = "Project Setting"
        Me.TextBox78.Location = New System.Drawing.Point(217, 19)
        Me.TextBox78.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Size = New System.Drawing.Size(102, 22)
        Me.TextBox78.TabIndex = 18
        Me.TextBox78.Text = "25"
        Me.Label152.AutoSize = True
        Me.Label152.Location = New System.Drawing.Point(11, 55)
        Me.Label152.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(180, 17)
        Me.Label152.TabIndex = 17
        Me.Label152.Text = "Total Treatment Area (yd2)"
        Me.TextBox79.Location = New System.Drawing.Point(217, 55)
        Me.TextBox79.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Size = New System.Drawing.Size(102, 22)
        Me.TextBox79.TabIndex = 16
        Me.TextBox79.Text = "10"
        Me.Label153.AutoSize = True
        Me.Label153.Location = New System.Drawing.Point(11, 24)
        Me.Label153.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(146, 17)
        Me.Label153.TabIndex = 13
        Me.Label153.Text = "Project Length (Miles)"
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Location = New System.Drawing.Point(3, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(991, 779)
        Me.Panel1.TabIndex = 39
        '
        'LifeCycleCost
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 793)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "LifeCycleCost"
        Me.Text = "Life Cycle Cost Analysis"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControlAlternative.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBoxA1.ResumeLayout(False)
        Me.GroupBoxA1.PerformLayout()
        Me.A1MaintTabControl.ResumeLayout(False)
        Me.TabPageR1.ResumeLayout(False)
        Me.M1GroupBox.ResumeLayout(False)
        Me.M1GroupBox.PerformLayout()
        Me.TabPageR2.ResumeLayout(False)
        Me.M2GroupBox.ResumeLayout(False)
        Me.M2GroupBox.PerformLayout()
        Me.TabPageR3.ResumeLayout(False)
        Me.M3GroupBox.ResumeLayout(False)
        Me.M3GroupBox.PerformLayout()
        Me.TabPageR4.ResumeLayout(False)
        Me.M4GroupBox.ResumeLayout(False)
        Me.M4GroupBox.PerformLayout()
        Me.TabPageR5.ResumeLayout(False)
        Me.M5GroupBox.ResumeLayout(False)
        Me.M5GroupBox.PerformLayout()
        Me.GroupBox40.ResumeLayout(False)
        Me.GroupBox40.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.GroupBoxA2.ResumeLayout(False)
        Me.GroupBoxA2.PerformLayout()
        Me.A2MaintTabControl.ResumeLayout(False)
        Me.TabPageR21.ResumeLayout(False)
        Me.A2M1GroupBox.ResumeLayout(False)
        Me.A2M1GroupBox.PerformLayout()
        Me.TabPageR22.ResumeLayout(False)
        Me.A2M2GroupBox.ResumeLayout(False)
        Me.A2M2GroupBox.PerformLayout()
        Me.TabPageR23.ResumeLayout(False)
        Me.A2M3GroupBox.ResumeLayout(False)
        Me.A2M3GroupBox.PerformLayout()
        Me.TabPageR24.ResumeLayout(False)
        Me.A2M4GroupBox.ResumeLayout(False)
        Me.A2M4GroupBox.PerformLayout()
        Me.TabPageR25.ResumeLayout(False)
        Me.A2M5GroupBox.ResumeLayout(False)
        Me.A2M5GroupBox.PerformLayout()
        Me.GroupBox41.ResumeLayout(False)
        Me.GroupBox41.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.GroupBoxA3.ResumeLayout(False)
        Me.GroupBoxA3.PerformLayout()
        Me.A3MaintTabControl.ResumeLayout(False)
        Me.TabPageR31.ResumeLayout(False)
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.TabPageR32.ResumeLayout(False)
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.TabPageR33.ResumeLayout(False)
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.TabPageR34.ResumeLayout(False)
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        Me.TabPageR35.ResumeLayout(False)
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.GroupBox42.ResumeLayout(False)
        Me.GroupBox42.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.GroupBoxA4.ResumeLayout(False)
        Me.GroupBoxA4.PerformLayout()
        Me.A4MaintTabControl.ResumeLayout(False)
        Me.TabPageR41.ResumeLayout(False)
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        Me.TabPageR42.ResumeLayout(False)
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        Me.TabPageR43.ResumeLayout(False)
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox32.PerformLayout()
        Me.TabPageR44.ResumeLayout(False)
        Me.GroupBox33.ResumeLayout(False)
        Me.GroupBox33.PerformLayout()
        Me.TabPageR45.ResumeLayout(False)
        Me.GroupBox34.ResumeLayout(False)
        Me.GroupBox34.PerformLayout()
        Me.GroupBox43.ResumeLayout(False)
        Me.GroupBox43.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.GroupBoxA5.ResumeLayout(False)
        Me.GroupBoxA5.PerformLayout()
        Me.A5MaintTabControl.ResumeLayout(False)
        Me.TabPageR51.ResumeLayout(False)
        Me.GroupBox35.ResumeLayout(False)
        Me.GroupBox35.PerformLayout()
        Me.TabPageR52.ResumeLayout(False)
        Me.GroupBox36.ResumeLayout(False)
        Me.GroupBox36.PerformLayout()
        Me.TabPageR53.ResumeLayout(False)
        Me.GroupBox37.ResumeLayout(False)
        Me.GroupBox37.PerformLayout()
        Me.TabPageR54.ResumeLayout(False)
        Me.GroupBox38.ResumeLayout(False)
        Me.GroupBox38.PerformLayout()
        Me.TabPageR55.ResumeLayout(False)
        Me.GroupBox39.ResumeLayout(False)
        Me.GroupBox39.PerformLayout()
        Me.GroupBox44.ResumeLayout(False)
        Me.GroupBox44.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage12.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage14.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage15.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabPage16.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage17.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TabPage18.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TabPage19.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.TabControl4.ResumeLayout(False)
        Me.TabPage20.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.TabPage21.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.TabPage22.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.TabPage23.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.TabPage24.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.TabControl5.ResumeLayout(False)
        Me.TabPage25.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.TabPage26.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.TabPage27.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
