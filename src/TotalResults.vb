''' <summary>
''' The project workbook: an MDI child titled "Workbook: &lt;project name&gt;" whose spread holds the
''' Project Info, ESAL, Mechanistic, Excess Fine and LCCA sheets that the modules read and write.
''' </summary>
Public Class TotalResults

    ' Set when the user edits a cell, so closing asks to save.
    Public DataChanged As Boolean
    ' Set by Main when it copies module entries into this workbook.
    Public DataChangedfromMain As Boolean

    Private Sub FpSpread1_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread1.EditChange
        DataChanged = True
    End Sub

    ''' <summary>
    ''' Puts the selected cells of the active sheet on the clipboard as tab-separated text, one
    ''' line a row.
    ''' </summary>
    Public Sub CopySelection()
        Dim sheet As FarPoint.Win.Spread.SheetView = FpSpread1.ActiveSheet
        Dim range As FarPoint.Win.Spread.Model.CellRange = sheet.GetSelection(0)
        If range Is Nothing Then Exit Sub
        Dim text As New System.Text.StringBuilder
        Dim row0 As Integer = Math.Max(range.Row, 0), col0 As Integer = Math.Max(range.Column, 0)
        ' A whole row or column (picked on its header) has a count of -1: it runs to the sheet's end.
        Dim rows As Integer = If(range.RowCount < 0, sheet.RowCount - row0, range.RowCount)
        Dim cols As Integer = If(range.ColumnCount < 0, sheet.ColumnCount - col0, range.ColumnCount)
        For r As Integer = row0 To row0 + rows - 1
            For c As Integer = col0 To col0 + cols - 1
                If c > col0 Then text.Append(vbTab)
                text.Append(sheet.Cells(r, c).Text)
            Next
            text.Append(vbCrLf)
        Next
        Clipboard.SetText(text.ToString())
    End Sub

End Class
