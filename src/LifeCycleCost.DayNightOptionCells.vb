Imports System.Math
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.Office.Interop
Partial Public Class LifeCycleCost
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gives each period row of one alternative's sheet a Day/Night choice cell; nalt 0 to 4 picks
    ''' sheet "Alternative 1" to "Alternative 5", and any other value changes nothing.
    ''' </summary>
    Private Sub SetDayNightOption(ByVal nalt)
        'Purpose: To set the option to day/night when maintenance treatment is done

        Dim objThreeOption As New MultiOptionCellType
        Dim i, period As Integer

        ' The selected period count sets how many rows are filled; a count of zero leaves the
        ' loops empty.
        period = PeriodCombo.SelectedItem
        
        If nalt = 0 Then
                    
            ' Rows start at 3, so period 3 fills rows 3, 4 and 5 in column 2.
            For i = 0 To period - 1
                objThreeOption.Items = New String() {"Day", "Night"}
                FpSpread1.Sheets("Alternative 1").Cells(3 + i, 2).CellType = objThreeOption
                ' Value 0 picks the first item, so every row starts as Day.
                FpSpread1.Sheets("Alternative 1").Cells(3 + i, 2).Value = 0

            Next
        ElseIf nalt = 1 Then

            ' Same row layout as the first alternative, on sheet "Alternative 2"; the later
            ' branches differ only in sheet name.
            For i = 0 To period - 1
                objThreeOption.Items = New String() {"Day", "Night"}
                FpSpread1.Sheets("Alternative 2").Cells(3 + i, 2).CellType = objThreeOption
                FpSpread1.Sheets("Alternative 2").Cells(3 + i, 2).Value = 0

            Next
        ElseIf nalt = 2 Then
            For i = 0 To period - 1
                objThreeOption.Items = New String() {"Day", "Night"}
                FpSpread1.Sheets("Alternative 3").Cells(3 + i, 2).CellType = objThreeOption
                FpSpread1.Sheets("Alternative 3").Cells(3 + i, 2).Value = 0

            Next

        ElseIf nalt = 3 Then
            For i = 0 To period - 1
                objThreeOption.Items = New String() {"Day", "Night"}
                FpSpread1.Sheets("Alternative 4").Cells(3 + i, 2).CellType = objThreeOption
                FpSpread1.Sheets("Alternative 4").Cells(3 + i, 2).Value = 0
            Next
        ElseIf nalt = 4 Then
            For i = 0 To period - 1
                objThreeOption.Items = New String() {"Day", "Night"}
                FpSpread1.Sheets("Alternative 5").Cells(3 + i, 2).CellType = objThreeOption
                FpSpread1.Sheets("Alternative 5").Cells(3 + i, 2).Value = 0

            Next
        End If
    End Sub


End Class
