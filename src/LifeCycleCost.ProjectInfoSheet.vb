Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class LifeCycleCost
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the form's entries into the LCCA sheet of the open workbook child. Then, when this
    ''' form's spread has more than one sheet, it runs SummarizeLCCA and mirrors the LCCA sheet into
    ''' "LCCA Summary". No return value is assigned, so callers always get Nothing.
    ''' </summary>
    Function SetProjectInfoSheet()

        ' fm starts as Nothing and is set only inside the scan below. Every cost-sheet write after
        ' the scan goes through it, so it is the only link between this form and the workbook
        ' child. The scan's i and the copy loop's i near the end are separate variables, each
        ' scoped to its own For block, so neither loop sees the other's counter.
        Dim fm As TotalResults
        ' SupW and NewRowH hold the preferred column width and row height measured in the copy
        ' loop below.
        Dim SupW, NewColW, NewRowH As Integer
        ' With no MDI children open, the upper bound is −1 and the body never runs, so fm stays
        ' Nothing. Which workbook is picked when several are open depends only on the order of the
        ' MdiChildren collection, not on which child is active or focused.
        For i As Integer = 0 To Main.MdiChildren.Count - 1

            ' Every MDI child is scanned, and the last one whose caption begins with "Workbook" is
            ' kept; the loop does not stop at the first match. Mid returns fewer than 8 characters
            ' for a shorter caption, so such a caption never matches.
            If Mid(Main.MdiChildren(i).Text, 1, 8) = "Workbook" Then
                ' Assigning a Form to a TotalResults variable compiles only with Option Strict
                ' Off. A matching child of any other type throws InvalidCastException here.
                fm = Main.MdiChildren(i)
            End If

        Next

        ' Precondition: a "Workbook" child must be open, because fm is otherwise Nothing when the
        ' first cell is written. Cells take zero-based (row, column). Rows 1–4 hold the project
        ' details in columns 1, 4, 5 and 7.
        fm.FpSpread1.Sheets("LCCA").Cells(1, 1).Value = LCCAProjNameTxt.Text
        ' Project number, mileage and AADT go to rows 2, 3 and 4 of column 1 as raw text strings.
        ' Spaces, commas or units typed into these boxes appear on the sheet unchanged, because
        ' none of the three values is checked or converted here.
        fm.FpSpread1.Sheets("LCCA").Cells(2, 1).Value = LCCAProjNumTxt.Text
        ' Mileage is stored as text and no total in this method reads it, so a non-numeric entry
        ' here causes no error.
        fm.FpSpread1.Sheets("LCCA").Cells(3, 1).Value = ProjMileTxt.Text
        fm.FpSpread1.Sheets("LCCA").Cells(4, 1).Value = LCAADTTxt.Text
        ' The header cells in columns 4, 5 and 7 all sit in rows 1 to 7. The alternative area
        ' starts at row 9, so when the blanking loops further down clear columns 4 and 5 from row
        ' 9 onward, these header entries stay in place.
        fm.FpSpread1.Sheets("LCCA").Cells(1, 5).Value = LCCAAnalystTxt.Text
        ' The control's display Text is stored as a string, not as a date value.
        fm.FpSpread1.Sheets("LCCA").Cells(2, 5).Value = LCCAAnalysisDate.Text
        ' SelectedItem is stored as the item object itself, with no conversion. With no item
        ' selected it is Nothing, and the cell receives Nothing. Lanes go to row 3 and AADT growth
        ' to row 4, both in column 4, beside the text entries of column 1.
        fm.FpSpread1.Sheets("LCCA").Cells(3, 4).Value = LanesCombo.SelectedItem
        fm.FpSpread1.Sheets("LCCA").Cells(4, 4).Value = AADTGrowthCombo.SelectedItem


        ' The area is stored here as typed, but every total below reads TotTreatAreaTxt again
        ' through Val. The sheet can therefore show one value while the totals use another:
        ' "1,500" appears here as written, yet each total multiplies by 1. A negative entry passes
        ' straight through: "-100" with a unit cost of "2" stores -200.
        fm.FpSpread1.Sheets("LCCA").Cells(3, 7).Value = TotTreatAreaTxt.Text

        ' Any state other than RuralButton checked is recorded as "Urban", including no button
        ' being checked.
        If RuralButton.Checked = True Then
            ' Rural or Urban goes to row 4 of column 7, directly under the area in row 3.
            fm.FpSpread1.Sheets("LCCA").Cells(4, 7).Value = "Rural"
        Else
            fm.FpSpread1.Sheets("LCCA").Cells(4, 7).Value = "Urban"
        End If
        ' Row 7 holds the alternative count in column 1. The tests that later decide which
        ' alternative columns to fill read NumAltCombo.SelectedItem again and do not read this
        ' cell. The method counts work differently: they are read back from row 18 after being
        ' stored.
        fm.FpSpread1.Sheets("LCCA").Cells(7, 1).Value = NumAltCombo.SelectedItem
        ' The analysis period in column 4 and the discount rate in column 7 share row 7 with the
        ' alternative count. Both are only stored; no total computed in this method uses either of
        ' them.
        fm.FpSpread1.Sheets("LCCA").Cells(7, 4).Value = PeriodCombo.SelectedItem
        fm.FpSpread1.Sheets("LCCA").Cells(7, 7).Value = DiscountCombo.SelectedItem

        ' Alternative 1 is always written; alternatives 2 to 5 depend on NumAltCombo. Alternative
        ' n owns column n, and every column uses the same rows. Row 10 holds Yes/No for new
        ' construction and rows 11–16 hold its entries. Row 17 holds SavageTxt, row 18 the method
        ' count, and rows 19–48 up to five maintenance methods.
        fm.FpSpread1.Sheets("LCCA").Cells(9, 1).Value = "Alternative 1"
        ' Only the Yes radio of each alternative is tested. Whenever it is unchecked, the column
        ' is recorded as No, whatever state the other radio buttons are in.
        If YesNCRadio1.Checked = True Then
            fm.FpSpread1.Sheets("LCCA").Cells(10, 1).Value = "Yes"
            ' Rows 11 to 16 receive data only on this Yes path. The new construction entries exist
            ' on the sheet for this column only while Yes is chosen.
            fm.FpSpread1.Sheets("LCCA").Cells(11, 1).Value = NCDescTxt1.Text
            ' Unit cost, work days, admin and traffic are copied as the raw typed text. Only the
            ' total in row 14 is computed as a number.
            fm.FpSpread1.Sheets("LCCA").Cells(12, 1).Value = NCUnitCostTxt1.Text
            ' Work days in row 13 also stay as text, and the row 14 total does not use them.
            fm.FpSpread1.Sheets("LCCA").Cells(13, 1).Value = NCWorkDayTxt1.Text
            ' Total = unit cost × total treatment area, rounded to a whole number. Val reads only
            ' the leading numeric part, takes '.' as the decimal point and gives 0 for empty text.
            ' So "1,200" reads as 1, and a blank unit cost or area yields a total of 0. Math.Round
            ' with no mode rounds halves to even: 4.5 × 3 = 13.5 becomes 14, but 2.5 × 1 = 2.5
            ' becomes 2.
            fm.FpSpread1.Sheets("LCCA").Cells(14, 1).Value = Math.Round(Val(NCUnitCostTxt1.Text) * Val(TotTreatAreaTxt.Text))
            ' Admin goes to row 15 and traffic to row 16 as raw text. Neither is added into the
            ' row 14 total, which covers unit cost times area alone. A reader of the sheet has to
            ' combine them separately if a full figure is needed.
            fm.FpSpread1.Sheets("LCCA").Cells(15, 1).Value = NCAdminTxt1.Text
            fm.FpSpread1.Sheets("LCCA").Cells(16, 1).Value = NCTrafficTxt1.Text
        Else
            ' Choosing No blanks rows 11–16, so entries left from an earlier Yes do not remain in
            ' this column.
            fm.FpSpread1.Sheets("LCCA").Cells(10, 1).Value = "No"
            fm.FpSpread1.Sheets("LCCA").Cells(11, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(12, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(13, 1).Value = ""
            ' Blanking row 14 replaces the rounded number with an empty string. The same cell
            ' therefore holds a Double after a Yes run and a String after a No run, and code that
            ' reads it has to handle both.
            fm.FpSpread1.Sheets("LCCA").Cells(14, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(15, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(16, 1).Value = ""
        End If
        ' Row 17 is written whether or not new construction was chosen.
        fm.FpSpread1.Sheets("LCCA").Cells(17, 1).Value = SavageTxt1.Text
        ' The count item is stored exactly as SelectedItem returns it. If the cell gives the item
        ' back as stored, a string "3" and a number 3 both match the 3 branch below, because
        ' late-bound equality converts the string to a number before comparing.
        fm.FpSpread1.Sheets("LCCA").Cells(18, 1).Value = A1NumMaintMethodCombo.SelectedItem
        ' This compares the value just stored in row 18, not the combo itself, so the stored item
        ' decides how many method blocks are written. Only 1 to 5 match. Any other value, or no
        ' selection, runs no branch, and rows 19–48 of this column keep whatever they held before.
        If fm.FpSpread1.Sheets("LCCA").Cells(18, 1).Value = 1 Then
            ' Method m fills six rows starting at row 19 + 6 × (m − 1): description, unit cost,
            ' work days, rounded total, admin, traffic. Method 3 therefore uses rows 31–36, with
            ' its total in row 34. Count 5 reaches row 48, the last row of the block.
            fm.FpSpread1.Sheets("LCCA").Cells(19, 1).Value = A1M1Desc.Text
            ' Row 20 keeps the typed unit cost as text, while row 22 holds the number derived from
            ' the same box. The two can differ in form: "12.50" stays "12.50" here but feeds 12.5
            ' into the total, and "12.50 each" feeds 12.5 as well, because Val stops at the first
            ' non-numeric character.
            fm.FpSpread1.Sheets("LCCA").Cells(20, 1).Value = A1M1UnitCostTxt.Text
            ' Work days for method 1 of alternative 1 go to row 21 as text and play no part in the
            ' total.
            fm.FpSpread1.Sheets("LCCA").Cells(21, 1).Value = A1M1NumWorkDaysTxt.Text
            ' Method totals in rows 22, 28, 34, 40 and 46 follow the same rounding rule as row 14.
            ' Every alternative uses the one TotTreatAreaTxt area.
            fm.FpSpread1.Sheets("LCCA").Cells(22, 1).Value = Math.Round(Val(A1M1UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
            ' Admin and traffic for the method take rows 23 and 24, the last two rows of its
            ' six-row block. The next method's block begins directly below, at row 25, with no
            ' spacer row between blocks.
            fm.FpSpread1.Sheets("LCCA").Cells(23, 1).Value = A1M1AdminTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(24, 1).Value = A1M1TrafficTxt.Text
            ' Rows for methods above the chosen count are blanked, so dropping to a lower count
            ' after a higher one leaves no old method rows behind. With a count of 1 the blanked
            ' range is rows 25–48.
            fm.FpSpread1.Sheets("LCCA").Cells(25, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(26, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(27, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(28, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(29, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(30, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(31, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(32, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(33, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(34, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(35, 1).Value = ""
            ' Rows 31 to 36, cleared here, form method 3's block. Its total cell in row 34 becomes
            ' an empty string instead of a number.
            fm.FpSpread1.Sheets("LCCA").Cells(36, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(37, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(38, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(39, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(40, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(41, 1).Value = ""
            ' Rows 37 to 42 belong to method 4 and rows 43 to 48 to method 5. This branch clears
            ' all 24 rows after method 1 one cell at a time.
            fm.FpSpread1.Sheets("LCCA").Cells(42, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(43, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(44, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(45, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(46, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(47, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(48, 1).Value = ""
        ElseIf fm.FpSpread1.Sheets("LCCA").Cells(18, 1).Value = 2 Then
            ' Each higher count repeats the lower blocks and adds one more. Blanking starts right
            ' after the last filled block, at row 19 + 6 × count: row 31 for a count of 2, row 43
            ' for a count of 4.
            fm.FpSpread1.Sheets("LCCA").Cells(19, 1).Value = A1M1Desc.Text
            ' Method 1's six rows are written the same way in each count branch of this column.
            ' Only the number of blocks that follow and the range that gets blanked change from
            ' branch to branch.
            fm.FpSpread1.Sheets("LCCA").Cells(20, 1).Value = A1M1UnitCostTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(21, 1).Value = A1M1NumWorkDaysTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(22, 1).Value = Math.Round(Val(A1M1UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
            fm.FpSpread1.Sheets("LCCA").Cells(23, 1).Value = A1M1AdminTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(24, 1).Value = A1M1TrafficTxt.Text
            ' Method 2 starts at row 25, six rows after method 1. Its total in row 28 comes from
            ' A1M2UnitCostTxt: a unit cost of "3.25" and an area of "200" give 3.25 × 200 = 650,
            ' stored as 650.
            fm.FpSpread1.Sheets("LCCA").Cells(25, 1).Value = A1M2Desc.Text
            fm.FpSpread1.Sheets("LCCA").Cells(26, 1).Value = A1M2UnitCostTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(27, 1).Value = A1M2NumWorkDaysTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(28, 1).Value = Math.Round(Val(A1M2UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
            fm.FpSpread1.Sheets("LCCA").Cells(29, 1).Value = A1M2AdminTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(30, 1).Value = A1M2TrafficTxt.Text
            ' With a count of 2, the 18 rows from 31 to 48 are cleared. That covers the blocks for
            ' methods 3, 4 and 5.
            fm.FpSpread1.Sheets("LCCA").Cells(31, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(32, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(33, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(34, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(35, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(36, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(37, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(38, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(39, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(40, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(41, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(42, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(43, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(44, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(45, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(46, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(47, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(48, 1).Value = ""
        ElseIf fm.FpSpread1.Sheets("LCCA").Cells(18, 1).Value = 3 Then
            ' A count of 3 fills 18 rows, 19 to 36, and clears the remaining 12 rows, 37 to 48.
            fm.FpSpread1.Sheets("LCCA").Cells(19, 1).Value = A1M1Desc.Text
            fm.FpSpread1.Sheets("LCCA").Cells(20, 1).Value = A1M1UnitCostTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(21, 1).Value = A1M1NumWorkDaysTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(22, 1).Value = Math.Round(Val(A1M1UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
            fm.FpSpread1.Sheets("LCCA").Cells(23, 1).Value = A1M1AdminTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(24, 1).Value = A1M1TrafficTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(25, 1).Value = A1M2Desc.Text
            fm.FpSpread1.Sheets("LCCA").Cells(26, 1).Value = A1M2UnitCostTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(27, 1).Value = A1M2NumWorkDaysTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(28, 1).Value = Math.Round(Val(A1M2UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
            fm.FpSpread1.Sheets("LCCA").Cells(29, 1).Value = A1M2AdminTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(30, 1).Value = A1M2TrafficTxt.Text
            ' Method 3 of alternative 1 takes its fields from the A1M3 controls and writes them to
            ' rows 31 to 36.
            fm.FpSpread1.Sheets("LCCA").Cells(31, 1).Value = A1M3Desc.Text
            fm.FpSpread1.Sheets("LCCA").Cells(32, 1).Value = A1M3UnitCostTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(33, 1).Value = A1M3NumWorkDaysTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(34, 1).Value = Math.Round(Val(A1M3UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
            fm.FpSpread1.Sheets("LCCA").Cells(35, 1).Value = A1M3AdminTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(36, 1).Value = A1M3TrafficTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(37, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(38, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(39, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(40, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(41, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(42, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(43, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(44, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(45, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(46, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(47, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(48, 1).Value = ""
        ElseIf fm.FpSpread1.Sheets("LCCA").Cells(18, 1).Value = 4 Then
            ' A count of 4 fills 24 rows, 19 to 42, and leaves six rows, 43 to 48, to be cleared.
            fm.FpSpread1.Sheets("LCCA").Cells(19, 1).Value = A1M1Desc.Text
            fm.FpSpread1.Sheets("LCCA").Cells(20, 1).Value = A1M1UnitCostTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(21, 1).Value = A1M1NumWorkDaysTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(22, 1).Value = Math.Round(Val(A1M1UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
            fm.FpSpread1.Sheets("LCCA").Cells(23, 1).Value = A1M1AdminTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(24, 1).Value = A1M1TrafficTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(25, 1).Value = A1M2Desc.Text
            fm.FpSpread1.Sheets("LCCA").Cells(26, 1).Value = A1M2UnitCostTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(27, 1).Value = A1M2NumWorkDaysTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(28, 1).Value = Math.Round(Val(A1M2UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
            fm.FpSpread1.Sheets("LCCA").Cells(29, 1).Value = A1M2AdminTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(30, 1).Value = A1M2TrafficTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(31, 1).Value = A1M3Desc.Text
            fm.FpSpread1.Sheets("LCCA").Cells(32, 1).Value = A1M3UnitCostTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(33, 1).Value = A1M3NumWorkDaysTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(34, 1).Value = Math.Round(Val(A1M3UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
            fm.FpSpread1.Sheets("LCCA").Cells(35, 1).Value = A1M3AdminTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(36, 1).Value = A1M3TrafficTxt.Text
            ' Method 4 occupies rows 37 to 42. Its rounded total goes to row 40 and is computed
            ' from A1M4UnitCostTxt and the shared area.
            fm.FpSpread1.Sheets("LCCA").Cells(37, 1).Value = A1M4Desc.Text
            fm.FpSpread1.Sheets("LCCA").Cells(38, 1).Value = A1M4UnitCostTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(39, 1).Value = A1M4NumWorkDaysTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(40, 1).Value = Math.Round(Val(A1M4UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
            fm.FpSpread1.Sheets("LCCA").Cells(41, 1).Value = A1M4AdminTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(42, 1).Value = A1M4TrafficTxt.Text
            ' Only method 5's block, rows 43 to 48, is cleared when the count is 4.
            fm.FpSpread1.Sheets("LCCA").Cells(43, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(44, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(45, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(46, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(47, 1).Value = ""
            fm.FpSpread1.Sheets("LCCA").Cells(48, 1).Value = ""

        ElseIf fm.FpSpread1.Sheets("LCCA").Cells(18, 1).Value = 5 Then
            ' A count of 5 fills all 30 method rows, 19–48, so nothing in this column is blanked.
            fm.FpSpread1.Sheets("LCCA").Cells(19, 1).Value = A1M1Desc.Text
            fm.FpSpread1.Sheets("LCCA").Cells(20, 1).Value = A1M1UnitCostTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(21, 1).Value = A1M1NumWorkDaysTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(22, 1).Value = Math.Round(Val(A1M1UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
            fm.FpSpread1.Sheets("LCCA").Cells(23, 1).Value = A1M1AdminTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(24, 1).Value = A1M1TrafficTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(25, 1).Value = A1M2Desc.Text
            fm.FpSpread1.Sheets("LCCA").Cells(26, 1).Value = A1M2UnitCostTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(27, 1).Value = A1M2NumWorkDaysTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(28, 1).Value = Math.Round(Val(A1M2UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
            fm.FpSpread1.Sheets("LCCA").Cells(29, 1).Value = A1M2AdminTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(30, 1).Value = A1M2TrafficTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(31, 1).Value = A1M3Desc.Text
            fm.FpSpread1.Sheets("LCCA").Cells(32, 1).Value = A1M3UnitCostTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(33, 1).Value = A1M3NumWorkDaysTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(34, 1).Value = Math.Round(Val(A1M3UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
            fm.FpSpread1.Sheets("LCCA").Cells(35, 1).Value = A1M3AdminTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(36, 1).Value = A1M3TrafficTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(37, 1).Value = A1M4Desc.Text
            fm.FpSpread1.Sheets("LCCA").Cells(38, 1).Value = A1M4UnitCostTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(39, 1).Value = A1M4NumWorkDaysTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(40, 1).Value = Math.Round(Val(A1M4UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
            fm.FpSpread1.Sheets("LCCA").Cells(41, 1).Value = A1M4AdminTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(42, 1).Value = A1M4TrafficTxt.Text
            ' Method 5 is the last block, rows 43 to 48, with its total in row 46. Halves round to
            ' even here too. A unit cost of "0.5" on an area of "7" gives 3.5, stored as 4. The
            ' same cost on an area of "5" gives 2.5, stored as 2.
            fm.FpSpread1.Sheets("LCCA").Cells(43, 1).Value = A1M5Desc.Text
            fm.FpSpread1.Sheets("LCCA").Cells(44, 1).Value = A1M5UnitCostTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(45, 1).Value = A1M5NumWorkDaysTxt.Text
            fm.FpSpread1.Sheets("LCCA").Cells(46, 1).Value = Math.Round(Val(A1M5UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
            fm.FpSpread1.Sheets("LCCA").Cells(47, 1).Value = A1M5AdminTxt.Text
            ' Row 48 is the last cell written in column 1. Everything after this block writes to
            ' columns 2 to 5 of the cost sheet or to this form's own spread.
            fm.FpSpread1.Sheets("LCCA").Cells(48, 1).Value = A1M5TrafficTxt.Text

        End If

        ' Alternative 2 is written only when NumAltCombo's selected item is 2 or more; the item is
        ' compared late-bound. Columns for alternatives above the selected count have rows 9–48
        ' blanked instead.
        If NumAltCombo.SelectedItem >= 2 Then
            ' The label in row 9 is written only on this path. When fewer than two alternatives
            ' are selected, the Else loop clears row 9 along with the rest of the column, so the
            ' label disappears as well.
            fm.FpSpread1.Sheets("LCCA").Cells(9, 2).Value = "Alternative 2"
            ' Column 2 follows the same Yes/No rule as column 1, and YesNCRadio2 alone decides it.
            If YesNCRadio2.Checked = True Then
                fm.FpSpread1.Sheets("LCCA").Cells(10, 2).Value = "Yes"
                fm.FpSpread1.Sheets("LCCA").Cells(11, 2).Value = NCDescTxt2.Text
                fm.FpSpread1.Sheets("LCCA").Cells(12, 2).Value = NCUnitCostTxt2.Text
                fm.FpSpread1.Sheets("LCCA").Cells(13, 2).Value = NCWorkDayTxt2.Text
                ' Alternative 2's new construction total in row 14 uses NCUnitCostTxt2 together
                ' with the same TotTreatAreaTxt that every other alternative uses. With a unit
                ' cost of "20" and an area of "150", it stores 3000.
                fm.FpSpread1.Sheets("LCCA").Cells(14, 2).Value = Math.Round(Val(NCUnitCostTxt2.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(15, 2).Value = NCAdminTxt2.Text
                fm.FpSpread1.Sheets("LCCA").Cells(16, 2).Value = NCTrafficTxt2.Text
            Else
                ' Choosing No for alternative 2 clears rows 11 to 16 of column 2 only. The other
                ' columns keep their own new construction entries.
                fm.FpSpread1.Sheets("LCCA").Cells(10, 2).Value = "No"
                fm.FpSpread1.Sheets("LCCA").Cells(11, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(12, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(13, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(14, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(15, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(16, 2).Value = ""
            End If
            ' Rows 17 and 18 of column 2 are written on every pass through this branch, whether
            ' the answer was Yes or No.
            fm.FpSpread1.Sheets("LCCA").Cells(17, 2).Value = SavageTxt2.Text
            ' Each alternative has its own method count combo. Column 2 can therefore hold five
            ' method blocks while column 1 holds one, and the blanking in each column follows that
            ' column's own count.
            fm.FpSpread1.Sheets("LCCA").Cells(18, 2).Value = A2NumMaintMethodCombo.SelectedItem
            ' The five tests below read the same stored cell one after another. The first equal
            ' value wins, so at most one branch runs for column 2.
            If fm.FpSpread1.Sheets("LCCA").Cells(18, 2).Value = 1 Then
                fm.FpSpread1.Sheets("LCCA").Cells(19, 2).Value = A2M1Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(20, 2).Value = A2M1UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(21, 2).Value = A2M1NumWorkDaysTxt.Text
                ' Method 1's total for alternative 2 reads A2M1UnitCostTxt. A blank box makes Val
                ' return 0, so the stored total is the number 0, not an empty cell.
                fm.FpSpread1.Sheets("LCCA").Cells(22, 2).Value = Math.Round(Val(A2M1UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(23, 2).Value = A2M1AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(24, 2).Value = A2M1TrafficTxt.Text
                ' A count of 1 clears the 24 rows from 25 to 48 of column 2. This removes blocks
                ' left over from a larger earlier count.
                fm.FpSpread1.Sheets("LCCA").Cells(25, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(26, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(27, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(28, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(29, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(30, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(31, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(32, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(33, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(34, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(35, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(36, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(37, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(38, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(39, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(40, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(41, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(42, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(43, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(44, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(45, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(46, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(47, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(48, 2).Value = ""
            ElseIf fm.FpSpread1.Sheets("LCCA").Cells(18, 2).Value = 2 Then
                fm.FpSpread1.Sheets("LCCA").Cells(19, 2).Value = A2M1Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(20, 2).Value = A2M1UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(21, 2).Value = A2M1NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(22, 2).Value = Math.Round(Val(A2M1UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(23, 2).Value = A2M1AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(24, 2).Value = A2M1TrafficTxt.Text
                ' Method 2 of alternative 2 fills rows 25 to 30 from the A2M2 controls.
                fm.FpSpread1.Sheets("LCCA").Cells(25, 2).Value = A2M2Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(26, 2).Value = A2M2UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(27, 2).Value = A2M2NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(28, 2).Value = Math.Round(Val(A2M2UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(29, 2).Value = A2M2AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(30, 2).Value = A2M2TrafficTxt.Text
                ' For a count of 2, rows 31 to 48 of column 2 are cleared.
                fm.FpSpread1.Sheets("LCCA").Cells(31, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(32, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(33, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(34, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(35, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(36, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(37, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(38, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(39, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(40, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(41, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(42, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(43, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(44, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(45, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(46, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(47, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(48, 2).Value = ""
            ElseIf fm.FpSpread1.Sheets("LCCA").Cells(18, 2).Value = 3 Then
                ' Count 3 for alternative 2 writes methods 1 and 2 again before adding method 3 at
                ' rows 31 to 36.
                fm.FpSpread1.Sheets("LCCA").Cells(19, 2).Value = A2M1Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(20, 2).Value = A2M1UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(21, 2).Value = A2M1NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(22, 2).Value = Math.Round(Val(A2M1UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(23, 2).Value = A2M1AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(24, 2).Value = A2M1TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(25, 2).Value = A2M2Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(26, 2).Value = A2M2UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(27, 2).Value = A2M2NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(28, 2).Value = Math.Round(Val(A2M2UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(29, 2).Value = A2M2AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(30, 2).Value = A2M2TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(31, 2).Value = A2M3Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(32, 2).Value = A2M3UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(33, 2).Value = A2M3NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(34, 2).Value = Math.Round(Val(A2M3UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(35, 2).Value = A2M3AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(36, 2).Value = A2M3TrafficTxt.Text
                ' The 12 rows from 37 to 48 are cleared, removing any earlier method 4 or method 5
                ' data in column 2.
                fm.FpSpread1.Sheets("LCCA").Cells(37, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(38, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(39, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(40, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(41, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(42, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(43, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(44, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(45, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(46, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(47, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(48, 2).Value = ""
            ElseIf fm.FpSpread1.Sheets("LCCA").Cells(18, 2).Value = 4 Then
                fm.FpSpread1.Sheets("LCCA").Cells(19, 2).Value = A2M1Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(20, 2).Value = A2M1UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(21, 2).Value = A2M1NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(22, 2).Value = Math.Round(Val(A2M1UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(23, 2).Value = A2M1AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(24, 2).Value = A2M1TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(25, 2).Value = A2M2Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(26, 2).Value = A2M2UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(27, 2).Value = A2M2NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(28, 2).Value = Math.Round(Val(A2M2UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(29, 2).Value = A2M2AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(30, 2).Value = A2M2TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(31, 2).Value = A2M3Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(32, 2).Value = A2M3UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(33, 2).Value = A2M3NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(34, 2).Value = Math.Round(Val(A2M3UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(35, 2).Value = A2M3AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(36, 2).Value = A2M3TrafficTxt.Text
                ' Method 4 of alternative 2 takes rows 37 to 42 from the A2M4 controls, with its
                ' total in row 40.
                fm.FpSpread1.Sheets("LCCA").Cells(37, 2).Value = A2M4Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(38, 2).Value = A2M4UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(39, 2).Value = A2M4NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(40, 2).Value = Math.Round(Val(A2M4UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(41, 2).Value = A2M4AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(42, 2).Value = A2M4TrafficTxt.Text
                ' For a count of 4, rows 43 to 48 of column 2 are cleared.
                fm.FpSpread1.Sheets("LCCA").Cells(43, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(44, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(45, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(46, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(47, 2).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(48, 2).Value = ""

            ElseIf fm.FpSpread1.Sheets("LCCA").Cells(18, 2).Value = 5 Then
                ' With a count of 5, all 30 method rows of column 2 are filled and nothing in the
                ' column is cleared.
                fm.FpSpread1.Sheets("LCCA").Cells(19, 2).Value = A2M1Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(20, 2).Value = A2M1UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(21, 2).Value = A2M1NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(22, 2).Value = Math.Round(Val(A2M1UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(23, 2).Value = A2M1AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(24, 2).Value = A2M1TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(25, 2).Value = A2M2Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(26, 2).Value = A2M2UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(27, 2).Value = A2M2NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(28, 2).Value = Math.Round(Val(A2M2UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(29, 2).Value = A2M2AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(30, 2).Value = A2M2TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(31, 2).Value = A2M3Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(32, 2).Value = A2M3UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(33, 2).Value = A2M3NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(34, 2).Value = Math.Round(Val(A2M3UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(35, 2).Value = A2M3AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(36, 2).Value = A2M3TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(37, 2).Value = A2M4Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(38, 2).Value = A2M4UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(39, 2).Value = A2M4NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(40, 2).Value = Math.Round(Val(A2M4UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(41, 2).Value = A2M4AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(42, 2).Value = A2M4TrafficTxt.Text
                ' Method 5 of alternative 2 ends at row 48. Its total in row 46 comes from
                ' A2M5UnitCostTxt.
                fm.FpSpread1.Sheets("LCCA").Cells(43, 2).Value = A2M5Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(44, 2).Value = A2M5UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(45, 2).Value = A2M5NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(46, 2).Value = Math.Round(Val(A2M5UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(47, 2).Value = A2M5AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(48, 2).Value = A2M5TrafficTxt.Text

            End If

        Else
            ' This loop runs for fewer than two alternatives and also when no count is selected at
            ' all. A SelectedItem of Nothing compares as 0 under late binding, so 0 >= 2 fails,
            ' and the tests for columns 3, 4 and 5 fail the same way. The loop clears 40 cells,
            ' rows 9 to 48. That removes the label, the Yes/No flag, row 17, the method count and
            ' every method row.
            For r As Integer = 9 To 48
                fm.FpSpread1.Sheets("LCCA").Cells(r, 2).Value = ""
            Next
        End If
        ' Column 3 uses the same layout and is written only when three or more alternatives are
        ' selected.
        If NumAltCombo.SelectedItem >= 3 Then
            ' Alternative 3 follows column 2's pattern using the A3 controls. For example, with
            ' four alternatives selected, columns 1 to 4 are filled and only column 5 is cleared.
            fm.FpSpread1.Sheets("LCCA").Cells(9, 3).Value = "Alternative 3"
            If YesNCRadio3.Checked = True Then
                fm.FpSpread1.Sheets("LCCA").Cells(10, 3).Value = "Yes"
                fm.FpSpread1.Sheets("LCCA").Cells(11, 3).Value = NCDescTxt3.Text
                fm.FpSpread1.Sheets("LCCA").Cells(12, 3).Value = NCUnitCostTxt3.Text
                fm.FpSpread1.Sheets("LCCA").Cells(13, 3).Value = NCWorkDayTxt3.Text
                ' Row 14 of column 3 holds the rounded product of NCUnitCostTxt3 and the shared
                ' area. For example, "7.5" × "30" = 225.
                fm.FpSpread1.Sheets("LCCA").Cells(14, 3).Value = Math.Round(Val(NCUnitCostTxt3.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(15, 3).Value = NCAdminTxt3.Text
                fm.FpSpread1.Sheets("LCCA").Cells(16, 3).Value = NCTrafficTxt3.Text
            Else
                fm.FpSpread1.Sheets("LCCA").Cells(10, 3).Value = "No"
                fm.FpSpread1.Sheets("LCCA").Cells(11, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(12, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(13, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(14, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(15, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(16, 3).Value = ""
            End If
            fm.FpSpread1.Sheets("LCCA").Cells(17, 3).Value = SavageTxt3.Text
            ' A3NumMaintMethodCombo sets the method count for column 3, independently of the
            ' counts chosen for the other alternatives.
            fm.FpSpread1.Sheets("LCCA").Cells(18, 3).Value = A3NumMaintMethodCombo.SelectedItem
            ' The count is read back from row 18 of column 3 before the code decides how many
            ' blocks to write.
            If fm.FpSpread1.Sheets("LCCA").Cells(18, 3).Value = 1 Then
                fm.FpSpread1.Sheets("LCCA").Cells(19, 3).Value = A3M1Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(20, 3).Value = A3M1UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(21, 3).Value = A3M1NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(22, 3).Value = Math.Round(Val(A3M1UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(23, 3).Value = A3M1AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(24, 3).Value = A3M1TrafficTxt.Text
                ' For a count of 1, rows 25 to 48 of column 3 are cleared.
                fm.FpSpread1.Sheets("LCCA").Cells(25, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(26, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(27, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(28, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(29, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(30, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(31, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(32, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(33, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(34, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(35, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(36, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(37, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(38, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(39, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(40, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(41, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(42, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(43, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(44, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(45, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(46, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(47, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(48, 3).Value = ""
            ElseIf fm.FpSpread1.Sheets("LCCA").Cells(18, 3).Value = 2 Then
                fm.FpSpread1.Sheets("LCCA").Cells(19, 3).Value = A3M1Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(20, 3).Value = A3M1UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(21, 3).Value = A3M1NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(22, 3).Value = Math.Round(Val(A3M1UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(23, 3).Value = A3M1AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(24, 3).Value = A3M1TrafficTxt.Text
                ' Method 2 of alternative 3 uses rows 25 to 30, with its total in row 28.
                fm.FpSpread1.Sheets("LCCA").Cells(25, 3).Value = A3M2Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(26, 3).Value = A3M2UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(27, 3).Value = A3M2NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(28, 3).Value = Math.Round(Val(A3M2UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(29, 3).Value = A3M2AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(30, 3).Value = A3M2TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(31, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(32, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(33, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(34, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(35, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(36, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(37, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(38, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(39, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(40, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(41, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(42, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(43, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(44, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(45, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(46, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(47, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(48, 3).Value = ""
            ElseIf fm.FpSpread1.Sheets("LCCA").Cells(18, 3).Value = 3 Then
                fm.FpSpread1.Sheets("LCCA").Cells(19, 3).Value = A3M1Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(20, 3).Value = A3M1UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(21, 3).Value = A3M1NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(22, 3).Value = Math.Round(Val(A3M1UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(23, 3).Value = A3M1AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(24, 3).Value = A3M1TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(25, 3).Value = A3M2Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(26, 3).Value = A3M2UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(27, 3).Value = A3M2NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(28, 3).Value = Math.Round(Val(A3M2UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(29, 3).Value = A3M2AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(30, 3).Value = A3M2TrafficTxt.Text
                ' Method 3 of alternative 3 uses rows 31 to 36, with its total in row 34.
                fm.FpSpread1.Sheets("LCCA").Cells(31, 3).Value = A3M3Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(32, 3).Value = A3M3UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(33, 3).Value = A3M3NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(34, 3).Value = Math.Round(Val(A3M3UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(35, 3).Value = A3M3AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(36, 3).Value = A3M3TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(37, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(38, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(39, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(40, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(41, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(42, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(43, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(44, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(45, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(46, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(47, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(48, 3).Value = ""
            ElseIf fm.FpSpread1.Sheets("LCCA").Cells(18, 3).Value = 4 Then
                fm.FpSpread1.Sheets("LCCA").Cells(19, 3).Value = A3M1Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(20, 3).Value = A3M1UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(21, 3).Value = A3M1NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(22, 3).Value = Math.Round(Val(A3M1UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(23, 3).Value = A3M1AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(24, 3).Value = A3M1TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(25, 3).Value = A3M2Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(26, 3).Value = A3M2UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(27, 3).Value = A3M2NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(28, 3).Value = Math.Round(Val(A3M2UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(29, 3).Value = A3M2AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(30, 3).Value = A3M2TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(31, 3).Value = A3M3Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(32, 3).Value = A3M3UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(33, 3).Value = A3M3NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(34, 3).Value = Math.Round(Val(A3M3UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(35, 3).Value = A3M3AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(36, 3).Value = A3M3TrafficTxt.Text
                ' Method 4 of alternative 3 uses rows 37 to 42, with its total in row 40.
                fm.FpSpread1.Sheets("LCCA").Cells(37, 3).Value = A3M4Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(38, 3).Value = A3M4UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(39, 3).Value = A3M4NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(40, 3).Value = Math.Round(Val(A3M4UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(41, 3).Value = A3M4AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(42, 3).Value = A3M4TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(43, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(44, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(45, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(46, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(47, 3).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(48, 3).Value = ""
            ElseIf fm.FpSpread1.Sheets("LCCA").Cells(18, 3).Value = 5 Then
                fm.FpSpread1.Sheets("LCCA").Cells(19, 3).Value = A3M1Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(20, 3).Value = A3M1UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(21, 3).Value = A3M1NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(22, 3).Value = Math.Round(Val(A3M1UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(23, 3).Value = A3M1AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(24, 3).Value = A3M1TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(25, 3).Value = A3M2Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(26, 3).Value = A3M2UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(27, 3).Value = A3M2NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(28, 3).Value = Math.Round(Val(A3M2UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(29, 3).Value = A3M2AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(30, 3).Value = A3M2TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(31, 3).Value = A3M3Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(32, 3).Value = A3M3UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(33, 3).Value = A3M3NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(34, 3).Value = Math.Round(Val(A3M3UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(35, 3).Value = A3M3AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(36, 3).Value = A3M3TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(37, 3).Value = A3M4Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(38, 3).Value = A3M4UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(39, 3).Value = A3M4NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(40, 3).Value = Math.Round(Val(A3M4UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(41, 3).Value = A3M4AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(42, 3).Value = A3M4TrafficTxt.Text
                ' Method 5 of alternative 3 uses rows 43 to 48, with its total in row 46.
                fm.FpSpread1.Sheets("LCCA").Cells(43, 3).Value = A3M5Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(44, 3).Value = A3M5UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(45, 3).Value = A3M5NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(46, 3).Value = Math.Round(Val(A3M5UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(47, 3).Value = A3M5AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(48, 3).Value = A3M5TrafficTxt.Text

            End If

        Else
            ' When fewer than three alternatives are selected, rows 9 to 48 of column 3 are
            ' cleared. Going from three alternatives down to two therefore removes the whole third
            ' column from the cost sheet on the next run.
            For r As Integer = 9 To 48
                fm.FpSpread1.Sheets("LCCA").Cells(r, 3).Value = ""
            Next
        End If
        ' Column 4 uses the same layout and is written only when four or more alternatives are
        ' selected.
        If NumAltCombo.SelectedItem >= 4 Then
            ' Column 4 also holds lanes, AADT growth and the analysis period in rows 3, 4 and 7.
            ' Alternative 4 writes only from row 9 down, so the two uses share the column without
            ' overlapping.
            fm.FpSpread1.Sheets("LCCA").Cells(9, 4).Value = "Alternative 4"
            ' YesNCRadio4 alone decides the Yes/No entry in row 10 of column 4.
            If YesNCRadio4.Checked = True Then
                fm.FpSpread1.Sheets("LCCA").Cells(10, 4).Value = "Yes"
                fm.FpSpread1.Sheets("LCCA").Cells(11, 4).Value = NCDescTxt4.Text
                fm.FpSpread1.Sheets("LCCA").Cells(12, 4).Value = NCUnitCostTxt4.Text
                fm.FpSpread1.Sheets("LCCA").Cells(13, 4).Value = NCWorkDayTxt4.Text
                ' The new construction total for alternative 4 is NCUnitCostTxt4 times the shared
                ' area, rounded the same way as in the other columns.
                fm.FpSpread1.Sheets("LCCA").Cells(14, 4).Value = Math.Round(Val(NCUnitCostTxt4.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(15, 4).Value = NCAdminTxt4.Text
                fm.FpSpread1.Sheets("LCCA").Cells(16, 4).Value = NCTrafficTxt4.Text
            Else
                fm.FpSpread1.Sheets("LCCA").Cells(10, 4).Value = "No"
                fm.FpSpread1.Sheets("LCCA").Cells(11, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(12, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(13, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(14, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(15, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(16, 4).Value = ""
            End If
            fm.FpSpread1.Sheets("LCCA").Cells(17, 4).Value = SavageTxt4.Text
            ' A4NumMaintMethodCombo supplies the method count for column 4.
            fm.FpSpread1.Sheets("LCCA").Cells(18, 4).Value = A4NumMaintMethodCombo.SelectedItem
            If fm.FpSpread1.Sheets("LCCA").Cells(18, 4).Value = 1 Then
                fm.FpSpread1.Sheets("LCCA").Cells(19, 4).Value = A4M1Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(20, 4).Value = A4M1UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(21, 4).Value = A4M1NumWorkDaysTxt.Text
                ' Method totals for alternative 4 use the same product and rounding as every other
                ' column. An area of "0" makes all of them 0.
                fm.FpSpread1.Sheets("LCCA").Cells(22, 4).Value = Math.Round(Val(A4M1UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(23, 4).Value = A4M1AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(24, 4).Value = A4M1TrafficTxt.Text
                ' Rows 25 to 48 of column 4 are cleared when only one method is chosen.
                fm.FpSpread1.Sheets("LCCA").Cells(25, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(26, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(27, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(28, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(29, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(30, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(31, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(32, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(33, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(34, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(35, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(36, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(37, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(38, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(39, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(40, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(41, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(42, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(43, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(44, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(45, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(46, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(47, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(48, 4).Value = ""
            ElseIf fm.FpSpread1.Sheets("LCCA").Cells(18, 4).Value = 2 Then
                fm.FpSpread1.Sheets("LCCA").Cells(19, 4).Value = A4M1Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(20, 4).Value = A4M1UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(21, 4).Value = A4M1NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(22, 4).Value = Math.Round(Val(A4M1UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(23, 4).Value = A4M1AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(24, 4).Value = A4M1TrafficTxt.Text
                ' Method 2 of alternative 4 uses rows 25 to 30.
                fm.FpSpread1.Sheets("LCCA").Cells(25, 4).Value = A4M2Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(26, 4).Value = A4M2UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(27, 4).Value = A4M2NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(28, 4).Value = Math.Round(Val(A4M2UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(29, 4).Value = A4M2AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(30, 4).Value = A4M2TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(31, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(32, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(33, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(34, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(35, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(36, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(37, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(38, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(39, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(40, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(41, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(42, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(43, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(44, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(45, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(46, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(47, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(48, 4).Value = ""
            ElseIf fm.FpSpread1.Sheets("LCCA").Cells(18, 4).Value = 3 Then
                fm.FpSpread1.Sheets("LCCA").Cells(19, 4).Value = A4M1Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(20, 4).Value = A4M1UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(21, 4).Value = A4M1NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(22, 4).Value = Math.Round(Val(A4M1UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(23, 4).Value = A4M1AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(24, 4).Value = A4M1TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(25, 4).Value = A4M2Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(26, 4).Value = A4M2UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(27, 4).Value = A4M2NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(28, 4).Value = Math.Round(Val(A4M2UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(29, 4).Value = A4M2AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(30, 4).Value = A4M2TrafficTxt.Text
                ' Method 3 of alternative 4 uses rows 31 to 36.
                fm.FpSpread1.Sheets("LCCA").Cells(31, 4).Value = A4M3Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(32, 4).Value = A4M3UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(33, 4).Value = A4M3NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(34, 4).Value = Math.Round(Val(A4M3UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(35, 4).Value = A4M3AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(36, 4).Value = A4M3TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(37, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(38, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(39, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(40, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(41, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(42, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(43, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(44, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(45, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(46, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(47, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(48, 4).Value = ""
            ElseIf fm.FpSpread1.Sheets("LCCA").Cells(18, 4).Value = 4 Then
                fm.FpSpread1.Sheets("LCCA").Cells(19, 4).Value = A4M1Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(20, 4).Value = A4M1UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(21, 4).Value = A4M1NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(22, 4).Value = Math.Round(Val(A4M1UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(23, 4).Value = A4M1AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(24, 4).Value = A4M1TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(25, 4).Value = A4M2Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(26, 4).Value = A4M2UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(27, 4).Value = A4M2NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(28, 4).Value = Math.Round(Val(A4M2UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(29, 4).Value = A4M2AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(30, 4).Value = A4M2TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(31, 4).Value = A4M3Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(32, 4).Value = A4M3UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(33, 4).Value = A4M3NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(34, 4).Value = Math.Round(Val(A4M3UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(35, 4).Value = A4M3AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(36, 4).Value = A4M3TrafficTxt.Text
                ' Method 4 of alternative 4 uses rows 37 to 42.
                fm.FpSpread1.Sheets("LCCA").Cells(37, 4).Value = A4M4Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(38, 4).Value = A4M4UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(39, 4).Value = A4M4NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(40, 4).Value = Math.Round(Val(A4M4UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(41, 4).Value = A4M4AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(42, 4).Value = A4M4TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(43, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(44, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(45, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(46, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(47, 4).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(48, 4).Value = ""
            ElseIf fm.FpSpread1.Sheets("LCCA").Cells(18, 4).Value = 5 Then
                fm.FpSpread1.Sheets("LCCA").Cells(19, 4).Value = A4M1Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(20, 4).Value = A4M1UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(21, 4).Value = A4M1NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(22, 4).Value = Math.Round(Val(A4M1UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(23, 4).Value = A4M1AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(24, 4).Value = A4M1TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(25, 4).Value = A4M2Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(26, 4).Value = A4M2UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(27, 4).Value = A4M2NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(28, 4).Value = Math.Round(Val(A4M2UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(29, 4).Value = A4M2AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(30, 4).Value = A4M2TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(31, 4).Value = A4M3Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(32, 4).Value = A4M3UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(33, 4).Value = A4M3NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(34, 4).Value = Math.Round(Val(A4M3UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(35, 4).Value = A4M3AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(36, 4).Value = A4M3TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(37, 4).Value = A4M4Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(38, 4).Value = A4M4UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(39, 4).Value = A4M4NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(40, 4).Value = Math.Round(Val(A4M4UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(41, 4).Value = A4M4AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(42, 4).Value = A4M4TrafficTxt.Text
                ' Method 5 of alternative 4 uses rows 43 to 48.
                fm.FpSpread1.Sheets("LCCA").Cells(43, 4).Value = A4M5Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(44, 4).Value = A4M5UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(45, 4).Value = A4M5NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(46, 4).Value = Math.Round(Val(A4M5UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(47, 4).Value = A4M5AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(48, 4).Value = A4M5TrafficTxt.Text

            End If

        Else
            ' With three or fewer alternatives, the loop clears rows 9 to 48 of column 4. It
            ' starts at row 9, so lanes, growth and period in rows 3, 4 and 7 of this column
            ' survive.
            For r As Integer = 9 To 48
                fm.FpSpread1.Sheets("LCCA").Cells(r, 4).Value = ""
            Next
        End If
        ' Column 5 uses the same layout and is written only when all five alternatives are
        ' selected.
        If NumAltCombo.SelectedItem >= 5 Then
            ' Column 5 also holds the analyst and the date in rows 1 and 2, above the area this
            ' alternative writes.
            fm.FpSpread1.Sheets("LCCA").Cells(9, 5).Value = "Alternative 5"
            If YesNCRadio5.Checked = True Then
                fm.FpSpread1.Sheets("LCCA").Cells(10, 5).Value = "Yes"
                fm.FpSpread1.Sheets("LCCA").Cells(11, 5).Value = NCDescTxt5.Text
                fm.FpSpread1.Sheets("LCCA").Cells(12, 5).Value = NCUnitCostTxt5.Text
                fm.FpSpread1.Sheets("LCCA").Cells(13, 5).Value = NCWorkDayTxt5.Text
                ' Row 14 of column 5 is NCUnitCostTxt5 times the shared area, rounded.
                fm.FpSpread1.Sheets("LCCA").Cells(14, 5).Value = Math.Round(Val(NCUnitCostTxt5.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(15, 5).Value = NCAdminTxt5.Text
                fm.FpSpread1.Sheets("LCCA").Cells(16, 5).Value = NCTrafficTxt5.Text
            Else
                fm.FpSpread1.Sheets("LCCA").Cells(10, 5).Value = "No"
                fm.FpSpread1.Sheets("LCCA").Cells(11, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(12, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(13, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(14, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(15, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(16, 5).Value = ""
            End If
            fm.FpSpread1.Sheets("LCCA").Cells(17, 5).Value = SavageTxt5.Text
            ' A5NumMaintMethodCombo sets column 5's method count.
            fm.FpSpread1.Sheets("LCCA").Cells(18, 5).Value = A5NumMaintMethodCombo.SelectedItem
            If fm.FpSpread1.Sheets("LCCA").Cells(18, 5).Value = 1 Then
                fm.FpSpread1.Sheets("LCCA").Cells(19, 5).Value = A5M1Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(20, 5).Value = A5M1UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(21, 5).Value = A5M1NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(22, 5).Value = Math.Round(Val(A5M1UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(23, 5).Value = A5M1AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(24, 5).Value = A5M1TrafficTxt.Text
                ' A count of 1 clears rows 25 to 48 of column 5.
                fm.FpSpread1.Sheets("LCCA").Cells(25, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(26, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(27, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(28, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(29, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(30, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(31, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(32, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(33, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(34, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(35, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(36, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(37, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(38, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(39, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(40, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(41, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(42, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(43, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(44, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(45, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(46, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(47, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(48, 5).Value = ""
            ElseIf fm.FpSpread1.Sheets("LCCA").Cells(18, 5).Value = 2 Then
                fm.FpSpread1.Sheets("LCCA").Cells(19, 5).Value = A5M1Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(20, 5).Value = A5M1UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(21, 5).Value = A5M1NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(22, 5).Value = Math.Round(Val(A5M1UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(23, 5).Value = A5M1AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(24, 5).Value = A5M1TrafficTxt.Text
                ' Method 2 of alternative 5 uses rows 25 to 30.
                fm.FpSpread1.Sheets("LCCA").Cells(25, 5).Value = A5M2Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(26, 5).Value = A5M2UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(27, 5).Value = A5M2NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(28, 5).Value = Math.Round(Val(A5M2UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(29, 5).Value = A5M2AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(30, 5).Value = A5M2TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(31, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(32, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(33, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(34, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(35, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(36, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(37, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(38, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(39, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(40, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(41, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(42, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(43, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(44, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(45, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(46, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(47, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(48, 5).Value = ""
            ElseIf fm.FpSpread1.Sheets("LCCA").Cells(18, 5).Value = 3 Then
                fm.FpSpread1.Sheets("LCCA").Cells(19, 5).Value = A5M1Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(20, 5).Value = A5M1UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(21, 5).Value = A5M1NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(22, 5).Value = Math.Round(Val(A5M1UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(23, 5).Value = A5M1AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(24, 5).Value = A5M1TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(25, 5).Value = A5M2Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(26, 5).Value = A5M2UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(27, 5).Value = A5M2NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(28, 5).Value = Math.Round(Val(A5M2UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(29, 5).Value = A5M2AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(30, 5).Value = A5M2TrafficTxt.Text
                ' Method 3 of alternative 5 uses rows 31 to 36.
                fm.FpSpread1.Sheets("LCCA").Cells(31, 5).Value = A5M3Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(32, 5).Value = A5M3UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(33, 5).Value = A5M3NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(34, 5).Value = Math.Round(Val(A5M3UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(35, 5).Value = A5M3AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(36, 5).Value = A5M3TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(37, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(38, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(39, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(40, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(41, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(42, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(43, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(44, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(45, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(46, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(47, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(48, 5).Value = ""
            ElseIf fm.FpSpread1.Sheets("LCCA").Cells(18, 5).Value = 4 Then
                fm.FpSpread1.Sheets("LCCA").Cells(19, 5).Value = A5M1Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(20, 5).Value = A5M1UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(21, 5).Value = A5M1NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(22, 5).Value = Math.Round(Val(A5M1UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(23, 5).Value = A5M1AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(24, 5).Value = A5M1TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(25, 5).Value = A5M2Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(26, 5).Value = A5M2UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(27, 5).Value = A5M2NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(28, 5).Value = Math.Round(Val(A5M2UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(29, 5).Value = A5M2AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(30, 5).Value = A5M2TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(31, 5).Value = A5M3Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(32, 5).Value = A5M3UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(33, 5).Value = A5M3NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(34, 5).Value = Math.Round(Val(A5M3UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(35, 5).Value = A5M3AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(36, 5).Value = A5M3TrafficTxt.Text
                ' Method 4 of alternative 5 uses rows 37 to 42.
                fm.FpSpread1.Sheets("LCCA").Cells(37, 5).Value = A5M4Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(38, 5).Value = A5M4UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(39, 5).Value = A5M4NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(40, 5).Value = Math.Round(Val(A5M4UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(41, 5).Value = A5M4AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(42, 5).Value = A5M4TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(43, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(44, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(45, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(46, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(47, 5).Value = ""
                fm.FpSpread1.Sheets("LCCA").Cells(48, 5).Value = ""
            ElseIf fm.FpSpread1.Sheets("LCCA").Cells(18, 5).Value = 5 Then
                fm.FpSpread1.Sheets("LCCA").Cells(19, 5).Value = A5M1Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(20, 5).Value = A5M1UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(21, 5).Value = A5M1NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(22, 5).Value = Math.Round(Val(A5M1UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(23, 5).Value = A5M1AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(24, 5).Value = A5M1TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(25, 5).Value = A5M2Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(26, 5).Value = A5M2UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(27, 5).Value = A5M2NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(28, 5).Value = Math.Round(Val(A5M2UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(29, 5).Value = A5M2AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(30, 5).Value = A5M2TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(31, 5).Value = A5M3Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(32, 5).Value = A5M3UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(33, 5).Value = A5M3NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(34, 5).Value = Math.Round(Val(A5M3UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(35, 5).Value = A5M3AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(36, 5).Value = A5M3TrafficTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(37, 5).Value = A5M4Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(38, 5).Value = A5M4UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(39, 5).Value = A5M4NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(40, 5).Value = Math.Round(Val(A5M4UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(41, 5).Value = A5M4AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(42, 5).Value = A5M4TrafficTxt.Text
                ' Method 5 of alternative 5 uses rows 43 to 48, the bottom-right corner of the
                ' area written for the alternatives.
                fm.FpSpread1.Sheets("LCCA").Cells(43, 5).Value = A5M5Desc.Text
                fm.FpSpread1.Sheets("LCCA").Cells(44, 5).Value = A5M5UnitCostTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(45, 5).Value = A5M5NumWorkDaysTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(46, 5).Value = Math.Round(Val(A5M5UnitCostTxt.Text) * Val(TotTreatAreaTxt.Text))
                fm.FpSpread1.Sheets("LCCA").Cells(47, 5).Value = A5M5AdminTxt.Text
                fm.FpSpread1.Sheets("LCCA").Cells(48, 5).Value = A5M5TrafficTxt.Text
            End If
        Else
            ' With fewer than five alternatives, rows 9 to 48 of column 5 are cleared. The analyst
            ' and date in rows 1 and 2 are left alone.
            For r As Integer = 9 To 48
                fm.FpSpread1.Sheets("LCCA").Cells(r, 5).Value = ""
            Next
        End If
        ' totsheets is used only for the single-sheet check below.
        Dim totsheets As Integer
        ' This counts the sheets of this form's own spread, not the workbook's. With a single
        ' sheet the summary step is skipped entirely, after the workbook's cost sheet has already
        ' been filled.
        totsheets = FpSpread1.Sheets.Count
        ' Only a count of exactly one skips the summary. Any other count, including zero, goes on
        ' to SummarizeLCCA and the copy.
        If totsheets = 1 Then
            ' Leaving here returns Nothing, as every exit of this function does. The cost-sheet
            ' writes above are already complete and are not undone.
            Exit Function
        End If

        ' SummarizeLCCA runs before any summary cell is written. Any exception from it or from the
        ' copy loop ends the method silently. Summary cells already copied and sized stay as they
        ' are, and the workbook's cost sheet keeps everything written above.
        Try
            ' SummarizeLCCA runs with the cost sheet already filled. Anything it writes into LCCA
            ' Summary within rows 0 to 49 and columns 0 to 37 is then replaced, because the copy
            ' that follows assigns every cell in that range.
            SummarizeLCCA()

            ' The copy spans rows 0–49 and columns 0–37, which covers every cell written above
            ' (rows 1–48, columns 1–7). Cells outside that area are copied as well, so a blank
            ' source cell blanks the matching summary cell.
            For i As Integer = 0 To 49
                ' The copy goes row by row: all 38 columns of row 0, then all of row 1, and so on
                ' down to row 49, for 1,900 cells in all. Both spreads look up their sheet by name
                ' on every access inside this loop.
                For k As Integer = 0 To 37
                    ' Text copies the formatted display string rather than Value, so the summary
                    ' receives text even where the cost sheet holds rounded numbers.
                    FpSpread1.Sheets("LCCA Summary").Cells(i, k).Text = fm.FpSpread1.Sheets("LCCA").Cells(i, k).Text
                    ' Width and height are re-measured after every single cell, 50 × 38 = 1900
                    ' times each. A column's width is last set at i = 49, once all 50 of its rows
                    ' hold copied text. A row's height is last set at k = 37, once all 38 of its
                    ' cells do.
                    SupW = FpSpread1.Sheets("LCCA Summary").Columns(k).GetPreferredWidth()
                    ' GetPreferredHeight measures row i as it stands just after this cell's text
                    ' is placed. Cells of the row that come later in the inner loop have not been
                    ' copied yet.
                    NewRowH = FpSpread1.Sheets("LCCA Summary").Rows(i).GetPreferredHeight()
                    ' The width is assigned outright rather than compared with the old width. A
                    ' column can therefore end up narrower than it was before this method ran.
                    FpSpread1.Sheets("LCCA Summary").Columns(k).Width = SupW

                    ' As with widths, the row height is replaced outright and can shrink as well
                    ' as grow.
                    FpSpread1.Sheets("LCCA Summary").Rows(i).Height = NewRowH
                Next
            Next
        Catch ex As Exception
            ' The exception object is not inspected and nothing is shown to the user. The function
            ' returns Nothing here, as it does at its other exits.
            Exit Function
        End Try




    End Function
End Class
