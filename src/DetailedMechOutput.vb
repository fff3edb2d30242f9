Imports System
Imports Microsoft.Office.Interop

Public Class DetailedMechOutput
    ''' <summary>
    ''' Set by the caller before the dialog is shown. It names the result files, so "Road1" opens
    ''' "&lt;startup folder&gt;\My FPD Projects\Road1_New.csv".
    ''' </summary>
    Public strProjectName As String


    Private Sub cmdViewNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewNew.Click
        Dim appPath As String
        appPath = Application.StartupPath()

        Dim fileName As String
        ' The _New, _Existing and _Overlay suffixes are all that select which analysis opens.
        fileName = appPath + "\My FPD Projects\" + strProjectName + "_New.csv"

        Dim ExcelApp As Excel.Application ' Starts Excel and get Application object.
        ' Each click starts a separate Excel instance rather than reusing one already running.
        ExcelApp = CreateObject("Excel.Application")

        Dim ExcelWBook As Excel.Workbook 'Opens the workbook.
        Try
            ExcelWBook = ExcelApp.Workbooks.Open(fileName)
        Catch
            ExcelApp.Quit()
            Throw
        End Try

        ExcelApp.WindowState = Excel.XlWindowState.xlMaximized ' Optionally sets the windowstate property
        ' Excel keeps running after this dialog closes, and the user closes it.
        ExcelApp.Visible = True ' Returns control of Excel to the user.
        ' This runs only if Open succeeded, so a failed open leaves the dialog showing.
        Me.Close()
    End Sub

    Private Sub cmdViewExisting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewExisting.Click
        Dim appPath As String
        appPath = Application.StartupPath()

        Dim fileName As String
        fileName = appPath + "\My FPD Projects\" + strProjectName + "_Existing.csv"

        Dim ExcelApp As Excel.Application ' Starts Excel and get Application object.
        ExcelApp = CreateObject("Excel.Application")

        Dim ExcelWBook As Excel.Workbook 'Opens the workbook.
        Try
            ExcelWBook = ExcelApp.Workbooks.Open(fileName)
        Catch
            ExcelApp.Quit()
            Throw
        End Try

        ExcelApp.WindowState = Excel.XlWindowState.xlMaximized ' Optionally sets the windowstate property
        ExcelApp.Visible = True ' Returns control of Excel to the user.
        Me.Close()
    End Sub

    Private Sub cmdViewOverlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewOverlay.Click
        Dim appPath As String
        appPath = Application.StartupPath()

        Dim fileName As String
        fileName = appPath + "\My FPD Projects\" + strProjectName + "_Overlay.csv"

        Dim ExcelApp As Excel.Application ' Starts Excel and get Application object.
        ExcelApp = CreateObject("Excel.Application")

        Dim ExcelWBook As Excel.Workbook 'Opens the workbook.
        Try
            ExcelWBook = ExcelApp.Workbooks.Open(fileName)
        Catch
            ExcelApp.Quit()
            Throw
        End Try

        ExcelApp.WindowState = Excel.XlWindowState.xlMaximized ' Optionally sets the windowstate property
        ExcelApp.Visible = True ' Returns control of Excel to the user.
        Me.Close()
    End Sub


    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
