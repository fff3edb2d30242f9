<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Opening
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdCallNew = New System.Windows.Forms.Button
        Me.cmdCallExisting = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.cmdOpenCopyTo = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.875!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(197, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(426, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Please select one of the options below:"
        '
        'cmdCallNew
        '
        Me.cmdCallNew.Location = New System.Drawing.Point(222, 162)
        Me.cmdCallNew.Name = "cmdCallNew"
        Me.cmdCallNew.Size = New System.Drawing.Size(334, 54)
        Me.cmdCallNew.TabIndex = 1
        Me.cmdCallNew.Text = "Start a New Project"
        Me.cmdCallNew.UseVisualStyleBackColor = True
        '
        'cmdCallExisting
        '
        Me.cmdCallExisting.Location = New System.Drawing.Point(222, 263)
        Me.cmdCallExisting.Name = "cmdCallExisting"
        Me.cmdCallExisting.Size = New System.Drawing.Size(334, 54)
        Me.cmdCallExisting.TabIndex = 2
        Me.cmdCallExisting.Text = "Open Existing Design"
        Me.cmdCallExisting.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(222, 465)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(334, 54)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(654, 173)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(136, 216)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "LCCA Only"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'cmdOpenCopyTo
        '
        Me.cmdOpenCopyTo.Location = New System.Drawing.Point(222, 364)
        Me.cmdOpenCopyTo.Name = "cmdOpenCopyTo"
        Me.cmdOpenCopyTo.Size = New System.Drawing.Size(334, 54)
        Me.cmdOpenCopyTo.TabIndex = 5
        Me.cmdOpenCopyTo.Text = "Open a Copy of Existing Design"
        Me.cmdOpenCopyTo.UseVisualStyleBackColor = True
        '
        'Opening
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(846, 638)
        Me.Controls.Add(Me.cmdOpenCopyTo)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdCallExisting)
        Me.Controls.Add(Me.cmdCallNew)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Opening"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Opening Selection"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdCallNew As System.Windows.Forms.Button
    Friend WithEvents cmdCallExisting As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdOpenCopyTo As System.Windows.Forms.Button
End Class
