<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BasicProjectData
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BasicProjectData))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DesignerTxt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ProjectNumberTxt = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ProjectNameTxt = New System.Windows.Forms.TextBox()
        Me.cmdSaveClose = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DesignDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.DesignPeriodTxt = New System.Windows.Forms.TextBox()
        Me.LanesComboBox = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.OverlayRadio = New System.Windows.Forms.RadioButton()
        Me.NewDesignRadio = New System.Windows.Forms.RadioButton()
        Me.cmdDesign = New System.Windows.Forms.Button()
        Me.cmdLCCA = New System.Windows.Forms.Button()
        Me.cmdExcFines = New System.Windows.Forms.Button()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(754, 75)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 25)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Designer"
        '
        'DesignerTxt
        '
        Me.DesignerTxt.Location = New System.Drawing.Point(864, 72)
        Me.DesignerTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.DesignerTxt.Name = "DesignerTxt"
        Me.DesignerTxt.Size = New System.Drawing.Size(298, 31)
        Me.DesignerTxt.TabIndex = 2
        Me.DesignerTxt.Tag = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(797, 176)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 25)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Date"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(83, 78)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(141, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Project Name"
        '
        'ProjectNumberTxt
        '
        Me.ProjectNumberTxt.Location = New System.Drawing.Point(236, 173)
        Me.ProjectNumberTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.ProjectNumberTxt.Name = "ProjectNumberTxt"
        Me.ProjectNumberTxt.Size = New System.Drawing.Size(372, 31)
        Me.ProjectNumberTxt.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(64, 176)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 25)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Project Number"
        '
        'ProjectNameTxt
        '
        Me.ProjectNameTxt.Location = New System.Drawing.Point(236, 75)
        Me.ProjectNameTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.ProjectNameTxt.Name = "ProjectNameTxt"
        Me.ProjectNameTxt.Size = New System.Drawing.Size(372, 31)
        Me.ProjectNameTxt.TabIndex = 1
        '
        'cmdSaveClose
        '
        Me.cmdSaveClose.Location = New System.Drawing.Point(242, 530)
        Me.cmdSaveClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSaveClose.Name = "cmdSaveClose"
        Me.cmdSaveClose.Size = New System.Drawing.Size(174, 62)
        Me.cmdSaveClose.TabIndex = 8
        Me.cmdSaveClose.Text = "Save"
        Me.cmdSaveClose.UseVisualStyleBackColor = True
        Me.cmdSaveClose.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(294, 719)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(174, 62)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Enabled = False
        Me.Label8.Location = New System.Drawing.Point(50, 272)
        Me.Label8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(176, 25)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Number of Lanes"
        Me.Label8.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DesignDatePicker)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.DesignPeriodTxt)
        Me.GroupBox2.Controls.Add(Me.LanesComboBox)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.DesignerTxt)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.ProjectNameTxt)
        Me.GroupBox2.Controls.Add(Me.ProjectNumberTxt)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(143, 101)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(1215, 356)
        Me.GroupBox2.TabIndex = 30
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Project Information"
        '
        'DesignDatePicker
        '
        Me.DesignDatePicker.CustomFormat = ""
        Me.DesignDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DesignDatePicker.Location = New System.Drawing.Point(864, 171)
        Me.DesignDatePicker.Margin = New System.Windows.Forms.Padding(4)
        Me.DesignDatePicker.Name = "DesignDatePicker"
        Me.DesignDatePicker.Size = New System.Drawing.Size(298, 31)
        Me.DesignDatePicker.TabIndex = 4
        Me.DesignDatePicker.Value = New Date(2017, 4, 17, 21, 39, 11, 0)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Enabled = False
        Me.Label12.Location = New System.Drawing.Point(656, 272)
        Me.Label12.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(196, 25)
        Me.Label12.TabIndex = 33
        Me.Label12.Text = "Design Period (yrs)"
        Me.Label12.Visible = False
        '
        'DesignPeriodTxt
        '
        Me.DesignPeriodTxt.BackColor = System.Drawing.SystemColors.HighlightText
        Me.DesignPeriodTxt.Enabled = False
        Me.DesignPeriodTxt.ForeColor = System.Drawing.SystemColors.InfoText
        Me.DesignPeriodTxt.Location = New System.Drawing.Point(864, 269)
        Me.DesignPeriodTxt.Margin = New System.Windows.Forms.Padding(6)
        Me.DesignPeriodTxt.Name = "DesignPeriodTxt"
        Me.DesignPeriodTxt.Size = New System.Drawing.Size(150, 31)
        Me.DesignPeriodTxt.TabIndex = 10
        Me.DesignPeriodTxt.Visible = False
        '
        'LanesComboBox
        '
        Me.LanesComboBox.Enabled = False
        Me.LanesComboBox.FormattingEnabled = True
        Me.LanesComboBox.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.LanesComboBox.Location = New System.Drawing.Point(236, 269)
        Me.LanesComboBox.Margin = New System.Windows.Forms.Padding(4)
        Me.LanesComboBox.Name = "LanesComboBox"
        Me.LanesComboBox.Size = New System.Drawing.Size(86, 33)
        Me.LanesComboBox.TabIndex = 9
        Me.LanesComboBox.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.OverlayRadio)
        Me.GroupBox1.Controls.Add(Me.NewDesignRadio)
        Me.GroupBox1.Location = New System.Drawing.Point(519, 523)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBox1.Size = New System.Drawing.Size(462, 88)
        Me.GroupBox1.TabIndex = 32
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Pavement Type"
        '
        'OverlayRadio
        '
        Me.OverlayRadio.AutoSize = True
        Me.OverlayRadio.Location = New System.Drawing.Point(260, 40)
        Me.OverlayRadio.Margin = New System.Windows.Forms.Padding(6)
        Me.OverlayRadio.Name = "OverlayRadio"
        Me.OverlayRadio.Size = New System.Drawing.Size(117, 29)
        Me.OverlayRadio.TabIndex = 6
        Me.OverlayRadio.Text = "Overlay"
        Me.OverlayRadio.UseVisualStyleBackColor = True
        '
        'NewDesignRadio
        '
        Me.NewDesignRadio.AutoSize = True
        Me.NewDesignRadio.Checked = True
        Me.NewDesignRadio.Location = New System.Drawing.Point(50, 40)
        Me.NewDesignRadio.Margin = New System.Windows.Forms.Padding(6)
        Me.NewDesignRadio.Name = "NewDesignRadio"
        Me.NewDesignRadio.Size = New System.Drawing.Size(85, 29)
        Me.NewDesignRadio.TabIndex = 5
        Me.NewDesignRadio.TabStop = True
        Me.NewDesignRadio.Text = "New"
        Me.NewDesignRadio.UseVisualStyleBackColor = True
        '
        'cmdDesign
        '
        Me.cmdDesign.Location = New System.Drawing.Point(540, 719)
        Me.cmdDesign.Name = "cmdDesign"
        Me.cmdDesign.Size = New System.Drawing.Size(174, 62)
        Me.cmdDesign.TabIndex = 33
        Me.cmdDesign.Text = "Mechanistic"
        Me.cmdDesign.UseVisualStyleBackColor = True
        '
        'cmdLCCA
        '
        Me.cmdLCCA.Location = New System.Drawing.Point(1032, 719)
        Me.cmdLCCA.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdLCCA.Name = "cmdLCCA"
        Me.cmdLCCA.Size = New System.Drawing.Size(174, 62)
        Me.cmdLCCA.TabIndex = 34
        Me.cmdLCCA.Text = "LCCA"
        Me.cmdLCCA.UseVisualStyleBackColor = True
        '
        'cmdExcFines
        '
        Me.cmdExcFines.Location = New System.Drawing.Point(786, 719)
        Me.cmdExcFines.Name = "cmdExcFines"
        Me.cmdExcFines.Size = New System.Drawing.Size(174, 62)
        Me.cmdExcFines.TabIndex = 35
        Me.cmdExcFines.Text = "Excess Fines"
        Me.cmdExcFines.UseVisualStyleBackColor = True
        '
        'BasicProjectData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1500, 927)
        Me.Controls.Add(Me.cmdExcFines)
        Me.Controls.Add(Me.cmdLCCA)
        Me.Controls.Add(Me.cmdDesign)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.cmdSaveClose)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.Name = "BasicProjectData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Project Info"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DesignerTxt As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ProjectNumberTxt As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ProjectNameTxt As System.Windows.Forms.TextBox
    Friend WithEvents cmdSaveClose As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LanesComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents DesignPeriodTxt As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents OverlayRadio As System.Windows.Forms.RadioButton
    Friend WithEvents NewDesignRadio As System.Windows.Forms.RadioButton
    Friend WithEvents DesignDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdDesign As System.Windows.Forms.Button
    Friend WithEvents cmdLCCA As System.Windows.Forms.Button
    Friend WithEvents cmdExcFines As System.Windows.Forms.Button
End Class
