<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DetailedMechOutput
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DetailedMechOutput))
        Me.cmdViewNew = New System.Windows.Forms.Button()
        Me.cmdViewExisting = New System.Windows.Forms.Button()
        Me.cmdViewOverlay = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cmdViewNew
        '
        Me.cmdViewNew.Location = New System.Drawing.Point(300, 154)
        Me.cmdViewNew.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdViewNew.Name = "cmdViewNew"
        Me.cmdViewNew.Size = New System.Drawing.Size(290, 79)
        Me.cmdViewNew.TabIndex = 0
        Me.cmdViewNew.Text = "New Pavement"
        Me.cmdViewNew.UseVisualStyleBackColor = True
        '
        'cmdViewExisting
        '
        Me.cmdViewExisting.Location = New System.Drawing.Point(300, 273)
        Me.cmdViewExisting.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdViewExisting.Name = "cmdViewExisting"
        Me.cmdViewExisting.Size = New System.Drawing.Size(290, 79)
        Me.cmdViewExisting.TabIndex = 1
        Me.cmdViewExisting.Text = "Existing Pavement"
        Me.cmdViewExisting.UseVisualStyleBackColor = True
        '
        'cmdViewOverlay
        '
        Me.cmdViewOverlay.Location = New System.Drawing.Point(300, 394)
        Me.cmdViewOverlay.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdViewOverlay.Name = "cmdViewOverlay"
        Me.cmdViewOverlay.Size = New System.Drawing.Size(290, 79)
        Me.cmdViewOverlay.TabIndex = 2
        Me.cmdViewOverlay.Text = "New Overlay"
        Me.cmdViewOverlay.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(196, 65)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(481, 26)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Select Mechanistic Analysis Output for View"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(300, 516)
        Me.cmdClose.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(290, 79)
        Me.cmdClose.TabIndex = 4
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'DetailedMechOutput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(914, 678)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdViewOverlay)
        Me.Controls.Add(Me.cmdViewExisting)
        Me.Controls.Add(Me.cmdViewNew)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Name = "DetailedMechOutput"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "View Detailed Output"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdViewNew As System.Windows.Forms.Button
    Friend WithEvents cmdViewExisting As System.Windows.Forms.Button
    Friend WithEvents cmdViewOverlay As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
