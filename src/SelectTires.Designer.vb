<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectTires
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SelectTires))
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.cmdSaveModifications = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmdDeleteRecord = New System.Windows.Forms.Button
        Me.lblSelectedRow = New System.Windows.Forms.Label
        Me.cmdLeave = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FpSpread1
        '
        Me.FpSpread1.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, "
        Me.FpSpread1.Location = New System.Drawing.Point(25, 134)
        Me.FpSpread1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        Me.FpSpread1.Size = New System.Drawing.Size(1257, 482)
        Me.FpSpread1.TabIndex = 0
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Reset()
        Me.FpSpread1_Sheet1.SheetName = "Sheet1"
        Me.FpSpread1_Sheet1.ColumnCount = 4
        '
        'cmdSaveModifications
        '
        Me.cmdSaveModifications.Location = New System.Drawing.Point(210, 1028)
        Me.cmdSaveModifications.Name = "cmdSaveModifications"
        Me.cmdSaveModifications.Size = New System.Drawing.Size(253, 54)
        Me.cmdSaveModifications.TabIndex = 1
        Me.cmdSaveModifications.Text = "Save Modifications"
        Me.cmdSaveModifications.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.875!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(630, 25)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Select load description from the options in the table below."
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(54, 685)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1228, 59)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.875!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label5.Location = New System.Drawing.Point(20, 636)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(266, 25)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "To modify the database:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(54, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(652, 25)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "- Double click on load description to export data to the design form."
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(54, 748)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(827, 36)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "- Modify Existent: Double click on tire pressure or load value desired to edit it." & _
            ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(54, 866)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(827, 36)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "- Click on record to be deleted."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.875!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label10.Location = New System.Drawing.Point(20, 836)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(212, 25)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "To delete a record:"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(54, 902)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(827, 36)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "- Confirm selection below and click on Delete button to confirm."
        '
        'cmdDeleteRecord
        '
        Me.cmdDeleteRecord.Location = New System.Drawing.Point(858, 1028)
        Me.cmdDeleteRecord.Name = "cmdDeleteRecord"
        Me.cmdDeleteRecord.Size = New System.Drawing.Size(253, 54)
        Me.cmdDeleteRecord.TabIndex = 16
        Me.cmdDeleteRecord.Text = "Delete Record"
        Me.cmdDeleteRecord.UseVisualStyleBackColor = True
        '
        'lblSelectedRow
        '
        Me.lblSelectedRow.Location = New System.Drawing.Point(1024, 850)
        Me.lblSelectedRow.Name = "lblSelectedRow"
        Me.lblSelectedRow.Size = New System.Drawing.Size(258, 23)
        Me.lblSelectedRow.TabIndex = 17
        Me.lblSelectedRow.Text = "0"
        Me.lblSelectedRow.Visible = False
        '
        'cmdLeave
        '
        Me.cmdLeave.Location = New System.Drawing.Point(523, 1028)
        Me.cmdLeave.Name = "cmdLeave"
        Me.cmdLeave.Size = New System.Drawing.Size(286, 54)
        Me.cmdLeave.TabIndex = 18
        Me.cmdLeave.Text = "Leave Without Selection"
        Me.cmdLeave.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(54, 938)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(827, 36)
        Me.Label15.TabIndex = 130
        Me.Label15.Text = "- After deleting, click on Save Modifications to save the library"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(54, 784)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(827, 36)
        Me.Label14.TabIndex = 129
        Me.Label14.Text = "- After modifying, click on Save Modifications to save the library"
        '
        'SelectTires
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1329, 1122)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmdLeave)
        Me.Controls.Add(Me.lblSelectedRow)
        Me.Controls.Add(Me.cmdDeleteRecord)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdSaveModifications)
        Me.Controls.Add(Me.FpSpread1)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "SelectTires"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tire Load"
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cmdSaveModifications As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmdDeleteRecord As System.Windows.Forms.Button
    Friend WithEvents lblSelectedRow As System.Windows.Forms.Label
    Friend WithEvents cmdLeave As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
End Class
