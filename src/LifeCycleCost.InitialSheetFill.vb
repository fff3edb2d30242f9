' Fills one alternative's sheet in the FpSpread1 grid with starting cost figures, picked by the
' index passed in. FillM0DataCells first writes zeros across every year row of that sheet. When
' that alternative's YesNCRadio button is checked, it then overwrites the first year row with
' amounts from its NC text boxes, a treatment cost scaled by the total treatment area, and a
' figure from CalculateUserCost. It then writes a salvage row below the year rows and a summary
' row below that, discounting with the rate from DiscountCombo over the years from PeriodCombo.
' The summary sums are read back from cells written earlier in the same call, so the zeroing and
' first-row steps must run first.
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports Microsoft.Office.Interop
Imports FarPoint.Excel

Partial Public Class LifeCycleCost
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' nalt picks the sheet: 0 through 4 map to "Alternative 1" through "Alternative 5", and any
    ''' other value matches no branch, so nothing is written. The treatment area, rate and period
    ''' are still parsed before any branch, so bad text there throws even then. nalt is an Object,
    ''' so each "nalt = n" test is a late-bound comparison against an integer.
    ''' </summary>
    Private Sub FillM0DataCells(ByVal nalt As Object)

        'fill values into Mo data cells for each alternative

        Dim tottreatarea As Single = Convert.ToSingle(TotTreatAreaTxt.Text)
        'get discount rate
        Dim DiscType As String

        ' If nothing is selected, SelectedItem is Nothing and Convert.ToSingle returns 0, so the
        ' rate is zero and every discount factor below becomes 1.
        Dim Interest As Single = Convert.ToSingle(DiscountCombo.SelectedItem)
        ' The combo holds a percentage; dividing by 100 gives the fraction used in every (1 +
        ' IntRate) ^ n factor, e.g. 4 becomes 0.04 and a two-step factor is 1.04 ^ 2 = 1.0816.
        Dim IntRate As Single = Interest / 100


        Dim addrowheight As Integer = 0
        Dim numalt As Integer = 0
        ' Bracketed because CType is a Visual Basic keyword; this one GeneralCellType instance is
        ' assigned to cell (3, 1) of whichever sheet the chosen branch fills.
        Dim [CType] As New GeneralCellType
        ' period sets how many year rows are filled and where the extra rows land: year rows run
        ' from row 3 to row period + 2, the salvage row is period + 3 and the summary row period +
        ' 4. For example, period 20 gives year rows 3 to 22, salvage row 23 and summary row 24.
        ' With period 0 both loops are skipped and the salvage row lands on row 3, the same row
        ' the new-construction block writes.
        Dim period As Integer = CInt(PeriodCombo.SelectedItem)

        ' These working values are shared by all branches: the first loop holds them at 0, and the
        ' chosen branch below overwrites them with that alternative's first-row inputs.
        Dim WorkDays As Single
        Dim AgencyCost As Single
        Dim UserCost As Single
        Dim UnitCost As Single
        Dim TreatCost As Single
        Dim TotalCost As Single
        Dim TotalCostDay As Single
        Dim TotalCostTotal As Single
        ' NPVValue and NPVTotal carry the first row's discounted and undiscounted totals between
        ' the calculation and the cell write.
        Dim NPVValue As Single
        Dim NPVTotal As Single
        ' Holds the amount read from the chosen alternative's SavageTxt box; it is written negated
        ' as the salvage row's cost and also discounted over the full period.
        Dim SavageCost As Single

        ' First pass: every year row of the chosen sheet is overwritten with zeros in columns 3 to
        ' 11, so amounts left from an earlier fill cannot enter the sums read back later in this
        ' method.
        For j As Integer = 0 To period - 1

            ' Reset on each pass; nothing in this loop changes them, so every year row gets 0 in
            ' columns 3 to 5.
            WorkDays = 0
            AgencyCost = 0
            UserCost = 0

            ' Only the branch whose index equals nalt writes; the five branches differ only in the
            ' sheet name.
            If nalt = 0 Then

                ' Row 3 + j is year j + 1. Columns 3 to 5 take the work-day, agency and user
                ' figures, columns 6 and 7 the literal "0", and columns 8 to 11 the three totals
                ' and the discounted value.
                FpSpread1.Sheets("Alternative 1").Cells(3 + j, 3).Text = WorkDays
                FpSpread1.Sheets("Alternative 1").Cells(3 + j, 4).Text = AgencyCost
                FpSpread1.Sheets("Alternative 1").Cells(3 + j, 5).Text = UserCost
                FpSpread1.Sheets("Alternative 1").Cells(3 + j, 6).Text = "0"
                FpSpread1.Sheets("Alternative 1").Cells(3 + j, 7).Text = "0"
                TotalCost = 0
                FpSpread1.Sheets("Alternative 1").Cells(3 + j, 8).Text = TotalCost
                TotalCostDay = 0
                FpSpread1.Sheets("Alternative 1").Cells(3 + j, 9).Text = TotalCostDay
                TotalCostTotal = 0
                FpSpread1.Sheets("Alternative 1").Cells(3 + j, 10).Text = TotalCostTotal
                NPVTotal = 0
                NPVValue = 0
                FpSpread1.Sheets("Alternative 1").Cells(3 + j, 11).Text = NPVValue
                ' GetPreferredHeight returns the height the row's current content needs; assigning
                ' it back fits each year row to what was just written.
                addrowheight = FpSpread1.Sheets("Alternative 1").Rows(3 + j).GetPreferredHeight
                FpSpread1.Sheets("Alternative 1").Rows(3 + j).Height = addrowheight

            ElseIf nalt = 1 Then

                ' Same zeroing for the second sheet; each Single assigned to Text is converted to
                ' its string form, so these cells hold "0".
                FpSpread1.Sheets("Alternative 2").Cells(3 + j, 3).Text = WorkDays
                FpSpread1.Sheets("Alternative 2").Cells(3 + j, 4).Text = AgencyCost
                FpSpread1.Sheets("Alternative 2").Cells(3 + j, 5).Text = UserCost
                FpSpread1.Sheets("Alternative 2").Cells(3 + j, 6).Text = "0"
                FpSpread1.Sheets("Alternative 2").Cells(3 + j, 7).Text = "0"
                TotalCost = 0
                FpSpread1.Sheets("Alternative 2").Cells(3 + j, 8).Text = TotalCost
                TotalCostDay = 0
                FpSpread1.Sheets("Alternative 2").Cells(3 + j, 9).Text = TotalCostDay
                TotalCostTotal = 0
                FpSpread1.Sheets("Alternative 2").Cells(3 + j, 10).Text = TotalCostTotal
                NPVTotal = 0
                NPVValue = 0
                FpSpread1.Sheets("Alternative 2").Cells(3 + j, 11).Text = NPVValue
                ' Row resizing happens inside the loop, once per year row, after that row's eleven
                ' cells are set.
                addrowheight = FpSpread1.Sheets("Alternative 2").Rows(3 + j).GetPreferredHeight
                FpSpread1.Sheets("Alternative 2").Rows(3 + j).Height = addrowheight

            ElseIf nalt = 2 Then

                ' Third sheet, same column layout and zeros as the first branch.
                FpSpread1.Sheets("Alternative 3").Cells(3 + j, 3).Text = WorkDays
                FpSpread1.Sheets("Alternative 3").Cells(3 + j, 4).Text = AgencyCost
                FpSpread1.Sheets("Alternative 3").Cells(3 + j, 5).Text = UserCost
                FpSpread1.Sheets("Alternative 3").Cells(3 + j, 6).Text = "0"
                FpSpread1.Sheets("Alternative 3").Cells(3 + j, 7).Text = "0"
                TotalCost = 0
                FpSpread1.Sheets("Alternative 3").Cells(3 + j, 8).Text = TotalCost
                TotalCostDay = 0
                FpSpread1.Sheets("Alternative 3").Cells(3 + j, 9).Text = TotalCostDay
                TotalCostTotal = 0
                FpSpread1.Sheets("Alternative 3").Cells(3 + j, 10).Text = TotalCostTotal
                NPVTotal = 0
                NPVValue = 0
                FpSpread1.Sheets("Alternative 3").Cells(3 + j, 11).Text = NPVValue
                addrowheight = FpSpread1.Sheets("Alternative 3").Rows(3 + j).GetPreferredHeight
                FpSpread1.Sheets("Alternative 3").Rows(3 + j).Height = addrowheight

            ElseIf nalt = 3 Then

                ' Fourth sheet; the row index again starts at 3, so rows 0 to 2 are never touched
                ' by this loop.
                FpSpread1.Sheets("Alternative 4").Cells(3 + j, 3).Text = WorkDays
                FpSpread1.Sheets("Alternative 4").Cells(3 + j, 4).Text = AgencyCost
                FpSpread1.Sheets("Alternative 4").Cells(3 + j, 5).Text = UserCost
                FpSpread1.Sheets("Alternative 4").Cells(3 + j, 6).Text = "0"
                FpSpread1.Sheets("Alternative 4").Cells(3 + j, 7).Text = "0"
                TotalCost = 0
                FpSpread1.Sheets("Alternative 4").Cells(3 + j, 8).Text = TotalCost
                TotalCostDay = 0
                FpSpread1.Sheets("Alternative 4").Cells(3 + j, 9).Text = TotalCostDay
                TotalCostTotal = 0
                FpSpread1.Sheets("Alternative 4").Cells(3 + j, 10).Text = TotalCostTotal
                NPVTotal = 0
                NPVValue = 0
                FpSpread1.Sheets("Alternative 4").Cells(3 + j, 11).Text = NPVValue
                addrowheight = FpSpread1.Sheets("Alternative 4").Rows(3 + j).GetPreferredHeight
                FpSpread1.Sheets("Alternative 4").Rows(3 + j).Height = addrowheight

            ElseIf nalt = 4 Then

                ' Fifth sheet; index 4 is the highest value any branch accepts.
                FpSpread1.Sheets("Alternative 5").Cells(3 + j, 3).Text = WorkDays
                FpSpread1.Sheets("Alternative 5").Cells(3 + j, 4).Text = AgencyCost
                FpSpread1.Sheets("Alternative 5").Cells(3 + j, 5).Text = UserCost
                FpSpread1.Sheets("Alternative 5").Cells(3 + j, 6).Text = "0"
                FpSpread1.Sheets("Alternative 5").Cells(3 + j, 7).Text = "0"
                TotalCost = 0
                FpSpread1.Sheets("Alternative 5").Cells(3 + j, 8).Text = TotalCost
                TotalCostDay = 0
                FpSpread1.Sheets("Alternative 5").Cells(3 + j, 9).Text = TotalCostDay
                TotalCostTotal = 0
                FpSpread1.Sheets("Alternative 5").Cells(3 + j, 10).Text = TotalCostTotal
                NPVTotal = 0
                NPVValue = 0
                FpSpread1.Sheets("Alternative 5").Cells(3 + j, 11).Text = NPVValue
                addrowheight = FpSpread1.Sheets("Alternative 5").Rows(3 + j).GetPreferredHeight
                FpSpread1.Sheets("Alternative 5").Rows(3 + j).Height = addrowheight
            End If

        Next

        ' Set once before the branches, so every branch passes "Day" to CalculateUserCost along
        ' with the integer work-day count and 0.
        DiscType = "Day"

        ' Second pass: only the chosen sheet gets its first-row inputs, salvage row and summary
        ' row.
        If nalt = 0 Then

            ' Declared inside each branch, so each branch has its own accumulators; they are also
            ' zeroed explicitly before the summing loop.
            Dim SalCostNPV As Single
            Dim NPVTotalAgencyCostbyYear As Single
            Dim NPVTotalUserCostbyYear As Single
            Dim NPVTotalCostbyYear As Single
            'Find total cost of life cycle:
            'cost of new construction (or service life x number workdays from today)
            'cost of salvage value of pavement at end of life cycle

            SavageCost = Convert.ToSingle(SavageTxt1.Text)
            ' When the radio is unchecked, row 3 keeps the zeros from the first pass, so the
            ' summary's cost sums come out 0 and only the salvage figures are nonzero.
            If YesNCRadio1.Checked = True Then

                ' Cell (3, 1) gets the general cell type before the two-line label, joined with
                ' vbCrLf, is written into it.
                FpSpread1.Sheets("Alternative 1").Cells(3, 1).CellType = [CType]
                FpSpread1.Sheets("Alternative 1").Cells(3, 1).Text = "New" & vbCrLf & "Construction"
                ' Each Convert.ToSingle on box text uses the current culture's number format and
                ' throws on empty or non-numeric text, which stops the fill partway with earlier
                ' cells already written.
                WorkDays = Convert.ToSingle(NCWorkDayTxt1.Text)
                FpSpread1.Sheets("Alternative 1").Cells(3, 3).Text = WorkDays
                AgencyCost = Convert.ToSingle(NCAdminTxt1.Text)
                FpSpread1.Sheets("Alternative 1").Cells(3, 4).Text = AgencyCost
                UserCost = Convert.ToSingle(NCTrafficTxt1.Text)
                FpSpread1.Sheets("Alternative 1").Cells(3, 5).Text = UserCost
                UnitCost = Convert.ToSingle(NCUnitCostTxt1.Text)
                FpSpread1.Sheets("Alternative 1").Cells(3, 6).Text = UnitCost
                ' The treatment cost scales the unit cost by the total area read at the top, e.g.
                ' area 5000 at unit cost 2.5 gives 12500.
                TreatCost = tottreatarea * UnitCost
                FpSpread1.Sheets("Alternative 1").Cells(3, 7).Text = TreatCost
                ' Column 8 adds the three money inputs but not the CalculateUserCost figure, e.g.
                ' 1000 + 2000 + 12500 = 15500.
                TotalCost = AgencyCost + UserCost + TreatCost
                FpSpread1.Sheets("Alternative 1").Cells(3, 8).Text = TotalCost

                'change to costs from equations

                TotalCostDay = CalculateUserCost(DiscType, CInt(WorkDays), 0)
                ' CInt rounds WorkDays to the nearest whole number, with halves going to the even
                ' neighbour, so 2.5 days is passed as 2 and 3.5 as 4.
                FpSpread1.Sheets("Alternative 1").Cells(3, 9).Text = TotalCostDay

                ' Column 10 is column 8 plus the CalculateUserCost figure, e.g. 15500 + 800 =
                ' 16300.
                TotalCostTotal = AgencyCost + UserCost + TreatCost + TotalCostDay
                FpSpread1.Sheets("Alternative 1").Cells(3, 10).Text = TotalCostTotal

                NPVTotal = TotalCostTotal
                ' The exponent 0 makes the factor 1, so the first year's discounted value equals
                ' TotalCostTotal, e.g. 16300 stays 16300.
                NPVValue = NPVTotal / (1 + IntRate) ^ 0
                FpSpread1.Sheets("Alternative 1").Cells(3, 11).Text = NPVValue

            End If

            '5/20/09 add NPV cost of Salvage cost from required salvage
            FpSpread1.Sheets("Alternative 1").Cells(4 + period, 0).Text = "NPV Salvage" & vbCrLf & "Cost"
            '5/20/09 add NPV total cost by year
            FpSpread1.Sheets("Alternative 1").Cells(4 + period, 3).Text = "NPV Total" & vbCrLf & "Agency Cost"

            '5/20/09 add NPV user cost by year
            FpSpread1.Sheets("Alternative 1").Cells(4 + period, 6).Text = "NPV Total" & vbCrLf & "User Cost"

            '5/20/09 add NPV total cost by year
            FpSpread1.Sheets("Alternative 1").Cells(4 + period, 9).Text = "NPV Total" & vbCrLf & "Cost"
            '5/20/09 NPV labels in black, amounts in blue
            FpSpread1.Sheets("Alternative 1").Cells(4 + period, 0).ForeColor = Color.Black
            ' The four summary labels sit in columns 0, 3, 6 and 9 of row period + 4, and each
            ' amount goes in the next column over, written after the sums are computed.
            FpSpread1.Sheets("Alternative 1").Cells(4 + period, 3).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 1").Cells(4 + period, 6).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 1").Cells(4 + period, 9).ForeColor = Color.Black

            ' The accumulators start at 0 so that a period of 0 leaves all three sums at 0.
            NPVTotalCostbyYear = 0
            NPVTotalUserCostbyYear = 0
            NPVTotalAgencyCostbyYear = 0
            '5/20/09 summed yearly NPV of Costs
            For j As Integer = 1 To period
                ' Year row 2 + j is divided by (1 + IntRate) ^ (j - 1), so row 3 is not discounted
                ' and row 4 is divided once; at 4 percent, 1000 in row 4 counts as 1000 / 1.04 ≈
                ' 961.54. Because the first pass zeroed every year row and only row 3 was
                ' rewritten, the sums here come from row 3 alone.
                NPVTotalCostbyYear = NPVTotalCostbyYear + (Convert.ToSingle(FpSpread1.Sheets("Alternative 1").Cells(2 + j, 8).Value) / (1 + IntRate) ^ (j - 1))
                NPVTotalUserCostbyYear = NPVTotalUserCostbyYear + (Convert.ToSingle(FpSpread1.Sheets("Alternative 1").Cells(2 + j, 9).Value) / (1 + IntRate) ^ (j - 1))
                ' Column 11 already holds discounted values, so this sum adds them with no further
                ' factor.
                NPVTotalAgencyCostbyYear = NPVTotalAgencyCostbyYear + (Convert.ToSingle(FpSpread1.Sheets("Alternative 1").Cells(2 + j, 11).Value))
            Next
            ' The salvage row's column 0 shows the period count, e.g. 20.
            FpSpread1.Sheets("Alternative 1").Cells(3 + period, 0).Text = period
            FpSpread1.Sheets("Alternative 1").Cells(3 + period, 1).Text = "Salvage" & vbCrLf & "Cost"
            ' The salvage amount is written negated in columns 8 and 10, e.g. 10000 becomes
            ' -10000. Math.Round with no digit count rounds a midpoint to the even whole number.
            FpSpread1.Sheets("Alternative 1").Cells(3 + period, 8).Text = Math.Round(SavageCost * (-1))
            FpSpread1.Sheets("Alternative 1").Cells(3 + period, 10).Text = Math.Round(SavageCost * (-1))

            ' The salvage is discounted over the full period, one step beyond the last year row's
            ' exponent of period - 1. For example, 10000 at 4 percent over 20 years is 10000 /
            ' 1.04 ^ 20 ≈ 10000 / 2.1911 ≈ 4563.87, stored as -4564 after rounding.
            SalCostNPV = SavageCost / ((1 + IntRate) ^ period) * (-1)
            FpSpread1.Sheets("Alternative 1").Cells(3 + period, 11).Text = Math.Round(SalCostNPV, 0)

            ' The same rounded salvage figure is repeated in the summary row's column 1, next to
            ' its label in column 0.
            FpSpread1.Sheets("Alternative 1").Cells(4 + period, 1).Text = Math.Round(SalCostNPV, 0)
            '5/20/09 added output of NPV total cost and user cost
            FpSpread1.Sheets("Alternative 1").Cells(4 + period, 4).Text = Math.Round(NPVTotalCostbyYear, 0)
            FpSpread1.Sheets("Alternative 1").Cells(4 + period, 7).Text = Math.Round(NPVTotalUserCostbyYear, 0)
            ' Summary column 10 adds the column 11 sum and the negative salvage NPV, e.g. 16300 +
            ' (-4564.0) rounds to 11736.
            FpSpread1.Sheets("Alternative 1").Cells(4 + period, 10).Text = Math.Round(NPVTotalAgencyCostbyYear + SalCostNPV, 0)
            ' Amount cells are blue and their labels in the preceding columns black, matching the
            ' colouring set on the label cells above.
            FpSpread1.Sheets("Alternative 1").Cells(4 + period, 1).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 1").Cells(4 + period, 4).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 1").Cells(4 + period, 7).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 1").Cells(4 + period, 10).ForeColor = Color.Blue

        ElseIf nalt = 1 Then

            Dim SalCostNPV As Single
            Dim NPVTotalAgencyCostbyYear As Single
            Dim NPVTotalUserCostbyYear As Single
            Dim NPVTotalCostbyYear As Single
            'Find total cost of life cycle:
            'cost of new construction (or service life x number workdays from today)
            'cost of salvage value of pavement at end of life cycle

            SavageCost = Convert.ToSingle(SavageTxt2.Text)
            ' The second alternative reads its own NC boxes and SavageTxt2; only the control
            ' suffix and sheet name differ from the first branch.
            If YesNCRadio2.Checked = True Then
                FpSpread1.Sheets("Alternative 2").Cells(3, 1).CellType = [CType]
                FpSpread1.Sheets("Alternative 2").Cells(3, 1).Text = "New" & vbCrLf & "Construction"
                WorkDays = Convert.ToSingle(NCWorkDayTxt2.Text)
                FpSpread1.Sheets("Alternative 2").Cells(3, 3).Text = WorkDays
                AgencyCost = Convert.ToSingle(NCAdminTxt2.Text)
                FpSpread1.Sheets("Alternative 2").Cells(3, 4).Text = AgencyCost
                UserCost = Convert.ToSingle(NCTrafficTxt2.Text)
                FpSpread1.Sheets("Alternative 2").Cells(3, 5).Text = UserCost
                UnitCost = Convert.ToSingle(NCUnitCostTxt2.Text)
                FpSpread1.Sheets("Alternative 2").Cells(3, 6).Text = UnitCost
                TreatCost = tottreatarea * UnitCost
                FpSpread1.Sheets("Alternative 2").Cells(3, 7).Text = TreatCost
                TotalCost = AgencyCost + UserCost + TreatCost
                FpSpread1.Sheets("Alternative 2").Cells(3, 8).Text = TotalCost

                ' WorkDays, still a Single parsed from NCWorkDayTxt2, is rounded by CInt before
                ' being passed, so fractional day counts never reach CalculateUserCost.
                TotalCostDay = CalculateUserCost(DiscType, CInt(WorkDays), 0)
                FpSpread1.Sheets("Alternative 2").Cells(3, 9).Text = TotalCostDay

                TotalCostTotal = AgencyCost + UserCost + TreatCost + TotalCostDay
                FpSpread1.Sheets("Alternative 2").Cells(3, 10).Text = TotalCostTotal

                ' Stored before discounting so the column 11 value and column 10 value start from
                ' the same total.
                NPVTotal = TotalCostTotal
                NPVValue = NPVTotal / (1 + IntRate) ^ 0
                FpSpread1.Sheets("Alternative 2").Cells(3, 11).Text = NPVValue
            End If

            '5/20/09 add NPV cost of Salvage cost from required salvage
            FpSpread1.Sheets("Alternative 2").Cells(4 + period, 0).Text = "NPV Salvage" & vbCrLf & "Cost"
            '5/20/09 add NPV total cost by year
            FpSpread1.Sheets("Alternative 2").Cells(4 + period, 3).Text = "NPV Total" & vbCrLf & "Agency Cost"

            '5/20/09 add NPV user cost by year
            FpSpread1.Sheets("Alternative 2").Cells(4 + period, 6).Text = "NPV Total" & vbCrLf & "User Cost"

            '5/20/09 add NPV total cost by year
            FpSpread1.Sheets("Alternative 2").Cells(4 + period, 9).Text = "NPV Total" & vbCrLf & "Cost"
            '5/20/09 NPV labels in black, amounts in blue
            FpSpread1.Sheets("Alternative 2").Cells(4 + period, 0).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 2").Cells(4 + period, 3).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 2").Cells(4 + period, 6).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 2").Cells(4 + period, 9).ForeColor = Color.Black

            NPVTotalCostbyYear = 0
            NPVTotalUserCostbyYear = 0
            NPVTotalAgencyCostbyYear = 0
            '5/20/09 summed yearly NPV of Costs
            For j As Integer = 1 To period
                ' The sums read the sheet's cells, not the locals, so they reflect whatever row 3
                ' holds after the block above, including zeros when the radio is unchecked.
                NPVTotalCostbyYear = NPVTotalCostbyYear + (Convert.ToSingle(FpSpread1.Sheets("Alternative 2").Cells(2 + j, 8).Value) / (1 + IntRate) ^ (j - 1))
                NPVTotalUserCostbyYear = NPVTotalUserCostbyYear + (Convert.ToSingle(FpSpread1.Sheets("Alternative 2").Cells(2 + j, 9).Value) / (1 + IntRate) ^ (j - 1))
                NPVTotalAgencyCostbyYear = NPVTotalAgencyCostbyYear + (Convert.ToSingle(FpSpread1.Sheets("Alternative 2").Cells(2 + j, 11).Value))
            Next
            FpSpread1.Sheets("Alternative 2").Cells(3 + period, 0).Text = period
            FpSpread1.Sheets("Alternative 2").Cells(3 + period, 1).Text = "Salvage" & vbCrLf & "Cost"
            FpSpread1.Sheets("Alternative 2").Cells(3 + period, 8).Text = Math.Round(SavageCost * (-1))
            FpSpread1.Sheets("Alternative 2").Cells(3 + period, 10).Text = Math.Round(SavageCost * (-1))

            ' With a zero rate the divisor is 1 and the salvage NPV equals the negated salvage
            ' amount, e.g. -10000.
            SalCostNPV = SavageCost / ((1 + IntRate) ^ period) * (-1)
            FpSpread1.Sheets("Alternative 2").Cells(3 + period, 11).Text = Math.Round(SalCostNPV, 0)

            FpSpread1.Sheets("Alternative 2").Cells(4 + period, 1).Text = Math.Round(SalCostNPV, 0)
            '5/20/09 added output of NPV total cost and user cost
            FpSpread1.Sheets("Alternative 2").Cells(4 + period, 4).Text = Math.Round(NPVTotalCostbyYear, 0)
            FpSpread1.Sheets("Alternative 2").Cells(4 + period, 7).Text = Math.Round(NPVTotalUserCostbyYear, 0)
            ' Rounding happens only at output; the sums themselves keep their fractional parts
            ' until this point.
            FpSpread1.Sheets("Alternative 2").Cells(4 + period, 10).Text = Math.Round(NPVTotalAgencyCostbyYear + SalCostNPV, 0)
            FpSpread1.Sheets("Alternative 2").Cells(4 + period, 1).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 2").Cells(4 + period, 4).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 2").Cells(4 + period, 7).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 2").Cells(4 + period, 10).ForeColor = Color.Blue

        ElseIf nalt = 2 Then

            Dim SalCostNPV As Single
            Dim NPVTotalAgencyCostbyYear As Single
            Dim NPVTotalUserCostbyYear As Single
            Dim NPVTotalCostbyYear As Single
            'Find total cost of life cycle:
            'cost of new construction (or service life x number workdays from today)
            'cost of salvage value of pavement at end of life cycle

            SavageCost = Convert.ToSingle(SavageTxt3.Text)
            ' The third alternative follows the same order: salvage amount parsed first, then the
            ' optional first row, then salvage and summary rows.
            If YesNCRadio3.Checked = True Then
                FpSpread1.Sheets("Alternative 3").Cells(3, 1).CellType = [CType]
                FpSpread1.Sheets("Alternative 3").Cells(3, 1).Text = "New" & vbCrLf & "Construction"
                WorkDays = Convert.ToSingle(NCWorkDayTxt3.Text)
                FpSpread1.Sheets("Alternative 3").Cells(3, 3).Text = WorkDays
                AgencyCost = Convert.ToSingle(NCAdminTxt3.Text)
                FpSpread1.Sheets("Alternative 3").Cells(3, 4).Text = AgencyCost
                UserCost = Convert.ToSingle(NCTrafficTxt3.Text)
                FpSpread1.Sheets("Alternative 3").Cells(3, 5).Text = UserCost
                UnitCost = Convert.ToSingle(NCUnitCostTxt3.Text)
                FpSpread1.Sheets("Alternative 3").Cells(3, 6).Text = UnitCost
                TreatCost = tottreatarea * UnitCost
                FpSpread1.Sheets("Alternative 3").Cells(3, 7).Text = TreatCost
                TotalCost = AgencyCost + UserCost + TreatCost
                FpSpread1.Sheets("Alternative 3").Cells(3, 8).Text = TotalCost

                ' The returned figure is written to column 9 and also feeds column 10, so a change
                ' in CalculateUserCost affects both cells and the summary's second sum.
                TotalCostDay = CalculateUserCost(DiscType, CInt(WorkDays), 0)
                FpSpread1.Sheets("Alternative 3").Cells(3, 9).Text = TotalCostDay

                TotalCostTotal = AgencyCost + UserCost + TreatCost + TotalCostDay
                FpSpread1.Sheets("Alternative 3").Cells(3, 10).Text = TotalCostTotal

                NPVTotal = TotalCostTotal
                NPVValue = NPVTotal / (1 + IntRate) ^ 0
                FpSpread1.Sheets("Alternative 3").Cells(3, 11).Text = NPVValue
            End If

            '5/20/09 add NPV cost of Salvage cost from required salvage
            FpSpread1.Sheets("Alternative 3").Cells(4 + period, 0).Text = "NPV Salvage" & vbCrLf & "Cost"
            '5/20/09 add NPV total cost by year
            FpSpread1.Sheets("Alternative 3").Cells(4 + period, 3).Text = "NPV Total" & vbCrLf & "Agency Cost"

            '5/20/09 add NPV user cost by year
            FpSpread1.Sheets("Alternative 3").Cells(4 + period, 6).Text = "NPV Total" & vbCrLf & "User Cost"

            '5/20/09 add NPV total cost by year
            FpSpread1.Sheets("Alternative 3").Cells(4 + period, 9).Text = "NPV Total" & vbCrLf & "Cost"
            '5/20/09 NPV labels in black, amounts in blue
            FpSpread1.Sheets("Alternative 3").Cells(4 + period, 0).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 3").Cells(4 + period, 3).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 3").Cells(4 + period, 6).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 3").Cells(4 + period, 9).ForeColor = Color.Black

            NPVTotalCostbyYear = 0
            NPVTotalUserCostbyYear = 0
            NPVTotalAgencyCostbyYear = 0
            '5/20/09 summed yearly NPV of Costs
            For j As Integer = 1 To period
                ' Column 8 feeds the first summary sum and column 9 the second, each with the same
                ' per-year discount factor.
                NPVTotalCostbyYear = NPVTotalCostbyYear + (Convert.ToSingle(FpSpread1.Sheets("Alternative 3").Cells(2 + j, 8).Value) / (1 + IntRate) ^ (j - 1))
                NPVTotalUserCostbyYear = NPVTotalUserCostbyYear + (Convert.ToSingle(FpSpread1.Sheets("Alternative 3").Cells(2 + j, 9).Value) / (1 + IntRate) ^ (j - 1))
                NPVTotalAgencyCostbyYear = NPVTotalAgencyCostbyYear + (Convert.ToSingle(FpSpread1.Sheets("Alternative 3").Cells(2 + j, 11).Value))
            Next
            FpSpread1.Sheets("Alternative 3").Cells(3 + period, 0).Text = period
            FpSpread1.Sheets("Alternative 3").Cells(3 + period, 1).Text = "Salvage" & vbCrLf & "Cost"
            FpSpread1.Sheets("Alternative 3").Cells(3 + period, 8).Text = Math.Round(SavageCost * (-1))
            FpSpread1.Sheets("Alternative 3").Cells(3 + period, 10).Text = Math.Round(SavageCost * (-1))

            ' All arithmetic here is in Single, so large totals carry about seven significant
            ' digits before rounding.
            SalCostNPV = SavageCost / ((1 + IntRate) ^ period) * (-1)
            FpSpread1.Sheets("Alternative 3").Cells(3 + period, 11).Text = Math.Round(SalCostNPV, 0)

            FpSpread1.Sheets("Alternative 3").Cells(4 + period, 1).Text = Math.Round(SalCostNPV, 0)
            '5/20/09 added output of NPV total cost and user cost
            FpSpread1.Sheets("Alternative 3").Cells(4 + period, 4).Text = Math.Round(NPVTotalCostbyYear, 0)
            FpSpread1.Sheets("Alternative 3").Cells(4 + period, 7).Text = Math.Round(NPVTotalUserCostbyYear, 0)
            FpSpread1.Sheets("Alternative 3").Cells(4 + period, 10).Text = Math.Round(NPVTotalAgencyCostbyYear + SalCostNPV, 0)
            FpSpread1.Sheets("Alternative 3").Cells(4 + period, 1).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 3").Cells(4 + period, 4).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 3").Cells(4 + period, 7).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 3").Cells(4 + period, 10).ForeColor = Color.Blue

        ElseIf nalt = 3 Then

            Dim SalCostNPV As Single
            Dim NPVTotalAgencyCostbyYear As Single
            Dim NPVTotalUserCostbyYear As Single
            Dim NPVTotalCostbyYear As Single
            'Find total cost of life cycle:
            'cost of new construction (or service life x number workdays from today)
            'cost of salvage value of pavement at end of life cycle

            SavageCost = Convert.ToSingle(SavageTxt4.Text)
            ' Fourth alternative; its inputs come from the controls ending in 4 and go to the
            ' sheet "Alternative 4".
            If YesNCRadio4.Checked = True Then
                FpSpread1.Sheets("Alternative 4").Cells(3, 1).CellType = [CType]
                FpSpread1.Sheets("Alternative 4").Cells(3, 1).Text = "New" & vbCrLf & "Construction"
                WorkDays = Convert.ToSingle(NCWorkDayTxt4.Text)
                FpSpread1.Sheets("Alternative 4").Cells(3, 3).Text = WorkDays
                AgencyCost = Convert.ToSingle(NCAdminTxt4.Text)
                FpSpread1.Sheets("Alternative 4").Cells(3, 4).Text = AgencyCost
                UserCost = Convert.ToSingle(NCTrafficTxt4.Text)
                FpSpread1.Sheets("Alternative 4").Cells(3, 5).Text = UserCost
                UnitCost = Convert.ToSingle(NCUnitCostTxt4.Text)
                FpSpread1.Sheets("Alternative 4").Cells(3, 6).Text = UnitCost
                TreatCost = tottreatarea * UnitCost
                FpSpread1.Sheets("Alternative 4").Cells(3, 7).Text = TreatCost
                TotalCost = AgencyCost + UserCost + TreatCost
                FpSpread1.Sheets("Alternative 4").Cells(3, 8).Text = TotalCost

                ' The third argument is always 0 in this method, whichever alternative is filled.
                TotalCostDay = CalculateUserCost(DiscType, CInt(WorkDays), 0)
                FpSpread1.Sheets("Alternative 4").Cells(3, 9).Text = TotalCostDay

                TotalCostTotal = AgencyCost + UserCost + TreatCost + TotalCostDay
                FpSpread1.Sheets("Alternative 4").Cells(3, 10).Text = TotalCostTotal

                NPVTotal = TotalCostTotal
                NPVValue = NPVTotal / (1 + IntRate) ^ 0
                FpSpread1.Sheets("Alternative 4").Cells(3, 11).Text = NPVValue
            End If

            '5/20/09 add NPV cost of Salvage cost from required salvage
            FpSpread1.Sheets("Alternative 4").Cells(4 + period, 0).Text = "NPV Salvage" & vbCrLf & "Cost"
            '5/20/09 add NPV total cost by year
            FpSpread1.Sheets("Alternative 4").Cells(4 + period, 3).Text = "NPV Total" & vbCrLf & "Agency Cost"

            '5/20/09 add NPV user cost by year
            FpSpread1.Sheets("Alternative 4").Cells(4 + period, 6).Text = "NPV Total" & vbCrLf & "User Cost"

            '5/20/09 add NPV total cost by year
            FpSpread1.Sheets("Alternative 4").Cells(4 + period, 9).Text = "NPV Total" & vbCrLf & "Cost"
            '5/20/09 NPV labels in black, amounts in blue
            FpSpread1.Sheets("Alternative 4").Cells(4 + period, 0).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 4").Cells(4 + period, 3).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 4").Cells(4 + period, 6).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 4").Cells(4 + period, 9).ForeColor = Color.Black

            NPVTotalCostbyYear = 0
            NPVTotalUserCostbyYear = 0
            NPVTotalAgencyCostbyYear = 0
            '5/20/09 summed yearly NPV of Costs
            For j As Integer = 1 To period
                ' The loop bound is the same period used to place the salvage row, so the summed
                ' rows end just above it at row period + 2.
                NPVTotalCostbyYear = NPVTotalCostbyYear + (Convert.ToSingle(FpSpread1.Sheets("Alternative 4").Cells(2 + j, 8).Value) / (1 + IntRate) ^ (j - 1))
                NPVTotalUserCostbyYear = NPVTotalUserCostbyYear + (Convert.ToSingle(FpSpread1.Sheets("Alternative 4").Cells(2 + j, 9).Value) / (1 + IntRate) ^ (j - 1))
                NPVTotalAgencyCostbyYear = NPVTotalAgencyCostbyYear + (Convert.ToSingle(FpSpread1.Sheets("Alternative 4").Cells(2 + j, 11).Value))
            Next
            FpSpread1.Sheets("Alternative 4").Cells(3 + period, 0).Text = period
            FpSpread1.Sheets("Alternative 4").Cells(3 + period, 1).Text = "Salvage" & vbCrLf & "Cost"
            FpSpread1.Sheets("Alternative 4").Cells(3 + period, 8).Text = Math.Round(SavageCost * (-1))
            FpSpread1.Sheets("Alternative 4").Cells(3 + period, 10).Text = Math.Round(SavageCost * (-1))

            ' The exponent is period itself, e.g. 10 years at 5 percent divides by 1.05 ^ 10 ≈
            ' 1.6289.
            SalCostNPV = SavageCost / ((1 + IntRate) ^ period) * (-1)
            FpSpread1.Sheets("Alternative 4").Cells(3 + period, 11).Text = Math.Round(SalCostNPV, 0)

            FpSpread1.Sheets("Alternative 4").Cells(4 + period, 1).Text = Math.Round(SalCostNPV, 0)
            '5/20/09 added output of NPV total cost and user cost
            FpSpread1.Sheets("Alternative 4").Cells(4 + period, 4).Text = Math.Round(NPVTotalCostbyYear, 0)
            FpSpread1.Sheets("Alternative 4").Cells(4 + period, 7).Text = Math.Round(NPVTotalUserCostbyYear, 0)
            FpSpread1.Sheets("Alternative 4").Cells(4 + period, 10).Text = Math.Round(NPVTotalAgencyCostbyYear + SalCostNPV, 0)
            FpSpread1.Sheets("Alternative 4").Cells(4 + period, 1).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 4").Cells(4 + period, 4).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 4").Cells(4 + period, 7).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 4").Cells(4 + period, 10).ForeColor = Color.Blue

        ElseIf nalt = 4 Then

            Dim SalCostNPV As Single
            Dim NPVTotalAgencyCostbyYear As Single
            Dim NPVTotalUserCostbyYear As Single
            Dim NPVTotalCostbyYear As Single
            'Find total cost of life cycle:
            'cost of new construction (or service life x number workdays from today)
            'cost of salvage value of pavement at end of life cycle

            SavageCost = Convert.ToSingle(SavageTxt5.Text)
            ' Fifth alternative; the SavageTxt5 amount is parsed before this check, so an invalid
            ' salvage entry throws even when the radio is unchecked.
            If YesNCRadio5.Checked = True Then
                FpSpread1.Sheets("Alternative 5").Cells(3, 1).CellType = [CType]
                FpSpread1.Sheets("Alternative 5").Cells(3, 1).Text = "New" & vbCrLf & "Construction"
                WorkDays = Convert.ToSingle(NCWorkDayTxt5.Text)
                FpSpread1.Sheets("Alternative 5").Cells(3, 3).Text = WorkDays
                AgencyCost = Convert.ToSingle(NCAdminTxt5.Text)
                FpSpread1.Sheets("Alternative 5").Cells(3, 4).Text = AgencyCost
                UserCost = Convert.ToSingle(NCTrafficTxt5.Text)
                FpSpread1.Sheets("Alternative 5").Cells(3, 5).Text = UserCost
                UnitCost = Convert.ToSingle(NCUnitCostTxt5.Text)
                FpSpread1.Sheets("Alternative 5").Cells(3, 6).Text = UnitCost
                TreatCost = tottreatarea * UnitCost
                FpSpread1.Sheets("Alternative 5").Cells(3, 7).Text = TreatCost
                TotalCost = AgencyCost + UserCost + TreatCost
                FpSpread1.Sheets("Alternative 5").Cells(3, 8).Text = TotalCost

                ' TotalCostDay is only assigned inside this block; when the radio is unchecked it
                ' keeps the 0 set in the first pass.
                TotalCostDay = CalculateUserCost(DiscType, CInt(WorkDays), 0)
                FpSpread1.Sheets("Alternative 5").Cells(3, 9).Text = TotalCostDay

                TotalCostTotal = AgencyCost + UserCost + TreatCost + TotalCostDay
                FpSpread1.Sheets("Alternative 5").Cells(3, 10).Text = TotalCostTotal

                NPVTotal = TotalCostTotal
                NPVValue = NPVTotal / (1 + IntRate) ^ 0
                FpSpread1.Sheets("Alternative 5").Cells(3, 11).Text = NPVValue
            End If
            '5/20/09 add NPV cost of Salvage cost from required salvage

            FpSpread1.Sheets("Alternative 5").Cells(4 + period, 0).Text = "NPV Salvage" & vbCrLf & "Cost"
            '5/20/09 add NPV total cost by year
            FpSpread1.Sheets("Alternative 5").Cells(4 + period, 3).Text = "NPV Total" & vbCrLf & "Agency Cost"

            '5/20/09 add NPV user cost by year
            FpSpread1.Sheets("Alternative 5").Cells(4 + period, 6).Text = "NPV Total" & vbCrLf & "User Cost"

            '5/20/09 add NPV total cost by year
            FpSpread1.Sheets("Alternative 5").Cells(4 + period, 9).Text = "NPV Total" & vbCrLf & "Cost"
            '5/20/09 NPV labels in black, amounts in blue
            FpSpread1.Sheets("Alternative 5").Cells(4 + period, 0).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 5").Cells(4 + period, 3).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 5").Cells(4 + period, 6).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 5").Cells(4 + period, 9).ForeColor = Color.Black

            NPVTotalCostbyYear = 0
            NPVTotalUserCostbyYear = 0
            NPVTotalAgencyCostbyYear = 0
            '5/20/09 summed yearly NPV of Costs
            For j As Integer = 1 To period
                ' Each term converts the cell's Value with Convert.ToSingle, which turns a Nothing
                ' value into 0.
                NPVTotalCostbyYear = NPVTotalCostbyYear + (Convert.ToSingle(FpSpread1.Sheets("Alternative 5").Cells(2 + j, 8).Value) / (1 + IntRate) ^ (j - 1))
                NPVTotalUserCostbyYear = NPVTotalUserCostbyYear + (Convert.ToSingle(FpSpread1.Sheets("Alternative 5").Cells(2 + j, 9).Value) / (1 + IntRate) ^ (j - 1))
                NPVTotalAgencyCostbyYear = NPVTotalAgencyCostbyYear + (Convert.ToSingle(FpSpread1.Sheets("Alternative 5").Cells(2 + j, 11).Value))

            Next
            ' Row period + 3 holds the salvage figures and row period + 4 the summary, so both
            ' move down as the period grows.
            FpSpread1.Sheets("Alternative 5").Cells(3 + period, 0).Text = period
            FpSpread1.Sheets("Alternative 5").Cells(3 + period, 1).Text = "Salvage" & vbCrLf & "Cost"
            FpSpread1.Sheets("Alternative 5").Cells(3 + period, 8).Text = Math.Round(SavageCost * (-1))
            FpSpread1.Sheets("Alternative 5").Cells(3 + period, 10).Text = Math.Round(SavageCost * (-1))

            ' The salvage amount is negated after discounting, so the NPV is negative whenever the
            ' entered amount is positive.
            SalCostNPV = SavageCost / ((1 + IntRate) ^ period) * (-1)
            FpSpread1.Sheets("Alternative 5").Cells(3 + period, 11).Text = Math.Round(SalCostNPV, 0)

            FpSpread1.Sheets("Alternative 5").Cells(4 + period, 1).Text = Math.Round(SalCostNPV, 0)
            '5/20/09 added output of NPV total cost and user cost
            FpSpread1.Sheets("Alternative 5").Cells(4 + period, 4).Text = Math.Round(NPVTotalCostbyYear, 0)
            FpSpread1.Sheets("Alternative 5").Cells(4 + period, 7).Text = Math.Round(NPVTotalUserCostbyYear, 0)
            ' This is the last write of amounts for the sheet; only the text colours are set after
            ' it.
            FpSpread1.Sheets("Alternative 5").Cells(4 + period, 10).Text = Math.Round(NPVTotalAgencyCostbyYear + SalCostNPV, 0)
            FpSpread1.Sheets("Alternative 5").Cells(4 + period, 1).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 5").Cells(4 + period, 4).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 5").Cells(4 + period, 7).ForeColor = Color.Blue
            ' The colours apply only to the summary amounts in row period + 4, not to the salvage
            ' row above it.
            FpSpread1.Sheets("Alternative 5").Cells(4 + period, 10).ForeColor = Color.Blue
        End If


    End Sub

End Class
