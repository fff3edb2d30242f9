' Recomputes the cost table of one of five alternative sheets in the FpSpread1 grid from the
' values entered on the form. UpdateCost picks the sheet and its set of input controls by nalt,
' then walks one row per year of the analysis period. For each year it settles the work time and
' the maintenance level, looks up that level's days and costs, gets the user cost from
' CalculateUserCost, and writes agency, user, total and discounted cost into columns 3 to 11.
' After the loop it writes a salvage row and a footer of net present value totals under the year
' rows. The footer sums read back the cells the loop has just written, so the loop must finish
' first.
Partial Class LifeCycleCost
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' nalt selects the alternative: 0 to 4 map to sheets "Alternative 1" to "Alternative 5" and to
    ''' the controls whose names carry the digits 1 to 5. Any other value skips both the year loop
    ''' and the footer, so nothing is written. The function has no declared return type and returns
    ''' Nothing on every path that does not throw, so callers depend only on what it writes into the
    ''' grid. Year y sits in row 2 + y. Column 1 holds the maintenance option or the new
    ''' construction label, and column 2 holds the work period.
    ''' </summary>
    Function UpdateCost(ByVal nalt)
        'Update all Metrics that are not user input 
        Dim tot_treatment_area As Single = Convert.ToSingle(TotTreatAreaTxt.Text)
        ' The combo holds a percentage. With nothing selected, Convert.ToSingle(Nothing) gives 0,
        ' which leaves every year undiscounted.
        Dim disc_rate_val As Single = Convert.ToSingle(DiscountCombo.SelectedItem)
        ' Converts the percentage to a fraction: a selected 4 becomes 0.04, so year 3 is divided
        ' by 1.04 ^ 2 = 1.0816.
        Dim disc_val As Single = disc_rate_val / 100
        ' Shared by all five branches to carry the preferred height of the row just written.
        Dim row_height As Integer = 0
        ' Holds the chosen alternative's salvage amount. It is set inside the year loop and used
        ' only by the salvage row and the footer after the loop.
        Dim tot_salvage_perc As Single
        ' These four construction values are declared outside the loop, so values read while the
        ' new construction option is on stay available in every year pass. They are assigned only
        ' when that alternative's new construction radio button is checked.
        Dim construction_admin_cost As Single
        Dim construction_traffic_cost As Single
        Dim construction_unit_cost As Single
        Dim construction_num_workdays As Single
        ' The four working values from here down are overwritten for each year row, from either
        ' the construction values or the chosen maintenance level, before they go into columns 3
        ' to 6.
        Dim num_workdays As Single
        Dim admin_cost As Single
        Dim traffic_cost As Single
        Dim unit_cost_hMi As Single

        ' c1 is the plain cell type put on the first year's column 1 cell, so that the cell can
        ' show the two-line new construction label instead of an option list.
        Dim c1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        ' c2 is the maintenance option list for column 1. Its items are refilled in each pass so
        ' the list offers R0 up to the number of methods chosen for the alternative.
        Dim c2 As FarPoint.Win.Spread.CellType.MultiOptionCellType = New FarPoint.Win.Spread.CellType.MultiOptionCellType
        ' c3 offers the two choices Day and Night. Separately, column 2's stored value is read
        ' below as Day for 0 and as Night for any other number.
        Dim c3 As FarPoint.Win.Spread.CellType.MultiOptionCellType = New FarPoint.Win.Spread.CellType.MultiOptionCellType
        With c3
            .Items = New String() {"Day", "Night"}
        End With

        ' CInt of an empty selection gives 0. In that case the year loop does not run, and the
        ' salvage and footer rows land at rows 3 and 4.
        Dim analysis_period As Integer = CInt(PeriodCombo.SelectedItem)
        ' One pass per year. The nalt test is repeated inside every pass, so a call touches only
        ' one sheet. Example: a 20 year period fills rows 3 to 22.
        For row_cntr = 1 To analysis_period

            ' Alternative 1 branch, which works on sheet "Alternative 1" and the controls with 1
            ' in their names.
            If nalt = 0 Then
                Dim n_maint_eng1 As Integer
                ' The chosen number of maintenance methods sets both the highest valid level and
                ' the option items. For example, "3" gives n_maint_eng1 = 3 and items R0 to R3. If
                ' the selection matches none of the five strings, n_maint_eng1 stays 0, so any
                ' stored level above 0 is reset to 0 below.
                If A1NumMaintMethodCombo.SelectedItem = "1" Then
                    n_maint_eng1 = 1
                    With c2
                        .Items = New String() {"R0", "R1"}
                    End With
                ElseIf A1NumMaintMethodCombo.SelectedItem = "2" Then
                    n_maint_eng1 = 2
                    With c2
                        .Items = New String() {"R0", "R1", "R2"}
                    End With
                ElseIf A1NumMaintMethodCombo.SelectedItem = "3" Then
                    n_maint_eng1 = 3
                    With c2
                        .Items = New String() {"R0", "R1", "R2", "R3"}
                    End With
                ElseIf A1NumMaintMethodCombo.SelectedItem = "4" Then
                    n_maint_eng1 = 4
                    With c2
                        .Items = New String() {"R0", "R1", "R2", "R3", "R4"}
                    End With
                ElseIf A1NumMaintMethodCombo.SelectedItem = "5" Then
                    n_maint_eng1 = 5
                    With c2
                        .Items = New String() {"R0", "R1", "R2", "R3", "R4", "R5"}
                    End With
                End If

                ' Only this alternative's salvage box is read. Text that Convert.ToSingle cannot
                ' parse throws on the first pass, before any cell of the sheet has been changed.
                tot_salvage_perc = Convert.ToSingle(SavageTxt1.Text)
                ' With the new construction option on, year 1's column 1 cell becomes a plain text
                ' cell holding the two-line label. The construction costs are then read for any
                ' row that carries that label.
                If YesNCRadio1.Checked = True Then
                    FpSpread1.Sheets("Alternative 1").Cells(3, 1).CellType = c1
                    FpSpread1.Sheets("Alternative 1").Cells(3, 1).Text = "New" + ControlChars.CrLf + "Construction"

                    ' Each of the four NC boxes must parse as a number, or Convert.ToSingle throws
                    ' in the middle of the recalculation.
                    construction_admin_cost = Convert.ToSingle(NCAdminTxt1.Text)
                    construction_traffic_cost = Convert.ToSingle(NCTrafficTxt1.Text)
                    construction_unit_cost = Convert.ToSingle(NCUnitCostTxt1.Text)
                    construction_num_workdays = Convert.ToSingle(NCWorkDayTxt1.Text)

                Else
                    ' With the option off, a year 1 cell that still shows the label is turned back
                    ' into a maintenance option at level 0. Because this runs before the row is
                    ' read, the check below on the same pass already sends year 1 down the
                    ' maintenance path, with zero costs.
                    If FpSpread1.Sheets("Alternative 1").Cells(3, 1).Text = "New" + ControlChars.CrLf + "Construction" Then
                        FpSpread1.Sheets("Alternative 1").Cells(3, 1).CellType = c2
                        FpSpread1.Sheets("Alternative 1").Cells(3, 1).Value = 0
                    End If
                End If

                'Update and Add row
                Dim work_period As Integer = CInt(FpSpread1.Sheets("Alternative 1").Cells(2 + row_cntr, 2).Value)
                Dim work_time As String
                Dim maint_level As Single
                ' A stored 0 means Day and any other number means Night. CInt of an empty cell is
                ' 0, so a row whose work period was never set counts as Day. The word is passed on
                ' to CalculateUserCost.
                If (work_period = 0) Then
                    work_time = "Day"
                Else
                    work_time = "Night"
                End If
                ' The label text decides the construction path, not the radio button. Any row
                ' whose column 1 shows exactly New, CrLf, Construction is costed from the
                ' construction values, and the shown code sets that label only on year 1.
                If FpSpread1.Sheets("Alternative 1").Cells(2 + row_cntr, 1).Text = "New" + ControlChars.CrLf + "Construction" Then
                    unit_cost_hMi = construction_unit_cost
                    ' Example: an area of 1000 and a unit cost of 12.5 give a maintenance cost of
                    ' 12500.
                    Dim maint_cost_hMi As Single = tot_treatment_area * unit_cost_hMi
                    num_workdays = construction_num_workdays
                    admin_cost = construction_admin_cost
                    traffic_cost = construction_traffic_cost
                    ' The third argument is 0 here, while the maintenance path below passes the
                    ' year counter row_cntr. Days go through CInt, which rounds halves to even, so
                    ' 2.5 days becomes 2.
                    Dim hMi_user_cost As Single = CalculateUserCost(work_time, CInt(num_workdays), 0)
                    ' Total cost is agency cost plus user cost. The same sum without the user part
                    ' is written to column 8 below.
                    Dim total_cost_hMi As Single = admin_cost + traffic_cost + maint_cost_hMi + hMi_user_cost
                    Dim net_transfer_hmi As Single = total_cost_hMi
                    ' Discounts the year's total to present value. The exponent is row_cntr - 1,
                    ' so year 1 is not discounted. Example: a total of 10000 at rate 0.04 in year
                    ' 3 gives 10000 / 1.0816, about 9245.6.
                    Dim lcc As Single = (net_transfer_hmi / ((1 + disc_val) ^ (row_cntr - 1)))
                    ' Columns 3 to 11 take, in order, days, administration, traffic, unit cost,
                    ' maintenance cost, agency cost, user cost, total cost and discounted cost.
                    ' The footer later reads columns 8, 9 and 11 back from these cells.
                    FpSpread1.Sheets("Alternative 1").Cells(2 + row_cntr, 3).Text = num_workdays
                    FpSpread1.Sheets("Alternative 1").Cells(2 + row_cntr, 4).Text = admin_cost
                    FpSpread1.Sheets("Alternative 1").Cells(2 + row_cntr, 5).Text = traffic_cost
                    FpSpread1.Sheets("Alternative 1").Cells(2 + row_cntr, 6).Text = unit_cost_hMi
                    FpSpread1.Sheets("Alternative 1").Cells(2 + row_cntr, 7).Text = maint_cost_hMi
                    Dim agency_cost As Single = admin_cost + traffic_cost + maint_cost_hMi
                    FpSpread1.Sheets("Alternative 1").Cells(2 + row_cntr, 8).Text = agency_cost
                    FpSpread1.Sheets("Alternative 1").Cells(2 + row_cntr, 9).Text = hMi_user_cost
                    FpSpread1.Sheets("Alternative 1").Cells(2 + row_cntr, 10).Text = total_cost_hMi
                    FpSpread1.Sheets("Alternative 1").Cells(2 + row_cntr, 11).Text = lcc
                Else
                    ' The stored option value is taken as the level number, in line with level 0
                    ' being written as value 0 above. An empty cell converts to 0.
                    maint_level = Convert.ToSingle(FpSpread1.Sheets("Alternative 1").Cells(2 + row_cntr, 1).Value)
                    ' A level above the number of methods now offered is clamped to 0. Example:
                    ' with "2" methods and a stored 4, the row becomes level 0 and all its costs
                    ' are zero.
                    If maint_level > n_maint_eng1 Then
                        maint_level = 0
                        FpSpread1.Sheets("Alternative 1").Cells(2 + row_cntr, 1).CellType = c2
                        FpSpread1.Sheets("Alternative 1").Cells(2 + row_cntr, 1).Value = maint_level
                    Else
                        ' Both arms reassign c2 and write the level back. So every maintenance
                        ' row's list is refreshed to the current item count, even when its level
                        ' is kept.
                        FpSpread1.Sheets("Alternative 1").Cells(2 + row_cntr, 1).CellType = c2
                        FpSpread1.Sheets("Alternative 1").Cells(2 + row_cntr, 1).Value = maint_level
                    End If
                    ' Level 0 costs nothing: days and all three cost inputs are zero.
                    ' CalculateUserCost is still called, with zero days.
                    If maint_level = 0 Then
                        num_workdays = 0
                        admin_cost = 0
                        traffic_cost = 0
                        unit_cost_hMi = 0
                    ElseIf maint_level = 1 Then
                        ' Levels 1 to 5 each read their own four A1M boxes. A box that does not
                        ' parse throws, and years already written keep their new values while
                        ' later years keep their old ones.
                        num_workdays = Convert.ToSingle(A1M1NumWorkDaysTxt.Text)
                        admin_cost = Convert.ToSingle(A1M1AdminTxt.Text)
                        traffic_cost = Convert.ToSingle(A1M1TrafficTxt.Text)
                        unit_cost_hMi = Convert.ToSingle(A1M1UnitCostTxt.Text)
                    ElseIf maint_level = 2 Then
                        num_workdays = Convert.ToSingle(A1M2NumWorkDaysTxt.Text)
                        admin_cost = Convert.ToSingle(A1M2AdminTxt.Text)
                        traffic_cost = Convert.ToSingle(A1M2TrafficTxt.Text)
                        unit_cost_hMi = Convert.ToSingle(A1M2UnitCostTxt.Text)
                    ElseIf maint_level = 3 Then
                        num_workdays = Convert.ToSingle(A1M3NumWorkDaysTxt.Text)
                        admin_cost = Convert.ToSingle(A1M3AdminTxt.Text)
                        traffic_cost = Convert.ToSingle(A1M3TrafficTxt.Text)
                        unit_cost_hMi = Convert.ToSingle(A1M3UnitCostTxt.Text)
                    ElseIf maint_level = 4 Then
                        num_workdays = Convert.ToSingle(A1M4NumWorkDaysTxt.Text)
                        admin_cost = Convert.ToSingle(A1M4AdminTxt.Text)
                        traffic_cost = Convert.ToSingle(A1M4TrafficTxt.Text)
                        unit_cost_hMi = Convert.ToSingle(A1M4UnitCostTxt.Text)
                    ElseIf maint_level = 5 Then
                        num_workdays = Convert.ToSingle(A1M5NumWorkDaysTxt.Text)
                        admin_cost = Convert.ToSingle(A1M5AdminTxt.Text)
                        traffic_cost = Convert.ToSingle(A1M5TrafficTxt.Text)
                        unit_cost_hMi = Convert.ToSingle(A1M5UnitCostTxt.Text)
                    End If

                    ' From here the maintenance path computes and writes in the same way as the
                    ' construction path, except that CalculateUserCost receives row_cntr.
                    Dim maint_cost_hMi As Single = tot_treatment_area * unit_cost_hMi
                    Dim hMi_user_cost As Single = CalculateUserCost(work_time, CInt(num_workdays), row_cntr)

                    Dim total_cost_hMi As Single = admin_cost + traffic_cost + maint_cost_hMi + hMi_user_cost
                    Dim net_transfer_hmi As Single = total_cost_hMi
                    ' Example: in year 1 the divisor is 1.04 ^ 0 = 1, so the discounted cost in
                    ' column 11 equals the total in column 10.
                    Dim lcc As Single = (net_transfer_hmi / ((1 + disc_val) ^ (row_cntr - 1)))
                    FpSpread1.Sheets("Alternative 1").Cells(2 + row_cntr, 3).Text = num_workdays
                    FpSpread1.Sheets("Alternative 1").Cells(2 + row_cntr, 4).Text = admin_cost
                    FpSpread1.Sheets("Alternative 1").Cells(2 + row_cntr, 5).Text = traffic_cost
                    FpSpread1.Sheets("Alternative 1").Cells(2 + row_cntr, 6).Text = unit_cost_hMi
                    FpSpread1.Sheets("Alternative 1").Cells(2 + row_cntr, 7).Text = maint_cost_hMi
                    Dim agency_cost As Single = admin_cost + traffic_cost + maint_cost_hMi
                    FpSpread1.Sheets("Alternative 1").Cells(2 + row_cntr, 8).Text = agency_cost
                    FpSpread1.Sheets("Alternative 1").Cells(2 + row_cntr, 9).Text = hMi_user_cost
                    FpSpread1.Sheets("Alternative 1").Cells(2 + row_cntr, 10).Text = total_cost_hMi
                    FpSpread1.Sheets("Alternative 1").Cells(2 + row_cntr, 11).Text = lcc
                End If
                ' Fitting the row to its preferred height lets multi-line content, such as the
                ' two-line construction label, show in full.
                row_height = CInt(FpSpread1.Sheets("Alternative 1").Rows(2 + row_cntr).GetPreferredHeight)
                FpSpread1.Sheets("Alternative 1").Rows(2 + row_cntr).Height = row_height

            ElseIf nalt = 1 Then
                ' Alternative 2 branch. It repeats the alternative 1 steps on sheet "Alternative
                ' 2" and the controls carrying 2, with n_maint_eng2 as the highest allowed level.
                Dim n_maint_eng2 As Integer
                ' Example: "5" allows levels 0 to 5 with items R0 to R5, and "1" offers only R0
                ' and R1. A selection outside "1" to "5" leaves n_maint_eng2 at 0.
                If A2NumMaintMethodCombo.SelectedItem = "1" Then
                    n_maint_eng2 = 1
                    With c2
                        .Items = New String() {"R0", "R1"}
                    End With
                ElseIf A2NumMaintMethodCombo.SelectedItem = "2" Then
                    n_maint_eng2 = 2
                    With c2
                        .Items = New String() {"R0", "R1", "R2"}
                    End With
                ElseIf A2NumMaintMethodCombo.SelectedItem = "3" Then
                    n_maint_eng2 = 3
                    With c2
                        .Items = New String() {"R0", "R1", "R2", "R3"}
                    End With
                ElseIf A2NumMaintMethodCombo.SelectedItem = "4" Then
                    n_maint_eng2 = 4
                    With c2
                        .Items = New String() {"R0", "R1", "R2", "R3", "R4"}
                    End With
                ElseIf A2NumMaintMethodCombo.SelectedItem = "5" Then
                    n_maint_eng2 = 5
                    With c2
                        .Items = New String() {"R0", "R1", "R2", "R3", "R4", "R5"}
                    End With
                End If

                ' The SavageTxt2 value is read again on every year pass. Only the value from the
                ' last pass reaches the salvage row after the loop.
                tot_salvage_perc = Convert.ToSingle(SavageTxt2.Text)
                ' New construction for alternative 2 again affects only year 1, cell (3, 1). Its
                ' four costs come from the NC boxes ending in 2.
                If YesNCRadio2.Checked = True Then
                    FpSpread1.Sheets("Alternative 2").Cells(3, 1).CellType = c1
                    FpSpread1.Sheets("Alternative 2").Cells(3, 1).Text = "New" + ControlChars.CrLf + "Construction"

                    construction_admin_cost = Convert.ToSingle(NCAdminTxt2.Text)
                    construction_traffic_cost = Convert.ToSingle(NCTrafficTxt2.Text)
                    construction_unit_cost = Convert.ToSingle(NCUnitCostTxt2.Text)
                    construction_num_workdays = Convert.ToSingle(NCWorkDayTxt2.Text)

                Else
                    ' Switching the option off restores the year 1 option cell at level 0 only if
                    ' the cell still shows the label. A level already chosen in that cell is left
                    ' alone.
                    If FpSpread1.Sheets("Alternative 2").Cells(3, 1).Text = "New" + ControlChars.CrLf + "Construction" Then
                        FpSpread1.Sheets("Alternative 2").Cells(3, 1).CellType = c2
                        FpSpread1.Sheets("Alternative 2").Cells(3, 1).Value = 0
                    End If
                End If

                'Update and Add row
                Dim work_period As Integer = CInt(FpSpread1.Sheets("Alternative 2").Cells(2 + row_cntr, 2).Value)
                Dim work_time As String
                Dim maint_level As Single

                ' Example: a column 2 value of 1 makes this year a Night job in the user cost
                ' call.
                If (work_period = 0) Then
                    work_time = "Day"
                Else
                    work_time = "Night"
                End If
                ' Construction row for alternative 2. Its costs come from the construction values
                ' read above, not from a maintenance level.
                If FpSpread1.Sheets("Alternative 2").Cells(2 + row_cntr, 1).Text = "New" + ControlChars.CrLf + "Construction" Then
                    unit_cost_hMi = construction_unit_cost
                    Dim maint_cost_hMi As Single = tot_treatment_area * unit_cost_hMi
                    num_workdays = construction_num_workdays
                    admin_cost = construction_admin_cost
                    traffic_cost = construction_traffic_cost
                    ' As in every construction row, the third argument is 0, and CInt rounds the
                    ' days before the call.
                    Dim hMi_user_cost As Single = CalculateUserCost(work_time, CInt(num_workdays), 0)
                    Dim total_cost_hMi As Single = admin_cost + traffic_cost + maint_cost_hMi + hMi_user_cost
                    Dim net_transfer_hmi As Single = total_cost_hMi
                    ' Example: a total of 8000 at a 3 percent rate in year 2 gives 8000 / 1.03,
                    ' about 7767.0.
                    Dim lcc As Single = (net_transfer_hmi / ((1 + disc_val) ^ (row_cntr - 1)))
                    FpSpread1.Sheets("Alternative 2").Cells(2 + row_cntr, 3).Text = num_workdays
                    FpSpread1.Sheets("Alternative 2").Cells(2 + row_cntr, 4).Text = admin_cost
                    FpSpread1.Sheets("Alternative 2").Cells(2 + row_cntr, 5).Text = traffic_cost
                    FpSpread1.Sheets("Alternative 2").Cells(2 + row_cntr, 6).Text = unit_cost_hMi
                    FpSpread1.Sheets("Alternative 2").Cells(2 + row_cntr, 7).Text = maint_cost_hMi
                    Dim agency_cost As Single = admin_cost + traffic_cost + maint_cost_hMi
                    FpSpread1.Sheets("Alternative 2").Cells(2 + row_cntr, 8).Text = agency_cost
                    FpSpread1.Sheets("Alternative 2").Cells(2 + row_cntr, 9).Text = hMi_user_cost
                    FpSpread1.Sheets("Alternative 2").Cells(2 + row_cntr, 10).Text = total_cost_hMi
                    FpSpread1.Sheets("Alternative 2").Cells(2 + row_cntr, 11).Text = lcc
                Else
                    ' A level equal to n_maint_eng2 is kept, because only greater values are reset
                    ' to 0.
                    maint_level = Convert.ToSingle(FpSpread1.Sheets("Alternative 2").Cells(2 + row_cntr, 1).Value)
                    If maint_level > n_maint_eng2 Then
                        maint_level = 0
                        FpSpread1.Sheets("Alternative 2").Cells(2 + row_cntr, 1).CellType = c2
                        FpSpread1.Sheets("Alternative 2").Cells(2 + row_cntr, 1).Value = maint_level
                    Else
                        FpSpread1.Sheets("Alternative 2").Cells(2 + row_cntr, 1).CellType = c2
                        FpSpread1.Sheets("Alternative 2").Cells(2 + row_cntr, 1).Value = maint_level
                    End If
                    ' At level 0 the days and the three costs are zero, so this year's agency cost
                    ' is zero and only CalculateUserCost can add to the total.
                    If maint_level = 0 Then
                        num_workdays = 0
                        admin_cost = 0
                        traffic_cost = 0
                        unit_cost_hMi = 0
                    ElseIf maint_level = 1 Then
                        ' Levels 1 to 5 of alternative 2 read the A2M boxes with the same level
                        ' number.
                        num_workdays = Convert.ToSingle(A2M1NumWorkDaysTxt.Text)
                        admin_cost = Convert.ToSingle(A2M1AdminTxt.Text)
                        traffic_cost = Convert.ToSingle(A2M1TrafficTxt.Text)
                        unit_cost_hMi = Convert.ToSingle(A2M1UnitCostTxt.Text)
                    ElseIf maint_level = 2 Then
                        num_workdays = Convert.ToSingle(A2M2NumWorkDaysTxt.Text)
                        admin_cost = Convert.ToSingle(A2M2AdminTxt.Text)
                        traffic_cost = Convert.ToSingle(A2M2TrafficTxt.Text)
                        unit_cost_hMi = Convert.ToSingle(A2M2UnitCostTxt.Text)
                    ElseIf maint_level = 3 Then
                        num_workdays = Convert.ToSingle(A2M3NumWorkDaysTxt.Text)
                        admin_cost = Convert.ToSingle(A2M3AdminTxt.Text)
                        traffic_cost = Convert.ToSingle(A2M3TrafficTxt.Text)
                        unit_cost_hMi = Convert.ToSingle(A2M3UnitCostTxt.Text)
                    ElseIf maint_level = 4 Then
                        num_workdays = Convert.ToSingle(A2M4NumWorkDaysTxt.Text)
                        admin_cost = Convert.ToSingle(A2M4AdminTxt.Text)
                        traffic_cost = Convert.ToSingle(A2M4TrafficTxt.Text)
                        unit_cost_hMi = Convert.ToSingle(A2M4UnitCostTxt.Text)
                    ElseIf maint_level = 5 Then
                        num_workdays = Convert.ToSingle(A2M5NumWorkDaysTxt.Text)
                        admin_cost = Convert.ToSingle(A2M5AdminTxt.Text)
                        traffic_cost = Convert.ToSingle(A2M5TrafficTxt.Text)
                        unit_cost_hMi = Convert.ToSingle(A2M5UnitCostTxt.Text)
                    End If

                    Dim maint_cost_hMi As Single = tot_treatment_area * unit_cost_hMi
                    ' Maintenance rows pass the year counter as the third argument, unlike the
                    ' construction row above.
                    Dim hMi_user_cost As Single = CalculateUserCost(work_time, CInt(num_workdays), row_cntr)
                    Dim total_cost_hMi As Single = admin_cost + traffic_cost + maint_cost_hMi + hMi_user_cost
                    Dim net_transfer_hmi As Single = total_cost_hMi
                    ' Discounting uses the disc_val fixed at the start of the call, so all years
                    ' of one sheet share one rate.
                    Dim lcc As Single = (net_transfer_hmi / ((1 + disc_val) ^ (row_cntr - 1)))
                    FpSpread1.Sheets("Alternative 2").Cells(2 + row_cntr, 3).Text = num_workdays
                    FpSpread1.Sheets("Alternative 2").Cells(2 + row_cntr, 4).Text = admin_cost
                    FpSpread1.Sheets("Alternative 2").Cells(2 + row_cntr, 5).Text = traffic_cost
                    FpSpread1.Sheets("Alternative 2").Cells(2 + row_cntr, 6).Text = unit_cost_hMi
                    FpSpread1.Sheets("Alternative 2").Cells(2 + row_cntr, 7).Text = maint_cost_hMi
                    Dim agency_cost As Single = admin_cost + traffic_cost + maint_cost_hMi
                    FpSpread1.Sheets("Alternative 2").Cells(2 + row_cntr, 8).Text = agency_cost
                    FpSpread1.Sheets("Alternative 2").Cells(2 + row_cntr, 9).Text = hMi_user_cost
                    FpSpread1.Sheets("Alternative 2").Cells(2 + row_cntr, 10).Text = total_cost_hMi
                    FpSpread1.Sheets("Alternative 2").Cells(2 + row_cntr, 11).Text = lcc
                End If
                ' The row height is refitted after the values are written, so the new contents set
                ' it.
                row_height = CInt(FpSpread1.Sheets("Alternative 2").Rows(2 + row_cntr).GetPreferredHeight)
                FpSpread1.Sheets("Alternative 2").Rows(2 + row_cntr).Height = row_height

            ElseIf nalt = 2 Then
                ' Alternative 3 branch. It mirrors the others on sheet "Alternative 3", using the
                ' controls carrying 3 and n_maint_eng3 as the level ceiling.
                Dim n_maint_eng3 As Integer
                ' Example: "4" gives n_maint_eng3 = 4 and items R0 to R4. R5 is then not offered,
                ' and a stored 5 falls back to 0 below.
                If A3NumMaintMethodCombo.SelectedItem = "1" Then
                    n_maint_eng3 = 1
                    With c2
                        .Items = New String() {"R0", "R1"}
                    End With
                ElseIf A3NumMaintMethodCombo.SelectedItem = "2" Then
                    n_maint_eng3 = 2
                    With c2
                        .Items = New String() {"R0", "R1", "R2"}
                    End With
                ElseIf A3NumMaintMethodCombo.SelectedItem = "3" Then
                    n_maint_eng3 = 3
                    With c2
                        .Items = New String() {"R0", "R1", "R2", "R3"}
                    End With
                ElseIf A3NumMaintMethodCombo.SelectedItem = "4" Then
                    n_maint_eng3 = 4
                    With c2
                        .Items = New String() {"R0", "R1", "R2", "R3", "R4"}
                    End With
                ElseIf A3NumMaintMethodCombo.SelectedItem = "5" Then
                    n_maint_eng3 = 5
                    With c2
                        .Items = New String() {"R0", "R1", "R2", "R3", "R4", "R5"}
                    End With
                End If


                ' The SavageTxt3 value stays in tot_salvage_perc until the salvage row after the
                ' loop.
                tot_salvage_perc = Convert.ToSingle(SavageTxt3.Text)
                ' When checked, YesNCRadio3 turns year 1 into a construction row whose costs come
                ' from the NC boxes ending in 3.
                If YesNCRadio3.Checked = True Then
                    FpSpread1.Sheets("Alternative 3").Cells(3, 1).CellType = c1
                    FpSpread1.Sheets("Alternative 3").Cells(3, 1).Text = "New" + ControlChars.CrLf + "Construction"

                    construction_admin_cost = Convert.ToSingle(NCAdminTxt3.Text)
                    construction_traffic_cost = Convert.ToSingle(NCTrafficTxt3.Text)
                    construction_unit_cost = Convert.ToSingle(NCUnitCostTxt3.Text)
                    construction_num_workdays = Convert.ToSingle(NCWorkDayTxt3.Text)

                Else
                    ' Compares against the same two-line label that is written above, so the reset
                    ' runs only after the option was on in an earlier call.
                    If FpSpread1.Sheets("Alternative 3").Cells(3, 1).Text = "New" + ControlChars.CrLf + "Construction" Then
                        FpSpread1.Sheets("Alternative 3").Cells(3, 1).CellType = c2
                        FpSpread1.Sheets("Alternative 3").Cells(3, 1).Value = 0
                    End If
                End If


                'Update and Add row
                Dim work_period As Integer = CInt(FpSpread1.Sheets("Alternative 3").Cells(2 + row_cntr, 2).Value)
                Dim work_time As String
                Dim maint_level As Single

                ' Any non-zero work period is treated as Night, not only 1.
                If (work_period = 0) Then
                    work_time = "Day"
                Else
                    work_time = "Night"
                End If
                ' Only a row labelled as new construction skips the level lookup. All other rows
                ' go through the clamp and the level branches.
                If FpSpread1.Sheets("Alternative 3").Cells(2 + row_cntr, 1).Text = "New" + ControlChars.CrLf + "Construction" Then
                    unit_cost_hMi = construction_unit_cost
                    Dim maint_cost_hMi As Single = tot_treatment_area * unit_cost_hMi
                    num_workdays = construction_num_workdays
                    admin_cost = construction_admin_cost
                    traffic_cost = construction_traffic_cost
                    ' Construction days are rounded by CInt before the call, and the third
                    ' argument is 0.
                    Dim hMi_user_cost As Single = CalculateUserCost(work_time, CInt(num_workdays), 0)
                    Dim total_cost_hMi As Single = admin_cost + traffic_cost + maint_cost_hMi + hMi_user_cost
                    Dim net_transfer_hmi As Single = total_cost_hMi
                    ' Example: year 5 at 5 percent divides by 1.05 ^ 4, about 1.2155, so a total
                    ' of 12155 becomes about 10000.
                    Dim lcc As Single = (net_transfer_hmi / ((1 + disc_val) ^ (row_cntr - 1)))
                    FpSpread1.Sheets("Alternative 3").Cells(2 + row_cntr, 3).Text = num_workdays
                    FpSpread1.Sheets("Alternative 3").Cells(2 + row_cntr, 4).Text = admin_cost
                    FpSpread1.Sheets("Alternative 3").Cells(2 + row_cntr, 5).Text = traffic_cost
                    FpSpread1.Sheets("Alternative 3").Cells(2 + row_cntr, 6).Text = unit_cost_hMi
                    FpSpread1.Sheets("Alternative 3").Cells(2 + row_cntr, 7).Text = maint_cost_hMi
                    Dim agency_cost As Single = admin_cost + traffic_cost + maint_cost_hMi
                    FpSpread1.Sheets("Alternative 3").Cells(2 + row_cntr, 8).Text = agency_cost
                    FpSpread1.Sheets("Alternative 3").Cells(2 + row_cntr, 9).Text = hMi_user_cost
                    FpSpread1.Sheets("Alternative 3").Cells(2 + row_cntr, 10).Text = total_cost_hMi
                    FpSpread1.Sheets("Alternative 3").Cells(2 + row_cntr, 11).Text = lcc
                Else
                    maint_level = Convert.ToSingle(FpSpread1.Sheets("Alternative 3").Cells(2 + row_cntr, 1).Value)
                    ' Example: with "1" selected, a stored 2 or 3 becomes 0, while 0 and 1 are
                    ' kept.
                    If maint_level > n_maint_eng3 Then
                        maint_level = 0
                        FpSpread1.Sheets("Alternative 3").Cells(2 + row_cntr, 1).CellType = c2
                        FpSpread1.Sheets("Alternative 3").Cells(2 + row_cntr, 1).Value = maint_level
                    Else
                        FpSpread1.Sheets("Alternative 3").Cells(2 + row_cntr, 1).CellType = c2
                        FpSpread1.Sheets("Alternative 3").Cells(2 + row_cntr, 1).Value = maint_level
                    End If
                    ' Each level maps to one fixed set of A3M boxes, and level 0 reads none of
                    ' them.
                    If maint_level = 0 Then

                        num_workdays = 0
                        admin_cost = 0
                        traffic_cost = 0
                        unit_cost_hMi = 0

                    ElseIf maint_level = 1 Then

                        num_workdays = Convert.ToSingle(A3M1NumWorkDaysTxt.Text)
                        admin_cost = Convert.ToSingle(A3M1AdminTxt.Text)
                        traffic_cost = Convert.ToSingle(A3M1TrafficTxt.Text)
                        unit_cost_hMi = Convert.ToSingle(A3M1UnitCostTxt.Text)
                    ElseIf maint_level = 2 Then

                        num_workdays = Convert.ToSingle(A3M2NumWorkDaysTxt.Text)
                        admin_cost = Convert.ToSingle(A3M2AdminTxt.Text)
                        traffic_cost = Convert.ToSingle(A3M2TrafficTxt.Text)
                        unit_cost_hMi = Convert.ToSingle(A3M2UnitCostTxt.Text)
                    ElseIf maint_level = 3 Then

                        num_workdays = Convert.ToSingle(A3M3NumWorkDaysTxt.Text)
                        admin_cost = Convert.ToSingle(A3M3AdminTxt.Text)
                        traffic_cost = Convert.ToSingle(A3M3TrafficTxt.Text)
                        unit_cost_hMi = Convert.ToSingle(A3M3UnitCostTxt.Text)
                    ElseIf maint_level = 4 Then

                        num_workdays = Convert.ToSingle(A3M4NumWorkDaysTxt.Text)
                        admin_cost = Convert.ToSingle(A3M4AdminTxt.Text)
                        traffic_cost = Convert.ToSingle(A3M4TrafficTxt.Text)
                        unit_cost_hMi = Convert.ToSingle(A3M4UnitCostTxt.Text)
                    ElseIf maint_level = 5 Then

                        num_workdays = Convert.ToSingle(A3M5NumWorkDaysTxt.Text)
                        admin_cost = Convert.ToSingle(A3M5AdminTxt.Text)
                        traffic_cost = Convert.ToSingle(A3M5TrafficTxt.Text)
                        unit_cost_hMi = Convert.ToSingle(A3M5UnitCostTxt.Text)
                    End If

                    ' Maintenance cost grows in proportion to the total treatment area read at the
                    ' start. Doubling the area doubles columns 7 and 8 but not the user cost.
                    Dim maint_cost_hMi As Single = tot_treatment_area * unit_cost_hMi
                    Dim hMi_user_cost As Single = CalculateUserCost(work_time, CInt(num_workdays), row_cntr)
                    Dim total_cost_hMi As Single = admin_cost + traffic_cost + maint_cost_hMi + hMi_user_cost
                    Dim net_transfer_hmi As Single = total_cost_hMi
                    ' The discounted value written to column 11 is summed as it stands into the
                    ' NPV total cost in the footer.
                    Dim lcc As Single = (net_transfer_hmi / ((1 + disc_val) ^ (row_cntr - 1)))
                    FpSpread1.Sheets("Alternative 3").Cells(2 + row_cntr, 3).Text = num_workdays
                    FpSpread1.Sheets("Alternative 3").Cells(2 + row_cntr, 4).Text = admin_cost
                    FpSpread1.Sheets("Alternative 3").Cells(2 + row_cntr, 5).Text = traffic_cost
                    FpSpread1.Sheets("Alternative 3").Cells(2 + row_cntr, 6).Text = unit_cost_hMi
                    FpSpread1.Sheets("Alternative 3").Cells(2 + row_cntr, 7).Text = maint_cost_hMi
                    Dim agency_cost As Single = admin_cost + traffic_cost + maint_cost_hMi
                    FpSpread1.Sheets("Alternative 3").Cells(2 + row_cntr, 8).Text = agency_cost
                    FpSpread1.Sheets("Alternative 3").Cells(2 + row_cntr, 9).Text = hMi_user_cost
                    FpSpread1.Sheets("Alternative 3").Cells(2 + row_cntr, 10).Text = total_cost_hMi
                    FpSpread1.Sheets("Alternative 3").Cells(2 + row_cntr, 11).Text = lcc
                End If
                ' The height is refitted for each year row, once per pass.
                row_height = CInt(FpSpread1.Sheets("Alternative 3").Rows(2 + row_cntr).GetPreferredHeight)
                FpSpread1.Sheets("Alternative 3").Rows(2 + row_cntr).Height = row_height

            ElseIf nalt = 3 Then
                ' Alternative 4 branch. It follows the same steps on sheet "Alternative 4" with
                ' the controls carrying 4 and n_maint_eng4 as the level ceiling.
                Dim n_maint_eng4 As Integer
                ' Example: "2" gives n_maint_eng4 = 2 and items R0 to R2. Rows stored at 3, 4 or 5
                ' are then reset to level 0.
                If A4NumMaintMethodCombo.SelectedItem = "1" Then
                    n_maint_eng4 = 1
                    With c2
                        .Items = New String() {"R0", "R1"}
                    End With
                ElseIf A4NumMaintMethodCombo.SelectedItem = "2" Then
                    n_maint_eng4 = 2
                    With c2
                        .Items = New String() {"R0", "R1", "R2"}
                    End With
                ElseIf A4NumMaintMethodCombo.SelectedItem = "3" Then
                    n_maint_eng4 = 3
                    With c2
                        .Items = New String() {"R0", "R1", "R2", "R3"}
                    End With
                ElseIf A4NumMaintMethodCombo.SelectedItem = "4" Then
                    n_maint_eng4 = 4
                    With c2
                        .Items = New String() {"R0", "R1", "R2", "R3", "R4"}
                    End With
                ElseIf A4NumMaintMethodCombo.SelectedItem = "5" Then
                    n_maint_eng4 = 5
                    With c2
                        .Items = New String() {"R0", "R1", "R2", "R3", "R4", "R5"}
                    End With
                End If

                ' A SavageTxt4 value that cannot be parsed throws on the first pass, before this
                ' sheet changes.
                tot_salvage_perc = Convert.ToSingle(SavageTxt4.Text)
                ' New construction for alternative 4 reads its four costs from the NC boxes ending
                ' in 4 on every pass while the option is on.
                If YesNCRadio4.Checked = True Then
                    FpSpread1.Sheets("Alternative 4").Cells(3, 1).CellType = c1
                    FpSpread1.Sheets("Alternative 4").Cells(3, 1).Text = "New" + ControlChars.CrLf + "Construction"

                    construction_admin_cost = Convert.ToSingle(NCAdminTxt4.Text)
                    construction_traffic_cost = Convert.ToSingle(NCTrafficTxt4.Text)
                    construction_unit_cost = Convert.ToSingle(NCUnitCostTxt4.Text)
                    construction_num_workdays = Convert.ToSingle(NCWorkDayTxt4.Text)

                Else
                    ' Resetting the cell to value 0 also means that year 1 is costed at level 0 on
                    ' this same pass.
                    If FpSpread1.Sheets("Alternative 4").Cells(3, 1).Text = "New" + ControlChars.CrLf + "Construction" Then
                        FpSpread1.Sheets("Alternative 4").Cells(3, 1).CellType = c2
                        FpSpread1.Sheets("Alternative 4").Cells(3, 1).Value = 0
                    End If
                End If
                'Update and Add row
                Dim work_period As Integer = CInt(FpSpread1.Sheets("Alternative 4").Cells(2 + row_cntr, 2).Value)
                Dim work_time As String
                Dim maint_level As Single

                ' Example: a stored work period of 0 sends "Day" to CalculateUserCost.
                If (work_period = 0) Then
                    work_time = "Day"
                Else
                    work_time = "Night"
                End If

                ' When this text matches, the row keeps its plain cell type and label, and the
                ' level clamp below is skipped.
                If FpSpread1.Sheets("Alternative 4").Cells(2 + row_cntr, 1).Text = "New" + ControlChars.CrLf + "Construction" Then

                    unit_cost_hMi = construction_unit_cost
                    Dim maint_cost_hMi As Single = tot_treatment_area * unit_cost_hMi
                    num_workdays = construction_num_workdays
                    admin_cost = construction_admin_cost
                    traffic_cost = construction_traffic_cost
                    ' Construction rows pass 0 as the third argument regardless of which year they
                    ' sit in.
                    Dim hMi_user_cost As Single = CalculateUserCost(work_time, CInt(num_workdays), 0)
                    Dim total_cost_hMi As Single = admin_cost + traffic_cost + maint_cost_hMi + hMi_user_cost
                    Dim net_transfer_hmi As Single = total_cost_hMi
                    ' Example: a total of 20000 at 6 percent in year 3 divides by 1.06 ^ 2 =
                    ' 1.1236, giving about 17800.0.
                    Dim lcc As Single = (net_transfer_hmi / ((1 + disc_val) ^ (row_cntr - 1)))
                    FpSpread1.Sheets("Alternative 4").Cells(2 + row_cntr, 3).Text = num_workdays
                    FpSpread1.Sheets("Alternative 4").Cells(2 + row_cntr, 4).Text = admin_cost
                    FpSpread1.Sheets("Alternative 4").Cells(2 + row_cntr, 5).Text = traffic_cost
                    FpSpread1.Sheets("Alternative 4").Cells(2 + row_cntr, 6).Text = unit_cost_hMi
                    FpSpread1.Sheets("Alternative 4").Cells(2 + row_cntr, 7).Text = maint_cost_hMi
                    Dim agency_cost As Single = admin_cost + traffic_cost + maint_cost_hMi
                    FpSpread1.Sheets("Alternative 4").Cells(2 + row_cntr, 8).Text = agency_cost
                    FpSpread1.Sheets("Alternative 4").Cells(2 + row_cntr, 9).Text = hMi_user_cost
                    FpSpread1.Sheets("Alternative 4").Cells(2 + row_cntr, 10).Text = total_cost_hMi
                    FpSpread1.Sheets("Alternative 4").Cells(2 + row_cntr, 11).Text = lcc
                Else
                    ' Reads the level of this year row from column 1 of sheet "Alternative 4".
                    maint_level = Convert.ToSingle(FpSpread1.Sheets("Alternative 4").Cells(2 + row_cntr, 1).Value)
                    ' Lowering the number of methods clamps every higher stored level on this
                    ' sheet to 0 in the same call.
                    If maint_level > n_maint_eng4 Then
                        maint_level = 0
                        FpSpread1.Sheets("Alternative 4").Cells(2 + row_cntr, 1).CellType = c2
                        FpSpread1.Sheets("Alternative 4").Cells(2 + row_cntr, 1).Value = maint_level
                    Else
                        FpSpread1.Sheets("Alternative 4").Cells(2 + row_cntr, 1).CellType = c2
                        FpSpread1.Sheets("Alternative 4").Cells(2 + row_cntr, 1).Value = maint_level
                    End If
                    ' Level 0 writes zeros to columns 3 to 8 of the row.
                    If maint_level = 0 Then

                        num_workdays = 0
                        admin_cost = 0
                        traffic_cost = 0
                        unit_cost_hMi = 0
                    ElseIf maint_level = 1 Then

                        num_workdays = Convert.ToSingle(A4M1NumWorkDaysTxt.Text)
                        admin_cost = Convert.ToSingle(A4M1AdminTxt.Text)
                        traffic_cost = Convert.ToSingle(A4M1TrafficTxt.Text)
                        unit_cost_hMi = Convert.ToSingle(A4M1UnitCostTxt.Text)
                    ElseIf maint_level = 2 Then

                        num_workdays = Convert.ToSingle(A4M2NumWorkDaysTxt.Text)
                        admin_cost = Convert.ToSingle(A4M2AdminTxt.Text)
                        traffic_cost = Convert.ToSingle(A4M2TrafficTxt.Text)
                        unit_cost_hMi = Convert.ToSingle(A4M2UnitCostTxt.Text)
                    ElseIf maint_level = 3 Then

                        num_workdays = Convert.ToSingle(A4M3NumWorkDaysTxt.Text)
                        admin_cost = Convert.ToSingle(A4M3AdminTxt.Text)
                        traffic_cost = Convert.ToSingle(A4M3TrafficTxt.Text)
                        unit_cost_hMi = Convert.ToSingle(A4M3UnitCostTxt.Text)
                    ElseIf maint_level = 4 Then

                        num_workdays = Convert.ToSingle(A4M4NumWorkDaysTxt.Text)
                        admin_cost = Convert.ToSingle(A4M4AdminTxt.Text)
                        traffic_cost = Convert.ToSingle(A4M4TrafficTxt.Text)
                        unit_cost_hMi = Convert.ToSingle(A4M4UnitCostTxt.Text)
                    ElseIf maint_level = 5 Then

                        num_workdays = Convert.ToSingle(A4M5NumWorkDaysTxt.Text)
                        admin_cost = Convert.ToSingle(A4M5AdminTxt.Text)
                        traffic_cost = Convert.ToSingle(A4M5TrafficTxt.Text)
                        unit_cost_hMi = Convert.ToSingle(A4M5UnitCostTxt.Text)
                    End If

                    ' Maintenance cost for alternative 4 is the treatment area times the unit cost
                    ' of the chosen level.
                    Dim maint_cost_hMi As Single = tot_treatment_area * unit_cost_hMi
                    ' The year counter goes to CalculateUserCost as its third argument.
                    Dim hMi_user_cost As Single = CalculateUserCost(work_time, CInt(num_workdays), row_cntr)
                    Dim total_cost_hMi As Single = admin_cost + traffic_cost + maint_cost_hMi + hMi_user_cost
                    Dim net_transfer_hmi As Single = total_cost_hMi
                    ' Example: at a rate of 0 the divisor is always 1, so column 11 equals column
                    ' 10 in every year.
                    Dim lcc As Single = (net_transfer_hmi / ((1 + disc_val) ^ (row_cntr - 1)))
                    FpSpread1.Sheets("Alternative 4").Cells(2 + row_cntr, 3).Text = num_workdays
                    FpSpread1.Sheets("Alternative 4").Cells(2 + row_cntr, 4).Text = admin_cost
                    FpSpread1.Sheets("Alternative 4").Cells(2 + row_cntr, 5).Text = traffic_cost
                    FpSpread1.Sheets("Alternative 4").Cells(2 + row_cntr, 6).Text = unit_cost_hMi
                    FpSpread1.Sheets("Alternative 4").Cells(2 + row_cntr, 7).Text = maint_cost_hMi
                    Dim agency_cost As Single = admin_cost + traffic_cost + maint_cost_hMi
                    FpSpread1.Sheets("Alternative 4").Cells(2 + row_cntr, 8).Text = agency_cost
                    FpSpread1.Sheets("Alternative 4").Cells(2 + row_cntr, 9).Text = hMi_user_cost
                    FpSpread1.Sheets("Alternative 4").Cells(2 + row_cntr, 10).Text = total_cost_hMi
                    FpSpread1.Sheets("Alternative 4").Cells(2 + row_cntr, 11).Text = lcc
                End If
                ' Fits the alternative 4 year row to the height its new contents prefer.
                row_height = CInt(FpSpread1.Sheets("Alternative 4").Rows(2 + row_cntr).GetPreferredHeight)
                FpSpread1.Sheets("Alternative 4").Rows(2 + row_cntr).Height = row_height
            ElseIf nalt = 4 Then
                ' Alternative 5 branch. It applies the same steps to sheet "Alternative 5" with
                ' the controls carrying 5 and n_maint_eng5 as the level ceiling.
                Dim n_maint_eng5 As Integer
                ' Example: "3" gives n_maint_eng5 = 3 and items R0 to R3. A selection outside the
                ' five strings leaves only level 0 valid.
                If A5NumMaintMethodCombo.SelectedItem = "1" Then
                    n_maint_eng5 = 1
                    With c2
                        .Items = New String() {"R0", "R1"}
                    End With
                ElseIf A5NumMaintMethodCombo.SelectedItem = "2" Then
                    n_maint_eng5 = 2
                    With c2
                        .Items = New String() {"R0", "R1", "R2"}
                    End With
                ElseIf A5NumMaintMethodCombo.SelectedItem = "3" Then
                    n_maint_eng5 = 3
                    With c2
                        .Items = New String() {"R0", "R1", "R2", "R3"}
                    End With
                ElseIf A5NumMaintMethodCombo.SelectedItem = "4" Then
                    n_maint_eng5 = 4
                    With c2
                        .Items = New String() {"R0", "R1", "R2", "R3", "R4"}
                    End With
                ElseIf A5NumMaintMethodCombo.SelectedItem = "5" Then
                    n_maint_eng5 = 5
                    With c2
                        .Items = New String() {"R0", "R1", "R2", "R3", "R4", "R5"}
                    End With
                End If

                ' The SavageTxt5 value is the amount used by the salvage row of sheet "Alternative
                ' 5".
                tot_salvage_perc = Convert.ToSingle(SavageTxt5.Text)
                ' The checked state of YesNCRadio5 is tested on every pass. Only cell (3, 1) is
                ' relabelled, and the NC boxes ending in 5 are read.
                If YesNCRadio5.Checked = True Then
                    FpSpread1.Sheets("Alternative 5").Cells(3, 1).CellType = c1
                    FpSpread1.Sheets("Alternative 5").Cells(3, 1).Text = "New" + ControlChars.CrLf + "Construction"

                    construction_admin_cost = Convert.ToSingle(NCAdminTxt5.Text)
                    construction_traffic_cost = Convert.ToSingle(NCTrafficTxt5.Text)
                    construction_unit_cost = Convert.ToSingle(NCUnitCostTxt5.Text)
                    construction_num_workdays = Convert.ToSingle(NCWorkDayTxt5.Text)

                Else
                    ' Clearing the label returns year 1 of alternative 5 to the maintenance option
                    ' list at level 0.
                    If FpSpread1.Sheets("Alternative 5").Cells(3, 1).Text = "New" + ControlChars.CrLf + "Construction" Then
                        FpSpread1.Sheets("Alternative 5").Cells(3, 1).CellType = c2
                        FpSpread1.Sheets("Alternative 5").Cells(3, 1).Value = 0
                    End If
                End If
                'Update and Add row
                Dim work_period As Integer = CInt(FpSpread1.Sheets("Alternative 5").Cells(2 + row_cntr, 2).Value)
                Dim work_time As String
                Dim maint_level As Single
                ' Stored value 0 means Day, and anything else means Night.
                If (work_period = 0) Then
                    work_time = "Day"
                Else
                    work_time = "Night"
                End If

                ' The construction label, when present, outranks any level stored earlier in this
                ' cell.
                If FpSpread1.Sheets("Alternative 5").Cells(2 + row_cntr, 1).Text = "New" + ControlChars.CrLf + "Construction" Then

                    unit_cost_hMi = construction_unit_cost
                    Dim maint_cost_hMi As Single = tot_treatment_area * unit_cost_hMi
                    num_workdays = construction_num_workdays
                    admin_cost = construction_admin_cost
                    traffic_cost = construction_traffic_cost
                    ' The third argument is 0 for construction rows, and CInt rounds 3.5 days to
                    ' 4.
                    Dim hMi_user_cost As Single = CalculateUserCost(work_time, CInt(num_workdays), 0)
                    Dim total_cost_hMi As Single = admin_cost + traffic_cost + maint_cost_hMi + hMi_user_cost
                    Dim net_transfer_hmi As Single = total_cost_hMi
                    ' Example: a total of 5000 at 2 percent in year 4 divides by 1.02 ^ 3, about
                    ' 1.0612, giving about 4711.6.
                    Dim lcc As Single = (net_transfer_hmi / ((1 + disc_val) ^ (row_cntr - 1)))
                    FpSpread1.Sheets("Alternative 5").Cells(2 + row_cntr, 3).Text = num_workdays
                    FpSpread1.Sheets("Alternative 5").Cells(2 + row_cntr, 4).Text = admin_cost
                    FpSpread1.Sheets("Alternative 5").Cells(2 + row_cntr, 5).Text = traffic_cost
                    FpSpread1.Sheets("Alternative 5").Cells(2 + row_cntr, 6).Text = unit_cost_hMi
                    FpSpread1.Sheets("Alternative 5").Cells(2 + row_cntr, 7).Text = maint_cost_hMi
                    Dim agency_cost As Single = admin_cost + traffic_cost + maint_cost_hMi
                    FpSpread1.Sheets("Alternative 5").Cells(2 + row_cntr, 8).Text = agency_cost
                    FpSpread1.Sheets("Alternative 5").Cells(2 + row_cntr, 9).Text = hMi_user_cost
                    FpSpread1.Sheets("Alternative 5").Cells(2 + row_cntr, 10).Text = total_cost_hMi
                    FpSpread1.Sheets("Alternative 5").Cells(2 + row_cntr, 11).Text = lcc
                Else
                    ' An empty column 1 cell converts to level 0, which gives zero costs.
                    maint_level = Convert.ToSingle(FpSpread1.Sheets("Alternative 5").Cells(2 + row_cntr, 1).Value)
                    ' Example: with "4" selected, a stored 5 is reset to 0.
                    If maint_level > n_maint_eng5 Then
                        maint_level = 0
                        FpSpread1.Sheets("Alternative 5").Cells(2 + row_cntr, 1).CellType = c2
                        FpSpread1.Sheets("Alternative 5").Cells(2 + row_cntr, 1).Value = maint_level
                    Else
                        FpSpread1.Sheets("Alternative 5").Cells(2 + row_cntr, 1).CellType = c2
                        FpSpread1.Sheets("Alternative 5").Cells(2 + row_cntr, 1).Value = maint_level
                    End If
                    ' The branches below read the A5M boxes matching levels 1 to 5.
                    If maint_level = 0 Then
                        num_workdays = 0
                        admin_cost = 0
                        traffic_cost = 0
                        unit_cost_hMi = 0
                    ElseIf maint_level = 1 Then

                        num_workdays = Convert.ToSingle(A5M1NumWorkDaysTxt.Text)
                        admin_cost = Convert.ToSingle(A5M1AdminTxt.Text)
                        traffic_cost = Convert.ToSingle(A5M1TrafficTxt.Text)
                        unit_cost_hMi = Convert.ToSingle(A5M1UnitCostTxt.Text)
                    ElseIf maint_level = 2 Then

                        num_workdays = Convert.ToSingle(A5M2NumWorkDaysTxt.Text)
                        admin_cost = Convert.ToSingle(A5M2AdminTxt.Text)
                        traffic_cost = Convert.ToSingle(A5M2TrafficTxt.Text)
                        unit_cost_hMi = Convert.ToSingle(A5M2UnitCostTxt.Text)
                    ElseIf maint_level = 3 Then
                        num_workdays = Convert.ToSingle(A5M3NumWorkDaysTxt.Text)
                        admin_cost = Convert.ToSingle(A5M3AdminTxt.Text)
                        traffic_cost = Convert.ToSingle(A5M3TrafficTxt.Text)
                        unit_cost_hMi = Convert.ToSingle(A5M3UnitCostTxt.Text)
                    ElseIf maint_level = 4 Then
                        num_workdays = Convert.ToSingle(A5M4NumWorkDaysTxt.Text)
                        admin_cost = Convert.ToSingle(A5M4AdminTxt.Text)
                        traffic_cost = Convert.ToSingle(A5M4TrafficTxt.Text)
                        unit_cost_hMi = Convert.ToSingle(A5M4UnitCostTxt.Text)
                    ElseIf maint_level = 5 Then
                        num_workdays = Convert.ToSingle(A5M5NumWorkDaysTxt.Text)
                        admin_cost = Convert.ToSingle(A5M5AdminTxt.Text)
                        traffic_cost = Convert.ToSingle(A5M5TrafficTxt.Text)
                        unit_cost_hMi = Convert.ToSingle(A5M5UnitCostTxt.Text)
                    End If

                    ' Maintenance cost for alternative 5 is the area times the unit cost of the
                    ' chosen level.
                    Dim maint_cost_hMi As Single = tot_treatment_area * unit_cost_hMi
                    Dim hMi_user_cost As Single = CalculateUserCost(work_time, CInt(num_workdays), row_cntr)
                    Dim total_cost_hMi As Single = admin_cost + traffic_cost + maint_cost_hMi + hMi_user_cost
                    Dim net_transfer_hmi As Single = total_cost_hMi
                    ' The year 1 row is not discounted, and each later year is divided by one more
                    ' factor of 1 + disc_val.
                    Dim lcc As Single = (net_transfer_hmi / ((1 + disc_val) ^ (row_cntr - 1)))
                    FpSpread1.Sheets("Alternative 5").Cells(2 + row_cntr, 3).Text = num_workdays
                    FpSpread1.Sheets("Alternative 5").Cells(2 + row_cntr, 4).Text = admin_cost
                    FpSpread1.Sheets("Alternative 5").Cells(2 + row_cntr, 5).Text = traffic_cost
                    FpSpread1.Sheets("Alternative 5").Cells(2 + row_cntr, 6).Text = unit_cost_hMi
                    FpSpread1.Sheets("Alternative 5").Cells(2 + row_cntr, 7).Text = maint_cost_hMi
                    Dim agency_cost As Single = admin_cost + traffic_cost + maint_cost_hMi
                    FpSpread1.Sheets("Alternative 5").Cells(2 + row_cntr, 8).Text = agency_cost
                    FpSpread1.Sheets("Alternative 5").Cells(2 + row_cntr, 9).Text = hMi_user_cost
                    FpSpread1.Sheets("Alternative 5").Cells(2 + row_cntr, 10).Text = total_cost_hMi
                    FpSpread1.Sheets("Alternative 5").Cells(2 + row_cntr, 11).Text = lcc
                End If
                ' Refits the alternative 5 year row to its contents.
                row_height = CInt(FpSpread1.Sheets("Alternative 5").Rows(2 + row_cntr).GetPreferredHeight)
                FpSpread1.Sheets("Alternative 5").Rows(2 + row_cntr).Height = row_height
            End If
        Next row_cntr
        ' Footer for the sheet just filled. The salvage row goes right after the last year at row
        ' 3 + analysis_period, and the totals row at row 4 + analysis_period. Example: a 20 year
        ' period puts salvage at row 23 and totals at row 24.
        If nalt = 0 Then
            'Add footer
            FpSpread1.Sheets("Alternative 1").Cells(4 + analysis_period, 0).Text = "NPV Salvage" + ControlChars.CrLf + "Cost"
            ' Labels sit in columns 0, 3, 6 and 9 in black. Each value goes in the next column in
            ' blue.
            FpSpread1.Sheets("Alternative 1").Cells(4 + analysis_period, 3).Text = "NPV Total" + ControlChars.CrLf + "Agency Cost"
            FpSpread1.Sheets("Alternative 1").Cells(4 + analysis_period, 6).Text = "NPV Total" + ControlChars.CrLf + "User Cost"
            FpSpread1.Sheets("Alternative 1").Cells(4 + analysis_period, 9).Text = "NPV Total" + ControlChars.CrLf + "Cost"
            FpSpread1.Sheets("Alternative 1").Cells(4 + analysis_period, 0).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 1").Cells(4 + analysis_period, 3).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 1").Cells(4 + analysis_period, 6).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 1").Cells(4 + analysis_period, 9).ForeColor = Color.Black
            ' The running sums start at zero in each call, so nothing from an earlier
            ' recalculation is carried in.
            Dim npv_total_agency_cost As Single = 0
            Dim npv_total_user_cost As Single = 0
            Dim npv_total_lcc_cost As Single = 0
            For rowCntr = 1 To analysis_period
                ' Agency and user costs are read back from columns 8 and 9 and discounted here
                ' with the same (1 + disc_val) ^ (year - 1) factor as the rows. Convert.ToSingle
                ' turns an empty cell into 0.
                npv_total_agency_cost = npv_total_agency_cost + (Convert.ToSingle(FpSpread1.Sheets("Alternative 1").Cells(2 + rowCntr, 8).Value) / ((1 + disc_val) ^ (rowCntr - 1)))
                npv_total_user_cost = npv_total_user_cost + (Convert.ToSingle(FpSpread1.Sheets("Alternative 1").Cells(2 + rowCntr, 9).Value) / ((1 + disc_val) ^ (rowCntr - 1)))
                ' Column 11 is already discounted, so it is summed without a further factor.
                ' Discounting it again would apply the factor twice.
                npv_total_lcc_cost = npv_total_lcc_cost + Convert.ToSingle(FpSpread1.Sheets("Alternative 1").Cells(2 + rowCntr, 11).Value)

            Next

            'Add salvage cost row
            FpSpread1.Sheets("Alternative 1").Cells(3 + analysis_period, 0).Text = analysis_period
            ' Column 0 of the salvage row shows the final year number, and column 1 shows a
            ' two-line label.
            FpSpread1.Sheets("Alternative 1").Cells(3 + analysis_period, 1).Text = "Salvage" + ControlChars.CrLf + "Cost"
            ' The salvage amount goes in as a negative cost in columns 8 and 10. It is rounded to
            ' a whole number by Math.Round, which by default rounds halves to even.
            FpSpread1.Sheets("Alternative 1").Cells(3 + analysis_period, 8).Text = Math.Round(tot_salvage_perc * -1.0)
            FpSpread1.Sheets("Alternative 1").Cells(3 + analysis_period, 10).Text = Math.Round(tot_salvage_perc * -1.0)
            ' Salvage is discounted over the full period with exponent analysis_period, not
            ' analysis_period - 1 as in the year rows. Example: 5000 at 0.04 over 20 years divides
            ' by about 2.1911, giving about -2282.
            Dim npv_tot_salvage_val As Single = (tot_salvage_perc / ((1 + disc_val) ^ analysis_period)) * -1
            FpSpread1.Sheets("Alternative 1").Cells(3 + analysis_period, 11).Text = Math.Round(npv_tot_salvage_val)



            ' Writes the rounded NPV salvage, NPV agency and NPV user values. The total adds the
            ' discounted row costs to the negative NPV salvage before rounding, so salvage lowers
            ' it. Example: 250000 plus -2282 shows 247718.
            FpSpread1.Sheets("Alternative 1").Cells(4 + analysis_period, 1).Text = Math.Round(npv_tot_salvage_val, 0)
            FpSpread1.Sheets("Alternative 1").Cells(4 + analysis_period, 4).Text = Math.Round(npv_total_agency_cost, 0)
            FpSpread1.Sheets("Alternative 1").Cells(4 + analysis_period, 7).Text = Math.Round(npv_total_user_cost, 0)
            FpSpread1.Sheets("Alternative 1").Cells(4 + analysis_period, 10).Text = Math.Round(npv_total_lcc_cost + npv_tot_salvage_val)
            FpSpread1.Sheets("Alternative 1").Cells(4 + analysis_period, 1).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 1").Cells(4 + analysis_period, 4).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 1").Cells(4 + analysis_period, 7).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 1").Cells(4 + analysis_period, 10).ForeColor = Color.Blue

        ElseIf nalt = 1 Then
            'Add footer
            FpSpread1.Sheets("Alternative 2").Cells(4 + analysis_period, 0).Text = "NPV Salvage" + ControlChars.CrLf + "Cost"
            ' Alternative 2 footer. It uses the same row positions after the last year row and the
            ' same black label and blue value columns.
            FpSpread1.Sheets("Alternative 2").Cells(4 + analysis_period, 3).Text = "NPV Total" + ControlChars.CrLf + "Agency Cost"
            FpSpread1.Sheets("Alternative 2").Cells(4 + analysis_period, 6).Text = "NPV Total" + ControlChars.CrLf + "User Cost"
            FpSpread1.Sheets("Alternative 2").Cells(4 + analysis_period, 9).Text = "NPV Total" + ControlChars.CrLf + "Cost"
            FpSpread1.Sheets("Alternative 2").Cells(4 + analysis_period, 0).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 2").Cells(4 + analysis_period, 3).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 2").Cells(4 + analysis_period, 6).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 2").Cells(4 + analysis_period, 9).ForeColor = Color.Black
            ' The sums are recomputed from the sheet's cells rather than from the values the loop
            ' held, so they reflect what the rows now show.
            Dim npv_total_agency_cost As Single = 0
            Dim npv_total_user_cost As Single = 0
            Dim npv_total_lcc_cost As Single = 0
            ' Example: for year 2 at 4 percent, an agency cost of 10400 adds 10000 to the NPV
            ' agency total.
            For rowCntr = 1 To analysis_period
                npv_total_agency_cost = npv_total_agency_cost + (Convert.ToSingle(FpSpread1.Sheets("Alternative 2").Cells(2 + rowCntr, 8).Value) / ((1 + disc_val) ^ (rowCntr - 1)))
                npv_total_user_cost = npv_total_user_cost + (Convert.ToSingle(FpSpread1.Sheets("Alternative 2").Cells(2 + rowCntr, 9).Value) / ((1 + disc_val) ^ (rowCntr - 1)))
                ' The discounted column 11 values add up directly into the NPV total cost.
                npv_total_lcc_cost += Convert.ToSingle(FpSpread1.Sheets("Alternative 2").Cells(2 + rowCntr, 11).Value)

            Next

            'Add salvage cost row
            FpSpread1.Sheets("Alternative 2").Cells(3 + analysis_period, 0).Text = analysis_period
            ' The salvage row of alternative 2 takes its amount from the last SavageTxt2 value
            ' read in the loop.
            FpSpread1.Sheets("Alternative 2").Cells(3 + analysis_period, 1).Text = "Salvage" + ControlChars.CrLf + "Cost"
            FpSpread1.Sheets("Alternative 2").Cells(3 + analysis_period, 8).Text = Math.Round(tot_salvage_perc * -1.0)
            FpSpread1.Sheets("Alternative 2").Cells(3 + analysis_period, 10).Text = Math.Round(tot_salvage_perc * -1.0)
            ' Example: a salvage of 3000 at 3 percent over 10 years divides by about 1.3439,
            ' giving about -2232.
            Dim npv_tot_salvage_val As Single = (tot_salvage_perc / ((1 + disc_val) ^ analysis_period)) * -1
            FpSpread1.Sheets("Alternative 2").Cells(3 + analysis_period, 11).Text = Math.Round(npv_tot_salvage_val)

            ' The four footer values are rounded for display and the underlying sums are not
            ' written anywhere else.
            FpSpread1.Sheets("Alternative 2").Cells(4 + analysis_period, 1).Text = Math.Round(npv_tot_salvage_val, 0)
            FpSpread1.Sheets("Alternative 2").Cells(4 + analysis_period, 4).Text = Math.Round(npv_total_agency_cost, 0)
            FpSpread1.Sheets("Alternative 2").Cells(4 + analysis_period, 7).Text = Math.Round(npv_total_user_cost, 0)
            ' The salvage NPV is negative, so adding it lowers the NPV total cost.
            FpSpread1.Sheets("Alternative 2").Cells(4 + analysis_period, 10).Text = Math.Round(npv_total_lcc_cost + npv_tot_salvage_val)
            FpSpread1.Sheets("Alternative 2").Cells(4 + analysis_period, 1).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 2").Cells(4 + analysis_period, 4).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 2").Cells(4 + analysis_period, 7).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 2").Cells(4 + analysis_period, 10).ForeColor = Color.Blue

        ElseIf nalt = 2 Then
            'Add footer
            FpSpread1.Sheets("Alternative 3").Cells(4 + analysis_period, 0).Text = "NPV Salvage" + ControlChars.CrLf + "Cost"
            ' Alternative 3 footer labels. Their values go in the next column to the right.
            FpSpread1.Sheets("Alternative 3").Cells(4 + analysis_period, 3).Text = "NPV Total" + ControlChars.CrLf + "Agency Cost"
            FpSpread1.Sheets("Alternative 3").Cells(4 + analysis_period, 6).Text = "NPV Total" + ControlChars.CrLf + "User Cost"
            FpSpread1.Sheets("Alternative 3").Cells(4 + analysis_period, 9).Text = "NPV Total" + ControlChars.CrLf + "Cost"
            FpSpread1.Sheets("Alternative 3").Cells(4 + analysis_period, 0).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 3").Cells(4 + analysis_period, 3).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 3").Cells(4 + analysis_period, 6).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 3").Cells(4 + analysis_period, 9).ForeColor = Color.Black
            ' Fresh sums for alternative 3.
            Dim npv_total_agency_cost As Single = 0
            Dim npv_total_user_cost As Single = 0
            Dim npv_total_lcc_cost As Single = 0
            ' Reads rows 3 to 2 + analysis_period, the rows the year loop has just written.
            For rowCntr = 1 To analysis_period
                npv_total_agency_cost = npv_total_agency_cost + (Convert.ToSingle(FpSpread1.Sheets("Alternative 3").Cells(2 + rowCntr, 8).Value) / ((1 + disc_val) ^ (rowCntr - 1)))
                npv_total_user_cost = npv_total_user_cost + (Convert.ToSingle(FpSpread1.Sheets("Alternative 3").Cells(2 + rowCntr, 9).Value) / ((1 + disc_val) ^ (rowCntr - 1)))
                ' Column 11 is summed without a further discount factor.
                npv_total_lcc_cost += Convert.ToSingle(FpSpread1.Sheets("Alternative 3").Cells(2 + rowCntr, 11).Value)

            Next

            'Add salvage cost row
            FpSpread1.Sheets("Alternative 3").Cells(3 + analysis_period, 0).Text = analysis_period
            FpSpread1.Sheets("Alternative 3").Cells(3 + analysis_period, 1).Text = "Salvage" + ControlChars.CrLf + "Cost"
            ' Example: a salvage of 4000.5 is negated and rounded half to even, showing -4000.
            FpSpread1.Sheets("Alternative 3").Cells(3 + analysis_period, 8).Text = Math.Round(tot_salvage_perc * -1.0)
            FpSpread1.Sheets("Alternative 3").Cells(3 + analysis_period, 10).Text = Math.Round(tot_salvage_perc * -1.0)
            ' Uses exponent analysis_period. For a 1 year period that is a divisor of 1 +
            ' disc_val, while year 1 itself is not discounted.
            Dim npv_tot_salvage_val As Single = (tot_salvage_perc / ((1 + disc_val) ^ analysis_period)) * -1
            FpSpread1.Sheets("Alternative 3").Cells(3 + analysis_period, 11).Text = Math.Round(npv_tot_salvage_val)

            ' Rounded footer values for alternative 3 are written next to their labels.
            FpSpread1.Sheets("Alternative 3").Cells(4 + analysis_period, 1).Text = Math.Round(npv_tot_salvage_val, 0)
            FpSpread1.Sheets("Alternative 3").Cells(4 + analysis_period, 4).Text = Math.Round(npv_total_agency_cost, 0)
            FpSpread1.Sheets("Alternative 3").Cells(4 + analysis_period, 7).Text = Math.Round(npv_total_user_cost, 0)
            ' Example: 180000 of discounted row costs plus -1500 salvage shows 178500.
            FpSpread1.Sheets("Alternative 3").Cells(4 + analysis_period, 10).Text = Math.Round(npv_total_lcc_cost + npv_tot_salvage_val)
            FpSpread1.Sheets("Alternative 3").Cells(4 + analysis_period, 1).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 3").Cells(4 + analysis_period, 4).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 3").Cells(4 + analysis_period, 7).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 3").Cells(4 + analysis_period, 10).ForeColor = Color.Blue


        ElseIf nalt = 3 Then

            'Add footer
            FpSpread1.Sheets("Alternative 4").Cells(4 + analysis_period, 0).Text = "NPV Salvage" + ControlChars.CrLf + "Cost"
            ' Alternative 4 footer. Its rows move with the period, so a 30 year period writes
            ' salvage at row 33 and totals at row 34.
            FpSpread1.Sheets("Alternative 4").Cells(4 + analysis_period, 3).Text = "NPV Total" + ControlChars.CrLf + "Agency Cost"
            FpSpread1.Sheets("Alternative 4").Cells(4 + analysis_period, 6).Text = "NPV Total" + ControlChars.CrLf + "User Cost"
            FpSpread1.Sheets("Alternative 4").Cells(4 + analysis_period, 9).Text = "NPV Total" + ControlChars.CrLf + "Cost"
            FpSpread1.Sheets("Alternative 4").Cells(4 + analysis_period, 0).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 4").Cells(4 + analysis_period, 3).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 4").Cells(4 + analysis_period, 6).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 4").Cells(4 + analysis_period, 9).ForeColor = Color.Black
            ' Fresh sums for alternative 4.
            Dim npv_total_agency_cost As Single = 0
            Dim npv_total_user_cost As Single = 0
            Dim npv_total_lcc_cost As Single = 0
            ' Agency and user totals are discounted year by year with the rate from the start of
            ' the call.
            For rowCntr = 1 To analysis_period
                npv_total_agency_cost = npv_total_agency_cost + (Convert.ToSingle(FpSpread1.Sheets("Alternative 4").Cells(2 + rowCntr, 8).Value) / ((1 + disc_val) ^ (rowCntr - 1)))
                npv_total_user_cost = npv_total_user_cost + (Convert.ToSingle(FpSpread1.Sheets("Alternative 4").Cells(2 + rowCntr, 9).Value) / ((1 + disc_val) ^ (rowCntr - 1)))
                ' The discounted costs from column 11 are summed as they stand.
                npv_total_lcc_cost += Convert.ToSingle(FpSpread1.Sheets("Alternative 4").Cells(2 + rowCntr, 11).Value)

            Next

            'Add salvage cost row
            FpSpread1.Sheets("Alternative 4").Cells(3 + analysis_period, 0).Text = analysis_period
            FpSpread1.Sheets("Alternative 4").Cells(3 + analysis_period, 1).Text = "Salvage" + ControlChars.CrLf + "Cost"
            ' The negated salvage amount appears as both the agency figure and the total figure of
            ' the salvage row.
            FpSpread1.Sheets("Alternative 4").Cells(3 + analysis_period, 8).Text = Math.Round(tot_salvage_perc * -1.0)
            FpSpread1.Sheets("Alternative 4").Cells(3 + analysis_period, 10).Text = Math.Round(tot_salvage_perc * -1.0)
            ' Example: a salvage of 6000 at 5 percent over 25 years divides by about 3.3864,
            ' giving about -1772.
            Dim npv_tot_salvage_val As Single = (tot_salvage_perc / ((1 + disc_val) ^ analysis_period)) * -1
            FpSpread1.Sheets("Alternative 4").Cells(3 + analysis_period, 11).Text = Math.Round(npv_tot_salvage_val)

            ' The NPV salvage, NPV agency and NPV user values for alternative 4 are each rounded
            ' to whole numbers.
            FpSpread1.Sheets("Alternative 4").Cells(4 + analysis_period, 1).Text = Math.Round(npv_tot_salvage_val, 0)
            FpSpread1.Sheets("Alternative 4").Cells(4 + analysis_period, 4).Text = Math.Round(npv_total_agency_cost, 0)
            FpSpread1.Sheets("Alternative 4").Cells(4 + analysis_period, 7).Text = Math.Round(npv_total_user_cost, 0)
            ' The NPV total cost is rounded only once, after the salvage has been added.
            FpSpread1.Sheets("Alternative 4").Cells(4 + analysis_period, 10).Text = Math.Round(npv_total_lcc_cost + npv_tot_salvage_val)
            FpSpread1.Sheets("Alternative 4").Cells(4 + analysis_period, 1).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 4").Cells(4 + analysis_period, 4).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 4").Cells(4 + analysis_period, 7).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 4").Cells(4 + analysis_period, 10).ForeColor = Color.Blue

        ElseIf nalt = 4 Then

            'Add footer

            FpSpread1.Sheets("Alternative 5").Cells(4 + analysis_period, 0).Text = "NPV Salvage" + ControlChars.CrLf + "Cost"
            ' Alternative 5 footer labels in columns 3, 6 and 9, after the salvage label in column
            ' 0.
            FpSpread1.Sheets("Alternative 5").Cells(4 + analysis_period, 3).Text = "NPV Total" + ControlChars.CrLf + "Agency Cost"
            FpSpread1.Sheets("Alternative 5").Cells(4 + analysis_period, 6).Text = "NPV Total" + ControlChars.CrLf + "User Cost"
            FpSpread1.Sheets("Alternative 5").Cells(4 + analysis_period, 9).Text = "NPV Total" + ControlChars.CrLf + "Cost"
            FpSpread1.Sheets("Alternative 5").Cells(4 + analysis_period, 0).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 5").Cells(4 + analysis_period, 3).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 5").Cells(4 + analysis_period, 6).ForeColor = Color.Black
            FpSpread1.Sheets("Alternative 5").Cells(4 + analysis_period, 9).ForeColor = Color.Black
            ' Fresh sums for alternative 5.
            Dim npv_total_agency_cost As Single = 0
            Dim npv_total_user_cost As Single = 0
            Dim npv_total_lcc_cost As Single = 0
            ' An analysis period of 0 leaves all three sums at 0.
            For rowCntr = 1 To analysis_period
                npv_total_agency_cost = npv_total_agency_cost + (Convert.ToSingle(FpSpread1.Sheets("Alternative 5").Cells(2 + rowCntr, 8).Value) / ((1 + disc_val) ^ (rowCntr - 1)))
                npv_total_user_cost = npv_total_user_cost + (Convert.ToSingle(FpSpread1.Sheets("Alternative 5").Cells(2 + rowCntr, 9).Value) / ((1 + disc_val) ^ (rowCntr - 1)))
                ' Column 11 already carries each year's discount.
                npv_total_lcc_cost += Convert.ToSingle(FpSpread1.Sheets("Alternative 5").Cells(2 + rowCntr, 11).Value)

            Next

            'Add salvage cost row
            FpSpread1.Sheets("Alternative 5").Cells(3 + analysis_period, 0).Text = analysis_period
            FpSpread1.Sheets("Alternative 5").Cells(3 + analysis_period, 1).Text = "Salvage" + ControlChars.CrLf + "Cost"
            ' The salvage amount is entered as a negative cost in columns 8 and 10.
            FpSpread1.Sheets("Alternative 5").Cells(3 + analysis_period, 8).Text = Math.Round(tot_salvage_perc * -1.0)
            FpSpread1.Sheets("Alternative 5").Cells(3 + analysis_period, 10).Text = Math.Round(tot_salvage_perc * -1.0)
            ' Example: a salvage of 10000 at 0 percent stays -10000 after discounting, because the
            ' divisor is 1.
            Dim npv_tot_salvage_val As Single = (tot_salvage_perc / ((1 + disc_val) ^ analysis_period)) * -1
            FpSpread1.Sheets("Alternative 5").Cells(3 + analysis_period, 11).Text = Math.Round(npv_tot_salvage_val)

            ' Writes the rounded NPV figures for alternative 5.
            FpSpread1.Sheets("Alternative 5").Cells(4 + analysis_period, 1).Text = Math.Round(npv_tot_salvage_val, 0)
            FpSpread1.Sheets("Alternative 5").Cells(4 + analysis_period, 4).Text = Math.Round(npv_total_agency_cost, 0)
            FpSpread1.Sheets("Alternative 5").Cells(4 + analysis_period, 7).Text = Math.Round(npv_total_user_cost, 0)
            ' The NPV total cost combines the row discounted costs with the negative salvage NPV
            ' before rounding.
            FpSpread1.Sheets("Alternative 5").Cells(4 + analysis_period, 10).Text = Math.Round(npv_total_lcc_cost + npv_tot_salvage_val)
            FpSpread1.Sheets("Alternative 5").Cells(4 + analysis_period, 1).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 5").Cells(4 + analysis_period, 4).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 5").Cells(4 + analysis_period, 7).ForeColor = Color.Blue
            FpSpread1.Sheets("Alternative 5").Cells(4 + analysis_period, 10).ForeColor = Color.Blue


        End If

        ' The only return. The grid already holds every result, so callers get Nothing.
        Return Nothing
    End Function


End Class
