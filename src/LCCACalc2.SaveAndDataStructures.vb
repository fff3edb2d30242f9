' Writes this form's project inputs into the "LCCA" sheet of the open workbook window and rebuilds
' that sheet's summary and detailed tables from the activity data. The save handler first checks
' the inputs and finds the TotalResults child window. It then removes rows left by an earlier save
' and fills the header cells. Next it totals each alternative's present values from
' lccaDetailedPlans into lccaSummary and ranks the alternatives by total. It then inserts and
' formats one summary row per alternative, followed by one detail row per activity. Finally it
' shows the workbook, calls Main.SaveDataAllModules and closes the form; the two structures hold
' one activity row and one alternative's summary.
Partial Public Class LCCACalc2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs the whole rebuild only when CheckInput passes. Every row offset used below (6, 12 + k1,
    ''' r1 + 6) depends on the heading rows found in column 0 and on the rows this method inserts,
    ''' so a change to the sheet layout means changing these offsets together.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim W As TotalResults
        Dim j As Integer
        Dim d As Integer
        Dim Activities As Integer
        Dim remain_life As Single
        Dim min_cost As Single
        Dim a As Integer
        Dim lowrow As Integer
        Dim highrow As Integer
        Dim sequence As Integer
        Dim b As Integer
        Dim c As Integer
        Dim d1 As Integer
        Dim npv As Single
        Dim rank_array(1) As Single
        Dim ranknum As Integer
        Dim noactivity As Integer
        Dim lineBorder1 As FarPoint.Win.LineBorder               'Lines to format Spreadsheets
        Dim lineBorder2 As FarPoint.Win.LineBorder
        Dim lineBorder3 As FarPoint.Win.LineBorder
        Dim lineBorder4 As FarPoint.Win.LineBorder
        Dim lineBorder5 As FarPoint.Win.LineBorder
        Dim lineBorder6 As FarPoint.Win.LineBorder
        Dim type As String
        Dim stretch As Integer
        Dim constrdays As Integer
        Dim cars As Integer
        Dim trucks As Integer
        Dim users As Integer
        Dim ag As Single
        Dim Row As Integer
        Dim seconds As Date
        Dim capflag As Boolean
        Dim rowsdeleted As Integer ' number of extra rows (due to salvage inputs) that are deleted
        Dim b1 As Integer 'number of alternatives
        Dim LCCA_Summary() As LCCA_Project
        Dim temp_row As Integer
        Dim w1 As Integer 'for loop counter
        Dim rownum As Integer 'rownumber
        Dim capcounter As Integer 'counter for the number of capital activities

        Dim temp_avnoact As Integer

        Dim j1 As Integer 'number of activities in a scenario
        Dim i1 As Integer 'number of scenarios and activities
        Dim r1 As Integer 'row counter
        Dim c1 As Integer 'column counter
        Dim k1 As Integer 'number of alternatives
        Dim arraysize As Integer
        Dim L As Integer 'number of activity codes
        Dim color As Color

        Dim counter As Integer 'Number of entries in alternatives array

        If Not CheckInput() Then
            MessageBox.Show("All inputs in Project Information must be completed " & _
                            "before the project is saved.", "Information", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation, _
                            MessageBoxDefaultButton.Button3)
        Else
            Dim i As Integer
            ' Every MDI child is checked, and the last one whose caption starts with "Workbook"
            ' becomes W. If none matches, W stays Nothing and the first sheet access below throws.
            Dim count1 As Integer = (Main.MdiChildren.Count - 1)
            For d = 0 To count1
                If Mid(Main.MdiChildren(d).Text, 1, 8) = "Workbook" Then     'check which open document is the current worksheet
                    W = DirectCast(Main.MdiChildren(d), TotalResults)   'identify that worksheet
                End If
            Next

            W.FpSpread1.Sheets("LCCA").Cells(5, 5).Value = "INCOMPLETE ANALYSIS"

            'define linebord variables used to format cells/columns, etc
            lineBorder1 = New FarPoint.Win.LineBorder(Color.Black, 1, True, True, True, True)     'Border around a cell
            lineBorder2 = New FarPoint.Win.LineBorder(Color.Black, 1, True, False, False, False)  'used to create solid line on top of column
            lineBorder3 = New FarPoint.Win.LineBorder(Color.Black, 1, False, False, True, False)  'used to create solid line on bottom of two rows prior to "Salvage" columns
            lineBorder4 = New FarPoint.Win.LineBorder(Color.Black, 1, False, True, False, False)  'used to create solid line on bottom of column in section of Alternative tables
            lineBorder5 = New FarPoint.Win.LineBorder(Color.Black, 1, False, False, False, True)  'used to create solid line on bottom of column in section of Alternative tables
            lineBorder6 = New FarPoint.Win.LineBorder(Color.Black, 2, False, False, False, True)
            W.FpSpread1.BorderCollapse = CType(0, FarPoint.Win.Spread.BorderCollapse)

            'define variables
            highrow = W.FpSpread1.Sheets("LCCA").RowCount

            lowrow = 0

            'highest row of data area
            rowsdeleted = 0

            ' Finds the heading rows from the earlier layout. lowrow becomes two rows below
            ' "SUMMARY" and rowsdeleted becomes three rows above "DETAILED CALCULATIONS". A
            ' heading that is not found leaves its value at 0.
            For c = 0 To (highrow - 1)
                type = W.FpSpread1.Sheets("LCCA").Cells(c, 0).Value
                If type = "SUMMARY" Then
                    lowrow = c + 2
                ElseIf type = "DETAILED CALCULATIONS" Then
                    rowsdeleted = c - 3
                End If
            Next c


            ' The loop count is fixed from highrow, which was read before any removal. Each
            ' removal shifts the later rows up, so the same index rowsdeleted + 7 is tested on
            ' every pass, and rows there are removed while column 2 holds a value.
            For j = (rowsdeleted + 7) To (highrow - 1)             'remove rows which were added erroneously due to focus issues
                If W.FpSpread1.Sheets("LCCA").Cells((rowsdeleted + 7), 2).Value <> Nothing Then
                    W.FpSpread1.Sheets("LCCA").Rows((rowsdeleted + 7)).Remove()
                End If
            Next j

            ' Removes the old summary rows by deleting at lowrow repeatedly. For example, with
            ' SUMMARY at row 4 and DETAILED CALCULATIONS at row 15, lowrow is 6 and rowsdeleted is
            ' 12, so seven rows are removed. This loop runs after the detail-area removal, so that
            ' loop's index was still valid when it ran.
            For c = lowrow To rowsdeleted
                W.FpSpread1.Sheets("LCCA").Rows(lowrow).Remove()
            Next

            'Project Info
            W.FpSpread1.Sheets("LCCA").Cells(0, 1).Value = txtProjName.Text
            W.FpSpread1.Sheets("LCCA").Cells(0, 5).Value = txtProjNo.Text
            W.FpSpread1.Sheets("LCCA").Cells(2, 1).Value = txtAnalyst.Text
            W.FpSpread1.Sheets("LCCA").Cells(0, 9).Value = DateTime.Now.ToShortDateString
            ' Percent text is stored as a fraction, so "4" becomes 0.04. CDbl throws on text that
            ' is not numeric.
            W.FpSpread1.Sheets("LCCA").Cells(1, 9).Value = (CDbl(txtDR.Text) / 100)
            W.FpSpread1.Sheets("LCCA").Cells(1, 5).Value = txtProjLength.Text
            W.FpSpread1.Sheets("LCCA").Cells(2, 5).Value = txtNoLanes.Text
            W.FpSpread1.Sheets("LCCA").Cells(0, 11).Value = txtAADT.Text
            W.FpSpread1.Sheets("LCCA").Cells(1, 11).Value = CDbl(txtTrafficGrowth.Text) / 100
            W.FpSpread1.Sheets("LCCA").Cells(2, 11).Value = txtAnaPer.Text
            W.FpSpread1.Sheets("LCCA").Cells(3, 11).Value = txtStartYear.Text

            ' Length times lanes becomes the multiplier applied to each activity's AgCosts in the
            ' detail table. For example, 2.5 and 4 give 10.
            ag = CSng(txtProjLength.Text) * CSng(txtNoLanes.Text)

            ' Cell (2,9) is built in two steps: the area prefix, then the work period. For
            ' example, Urban and Night give "Urban/Night". If none of Day, Night or 24h is
            ' checked, "Road closed" is appended.
            capflag = rbUrban.Checked
            If capflag = True Then
                W.FpSpread1.Sheets("LCCA").Cells(2, 9).Value = "Urban/"
            Else
                W.FpSpread1.Sheets("LCCA").Cells(2, 9).Value = "Rural/"
            End If

            'Daytime, Nighttime or 24 hour construction?
            capflag = rbDay.Checked
            If capflag = True Then
                W.FpSpread1.Sheets("LCCA").Cells(2, 9).Value = W.FpSpread1.Sheets("LCCA").Cells(2, 9).Value + "Day"
            Else
                capflag = rbNight.Checked
                If capflag = True Then
                    W.FpSpread1.Sheets("LCCA").Cells(2, 9).Value = W.FpSpread1.Sheets("LCCA").Cells(2, 9).Value + "Night"
                Else
                    capflag = rb24h.Checked
                    If capflag = True Then
                        W.FpSpread1.Sheets("LCCA").Cells(2, 9).Value = W.FpSpread1.Sheets("LCCA").Cells(2, 9).Value + "24h"
                    Else
                        W.FpSpread1.Sheets("LCCA").Cells(2, 9).Value = W.FpSpread1.Sheets("LCCA").Cells(2, 9).Value + "Road closed"
                    End If
                End If
            End If

            W.FpSpread1.Sheets("LCCA").Cells(2, 11).Value = txtAnaPer.Text

            'End of Project Info

            'Summary Table

            k1 = CInt(txtProjectScenarios.Text)
            i1 = 0

            'assign initial value to a number that would never be exceeded
            min_cost = 1000000000000

            ' ReDim without Preserve gives fresh default elements, so every Rank starts at 0,
            ' which the ranking loop reads as not yet ranked. Both arrays run from 0 to k1, and
            ' only indexes 1 to k1 are filled.
            ReDim lccaSummary(k1) 'makes the project summary record for each scenario
            ' Slot 0 is never filled and stays 0. After the sort, when every total is positive,
            ' that zero stays first and the k1 totals fill slots 1 to k1 in ascending order.
            ReDim rank_array(k1) 'establishes rank array to correspond to number of scenarios


            For b1 = 1 To k1
                npv = 0
                remain_life = 0
                j1 = 1
                ' Reads up to 50 activity rows per alternative. The first row with PV exactly 0
                ' ends the list, and Activities counts the rows before it. For example, PVs of
                ' 100, 50, -20 (Salvage) and 0 give npv = 130 and Activities = 3. If no zero PV
                ' appears in 50 rows, Activities keeps the value from the previous alternative,
                ' which is 0 for the first.
                Do While j1 <= 50

                    npv = npv + lccaDetailedPlans(b1, j1).PV

                    If lccaDetailedPlans(b1, j1).Description = "Salvage" Then
                        ' If an alternative has more than one Salvage row, the last one read sets
                        ' RemainLife.
                        remain_life = lccaDetailedPlans(b1, j1).EstServLife 'assign estimated service life to new value
                    End If
                    If lccaDetailedPlans(b1, j1).PV = 0 Then
                        Activities = j1 - 1
                        ' Setting j1 to 50 lets the increment below take it to 51, which ends the
                        ' Do While.
                        j1 = 50
                    End If

                    j1 = j1 + 1
                Loop

                ' i1 accumulates the activity rows of all alternatives, which sizes the
                ' detail-table row insertion below.
                i1 = i1 + Activities

                With lccaSummary(b1)
                    .Scenario = b1
                    .NoActivities = Activities
                    .TotalNetValue = npv
                    .RemainLife = remain_life
                End With

                rank_array(b1) = npv
                If npv <= min_cost Then
                    min_cost = npv
                End If
            Next b1

            'the following code sorts the array of total costs, then the sheet is resorted from there

            i = 1

            ' Sorts in ascending order, so rank 1 goes to the lowest total present value.
            Array.Sort(rank_array)

            ' TotalNetValue was copied from the same Single npv, so the equality test matches
            ' exactly. Setting ranknum to k1 stops at the first match not yet ranked, so equal
            ' totals get consecutive ranks in alternative order.
            For j = 1 To k1
                For ranknum = 1 To k1
                    If lccaSummary(ranknum).TotalNetValue = rank_array(j) AndAlso lccaSummary(ranknum).Rank = 0 Then
                        lccaSummary(ranknum).Rank = j
                        ranknum = k1
                    End If
                Next
            Next

            For j = 1 To k1
                ' Each Add inserts at row 6 and pushes the existing rows down, giving one empty
                ' summary row per alternative.
                W.FpSpread1.Sheets("LCCA").Rows(6).Add()

            Next j

            For j = 1 To (i1 + k1 - 1)
                ' Inserts one row per activity plus one separator row after each alternative
                ' except the last. Row 12 + k1 accounts for the k1 rows just added above. For
                ' example, three alternatives with 4, 3 and 5 activities give 12 + 2 = 14 rows
                ' inserted at row 15.
                W.FpSpread1.Sheets("LCCA").Rows((12 + k1)).Add()

            Next j

            r1 = 6
            ' Writes the rows in rank order, so row 6 holds the rank 1 alternative. Only the b = 1
            ' pass writes anything, so an alternative with at least one activity gets exactly one
            ' row and one with zero activities gets none.
            For j = 1 To k1        'add summary information for each alternative to the first table
                For aa = 1 To k1
                    If lccaSummary(aa).Rank = j Then        'To do this, identify the row that corresponds to that alternative
                        'the "Rank" column shows the total cost  rank number for each Alternative
                        'the corresponding Alternative number is that associated with it
                        For b = 1 To lccaSummary(aa).NoActivities
                            If b = 1 Then
                                W.FpSpread1.Sheets("LCCA").Cells(r1, 0).Value = lccaSummary(aa).Scenario
                                ' Rounds to whole units and adds group separators, so 1234567.6
                                ' shows as "1,234,568". The "#,###" format shows zero as empty
                                ' text.
                                W.FpSpread1.Sheets("LCCA").Cells(r1, 1).Value = Format(Math.Round(lccaSummary(aa).TotalNetValue, 0), "#,###")  'Alternative cost
                                W.FpSpread1.Sheets("LCCA").Cells(r1, 2).Value = lccaSummary(aa).Rank
                                W.FpSpread1.Sheets("LCCA").Cells(r1, 3).Value = lccaSummary(aa).RemainLife
                                W.FpSpread1.Sheets("LCCA").Cells(r1, 0).Border = lineBorder1
                                W.FpSpread1.Sheets("LCCA").Cells(r1, 1).Border = lineBorder1
                                W.FpSpread1.Sheets("LCCA").Cells(r1, 2).Border = lineBorder1
                                W.FpSpread1.Sheets("LCCA").Cells(r1, 3).Border = lineBorder1
                                W.FpSpread1.Sheets("LCCA").Cells(r1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                                W.FpSpread1.Sheets("LCCA").Cells(r1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                                W.FpSpread1.Sheets("LCCA").Cells(r1, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                                W.FpSpread1.Sheets("LCCA").Cells(r1, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                                r1 = r1 + 1
                            End If
                        Next b
                    End If

                Next aa
            Next j

            ' Leaves six rows between the last summary row and the first detail row. temp_row
            ' keeps that starting row for the pass further down.
            r1 = r1 + 6
            temp_row = r1

            ' Detail rows follow alternative number j, not rank, and j is written in column 0 only
            ' on each alternative's first row.
            For j = 1 To k1
                For b = 1 To lccaSummary(j).NoActivities
                    If b = 1 Then         'The 1st activity (in the specific alternative) gets the Alternative #
                        'This is the # that corresponds to the total cost rank number (i.e. Alternative #1 - lowest total cost, etc)
                        W.FpSpread1.Sheets("LCCA").Cells(r1, 0).Value = j
                    End If
                    W.FpSpread1.Sheets("LCCA").Cells(r1, 1).Value = lccaDetailedPlans(j, b).Description
                    W.FpSpread1.Sheets("LCCA").Cells(r1, 2).Value = lccaDetailedPlans(j, b).Year
                    W.FpSpread1.Sheets("LCCA").Cells(r1, 3).Value = lccaDetailedPlans(j, b).EstServLife
                    ' Agency cost is scaled by ag. For example, 5000 times 10 shows as "50,000".
                    W.FpSpread1.Sheets("LCCA").Cells(r1, 4).Value = Format((lccaDetailedPlans(j, b).AgCosts) * ag, "#,###")
                    W.FpSpread1.Sheets("LCCA").Cells(r1, 5).Value = Format(lccaDetailedPlans(j, b).AADT, "#,###")
                    W.FpSpread1.Sheets("LCCA").Cells(r1, 0).Border = lineBorder2

                    If b = 1 Then
                        W.FpSpread1.Sheets("LCCA").Cells(r1, 0).Border = lineBorder4
                    End If

                    W.FpSpread1.Sheets("LCCA").Cells(r1, 1).Border = lineBorder1
                    W.FpSpread1.Sheets("LCCA").Cells(r1, 2).Border = lineBorder1
                    W.FpSpread1.Sheets("LCCA").Cells(r1, 3).Border = lineBorder1
                    W.FpSpread1.Sheets("LCCA").Cells(r1, 4).Border = lineBorder1
                    W.FpSpread1.Sheets("LCCA").Cells(r1, 5).Border = lineBorder1
                    W.FpSpread1.Sheets("LCCA").Cells(r1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                    W.FpSpread1.Sheets("LCCA").Cells(r1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                    W.FpSpread1.Sheets("LCCA").Cells(r1, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                    W.FpSpread1.Sheets("LCCA").Cells(r1, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                    W.FpSpread1.Sheets("LCCA").Cells(r1, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                    W.FpSpread1.Sheets("LCCA").Cells(r1, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

                    ' Salvage rows leave columns 6 to 9 empty, and their column 0 gets lineBorder5
                    ' in place of lineBorder2.
                    If lccaDetailedPlans(j, b).Description <> "Salvage" Then
                        W.FpSpread1.Sheets("LCCA").Cells(r1, 6).Value = lccaDetailedPlans(j, b).LaneMile
                        W.FpSpread1.Sheets("LCCA").Cells(r1, 7).Value = lccaDetailedPlans(j, b).ConstrDays
                        W.FpSpread1.Sheets("LCCA").Cells(r1, 8).Value = Format(lccaDetailedPlans(j, b).UserCosts, "#,###")
                        W.FpSpread1.Sheets("LCCA").Cells(r1, 9).Value = Format(lccaDetailedPlans(j, b).AnnualMaint, "#,###")
                        W.FpSpread1.Sheets("LCCA").Cells(r1, 6).Border = lineBorder1
                        W.FpSpread1.Sheets("LCCA").Cells(r1, 7).Border = lineBorder1
                        W.FpSpread1.Sheets("LCCA").Cells(r1, 8).Border = lineBorder1
                        W.FpSpread1.Sheets("LCCA").Cells(r1, 9).Border = lineBorder1
                        W.FpSpread1.Sheets("LCCA").Cells(r1, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                        W.FpSpread1.Sheets("LCCA").Cells(r1, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                        W.FpSpread1.Sheets("LCCA").Cells(r1, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                        W.FpSpread1.Sheets("LCCA").Cells(r1, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                    Else
                        W.FpSpread1.Sheets("LCCA").Cells(r1, 0).Border = lineBorder5
                    End If

                    W.FpSpread1.Sheets("LCCA").Cells(r1, 10).Value = Format(lccaDetailedPlans(j, b).PV, "#,###")
                    ' These borders and alignments on columns 6 to 10 apply to every row, Salvage
                    ' included, and replace those set in the branch above.
                    W.FpSpread1.Sheets("LCCA").Cells(r1, 6).Border = lineBorder1
                    W.FpSpread1.Sheets("LCCA").Cells(r1, 7).Border = lineBorder1
                    W.FpSpread1.Sheets("LCCA").Cells(r1, 8).Border = lineBorder1
                    W.FpSpread1.Sheets("LCCA").Cells(r1, 9).Border = lineBorder1
                    W.FpSpread1.Sheets("LCCA").Cells(r1, 10).Border = lineBorder1

                    W.FpSpread1.Sheets("LCCA").Cells(r1, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                    W.FpSpread1.Sheets("LCCA").Cells(r1, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                    W.FpSpread1.Sheets("LCCA").Cells(r1, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                    W.FpSpread1.Sheets("LCCA").Cells(r1, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                    W.FpSpread1.Sheets("LCCA").Cells(r1, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                    r1 = r1 + 1

                    ' A gray, 10-unit-high separator row follows the Salvage row of every
                    ' alternative except the last. These rows use the extra k1 - 1 rows inserted
                    ' earlier.
                    If j < k1 Then             'this adds a separation line between alternatives
                        If lccaDetailedPlans(j, b).Description = "Salvage" Then
                            For counter = 0 To 10
                                W.FpSpread1.Sheets("LCCA").Cells(r1, counter).BackColor = Color.LightGray
                            Next
                            ' The value is drawn in the same light gray as the row background.
                            W.FpSpread1.Sheets("LCCA").Cells(r1, 2).Value = "9999"
                            W.FpSpread1.Sheets("LCCA").Cells(r1, 2).ForeColor = Color.LightGray
                            W.FpSpread1.Sheets("LCCA").Cells(r1, 10).Border = lineBorder3
                            rownum = CInt(W.FpSpread1.Sheets("LCCA").Rows(r1).Height)
                            W.FpSpread1.Sheets("LCCA").Rows(r1).Height = 10

                            r1 = r1 + 1
                        End If
                    End If
                Next b
            Next j

            r1 = temp_row
            For j = 1 To k1
                For b = 1 To lccaSummary(j).NoActivities
                    If W.FpSpread1.Sheets("LCCA").Cells(r1, 1).Value = "Salvage" Then

                    End If
                    r1 = r1 + 1
                Next b
            Next j



            ' Brings the rebuilt workbook to the front and maximizes it, saves all module data,
            ' and closes this form last.
            W.Show()
            W.WindowState = FormWindowState.Maximized
            W.BringToFront()

            Main.SaveDataAllModules()
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' Holds one activity row of an alternative. The fields read from lccaDetailedPlans in the save
    ''' handler match these names: Description "Salvage" marks the salvage row, and a PV of 0 ends
    ''' an alternative's list.
    ''' </summary>
    Structure LCCA_Scenario
        Dim Sequence As Integer
        Dim Type As String
        Dim Activity As String
        Dim Description As String
        Dim Year As Single
        Dim EstServLife As Single
        Dim AgCosts As Single
        Dim AADT As Single
        Dim WorkPeriod As String
        Dim LaneMile As Single
        Dim ConstrDays As Single
        Dim UserCosts As Single
        Dim AnnualMaint As Single
        Dim PV As Single
    End Structure

    ''' <summary>
    ''' Holds the summary of one alternative, filled by the save handler. A Rank of 0 means not yet
    ''' ranked, and TotalNetValue holds the Single total widened to Double, which is why the exact
    ''' equality test in ranking matches.
    ''' </summary>
    Structure LCCA_Project

        Dim Scenario As Integer
        Dim NoActivities As Integer
        Dim TotalNetValue As Double
        Dim Rank As Integer
        Dim RemainLife As Single

    End Structure


End Class
