' Handles input and saving for a life-cycle cost form built on FarPoint spreads. Tab and radio
' events limit which alternative pages and NC fields the user can reach. An edit in the spread
' recomputes that year row and the discounted totals row, and two save routines write the results
' to disk. The number-of-alternatives combo works with PublicNumberAlternatives and
' PublicDeleteAlternatives, and the alternative tab guard reads the same combo. Saving first
' writes the open Workbook child's spread to the path in its Project Info sheet, then writes this
' form's spread beside it as a "-lcca.xml" file, and clears LCCADataChanged and
' LCCADataChangedForMain.
Imports System.IO
Partial Public Class LifeCycleCost
    Inherits System.Windows.Forms.Form

#Region "LCCA Tab Events"
    ''' <summary>
    ''' Keeps the selected tab among the first N alternative pages, where N is the count chosen in
    ''' NumAltCombo. A tab past that range shows a message and jumps to the last allowed page: with
    ''' 2 chosen, clicking TabPage8 moves the selection to TabPage7. Setting SelectedTab here raises
    ''' this event again, but the new tab is in range, so that pass changes nothing. A count of 5,
    ''' or no selection, allows every tab.
    ''' </summary>
    Private Sub TabControlAlternative_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControlAlternative.SelectedIndexChanged
        ' SelectedItem is an Object and the comparison is late-bound, so an item holding the text
        ' "1" also matches 1. Nothing compares as 0 and matches no branch.
        If NumAltCombo.SelectedItem = 1 Then
            If TabControlAlternative.SelectedTab Is TabPage6 Then
            Else
                MessageBox.Show("You selected only 1 alternative.")
                ' The message is shown before the tab is moved back, so the user briefly sees the
                ' page they clicked.
                TabControlAlternative.SelectedTab = TabPage6
            End If
        ElseIf NumAltCombo.SelectedItem = 2 Then
            If TabControlAlternative.SelectedTab Is TabPage6 Or TabControlAlternative.SelectedTab Is TabPage7 Then
            Else
                MessageBox.Show("You selected 2 alternatives.")
                TabControlAlternative.SelectedTab = TabPage7
            End If
        ElseIf NumAltCombo.SelectedItem = 3 Then
            If TabControlAlternative.SelectedTab Is TabPage6 Or TabControlAlternative.SelectedTab Is TabPage7 Or TabControlAlternative.SelectedTab Is TabPage8 Then
            Else
                MessageBox.Show("You selected 3 alternatives.")
                TabControlAlternative.SelectedTab = TabPage8
            End If
        ElseIf NumAltCombo.SelectedItem = 4 Then
            If TabControlAlternative.SelectedTab Is TabPage6 Or TabControlAlternative.SelectedTab Is TabPage7 Or TabControlAlternative.SelectedTab Is TabPage8 Or TabControlAlternative.SelectedTab Is TabPage9 Then
            Else
                MessageBox.Show("You selected 4 alternatives.")
                TabControlAlternative.SelectedTab = TabPage9
            End If
        ElseIf NumAltCombo.SelectedItem = 5 Then
        End If
    End Sub

    ''' <summary>
    ''' Reads YesNCRadio1 rather than its own state, so this handler and YesNCRadio1_CheckedChanged
    ''' apply the same rule. The ten NC controls of alternative 1 are visible exactly when Yes is
    ''' checked. When both radios fire, either order leaves the same result.
    ''' </summary>
    Private Sub NoNCRadio1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoNCRadio1.CheckedChanged
        If YesNCRadio1.Checked = True Then
            'Alternative 1
            NCDescLbl1.Visible = True
            NCDescTxt1.Visible = True
            NCUnitCostLbl1.Visible = True
            NCUnitCostTxt1.Visible = True
            NCAdminLbl1.Visible = True
            NCAdminTxt1.Visible = True
            NCTrafficLbl1.Visible = True
            NCTrafficTxt1.Visible = True
            NCWorkDayLbl1.Visible = True
            NCWorkDayTxt1.Visible = True
        Else
            'Alternative 1
            NCDescLbl1.Visible = False
            NCDescTxt1.Visible = False
            NCUnitCostLbl1.Visible = False
            NCUnitCostTxt1.Visible = False
            NCAdminLbl1.Visible = False
            NCAdminTxt1.Visible = False
            NCTrafficLbl1.Visible = False
            NCTrafficTxt1.Visible = False
            NCWorkDayLbl1.Visible = False
            NCWorkDayTxt1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the No handler above, so a toggle from either radio leaves alternative 1's NC
    ''' fields matching YesNCRadio1.Checked.
    ''' </summary>
    Private Sub YesNCRadio1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YesNCRadio1.CheckedChanged
        If YesNCRadio1.Checked = True Then
            'Alternative 1
            NCDescLbl1.Visible = True
            NCDescTxt1.Visible = True
            NCUnitCostLbl1.Visible = True
            NCUnitCostTxt1.Visible = True
            NCAdminLbl1.Visible = True
            NCAdminTxt1.Visible = True
            NCTrafficLbl1.Visible = True
            NCTrafficTxt1.Visible = True
            NCWorkDayLbl1.Visible = True
            NCWorkDayTxt1.Visible = True
        Else
            'Alternative 1
            NCDescLbl1.Visible = False
            NCDescTxt1.Visible = False
            NCUnitCostLbl1.Visible = False
            NCUnitCostTxt1.Visible = False
            NCAdminLbl1.Visible = False
            NCAdminTxt1.Visible = False
            NCTrafficLbl1.Visible = False
            NCTrafficTxt1.Visible = False
            NCWorkDayLbl1.Visible = False
            NCWorkDayTxt1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Alternative 2 copy of the pair above, keyed only on YesNCRadio2 and touching only the
    ''' controls suffixed 2.
    ''' </summary>
    Private Sub NoNCRadio2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoNCRadio2.CheckedChanged
        If YesNCRadio2.Checked = True Then
            'Alternative 2
            NCDescLbl2.Visible = True
            NCDescTxt2.Visible = True
            NCUnitCostLbl2.Visible = True
            NCUnitCostTxt2.Visible = True
            NCAdminLbl2.Visible = True
            NCAdminTxt2.Visible = True
            NCTrafficLbl2.Visible = True
            NCTrafficTxt2.Visible = True
            NCWorkDayLbl2.Visible = True
            NCWorkDayTxt2.Visible = True
        Else
            'Alternative 2
            NCDescLbl2.Visible = False
            NCDescTxt2.Visible = False
            NCUnitCostLbl2.Visible = False
            NCUnitCostTxt2.Visible = False
            NCAdminLbl2.Visible = False
            NCAdminTxt2.Visible = False
            NCTrafficLbl2.Visible = False
            NCTrafficTxt2.Visible = False
            NCWorkDayLbl2.Visible = False
            NCWorkDayTxt2.Visible = False
        End If
    End Sub

    Private Sub YesNCRadio2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YesNCRadio2.CheckedChanged
        If YesNCRadio2.Checked = True Then
            'Alternative 2
            NCDescLbl2.Visible = True
            NCDescTxt2.Visible = True
            NCUnitCostLbl2.Visible = True
            NCUnitCostTxt2.Visible = True
            NCAdminLbl2.Visible = True
            NCAdminTxt2.Visible = True
            NCTrafficLbl2.Visible = True
            NCTrafficTxt2.Visible = True
            NCWorkDayLbl2.Visible = True
            NCWorkDayTxt2.Visible = True
        Else
            'Alternative 2
            NCDescLbl2.Visible = False
            NCDescTxt2.Visible = False
            NCUnitCostLbl2.Visible = False
            NCUnitCostTxt2.Visible = False
            NCAdminLbl2.Visible = False
            NCAdminTxt2.Visible = False
            NCTrafficLbl2.Visible = False
            NCTrafficTxt2.Visible = False
            NCWorkDayLbl2.Visible = False
            NCWorkDayTxt2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Alternative 3 copy, keyed on YesNCRadio3; the No and Yes handlers agree for the same reason
    ''' as for alternative 1.
    ''' </summary>
    Private Sub NoNCRadio3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoNCRadio3.CheckedChanged
        If YesNCRadio3.Checked = True Then
            'Alternative 3
            NCDescLbl3.Visible = True
            NCDescTxt3.Visible = True
            NCUnitCostLbl3.Visible = True
            NCUnitCostTxt3.Visible = True
            NCAdminLbl3.Visible = True
            NCAdminTxt3.Visible = True
            NCTrafficLbl3.Visible = True
            NCTrafficTxt3.Visible = True
            NCWorkDayLbl3.Visible = True
            NCWorkDayTxt3.Visible = True
        Else
            'Alternative 3
            NCDescLbl3.Visible = False
            NCDescTxt3.Visible = False
            NCUnitCostLbl3.Visible = False
            NCUnitCostTxt3.Visible = False
            NCAdminLbl3.Visible = False
            NCAdminTxt3.Visible = False
            NCTrafficLbl3.Visible = False
            NCTrafficTxt3.Visible = False
            NCWorkDayLbl3.Visible = False
            NCWorkDayTxt3.Visible = False
        End If
    End Sub

    Private Sub YesNCRadio3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YesNCRadio3.CheckedChanged
        If YesNCRadio3.Checked = True Then
            'Alternative 3
            NCDescLbl3.Visible = True
            NCDescTxt3.Visible = True
            NCUnitCostLbl3.Visible = True
            NCUnitCostTxt3.Visible = True
            NCAdminLbl3.Visible = True
            NCAdminTxt3.Visible = True
            NCTrafficLbl3.Visible = True
            NCTrafficTxt3.Visible = True
            NCWorkDayLbl3.Visible = True
            NCWorkDayTxt3.Visible = True
        Else
            'Alternative 3
            NCDescLbl3.Visible = False
            NCDescTxt3.Visible = False
            NCUnitCostLbl3.Visible = False
            NCUnitCostTxt3.Visible = False
            NCAdminLbl3.Visible = False
            NCAdminTxt3.Visible = False
            NCTrafficLbl3.Visible = False
            NCTrafficTxt3.Visible = False
            NCWorkDayLbl3.Visible = False
            NCWorkDayTxt3.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Alternative 4 copy, keyed on YesNCRadio4.
    ''' </summary>
    Private Sub NoNCRadio4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoNCRadio4.CheckedChanged
        If YesNCRadio4.Checked = True Then
            'Alternative 4
            NCDescLbl4.Visible = True
            NCDescTxt4.Visible = True
            NCUnitCostLbl4.Visible = True
            NCUnitCostTxt4.Visible = True
            NCAdminLbl4.Visible = True
            NCAdminTxt4.Visible = True
            NCTrafficLbl4.Visible = True
            NCTrafficTxt4.Visible = True
            NCWorkDayLbl4.Visible = True
            NCWorkDayTxt4.Visible = True
        Else
            'Alternative 4
            NCDescLbl4.Visible = False
            NCDescTxt4.Visible = False
            NCUnitCostLbl4.Visible = False
            NCUnitCostTxt4.Visible = False
            NCAdminLbl4.Visible = False
            NCAdminTxt4.Visible = False
            NCTrafficLbl4.Visible = False
            NCTrafficTxt4.Visible = False
            NCWorkDayLbl4.Visible = False
            NCWorkDayTxt4.Visible = False
        End If
    End Sub

    Private Sub YesNCRadio4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YesNCRadio4.CheckedChanged
        If YesNCRadio4.Checked = True Then
            'Alternative 4
            NCDescLbl4.Visible = True
            NCDescTxt4.Visible = True
            NCUnitCostLbl4.Visible = True
            NCUnitCostTxt4.Visible = True
            NCAdminLbl4.Visible = True
            NCAdminTxt4.Visible = True
            NCTrafficLbl4.Visible = True
            NCTrafficTxt4.Visible = True
            NCWorkDayLbl4.Visible = True
            NCWorkDayTxt4.Visible = True
        Else
            'Alternative 4
            NCDescLbl4.Visible = False
            NCDescTxt4.Visible = False
            NCUnitCostLbl4.Visible = False
            NCUnitCostTxt4.Visible = False
            NCAdminLbl4.Visible = False
            NCAdminTxt4.Visible = False
            NCTrafficLbl4.Visible = False
            NCTrafficTxt4.Visible = False
            NCWorkDayLbl4.Visible = False
            NCWorkDayTxt4.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Alternative 5 copy, keyed on YesNCRadio5; each alternative's fields change independently of
    ''' the others.
    ''' </summary>
    Private Sub NoNCRadio5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoNCRadio5.CheckedChanged
        If YesNCRadio5.Checked = True Then
            'Alternative 5
            NCDescLbl5.Visible = True
            NCDescTxt5.Visible = True
            NCUnitCostLbl5.Visible = True
            NCUnitCostTxt5.Visible = True
            NCAdminLbl5.Visible = True
            NCAdminTxt5.Visible = True
            NCTrafficLbl5.Visible = True
            NCTrafficTxt5.Visible = True
            NCWorkDayLbl5.Visible = True
            NCWorkDayTxt5.Visible = True
        Else
            'Alternative 5
            NCDescLbl5.Visible = False
            NCDescTxt5.Visible = False
            NCUnitCostLbl5.Visible = False
            NCUnitCostTxt5.Visible = False
            NCAdminLbl5.Visible = False
            NCAdminTxt5.Visible = False
            NCTrafficLbl5.Visible = False
            NCTrafficTxt5.Visible = False
            NCWorkDayLbl5.Visible = False
            NCWorkDayTxt5.Visible = False
        End If
    End Sub

    Private Sub YesNCRadio5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YesNCRadio5.CheckedChanged
        If YesNCRadio5.Checked = True Then
            'Alternative 5
            NCDescLbl5.Visible = True
            NCDescTxt5.Visible = True
            NCUnitCostLbl5.Visible = True
            NCUnitCostTxt5.Visible = True
            NCAdminLbl5.Visible = True
            NCAdminTxt5.Visible = True
            NCTrafficLbl5.Visible = True
            NCTrafficTxt5.Visible = True
            NCWorkDayLbl5.Visible = True
            NCWorkDayTxt5.Visible = True
        Else
            'Alternative 5
            NCDescLbl5.Visible = False
            NCDescTxt5.Visible = False
            NCUnitCostLbl5.Visible = False
            NCUnitCostTxt5.Visible = False
            NCAdminLbl5.Visible = False
            NCAdminTxt5.Visible = False
            NCTrafficLbl5.Visible = False
            NCTrafficTxt5.Visible = False
            NCWorkDayLbl5.Visible = False
            NCWorkDayTxt5.Visible = False
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Marks the data as changed on any click on the combo, even one that leaves the selection as
    ''' it was. Button4 and both save routines reset the flag.
    ''' </summary>
    Private Sub PeriodCombo_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PeriodCombo.MouseClick
        LCCADataChanged = True
    End Sub

    Private Sub PeriodCombo_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PeriodCombo.SelectedValueChanged

        'Get number of sheets
        Dim NumberOfSheets As Integer = FpSpread1.Sheets.Count

        'Check to see if number of sheets is 1 or less. 
        'If the number of sheets is 1 or less exit sub
        'This is used during dockable toolbar setup.
        If NumberOfSheets < 2 Then
            Exit Sub
        End If

    End Sub

    Private Sub NumMaintMethodCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles A1NumMaintMethodCombo.SelectedIndexChanged


        'Get number of sheets
        Dim NumberOfSheets As Integer = FpSpread1.Sheets.Count

        'Check to see if number of sheets is 1 or less. 
        'If the number of sheets is 1 or less exit sub
        'This is used during dockable toolbar setup.
        If NumberOfSheets < 2 Then
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Runs when the alternative count changes. With two or more sheets, a count lower than
    ''' PublicNumberAlternatives asks whether to drop the extra alternatives and records the answer
    ''' in PublicDeleteAlternatives. Per the message, that deletion waits for the Update button.
    ''' </summary>
    Private Sub NumAltCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumAltCombo.SelectedIndexChanged
        Dim InfoData As String
        Dim InfoCaption As String
        Dim InfoButtons As MessageBoxButtons
        Dim InfoResult As DialogResult

        InfoButtons = MessageBoxButtons.YesNo
        Const InfoData1 As String = "The number of alternatives selected is less than the existing number. Click Yes to have the additional worksheets deleted after you click the Update button. No to keep the same worksheets."
        InfoCaption = "Delete Alternatives?"
        InfoData = InfoData1

        'Get number of sheets
        Dim NumberOfSheets As Integer = FpSpread1.Sheets.Count

        'Check to see if number of sheets is 1 or less. 
        'If the number of sheets is 1 or less skip the check
        'This is used during dockable toolbar setup.
        If NumberOfSheets < 2 Then
        Else
            ' Example: PublicNumberAlternatives is 4 and the user picks 2, so the prompt appears.
            ' Picking 4 or 5 takes the Else branch and clears the flag without asking.
            If Convert.ToInt32(NumAltCombo.SelectedItem) < PublicNumberAlternatives Then
                InfoResult = MessageBox.Show(InfoData, InfoCaption, InfoButtons)
                If InfoResult = DialogResult.Yes Then
                    PublicDeleteAlternatives = True
                Else
                    PublicDeleteAlternatives = False
                    ' Re-selecting the previous count raises this handler again. That pass finds
                    ' the count not lower than PublicNumberAlternatives, takes the Else branch and
                    ' sets the flag False again, so no second prompt appears.
                    NumAltCombo.SelectedItem = Convert.ToString(PublicNumberAlternatives)
                End If
            Else
                PublicDeleteAlternatives = False


            End If
        End If

        ' Always returns to the first alternative page, which the tab guard allows for every
        ' count.
        TabControlAlternative.SelectedTab = TabPage6

    End Sub

    ''' <summary>
    ''' Recomputes the active cell's row when a cell is edited, then rebuilds the discounted totals
    ''' row from all year rows and redraws the chart. Columns hold: 2 day or night flag, 3 periods,
    ''' 4 agency cost, 5 admin cost, 6 project length, 7 area product, 8 agency total, 9 user cost,
    ''' 10 total, 11 present worth. Year rows start at row 3.
    ''' </summary>
    Private Sub FpSpread1_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread1.EditChange

        'Variables that hold the existing active cell position
        Dim row As Integer
        Dim column As Integer

        'Get the row and column of the active cell
        row = FpSpread1.ActiveSheet.ActiveCell.Row.Index
        column = FpSpread1.ActiveSheet.ActiveCell.Column.Index

        Dim AgencyCost As Single
        Dim UserCost As Single
        Dim LifeCycleCost As Single
        Dim DiscountRate As Single
        Dim DiscountPercent As Single
        Dim Period As String
        Dim PresentWorth As Single
        Dim NumPeriod As Single
        Dim AdminCost As Single
        Dim DayOrNight As Integer
        Dim TotalCost As Single
        Dim PresentTotalCost As Single
        Dim PresentLifeCycleCost As Single
        Dim PresentTrafficDelayCost As Single
        Dim TotalTreatArea As Single
        Dim ProjectLength As Single
        Dim Rehab As Single
        Dim TotalAgencyCost As Single

        Dim TreatAreaCost As Single
        Dim IntWorkDay As Integer

        ' Convert.ToSingle on the text box throws FormatException when the text is empty or not a
        ' number; nothing here catches it.
        TotalTreatArea = Convert.ToSingle(TotTreatAreaTxt.Text)

        DiscountPercent = Convert.ToSingle(DiscountCombo.SelectedItem)
        ' A selected item of 4 becomes a rate of 0.04.
        DiscountRate = DiscountPercent / 100.0F

        ' CInt of an empty cell is 0, so an empty column 2 counts as Day; any nonzero value means
        ' Night.
        DayOrNight = CInt(FpSpread1.ActiveSheet.Cells(row, 2).Value)

        If DayOrNight = 0 Then
            Period = "Day"
        Else
            Period = "Night"
        End If


        ProjectLength = CSng(FpSpread1.ActiveSheet.Cells(row, 6).Value)

        ' Area from the text box times the row's project length, written to column 7 and included
        ' in both totals.
        TreatAreaCost = TotalTreatArea * ProjectLength

        NumPeriod = CSng(FpSpread1.ActiveSheet.Cells(row, 3).Value)

        AgencyCost = CSng(FpSpread1.ActiveSheet.Cells(row, 4).Value)

        AdminCost = CSng(FpSpread1.ActiveSheet.Cells(row, 5).Value)

        ' row - 3 is the year offset, and the discount exponent below uses the same offset, so row
        ' 3 is year zero. CInt rounds the period count half to even: 2.5 periods become 2.
        UserCost = CalculateUserCost(Period, CInt(NumPeriod), row - 3)

        TotalCost = AgencyCost + AdminCost + TreatAreaCost + UserCost 'Not including agency tarffic control costs for this exercise

        LifeCycleCost = TotalCost

        ' Discounts the row total to year zero. Example: row 5 at 4% divides by 1.04^2 = 1.0816,
        ' so 10816 becomes 10000.
        PresentWorth = LifeCycleCost / ((1.0F + DiscountRate) ^ (row - 3))

        'Display data in the spread
        FpSpread1.ActiveSheet.Cells(row, 3).Text = CStr(NumPeriod)

        ' Writing the parsed values back replaces an empty input cell with "0", since CSng of an
        ' empty cell is 0.
        FpSpread1.ActiveSheet.Cells(row, 4).Text = CStr(AgencyCost)

        FpSpread1.ActiveSheet.Cells(row, 5).Text = CStr(AdminCost)

        FpSpread1.ActiveSheet.Cells(row, 6).Text = CStr(ProjectLength)

        FpSpread1.ActiveSheet.Cells(row, 7).Text = CStr(TreatAreaCost)

        ' Agency total leaves out UserCost. Column 9 holds the user cost alone, and column 10
        ' holds both.
        TotalAgencyCost = AgencyCost + AdminCost + TreatAreaCost

        FpSpread1.ActiveSheet.Cells(row, 8).Text = CStr(TotalAgencyCost)

        FpSpread1.ActiveSheet.Cells(row, 9).Text = CStr(UserCost)

        FpSpread1.ActiveSheet.Cells(row, 10).Text = CStr(TotalCost)

        FpSpread1.ActiveSheet.Cells(row, 11).Text = CStr(PresentWorth)

        PresentTotalCost = 0.0F
        PresentLifeCycleCost = 0.0F
        PresentTrafficDelayCost = 0.0F

        ' The PeriodCombo selection is the number of year rows, N, covering rows 3 through 2 + N.
        IntWorkDay = Convert.ToInt32(PeriodCombo.SelectedItem)

        ' Year index k reads row 2 + k and divides by (1 + r)^(k - 1), so row 3 is undiscounted,
        ' matching the exponent used for a single row above. Convert.ToSingle of an empty cell's
        ' Value gives 0, so blank years add nothing.
        For YearIndex As Integer = 1 To IntWorkDay
            PresentTotalCost = PresentTotalCost + Convert.ToSingle(FpSpread1.ActiveSheet.Cells(2 + YearIndex, 8).Value) / (1.0F + DiscountRate) ^ (YearIndex - 1)
            PresentTrafficDelayCost = PresentTrafficDelayCost + Convert.ToSingle(FpSpread1.ActiveSheet.Cells(2 + YearIndex, 9).Value) / (1.0F + DiscountRate) ^ (YearIndex - 1)
            ' Column 11 already holds discounted values, so it is summed without dividing again.
            PresentLifeCycleCost = PresentLifeCycleCost + Convert.ToSingle(FpSpread1.ActiveSheet.Cells(2 + YearIndex, 11).Value)
        Next


        ' The totals row is 4 + N, one row below the last year row plus a gap. With N = 20 the
        ' years end at row 22 and the totals row is 24. Its column 1 text must be numeric, since
        ' Convert.ToSingle parses it and throws FormatException otherwise.
        Rehab = Convert.ToSingle(FpSpread1.ActiveSheet.Cells(4 + IntWorkDay, 1).Text)

        ' Math.Round with zero digits rounds halves to even, so 12.5 is shown as 12 and 13.5 as
        ' 14.
        FpSpread1.ActiveSheet.Cells(4 + IntWorkDay, 4).Text = CStr(Math.Round(PresentTotalCost, 0))
        FpSpread1.ActiveSheet.Cells(4 + IntWorkDay, 7).Text = CStr(Math.Round(PresentTrafficDelayCost, 0))
        FpSpread1.ActiveSheet.Cells(4 + IntWorkDay, 10).Text = CStr(Math.Round(PresentLifeCycleCost + Rehab, 0))

        ' Called only after the edited row and the totals row are both written.
        DrawCFDChart()


    End Sub

