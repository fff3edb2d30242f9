<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TestXML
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
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.ReadXmlButton = New System.Windows.Forms.Button
        Me.ShowSchemaButton = New System.Windows.Forms.Button
        Me.LoadTires = New System.Data.DataSet
        Me.Button1 = New System.Windows.Forms.Button
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LoadTires, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(24, 22)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowTemplate.Height = 33
        Me.DataGridView1.Size = New System.Drawing.Size(953, 507)
        Me.DataGridView1.TabIndex = 0
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(24, 571)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(953, 234)
        Me.TextBox1.TabIndex = 1
        '
        'ReadXmlButton
        '
        Me.ReadXmlButton.Location = New System.Drawing.Point(1037, 67)
        Me.ReadXmlButton.Name = "ReadXmlButton"
        Me.ReadXmlButton.Size = New System.Drawing.Size(218, 62)
        Me.ReadXmlButton.TabIndex = 2
        Me.ReadXmlButton.Text = "Read XML"
        Me.ReadXmlButton.UseVisualStyleBackColor = True
        '
        'ShowSchemaButton
        '
        Me.ShowSchemaButton.Location = New System.Drawing.Point(1037, 371)
        Me.ShowSchemaButton.Name = "ShowSchemaButton"
        Me.ShowSchemaButton.Size = New System.Drawing.Size(218, 63)
        Me.ShowSchemaButton.TabIndex = 3
        Me.ShowSchemaButton.Text = "Show Schema"
        Me.ShowSchemaButton.UseVisualStyleBackColor = True
        '
        'LoadTires
        '
        Me.LoadTires.DataSetName = "NewDataSet"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(1052, 546)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(203, 58)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Write XML"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TestXML
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1359, 845)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ShowSchemaButton)
        Me.Controls.Add(Me.ReadXmlButton)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Name = "TestXML"
        Me.Text = "TestXML"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LoadTires, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ReadXmlButton As System.Windows.Forms.Button
    Friend WithEvents ShowSchemaButton As System.Windows.Forms.Button
    Friend WithEvents LoadTires As System.Data.DataSet
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
