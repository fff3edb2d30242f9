Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the LCCA sheet of every open MDI child whose title begins with "Workbook", using the
    ''' entry form passed in, then writes a file named from that workbook's Project Info sheet. The
    ''' parameter is untyped and bound late, so the form is only checked when it is assigned to a
    ''' LifeCycleCost below. The function returns Nothing on every path, so a caller cannot tell a
    ''' good save from a failed one; a failed save is reported only through a message box.
    ''' </summary>
    Function SaveLCCAEntry(ByVal form) 'This function automatically saves the LCCA sheet to the disk as an ~-lcca.xml file

        ' Each matching child window is assigned to this variable. A window titled "Workbook..."
        ' that is not a TotalResults throws an InvalidCastException at that assignment.
        Dim st As TotalResults
        ' Loop index over the child windows. VB evaluates the upper bound .MdiChildren.Count - 1
        ' once, when the For starts. Nothing inside the loop opens or closes a child, so every
        ' index stays valid for the whole pass.
        Dim i As Integer

        ' Inside this With block, .MdiChildren is this Main form's own list of child windows. Only
        ' windows parented to this Main instance are searched and written.
        With Me
            ' If no child window matches, nothing is written or saved and no message is shown.
            ' Each matching window gets the whole write-and-save pass in turn, from the same form.
            For i = 0 To .MdiChildren.Count - 1

                ' Mid returns the whole title when it has fewer than eight characters, so short
                ' titles fail this test instead of throwing.
                If Mid(.MdiChildren(i).Text, 1, 8) = "Workbook" Then 'Find spreadsheet window

                    ' Under Option Strict Off, the Form returned by MdiChildren is narrowed to
                    ' TotalResults without a cast. The type is checked only when this line runs,
                    ' never at compile time.
                    st = .MdiChildren(i)
                    ' Declared inside the If block, but set again from the same parameter on every
                    ' match. So every matching workbook is written from one and the same entry
                    ' form, and they all receive identical header and alternative values.
                    Dim LCCA As LifeCycleCost
                    ' A form that is not a LifeCycleCost throws an InvalidCastException here,
                    ' before any cell is written.
                    LCCA = form

                    ' Cells takes a row index, then a column index. Rows 1 to 4 and row 7 hold
                    ' project data and analysis settings. From row 9 down, each alternative has
                    ' its own column, with alternative n in column n. Text boxes are copied as
                    ' strings, so these cells hold text even where the entry is a number.
                    st.FpSpread1.Sheets.Item("LCCA").Cells(1, 1).Value = LCCA.LCCAProjNameTxt.Text
                    ' Row 2, column 1 takes the project number. Rows 1 to 4 of column 1 are
                    ' written in order: name, number, ProjMileTxt, LCAADTTxt. Each write replaces
                    ' what the sheet held before, and a blank text box writes an empty string.
                    st.FpSpread1.Sheets.Item("LCCA").Cells(2, 1).Value = LCCA.LCCAProjNumTxt.Text
                    ' ProjMileTxt.Text is copied exactly as typed. No numeric check is made here,
                    ' so an entry such as "12 mi" is stored as that string and is not converted.
                    st.FpSpread1.Sheets.Item("LCCA").Cells(3, 1).Value = LCCA.ProjMileTxt.Text
                    ' LCAADTTxt.Text goes to row 4, column 1, which ends the first header column.
                    ' The header also uses column 5 for rows 1 and 2, column 4 for rows 3 and 4,
                    ' and column 7 for rows 3 and 4.
                    st.FpSpread1.Sheets.Item("LCCA").Cells(4, 1).Value = LCCA.LCAADTTxt.Text
                    ' The analyst text is written to row 1, column 5. Rows 1 and 2 keep their
                    ' second header value in column 5, while rows 3 and 4 keep theirs in column 4.
                    st.FpSpread1.Sheets.Item("LCCA").Cells(1, 5).Value = LCCA.LCCAAnalystTxt.Text
                    ' The analysis date is copied from the control's Text. The cell therefore
                    ' holds a string in whatever form the control shows, not a date value, and
                    ' anything reading the cell gets text.
                    st.FpSpread1.Sheets.Item("LCCA").Cells(2, 5).Value = LCCA.LCCAAnalysisDate.Text
                    ' The selected item object is stored as it is. With no selection the cell
                    ' receives Nothing.
                    st.FpSpread1.Sheets.Item("LCCA").Cells(3, 4).Value = LCCA.LanesCombo.SelectedItem
                    ' The growth selection goes to row 4, column 4 as the selected object itself.
                    ' The cell keeps whatever type the combo's items are, a string or a number,
                    ' with no conversion here.
                    st.FpSpread1.Sheets.Item("LCCA").Cells(4, 4).Value = LCCA.AADTGrowthCombo.SelectedItem
                    ' The area is stored only as text at row 3, column 7. Every computed cost
                    ' below reads the area again from TotTreatAreaTxt, not from this cell. So
                    ' editing this cell later does not change costs that were already saved.
                    st.FpSpread1.Sheets.Item("LCCA").Cells(3, 7).Value = LCCA.TotTreatAreaTxt.Text
                    ' Any state other than RuralButton being checked records "Urban", and that
                    ' includes neither option being checked.
                    If LCCA.RuralButton.Checked = True Then
                        ' Only the two strings "Rural" and "Urban" are ever written to row 4,
                        ' column 7, so anything reading that cell can rely on one of the two.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(4, 7).Value = "Rural"
                    Else
                        st.FpSpread1.Sheets.Item("LCCA").Cells(4, 7).Value = "Urban"
                    End If

                    ' The alternative count is stored here. The branches further down read it
                    ' again from NumAltCombo, not from this cell.
                    st.FpSpread1.Sheets.Item("LCCA").Cells(7, 1).Value = LCCA.NumAltCombo.SelectedItem
                    ' The period selection lands at row 7, column 4. Like every combo value in
                    ' this function, it is Nothing when no item is selected.
                    st.FpSpread1.Sheets.Item("LCCA").Cells(7, 4).Value = LCCA.PeriodCombo.SelectedItem
                    ' The discount selection lands at row 7, column 7. The three row 7 cells are
                    ' written before any alternative column. If a later step throws, these cells
                    ' keep their new values.
                    st.FpSpread1.Sheets.Item("LCCA").Cells(7, 7).Value = LCCA.DiscountCombo.SelectedItem

                    ' Column 1 is always filled, whatever number of alternatives is selected.
                    st.FpSpread1.Sheets.Item("LCCA").Cells(9, 1).Value = "Alternative 1"
                    ' Rows 10 to 16 form the new construction block: 10 is the Yes/No flag, 11 the
                    ' description, 12 the unit cost, 13 the work days, 14 the computed cost, 15
                    ' admin and 16 traffic. Every alternative column uses the same rows.
                    If LCCA.YesNCRadio1.Checked = True Then
                        ' With YesNCRadio1 checked, column 1's flag becomes the text "Yes". The
                        ' five-row block below it is then filled from the controls numbered 1.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(10, 1).Value = "Yes"
                        ' Row 11 of column 1 receives the new construction description exactly as
                        ' typed, blank or not.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(11, 1).Value = LCCA.NCDescTxt1.Text
                        ' The raw unit cost text stays in row 12, beside the rounded cost in row
                        ' 14, so the two can differ. For example, "3.25abc" is kept here
                        ' unchanged, while row 14 is computed from 3.25.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(12, 1).Value = LCCA.NCUnitCostTxt1.Text
                        ' Row 13 keeps the work days as text. Nothing else in this function
                        ' derives a value from it, so a non-numeric entry is stored without
                        ' complaint.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(13, 1).Value = LCCA.NCWorkDayTxt1.Text
                        ' Comparing a String with Nothing treats Nothing as "", so this test only
                        ' rejects blank boxes. Text such as " " or "abc" passes, Val turns it into
                        ' 0, and the cost becomes 0. The same test is repeated before every
                        ' computed cost in this function.
                        If LCCA.NCUnitCostTxt1.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                            ' Cost is the unit cost times the total treatment area, rounded to a
                            ' whole number. The area box is shared by every alternative and every
                            ' method. Val reads the leading numeric part, with "." as the decimal
                            ' point whatever the regional settings, and stops at the first
                            ' character it cannot use. So "1,200" reads as 1 and "12.5 ft" as
                            ' 12.5. Math.Round with no mode rounds halves to the even neighbour.
                            ' Examples: 3.25 × 1200 = 3900; 12.5 × 101 = 1262.5 becomes 1262; 2.5
                            ' × 7 = 17.5 becomes 18. The result is stored as a Double, unlike the
                            ' text cells around it.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(14, 1).Value = Math.Round(Convert.ToDouble(Val(LCCA.NCUnitCostTxt1.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                        Else
                            ' A blank unit cost or a blank area leaves the cost cell as an empty
                            ' string, not 0.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(14, 1).Value = ""
                        End If
                        ' Row 15 takes the admin text for new construction. It is copied as typed
                        ' and is not added to, or checked against, the computed cost in row 14.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(15, 1).Value = LCCA.NCAdminTxt1.Text
                        ' Row 16 takes the traffic text. Rows 15 and 16 are copied even when row
                        ' 14 was left as an empty string because the unit cost was blank.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(16, 1).Value = LCCA.NCTrafficTxt1.Text
                    Else
                        ' Writing "" to every row of the block removes values left by an earlier
                        ' save in which new construction was "Yes".
                        st.FpSpread1.Sheets.Item("LCCA").Cells(10, 1).Value = "No"
                        ' Only rows 11 to 16 of column 1 are blanked. Rows 17 and 18 below are
                        ' still written from the form whatever this flag says.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(11, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(12, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(13, 1).Value = ""
                        ' Row 14, the computed cost, is blanked too. A column marked "No"
                        ' therefore never keeps a numeric new construction cost from an earlier
                        ' save.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(14, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(15, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(16, 1).Value = ""
                    End If
                    ' Row 17 is the same for every alternative and is copied as text from
                    ' SavageTxt1.
                    st.FpSpread1.Sheets.Item("LCCA").Cells(17, 1).Value = LCCA.SavageTxt1.Text
                    ' Row 18 holds the number of maintenance methods. The branches below test this
                    ' cell, so the value just stored decides which rows are written. The
                    ' comparison is late-bound, so a numeric item and a numeric string such as "3"
                    ' both match.
                    st.FpSpread1.Sheets.Item("LCCA").Cells(18, 1).Value = LCCA.A1NumMaintMethodCombo.SelectedItem

                    ' Rows 19 to 48 hold five method blocks of six rows each. Method k starts at
                    ' row 19 + 6 × (k − 1), which gives rows 19, 25, 31, 37 and 43. Within a block
                    ' the rows are description, unit cost, work days, computed cost, admin and
                    ' traffic, in the same order as rows 11 to 16. A count outside 1 to 5, or no
                    ' selection, matches no branch, and rows 19 to 48 of this column are not
                    ' written.
                    If st.FpSpread1.Sheets.Item("LCCA").Cells(18, 1).Value = 1 Then
                        ' Count 1: method 1 fills rows 19 to 24.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(19, 1).Value = LCCA.A1M1Desc.Text
                        ' Method 1's unit cost text goes to row 20, one row after the description.
                        ' The rounded cost in row 22 is derived from this same text box.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(20, 1).Value = LCCA.A1M1UnitCostTxt.Text
                        ' Method 1's work days sit in row 21, the third row of its block, stored
                        ' as text.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(21, 1).Value = LCCA.A1M1NumWorkDaysTxt.Text
                        ' Worked case for method 1: with A1M1UnitCostTxt "4" and an area of "250",
                        ' the test passes and row 22 becomes 4 × 250 = 1000.
                        If LCCA.A1M1UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                            ' The product is rounded to zero decimals. For example, 0.75 × 333 =
                            ' 249.75 becomes 250, and 2.4 × 10 = 24 stays 24.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(22, 1).Value = Math.Round(Convert.ToDouble(Val(LCCA.A1M1UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                        Else
                            ' With a blank method 1 unit cost, or a blank area, row 22 gets an
                            ' empty string instead of a number.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(22, 1).Value = ""
                        End If
                        ' Method 1's admin text goes to row 23, the fifth row of its six-row
                        ' block.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(23, 1).Value = LCCA.A1M1AdminTxt.Text
                        ' Method 1's traffic text goes to row 24, the sixth and last row of its
                        ' block. Method 2's block would start at the next row, 25.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(24, 1).Value = LCCA.A1M1TrafficTxt.Text
                        ' Rows 25 to 48 are set to "" so that a smaller count overwrites methods
                        ' kept from an earlier save with more of them.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(25, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(26, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(27, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(28, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(29, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(30, 1).Value = ""
                        ' Row 31 begins method 3's block. The blanking carries on through method
                        ' 4's block, rows 37 to 42, and method 5's block, rows 43 to 48.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(31, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(32, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(33, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(34, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(35, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(36, 1).Value = ""
                        ' Row 37 is the first row of method 4's block, blanked along with the rest
                        ' at count 1.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(37, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(38, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(39, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(40, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(41, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(42, 1).Value = ""
                        ' Row 43 starts method 5's block, the last one blanked in this branch.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(43, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(44, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(45, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(46, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(47, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(48, 1).Value = ""

                    ElseIf st.FpSpread1.Sheets.Item("LCCA").Cells(18, 1).Value = 2 Then
                        ' Count 2: methods 1 and 2 fill rows 19 to 30.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(19, 1).Value = LCCA.A1M1Desc.Text
                        ' Count 2 repeats the method 1 writes of count 1 exactly. Each branch is
                        ' self-contained and does not fall through to a smaller count, so the
                        ' method 1 rows are written once per save.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(20, 1).Value = LCCA.A1M1UnitCostTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(21, 1).Value = LCCA.A1M1NumWorkDaysTxt.Text
                        If LCCA.A1M1UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                            st.FpSpread1.Sheets.Item("LCCA").Cells(22, 1).Value = Math.Round(Convert.ToDouble(Val(LCCA.A1M1UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                        Else
                            st.FpSpread1.Sheets.Item("LCCA").Cells(22, 1).Value = ""
                        End If
                        st.FpSpread1.Sheets.Item("LCCA").Cells(23, 1).Value = LCCA.A1M1AdminTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(24, 1).Value = LCCA.A1M1TrafficTxt.Text
                        ' Method 2 block starts at row 25, which is 19 + 6.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(25, 1).Value = LCCA.A1M2Desc.Text
                        ' Method 2's unit cost text goes to row 26, one below its description at
                        ' row 25.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(26, 1).Value = LCCA.A1M2UnitCostTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(27, 1).Value = LCCA.A1M2NumWorkDaysTxt.Text
                        ' Method 2's cost goes to row 28, which is 25 + 3. With a unit cost of
                        ' "2.5" and an area of "10", row 28 holds 25.
                        If LCCA.A1M2UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                            st.FpSpread1.Sheets.Item("LCCA").Cells(28, 1).Value = Math.Round(Convert.ToDouble(Val(LCCA.A1M2UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                        Else
                            st.FpSpread1.Sheets.Item("LCCA").Cells(28, 1).Value = ""
                        End If
                        st.FpSpread1.Sheets.Item("LCCA").Cells(29, 1).Value = LCCA.A1M2AdminTxt.Text
                        ' Row 30 is the last row of method 2's block, holding its traffic text.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(30, 1).Value = LCCA.A1M2TrafficTxt.Text
                        ' Rows 31 to 48 are set to "" so methods 3 to 5 from an earlier save do
                        ' not remain.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(31, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(32, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(33, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(34, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(35, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(36, 1).Value = ""
                        ' Row 37, the first row of method 4's block, is blanked with everything
                        ' from row 31 onward.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(37, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(38, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(39, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(40, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(41, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(42, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(43, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(44, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(45, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(46, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(47, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(48, 1).Value = ""

                    ElseIf st.FpSpread1.Sheets.Item("LCCA").Cells(18, 1).Value = 3 Then
                        ' Count 3: methods 1 to 3 fill rows 19 to 36.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(19, 1).Value = LCCA.A1M1Desc.Text
                        ' Count 3 writes methods 1 and 2 to the same rows as count 2, then adds
                        ' method 3.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(20, 1).Value = LCCA.A1M1UnitCostTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(21, 1).Value = LCCA.A1M1NumWorkDaysTxt.Text
                        If LCCA.A1M1UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                            st.FpSpread1.Sheets.Item("LCCA").Cells(22, 1).Value = Math.Round(Convert.ToDouble(Val(LCCA.A1M1UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                        Else
                            st.FpSpread1.Sheets.Item("LCCA").Cells(22, 1).Value = ""
                        End If
                        st.FpSpread1.Sheets.Item("LCCA").Cells(23, 1).Value = LCCA.A1M1AdminTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(24, 1).Value = LCCA.A1M1TrafficTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(25, 1).Value = LCCA.A1M2Desc.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(26, 1).Value = LCCA.A1M2UnitCostTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(27, 1).Value = LCCA.A1M2NumWorkDaysTxt.Text
                        If LCCA.A1M2UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                            st.FpSpread1.Sheets.Item("LCCA").Cells(28, 1).Value = Math.Round(Convert.ToDouble(Val(LCCA.A1M2UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                        Else
                            st.FpSpread1.Sheets.Item("LCCA").Cells(28, 1).Value = ""
                        End If
                        st.FpSpread1.Sheets.Item("LCCA").Cells(29, 1).Value = LCCA.A1M2AdminTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(30, 1).Value = LCCA.A1M2TrafficTxt.Text
                        ' Method 3 block: rows 31 to 36.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(31, 1).Value = LCCA.A1M3Desc.Text
                        ' Method 3's unit cost text goes to row 32, the second row of its block.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(32, 1).Value = LCCA.A1M3UnitCostTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(33, 1).Value = LCCA.A1M3NumWorkDaysTxt.Text
                        If LCCA.A1M3UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                            ' Method 3's cost lands in row 34, which is 31 + 3. For example, "1.5"
                            ' × "1001" = 1501.5, and rounding to the even neighbour gives 1502.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(34, 1).Value = Math.Round(Convert.ToDouble(Val(LCCA.A1M3UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                        Else
                            st.FpSpread1.Sheets.Item("LCCA").Cells(34, 1).Value = ""
                        End If
                        ' Method 3's admin text is in row 35 and its traffic text in row 36,
                        ' closing the third block.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(35, 1).Value = LCCA.A1M3AdminTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(36, 1).Value = LCCA.A1M3TrafficTxt.Text
                        ' Rows 37 to 48 are set to "" so methods 4 and 5 from an earlier save do
                        ' not remain.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(37, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(38, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(39, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(40, 1).Value = ""
                        ' Rows 37 to 48 are blanked here, covering both method 4's block and
                        ' method 5's block.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(41, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(42, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(43, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(44, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(45, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(46, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(47, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(48, 1).Value = ""

                    ElseIf st.FpSpread1.Sheets.Item("LCCA").Cells(18, 1).Value = 4 Then
                        ' Count 4: methods 1 to 4 fill rows 19 to 42.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(19, 1).Value = LCCA.A1M1Desc.Text
                        ' Count 4 rewrites methods 1 to 3 exactly as count 3 does, before method
                        ' 4's block.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(20, 1).Value = LCCA.A1M1UnitCostTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(21, 1).Value = LCCA.A1M1NumWorkDaysTxt.Text
                        If LCCA.A1M1UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                            st.FpSpread1.Sheets.Item("LCCA").Cells(22, 1).Value = Math.Round(Convert.ToDouble(Val(LCCA.A1M1UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                        Else
                            st.FpSpread1.Sheets.Item("LCCA").Cells(22, 1).Value = ""
                        End If
                        st.FpSpread1.Sheets.Item("LCCA").Cells(23, 1).Value = LCCA.A1M1AdminTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(24, 1).Value = LCCA.A1M1TrafficTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(25, 1).Value = LCCA.A1M2Desc.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(26, 1).Value = LCCA.A1M2UnitCostTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(27, 1).Value = LCCA.A1M2NumWorkDaysTxt.Text
                        If LCCA.A1M2UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                            st.FpSpread1.Sheets.Item("LCCA").Cells(28, 1).Value = Math.Round(Convert.ToDouble(Val(LCCA.A1M2UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                        Else
                            st.FpSpread1.Sheets.Item("LCCA").Cells(28, 1).Value = ""
                        End If
                        st.FpSpread1.Sheets.Item("LCCA").Cells(29, 1).Value = LCCA.A1M2AdminTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(30, 1).Value = LCCA.A1M2TrafficTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(31, 1).Value = LCCA.A1M3Desc.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(32, 1).Value = LCCA.A1M3UnitCostTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(33, 1).Value = LCCA.A1M3NumWorkDaysTxt.Text
                        If LCCA.A1M3UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                            st.FpSpread1.Sheets.Item("LCCA").Cells(34, 1).Value = Math.Round(Convert.ToDouble(Val(LCCA.A1M3UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                        Else
                            st.FpSpread1.Sheets.Item("LCCA").Cells(34, 1).Value = ""
                        End If
                        st.FpSpread1.Sheets.Item("LCCA").Cells(35, 1).Value = LCCA.A1M3AdminTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(36, 1).Value = LCCA.A1M3TrafficTxt.Text
                        ' Method 4 block: rows 37 to 42.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(37, 1).Value = LCCA.A1M4Desc.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(38, 1).Value = LCCA.A1M4UnitCostTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(39, 1).Value = LCCA.A1M4NumWorkDaysTxt.Text
                        If LCCA.A1M4UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                            ' Method 4's cost goes to row 40, which is 19 + 6 × 3 + 3. With "0.5"
                            ' and "9", the product 4.5 rounds to 4, the even neighbour.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(40, 1).Value = Math.Round(Convert.ToDouble(Val(LCCA.A1M4UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                        Else
                            st.FpSpread1.Sheets.Item("LCCA").Cells(40, 1).Value = ""
                        End If
                        ' Rows 41 and 42 take method 4's admin and traffic texts.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(41, 1).Value = LCCA.A1M4AdminTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(42, 1).Value = LCCA.A1M4TrafficTxt.Text
                        ' Rows 43 to 48 are set to "" so method 5 from an earlier save does not
                        ' remain.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(43, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(44, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(45, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(46, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(47, 1).Value = ""
                        st.FpSpread1.Sheets.Item("LCCA").Cells(48, 1).Value = ""

                    ElseIf st.FpSpread1.Sheets.Item("LCCA").Cells(18, 1).Value = 5 Then
                        ' Count 5: all five blocks fill rows 19 to 48, so nothing is cleared.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(19, 1).Value = LCCA.A1M1Desc.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(20, 1).Value = LCCA.A1M1UnitCostTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(21, 1).Value = LCCA.A1M1NumWorkDaysTxt.Text
                        If LCCA.A1M1UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                            ' Even at count 5, every block is written again from row 19. Rows 19
                            ' to 48 therefore always reflect the form as it stands at this save.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(22, 1).Value = Math.Round(Convert.ToDouble(Val(LCCA.A1M1UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                        Else
                            st.FpSpread1.Sheets.Item("LCCA").Cells(22, 1).Value = ""
                        End If
                        st.FpSpread1.Sheets.Item("LCCA").Cells(23, 1).Value = LCCA.A1M1AdminTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(24, 1).Value = LCCA.A1M1TrafficTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(25, 1).Value = LCCA.A1M2Desc.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(26, 1).Value = LCCA.A1M2UnitCostTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(27, 1).Value = LCCA.A1M2NumWorkDaysTxt.Text
                        If LCCA.A1M2UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                            st.FpSpread1.Sheets.Item("LCCA").Cells(28, 1).Value = Math.Round(Convert.ToDouble(Val(LCCA.A1M2UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                        Else
                            st.FpSpread1.Sheets.Item("LCCA").Cells(28, 1).Value = ""
                        End If
                        st.FpSpread1.Sheets.Item("LCCA").Cells(29, 1).Value = LCCA.A1M2AdminTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(30, 1).Value = LCCA.A1M2TrafficTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(31, 1).Value = LCCA.A1M3Desc.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(32, 1).Value = LCCA.A1M3UnitCostTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(33, 1).Value = LCCA.A1M3NumWorkDaysTxt.Text
                        If LCCA.A1M3UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                            st.FpSpread1.Sheets.Item("LCCA").Cells(34, 1).Value = Math.Round(Convert.ToDouble(Val(LCCA.A1M3UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                        Else
                            st.FpSpread1.Sheets.Item("LCCA").Cells(34, 1).Value = ""
                        End If
                        st.FpSpread1.Sheets.Item("LCCA").Cells(35, 1).Value = LCCA.A1M3AdminTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(36, 1).Value = LCCA.A1M3TrafficTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(37, 1).Value = LCCA.A1M4Desc.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(38, 1).Value = LCCA.A1M4UnitCostTxt.Text
                        ' Method 4's work days go to row 39, the third row of its block.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(39, 1).Value = LCCA.A1M4NumWorkDaysTxt.Text
                        If LCCA.A1M4UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                            st.FpSpread1.Sheets.Item("LCCA").Cells(40, 1).Value = Math.Round(Convert.ToDouble(Val(LCCA.A1M4UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                        Else
                            st.FpSpread1.Sheets.Item("LCCA").Cells(40, 1).Value = ""
                        End If
                        st.FpSpread1.Sheets.Item("LCCA").Cells(41, 1).Value = LCCA.A1M4AdminTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(42, 1).Value = LCCA.A1M4TrafficTxt.Text
                        ' Method 5 block: rows 43 to 48, the last rows of the layout.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(43, 1).Value = LCCA.A1M5Desc.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(44, 1).Value = LCCA.A1M5UnitCostTxt.Text
                        st.FpSpread1.Sheets.Item("LCCA").Cells(45, 1).Value = LCCA.A1M5NumWorkDaysTxt.Text
                        If LCCA.A1M5UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                            ' Method 5's cost is the last computed cell in the column, at row 46
                            ' (43 + 3). For example, "8" × "125" = 1000.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(46, 1).Value = Math.Round(Convert.ToDouble(Val(LCCA.A1M5UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                        Else
                            st.FpSpread1.Sheets.Item("LCCA").Cells(46, 1).Value = ""
                        End If
                        st.FpSpread1.Sheets.Item("LCCA").Cells(47, 1).Value = LCCA.A1M5AdminTxt.Text
                        ' Row 48 is the last row this function writes in any column.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(48, 1).Value = LCCA.A1M5TrafficTxt.Text

                    End If


                    ' This comparison on the untyped SelectedItem is bound at run time. With no
                    ' selection, Nothing compares as 0, so no further alternative is written. A
                    ' numeric string such as "3" compares as the number 3. An item that is not
                    ' numeric text raises InvalidCastException, and nothing in this function
                    ' catches it. Columns for alternatives above the selected count are not
                    ' touched, so they keep what an earlier save left there.
                    If LCCA.NumAltCombo.SelectedItem >= 2 Then
                        ' Alternative 2 goes in column 2. It uses the same row layout as column 1
                        ' and reads from the controls numbered 2 and prefixed A2.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(9, 2).Value = "Alternative 2"
                        ' YesNCRadio2 alone decides column 2's flag. When it is unchecked, "No" is
                        ' written, whatever the other radio shows.
                        If LCCA.YesNCRadio2.Checked = True Then
                            st.FpSpread1.Sheets.Item("LCCA").Cells(10, 2).Value = "Yes"
                            st.FpSpread1.Sheets.Item("LCCA").Cells(11, 2).Value = LCCA.NCDescTxt2.Text
                            ' Alternative 2's unit cost text goes to row 12, column 2, exactly as
                            ' typed.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(12, 2).Value = LCCA.NCUnitCostTxt2.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(13, 2).Value = LCCA.NCWorkDayTxt2.Text
                            If LCCA.NCUnitCostTxt2.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Alternative 2's new construction cost, row 14 of column 2. For
                                ' example, "6" × "150" = 900, using the same shared area as
                                ' alternative 1.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(14, 2).Value = Math.Round(Convert.ToDouble(Val(LCCA.NCUnitCostTxt2.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(14, 2).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(15, 2).Value = LCCA.NCAdminTxt2.Text
                            ' Rows 15 and 16 of column 2 take NCAdminTxt2 and NCTrafficTxt2 as
                            ' text.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(16, 2).Value = LCCA.NCTrafficTxt2.Text
                        Else
                            ' "No" sets rows 11 to 16 of column 2 to "" so values from an earlier
                            ' "Yes" save do not remain.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(10, 2).Value = "No"
                            st.FpSpread1.Sheets.Item("LCCA").Cells(11, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(12, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(13, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(14, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(15, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(16, 2).Value = ""
                        End If
                        ' SavageTxt2 fills row 17 of column 2 in both the "Yes" and the "No" case.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(17, 2).Value = LCCA.SavageTxt2.Text
                        ' Row 18 of column 2 selects the branch below, under the same rules as
                        ' column 1.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(18, 2).Value = LCCA.A2NumMaintMethodCombo.SelectedItem

                        ' This test reads row 18 of column 2, just written above, not column 1.
                        ' Each alternative therefore picks its own method count. For example,
                        ' column 1 may write three methods while column 2 writes five.
                        If st.FpSpread1.Sheets.Item("LCCA").Cells(18, 2).Value = 1 Then
                            ' Count 1: rows 19 to 24 are filled and rows 25 to 48 are cleared.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(19, 2).Value = LCCA.A2M1Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(20, 2).Value = LCCA.A2M1UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(21, 2).Value = LCCA.A2M1NumWorkDaysTxt.Text
                            If LCCA.A2M1UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Column 2, method 1: row 22 holds the unit cost from
                                ' A2M1UnitCostTxt times the shared area, rounded. For example, "3"
                                ' × "400" = 1200.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 2).Value = Math.Round(Convert.ToDouble(Val(LCCA.A2M1UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 2).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(23, 2).Value = LCCA.A2M1AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(24, 2).Value = LCCA.A2M1TrafficTxt.Text
                            ' From row 25 down, column 2 is blanked for methods 2 to 5, the same
                            ' rows as in column 1's count 1 branch.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(25, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(26, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(27, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(28, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(29, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(30, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(31, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(32, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(33, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(34, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(35, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(36, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(37, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(38, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(39, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(40, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(41, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(42, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(43, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(44, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(45, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(46, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(47, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(48, 2).Value = ""

                        ElseIf st.FpSpread1.Sheets.Item("LCCA").Cells(18, 2).Value = 2 Then
                            ' Count 2: rows 19 to 30 are filled and rows 31 to 48 are cleared.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(19, 2).Value = LCCA.A2M1Desc.Text
                            ' Count 2 in column 2 writes method 1 to rows 19 to 24 as count 1 did,
                            ' then method 2 from row 25.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(20, 2).Value = LCCA.A2M1UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(21, 2).Value = LCCA.A2M1NumWorkDaysTxt.Text
                            If LCCA.A2M1UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 2).Value = Math.Round(Convert.ToDouble(Val(LCCA.A2M1UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 2).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(23, 2).Value = LCCA.A2M1AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(24, 2).Value = LCCA.A2M1TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(25, 2).Value = LCCA.A2M2Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(26, 2).Value = LCCA.A2M2UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(27, 2).Value = LCCA.A2M2NumWorkDaysTxt.Text
                            If LCCA.A2M2UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Alternative 2, method 2's cost is in row 28. An area typed as
                                ' "1,500" makes Val stop at the comma, so a unit cost of "3" gives
                                ' 3 × 1 = 3.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 2).Value = Math.Round(Convert.ToDouble(Val(LCCA.A2M2UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 2).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(29, 2).Value = LCCA.A2M2AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(30, 2).Value = LCCA.A2M2TrafficTxt.Text
                            ' Blanking starts at row 31, the first row of method 3's block, and
                            ' runs to row 48.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(31, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(32, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(33, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(34, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(35, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(36, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(37, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(38, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(39, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(40, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(41, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(42, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(43, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(44, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(45, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(46, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(47, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(48, 2).Value = ""

                        ElseIf st.FpSpread1.Sheets.Item("LCCA").Cells(18, 2).Value = 3 Then
                            ' Count 3: rows 19 to 36 are filled and rows 37 to 48 are cleared.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(19, 2).Value = LCCA.A2M1Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(20, 2).Value = LCCA.A2M1UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(21, 2).Value = LCCA.A2M1NumWorkDaysTxt.Text
                            If LCCA.A2M1UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Every branch of column 2 writes method 1 the same way. A change
                                ' to the method 1 row layout has to be made in all five branches,
                                ' and likewise in every other column.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 2).Value = Math.Round(Convert.ToDouble(Val(LCCA.A2M1UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 2).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(23, 2).Value = LCCA.A2M1AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(24, 2).Value = LCCA.A2M1TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(25, 2).Value = LCCA.A2M2Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(26, 2).Value = LCCA.A2M2UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(27, 2).Value = LCCA.A2M2NumWorkDaysTxt.Text
                            If LCCA.A2M2UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 2).Value = Math.Round(Convert.ToDouble(Val(LCCA.A2M2UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 2).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(29, 2).Value = LCCA.A2M2AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(30, 2).Value = LCCA.A2M2TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(31, 2).Value = LCCA.A2M3Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(32, 2).Value = LCCA.A2M3UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(33, 2).Value = LCCA.A2M3NumWorkDaysTxt.Text
                            If LCCA.A2M3UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Column 2, method 3's cost in row 34. For example, "2" × "3.5" =
                                ' 7.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(34, 2).Value = Math.Round(Convert.ToDouble(Val(LCCA.A2M3UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(34, 2).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(35, 2).Value = LCCA.A2M3AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(36, 2).Value = LCCA.A2M3TrafficTxt.Text
                            ' Rows 37 to 48 of column 2 are blanked, removing methods 4 and 5.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(37, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(38, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(39, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(40, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(41, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(42, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(43, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(44, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(45, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(46, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(47, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(48, 2).Value = ""

                        ElseIf st.FpSpread1.Sheets.Item("LCCA").Cells(18, 2).Value = 4 Then
                            ' Count 4: rows 19 to 42 are filled and rows 43 to 48 are cleared.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(19, 2).Value = LCCA.A2M1Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(20, 2).Value = LCCA.A2M1UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(21, 2).Value = LCCA.A2M1NumWorkDaysTxt.Text
                            If LCCA.A2M1UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 2).Value = Math.Round(Convert.ToDouble(Val(LCCA.A2M1UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 2).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(23, 2).Value = LCCA.A2M1AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(24, 2).Value = LCCA.A2M1TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(25, 2).Value = LCCA.A2M2Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(26, 2).Value = LCCA.A2M2UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(27, 2).Value = LCCA.A2M2NumWorkDaysTxt.Text
                            If LCCA.A2M2UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 2).Value = Math.Round(Convert.ToDouble(Val(LCCA.A2M2UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 2).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(29, 2).Value = LCCA.A2M2AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(30, 2).Value = LCCA.A2M2TrafficTxt.Text
                            ' Method 3's description for alternative 2 starts its block at row 31.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(31, 2).Value = LCCA.A2M3Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(32, 2).Value = LCCA.A2M3UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(33, 2).Value = LCCA.A2M3NumWorkDaysTxt.Text
                            If LCCA.A2M3UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(34, 2).Value = Math.Round(Convert.ToDouble(Val(LCCA.A2M3UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(34, 2).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(35, 2).Value = LCCA.A2M3AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(36, 2).Value = LCCA.A2M3TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(37, 2).Value = LCCA.A2M4Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(38, 2).Value = LCCA.A2M4UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(39, 2).Value = LCCA.A2M4NumWorkDaysTxt.Text
                            If LCCA.A2M4UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Column 2, method 4's cost in row 40. For example, "7.25" × "200"
                                ' = 1450.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(40, 2).Value = Math.Round(Convert.ToDouble(Val(LCCA.A2M4UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(40, 2).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(41, 2).Value = LCCA.A2M4AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(42, 2).Value = LCCA.A2M4TrafficTxt.Text
                            ' At count 4, only method 5's block, rows 43 to 48, is blanked in
                            ' column 2.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(43, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(44, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(45, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(46, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(47, 2).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(48, 2).Value = ""

                        ElseIf st.FpSpread1.Sheets.Item("LCCA").Cells(18, 2).Value = 5 Then
                            ' Count 5: rows 19 to 48 are all filled.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(19, 2).Value = LCCA.A2M1Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(20, 2).Value = LCCA.A2M1UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(21, 2).Value = LCCA.A2M1NumWorkDaysTxt.Text
                            If LCCA.A2M1UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 2).Value = Math.Round(Convert.ToDouble(Val(LCCA.A2M1UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 2).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(23, 2).Value = LCCA.A2M1AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(24, 2).Value = LCCA.A2M1TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(25, 2).Value = LCCA.A2M2Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(26, 2).Value = LCCA.A2M2UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(27, 2).Value = LCCA.A2M2NumWorkDaysTxt.Text
                            If LCCA.A2M2UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 2).Value = Math.Round(Convert.ToDouble(Val(LCCA.A2M2UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 2).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(29, 2).Value = LCCA.A2M2AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(30, 2).Value = LCCA.A2M2TrafficTxt.Text
                            ' Count 5 in column 2 rewrites methods 1 to 4 before adding method 5
                            ' at row 43.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(31, 2).Value = LCCA.A2M3Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(32, 2).Value = LCCA.A2M3UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(33, 2).Value = LCCA.A2M3NumWorkDaysTxt.Text
                            If LCCA.A2M3UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(34, 2).Value = Math.Round(Convert.ToDouble(Val(LCCA.A2M3UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(34, 2).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(35, 2).Value = LCCA.A2M3AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(36, 2).Value = LCCA.A2M3TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(37, 2).Value = LCCA.A2M4Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(38, 2).Value = LCCA.A2M4UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(39, 2).Value = LCCA.A2M4NumWorkDaysTxt.Text
                            If LCCA.A2M4UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(40, 2).Value = Math.Round(Convert.ToDouble(Val(LCCA.A2M4UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(40, 2).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(41, 2).Value = LCCA.A2M4AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(42, 2).Value = LCCA.A2M4TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(43, 2).Value = LCCA.A2M5Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(44, 2).Value = LCCA.A2M5UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(45, 2).Value = LCCA.A2M5NumWorkDaysTxt.Text
                            If LCCA.A2M5UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Column 2, method 5's cost is in row 46. A unit cost of "abc"
                                ' passes the blank test, Val reads it as 0, and the cell holds 0.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(46, 2).Value = Math.Round(Convert.ToDouble(Val(LCCA.A2M5UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(46, 2).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(47, 2).Value = LCCA.A2M5AdminTxt.Text
                            ' Row 48 of column 2 closes the last block. Nothing is blanked at
                            ' count 5.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(48, 2).Value = LCCA.A2M5TrafficTxt.Text

                        End If

                    End If
                    ' Alternative 3 is written only when the selected count is 3 or more. This
                    ' test runs on its own, not nested inside the test for column 2.
                    If LCCA.NumAltCombo.SelectedItem >= 3 Then
                        ' Alternative 3 goes in column 3, with the same row layout and the
                        ' controls numbered 3 and prefixed A3.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(9, 3).Value = "Alternative 3"
                        ' YesNCRadio3 sets column 3's flag, and the controls numbered 3 fill rows
                        ' 11 to 16.
                        If LCCA.YesNCRadio3.Checked = True Then
                            st.FpSpread1.Sheets.Item("LCCA").Cells(10, 3).Value = "Yes"
                            st.FpSpread1.Sheets.Item("LCCA").Cells(11, 3).Value = LCCA.NCDescTxt3.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(12, 3).Value = LCCA.NCUnitCostTxt3.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(13, 3).Value = LCCA.NCWorkDayTxt3.Text
                            If LCCA.NCUnitCostTxt3.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Alternative 3's new construction cost, row 14 of column 3. For
                                ' example, "1.1" × "1000" comes to 1100 after rounding.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(14, 3).Value = Math.Round(Convert.ToDouble(Val(LCCA.NCUnitCostTxt3.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(14, 3).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(15, 3).Value = LCCA.NCAdminTxt3.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(16, 3).Value = LCCA.NCTrafficTxt3.Text
                        Else
                            ' "No" sets rows 11 to 16 of column 3 to "".
                            st.FpSpread1.Sheets.Item("LCCA").Cells(10, 3).Value = "No"
                            st.FpSpread1.Sheets.Item("LCCA").Cells(11, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(12, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(13, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(14, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(15, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(16, 3).Value = ""
                        End If
                        ' Row 17 of column 3 copies SavageTxt3, whichever way the flag above went.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(17, 3).Value = LCCA.SavageTxt3.Text
                        ' Row 18 of column 3 selects the branch below.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(18, 3).Value = LCCA.A3NumMaintMethodCombo.SelectedItem

                        ' Column 3's count comes from A3NumMaintMethodCombo via row 18. A count of
                        ' 0 or 6 matches no branch, and rows 19 to 48 of column 3 keep their old
                        ' values.
                        If st.FpSpread1.Sheets.Item("LCCA").Cells(18, 3).Value = 1 Then
                            ' Count 1: rows 19 to 24 are filled and rows 25 to 48 are cleared.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(19, 3).Value = LCCA.A3M1Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(20, 3).Value = LCCA.A3M1UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(21, 3).Value = LCCA.A3M1NumWorkDaysTxt.Text
                            If LCCA.A3M1UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Column 3, method 1: with a unit cost of "2" and an empty area
                                ' box, the test fails and row 22 gets an empty string.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 3).Value = Math.Round(Convert.ToDouble(Val(LCCA.A3M1UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 3).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(23, 3).Value = LCCA.A3M1AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(24, 3).Value = LCCA.A3M1TrafficTxt.Text
                            ' Column 3 blanking begins at row 25 and runs through row 48.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(25, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(26, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(27, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(28, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(29, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(30, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(31, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(32, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(33, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(34, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(35, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(36, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(37, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(38, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(39, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(40, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(41, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(42, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(43, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(44, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(45, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(46, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(47, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(48, 3).Value = ""
                        ElseIf st.FpSpread1.Sheets.Item("LCCA").Cells(18, 3).Value = 2 Then
                            ' Count 2: rows 19 to 30 are filled and rows 31 to 48 are cleared.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(19, 3).Value = LCCA.A3M1Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(20, 3).Value = LCCA.A3M1UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(21, 3).Value = LCCA.A3M1NumWorkDaysTxt.Text
                            If LCCA.A3M1UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 3).Value = Math.Round(Convert.ToDouble(Val(LCCA.A3M1UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 3).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(23, 3).Value = LCCA.A3M1AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(24, 3).Value = LCCA.A3M1TrafficTxt.Text
                            ' Method 2 of alternative 3 starts at row 25, reading the A3M2
                            ' controls.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(25, 3).Value = LCCA.A3M2Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(26, 3).Value = LCCA.A3M2UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(27, 3).Value = LCCA.A3M2NumWorkDaysTxt.Text
                            If LCCA.A3M2UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Alternative 3, method 2's cost at row 28. For example, "5" ×
                                ' "60" = 300.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 3).Value = Math.Round(Convert.ToDouble(Val(LCCA.A3M2UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 3).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(29, 3).Value = LCCA.A3M2AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(30, 3).Value = LCCA.A3M2TrafficTxt.Text
                            ' Rows 31 to 48 of column 3 are blanked, covering methods 3 to 5.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(31, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(32, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(33, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(34, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(35, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(36, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(37, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(38, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(39, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(40, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(41, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(42, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(43, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(44, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(45, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(46, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(47, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(48, 3).Value = ""

                        ElseIf st.FpSpread1.Sheets.Item("LCCA").Cells(18, 3).Value = 3 Then
                            ' Count 3: rows 19 to 36 are filled and rows 37 to 48 are cleared.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(19, 3).Value = LCCA.A3M1Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(20, 3).Value = LCCA.A3M1UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(21, 3).Value = LCCA.A3M1NumWorkDaysTxt.Text
                            If LCCA.A3M1UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 3).Value = Math.Round(Convert.ToDouble(Val(LCCA.A3M1UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 3).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(23, 3).Value = LCCA.A3M1AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(24, 3).Value = LCCA.A3M1TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(25, 3).Value = LCCA.A3M2Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(26, 3).Value = LCCA.A3M2UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(27, 3).Value = LCCA.A3M2NumWorkDaysTxt.Text
                            If LCCA.A3M2UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 3).Value = Math.Round(Convert.ToDouble(Val(LCCA.A3M2UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 3).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(29, 3).Value = LCCA.A3M2AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(30, 3).Value = LCCA.A3M2TrafficTxt.Text
                            ' Method 3 of alternative 3 fills rows 31 to 36 from the A3M3
                            ' controls.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(31, 3).Value = LCCA.A3M3Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(32, 3).Value = LCCA.A3M3UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(33, 3).Value = LCCA.A3M3NumWorkDaysTxt.Text
                            If LCCA.A3M3UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Column 3, method 3's cost at row 34. For example, "2" × "3.5" =
                                ' 7.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(34, 3).Value = Math.Round(Convert.ToDouble(Val(LCCA.A3M3UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(34, 3).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(35, 3).Value = LCCA.A3M3AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(36, 3).Value = LCCA.A3M3TrafficTxt.Text
                            ' Rows 37 to 48 of column 3 are blanked, covering methods 4 and 5.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(37, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(38, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(39, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(40, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(41, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(42, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(43, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(44, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(45, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(46, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(47, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(48, 3).Value = ""

                        ElseIf st.FpSpread1.Sheets.Item("LCCA").Cells(18, 3).Value = 4 Then
                            ' Count 4: rows 19 to 42 are filled and rows 43 to 48 are cleared.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(19, 3).Value = LCCA.A3M1Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(20, 3).Value = LCCA.A3M1UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(21, 3).Value = LCCA.A3M1NumWorkDaysTxt.Text
                            If LCCA.A3M1UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 3).Value = Math.Round(Convert.ToDouble(Val(LCCA.A3M1UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 3).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(23, 3).Value = LCCA.A3M1AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(24, 3).Value = LCCA.A3M1TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(25, 3).Value = LCCA.A3M2Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(26, 3).Value = LCCA.A3M2UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(27, 3).Value = LCCA.A3M2NumWorkDaysTxt.Text
                            If LCCA.A3M2UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 3).Value = Math.Round(Convert.ToDouble(Val(LCCA.A3M2UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 3).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(29, 3).Value = LCCA.A3M2AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(30, 3).Value = LCCA.A3M2TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(31, 3).Value = LCCA.A3M3Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(32, 3).Value = LCCA.A3M3UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(33, 3).Value = LCCA.A3M3NumWorkDaysTxt.Text
                            If LCCA.A3M3UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(34, 3).Value = Math.Round(Convert.ToDouble(Val(LCCA.A3M3UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(34, 3).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(35, 3).Value = LCCA.A3M3AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(36, 3).Value = LCCA.A3M3TrafficTxt.Text
                            ' Method 4 of alternative 3 fills rows 37 to 42 from the A3M4
                            ' controls.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(37, 3).Value = LCCA.A3M4Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(38, 3).Value = LCCA.A3M4UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(39, 3).Value = LCCA.A3M4NumWorkDaysTxt.Text
                            If LCCA.A3M4UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Column 3, method 4's cost at row 40. For example, "9" × "11" =
                                ' 99.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(40, 3).Value = Math.Round(Convert.ToDouble(Val(LCCA.A3M4UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(40, 3).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(41, 3).Value = LCCA.A3M4AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(42, 3).Value = LCCA.A3M4TrafficTxt.Text
                            ' Only rows 43 to 48 of column 3 are blanked at count 4.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(43, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(44, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(45, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(46, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(47, 3).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(48, 3).Value = ""

                        ElseIf st.FpSpread1.Sheets.Item("LCCA").Cells(18, 3).Value = 5 Then
                            ' Count 5: rows 19 to 48 are all filled.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(19, 3).Value = LCCA.A3M1Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(20, 3).Value = LCCA.A3M1UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(21, 3).Value = LCCA.A3M1NumWorkDaysTxt.Text
                            If LCCA.A3M1UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 3).Value = Math.Round(Convert.ToDouble(Val(LCCA.A3M1UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 3).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(23, 3).Value = LCCA.A3M1AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(24, 3).Value = LCCA.A3M1TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(25, 3).Value = LCCA.A3M2Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(26, 3).Value = LCCA.A3M2UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(27, 3).Value = LCCA.A3M2NumWorkDaysTxt.Text
                            If LCCA.A3M2UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 3).Value = Math.Round(Convert.ToDouble(Val(LCCA.A3M2UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 3).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(29, 3).Value = LCCA.A3M2AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(30, 3).Value = LCCA.A3M2TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(31, 3).Value = LCCA.A3M3Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(32, 3).Value = LCCA.A3M3UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(33, 3).Value = LCCA.A3M3NumWorkDaysTxt.Text
                            If LCCA.A3M3UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(34, 3).Value = Math.Round(Convert.ToDouble(Val(LCCA.A3M3UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(34, 3).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(35, 3).Value = LCCA.A3M3AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(36, 3).Value = LCCA.A3M3TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(37, 3).Value = LCCA.A3M4Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(38, 3).Value = LCCA.A3M4UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(39, 3).Value = LCCA.A3M4NumWorkDaysTxt.Text
                            If LCCA.A3M4UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(40, 3).Value = Math.Round(Convert.ToDouble(Val(LCCA.A3M4UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(40, 3).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(41, 3).Value = LCCA.A3M4AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(42, 3).Value = LCCA.A3M4TrafficTxt.Text
                            ' Method 5 of alternative 3 starts at row 43 with A3M5Desc.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(43, 3).Value = LCCA.A3M5Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(44, 3).Value = LCCA.A3M5UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(45, 3).Value = LCCA.A3M5NumWorkDaysTxt.Text
                            If LCCA.A3M5UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Column 3, method 5's cost at row 46. For example, "0.5" × "3" =
                                ' 1.5, which rounds to 2, the even neighbour.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(46, 3).Value = Math.Round(Convert.ToDouble(Val(LCCA.A3M5UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(46, 3).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(47, 3).Value = LCCA.A3M5AdminTxt.Text
                            ' Row 48 of column 3 is the last cell written for alternative 3.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(48, 3).Value = LCCA.A3M5TrafficTxt.Text

                        End If

                    End If
                    ' Alternative 4 is written only for a selected count of 4 or more.
                    If LCCA.NumAltCombo.SelectedItem >= 4 Then
                        ' Alternative 4 goes in column 4, with the same row layout and the
                        ' controls numbered 4 and prefixed A4.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(9, 4).Value = "Alternative 4"
                        ' YesNCRadio4 decides column 4's flag. When it is unchecked, rows 11 to 16
                        ' of column 4 are blanked.
                        If LCCA.YesNCRadio4.Checked = True Then
                            st.FpSpread1.Sheets.Item("LCCA").Cells(10, 4).Value = "Yes"
                            st.FpSpread1.Sheets.Item("LCCA").Cells(11, 4).Value = LCCA.NCDescTxt4.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(12, 4).Value = LCCA.NCUnitCostTxt4.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(13, 4).Value = LCCA.NCWorkDayTxt4.Text
                            If LCCA.NCUnitCostTxt4.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Row 14 of column 4, the new construction cost. For example, "12"
                                ' × "12" = 144.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(14, 4).Value = Math.Round(Convert.ToDouble(Val(LCCA.NCUnitCostTxt4.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(14, 4).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(15, 4).Value = LCCA.NCAdminTxt4.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(16, 4).Value = LCCA.NCTrafficTxt4.Text
                        Else
                            ' "No" sets rows 11 to 16 of column 4 to "".
                            st.FpSpread1.Sheets.Item("LCCA").Cells(10, 4).Value = "No"
                            st.FpSpread1.Sheets.Item("LCCA").Cells(11, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(12, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(13, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(14, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(15, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(16, 4).Value = ""
                        End If
                        ' Row 17 of column 4 copies SavageTxt4.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(17, 4).Value = LCCA.SavageTxt4.Text
                        ' Row 18 of column 4 selects the branch below.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(18, 4).Value = LCCA.A4NumMaintMethodCombo.SelectedItem

                        ' Column 4's branch is chosen by the value just stored in row 18 from
                        ' A4NumMaintMethodCombo.
                        If st.FpSpread1.Sheets.Item("LCCA").Cells(18, 4).Value = 1 Then
                            ' Count 1: rows 19 to 24 are filled and rows 25 to 48 are cleared.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(19, 4).Value = LCCA.A4M1Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(20, 4).Value = LCCA.A4M1UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(21, 4).Value = LCCA.A4M1NumWorkDaysTxt.Text
                            If LCCA.A4M1UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Column 4, method 1's cost at row 22. For example, "1.25" × "80"
                                ' = 100.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 4).Value = Math.Round(Convert.ToDouble(Val(LCCA.A4M1UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 4).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(23, 4).Value = LCCA.A4M1AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(24, 4).Value = LCCA.A4M1TrafficTxt.Text
                            ' Column 4 blanking at count 1 covers rows 25 to 48.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(25, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(26, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(27, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(28, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(29, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(30, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(31, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(32, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(33, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(34, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(35, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(36, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(37, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(38, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(39, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(40, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(41, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(42, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(43, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(44, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(45, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(46, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(47, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(48, 4).Value = ""

                        ElseIf st.FpSpread1.Sheets.Item("LCCA").Cells(18, 4).Value = 2 Then
                            ' Count 2: rows 19 to 30 are filled and rows 31 to 48 are cleared.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(19, 4).Value = LCCA.A4M1Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(20, 4).Value = LCCA.A4M1UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(21, 4).Value = LCCA.A4M1NumWorkDaysTxt.Text
                            If LCCA.A4M1UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 4).Value = Math.Round(Convert.ToDouble(Val(LCCA.A4M1UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 4).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(23, 4).Value = LCCA.A4M1AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(24, 4).Value = LCCA.A4M1TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(25, 4).Value = LCCA.A4M2Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(26, 4).Value = LCCA.A4M2UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(27, 4).Value = LCCA.A4M2NumWorkDaysTxt.Text
                            If LCCA.A4M2UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Alternative 4, method 2's cost at row 28, computed the same way
                                ' from A4M2UnitCostTxt.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 4).Value = Math.Round(Convert.ToDouble(Val(LCCA.A4M2UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 4).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(29, 4).Value = LCCA.A4M2AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(30, 4).Value = LCCA.A4M2TrafficTxt.Text
                            ' Rows 31 to 48 of column 4 are blanked at count 2.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(31, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(32, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(33, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(34, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(35, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(36, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(37, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(38, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(39, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(40, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(41, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(42, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(43, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(44, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(45, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(46, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(47, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(48, 4).Value = ""

                        ElseIf st.FpSpread1.Sheets.Item("LCCA").Cells(18, 4).Value = 3 Then
                            ' Count 3: rows 19 to 36 are filled and rows 37 to 48 are cleared.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(19, 4).Value = LCCA.A4M1Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(20, 4).Value = LCCA.A4M1UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(21, 4).Value = LCCA.A4M1NumWorkDaysTxt.Text
                            If LCCA.A4M1UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 4).Value = Math.Round(Convert.ToDouble(Val(LCCA.A4M1UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 4).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(23, 4).Value = LCCA.A4M1AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(24, 4).Value = LCCA.A4M1TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(25, 4).Value = LCCA.A4M2Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(26, 4).Value = LCCA.A4M2UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(27, 4).Value = LCCA.A4M2NumWorkDaysTxt.Text
                            If LCCA.A4M2UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 4).Value = Math.Round(Convert.ToDouble(Val(LCCA.A4M2UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 4).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(29, 4).Value = LCCA.A4M2AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(30, 4).Value = LCCA.A4M2TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(31, 4).Value = LCCA.A4M3Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(32, 4).Value = LCCA.A4M3UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(33, 4).Value = LCCA.A4M3NumWorkDaysTxt.Text
                            If LCCA.A4M3UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Column 4, method 3's cost at row 34, from A4M3UnitCostTxt times
                                ' the shared area.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(34, 4).Value = Math.Round(Convert.ToDouble(Val(LCCA.A4M3UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(34, 4).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(35, 4).Value = LCCA.A4M3AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(36, 4).Value = LCCA.A4M3TrafficTxt.Text
                            ' Rows 37 to 48 of column 4 are blanked at count 3.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(37, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(38, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(39, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(40, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(41, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(42, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(43, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(44, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(45, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(46, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(47, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(48, 4).Value = ""

                        ElseIf st.FpSpread1.Sheets.Item("LCCA").Cells(18, 4).Value = 4 Then
                            ' Count 4: rows 19 to 42 are filled and rows 43 to 48 are cleared.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(19, 4).Value = LCCA.A4M1Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(20, 4).Value = LCCA.A4M1UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(21, 4).Value = LCCA.A4M1NumWorkDaysTxt.Text
                            If LCCA.A4M1UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 4).Value = Math.Round(Convert.ToDouble(Val(LCCA.A4M1UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 4).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(23, 4).Value = LCCA.A4M1AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(24, 4).Value = LCCA.A4M1TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(25, 4).Value = LCCA.A4M2Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(26, 4).Value = LCCA.A4M2UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(27, 4).Value = LCCA.A4M2NumWorkDaysTxt.Text
                            If LCCA.A4M2UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 4).Value = Math.Round(Convert.ToDouble(Val(LCCA.A4M2UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 4).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(29, 4).Value = LCCA.A4M2AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(30, 4).Value = LCCA.A4M2TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(31, 4).Value = LCCA.A4M3Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(32, 4).Value = LCCA.A4M3UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(33, 4).Value = LCCA.A4M3NumWorkDaysTxt.Text
                            If LCCA.A4M3UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(34, 4).Value = Math.Round(Convert.ToDouble(Val(LCCA.A4M3UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(34, 4).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(35, 4).Value = LCCA.A4M3AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(36, 4).Value = LCCA.A4M3TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(37, 4).Value = LCCA.A4M4Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(38, 4).Value = LCCA.A4M4UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(39, 4).Value = LCCA.A4M4NumWorkDaysTxt.Text
                            If LCCA.A4M4UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Column 4, method 4's cost at row 40. For example, "2.5" × "5" =
                                ' 12.5, which rounds to 12, the even neighbour.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(40, 4).Value = Math.Round(Convert.ToDouble(Val(LCCA.A4M4UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(40, 4).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(41, 4).Value = LCCA.A4M4AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(42, 4).Value = LCCA.A4M4TrafficTxt.Text
                            ' At count 4, only rows 43 to 48 of column 4 are blanked.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(43, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(44, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(45, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(46, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(47, 4).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(48, 4).Value = ""

                        ElseIf st.FpSpread1.Sheets.Item("LCCA").Cells(18, 4).Value = 5 Then
                            ' Count 5: rows 19 to 48 are all filled.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(19, 4).Value = LCCA.A4M1Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(20, 4).Value = LCCA.A4M1UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(21, 4).Value = LCCA.A4M1NumWorkDaysTxt.Text
                            If LCCA.A4M1UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Count 5 in column 4 writes all five blocks, starting again with
                                ' method 1's cost at row 22.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 4).Value = Math.Round(Convert.ToDouble(Val(LCCA.A4M1UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 4).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(23, 4).Value = LCCA.A4M1AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(24, 4).Value = LCCA.A4M1TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(25, 4).Value = LCCA.A4M2Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(26, 4).Value = LCCA.A4M2UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(27, 4).Value = LCCA.A4M2NumWorkDaysTxt.Text
                            If LCCA.A4M2UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 4).Value = Math.Round(Convert.ToDouble(Val(LCCA.A4M2UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 4).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(29, 4).Value = LCCA.A4M2AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(30, 4).Value = LCCA.A4M2TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(31, 4).Value = LCCA.A4M3Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(32, 4).Value = LCCA.A4M3UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(33, 4).Value = LCCA.A4M3NumWorkDaysTxt.Text
                            If LCCA.A4M3UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(34, 4).Value = Math.Round(Convert.ToDouble(Val(LCCA.A4M3UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(34, 4).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(35, 4).Value = LCCA.A4M3AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(36, 4).Value = LCCA.A4M3TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(37, 4).Value = LCCA.A4M4Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(38, 4).Value = LCCA.A4M4UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(39, 4).Value = LCCA.A4M4NumWorkDaysTxt.Text
                            If LCCA.A4M4UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(40, 4).Value = Math.Round(Convert.ToDouble(Val(LCCA.A4M4UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(40, 4).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(41, 4).Value = LCCA.A4M4AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(42, 4).Value = LCCA.A4M4TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(42, 4).Value = LCCA.A4M4TrafficTxt.Text
                            ' Method 5 of alternative 4 begins at row 43 with A4M5Desc.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(43, 4).Value = LCCA.A4M5Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(44, 4).Value = LCCA.A4M5UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(45, 4).Value = LCCA.A4M5NumWorkDaysTxt.Text
                            If LCCA.A4M5UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Column 4, method 5's cost at row 46. For example, "3" × "333" =
                                ' 999.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(46, 4).Value = Math.Round(Convert.ToDouble(Val(LCCA.A4M5UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(46, 4).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(47, 4).Value = LCCA.A4M5AdminTxt.Text
                            ' Row 48 of column 4 ends alternative 4's data.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(48, 4).Value = LCCA.A4M5TrafficTxt.Text

                        End If

                    End If
                    ' Alternative 5 is the highest alternative written. A selected count above 5
                    ' still writes only columns 1 to 5, because no test exists for a sixth.
                    If LCCA.NumAltCombo.SelectedItem >= 5 Then
                        ' Alternative 5 goes in column 5, with the same row layout and the
                        ' controls numbered 5 and prefixed A5.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(9, 5).Value = "Alternative 5"
                        ' YesNCRadio5 sets column 5's flag. The No path blanks rows 11 to 16 of
                        ' column 5.
                        If LCCA.YesNCRadio5.Checked = True Then
                            st.FpSpread1.Sheets.Item("LCCA").Cells(10, 5).Value = "Yes"
                            st.FpSpread1.Sheets.Item("LCCA").Cells(11, 5).Value = LCCA.NCDescTxt5.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(12, 5).Value = LCCA.NCUnitCostTxt5.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(13, 5).Value = LCCA.NCWorkDayTxt5.Text
                            If LCCA.NCUnitCostTxt5.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Row 14 of column 5. For example, "10" × "45.5" = 455.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(14, 5).Value = Math.Round(Convert.ToDouble(Val(LCCA.NCUnitCostTxt5.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(14, 5).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(15, 5).Value = LCCA.NCAdminTxt5.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(16, 5).Value = LCCA.NCTrafficTxt5.Text
                        Else
                            ' "No" sets rows 11 to 16 of column 5 to "".
                            st.FpSpread1.Sheets.Item("LCCA").Cells(10, 5).Value = "No"
                            st.FpSpread1.Sheets.Item("LCCA").Cells(11, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(12, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(13, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(14, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(15, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(16, 5).Value = ""
                        End If
                        ' Row 17 of column 5 copies SavageTxt5.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(17, 5).Value = LCCA.SavageTxt5.Text
                        ' Row 18 of column 5 selects the branch below.
                        st.FpSpread1.Sheets.Item("LCCA").Cells(18, 5).Value = LCCA.A5NumMaintMethodCombo.SelectedItem

                        ' Column 5's method count is read from row 18, set from
                        ' A5NumMaintMethodCombo on the line before.
                        If st.FpSpread1.Sheets.Item("LCCA").Cells(18, 5).Value = 1 Then
                            ' Count 1: rows 19 to 24 are filled and rows 25 to 48 are cleared.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(19, 5).Value = LCCA.A5M1Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(20, 5).Value = LCCA.A5M1UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(21, 5).Value = LCCA.A5M1NumWorkDaysTxt.Text
                            If LCCA.A5M1UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Column 5, method 1's cost at row 22, from A5M1UnitCostTxt.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 5).Value = Math.Round(Convert.ToDouble(Val(LCCA.A5M1UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 5).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(23, 5).Value = LCCA.A5M1AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(24, 5).Value = LCCA.A5M1TrafficTxt.Text
                            ' Rows 25 to 48 of column 5 are blanked at count 1.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(25, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(26, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(27, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(28, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(29, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(30, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(31, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(32, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(33, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(34, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(35, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(36, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(37, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(38, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(39, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(40, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(41, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(42, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(43, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(44, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(45, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(46, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(47, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(48, 5).Value = ""

                        ElseIf st.FpSpread1.Sheets.Item("LCCA").Cells(18, 5).Value = 2 Then
                            ' Count 2: rows 19 to 30 are filled and rows 31 to 48 are cleared.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(19, 5).Value = LCCA.A5M1Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(20, 5).Value = LCCA.A5M1UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(21, 5).Value = LCCA.A5M1NumWorkDaysTxt.Text
                            If LCCA.A5M1UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Count 2 in column 5 writes method 1's cost to row 22 as in count
                                ' 1.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 5).Value = Math.Round(Convert.ToDouble(Val(LCCA.A5M1UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 5).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(23, 5).Value = LCCA.A5M1AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(24, 5).Value = LCCA.A5M1TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(25, 5).Value = LCCA.A5M2Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(26, 5).Value = LCCA.A5M2UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(27, 5).Value = LCCA.A5M2NumWorkDaysTxt.Text
                            If LCCA.A5M2UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 5).Value = Math.Round(Convert.ToDouble(Val(LCCA.A5M2UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 5).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(29, 5).Value = LCCA.A5M2AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(30, 5).Value = LCCA.A5M2TrafficTxt.Text
                            ' Rows 31 to 48 of column 5 are blanked at count 2.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(31, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(32, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(33, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(34, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(35, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(36, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(37, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(38, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(39, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(40, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(41, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(42, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(43, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(44, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(45, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(46, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(47, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(48, 5).Value = ""

                        ElseIf st.FpSpread1.Sheets.Item("LCCA").Cells(18, 5).Value = 3 Then
                            ' Count 3: rows 19 to 36 are filled and rows 37 to 48 are cleared.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(19, 5).Value = LCCA.A5M1Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(20, 5).Value = LCCA.A5M1UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(21, 5).Value = LCCA.A5M1NumWorkDaysTxt.Text
                            If LCCA.A5M1UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 5).Value = Math.Round(Convert.ToDouble(Val(LCCA.A5M1UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 5).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(23, 5).Value = LCCA.A5M1AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(24, 5).Value = LCCA.A5M1TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(25, 5).Value = LCCA.A5M2Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(26, 5).Value = LCCA.A5M2UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(27, 5).Value = LCCA.A5M2NumWorkDaysTxt.Text
                            If LCCA.A5M2UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 5).Value = Math.Round(Convert.ToDouble(Val(LCCA.A5M2UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 5).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(29, 5).Value = LCCA.A5M2AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(30, 5).Value = LCCA.A5M2TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(31, 5).Value = LCCA.A5M3Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(32, 5).Value = LCCA.A5M3UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(33, 5).Value = LCCA.A5M3NumWorkDaysTxt.Text
                            If LCCA.A5M3UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Column 5, method 3's cost at row 34, from A5M3UnitCostTxt.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(34, 5).Value = Math.Round(Convert.ToDouble(Val(LCCA.A5M3UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(34, 5).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(35, 5).Value = LCCA.A5M3AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(36, 5).Value = LCCA.A5M3TrafficTxt.Text
                            ' Rows 37 to 48 of column 5 are blanked at count 3.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(37, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(38, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(39, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(40, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(41, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(42, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(43, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(44, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(45, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(46, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(47, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(48, 5).Value = ""

                        ElseIf st.FpSpread1.Sheets.Item("LCCA").Cells(18, 5).Value = 4 Then
                            ' Count 4: rows 19 to 42 are filled and rows 43 to 48 are cleared.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(19, 5).Value = LCCA.A5M1Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(20, 5).Value = LCCA.A5M1UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(21, 5).Value = LCCA.A5M1NumWorkDaysTxt.Text
                            If LCCA.A5M1UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 5).Value = Math.Round(Convert.ToDouble(Val(LCCA.A5M1UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 5).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(23, 5).Value = LCCA.A5M1AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(24, 5).Value = LCCA.A5M1TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(25, 5).Value = LCCA.A5M2Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(26, 5).Value = LCCA.A5M2UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(27, 5).Value = LCCA.A5M2NumWorkDaysTxt.Text
                            If LCCA.A5M2UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 5).Value = Math.Round(Convert.ToDouble(Val(LCCA.A5M2UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 5).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(29, 5).Value = LCCA.A5M2AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(30, 5).Value = LCCA.A5M2TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(31, 5).Value = LCCA.A5M3Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(32, 5).Value = LCCA.A5M3UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(33, 5).Value = LCCA.A5M3NumWorkDaysTxt.Text
                            If LCCA.A5M3UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(34, 5).Value = Math.Round(Convert.ToDouble(Val(LCCA.A5M3UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(34, 5).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(35, 5).Value = LCCA.A5M3AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(36, 5).Value = LCCA.A5M3TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(37, 5).Value = LCCA.A5M4Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(38, 5).Value = LCCA.A5M4UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(39, 5).Value = LCCA.A5M4NumWorkDaysTxt.Text
                            If LCCA.A5M4UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Column 5, method 4's cost at row 40, from A5M4UnitCostTxt.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(40, 5).Value = Math.Round(Convert.ToDouble(Val(LCCA.A5M4UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(40, 5).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(41, 5).Value = LCCA.A5M4AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(42, 5).Value = LCCA.A5M4TrafficTxt.Text
                            ' At count 4, rows 43 to 48 of column 5 are blanked.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(43, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(44, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(45, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(46, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(47, 5).Value = ""
                            st.FpSpread1.Sheets.Item("LCCA").Cells(48, 5).Value = ""

                        ElseIf st.FpSpread1.Sheets.Item("LCCA").Cells(18, 5).Value = 5 Then
                            ' Count 5: rows 19 to 48 are all filled.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(19, 5).Value = LCCA.A5M1Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(20, 5).Value = LCCA.A5M1UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(21, 5).Value = LCCA.A5M1NumWorkDaysTxt.Text
                            If LCCA.A5M1UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Count 5 in column 5 rewrites every block, starting with row 22.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 5).Value = Math.Round(Convert.ToDouble(Val(LCCA.A5M1UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(22, 5).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(23, 5).Value = LCCA.A5M1AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(24, 5).Value = LCCA.A5M1TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(25, 5).Value = LCCA.A5M2Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(26, 5).Value = LCCA.A5M2UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(27, 5).Value = LCCA.A5M2NumWorkDaysTxt.Text
                            If LCCA.A5M2UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 5).Value = Math.Round(Convert.ToDouble(Val(LCCA.A5M2UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(28, 5).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(29, 5).Value = LCCA.A5M2AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(30, 5).Value = LCCA.A5M2TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(31, 5).Value = LCCA.A5M3Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(32, 5).Value = LCCA.A5M3UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(33, 5).Value = LCCA.A5M3NumWorkDaysTxt.Text
                            If LCCA.A5M3UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(34, 5).Value = Math.Round(Convert.ToDouble(Val(LCCA.A5M3UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(34, 5).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(35, 5).Value = LCCA.A5M3AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(36, 5).Value = LCCA.A5M3TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(37, 5).Value = LCCA.A5M4Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(38, 5).Value = LCCA.A5M4UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(39, 5).Value = LCCA.A5M4NumWorkDaysTxt.Text
                            If LCCA.A5M4UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                st.FpSpread1.Sheets.Item("LCCA").Cells(40, 5).Value = Math.Round(Convert.ToDouble(Val(LCCA.A5M4UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(40, 5).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(41, 5).Value = LCCA.A5M4AdminTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(42, 5).Value = LCCA.A5M4TrafficTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(43, 5).Value = LCCA.A5M5Desc.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(44, 5).Value = LCCA.A5M5UnitCostTxt.Text
                            st.FpSpread1.Sheets.Item("LCCA").Cells(45, 5).Value = LCCA.A5M5NumWorkDaysTxt.Text
                            If LCCA.A5M5UnitCostTxt.Text <> Nothing And LCCA.TotTreatAreaTxt.Text <> Nothing Then
                                ' Column 5, method 5's cost at row 46, the last computed cell of
                                ' the sheet layout. For example, "4" × "0" = 0.
                                st.FpSpread1.Sheets.Item("LCCA").Cells(46, 5).Value = Math.Round(Convert.ToDouble(Val(LCCA.A5M5UnitCostTxt.Text)) * Convert.ToDouble(Val(LCCA.TotTreatAreaTxt.Text)), 0)
                            Else
                                st.FpSpread1.Sheets.Item("LCCA").Cells(46, 5).Value = ""
                            End If
                            st.FpSpread1.Sheets.Item("LCCA").Cells(47, 5).Value = LCCA.A5M5AdminTxt.Text
                            ' Row 48 of column 5 is the final cell written before the file is
                            ' saved.
                            st.FpSpread1.Sheets.Item("LCCA").Cells(48, 5).Value = LCCA.A5M5TrafficTxt.Text

                        End If
                    End If

                    ' This must run before the file name is read below, because the name comes
                    ' from the Project Info sheet that it fills.
                    Try
                        ' Any exception from SetProjectInfoSheet is discarded. The name below is
                        ' then built from whatever text the Project Info cell at row 10, column 1
                        ' already held.
                        LCCA.SetProjectInfoSheet() 'Make sure that the Project Info sheet is up-to-date
                    Catch ex As Exception
                    End Try

                    ' y holds the character count of that cell's text. An empty text gives 0,
                    ' which leads to the negative length described below.
                    Dim y As Integer
                    ' The length is taken so that the last four characters of the cell text can be
                    ' dropped below.
                    y = Len(st.FpSpread1.Sheets.Item("Project Info").Cells(10, 1).Text) '10,1 has the contractor,route and milepoints  information
                    ' f is assigned inside the Try. A failure while building the name therefore
                    ' goes to the same message box as a failure to write the file.
                    Dim f As String
                    ' Example: for a 15-character cell text whose first 11 characters are
                    ' "n5.5-93.2-b", Mid keeps those 11 characters and the file is
                    ' "n5.5-93.2-b-lcca.xml". A text of exactly four characters gives "-lcca.xml".
                    ' A shorter text makes the length negative and Mid throws an ArgumentException;
                    ' the name is built inside the Try below, so that exception is reported there.
                    ' A name with no directory is resolved against the process's current
                    ' directory.

                    ' The stream starts as Nothing so that the Finally block can tell whether
                    ' File.Create ever returned one.
                    Dim thisStream As System.IO.Stream
                    thisStream = Nothing
                    ' One Try covers building the name, creating the file and saving into it. Any
                    ' of the three failing shows the same message and ends the function.
                    Try
                        ' Mid is 1-based, so Mid(text, 1, y - 4) keeps characters 1 to y - 4. For
                        ' the text "abcdefgh", y is 8 and the file is "abcd-lcca.xml".
                        f = Mid(st.FpSpread1.Sheets.Item("Project Info").Cells(10, 1).Text, 1, y - 4) & "-lcca.xml"  'creates name like n5.5-93.2-b-lcca.xml

                        ' File.Create replaces an existing file of the same name without asking.
                        thisStream = System.IO.File.Create(f, IO.FileMode.Create)

                        ' File.Create either returns a stream or throws, so this test is true
                        ' whenever this line is reached.
                        If thisStream IsNot Nothing Then
                            ' The stream receives the entry form's own spread, LCCA.FpSpread1.
                            LCCA.FpSpread1.Save(thisStream, False) 'Save the project file as n5.5-93.2-b-lcca.xml
                        End If
                    Catch ex As Exception
                        ' Exit Function below also ends the loop, so any later "Workbook" windows
                        ' are neither filled nor saved. The cells already written in this window
                        ' keep their new values.
                        MessageBox.Show("Cannot save file to disk. Original error: " & ex.Message)
                        ' The cursor is reset only on this error path; the success path leaves it
                        ' unchanged.
                        Me.Cursor = Cursors.Default
                        ' Exit Function returns the default Nothing, the same value as the normal
                        ' return at the end.
                        Exit Function
                    Finally
                        ' Finally also runs on the Exit Function path, so the stream is closed
                        ' whether Save succeeded or threw.
                        If thisStream IsNot Nothing Then
                            ' Closing the stream flushes what Save wrote and releases the file, so
                            ' a later match in this loop, or another reader, can open it.
                            thisStream.Close()
                        End If
                    End Try
                End If
            Next

        End With

        ' Reached after every matching window has been processed, or at once when none matched.
        Return Nothing
    End Function

End Class