#Region "LCCA Dialog Box Events"

    ''' <summary>
    ''' Clears both change flags and closes the form without writing anything to disk.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        LCCADataChanged = False
        LCCADataChangedForMain = False
        Close()
    End Sub
#End Region

    ''' <summary>
    ''' Saves both spreads and always returns Nothing. Before saving, SetProjectInfoSheet runs so
    ''' the Project Info sheet is current. On failure of the first file it still attempts the
    ''' second, and on failure of the second it returns early with both change flags still set.
    ''' </summary>
    Function SaveFromMain()

        Dim TotalResults As TotalResults
        Dim MinimumLengthName As Integer

        Me.Cursor = Cursors.WaitCursor

        SetProjectInfoSheet()
        ' Every MDI child whose caption starts with "Workbook" gets DataChanged set; if several
        ' match, the last one found is the one saved. Mid returns a shorter caption whole, so
        ' short captions do not throw.
        For x As Integer = 0 To Main.MdiChildren.Count - 1
            If Mid(Main.MdiChildren(x).Text, 1, 8) = "Workbook" Then
                TotalResults = Main.MdiChildren(x)
                TotalResults.DataChanged = True
            Else

            End If
        Next

        ' Needs at least one Workbook child, because TotalResults is used from here on without a
        ' check for Nothing.
        TotalResults.MdiParent = Main
        Dim path As String
        path = TotalResults.FpSpread1.Sheets("Project Info").Cells(10, 1).Text
        Dim fs As Stream = Nothing
        Try
            ' File.Create overwrites an existing file; the second argument is the buffer size in
            ' bytes.
            fs = File.Create(path, 2)
            If Not (fs Is Nothing) Then
                TotalResults.FpSpread1.Save(fs, False)
                ' DataChanged is cleared only after Save returns, so a failed save leaves the
                ' workbook marked as changed.
                TotalResults.DataChanged = False
            End If

        Catch ex As Exception
            ' No exit here: after the message, the routine goes on to write the "-lcca.xml" file.
            MessageBox.Show("Cannot save file to disk. Original error: " & ex.Message)
            Me.Cursor = Cursors.Default
        Finally
            'Close the stream
            If Not (fs Is Nothing) Then
                fs.Close()
            End If
        End Try

        ' Length of the same path read again from the Project Info sheet, used to cut off its
        ' extension.
        MinimumLengthName = Len(TotalResults.FpSpread1.Sheets("Project Info").Cells(10, 1).Text)
        Dim PathLCC As String
        ' Drops the last four characters, a four-character extension, and appends the suffix, so
        ' "road.xml" becomes "road-lcca.xml". A path shorter than four characters makes Mid throw
        ' ArgumentException, which the Catch below reports.
        Dim fs1 As Stream = Nothing
        Try
            PathLCC = Mid(TotalResults.FpSpread1.Sheets("Project Info").Cells(10, 1).Text, 1, MinimumLengthName - 4) & "-lcca.xml"
            fs1 = File.Create(PathLCC, 2)
            If Not (fs1 Is Nothing) Then
                ' Saves this form's own spread, not the workbook's, into the sibling file.
                FpSpread1.Save(fs1, False)
            End If
        Catch ex As Exception
            MessageBox.Show("Cannot save file to disk. Original error: " & ex.Message)
            Me.Cursor = Cursors.Default
            Return Nothing
        Finally
            'Close the stream
            If Not (fs1 Is Nothing) Then
                fs1.Close()
            End If
        End Try

        ' Reached only when the second save did not throw, so both flags now mark the data as
        ' saved.
        LCCADataChanged = False
        LCCADataChangedForMain = False

        Me.Cursor = Cursors.Default

        Return Nothing

    End Function

    ''' <summary>
    ''' Same two-file save as SaveFromMain, then closes the form. A failure of the "-lcca.xml" save
    ''' exits before Close, so the form stays open with its flags set.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim TotalResults As TotalResults
        Dim MinimumLengthName As Integer

        Me.Cursor = Cursors.WaitCursor

        SetProjectInfoSheet()
        For x As Integer = 0 To Main.MdiChildren.Count - 1
            If Mid(Main.MdiChildren(x).Text, 1, 8) = "Workbook" Then
                TotalResults = Main.MdiChildren(x)
                TotalResults.DataChanged = True
            Else

            End If
        Next

        TotalResults.MdiParent = Main
        Dim path As String
        path = TotalResults.FpSpread1.Sheets("Project Info").Cells(10, 1).Text
        Dim fs As Stream = Nothing
        Try
            fs = File.Create(path, 2)
            If Not (fs Is Nothing) Then
                TotalResults.FpSpread1.Save(fs, False)
                TotalResults.DataChanged = False
            End If

        Catch ex As Exception
            MessageBox.Show("Cannot save file to disk. Original error: " & ex.Message)
            Me.Cursor = Cursors.Default
        Finally
            'Close the stream
            If Not (fs Is Nothing) Then
                fs.Close()
            End If
        End Try

        MinimumLengthName = Len(TotalResults.FpSpread1.Sheets("Project Info").Cells(10, 1).Text)
        Dim PathLCC As String
        Dim fs1 As Stream = Nothing
        Try
            ' Same sibling-name rule as in SaveFromMain. Example: "C:\p\x.xml" has 10 characters,
            ' so the first 6 are kept and the result is "C:\p\x-lcca.xml".
            PathLCC = Mid(TotalResults.FpSpread1.Sheets("Project Info").Cells(10, 1).Text, 1, MinimumLengthName - 4) & "-lcca.xml"
            fs1 = File.Create(PathLCC, 2)
            If Not (fs1 Is Nothing) Then
                FpSpread1.Save(fs1, False)
            End If
        Catch ex As Exception
            MessageBox.Show("Cannot save file to disk. Original error: " & ex.Message)
            Me.Cursor = Cursors.Default
            ' Leaves the form open so the user can retry after the message.
            Exit Sub
        Finally
            'Close the stream
            If Not (fs1 Is Nothing) Then
                fs1.Close()
            End If
        End Try

        LCCADataChanged = False
        LCCADataChangedForMain = False

        Me.Cursor = Cursors.Default

        ' Closing comes last, after both change flags have been cleared.
        Me.Close()

    End Sub
