' Builds a life-cycle cost summary on the "LCCA" sheet of the open Workbook MDI child, using this
' form's per-alternative sheets as the source. SummarizeLCCA first finds the child window, then
' clears the output area. For each alternative it walks years 0 through the selected period,
' copies that year's activity, agency cost and user cost, and discounts both costs to present
' value. Each alternative gets a six-column block that ends with a salvage row, column sums and a
' combined NPV row. Columns and rows are then resized to fit their contents.
Imports Microsoft.Office.Interop
Imports System
Imports System.Drawing.Printing
Partial Public Class LifeCycleCost
    Inherits System.Windows.Forms.Form

    Private Sub SummarizeLCCA()
        Dim LCWorkbook As TotalResults
        'Find current mdi child window so that LCCA window may be updated.
        For ChildIndex As Integer = 0 To Main.MdiChildren.Count - 1
            ' The first eight characters of each child's caption are compared, and if several
            ' children match, the last one in MdiChildren is used.
            Dim Title As String = Mid(Main.MdiChildren(ChildIndex).Text, 1, 8)
            If Title = "Workbook" Then
                LCWorkbook = Main.MdiChildren(ChildIndex)
            End If
        Next ChildIndex

        ' Rows 8-57 and columns 8-37 are cleared first so rows left by an earlier, longer run do
        ' not remain under the new results.
        LCWorkbook.FpSpread1.Sheets("LCCA").ClearRange(8, 8, 50, 30, False)

        Dim Discount As Double
        ' The rate is turned into a growth factor, so a selection of 4 gives 1.04, and a cost in
        ' year 10 is later divided by 1.04^10 ≈ 1.4802.
        Discount = Convert.ToDouble(DiscountCombo.SelectedItem) / 100 + 1

        Dim Period As Integer = Convert.ToInt32(PeriodCombo.SelectedItem)
        Dim NumAlt As Single = Convert.ToInt32(NumAltCombo.SelectedItem)
        Dim Alt As Integer
        ' Each alternative's output starts at column Alt * 6 + 8, so Alternative 1 fills columns
        ' 8–13 and Alternative 2 fills columns 14–19.
        For Alt = 0 To NumAlt - 1
            Dim SheetTitle As String
            Dim PVAgencySum As Double = 0
            Dim PVUserSum As Double = 0
            ' XRow counts only the rows actually written, so skipped years leave no blank rows in
            ' the summary.
            Dim XRow As Integer = 0
            Dim Year As Integer
            SheetTitle = "Alternative " & Alt + 1
            LCWorkbook.FpSpread1.Sheets("LCCA").Cells(8, Alt * 6 + 8).Text = SheetTitle
            LCWorkbook.FpSpread1.Sheets("LCCA").Cells(9, Alt * 6 + 8).Text = "Year"
            LCWorkbook.FpSpread1.Sheets("LCCA").Cells(9, Alt * 6 + 9).Text = "Activity"
            LCWorkbook.FpSpread1.Sheets("LCCA").Cells(9, Alt * 6 + 10).Text = "Agency Cost"
            LCWorkbook.FpSpread1.Sheets("LCCA").Cells(9, Alt * 6 + 11).Text = "PV Agency Cost"
            LCWorkbook.FpSpread1.Sheets("LCCA").Cells(9, Alt * 6 + 12).Text = "User Cost"
            LCWorkbook.FpSpread1.Sheets("LCCA").Cells(9, Alt * 6 + 13).Text = "PV User Cost"
            ' Year Y is read from row 3 + Y of the "Alternative n" sheet, where column 0 is the
            ' year, column 1 the activity, column 8 the agency cost and column 9 the user cost.
            For Year = 0 To Period
                ' A New Construction row is always listed, even when its cost is zero, and its
                ' activity text is copied without a prefix.
                If FpSpread1.Sheets(SheetTitle).Cells(3 + Year, 1).Text = "New" & vbCrLf _
                    & "Construction" Then
                    LCWorkbook.FpSpread1.Sheets("LCCA").Cells(10 + XRow, Alt * 6 + 8).Text = _
                        FpSpread1.Sheets(SheetTitle).Cells(3 + Year, 0).Text
                    LCWorkbook.FpSpread1.Sheets("LCCA").Cells(10 + XRow, Alt * 6 + 9).Text = _
                        FpSpread1.Sheets(SheetTitle).Cells(3 + Year, 1).Value
                    LCWorkbook.FpSpread1.Sheets("LCCA").Cells(10 + XRow, Alt * 6 + 10).Text = _
                        FpSpread1.Sheets(SheetTitle).Cells(3 + Year, 8).Text
                    ' Present value is the cost divided by Discount^Year and rounded to a whole
                    ' number, so 100,000 in year 10 at 4% becomes 67,556.
                    LCWorkbook.FpSpread1.Sheets("LCCA").Cells(10 + XRow, Alt * 6 + 11).Text = _
                        Format(Math.Round(Convert.ToDouble(FpSpread1.Sheets(SheetTitle).Cells(3 + Year, 8).Text) _
                        / (Discount ^ Year)), "#,0.")
                    LCWorkbook.FpSpread1.Sheets("LCCA").Cells(10 + XRow, Alt * 6 + 12).Text = _
                        FpSpread1.Sheets(SheetTitle).Cells(3 + Year, 9).Text
                    LCWorkbook.FpSpread1.Sheets("LCCA").Cells(10 + XRow, Alt * 6 + 13).Text = _
                        Format(Math.Round(Convert.ToDouble(FpSpread1.Sheets(SheetTitle).Cells(3 + Year, 9).Text) _
                        / (Discount ^ Year)), "#,0.")
                    XRow = XRow + 1
                    ' The sums add the rounded per-row values, so the column totals match the
                    ' displayed cells rather than an unrounded total.
                    PVAgencySum = PVAgencySum + Convert.ToDouble( _
                        Math.Round(Convert.ToDouble(FpSpread1.Sheets(SheetTitle).Cells(3 + Year, 8).Text) _
                        / (Discount ^ Year)))
                    PVUserSum = PVUserSum + Convert.ToDouble( _
                        Math.Round(Convert.ToDouble(FpSpread1.Sheets(SheetTitle).Cells(3 + Year, 9).Text) _
                        / (Discount ^ Year)))
                ElseIf FpSpread1.Sheets(SheetTitle).Cells(3 + Year, 8).Value = 0 _
                    Or FpSpread1.Sheets(SheetTitle).Cells(3 + Year, 8).Value < 0 Then
                Else
                    ' All other years are listed only when their agency cost is positive, and a
                    ' year whose agency cost is zero or negative is dropped along with its user
                    ' cost; the activity text gets an "R" prefix.
                    LCWorkbook.FpSpread1.Sheets("LCCA").Cells(10 + XRow, Alt * 6 + 8).Text = _
                        FpSpread1.Sheets(SheetTitle).Cells(3 + Year, 0).Text
                    LCWorkbook.FpSpread1.Sheets("LCCA").Cells(10 + XRow, Alt * 6 + 9).Text = _
                        "R" & FpSpread1.Sheets(SheetTitle).Cells(3 + Year, 1).Value
                    LCWorkbook.FpSpread1.Sheets("LCCA").Cells(10 + XRow, Alt * 6 + 10).Text = _
                        FpSpread1.Sheets(SheetTitle).Cells(3 + Year, 8).Text
                    LCWorkbook.FpSpread1.Sheets("LCCA").Cells(10 + XRow, Alt * 6 + 11).Text = _
                        Format(Math.Round(Convert.ToDouble(FpSpread1.Sheets(SheetTitle).Cells(3 + Year, 8).Text) _
                        / (Discount ^ Year)), "#,0.")
                    LCWorkbook.FpSpread1.Sheets("LCCA").Cells(10 + XRow, Alt * 6 + 12).Text = _
                        FpSpread1.Sheets(SheetTitle).Cells(3 + Year, 9).Text
                    LCWorkbook.FpSpread1.Sheets("LCCA").Cells(10 + XRow, Alt * 6 + 13).Text = _
                        Format(Math.Round(Convert.ToDouble(FpSpread1.Sheets(SheetTitle).Cells(3 + Year, 9).Text) _
                        / (Discount ^ Year)), "#,0.")
                    XRow = XRow + 1
                    PVAgencySum = PVAgencySum + Convert.ToDouble( _
                         Math.Round(Convert.ToDouble(FpSpread1.Sheets(SheetTitle).Cells(3 + Year, 8).Text) _
                         / (Discount ^ Year)))
                    PVUserSum = PVUserSum + Convert.ToDouble( _
                        Math.Round(Convert.ToDouble(FpSpread1.Sheets(SheetTitle).Cells(3 + Year, 9).Text) _
                        / (Discount ^ Year)))
                End If
            Next Year

            ' The salvage value is read from the last year's row and discounted over the
            ' analysis period.
            Dim SalvageValue As Double = Math.Round(Convert.ToDouble( _
                FpSpread1.Sheets(SheetTitle).Cells(3 + Period, 8).Text) / (Discount ^ Period))
            ' The salvage row goes directly below the last listed year, and only its agency-cost
            ' columns are filled.
            LCWorkbook.FpSpread1.Sheets("LCCA").Cells(10 + XRow, Alt * 6 + 8).Text = Period
            LCWorkbook.FpSpread1.Sheets("LCCA").Cells(10 + XRow, Alt * 6 + 9).Text = "Salvage Cost"
            LCWorkbook.FpSpread1.Sheets("LCCA").Cells(10 + XRow, Alt * 6 + 10).Text = _
                FpSpread1.Sheets(SheetTitle).Cells(3 + Period, 8).Text
            LCWorkbook.FpSpread1.Sheets("LCCA").Cells(10 + XRow, Alt * 6 + 11).Text = _
                Format(SalvageValue, "#,0.")
            LCWorkbook.FpSpread1.Sheets("LCCA").Cells(11 + XRow, Alt * 6 + 8).Text = "Column Sums"
            ' The salvage present value is added to the agency column total but not to the user
            ' total.
            LCWorkbook.FpSpread1.Sheets("LCCA").Cells(11 + XRow, Alt * 6 + 11).Text = _
                Format(Math.Round(PVAgencySum + SalvageValue), "#,0.")
            LCWorkbook.FpSpread1.Sheets("LCCA").Cells(11 + XRow, Alt * 6 + 13).Text = _
            Format(Math.Round(PVUserSum), "#,0.")
            LCWorkbook.FpSpread1.Sheets("LCCA").Cells(12 + XRow, Alt * 6 + 8).Text = "NPV Sum" & vbCrLf _
                & "(Agency + User)"
            ' The combined NPV is the rounded agency total (including salvage) plus the rounded
            ' user total, and it is written in the block's User Cost column.
            LCWorkbook.FpSpread1.Sheets("LCCA").Cells(12 + XRow, Alt * 6 + 12).Text = _
            Format(Math.Round(PVAgencySum + SalvageValue) + Math.Round(PVUserSum), "#,0.")
        Next Alt

        Dim i As Integer
        Dim PWidth As Integer
        Dim PHeight As Integer
        ' Indexes 0–37 reach the last column of a fifth alternative block (columns 32–37), but row
        ' resizing stops at row 37.
        For i = 0 To 37
            PWidth = LCWorkbook.FpSpread1.Sheets("LCCA").Columns(i).GetPreferredWidth()
            PHeight = LCWorkbook.FpSpread1.Sheets("LCCA").Rows(i).GetPreferredHeight()
            LCWorkbook.FpSpread1.Sheets("LCCA").Columns(i).Width = PWidth
            LCWorkbook.FpSpread1.Sheets("LCCA").Rows(i).Height = PHeight
        Next i

    End Sub
End Class
