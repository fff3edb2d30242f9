' Builds the period-by-period maintenance choice rows on one of five alternative sheets of the
' FarPoint spread FpSpread1. SetMaintenanceOptions takes a zero-based alternative index. From it,
' it picks the sheet named "Alternative N+1" and that alternative's method-count combo. The number
' of periods comes from PeriodCombo, which all alternatives share. For each period it writes the
' period index in column 0 and turns column 1 into a multi-option cell with choices R0 up to R
' plus the selected count, then resets the choice to 0 and resizes the row to fit. Both combos are
' read directly during the call, so they must hold their selections beforehand.
Imports System.Math
Imports Microsoft.Office.Interop.Excel
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class LifeCycleCost
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' nalt is untyped, so it arrives as Object and is compared with late binding. Only 0 through 4
    ''' match a branch; any other value leaves every sheet unchanged. The routine can be run again
    ''' after either combo changes, but it only writes rows for the current period count, so rows
    ''' beyond a smaller new count keep their earlier content.
    ''' </summary>
    Private Sub SetMaintenanceOptions(ByVal nalt)

        ' One cell type object is created per call and assigned to column 1 of each row. Its Items
        ' list is set again just before every assignment, to the list chosen by the method combo
        ' for that alternative.
        Dim cellType1 As New FarPoint.Win.Spread.CellType.MultiOptionCellType

        ' SelectedItem is converted implicitly to Integer, so PeriodCombo must hold numeric items.
        ' With nothing selected, Nothing converts to 0 and the loops below do not run, so no row
        ' is written.
        Dim NumRows As Integer = PeriodCombo.SelectedItem
        ' Receives the height each row reports as needed for its new content; the value is
        ' recomputed for every row rather than carried over.
        Dim pixels As Integer
        Dim i As Integer

        ' Each branch repeats the same per-row work for one alternative, and only the sheet name
        ' and the method combo differ. Any change to the row layout has to be made in all five
        ' branches to keep the sheets consistent.
        If nalt = 0 Then
            ' Period rows begin at sheet row 3, so rows 0 to 2 are never written here. Example:
            ' with PeriodCombo at 4, rows 3, 4, 5 and 6 receive period numbers 0, 1, 2 and 3.
            For i = 0 To NumRows - 1
                ' The Integer i is assigned to Text and converted to its string form. Numbering
                ' starts at 0, not 1.
                FpSpread1.Sheets("Alternative 1").Cells(3 + i, 0).Text = i
                ' The combo item is compared with the strings "1" through "5". If the selection is
                ' outside that set, column 1 of the row keeps its old type and value while column
                ' 0 is still numbered.
                If A1NumMaintMethodCombo.SelectedItem = "1" Then
                    ' The list has one more entry than the selected count, R0 plus R1 to Rn, so
                    ' "1" gives two choices.
                    cellType1.Items = New String() {"R0", "R1"}
                    FpSpread1.Sheets("Alternative 1").Cells(3 + i, 1).CellType = cellType1
                    ' Setting the value to 0 resets the choice on every run and discards any
                    ' earlier pick in this row.
                    FpSpread1.Sheets("Alternative 1").Cells(3 + i, 1).Value = 0
                    ' The height is measured after the cell type and value are set, so the row
                    ' fits the option list just assigned; measuring first would size it for the
                    ' previous content.
                    pixels = FpSpread1.Sheets("Alternative 1").Rows(3 + i).GetPreferredHeight()
                    FpSpread1.Sheets("Alternative 1").Rows(3 + i).Height = pixels
                ElseIf A1NumMaintMethodCombo.SelectedItem = "2" Then
                    ' A count of 2 adds R2, giving three choices per row.
                    cellType1.Items = New String() {"R0", "R1", "R2"}
                    FpSpread1.Sheets("Alternative 1").Cells(3 + i, 1).CellType = cellType1
                    FpSpread1.Sheets("Alternative 1").Cells(3 + i, 1).Value = 0
                    pixels = FpSpread1.Sheets("Alternative 1").Rows(3 + i).GetPreferredHeight()
                    FpSpread1.Sheets("Alternative 1").Rows(3 + i).Height = pixels
                ElseIf A1NumMaintMethodCombo.SelectedItem = "3" Then
                    ' A count of 3 yields four options, R0 to R3.
                    cellType1.Items = New String() {"R0", "R1", "R2", "R3"}
                    FpSpread1.Sheets("Alternative 1").Cells(3 + i, 1).CellType = cellType1
                    FpSpread1.Sheets("Alternative 1").Cells(3 + i, 1).Value = 0
                    pixels = FpSpread1.Sheets(nalt).Rows(3 + i).GetPreferredHeight()
                    FpSpread1.Sheets("Alternative 1").Rows(3 + i).Height = pixels
                ElseIf A1NumMaintMethodCombo.SelectedItem = "4" Then
                    ' A count of 4 yields five options, R0 to R4.
                    cellType1.Items = New String() {"R0", "R1", "R2", "R3", "R4"}
                    FpSpread1.Sheets("Alternative 1").Cells(3 + i, 1).CellType = cellType1
                    FpSpread1.Sheets("Alternative 1").Cells(3 + i, 1).Value = 0
                    pixels = FpSpread1.Sheets("Alternative 1").Rows(3 + i).GetPreferredHeight()
                    FpSpread1.Sheets("Alternative 1").Rows(3 + i).Height = pixels
                ElseIf A1NumMaintMethodCombo.SelectedItem = "5" Then
                    ' The largest count with a branch, 5, gives six options, R0 to R5; anything
                    ' higher leaves column 1 untouched.
                    cellType1.Items = New String() {"R0", "R1", "R2", "R3", "R4", "R5"}
                    FpSpread1.Sheets("Alternative 1").Cells(3 + i, 1).CellType = cellType1
                    FpSpread1.Sheets("Alternative 1").Cells(3 + i, 1).Value = 0
                    pixels = FpSpread1.Sheets("Alternative 1").Rows(3 + i).GetPreferredHeight()
                    FpSpread1.Sheets("Alternative 1").Rows(3 + i).Height = pixels
                End If
            Next
        ElseIf nalt = 1 Then
            ' The second alternative uses sheet "Alternative 2" and A2NumMaintMethodCombo. Each
            ' alternative can therefore offer a different number of options while sharing the
            ' period count.
            For i = 0 To NumRows - 1
                FpSpread1.Sheets("Alternative 2").Cells(3 + i, 0).Text = i
                ' This test and those below read A2NumMaintMethodCombo, so the first alternative's
                ' setting has no effect on this sheet.
                If A2NumMaintMethodCombo.SelectedItem = "1" Then
                    cellType1.Items = New String() {"R0", "R1"}
                    FpSpread1.Sheets("Alternative 2").Cells(3 + i, 1).CellType = cellType1
                    FpSpread1.Sheets("Alternative 2").Cells(3 + i, 1).Value = 0
                    ' The row is resized here just as on the first sheet, after its option list is
                    ' assigned.
                    pixels = FpSpread1.Sheets("Alternative 2").Rows(3 + i).GetPreferredHeight()
                    FpSpread1.Sheets("Alternative 2").Rows(3 + i).Height = pixels
                ElseIf A2NumMaintMethodCombo.SelectedItem = "2" Then
                    cellType1.Items = New String() {"R0", "R1", "R2"}
                    FpSpread1.Sheets("Alternative 2").Cells(3 + i, 1).CellType = cellType1
                    FpSpread1.Sheets("Alternative 2").Cells(3 + i, 1).Value = 0
                    pixels = FpSpread1.Sheets("Alternative 2").Rows(3 + i).GetPreferredHeight()
                    FpSpread1.Sheets("Alternative 2").Rows(3 + i).Height = pixels
                ElseIf A2NumMaintMethodCombo.SelectedItem = "3" Then
                    cellType1.Items = New String() {"R0", "R1", "R2", "R3"}
                    FpSpread1.Sheets("Alternative 2").Cells(3 + i, 1).CellType = cellType1
                    FpSpread1.Sheets("Alternative 2").Cells(3 + i, 1).Value = 0
                    pixels = FpSpread1.Sheets("Alternative 2").Rows(3 + i).GetPreferredHeight()
                    FpSpread1.Sheets("Alternative 2").Rows(3 + i).Height = pixels
                ElseIf A2NumMaintMethodCombo.SelectedItem = "4" Then
                    cellType1.Items = New String() {"R0", "R1", "R2", "R3", "R4"}
                    FpSpread1.Sheets("Alternative 2").Cells(3 + i, 1).CellType = cellType1
                    FpSpread1.Sheets("Alternative 2").Cells(3 + i, 1).Value = 0
                    pixels = FpSpread1.Sheets("Alternative 2").Rows(3 + i).GetPreferredHeight()
                    FpSpread1.Sheets("Alternative 2").Rows(3 + i).Height = pixels
                ElseIf A2NumMaintMethodCombo.SelectedItem = "5" Then
                    cellType1.Items = New String() {"R0", "R1", "R2", "R3", "R4", "R5"}
                    FpSpread1.Sheets("Alternative 2").Cells(3 + i, 1).CellType = cellType1
                    FpSpread1.Sheets("Alternative 2").Cells(3 + i, 1).Value = 0
                    pixels = FpSpread1.Sheets("Alternative 2").Rows(3 + i).GetPreferredHeight()
                    FpSpread1.Sheets("Alternative 2").Rows(3 + i).Height = pixels
                End If
            Next
        ElseIf nalt = 2 Then
            ' The third alternative repeats the steps on sheet "Alternative 3", driven by
            ' A3NumMaintMethodCombo.
            For i = 0 To NumRows - 1
                FpSpread1.Sheets("Alternative 3").Cells(3 + i, 0).Text = i
                ' Example: with "2" selected here and four periods, rows 3 to 6 of "Alternative 3"
                ' each get the choices R0, R1 and R2, reset to 0.
                If A3NumMaintMethodCombo.SelectedItem = "1" Then
                    cellType1.Items = New String() {"R0", "R1"}
                    FpSpread1.Sheets("Alternative 3").Cells(3 + i, 1).CellType = cellType1
                    FpSpread1.Sheets("Alternative 3").Cells(3 + i, 1).Value = 0
                    pixels = FpSpread1.Sheets("Alternative 3").Rows(3 + i).GetPreferredHeight()
                    FpSpread1.Sheets("Alternative 3").Rows(3 + i).Height = pixels
                ElseIf A3NumMaintMethodCombo.SelectedItem = "2" Then
                    cellType1.Items = New String() {"R0", "R1", "R2"}
                    FpSpread1.Sheets("Alternative 3").Cells(3 + i, 1).CellType = cellType1
                    FpSpread1.Sheets("Alternative 3").Cells(3 + i, 1).Value = 0
                    pixels = FpSpread1.Sheets("Alternative 3").Rows(3 + i).GetPreferredHeight()
                    FpSpread1.Sheets("Alternative 3").Rows(3 + i).Height = pixels
                ElseIf A3NumMaintMethodCombo.SelectedItem = "3" Then
                    cellType1.Items = New String() {"R0", "R1", "R2", "R3"}
                    FpSpread1.Sheets("Alternative 3").Cells(3 + i, 1).CellType = cellType1
                    FpSpread1.Sheets("Alternative 3").Cells(3 + i, 1).Value = 0
                    pixels = FpSpread1.Sheets("Alternative 3").Rows(3 + i).GetPreferredHeight()
                    FpSpread1.Sheets("Alternative 3").Rows(3 + i).Height = pixels
                ElseIf A3NumMaintMethodCombo.SelectedItem = "4" Then
                    cellType1.Items = New String() {"R0", "R1", "R2", "R3", "R4"}
                    FpSpread1.Sheets("Alternative 3").Cells(3 + i, 1).CellType = cellType1
                    FpSpread1.Sheets("Alternative 3").Cells(3 + i, 1).Value = 0
                    pixels = FpSpread1.Sheets("Alternative 3").Rows(3 + i).GetPreferredHeight()
                    FpSpread1.Sheets("Alternative 3").Rows(3 + i).Height = pixels
                ElseIf A3NumMaintMethodCombo.SelectedItem = "5" Then
                    cellType1.Items = New String() {"R0", "R1", "R2", "R3", "R4", "R5"}
                    FpSpread1.Sheets("Alternative 3").Cells(3 + i, 1).CellType = cellType1
                    FpSpread1.Sheets("Alternative 3").Cells(3 + i, 1).Value = 0
                    pixels = FpSpread1.Sheets("Alternative 3").Rows(3 + i).GetPreferredHeight()
                    FpSpread1.Sheets("Alternative 3").Rows(3 + i).Height = pixels
                End If
            Next
        ElseIf nalt = 3 Then
            ' The fourth alternative repeats the steps on sheet "Alternative 4", driven by
            ' A4NumMaintMethodCombo.
            For i = 0 To NumRows - 1
                FpSpread1.Sheets("Alternative 4").Cells(3 + i, 0).Text = i
                ' The option count is read again for every row, which is why the items are
                ' reassigned inside the loop rather than once before it.
                If A4NumMaintMethodCombo.SelectedItem = "1" Then
                    cellType1.Items = New String() {"R0", "R1"}
                    FpSpread1.Sheets("Alternative 4").Cells(3 + i, 1).CellType = cellType1
                    FpSpread1.Sheets("Alternative 4").Cells(3 + i, 1).Value = 0
                    pixels = FpSpread1.Sheets("Alternative 4").Rows(3 + i).GetPreferredHeight()
                    FpSpread1.Sheets("Alternative 4").Rows(3 + i).Height = pixels
                ElseIf A4NumMaintMethodCombo.SelectedItem = "2" Then
                    cellType1.Items = New String() {"R0", "R1", "R2"}
                    FpSpread1.Sheets("Alternative 4").Cells(3 + i, 1).CellType = cellType1
                    FpSpread1.Sheets("Alternative 4").Cells(3 + i, 1).Value = 0
                    pixels = FpSpread1.Sheets("Alternative 4").Rows(3 + i).GetPreferredHeight()
                    FpSpread1.Sheets("Alternative 4").Rows(3 + i).Height = pixels
                ElseIf A4NumMaintMethodCombo.SelectedItem = "3" Then
                    cellType1.Items = New String() {"R0", "R1", "R2", "R3"}
                    FpSpread1.Sheets("Alternative 4").Cells(3 + i, 1).CellType = cellType1
                    FpSpread1.Sheets("Alternative 4").Cells(3 + i, 1).Value = 0
                    pixels = FpSpread1.Sheets("Alternative 4").Rows(3 + i).GetPreferredHeight()
                    FpSpread1.Sheets("Alternative 4").Rows(3 + i).Height = pixels
                ElseIf A4NumMaintMethodCombo.SelectedItem = "4" Then
                    cellType1.Items = New String() {"R0", "R1", "R2", "R3", "R4"}
                    FpSpread1.Sheets("Alternative 4").Cells(3 + i, 1).CellType = cellType1
                    FpSpread1.Sheets("Alternative 4").Cells(3 + i, 1).Value = 0
                    pixels = FpSpread1.Sheets("Alternative 4").Rows(3 + i).GetPreferredHeight()
                    FpSpread1.Sheets("Alternative 4").Rows(3 + i).Height = pixels
                ElseIf A4NumMaintMethodCombo.SelectedItem = "5" Then
                    cellType1.Items = New String() {"R0", "R1", "R2", "R3", "R4", "R5"}
                    FpSpread1.Sheets("Alternative 4").Cells(3 + i, 1).CellType = cellType1
                    FpSpread1.Sheets("Alternative 4").Cells(3 + i, 1).Value = 0
                    pixels = FpSpread1.Sheets("Alternative 4").Rows(3 + i).GetPreferredHeight()
                    FpSpread1.Sheets("Alternative 4").Rows(3 + i).Height = pixels
                End If
            Next
        ElseIf nalt = 4 Then
            ' The fifth alternative repeats the steps on sheet "Alternative 5", driven by
            ' A5NumMaintMethodCombo. This is the highest index handled.
            For i = 0 To NumRows - 1
                FpSpread1.Sheets("Alternative 5").Cells(3 + i, 0).Text = i
                If A5NumMaintMethodCombo.SelectedItem = "1" Then
                    cellType1.Items = New String() {"R0", "R1"}
                    FpSpread1.Sheets("Alternative 5").Cells(3 + i, 1).CellType = cellType1
                    FpSpread1.Sheets("Alternative 5").Cells(3 + i, 1).Value = 0
                    pixels = FpSpread1.Sheets("Alternative 5").Rows(3 + i).GetPreferredHeight()
                    FpSpread1.Sheets("Alternative 5").Rows(3 + i).Height = pixels
                ElseIf A5NumMaintMethodCombo.SelectedItem = "2" Then
                    cellType1.Items = New String() {"R0", "R1", "R2"}
                    FpSpread1.Sheets("Alternative 5").Cells(3 + i, 1).CellType = cellType1
                    FpSpread1.Sheets("Alternative 5").Cells(3 + i, 1).Value = 0
                    pixels = FpSpread1.Sheets("Alternative 5").Rows(3 + i).GetPreferredHeight()
                    FpSpread1.Sheets("Alternative 5").Rows(3 + i).Height = pixels
                ElseIf A5NumMaintMethodCombo.SelectedItem = "3" Then
                    cellType1.Items = New String() {"R0", "R1", "R2", "R3"}
                    FpSpread1.Sheets("Alternative 5").Cells(3 + i, 1).CellType = cellType1
                    FpSpread1.Sheets("Alternative 5").Cells(3 + i, 1).Value = 0
                    pixels = FpSpread1.Sheets("Alternative 5").Rows(3 + i).GetPreferredHeight()
                    FpSpread1.Sheets("Alternative 5").Rows(3 + i).Height = pixels
                ElseIf A5NumMaintMethodCombo.SelectedItem = "4" Then
                    cellType1.Items = New String() {"R0", "R1", "R2", "R3", "R4"}
                    FpSpread1.Sheets("Alternative 5").Cells(3 + i, 1).CellType = cellType1
                    FpSpread1.Sheets("Alternative 5").Cells(3 + i, 1).Value = 0
                    pixels = FpSpread1.Sheets("Alternative 5").Rows(3 + i).GetPreferredHeight()
                    FpSpread1.Sheets("Alternative 5").Rows(3 + i).Height = pixels
                ElseIf A5NumMaintMethodCombo.SelectedItem = "5" Then
                    ' As in the other branches, the six-entry list replaces whatever items the
                    ' shared cell type held before.
                    cellType1.Items = New String() {"R0", "R1", "R2", "R3", "R4", "R5"}
                    FpSpread1.Sheets("Alternative 5").Cells(3 + i, 1).CellType = cellType1
                    FpSpread1.Sheets("Alternative 5").Cells(3 + i, 1).Value = 0
                    pixels = FpSpread1.Sheets("Alternative 5").Rows(3 + i).GetPreferredHeight()
                    ' Nothing is returned once the loop ends, because the result lives in the
                    ' updated cells and row heights of the chosen sheet.
                    FpSpread1.Sheets("Alternative 5").Rows(3 + i).Height = pixels
                End If
            Next
        End If

    End Sub

End Class
