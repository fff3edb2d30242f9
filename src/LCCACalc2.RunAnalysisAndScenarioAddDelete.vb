' Runs the cost analysis for the scenarios held in the shared lccaDetailedPlans table, and keeps
' that table in step as scenarios are added or deleted. The run handler totals each scenario's
' activity present values into lccaSummary and ranks scenarios by total. It then clears the
' previous output from the "LCCA" sheet of the open workbook form, inserts rows, and writes a
' ranked summary block followed by a detail block. Finally it saves and closes this form. The add
' and delete handlers keep CBScenario's items numbered 1 to n, keep txtProjectScenarios equal to
' that count, and refill the grid through PopulateDataGrid; every handler first requires
' CheckInput to pass.
Imports Microsoft.VisualBasic.Logging
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.CellTypes
Imports FarPoint.Win.Spread
Imports FarPoint.Win

Partial Public Class LCCACalc2
    Inherits System.Windows.Forms.Form

    Private Sub cmdRunLCCA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRunLCCA.Click

        ' Validation comes first, so the results sheet is left untouched when the project inputs
        ' are incomplete.
        If CheckInput() = False Then
            MessageBox.Show("All inputs in Project Information must be completed before analysis is performed." _
              , "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3)
            Exit Sub
        End If

        Dim LCCAResultsForm As TotalResults

        ' A child of Main whose caption starts with "Workbook" must be open before the run, since
        ' every sheet write goes through it; if several match, the last one found is used.
        For i As Integer = 0 To Main.MdiChildren.Count - 1
            If Mid(Main.MdiChildren(i).Text, 1, 8) = "Workbook" Then
                LCCAResultsForm = Main.MdiChildren(i)
            End If
        Next

        LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(5, 5).Value = ""

        ' lb draws all four sides and borders every data cell; tb, ltb, rtb and bb each draw a
        ' single side and mark the scenario column and the separator rows.
        Dim lb As New FarPoint.Win.LineBorder(Color.Black, 1, True, True, True, True)
        Dim tb As New FarPoint.Win.LineBorder(Color.Black, 1, True, False, False, False)
        Dim ltb As New FarPoint.Win.LineBorder(Color.Black, 1, False, False, True, False)
        Dim rtb As New FarPoint.Win.LineBorder(Color.Black, 1, False, True, False, False)
        Dim bb As New FarPoint.Win.LineBorder(Color.Black, 1, False, False, False, True)
        Dim bbt As New FarPoint.Win.LineBorder(Color.Black, 2, False, False, False, True)

        LCCAResultsForm.FpSpread1.BorderCollapse = FarPoint.Win.Spread.BorderCollapse.Collapse

        Dim strloc As String
        ' The sheet keeps its layout between runs, so old output is located by text markers in
        ' column 0. Summary data begins two rows below "SUMMARY", and DetStartRow sits three rows
        ' above "DETAILED CALCULATIONS", which makes DetStartRow + 7 the first detail data row.
        Dim NoRows As Integer = LCCAResultsForm.FpSpread1.Sheets("LCCA").RowCount
        Dim SumStartRow As Integer = 0
        Dim DetStartRow As Integer = 0
        For i As Integer = 0 To NoRows - 1
            strloc = LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(i, 0).Value
            If strloc = "SUMMARY" Then
                SumStartRow = i + 2
            ElseIf strloc = "DETAILED CALCULATIONS" Then
                DetStartRow = i - 3
            End If
        Next

        ' Each pass tests and removes the same row index, so later rows slide up into it; filled
        ' rows are deleted until one with an empty column 2 reaches that index. Detail rows go
        ' first because they lie below the summary, so SumStartRow and DetStartRow stay valid for
        ' the next loop.
        For i As Integer = DetStartRow + 7 To NoRows - 1
            If LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(DetStartRow + 7, 2).Value <> Nothing Then
                LCCAResultsForm.FpSpread1.Sheets("LCCA").Rows(DetStartRow + 7).Remove()
            End If
        Next
        ' Removes DetStartRow - SumStartRow + 1 rows at SumStartRow; e.g. SUMMARY at row 4 and
        ' DETAILED CALCULATIONS at row 12 give SumStartRow 6 and DetStartRow 9, so rows 6 to 9 are
        ' removed.
        For i As Integer = SumStartRow To DetStartRow
            LCCAResultsForm.FpSpread1.Sheets("LCCA").Rows(SumStartRow).Remove()
        Next

        LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(0, 1).Value = txtProjName.Text
        LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(0, 5).Value = txtProjNo.Text

        LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(2, 1).Value = txtAnalyst.Text

        LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(0, 9).Value = DateTime.Now.ToShortDateString()

        ' Percent entries are stored as fractions, e.g. a discount rate of "4" becomes 0.04;
        ' traffic growth below is handled the same way.
        LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(1, 9).Value = CDbl(txtDR.Text) / 100

        LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(1, 5).Value = txtProjLength.Text
        LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(2, 5).Value = txtNoLanes.Text
        LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(0, 11).Value = txtAADT.Text
        LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(1, 11).Value = CDbl(txtTrafficGrowth.Text) / 100
        LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(2, 11).Value = txtAnaPer.Text
        LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(3, 11).Value = txtStartYear.Text

        Dim laneMiles As Single
        ' Project length times lane count scales each activity's agency cost in the detail block;
        ' e.g. 2.5 and 4 give 10.
        laneMiles = CSng(txtProjLength.Text) * CSng(txtNoLanes.Text)

        ' Cell (2,9) is built in two steps, area and then time, giving text such as "Urban/Night";
        ' any time option other than day, night and 24h writes "Road closed".
        If rbUrban.Checked = True Then
            LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(2, 9).Value = "Urban/"
        Else
            LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(2, 9).Value = "Rural/"
        End If
        If rbDay.Checked = True Then
            LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(2, 9).Value = LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(2, 9).Value + "Day"
        ElseIf rbNight.Checked = True Then
            LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(2, 9).Value = LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(2, 9).Value + "Night"
        ElseIf rb24h.Checked = True Then
            LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(2, 9).Value = LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(2, 9).Value + "24h"
        Else
            LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(2, 9).Value = LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(2, 9).Value + "Road closed"
        End If

        LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(2, 11).Value = txtAnaPer.Text

        ' PCNumber comes from the scenario count text, which the add and delete handlers keep
        ' equal to CBScenario's item count.
        Dim PCNumber As Integer = CInt(txtProjectScenarios.Text)
        Dim NoAlternatives As Integer = 0
        Dim minPV As Single = 1.0 * 10 ^ 12

        ' ReDim without Preserve gives fresh elements, so each Rank starts at 0, which the ranking
        ' loop uses to spot unranked scenarios; index 0 of both arrays is outside the scenario
        ' loops.
        ReDim lccaSummary(0 To PCNumber)
        Dim lccaRankPV(0 To PCNumber) As Single

        For i As Integer = 1 To PCNumber
            Dim lccaPV As Single = 0
            Dim NoAct As Integer
            Dim SalvAge As Single = 0

            ' Sums PV over a scenario's activity slots up to the first slot whose PV is 0, which
            ' ends the count; e.g. PVs 100, 50, -10, 0 give NoAct 3 and a total of 140. Setting j
            ' to 50 lets the increment push it past the limit. The Salvage activity's EstServLife
            ' becomes the remaining life shown in the summary.
            Dim j As Integer = 1
            While j <= 50
                lccaPV = lccaPV + lccaDetailedPlans(i, j).PV
                If lccaDetailedPlans(i, j).Description = "Salvage" Then
                    SalvAge = lccaDetailedPlans(i, j).EstServLife
                End If

                If lccaDetailedPlans(i, j).PV = 0 Then
                    NoAct = j - 1

                    j = 50
                End If

                j = j + 1

            End While
            ' NoAlternatives totals activity rows across all scenarios and sizes the detail block.
            NoAlternatives = NoAlternatives + NoAct

            With lccaSummary(i)
                .Scenario = i
                .NoActivities = NoAct
                .TotalNetValue = lccaPV
                .RemainLife = SalvAge
            End With

            lccaRankPV(i) = lccaPV
            If lccaPV <= minPV Then
                minPV = lccaPV
            End If
        Next

        Dim rank As Integer = 1
        ' The sort covers element 0 too, which holds 0; when all totals are positive it sorts
        ' first, leaving positions 1 to PCNumber in ascending order, so rank 1 goes to the lowest
        ' total.
        Array.Sort(lccaRankPV)

        ' Setting j to PCNumber ends the inner loop at the first scenario not yet ranked whose
        ' total equals the i-th smallest value, so equal totals get consecutive ranks.
        For i As Integer = 1 To PCNumber
            For j As Integer = 1 To PCNumber
                If lccaSummary(j).TotalNetValue = lccaRankPV(i) AndAlso lccaSummary(j).Rank = 0 Then
                    lccaSummary(j).Rank = i
                    j = PCNumber
                End If
            Next
        Next

        ' One summary row per scenario is inserted at row 6, where summary data starts.
        For i As Integer = 1 To PCNumber
            Call LCCAResultsForm.FpSpread1.Sheets("LCCA").Rows(6).Add()
        Next

        ' The detail block needs one row per activity plus a gray separator after each scenario
        ' but the last; e.g. two scenarios with 4 and 3 activities need 7 + 1 = 8 rows. Row 12 +
        ' PCNumber is where detail data begins once the summary rows are in.
        For i As Integer = 1 To NoAlternatives + PCNumber - 1
            Call LCCAResultsForm.FpSpread1.Sheets("LCCA").Rows(12 + PCNumber).Add()
        Next

        ' Writes summary rows in rank order by searching for the scenario that holds each rank;
        ' the k loop writes only on k = 1, so a scenario with no activities gets no summary row.
        Dim SumRow As Integer = 6
        For i As Integer = 1 To PCNumber
            For j As Integer = 1 To PCNumber
                If lccaSummary(j).Rank = i Then
                    For k As Integer = 1 To lccaSummary(j).NoActivities
                        If k = 1 Then
                            LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 0).Value = lccaSummary(j).Scenario
                            ' Rounded to whole units and grouped, e.g. 1234567.8 shows as
                            ' "1,234,568".
                            LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 1).Value = Format(Math.Round(lccaSummary(j).TotalNetValue, 0), "#,###")
                            LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 2).Value = lccaSummary(j).Rank
                            LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 3).Value = lccaSummary(j).RemainLife

                            LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 0).Border = lb
                            LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 1).Border = lb
                            LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 2).Border = lb
                            LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 3).Border = lb

                            LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 0).HorizontalAlignment = CellHorizontalAlignment.Center
                            LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 1).HorizontalAlignment = CellHorizontalAlignment.Right
                            LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 2).HorizontalAlignment = CellHorizontalAlignment.Center
                            LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 3).HorizontalAlignment = CellHorizontalAlignment.Center

                            SumRow = SumRow + 1
                        End If
                    Next
                End If
            Next
        Next

        ' After PCNumber summary rows SumRow is 6 + PCNumber, so adding 6 lands on 12 + PCNumber,
        ' the index where the detail rows were inserted.
        SumRow = SumRow + 6
        Dim SumRow2 As Integer = SumRow
        ' Detail rows follow scenario number, not rank, and the scenario number appears in column
        ' 0 only on each scenario's first row.
        For i As Integer = 1 To PCNumber
            For k As Integer = 1 To lccaSummary(i).NoActivities
                If k = 1 Then
                    LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 0).Value = i
                End If
                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 1).Value = lccaDetailedPlans(i, k).Description
                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 2).Value = lccaDetailedPlans(i, k).Year
                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 3).Value = lccaDetailedPlans(i, k).EstServLife
                ' Agency cost is multiplied by the project's lane-miles, e.g. 50000 times 10 shows
                ' as "500,000".
                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 4).Value = Format(lccaDetailedPlans(i, k).AgCosts * laneMiles, "#,###")
                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 5).Value = Format(lccaDetailedPlans(i, k).AADT, "#,###")

                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 0).Border = tb
                If k = 1 Then
                    LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 0).Border = rtb
                End If
                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 1).Border = lb
                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 2).Border = lb
                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 3).Border = lb
                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 4).Border = lb
                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 5).Border = lb

                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 0).HorizontalAlignment = CellHorizontalAlignment.Center
                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 1).HorizontalAlignment = CellHorizontalAlignment.Left
                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 2).HorizontalAlignment = CellHorizontalAlignment.Center
                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 3).HorizontalAlignment = CellHorizontalAlignment.Center
                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 4).HorizontalAlignment = CellHorizontalAlignment.Right
                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 5).HorizontalAlignment = CellHorizontalAlignment.Center

                ' Salvage rows leave columns 6 to 9 empty and close column 0 with the single-side
                ' bb border; the borders and alignment below still apply to columns 6 to 10 on
                ' every row.
                If lccaDetailedPlans(i, k).Description <> "Salvage" Then
                    LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 6).Value = lccaDetailedPlans(i, k).LaneMile
                    LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 7).Value = lccaDetailedPlans(i, k).ConstrDays
                    LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 8).Value = Format(lccaDetailedPlans(i, k).UserCosts, "#,###")
                    LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 9).Value = Format(lccaDetailedPlans(i, k).AnnualMaint, "#,###")

                    LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 6).Border = lb
                    LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 7).Border = lb
                    LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 8).Border = lb
                    LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 9).Border = lb

                    LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 6).HorizontalAlignment = CellHorizontalAlignment.Center
                    LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 7).HorizontalAlignment = CellHorizontalAlignment.Center
                    LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 8).HorizontalAlignment = CellHorizontalAlignment.Right
                    LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 9).HorizontalAlignment = CellHorizontalAlignment.Right
                Else
                    LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 0).Border = bb
                End If
                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 10).Value = Format(lccaDetailedPlans(i, k).PV, "#,###")

                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 6).Border = lb
                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 7).Border = lb
                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 8).Border = lb
                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 9).Border = lb
                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 10).Border = lb

                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 6).HorizontalAlignment = CellHorizontalAlignment.Center
                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 7).HorizontalAlignment = CellHorizontalAlignment.Center
                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 8).HorizontalAlignment = CellHorizontalAlignment.Right
                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 9).HorizontalAlignment = CellHorizontalAlignment.Right
                LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 10).HorizontalAlignment = CellHorizontalAlignment.Right



                SumRow = SumRow + 1

                ' After the Salvage row of every scenario but the last, a short gray separator row
                ' is written. Its hidden "9999" keeps column 2 non-empty, so the cleanup loop at
                ' the start of the next run, which deletes rows while column 2 is filled, removes
                ' separators along with activity rows.
                If i < PCNumber Then
                    If lccaDetailedPlans(i, k).Description = "Salvage" Then
                        For l As Integer = 0 To 10
                            LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, l).BackColor = Color.LightGray
                        Next
                        LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 2).Value = "9999"

                        LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 2).ForeColor = Color.LightGray
                        LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 10).Border = ltb

                        Dim RowHeight As Integer = LCCAResultsForm.FpSpread1.Sheets("LCCA").Rows(SumRow).Height
                        LCCAResultsForm.FpSpread1.Sheets("LCCA").Rows(SumRow).Height = 10
                        SumRow = SumRow + 1
                    End If
                End If
            Next
        Next

        SumRow = SumRow2
        For i As Integer = 1 To PCNumber
            For k As Integer = 1 To lccaSummary(i).NoActivities
                If LCCAResultsForm.FpSpread1.Sheets("LCCA").Cells(SumRow, 1).Value = "Salvage" Then
                End If

                SumRow = SumRow + 1
            Next
        Next

        ' Shows the results form maximized, with the sheet at index 4 active.
        LCCAResultsForm.Show()
        LCCAResultsForm.WindowState = FormWindowState.Maximized

        LCCAResultsForm.FpSpread1.Select()
        LCCAResultsForm.FpSpread1.ActiveSheetIndex = 4
        LCCAResultsForm.BringToFront()

        'Update Database
        Main.SaveDataAllModules()
        Me.Close()
    End Sub

   

    ''' <summary>
    ''' Appends scenario n + 1 to CBScenario, which relies on the items being numbered 1 to n in
    ''' order, then selects it and loads its grid through PopulateDataGrid.
    ''' </summary>
    Private Sub cmdAddScenario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddScenario.Click
        If CheckInput() = False Then
            MessageBox.Show("All inputs in Project Information must be completed." _
              , "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3)
            Exit Sub
        End If

        Dim pcNum As Integer = CBScenario.Items.Count
        ' pcNum - 1 + 1 equals pcNum, so the new number goes after the last item; with three
        ' scenarios, 4 is inserted at index 3.
        CBScenario.Items.Insert(pcNum - 1 + 1, pcNum + 1)

        CBScenario.SelectedIndex = pcNum - 1 + 1

        Dim PlanNo As Integer = CBScenario.SelectedItem
        ' The text is converted implicitly for the addition, so "3" becomes 4.
        txtProjectScenarios.Text = txtProjectScenarios.Text + 1

        PopulateDataGrid(PlanNo)
    End Sub

    ''' <summary>
    ''' Clears the selected scenario in lccaDetailedPlans, shifts any later scenarios down one
    ''' number so numbering stays contiguous, and drops the highest number from CBScenario.
    ''' </summary>
    Private Sub cmdDeleteScenario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteScenario.Click

        If CheckInput() = False Then
            MessageBox.Show("All inputs in Project Information must be completed." _
              , "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3)
            Exit Sub
        End If

        Dim pcNum As Integer = CBScenario.Items.Count
        ' strMbr is the selected scenario number; it equals the item count only when the last
        ' scenario is selected.
        Dim strMbr As Integer = CBScenario.SelectedItem

        Dim lastPlan As Boolean

        If strMbr = pcNum Then
            lastPlan = True
        End If

        Dim NoAct As Integer
        ' Counts activities up to the first empty description; in VB an empty string compares
        ' equal to Nothing, so either one ends the count, and setting j to 50 stops the loop. Only
        ' that many slots are cleared below.
        For j As Integer = 1 To 50
            If lccaDetailedPlans(strMbr, j).Description = Nothing Then
                NoAct = j - 1
                j = 50
            End If
        Next
        For k As Integer = 1 To NoAct
            lccaDetailedPlans(strMbr, k).Description = Nothing
            lccaDetailedPlans(strMbr, k).Year = 0
            lccaDetailedPlans(strMbr, k).EstServLife = 0
            lccaDetailedPlans(strMbr, k).AgCosts = 0
            lccaDetailedPlans(strMbr, k).AADT = 0
            lccaDetailedPlans(strMbr, k).WorkPeriod = 0
            lccaDetailedPlans(strMbr, k).LaneMile = 0
            lccaDetailedPlans(strMbr, k).ConstrDays = 0
            lccaDetailedPlans(strMbr, k).UserCosts = 0
            lccaDetailedPlans(strMbr, k).AnnualMaint = 0
            lccaDetailedPlans(strMbr, k).PV = 0
        Next

        If lastPlan = True Then
            CBScenario.Items.Remove(strMbr)
            pcNum = CBScenario.Items.Count
            ' If scenarios remain, the new last scenario is selected and shown. Otherwise scenario
            ' 1 is added back, so the list never stays empty.
            If pcNum >= 1 Then
                CBScenario.SelectedIndex = pcNum - 1
                strMbr = CBScenario.SelectedItem
            Else
                CBScenario.Items.Insert(pcNum - 1 + 1, pcNum + 1)

                CBScenario.SelectedIndex = pcNum - 1 + 1
                strMbr = CBScenario.SelectedItem
            End If
        Else
            ' The list loses its highest number rather than strMbr, because each later scenario
            ' moves down one slot and takes the lower number; e.g. deleting 2 of 4 copies 3 into 2
            ' and 4 into 3, then empties 4.
            CBScenario.Items.Remove(pcNum)
            For i As Integer = 1 To pcNum - strMbr
                For j As Integer = 1 To 50
                    ' The copy length runs until both source and destination rows are empty, so a
                    ' shorter scenario moved onto a longer one still overwrites all of the
                    ' destination's old rows, using the source's empty rows.
                    If lccaDetailedPlans(strMbr + i, j).Description = Nothing And lccaDetailedPlans(strMbr + i - 1, j).Description = Nothing Then
                        NoAct = j - 1
                        j = 50
                    End If
                Next
                For j As Integer = 1 To NoAct
                    lccaDetailedPlans(strMbr + i - 1, j).Description = lccaDetailedPlans(strMbr + i, j).Description
                    lccaDetailedPlans(strMbr + i - 1, j).Year = lccaDetailedPlans(strMbr + i, j).Year
                    lccaDetailedPlans(strMbr + i - 1, j).EstServLife = lccaDetailedPlans(strMbr + i, j).EstServLife
                    lccaDetailedPlans(strMbr + i - 1, j).AgCosts = lccaDetailedPlans(strMbr + i, j).AgCosts
                    lccaDetailedPlans(strMbr + i - 1, j).AADT = lccaDetailedPlans(strMbr + i, j).AADT
                    lccaDetailedPlans(strMbr + i - 1, j).WorkPeriod = lccaDetailedPlans(strMbr + i, j).WorkPeriod
                    lccaDetailedPlans(strMbr + i - 1, j).LaneMile = lccaDetailedPlans(strMbr + i, j).LaneMile
                    lccaDetailedPlans(strMbr + i - 1, j).ConstrDays = lccaDetailedPlans(strMbr + i, j).ConstrDays
                    lccaDetailedPlans(strMbr + i - 1, j).UserCosts = lccaDetailedPlans(strMbr + i, j).UserCosts
                    lccaDetailedPlans(strMbr + i - 1, j).AnnualMaint = lccaDetailedPlans(strMbr + i, j).AnnualMaint
                    lccaDetailedPlans(strMbr + i - 1, j).PV = lccaDetailedPlans(strMbr + i, j).PV
                Next
            Next
            ' The old last slot, now past the end, is left empty.
            For j As Integer = 1 To 50
                lccaDetailedPlans(pcNum, j) = Nothing
            Next
        End If
        ' In the non-last case strMbr keeps its number and now shows the scenario that moved into
        ' that slot.
        txtProjectScenarios.Text = CBScenario.Items.Count
        PopulateDataGrid(strMbr)

    End Sub

End Class