#Region "Maint Tab Events"

    ''' <summary>
    ''' Sets captions on tab pages 1 through 4 so the first n - 1 of them read R2 to Rn for n
    ''' methods, and blanks the rest. Example: 3 gives R2 and R3 on pages 1 and 2 and empty captions
    ''' on pages 3 and 4. Pages are not removed or hidden, and page 0 is never touched. The tab
    ''' control needs at least five pages, or index 4 throws ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub A1NumMaintMethodCombo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles A1NumMaintMethodCombo.TextChanged
        If A1NumMaintMethodCombo.SelectedItem = 1 Then
            ' One method needs no extra pages, so all four captions are cleared. The late-bound
            ' comparison matches the text "1" as well as the number 1.
            A1MaintTabControl.TabPages(1).Text = Nothing
            A1MaintTabControl.TabPages(2).Text = Nothing
            A1MaintTabControl.TabPages(3).Text = Nothing
            A1MaintTabControl.TabPages(4).Text = Nothing

        ElseIf A1NumMaintMethodCombo.SelectedItem = 2 Then
            ' With two methods, only page 1 is labelled, and the higher pages are cleared in case
            ' a larger count was chosen before.
            A1MaintTabControl.TabPages(1).Text = "R2"
            A1MaintTabControl.TabPages(2).Text = Nothing
            A1MaintTabControl.TabPages(3).Text = Nothing
            A1MaintTabControl.TabPages(4).Text = Nothing
        ElseIf A1NumMaintMethodCombo.SelectedItem = 3 Then
            A1MaintTabControl.TabPages(1).Text = "R2"
            A1MaintTabControl.TabPages(2).Text = "R3"
            A1MaintTabControl.TabPages(3).Text = Nothing
            A1MaintTabControl.TabPages(4).Text = Nothing
        ElseIf A1NumMaintMethodCombo.SelectedItem = 4 Then
            A1MaintTabControl.TabPages(1).Text = "R2"
            A1MaintTabControl.TabPages(2).Text = "R3"
            A1MaintTabControl.TabPages(3).Text = "R4"
            A1MaintTabControl.TabPages(4).Text = Nothing
        ElseIf A1NumMaintMethodCombo.SelectedItem = 5 Then
            A1MaintTabControl.TabPages(1).Text = "R2"
            A1MaintTabControl.TabPages(2).Text = "R3"
            A1MaintTabControl.TabPages(3).Text = "R4"
            A1MaintTabControl.TabPages(4).Text = "R5"
        End If
    End Sub
#End Region

End Class
