' Buttons on the form load the LoadTires DataSet from an XML file in the application's Data
' folder, show the DataSet's schema as text, and save its current rows to a second file. Loading
' binds the grid to the "Tire" table only.
Imports System.IO
Public Class TestXML

    Private Sub ReadXmlButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadXmlButton.Click

        Dim AppStartUpPath As String = Application.StartupPath
        Dim xmlPathFile As String = AppStartUpPath & "\Data\TestLoadTire_DeleteFullRecords.xml"

        ' ReadXml adds to LoadTires' existing tables instead of clearing them, so the
        ' rows are cleared first.
        LoadTires.Clear()
        LoadTires.ReadXml(xmlPathFile)
        DataGridView1.DataSource = (LoadTires)
        DataGridView1.DataMember = ("Tire")

    End Sub

    Private Sub ShowSchemaButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowSchemaButton.Click
        Dim StrWriterSchema As StringWriter = New StringWriter

        ' The schema reflects tables inferred by an earlier ReadXml, so its output depends on
        ' whether loading ran first.
        LoadTires.WriteXmlSchema(StrWriterSchema)
        TextBox1.Text = StrWriterSchema.ToString

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim AppStartUpPath As String = Application.StartupPath
        Dim xmlPathFile As String = AppStartUpPath & "\Data\TestLoadTire_DeleteFullRecords2.xml"

        ' Writing to a different file leaves the source file unchanged. Any existing file at this
        ' path is overwritten.
        LoadTires.WriteXml(xmlPathFile)
    End Sub
End Class
