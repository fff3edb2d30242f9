' Stand-in for the spreadsheet application that DetailedMechOutput starts through
' CreateObject("Excel.Application") (namespace Microsoft.Office.Interop.Excel). It has only the
' members that form calls: Workbooks.Open(path), WindowState, Visible and Quit. Open reads the file as
' comma-separated rows and fails on a missing file; Visible = True shows the rows in a plain window;
' Quit closes that window and forgets the opened workbooks.
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlWindowState
        xlMaximized = -4137
        xlMinimized = -4140
        xlNormal = -4143
    End Enum

    <ProgId("Excel.Application")>
    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks
        Public Property WindowState As XlWindowState = XlWindowState.xlNormal

        Public Property Visible As Boolean
            Get
                Return Workbooks.Window IsNot Nothing AndAlso Workbooks.Window.Visible
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    If Workbooks.Window IsNot Nothing Then Workbooks.Window.Hide()
                    Exit Property
                End If
                ' The window is built once, from the workbooks open at that moment, so a book
                ' opened later is not shown, unlike Excel.
                If Workbooks.Window Is Nothing Then Workbooks.Window = Workbooks.MakeWindow()
                If WindowState = XlWindowState.xlMaximized Then Workbooks.Window.WindowState = System.Windows.Forms.FormWindowState.Maximized
                Workbooks.Window.Show()
            End Set
        End Property

        Public Sub Quit()
            If Workbooks.Window IsNot Nothing Then Workbooks.Window.Close()
            Workbooks.Window = Nothing
            Workbooks.Opened.Clear()
        End Sub
    End Class

    Public Class Workbooks
        Friend Opened As New List(Of Workbook)
        Friend Window As System.Windows.Forms.Form

        ''' <summary>
        ''' Each line is split at every comma, quoted or not, and any file is read as text, whereas
        ''' Excel parses quoted CSV fields and opens binary workbooks.
        ''' </summary>
        Public Function Open(ByVal Filename As String) As Workbook
            If Not System.IO.File.Exists(Filename) Then
                Throw New COMException("'" & Filename & "' could not be found. Check the spelling of the file name, and verify that the file location is correct.")
            End If
            Dim book As New Workbook With {.FullName = Filename}
            For Each line As String In System.IO.File.ReadAllLines(Filename)
                book.Rows.Add(line.Split(","c))
            Next
            Opened.Add(book)
            Return book
        End Function

        ' One tab a workbook, each a grid of its rows.
        Friend Function MakeWindow() As System.Windows.Forms.Form
            Dim win As New System.Windows.Forms.Form With {.Text = "Workbooks", .Width = 900, .Height = 600}
            Dim tabs As New System.Windows.Forms.TabControl With {.Dock = System.Windows.Forms.DockStyle.Fill}
            For Each book As Workbook In Opened
                Dim grid As New System.Windows.Forms.DataGridView With {.Dock = System.Windows.Forms.DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
                grid.ColumnCount = Math.Max(1, book.Rows.Select(Function(r) r.Length).DefaultIfEmpty(1).Max())
                For Each cells As String() In book.Rows
                    grid.Rows.Add(cells)
                Next
                Dim page As New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(book.FullName))
                page.Controls.Add(grid)
                tabs.TabPages.Add(page)
                win.Text = System.IO.Path.GetFileName(book.FullName)
            Next
            win.Controls.Add(tabs)
            Return win
        End Function
    End Class

    Public Class Workbook
        Public Property FullName As String
        Public ReadOnly Rows As New List(Of String())
    End Class

End Namespace
