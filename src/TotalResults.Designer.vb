<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TotalResults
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.FpSpread1_Sheet2 = New FarPoint.Win.Spread.SheetView
        Me.FpSpread1_Sheet3 = New FarPoint.Win.Spread.SheetView
        Me.FpSpread1_Sheet4 = New FarPoint.Win.Spread.SheetView
        Me.FpSpread1_Sheet5 = New FarPoint.Win.Spread.SheetView
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FpSpread1
        '
        Me.FpSpread1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1, Me.FpSpread1_Sheet2, Me.FpSpread1_Sheet3, Me.FpSpread1_Sheet4, Me.FpSpread1_Sheet5})
        Me.FpSpread1.TabIndex = 0
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Reset()
        Me.FpSpread1_Sheet1.SheetName = "Project Info"
        Me.FpSpread1_Sheet1.RowCount = 11
        Me.FpSpread1_Sheet1.ColumnCount = 2
        Me.FpSpread1_Sheet1.Cells.Get(0, 0).Value = "Project Name"
        Me.FpSpread1_Sheet1.Cells.Get(1, 0).Value = "Project Number"
        Me.FpSpread1_Sheet1.Cells.Get(2, 0).Value = "Designer"
        Me.FpSpread1_Sheet1.Cells.Get(3, 0).Value = "Date"
        Me.FpSpread1_Sheet1.Cells.Get(5, 0).Value = "Number of Lanes"
        Me.FpSpread1_Sheet1.Cells.Get(8, 0).Value = "Design Type"
        Me.FpSpread1_Sheet1.Cells.Get(10, 0).Value = "File"
        Me.FpSpread1_Sheet1.Columns.Get(0).Width = 150.0!
        Me.FpSpread1_Sheet1.Columns.Get(1).Width = 400.0!
        '
        'FpSpread1_Sheet2
        '
        Me.FpSpread1_Sheet2.Reset()
        Me.FpSpread1_Sheet2.SheetName = "ESAL"
        Me.FpSpread1_Sheet2.RowCount = 35
        Me.FpSpread1_Sheet2.ColumnCount = 10
        '
        'FpSpread1_Sheet3
        '
        Me.FpSpread1_Sheet3.Reset()
        Me.FpSpread1_Sheet3.SheetName = "Mechanistic"
        Me.FpSpread1_Sheet3.RowCount = 39
        Me.FpSpread1_Sheet3.ColumnCount = 14
        '
        'FpSpread1_Sheet4
        '
        Me.FpSpread1_Sheet4.Reset()
        Me.FpSpread1_Sheet4.SheetName = "Excess Fine"
        Me.FpSpread1_Sheet4.RowCount = 27
        Me.FpSpread1_Sheet4.ColumnCount = 6
        '
        'FpSpread1_Sheet5
        '
        Me.FpSpread1_Sheet5.Reset()
        Me.FpSpread1_Sheet5.SheetName = "LCCA"
        Me.FpSpread1_Sheet5.RowCount = 64
        Me.FpSpread1_Sheet5.ColumnCount = 38
        Me.FpSpread1_Sheet5.Cells.Get(0, 0).Value = "Project Name"
        Me.FpSpread1_Sheet5.Cells.Get(0, 4).Value = "Project Number"
        Me.FpSpread1_Sheet5.Cells.Get(0, 8).Value = "Date"
        Me.FpSpread1_Sheet5.Cells.Get(0, 10).Value = "AADT"
        Me.FpSpread1_Sheet5.Cells.Get(1, 0).Value = "Design Type"
        Me.FpSpread1_Sheet5.Cells.Get(1, 4).Value = "Project Length"
        Me.FpSpread1_Sheet5.Cells.Get(1, 8).Value = "Discount Rate"
        Me.FpSpread1_Sheet5.Cells.Get(1, 10).Value = "Traffic Growth"
        Me.FpSpread1_Sheet5.Cells.Get(2, 0).Value = "Analyst"
        Me.FpSpread1_Sheet5.Cells.Get(2, 4).Value = "Number of Lanes"
        Me.FpSpread1_Sheet5.Cells.Get(2, 8).Value = "Area/Work Period"
        Me.FpSpread1_Sheet5.Cells.Get(2, 10).Value = "Analysis Period"
        Me.FpSpread1_Sheet5.Cells.Get(3, 10).Value = "Start Year"
        Me.FpSpread1_Sheet5.Cells.Get(4, 0).Value = "SUMMARY"
        Me.FpSpread1_Sheet5.Cells.Get(5, 0).Value = "Scenario"
        Me.FpSpread1_Sheet5.Cells.Get(5, 1).Value = "Total Present Worth"
        Me.FpSpread1_Sheet5.Cells.Get(5, 2).Value = "Rank"
        Me.FpSpread1_Sheet5.Cells.Get(5, 3).Value = "Remaining Life"
        Me.FpSpread1_Sheet5.Cells.Get(8, 0).Value = "DETAILED CALCULATIONS"
        Me.FpSpread1_Sheet5.Cells.Get(10, 0).Value = "Scenario"
        Me.FpSpread1_Sheet5.Cells.Get(10, 1).Value = "Activity"
        Me.FpSpread1_Sheet5.Cells.Get(10, 2).Value = "Year"
        Me.FpSpread1_Sheet5.Cells.Get(10, 3).Value = "Service"
        Me.FpSpread1_Sheet5.Cells.Get(10, 4).Value = "Agency"
        Me.FpSpread1_Sheet5.Cells.Get(10, 5).Value = "AADT"
        Me.FpSpread1_Sheet5.Cells.Get(10, 6).Value = "Lane"
        Me.FpSpread1_Sheet5.Cells.Get(10, 7).Value = "Construction"
        Me.FpSpread1_Sheet5.Cells.Get(10, 8).Value = "User"
        Me.FpSpread1_Sheet5.Cells.Get(10, 9).Value = "Annual"
        Me.FpSpread1_Sheet5.Cells.Get(10, 10).Value = "Present"
        Me.FpSpread1_Sheet5.Cells.Get(11, 3).Value = "Life"
        Me.FpSpread1_Sheet5.Cells.Get(11, 4).Value = "Cost"
        Me.FpSpread1_Sheet5.Cells.Get(11, 6).Value = "Miles"
        Me.FpSpread1_Sheet5.Cells.Get(11, 7).Value = "Days"
        Me.FpSpread1_Sheet5.Cells.Get(11, 8).Value = "Cost"
        Me.FpSpread1_Sheet5.Cells.Get(11, 9).Value = "Maintenance"
        Me.FpSpread1_Sheet5.Cells.Get(11, 10).Value = "Value"
        '
        'TotalResults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.FpSpread1)
        Me.Name = "TotalResults"
        Me.Text = "Project Results"
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents FpSpread1_Sheet2 As FarPoint.Win.Spread.SheetView
    Friend WithEvents FpSpread1_Sheet3 As FarPoint.Win.Spread.SheetView
    Friend WithEvents FpSpread1_Sheet4 As FarPoint.Win.Spread.SheetView
    Friend WithEvents FpSpread1_Sheet5 As FarPoint.Win.Spread.SheetView
End Class
