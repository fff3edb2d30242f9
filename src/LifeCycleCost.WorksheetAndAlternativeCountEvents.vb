' Handles sheet, button-cell and combo-box events on the life-cycle cost form. Clicking a button
' cell on an Alternative sheet costs that row's activity. The inputs come from the sheet's own
' cells for new construction, or from one of five maintenance-option text-box sets for that
' alternative. The handler then rewrites the row's columns 3 to 11, re-totals the sheet over the
' analysis period and redraws the chart. Moving to the summary sheet refreshes it, and changing
' the alternative count retitles the tab pages. The click handlers raise the shared
' LCCADataChanged flag so other code can tell the data has been edited.
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread.Model


Partial Public Class LifeCycleCost
    Inherits Form


    ''' <summary>
    ''' Runs each time the user moves to another sheet tab of FpSpread1. Only the sheet named "LCCA
    ''' Summary" triggers any work; any other sheet just shows the wait cursor briefly.
    ''' </summary>
    Private Sub FpSpread1_ActiveSheetChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpSpread1.ActiveSheetChanged
        Me.Cursor = Cursors.WaitCursor
        Dim i As Integer
        Dim sheetName1 As String

        sheetName1 = FpSpread1.ActiveSheet.SheetName

        ' The match is exact and case-sensitive, so this literal and the sheet's name must stay
        ' identical for SetProjectInfoSheet to run.
        Select Case sheetName1
            Case Is = "LCCA Summary"
                Call SetProjectInfoSheet()

        End Select

        ' The default cursor comes back only after SetProjectInfoSheet returns, so the wait cursor
        ' covers the whole refresh.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Recomputes one year row of an Alternative sheet when a button cell is clicked, then
    ''' re-totals the sheet. The row is taken from the sheet's active cell rather than from e. The
    ''' first summed row is sheet row 3, which is why rows are discounted by CellRow - 3 here and by
    ''' CellRow - 1 in the totals loop.
    ''' </summary>
    Private Sub FpSpread1_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread1.ButtonClicked
        Dim CellValue As Single
        Dim CellRow As Integer = FpSpread1.ActiveSheet.ActiveCell.Row.Index
        Dim CellColumn As Integer = FpSpread1.ActiveSheet.ActiveCell.Column.Index
        Dim ActiveSheetName As String = FpSpread1.ActiveSheet.SheetName
        Dim ActiveSheetIndex As Integer
        Dim NumWorkDay As Single
        Dim AnnualAdminCost As Single
        Dim TrafficDelayCost As Single
        Dim ConstructionCost As Single
        Dim UnitCost As Single
        Dim ConstructionTime As Integer
        Dim UserCost As Single
        Dim IntrestRate As Single
        Dim DisCountRate As Single
        Dim ConstructionDayOrNight As Integer
        Dim PresentWorthNoSalvage1 As Single
        Dim GrandTotalC1 As Single
        Dim PresentWorthNoSalvage2 As Single
        Dim GrandTotalC2 As Single
        Dim SalvageYear1 As Single
        Dim SalvageYear As Integer
        Dim SalvageRate As Single
        Dim ConstructionCost2 As Single
        Dim ConstructionCost3 As Single
        Dim TotTreatArea As Single
        Dim TotConstCost As Single
        Dim UserCost2 As Single
        Dim DayOrNight As String
        Dim NumAlternatives As Integer

        ' The flag is raised before any parsing, so it stays set even if a conversion below
        ' throws.
        LCCADataChanged = True

        ' Maps the sheet name to a zero-based index that picks the A1 to A5 text-box sets. A name
        ' not listed leaves the Integer at its default 0, so the Alternative 1 boxes are read.
        If ActiveSheetName = "Alternative 1" Then
            NumAlternatives = 0
        ElseIf ActiveSheetName = "Alternative 2" Then
            NumAlternatives = 1
        ElseIf ActiveSheetName = "Alternative 3" Then
            NumAlternatives = 2
        ElseIf ActiveSheetName = "Alternative 4" Then
            NumAlternatives = 3
        ElseIf ActiveSheetName = "Alternative 5" Then
            NumAlternatives = 4
        End If

        ' Convert.ToSingle throws FormatException on empty or non-numeric text, so the treatment
        ' area box must hold a number for any click to be handled.
        TotTreatArea = Convert.ToSingle(TotTreatAreaTxt.Text)

        ' The combo holds a percentage; an item of 4 gives IntrestRate 0.04, the per-year discount
        ' rate used throughout.
        DisCountRate = Convert.ToSingle(DiscountCombo.SelectedItem)
        IntrestRate = DisCountRate / 100

        ' Column 2 holds a numeric day/night selector: 0 means daytime work and any other value
        ' means night. The resulting string is passed to CalculateUserCost.
        ConstructionDayOrNight = FpSpread1.ActiveSheet.Cells(CellRow, 2).Value()
        If ConstructionDayOrNight = 0 Then
            DayOrNight = "Day"
        Else
            DayOrNight = "Night"
        End If

        ' Column 1 holds either the two-line label New/Construction, in which case the row's own
        ' cells supply the inputs, or a numeric code 0 to 5 that picks a maintenance option.
        If FpSpread1.ActiveSheet.Cells(CellRow, 1).Text = "New" & vbCrLf & "Construction" Then
            ' Inputs are read from columns 3 to 6 as the user entered them, then written back as
            ' text below, together with the derived columns.
            UnitCost = FpSpread1.ActiveSheet.Cells(CellRow, 6).Value()
            ConstructionCost2 = TotTreatArea * UnitCost
            NumWorkDay = FpSpread1.ActiveSheet.Cells(CellRow, 3).Value()
            AnnualAdminCost = FpSpread1.ActiveSheet.Cells(CellRow, 4).Value()
            TrafficDelayCost = FpSpread1.ActiveSheet.Cells(CellRow, 5).Value()
            ' New construction passes a year offset of 0, whereas maintenance rows pass CellRow -
            ' 3.
            UserCost2 = CalculateUserCost(DayOrNight, NumWorkDay, 0)
            ' Example: admin 1000, traffic 500, area 2000 at unit cost 3 (giving 6000) and a user
            ' cost of 200 add up to a row total of 7700.
            TotConstCost = AnnualAdminCost + TrafficDelayCost + ConstructionCost2 + UserCost2
            GrandTotalC1 = TotConstCost
            ' Present worth discounts the row total back CellRow - 3 years; at 4 percent, a total
            ' of 7700 on row 5 becomes 7700 / 1.04^2, about 7119.
            PresentWorthNoSalvage2 = GrandTotalC1 / ((1 + IntrestRate) ^ (CellRow - 3))


            FpSpread1.ActiveSheet.Cells(CellRow, 3).Text = NumWorkDay
            FpSpread1.ActiveSheet.Cells(CellRow, 4).Text = AnnualAdminCost
            FpSpread1.ActiveSheet.Cells(CellRow, 5).Text = TrafficDelayCost
            FpSpread1.ActiveSheet.Cells(CellRow, 6).Text = UnitCost
            FpSpread1.ActiveSheet.Cells(CellRow, 7).Text = ConstructionCost2

            ' Column 8 holds the agency cost without user cost. The totals loop discounts columns
            ' 8 and 9 separately, so user cost must not be folded into this value.
            SalvageYear1 = AnnualAdminCost + TrafficDelayCost + ConstructionCost2
            FpSpread1.ActiveSheet.Cells(CellRow, 8).Text = SalvageYear1
            FpSpread1.ActiveSheet.Cells(CellRow, 9).Text = UserCost2
            FpSpread1.ActiveSheet.Cells(CellRow, 10).Text = TotConstCost

            ' Column 11 stores an already discounted figure; the totals loop adds it as it stands,
            ' without discounting it again.
            FpSpread1.ActiveSheet.Cells(CellRow, 11).Text = PresentWorthNoSalvage2

        Else

            ' For maintenance rows column 1 is parsed as a number, and Convert.ToSingle throws if
            ' it holds any other text.
            ConstructionCost3 = Convert.ToSingle(FpSpread1.ActiveSheet.Cells(CellRow, 1).Value())

            ' Code 0 clears the row: every derived column is written as 0, so the totals loop
            ' counts the year as costless.
            If ConstructionCost3 = 0 Then
                ConstructionTime = 0
                NumWorkDay = 0
                AnnualAdminCost = 0
                TrafficDelayCost = 0
                UnitCost = 0
                ConstructionCost2 = 0
                SalvageYear1 = 0
                UserCost2 = 0
                TotConstCost = 0
                GrandTotalC1 = 0
                PresentWorthNoSalvage2 = 0

                FpSpread1.ActiveSheet.Cells(CellRow, 3).Text = NumWorkDay
                FpSpread1.ActiveSheet.Cells(CellRow, 4).Text = AnnualAdminCost
                FpSpread1.ActiveSheet.Cells(CellRow, 5).Text = TrafficDelayCost
                FpSpread1.ActiveSheet.Cells(CellRow, 6).Text = UnitCost
                FpSpread1.ActiveSheet.Cells(CellRow, 7).Text = ConstructionCost2
                FpSpread1.ActiveSheet.Cells(CellRow, 8).Text = SalvageYear1
                FpSpread1.ActiveSheet.Cells(CellRow, 9).Text = UserCost2
                FpSpread1.ActiveSheet.Cells(CellRow, 10).Text = TotConstCost
                FpSpread1.ActiveSheet.Cells(CellRow, 11).Text = PresentWorthNoSalvage2

            ElseIf ConstructionCost3 = 1 Then
                ' Codes 1 to 5 select options M1 to M5. The five branches differ only in which
                ' text-box set they read, so a formula change must be repeated in each. A code
                ' above 5 matches no branch and leaves the row as it was, but the totals are still
                ' recomputed.
                If NumAlternatives = 0 Then
                    ' Each alternative has its own copy of the option inputs; the index chosen
                    ' from the sheet name selects AxM1 with x equal to index + 1.
                    NumWorkDay = Convert.ToSingle(A1M1NumWorkDaysTxt.Text)
                    UnitCost = Convert.ToSingle(A1M1UnitCostTxt.Text)
                    AnnualAdminCost = Convert.ToSingle(A1M1AdminTxt.Text)
                    TrafficDelayCost = Convert.ToSingle(A1M1TrafficTxt.Text)

                ElseIf NumAlternatives = 1 Then
                    NumWorkDay = Convert.ToSingle(A2M1NumWorkDaysTxt.Text)
                    UnitCost = Convert.ToSingle(A2M1UnitCostTxt.Text)
                    AnnualAdminCost = Convert.ToSingle(A2M1AdminTxt.Text)
                    TrafficDelayCost = Convert.ToSingle(A2M1TrafficTxt.Text)

                ElseIf NumAlternatives = 2 Then
                    NumWorkDay = Convert.ToSingle(A3M1NumWorkDaysTxt.Text)
                    UnitCost = Convert.ToSingle(A3M1UnitCostTxt.Text)
                    AnnualAdminCost = Convert.ToSingle(A3M1AdminTxt.Text)
                    TrafficDelayCost = Convert.ToSingle(A3M1TrafficTxt.Text)

                ElseIf NumAlternatives = 3 Then
                    NumWorkDay = Convert.ToSingle(A4M1NumWorkDaysTxt.Text)
                    UnitCost = Convert.ToSingle(A4M1UnitCostTxt.Text)
                    AnnualAdminCost = Convert.ToSingle(A4M1AdminTxt.Text)
                    TrafficDelayCost = Convert.ToSingle(A4M1TrafficTxt.Text)

                ElseIf NumAlternatives = 4 Then
                    NumWorkDay = Convert.ToSingle(A5M1NumWorkDaysTxt.Text)
                    UnitCost = Convert.ToSingle(A5M1UnitCostTxt.Text)
                    AnnualAdminCost = Convert.ToSingle(A5M1AdminTxt.Text)
                    TrafficDelayCost = Convert.ToSingle(A5M1TrafficTxt.Text)


                End If

                ' From here the steps match the new-construction branch, except that
                ' CalculateUserCost receives the row's year offset.
                ConstructionCost2 = TotTreatArea * UnitCost
                ' On row 3 the offset is 0 and the discount divisor below is 1, so the first year
                ' is counted at face value.
                UserCost2 = CalculateUserCost(DayOrNight, NumWorkDay, CellRow - 3)
                TotConstCost = AnnualAdminCost + TrafficDelayCost + ConstructionCost2 + UserCost2
                GrandTotalC1 = TotConstCost
                PresentWorthNoSalvage2 = GrandTotalC1 / ((1 + IntrestRate) ^ (CellRow - 3))


                FpSpread1.ActiveSheet.Cells(CellRow, 3).Text = NumWorkDay
                FpSpread1.ActiveSheet.Cells(CellRow, 4).Text = AnnualAdminCost
                FpSpread1.ActiveSheet.Cells(CellRow, 5).Text = TrafficDelayCost
                FpSpread1.ActiveSheet.Cells(CellRow, 6).Text = UnitCost
                FpSpread1.ActiveSheet.Cells(CellRow, 7).Text = ConstructionCost2

                SalvageYear1 = AnnualAdminCost + TrafficDelayCost + ConstructionCost2
                FpSpread1.ActiveSheet.Cells(CellRow, 8).Text = SalvageYear1
                FpSpread1.ActiveSheet.Cells(CellRow, 9).Text = UserCost2
                FpSpread1.ActiveSheet.Cells(CellRow, 10).Text = TotConstCost

                FpSpread1.ActiveSheet.Cells(CellRow, 11).Text = PresentWorthNoSalvage2

            ElseIf ConstructionCost3 = 2 Then
                ' Option M2 inputs for the current alternative; the rest of the branch repeats the
                ' M1 calculation.
                If NumAlternatives = 0 Then
                    NumWorkDay = Convert.ToSingle(A1M2NumWorkDaysTxt.Text)
                    UnitCost = Convert.ToSingle(A1M2UnitCostTxt.Text)
                    AnnualAdminCost = Convert.ToSingle(A1M2AdminTxt.Text)
                    TrafficDelayCost = Convert.ToSingle(A1M2TrafficTxt.Text)


                ElseIf NumAlternatives = 1 Then
                    NumWorkDay = Convert.ToSingle(A2M2NumWorkDaysTxt.Text)
                    UnitCost = Convert.ToSingle(A2M2UnitCostTxt.Text)
                    AnnualAdminCost = Convert.ToSingle(A2M2AdminTxt.Text)
                    TrafficDelayCost = Convert.ToSingle(A2M2TrafficTxt.Text)

                ElseIf NumAlternatives = 2 Then
                    NumWorkDay = Convert.ToSingle(A3M2NumWorkDaysTxt.Text)
                    UnitCost = Convert.ToSingle(A3M2UnitCostTxt.Text)
                    AnnualAdminCost = Convert.ToSingle(A3M2AdminTxt.Text)
                    TrafficDelayCost = Convert.ToSingle(A3M2TrafficTxt.Text)

                ElseIf NumAlternatives = 3 Then
                    NumWorkDay = Convert.ToSingle(A4M2NumWorkDaysTxt.Text)
                    UnitCost = Convert.ToSingle(A4M2UnitCostTxt.Text)
                    AnnualAdminCost = Convert.ToSingle(A4M2AdminTxt.Text)
                    TrafficDelayCost = Convert.ToSingle(A4M2TrafficTxt.Text)

                ElseIf NumAlternatives = 4 Then
                    NumWorkDay = Convert.ToSingle(A5M2NumWorkDaysTxt.Text)
                    UnitCost = Convert.ToSingle(A5M2UnitCostTxt.Text)
                    AnnualAdminCost = Convert.ToSingle(A5M2AdminTxt.Text)
                    TrafficDelayCost = Convert.ToSingle(A5M2TrafficTxt.Text)


                End If

                ConstructionCost2 = TotTreatArea * UnitCost
                UserCost2 = CalculateUserCost(DayOrNight, NumWorkDay, CellRow - 3)
                TotConstCost = AnnualAdminCost + TrafficDelayCost + ConstructionCost2 + UserCost2
                GrandTotalC1 = TotConstCost
                PresentWorthNoSalvage2 = GrandTotalC1 / ((1 + IntrestRate) ^ (CellRow - 3))


                FpSpread1.ActiveSheet.Cells(CellRow, 3).Text = NumWorkDay
                FpSpread1.ActiveSheet.Cells(CellRow, 4).Text = AnnualAdminCost
                FpSpread1.ActiveSheet.Cells(CellRow, 5).Text = TrafficDelayCost
                FpSpread1.ActiveSheet.Cells(CellRow, 6).Text = UnitCost
                FpSpread1.ActiveSheet.Cells(CellRow, 7).Text = ConstructionCost2

                SalvageYear1 = AnnualAdminCost + TrafficDelayCost + ConstructionCost2
                FpSpread1.ActiveSheet.Cells(CellRow, 8).Text = SalvageYear1
                FpSpread1.ActiveSheet.Cells(CellRow, 9).Text = UserCost2
                FpSpread1.ActiveSheet.Cells(CellRow, 10).Text = TotConstCost

                FpSpread1.ActiveSheet.Cells(CellRow, 11).Text = PresentWorthNoSalvage2


            ElseIf ConstructionCost3 = 3 Then
                ' Option M3 inputs for the current alternative; the calculation that follows is
                ' the same as for M1.
                If NumAlternatives = 0 Then
                    NumWorkDay = Convert.ToSingle(A1M3NumWorkDaysTxt.Text)
                    UnitCost = Convert.ToSingle(A1M3UnitCostTxt.Text)
                    AnnualAdminCost = Convert.ToSingle(A1M3AdminTxt.Text)
                    TrafficDelayCost = Convert.ToSingle(A1M3TrafficTxt.Text)

                ElseIf NumAlternatives = 1 Then
                    NumWorkDay = Convert.ToSingle(A2M3NumWorkDaysTxt.Text)
                    UnitCost = Convert.ToSingle(A2M3UnitCostTxt.Text)
                    AnnualAdminCost = Convert.ToSingle(A2M3AdminTxt.Text)
                    TrafficDelayCost = Convert.ToSingle(A2M3TrafficTxt.Text)

                ElseIf NumAlternatives = 2 Then
                    NumWorkDay = Convert.ToSingle(A3M3NumWorkDaysTxt.Text)
                    UnitCost = Convert.ToSingle(A3M3UnitCostTxt.Text)
                    AnnualAdminCost = Convert.ToSingle(A3M3AdminTxt.Text)
                    TrafficDelayCost = Convert.ToSingle(A3M3TrafficTxt.Text)

                ElseIf NumAlternatives = 3 Then
                    NumWorkDay = Convert.ToSingle(A4M3NumWorkDaysTxt.Text)
                    UnitCost = Convert.ToSingle(A4M3UnitCostTxt.Text)
                    AnnualAdminCost = Convert.ToSingle(A4M3AdminTxt.Text)
                    TrafficDelayCost = Convert.ToSingle(A4M3TrafficTxt.Text)

                ElseIf NumAlternatives = 4 Then
                    NumWorkDay = Convert.ToSingle(A5M3NumWorkDaysTxt.Text)
                    UnitCost = Convert.ToSingle(A5M3UnitCostTxt.Text)
                    AnnualAdminCost = Convert.ToSingle(A5M3AdminTxt.Text)
                    TrafficDelayCost = Convert.ToSingle(A5M3TrafficTxt.Text)


                End If

                ConstructionCost2 = TotTreatArea * UnitCost
                UserCost2 = CalculateUserCost(DayOrNight, NumWorkDay, CellRow - 3)
                TotConstCost = AnnualAdminCost + TrafficDelayCost + ConstructionCost2 + UserCost2
                GrandTotalC1 = TotConstCost
                PresentWorthNoSalvage2 = GrandTotalC1 / ((1 + IntrestRate) ^ (CellRow - 3))


                FpSpread1.ActiveSheet.Cells(CellRow, 3).Text = NumWorkDay
                FpSpread1.ActiveSheet.Cells(CellRow, 4).Text = AnnualAdminCost
                FpSpread1.ActiveSheet.Cells(CellRow, 5).Text = TrafficDelayCost
                FpSpread1.ActiveSheet.Cells(CellRow, 6).Text = UnitCost
                FpSpread1.ActiveSheet.Cells(CellRow, 7).Text = ConstructionCost2

                SalvageYear1 = AnnualAdminCost + TrafficDelayCost + ConstructionCost2
                FpSpread1.ActiveSheet.Cells(CellRow, 8).Text = SalvageYear1
                FpSpread1.ActiveSheet.Cells(CellRow, 9).Text = UserCost2
                FpSpread1.ActiveSheet.Cells(CellRow, 10).Text = TotConstCost

                FpSpread1.ActiveSheet.Cells(CellRow, 11).Text = PresentWorthNoSalvage2

            ElseIf ConstructionCost3 = 4 Then

                ' Option M4 inputs for the current alternative; the calculation that follows is
                ' the same as for M1.
                If NumAlternatives = 0 Then
                    NumWorkDay = Convert.ToSingle(A1M4NumWorkDaysTxt.Text)
                    UnitCost = Convert.ToSingle(A1M4UnitCostTxt.Text)
                    AnnualAdminCost = Convert.ToSingle(A1M4AdminTxt.Text)
                    TrafficDelayCost = Convert.ToSingle(A1M4TrafficTxt.Text)

                ElseIf NumAlternatives = 1 Then
                    NumWorkDay = Convert.ToSingle(A2M4NumWorkDaysTxt.Text)
                    UnitCost = Convert.ToSingle(A2M4UnitCostTxt.Text)
                    AnnualAdminCost = Convert.ToSingle(A2M4AdminTxt.Text)
                    TrafficDelayCost = Convert.ToSingle(A2M4TrafficTxt.Text)

                ElseIf NumAlternatives = 2 Then
                    NumWorkDay = Convert.ToSingle(A3M4NumWorkDaysTxt.Text)
                    UnitCost = Convert.ToSingle(A3M4UnitCostTxt.Text)
                    AnnualAdminCost = Convert.ToSingle(A3M4AdminTxt.Text)
                    TrafficDelayCost = Convert.ToSingle(A3M4TrafficTxt.Text)

                ElseIf NumAlternatives = 3 Then
                    NumWorkDay = Convert.ToSingle(A4M4NumWorkDaysTxt.Text)
                    UnitCost = Convert.ToSingle(A4M4UnitCostTxt.Text)
                    AnnualAdminCost = Convert.ToSingle(A4M4AdminTxt.Text)
                    TrafficDelayCost = Convert.ToSingle(A4M4TrafficTxt.Text)

                ElseIf NumAlternatives = 4 Then
                    NumWorkDay = Convert.ToSingle(A5M4NumWorkDaysTxt.Text)
                    UnitCost = Convert.ToSingle(A5M4UnitCostTxt.Text)
                    AnnualAdminCost = Convert.ToSingle(A5M4AdminTxt.Text)
                    TrafficDelayCost = Convert.ToSingle(A5M4TrafficTxt.Text)


                End If

                ConstructionCost2 = TotTreatArea * UnitCost
                UserCost2 = CalculateUserCost(DayOrNight, NumWorkDay, CellRow - 3)
                TotConstCost = AnnualAdminCost + TrafficDelayCost + ConstructionCost2 + UserCost2
                GrandTotalC1 = TotConstCost
                PresentWorthNoSalvage2 = GrandTotalC1 / ((1 + IntrestRate) ^ (CellRow - 3))


                FpSpread1.ActiveSheet.Cells(CellRow, 3).Text = NumWorkDay
                FpSpread1.ActiveSheet.Cells(CellRow, 4).Text = AnnualAdminCost
                FpSpread1.ActiveSheet.Cells(CellRow, 5).Text = TrafficDelayCost
                FpSpread1.ActiveSheet.Cells(CellRow, 6).Text = UnitCost
                FpSpread1.ActiveSheet.Cells(CellRow, 7).Text = ConstructionCost2

                SalvageYear1 = AnnualAdminCost + TrafficDelayCost + ConstructionCost2
                FpSpread1.ActiveSheet.Cells(CellRow, 8).Text = SalvageYear1
                FpSpread1.ActiveSheet.Cells(CellRow, 9).Text = UserCost2
                FpSpread1.ActiveSheet.Cells(CellRow, 10).Text = TotConstCost

                FpSpread1.ActiveSheet.Cells(CellRow, 11).Text = PresentWorthNoSalvage2

            ElseIf ConstructionCost3 = 5 Then

                ' Option M5 inputs for the current alternative; the calculation that follows is
                ' the same as for M1.
                If NumAlternatives = 0 Then
                    NumWorkDay = Convert.ToSingle(A1M5NumWorkDaysTxt.Text)
                    UnitCost = Convert.ToSingle(A1M5UnitCostTxt.Text)
                    AnnualAdminCost = Convert.ToSingle(A1M5AdminTxt.Text)
                    TrafficDelayCost = Convert.ToSingle(A1M5TrafficTxt.Text)

                ElseIf NumAlternatives = 1 Then
                    NumWorkDay = Convert.ToSingle(A2M5NumWorkDaysTxt.Text)
                    UnitCost = Convert.ToSingle(A2M5UnitCostTxt.Text)
                    AnnualAdminCost = Convert.ToSingle(A2M5AdminTxt.Text)
                    TrafficDelayCost = Convert.ToSingle(A2M5TrafficTxt.Text)

                ElseIf NumAlternatives = 2 Then
                    NumWorkDay = Convert.ToSingle(A3M5NumWorkDaysTxt.Text)
                    UnitCost = Convert.ToSingle(A3M5UnitCostTxt.Text)
                    AnnualAdminCost = Convert.ToSingle(A3M5AdminTxt.Text)
                    TrafficDelayCost = Convert.ToSingle(A3M5TrafficTxt.Text)

                ElseIf NumAlternatives = 3 Then
                    NumWorkDay = Convert.ToSingle(A4M5NumWorkDaysTxt.Text)
                    UnitCost = Convert.ToSingle(A4M5UnitCostTxt.Text)
                    AnnualAdminCost = Convert.ToSingle(A4M5AdminTxt.Text)
                    TrafficDelayCost = Convert.ToSingle(A4M5TrafficTxt.Text)

                ElseIf NumAlternatives = 4 Then
                    NumWorkDay = Convert.ToSingle(A5M5NumWorkDaysTxt.Text)
                    UnitCost = Convert.ToSingle(A5M5UnitCostTxt.Text)
                    AnnualAdminCost = Convert.ToSingle(A5M5AdminTxt.Text)
                    TrafficDelayCost = Convert.ToSingle(A5M5TrafficTxt.Text)

                End If

                ConstructionCost2 = TotTreatArea * UnitCost
                UserCost2 = CalculateUserCost(DayOrNight, NumWorkDay, CellRow - 3)
                TotConstCost = AnnualAdminCost + TrafficDelayCost + ConstructionCost2 + UserCost2
                GrandTotalC1 = TotConstCost
                PresentWorthNoSalvage2 = GrandTotalC1 / ((1 + IntrestRate) ^ (CellRow - 3))


                FpSpread1.ActiveSheet.Cells(CellRow, 3).Text = NumWorkDay
                FpSpread1.ActiveSheet.Cells(CellRow, 4).Text = AnnualAdminCost
                FpSpread1.ActiveSheet.Cells(CellRow, 5).Text = TrafficDelayCost
                FpSpread1.ActiveSheet.Cells(CellRow, 6).Text = UnitCost
                FpSpread1.ActiveSheet.Cells(CellRow, 7).Text = ConstructionCost2

                SalvageYear1 = AnnualAdminCost + TrafficDelayCost + ConstructionCost2
                FpSpread1.ActiveSheet.Cells(CellRow, 8).Text = SalvageYear1
                FpSpread1.ActiveSheet.Cells(CellRow, 9).Text = UserCost2
                FpSpread1.ActiveSheet.Cells(CellRow, 10).Text = TotConstCost

                FpSpread1.ActiveSheet.Cells(CellRow, 11).Text = PresentWorthNoSalvage2


            End If

        End If

        ' GrandTotalC1, PresentWorthNoSalvage2 and GrandTotalC2 are reused as accumulators, so
        ' they are reset here, after the row's own values have been written to the sheet.
        GrandTotalC1 = 0
        PresentWorthNoSalvage2 = 0
        GrandTotalC2 = 0
        ' The analysis period from PeriodCombo fixes how many rows are summed and where the total
        ' row sits. For example, a period of 20 sums rows 3 to 22 and writes the totals to row 24.
        SalvageYear = Convert.ToInt32(PeriodCombo.SelectedItem)

        ' CellRow is reused as the loop counter, since the clicked row has already been written.
        ' Year k reads sheet row k + 2 and is discounted by (1 + rate)^(k - 1).
        For CellRow = 1 To SalvageYear
            ' Convert.ToSingle of an empty cell Value (Nothing) gives 0, so blank years add
            ' nothing to the sums.
            GrandTotalC1 = GrandTotalC1 + (Convert.ToSingle(FpSpread1.ActiveSheet.Cells(2 + CellRow, 8).Value) / ((1 + IntrestRate) ^ (CellRow - 1)))
            PresentWorthNoSalvage2 = PresentWorthNoSalvage2 + (Convert.ToSingle(FpSpread1.ActiveSheet.Cells(2 + CellRow, 9).Value) / ((1 + IntrestRate) ^ (CellRow - 1)))
            ' Column 11 already holds present worths, so it is summed without discounting.
            GrandTotalC2 = GrandTotalC2 + (Convert.ToSingle(FpSpread1.ActiveSheet.Cells(2 + CellRow, 11).Value))
        Next

        ' Column 1 of the total row holds the salvage amount. Its Text is parsed, so it must be
        ' numeric, and it is added to the column 10 total below.
        SalvageRate = Convert.ToSingle(FpSpread1.ActiveSheet.Cells(4 + SalvageYear, 1).Text())

        ' Math.Round with 0 digits rounds midpoints to even, so 2.5 becomes 2 and 3.5 becomes 4.
        FpSpread1.ActiveSheet.Cells(4 + SalvageYear, 4).Text() = Math.Round((GrandTotalC1), 0)
        FpSpread1.ActiveSheet.Cells(4 + SalvageYear, 7).Text() = Math.Round((PresentWorthNoSalvage2), 0)
        ' The column 10 total is the sum of the stored row present worths plus the salvage amount,
        ' rounded to a whole number.
        FpSpread1.ActiveSheet.Cells(4 + SalvageYear, 10).Text() = Math.Round((GrandTotalC2 + SalvageRate), 0)

        ' The chart is redrawn on every click, after all cells and totals have been written, so it
        ' reflects the updated sheet.
        Call DrawCFDChart()
    End Sub

    ''' <summary>
    ''' Any mouse click on the combo marks the data as changed, even when the selection ends up the
    ''' same.
    ''' </summary>
    Private Sub NumAltCombo_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumAltCombo.MouseClick

        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Tab page 0 keeps its title. Pages 1 to 4 are titled A2 to A5 up to the chosen count, and the
    ''' rest get no title; the pages themselves are neither added nor removed.
    ''' </summary>
    Private Sub NumAltCombo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumAltCombo.TextChanged
        ' SelectedItem is an Object compared with an Integer at run time. A value outside 1 to 5
        ' leaves every title as it was; choosing 3 titles pages 1 and 2 as A2 and A3 and blanks
        ' pages 3 and 4.
        If NumAltCombo.SelectedItem = 1 Then
            TabControlAlternative.TabPages(1).Text = Nothing
            TabControlAlternative.TabPages(2).Text = Nothing
            TabControlAlternative.TabPages(3).Text = Nothing
            TabControlAlternative.TabPages(4).Text = Nothing
        ElseIf NumAltCombo.SelectedItem = 2 Then
            TabControlAlternative.TabPages(1).Text = "A2"
            TabControlAlternative.TabPages(2).Text = Nothing
            TabControlAlternative.TabPages(3).Text = Nothing
            TabControlAlternative.TabPages(4).Text = Nothing
        ElseIf NumAltCombo.SelectedItem = 3 Then
            TabControlAlternative.TabPages(1).Text = "A2"
            TabControlAlternative.TabPages(2).Text = "A3"
            TabControlAlternative.TabPages(3).Text = Nothing
            TabControlAlternative.TabPages(4).Text = Nothing
        ElseIf NumAltCombo.SelectedItem = 4 Then
            TabControlAlternative.TabPages(1).Text = "A2"
            TabControlAlternative.TabPages(2).Text = "A3"
            TabControlAlternative.TabPages(3).Text = "A4"
            TabControlAlternative.TabPages(4).Text = Nothing
        ElseIf NumAltCombo.SelectedItem = 5 Then
            TabControlAlternative.TabPages(1).Text = "A2"
            TabControlAlternative.TabPages(2).Text = "A3"
            TabControlAlternative.TabPages(3).Text = "A4"
            TabControlAlternative.TabPages(4).Text = "A5"
        End If
    End Sub
End Class
