' Rebuilds or refreshes the spreadsheet workbook of alternative sheets when the worksheet button
' is pressed, driven by the number of alternatives chosen in NumAltCombo. The handler first checks
' the entries of each chosen alternative, then takes one of four paths: a first build when the
' workbook holds a single sheet, a cost refresh when the count is unchanged, an add-then-refresh
' when it grows, or a removal of sheets and entry fields when it shrinks. Each of the four paths
' ends by redrawing the cumulative cost chart. The stored alternative count and the
' per-alternative method counts are written only after the sheets are brought in step, so every
' comparison made during a pass uses the values left by the previous pass. Option Strict Off lets
' combo selections, which are typed as Object, be assigned straight to integer variables.
Option Strict Off
Option Explicit On
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Chart
Imports FarPoint.Excel
Partial Public Class LifeCycleCost
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Handles the worksheet button and is the single point where the alternative count chosen on
    ''' the form is turned into sheets, refreshed costs and a chart. It reads NumAltCombo,
    ''' PublicNumberAlternatives, PublicDeleteAlternatives and the number of sheets in FpSpread1,
    ''' and it leaves PublicNumberAlternatives, the five Public method counts and LCCADataChanged
    ''' set for later passes. The work is split by comparing the new count k against the stored
    ''' count, with the first-build case tested before any comparison.
    ''' </summary>
    Private Sub CreateWSButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CreateWSButton.Click
        'new number
        Dim k As Integer
        'old number
        Dim OldSheetNum As Integer
        'loop dummy
        Dim loop1 As Integer
        ' Each For loop below has its own counter, and none of them is read after its loop ends,
        ' so they hold no state that carries between the branches.
        Dim loop2 As Integer
        Dim loop3 As Integer
        Dim loop4 As Integer
        Dim loop10 As Integer
        Dim loop11 As Integer


        ' Assigned only in the shrinking branch as the old count minus the new one. For example,
        ' going from 5 alternatives to 2 gives 3. This single value decides both how many sheets
        ' are removed and which block of fields is cleared.
        Dim DeleteCount As Integer
        ' The wait cursor stays on through validation, the sheet work and the chart drawing. Each
        ' of the three ways out of this handler (the missing-selection message, a failed check and
        ' the normal end) puts the default cursor back.
        Me.Cursor = Cursors.WaitCursor

        ' Without a selected count there is nothing to build. The handler stops here before any
        ' sheet or stored count is touched, so the workbook and the Public values stay exactly as
        ' the last successful pass left them.
        If NumAltCombo.SelectedItem = Nothing Then
            ' This is the only feedback given for a missing selection. The rest of the handler is
            ' skipped because the whole remaining body sits inside the Else.
            MessageBox.Show("Number of alternatives is not selected.")
            ' The cursor has to be restored here because this branch does not reach the reset at
            ' the end of the Else.
            Me.Cursor = Cursors.Default
        Else

            'dimensions and sets the new number of alternative for the number already selected
            k = NumAltCombo.SelectedItem
            'this checks to see if the data was entered corectly before changing tabs
            For loop1 = 0 To k - 1
                ' Every alternative from index 0 to k-1 is checked before anything changes. A
                ' single failure, for example in the third alternative, abandons the whole pass,
                ' so sheets are never left half rebuilt. Alternatives above k are not checked,
                ' which means fields that are about to be dropped cannot block a reduction.
                If CheckDataEntryCorrect(loop1) = False Then
                    ' Exit Sub skips the cursor reset at the end, so the default cursor has to be
                    ' put back before leaving.
                    Me.Cursor = Cursors.Default
                    ' Leaving here also skips the updates to PublicNumberAlternatives,
                    ' PublicDeleteAlternatives and LCCADataChanged, so the next press starts from
                    ' the same stored state.
                    Exit Sub
                End If
            Next loop1
            'this check if the spreadsheet data has already been put togther if not it puts it togher
            OldSheetNum = FpSpread1.Sheets.Count
            ' A workbook holding only one sheet is treated as not yet built. This test comes
            ' before any comparison with PublicNumberAlternatives, so the first successful press
            ' always builds from scratch, even if the stored count already happens to equal k.
            If OldSheetNum = 1 Then
                'works out the data that needs to be put on the spread sheets
                SetNewAlternativeSheets(k)
                ' SetNewAlternativeSheets receives the total count k once. After that, each
                ' alternative index from 0 to k-1 is prepared in turn, with SetDayNightOption
                ' called before FillM0DataCells. The chart is drawn only once, after every
                ' alternative has been filled.
                For loop2 = 0 To k - 1
                    'sets up the spreadsheet to become a dat entry sheet
                    SetDayNightOption(loop2)
                    'fills in alternative 1 alternative costs
                    FillM0DataCells(loop2)
                Next loop2
                'draws the cumulative cost graph
                DrawCFDChart()

            ElseIf k = PublicNumberAlternatives Then
                ' When the count is unchanged, no sheet is added or removed. UpdateCost is run for
                ' each of the k existing alternatives, 0-based, and the chart is then redrawn from
                ' the refreshed sheets.
                For loop3 = 0 To k - 1
                    'updates the spread sheet with the new data
                    UpdateCost(loop3)
                Next loop3
                'draws the cumulative cost graph
                DrawCFDChart()

            ElseIf k > PublicNumberAlternatives Then
                'adds the new changing data
                AddMoreAlternatives()
                ' AddMoreAlternatives is called with no argument. At that moment
                ' PublicNumberAlternatives still holds the old, smaller count while NumAltCombo
                ' holds the new one, because the stored count is overwritten only after the
                ' branches. UpdateCost then runs over all k alternatives, both old and newly
                ' added.
                For loop4 = 0 To k - 1
                    'updates the spread sheet with the new data
                    UpdateCost(loop4)
                Next loop4
                'draws the cumulative cost graph
                DrawCFDChart()

            ElseIf k < PublicNumberAlternatives Then

                'checks to see if the user wants to delete alternatives
                'determines the number of alternatives to delete
                DeleteCount = PublicNumberAlternatives - k
                ' The sheet removal and field clearing happen only when PublicDeleteAlternatives
                ' is True. When it is False, the sheets and entry fields of the dropped
                ' alternatives stay in place, and only the cost refresh and chart below run, for
                ' the first k alternatives. The flag is reset to False at the end of every pass
                ' that gets past validation.
                If PublicDeleteAlternatives = True Then
                    'removes the unwanted sheets
                    For loop10 = 1 To DeleteCount
                        ' RemoveAt is called DeleteCount times on the same index, so each removal
                        ' shifts the next sheet into that slot and a run of consecutive sheets
                        ' goes. Example: with 8 sheets, old count 5 and k of 3, DeleteCount is 2
                        ' and the index is (8-3)-2+1 = 4. The original sheets 4 and 5 are removed,
                        ' and sheets 0 to 3 and the last two sheets, 6 and 7, remain.
                        FpSpread1.Sheets.RemoveAt((OldSheetNum - 3) - DeleteCount + 1)
                    Next loop10


                    'removes the unwanted variable data and resets the tabs
                    If PublicNumberAlternatives = 5 Then
                        ' The blocks below always clear the alternatives numbered k+1 up to the
                        ' old count, taken from the highest down. With an old count of 5 and
                        ' DeleteCount 4, k is 1, so alternatives 5, 4, 3 and 2 are reset and only
                        ' alternative 1 keeps its entries.
                        If DeleteCount = 4 Then

                            ' The reset of one alternative follows a fixed pattern: uncheck its
                            ' yes radio button, empty its NC description, unit cost, work day,
                            ' admin and traffic boxes, clear its method-count combo and empty its
                            ' Savage box.
                            YesNCRadio5.Checked = False
                            NCDescTxt5.Text = ""
                            NCUnitCostTxt5.Text = ""
                            NCWorkDayTxt5.Text = ""
                            NCAdminTxt5.Text = ""
                            NCTrafficTxt5.Text = ""
                            ' Setting SelectedItem to Nothing leaves this combo with no selection.
                            ' The method counts stored at the end are read only from the combos of
                            ' alternatives 1 to k, so this cleared combo is not read again until
                            ' the count is raised back to 5.
                            A5NumMaintMethodCombo.SelectedItem = Nothing
                            SavageTxt5.Text = ""

                            ' All five method rows, M1 to M5, are emptied, each with its
                            ' description, unit cost, work days, admin and traffic boxes. This
                            ' happens whatever number of methods the alternative actually used.
                            A5M1Desc.Text = ""
                            A5M1UnitCostTxt.Text = ""
                            A5M1NumWorkDaysTxt.Text = ""
                            A5M1AdminTxt.Text = ""
                            A5M1TrafficTxt.Text = ""
                            A5M2Desc.Text = ""
                            A5M2UnitCostTxt.Text = ""
                            A5M2NumWorkDaysTxt.Text = ""
                            A5M2AdminTxt.Text = ""
                            A5M2TrafficTxt.Text = ""
                            A5M3Desc.Text = ""
                            A5M3UnitCostTxt.Text = ""
                            A5M3NumWorkDaysTxt.Text = ""
                            A5M3AdminTxt.Text = ""
                            A5M3TrafficTxt.Text = ""
                            A5M4Desc.Text = ""
                            A5M4UnitCostTxt.Text = ""
                            A5M4NumWorkDaysTxt.Text = ""
                            A5M4AdminTxt.Text = ""
                            A5M4TrafficTxt.Text = ""
                            A5M5Desc.Text = ""
                            A5M5UnitCostTxt.Text = ""
                            A5M5NumWorkDaysTxt.Text = ""
                            A5M5AdminTxt.Text = ""
                            A5M5TrafficTxt.Text = ""

                            ' Alternative 4 receives the same reset as alternative 5: the radio
                            ' button, the NC boxes, the method combo, the Savage box and all five
                            ' method rows.
                            YesNCRadio4.Checked = False
                            NCDescTxt4.Text = ""
                            NCUnitCostTxt4.Text = ""
                            NCWorkDayTxt4.Text = ""
                            NCAdminTxt4.Text = ""
                            NCTrafficTxt4.Text = ""
                            A4NumMaintMethodCombo.SelectedItem = Nothing
                            SavageTxt4.Text = ""

                            A4M1Desc.Text = ""
                            A4M1UnitCostTxt.Text = ""
                            A4M1NumWorkDaysTxt.Text = ""
                            A4M1AdminTxt.Text = ""
                            A4M1TrafficTxt.Text = ""
                            A4M2Desc.Text = ""
                            A4M2UnitCostTxt.Text = ""
                            A4M2NumWorkDaysTxt.Text = ""
                            A4M2AdminTxt.Text = ""
                            A4M2TrafficTxt.Text = ""
                            A4M3Desc.Text = ""
                            A4M3UnitCostTxt.Text = ""
                            A4M3NumWorkDaysTxt.Text = ""
                            A4M3AdminTxt.Text = ""
                            A4M3TrafficTxt.Text = ""
                            A4M4Desc.Text = ""
                            A4M4UnitCostTxt.Text = ""
                            A4M4NumWorkDaysTxt.Text = ""
                            A4M4AdminTxt.Text = ""
                            A4M4TrafficTxt.Text = ""
                            A4M5Desc.Text = ""
                            A4M5UnitCostTxt.Text = ""
                            A4M5NumWorkDaysTxt.Text = ""
                            A4M5AdminTxt.Text = ""
                            A4M5TrafficTxt.Text = ""

                            ' Alternative 3 is cleared the same way. In this branch, where k is 1,
                            ' it is followed by alternative 2.
                            YesNCRadio3.Checked = False
                            NCDescTxt3.Text = ""
                            NCUnitCostTxt3.Text = ""
                            NCWorkDayTxt3.Text = ""
                            NCAdminTxt3.Text = ""
                            NCTrafficTxt3.Text = ""
                            A3NumMaintMethodCombo.SelectedItem = Nothing
                            SavageTxt3.Text = ""

                            A3M1Desc.Text = ""
                            A3M1UnitCostTxt.Text = ""
                            A3M1NumWorkDaysTxt.Text = ""
                            A3M1AdminTxt.Text = ""
                            A3M1TrafficTxt.Text = ""
                            A3M2Desc.Text = ""
                            A3M2UnitCostTxt.Text = ""
                            A3M2NumWorkDaysTxt.Text = ""
                            A3M2AdminTxt.Text = ""
                            A3M2TrafficTxt.Text = ""
                            A3M3Desc.Text = ""
                            A3M3UnitCostTxt.Text = ""
                            A3M3NumWorkDaysTxt.Text = ""
                            A3M3AdminTxt.Text = ""
                            A3M3TrafficTxt.Text = ""
                            A3M4Desc.Text = ""
                            A3M4UnitCostTxt.Text = ""
                            A3M4NumWorkDaysTxt.Text = ""
                            A3M4AdminTxt.Text = ""
                            A3M4TrafficTxt.Text = ""
                            A3M5Desc.Text = ""
                            A3M5UnitCostTxt.Text = ""
                            A3M5NumWorkDaysTxt.Text = ""
                            A3M5AdminTxt.Text = ""
                            A3M5TrafficTxt.Text = ""

                            ' Alternative 2 is the last block cleared when reducing from 5 to 1,
                            ' which leaves alternative 1 as the only one holding entries.
                            YesNCRadio2.Checked = False
                            NCDescTxt2.Text = ""
                            NCUnitCostTxt2.Text = ""
                            NCWorkDayTxt2.Text = ""
                            NCAdminTxt2.Text = ""
                            NCTrafficTxt2.Text = ""
                            A2NumMaintMethodCombo.SelectedItem = Nothing
                            SavageTxt2.Text = ""

                            A2M1Desc.Text = ""
                            A2M1UnitCostTxt.Text = ""
                            A2M1NumWorkDaysTxt.Text = ""
                            A2M1AdminTxt.Text = ""
                            A2M1TrafficTxt.Text = ""
                            A2M2Desc.Text = ""
                            A2M2UnitCostTxt.Text = ""
                            A2M2NumWorkDaysTxt.Text = ""
                            A2M2AdminTxt.Text = ""
                            A2M2TrafficTxt.Text = ""
                            A2M3Desc.Text = ""
                            A2M3UnitCostTxt.Text = ""
                            A2M3NumWorkDaysTxt.Text = ""
                            A2M3AdminTxt.Text = ""
                            A2M3TrafficTxt.Text = ""
                            A2M4Desc.Text = ""
                            A2M4UnitCostTxt.Text = ""
                            A2M4NumWorkDaysTxt.Text = ""
                            A2M4AdminTxt.Text = ""
                            A2M4TrafficTxt.Text = ""
                            A2M5Desc.Text = ""
                            A2M5UnitCostTxt.Text = ""
                            A2M5NumWorkDaysTxt.Text = ""
                            A2M5AdminTxt.Text = ""
                            A2M5TrafficTxt.Text = ""

                        ElseIf DeleteCount = 3 Then

                            ' With an old count of 5 and DeleteCount 3, k is 2. Alternatives 5, 4
                            ' and 3 are reset, and alternatives 1 and 2 keep their entries.
                            YesNCRadio5.Checked = False
                            NCDescTxt5.Text = ""
                            NCUnitCostTxt5.Text = ""
                            NCWorkDayTxt5.Text = ""
                            NCAdminTxt5.Text = ""
                            NCTrafficTxt5.Text = ""
                            A5NumMaintMethodCombo.SelectedItem = Nothing
                            SavageTxt5.Text = ""

                            A5M1Desc.Text = ""
                            A5M1UnitCostTxt.Text = ""
                            A5M1NumWorkDaysTxt.Text = ""
                            A5M1AdminTxt.Text = ""
                            A5M1TrafficTxt.Text = ""
                            A5M2Desc.Text = ""
                            A5M2UnitCostTxt.Text = ""
                            A5M2NumWorkDaysTxt.Text = ""
                            A5M2AdminTxt.Text = ""
                            A5M2TrafficTxt.Text = ""
                            A5M3Desc.Text = ""
                            A5M3UnitCostTxt.Text = ""
                            A5M3NumWorkDaysTxt.Text = ""
                            A5M3AdminTxt.Text = ""
                            A5M3TrafficTxt.Text = ""
                            A5M4Desc.Text = ""
                            A5M4UnitCostTxt.Text = ""
                            A5M4NumWorkDaysTxt.Text = ""
                            A5M4AdminTxt.Text = ""
                            A5M4TrafficTxt.Text = ""
                            A5M5Desc.Text = ""
                            A5M5UnitCostTxt.Text = ""
                            A5M5NumWorkDaysTxt.Text = ""
                            A5M5AdminTxt.Text = ""
                            A5M5TrafficTxt.Text = ""

                            ' This is the second of the three alternatives cleared in the 5-to-2
                            ' case, following the same field pattern as alternative 5.
                            YesNCRadio4.Checked = False
                            NCDescTxt4.Text = ""
                            NCUnitCostTxt4.Text = ""
                            NCWorkDayTxt4.Text = ""
                            NCAdminTxt4.Text = ""
                            NCTrafficTxt4.Text = ""
                            A4NumMaintMethodCombo.SelectedItem = Nothing
                            SavageTxt4.Text = ""

                            A4M1Desc.Text = ""
                            A4M1UnitCostTxt.Text = ""
                            A4M1NumWorkDaysTxt.Text = ""
                            A4M1AdminTxt.Text = ""
                            A4M1TrafficTxt.Text = ""
                            A4M2Desc.Text = ""
                            A4M2UnitCostTxt.Text = ""
                            A4M2NumWorkDaysTxt.Text = ""
                            A4M2AdminTxt.Text = ""
                            A4M2TrafficTxt.Text = ""
                            A4M3Desc.Text = ""
                            A4M3UnitCostTxt.Text = ""
                            A4M3NumWorkDaysTxt.Text = ""
                            A4M3AdminTxt.Text = ""
                            A4M3TrafficTxt.Text = ""
                            A4M4Desc.Text = ""
                            A4M4UnitCostTxt.Text = ""
                            A4M4NumWorkDaysTxt.Text = ""
                            A4M4AdminTxt.Text = ""
                            A4M4TrafficTxt.Text = ""
                            A4M5Desc.Text = ""
                            A4M5UnitCostTxt.Text = ""
                            A4M5NumWorkDaysTxt.Text = ""
                            A4M5AdminTxt.Text = ""
                            A4M5TrafficTxt.Text = ""

                            ' Alternative 3 is the last one cleared here. Alternative 2 is left
                            ' untouched because it is still within the new count of 2.
                            YesNCRadio3.Checked = False
                            NCDescTxt3.Text = ""
                            NCUnitCostTxt3.Text = ""
                            NCWorkDayTxt3.Text = ""
                            NCAdminTxt3.Text = ""
                            NCTrafficTxt3.Text = ""
                            A3NumMaintMethodCombo.SelectedItem = Nothing
                            SavageTxt3.Text = ""

                            A3M1Desc.Text = ""
                            A3M1UnitCostTxt.Text = ""
                            A3M1NumWorkDaysTxt.Text = ""
                            A3M1AdminTxt.Text = ""
                            A3M1TrafficTxt.Text = ""
                            A3M2Desc.Text = ""
                            A3M2UnitCostTxt.Text = ""
                            A3M2NumWorkDaysTxt.Text = ""
                            A3M2AdminTxt.Text = ""
                            A3M2TrafficTxt.Text = ""
                            A3M3Desc.Text = ""
                            A3M3UnitCostTxt.Text = ""
                            A3M3NumWorkDaysTxt.Text = ""
                            A3M3AdminTxt.Text = ""
                            A3M3TrafficTxt.Text = ""
                            A3M4Desc.Text = ""
                            A3M4UnitCostTxt.Text = ""
                            A3M4NumWorkDaysTxt.Text = ""
                            A3M4AdminTxt.Text = ""
                            A3M4TrafficTxt.Text = ""
                            A3M5Desc.Text = ""
                            A3M5UnitCostTxt.Text = ""
                            A3M5NumWorkDaysTxt.Text = ""
                            A3M5AdminTxt.Text = ""
                            A3M5TrafficTxt.Text = ""

                        ElseIf DeleteCount = 2 Then

                            ' With an old count of 5 and DeleteCount 2, k is 3, so only
                            ' alternatives 5 and 4 are reset.
                            YesNCRadio5.Checked = False
                            NCDescTxt5.Text = ""
                            NCUnitCostTxt5.Text = ""
                            NCWorkDayTxt5.Text = ""
                            NCAdminTxt5.Text = ""
                            NCTrafficTxt5.Text = ""
                            A5NumMaintMethodCombo.SelectedItem = Nothing
                            SavageTxt5.Text = ""

                            A5M1Desc.Text = ""
                            A5M1UnitCostTxt.Text = ""
                            A5M1NumWorkDaysTxt.Text = ""
                            A5M1AdminTxt.Text = ""
                            A5M1TrafficTxt.Text = ""
                            A5M2Desc.Text = ""
                            A5M2UnitCostTxt.Text = ""
                            A5M2NumWorkDaysTxt.Text = ""
                            A5M2AdminTxt.Text = ""
                            A5M2TrafficTxt.Text = ""
                            A5M3Desc.Text = ""
                            A5M3UnitCostTxt.Text = ""
                            A5M3NumWorkDaysTxt.Text = ""
                            A5M3AdminTxt.Text = ""
                            A5M3TrafficTxt.Text = ""
                            A5M4Desc.Text = ""
                            A5M4UnitCostTxt.Text = ""
                            A5M4NumWorkDaysTxt.Text = ""
                            A5M4AdminTxt.Text = ""
                            A5M4TrafficTxt.Text = ""
                            A5M5Desc.Text = ""
                            A5M5UnitCostTxt.Text = ""
                            A5M5NumWorkDaysTxt.Text = ""
                            A5M5AdminTxt.Text = ""
                            A5M5TrafficTxt.Text = ""

                            ' Alternative 4 is cleared second in the 5-to-3 case. Alternative 3
                            ' remains in use and keeps its fields.
                            YesNCRadio4.Checked = False
                            NCDescTxt4.Text = ""
                            NCUnitCostTxt4.Text = ""
                            NCWorkDayTxt4.Text = ""
                            NCAdminTxt4.Text = ""
                            NCTrafficTxt4.Text = ""
                            A4NumMaintMethodCombo.SelectedItem = Nothing
                            SavageTxt4.Text = ""

                            A4M1Desc.Text = ""
                            A4M1UnitCostTxt.Text = ""
                            A4M1NumWorkDaysTxt.Text = ""
                            A4M1AdminTxt.Text = ""
                            A4M1TrafficTxt.Text = ""
                            A4M2Desc.Text = ""
                            A4M2UnitCostTxt.Text = ""
                            A4M2NumWorkDaysTxt.Text = ""
                            A4M2AdminTxt.Text = ""
                            A4M2TrafficTxt.Text = ""
                            A4M3Desc.Text = ""
                            A4M3UnitCostTxt.Text = ""
                            A4M3NumWorkDaysTxt.Text = ""
                            A4M3AdminTxt.Text = ""
                            A4M3TrafficTxt.Text = ""
                            A4M4Desc.Text = ""
                            A4M4UnitCostTxt.Text = ""
                            A4M4NumWorkDaysTxt.Text = ""
                            A4M4AdminTxt.Text = ""
                            A4M4TrafficTxt.Text = ""
                            A4M5Desc.Text = ""
                            A4M5UnitCostTxt.Text = ""
                            A4M5NumWorkDaysTxt.Text = ""
                            A4M5AdminTxt.Text = ""
                            A4M5TrafficTxt.Text = ""

                        ElseIf DeleteCount = 1 Then

                            ' With an old count of 5 and DeleteCount 1, k is 4, so only
                            ' alternative 5 is reset, using the same field pattern.
                            YesNCRadio5.Checked = False
                            NCDescTxt5.Text = ""
                            NCUnitCostTxt5.Text = ""
                            NCWorkDayTxt5.Text = ""
                            NCAdminTxt5.Text = ""
                            NCTrafficTxt5.Text = ""
                            A5NumMaintMethodCombo.SelectedItem = Nothing
                            SavageTxt5.Text = ""

                            A5M1Desc.Text = ""
                            A5M1UnitCostTxt.Text = ""
                            A5M1NumWorkDaysTxt.Text = ""
                            A5M1AdminTxt.Text = ""
                            A5M1TrafficTxt.Text = ""
                            A5M2Desc.Text = ""
                            A5M2UnitCostTxt.Text = ""
                            A5M2NumWorkDaysTxt.Text = ""
                            A5M2AdminTxt.Text = ""
                            A5M2TrafficTxt.Text = ""
                            A5M3Desc.Text = ""
                            A5M3UnitCostTxt.Text = ""
                            A5M3NumWorkDaysTxt.Text = ""
                            A5M3AdminTxt.Text = ""
                            A5M3TrafficTxt.Text = ""
                            A5M4Desc.Text = ""
                            A5M4UnitCostTxt.Text = ""
                            A5M4NumWorkDaysTxt.Text = ""
                            A5M4AdminTxt.Text = ""
                            A5M4TrafficTxt.Text = ""
                            A5M5Desc.Text = ""
                            A5M5UnitCostTxt.Text = ""
                            A5M5NumWorkDaysTxt.Text = ""
                            A5M5AdminTxt.Text = ""
                            A5M5TrafficTxt.Text = ""

                        End If

                    ElseIf PublicNumberAlternatives = 4 Then

                        ' The old count is 4 here, so alternative 5 is not touched in any case.
                        ' DeleteCount 3 means k is 1, and alternatives 4, 3 and 2 are reset.
                        If DeleteCount = 3 Then

                            ' Alternative 4's radio button, NC boxes, method combo and Savage box
                            ' are cleared first, followed by its five method rows.
                            YesNCRadio4.Checked = False
                            NCDescTxt4.Text = ""
                            NCUnitCostTxt4.Text = ""
                            NCWorkDayTxt4.Text = ""
                            NCAdminTxt4.Text = ""
                            NCTrafficTxt4.Text = ""
                            A4NumMaintMethodCombo.SelectedItem = Nothing
                            SavageTxt4.Text = ""

                            A4M1Desc.Text = ""
                            A4M1UnitCostTxt.Text = ""
                            A4M1NumWorkDaysTxt.Text = ""
                            A4M1AdminTxt.Text = ""
                            A4M1TrafficTxt.Text = ""
                            A4M2Desc.Text = ""
                            A4M2UnitCostTxt.Text = ""
                            A4M2NumWorkDaysTxt.Text = ""
                            A4M2AdminTxt.Text = ""
                            A4M2TrafficTxt.Text = ""
                            A4M3Desc.Text = ""
                            A4M3UnitCostTxt.Text = ""
                            A4M3NumWorkDaysTxt.Text = ""
                            A4M3AdminTxt.Text = ""
                            A4M3TrafficTxt.Text = ""
                            A4M4Desc.Text = ""
                            A4M4UnitCostTxt.Text = ""
                            A4M4NumWorkDaysTxt.Text = ""
                            A4M4AdminTxt.Text = ""
                            A4M4TrafficTxt.Text = ""
                            A4M5Desc.Text = ""
                            A4M5UnitCostTxt.Text = ""
                            A4M5NumWorkDaysTxt.Text = ""
                            A4M5AdminTxt.Text = ""
                            A4M5TrafficTxt.Text = ""

                            ' Alternative 3 comes second in the 4-to-1 case, with the same fields
                            ' cleared.
                            YesNCRadio3.Checked = False
                            NCDescTxt3.Text = ""
                            NCUnitCostTxt3.Text = ""
                            NCWorkDayTxt3.Text = ""
                            NCAdminTxt3.Text = ""
                            NCTrafficTxt3.Text = ""
                            A3NumMaintMethodCombo.SelectedItem = Nothing
                            SavageTxt3.Text = ""

                            A3M1Desc.Text = ""
                            A3M1UnitCostTxt.Text = ""
                            A3M1NumWorkDaysTxt.Text = ""
                            A3M1AdminTxt.Text = ""
                            A3M1TrafficTxt.Text = ""
                            A3M2Desc.Text = ""
                            A3M2UnitCostTxt.Text = ""
                            A3M2NumWorkDaysTxt.Text = ""
                            A3M2AdminTxt.Text = ""
                            A3M2TrafficTxt.Text = ""
                            A3M3Desc.Text = ""
                            A3M3UnitCostTxt.Text = ""
                            A3M3NumWorkDaysTxt.Text = ""
                            A3M3AdminTxt.Text = ""
                            A3M3TrafficTxt.Text = ""
                            A3M4Desc.Text = ""
                            A3M4UnitCostTxt.Text = ""
                            A3M4NumWorkDaysTxt.Text = ""
                            A3M4AdminTxt.Text = ""
                            A3M4TrafficTxt.Text = ""
                            A3M5Desc.Text = ""
                            A3M5UnitCostTxt.Text = ""
                            A3M5NumWorkDaysTxt.Text = ""
                            A3M5AdminTxt.Text = ""
                            A3M5TrafficTxt.Text = ""

                            ' Alternative 2 comes last in the 4-to-1 case, leaving only
                            ' alternative 1 with entries.
                            YesNCRadio2.Checked = False
                            NCDescTxt2.Text = ""
                            NCUnitCostTxt2.Text = ""
                            NCWorkDayTxt2.Text = ""
                            NCAdminTxt2.Text = ""
                            NCTrafficTxt2.Text = ""
                            A2NumMaintMethodCombo.SelectedItem = Nothing
                            SavageTxt2.Text = ""

                            A2M1Desc.Text = ""
                            A2M1UnitCostTxt.Text = ""
                            A2M1NumWorkDaysTxt.Text = ""
                            A2M1AdminTxt.Text = ""
                            A2M1TrafficTxt.Text = ""
                            A2M2Desc.Text = ""
                            A2M2UnitCostTxt.Text = ""
                            A2M2NumWorkDaysTxt.Text = ""
                            A2M2AdminTxt.Text = ""
                            A2M2TrafficTxt.Text = ""
                            A2M3Desc.Text = ""
                            A2M3UnitCostTxt.Text = ""
                            A2M3NumWorkDaysTxt.Text = ""
                            A2M3AdminTxt.Text = ""
                            A2M3TrafficTxt.Text = ""
                            A2M4Desc.Text = ""
                            A2M4UnitCostTxt.Text = ""
                            A2M4NumWorkDaysTxt.Text = ""
                            A2M4AdminTxt.Text = ""
                            A2M4TrafficTxt.Text = ""
                            A2M5Desc.Text = ""
                            A2M5UnitCostTxt.Text = ""
                            A2M5NumWorkDaysTxt.Text = ""
                            A2M5AdminTxt.Text = ""
                            A2M5TrafficTxt.Text = ""

                        ElseIf DeleteCount = 2 Then

                            ' With an old count of 4 and DeleteCount 2, k is 2. Alternatives 4 and
                            ' 3 are reset, and alternatives 1 and 2 are kept.
                            YesNCRadio4.Checked = False
                            NCDescTxt4.Text = ""
                            NCUnitCostTxt4.Text = ""
                            NCWorkDayTxt4.Text = ""
                            NCAdminTxt4.Text = ""
                            NCTrafficTxt4.Text = ""
                            A4NumMaintMethodCombo.SelectedItem = Nothing
                            SavageTxt4.Text = ""

                            A4M1Desc.Text = ""
                            A4M1UnitCostTxt.Text = ""
                            A4M1NumWorkDaysTxt.Text = ""
                            A4M1AdminTxt.Text = ""
                            A4M1TrafficTxt.Text = ""
                            A4M2Desc.Text = ""
                            A4M2UnitCostTxt.Text = ""
                            A4M2NumWorkDaysTxt.Text = ""
                            A4M2AdminTxt.Text = ""
                            A4M2TrafficTxt.Text = ""
                            A4M3Desc.Text = ""
                            A4M3UnitCostTxt.Text = ""
                            A4M3NumWorkDaysTxt.Text = ""
                            A4M3AdminTxt.Text = ""
                            A4M3TrafficTxt.Text = ""
                            A4M4Desc.Text = ""
                            A4M4UnitCostTxt.Text = ""
                            A4M4NumWorkDaysTxt.Text = ""
                            A4M4AdminTxt.Text = ""
                            A4M4TrafficTxt.Text = ""
                            A4M5Desc.Text = ""
                            A4M5UnitCostTxt.Text = ""
                            A4M5NumWorkDaysTxt.Text = ""
                            A4M5AdminTxt.Text = ""
                            A4M5TrafficTxt.Text = ""

                            ' Alternative 3 is the second and final block cleared in the 4-to-2
                            ' case.
                            YesNCRadio3.Checked = False
                            NCDescTxt3.Text = ""
                            NCUnitCostTxt3.Text = ""
                            NCWorkDayTxt3.Text = ""
                            NCAdminTxt3.Text = ""
                            NCTrafficTxt3.Text = ""
                            A3NumMaintMethodCombo.SelectedItem = Nothing
                            SavageTxt3.Text = ""

                            A3M1Desc.Text = ""
                            A3M1UnitCostTxt.Text = ""
                            A3M1NumWorkDaysTxt.Text = ""
                            A3M1AdminTxt.Text = ""
                            A3M1TrafficTxt.Text = ""
                            A3M2Desc.Text = ""
                            A3M2UnitCostTxt.Text = ""
                            A3M2NumWorkDaysTxt.Text = ""
                            A3M2AdminTxt.Text = ""
                            A3M2TrafficTxt.Text = ""
                            A3M3Desc.Text = ""
                            A3M3UnitCostTxt.Text = ""
                            A3M3NumWorkDaysTxt.Text = ""
                            A3M3AdminTxt.Text = ""
                            A3M3TrafficTxt.Text = ""
                            A3M4Desc.Text = ""
                            A3M4UnitCostTxt.Text = ""
                            A3M4NumWorkDaysTxt.Text = ""
                            A3M4AdminTxt.Text = ""
                            A3M4TrafficTxt.Text = ""
                            A3M5Desc.Text = ""
                            A3M5UnitCostTxt.Text = ""
                            A3M5NumWorkDaysTxt.Text = ""
                            A3M5AdminTxt.Text = ""
                            A3M5TrafficTxt.Text = ""

                        ElseIf DeleteCount = 1 Then

                            ' With an old count of 4 and DeleteCount 1, k is 3, so only
                            ' alternative 4 is reset.
                            YesNCRadio4.Checked = False
                            NCDescTxt4.Text = ""
                            NCUnitCostTxt4.Text = ""
                            NCWorkDayTxt4.Text = ""
                            NCAdminTxt4.Text = ""
                            NCTrafficTxt4.Text = ""
                            A4NumMaintMethodCombo.SelectedItem = Nothing
                            SavageTxt4.Text = ""

                            A4M1Desc.Text = ""
                            A4M1UnitCostTxt.Text = ""
                            A4M1NumWorkDaysTxt.Text = ""
                            A4M1AdminTxt.Text = ""
                            A4M1TrafficTxt.Text = ""
                            A4M2Desc.Text = ""
                            A4M2UnitCostTxt.Text = ""
                            A4M2NumWorkDaysTxt.Text = ""
                            A4M2AdminTxt.Text = ""
                            A4M2TrafficTxt.Text = ""
                            A4M3Desc.Text = ""
                            A4M3UnitCostTxt.Text = ""
                            A4M3NumWorkDaysTxt.Text = ""
                            A4M3AdminTxt.Text = ""
                            A4M3TrafficTxt.Text = ""
                            A4M4Desc.Text = ""
                            A4M4UnitCostTxt.Text = ""
                            A4M4NumWorkDaysTxt.Text = ""
                            A4M4AdminTxt.Text = ""
                            A4M4TrafficTxt.Text = ""
                            A4M5Desc.Text = ""
                            A4M5UnitCostTxt.Text = ""
                            A4M5NumWorkDaysTxt.Text = ""
                            A4M5AdminTxt.Text = ""
                            A4M5TrafficTxt.Text = ""

                        End If

                    ElseIf PublicNumberAlternatives = 3 Then

                        ' With an old count of 3 and DeleteCount 2, k is 1, so alternatives 3 and
                        ' 2 are reset.
                        If DeleteCount = 2 Then

                            YesNCRadio3.Checked = False
                            NCDescTxt3.Text = ""
                            NCUnitCostTxt3.Text = ""
                            NCWorkDayTxt3.Text = ""
                            NCAdminTxt3.Text = ""
                            NCTrafficTxt3.Text = ""
                            A3NumMaintMethodCombo.SelectedItem = Nothing
                            SavageTxt3.Text = ""

                            A3M1Desc.Text = ""
                            A3M1UnitCostTxt.Text = ""
                            A3M1NumWorkDaysTxt.Text = ""
                            A3M1AdminTxt.Text = ""
                            A3M1TrafficTxt.Text = ""
                            A3M2Desc.Text = ""
                            A3M2UnitCostTxt.Text = ""
                            A3M2NumWorkDaysTxt.Text = ""
                            A3M2AdminTxt.Text = ""
                            A3M2TrafficTxt.Text = ""
                            A3M3Desc.Text = ""
                            A3M3UnitCostTxt.Text = ""
                            A3M3NumWorkDaysTxt.Text = ""
                            A3M3AdminTxt.Text = ""
                            A3M3TrafficTxt.Text = ""
                            A3M4Desc.Text = ""
                            A3M4UnitCostTxt.Text = ""
                            A3M4NumWorkDaysTxt.Text = ""
                            A3M4AdminTxt.Text = ""
                            A3M4TrafficTxt.Text = ""
                            A3M5Desc.Text = ""
                            A3M5UnitCostTxt.Text = ""
                            A3M5NumWorkDaysTxt.Text = ""
                            A3M5AdminTxt.Text = ""
                            A3M5TrafficTxt.Text = ""

                            ' Alternative 2 is cleared last in the 3-to-1 case, using the same
                            ' radio, NC, combo, Savage and method-row pattern.
                            YesNCRadio2.Checked = False
                            NCDescTxt2.Text = ""
                            NCUnitCostTxt2.Text = ""
                            NCWorkDayTxt2.Text = ""
                            NCAdminTxt2.Text = ""
                            NCTrafficTxt2.Text = ""
                            A2NumMaintMethodCombo.SelectedItem = Nothing
                            SavageTxt2.Text = ""

                            A2M1Desc.Text = ""
                            A2M1UnitCostTxt.Text = ""
                            A2M1NumWorkDaysTxt.Text = ""
                            A2M1AdminTxt.Text = ""
                            A2M1TrafficTxt.Text = ""
                            A2M2Desc.Text = ""
                            A2M2UnitCostTxt.Text = ""
                            A2M2NumWorkDaysTxt.Text = ""
                            A2M2AdminTxt.Text = ""
                            A2M2TrafficTxt.Text = ""
                            A2M3Desc.Text = ""
                            A2M3UnitCostTxt.Text = ""
                            A2M3NumWorkDaysTxt.Text = ""
                            A2M3AdminTxt.Text = ""
                            A2M3TrafficTxt.Text = ""
                            A2M4Desc.Text = ""
                            A2M4UnitCostTxt.Text = ""
                            A2M4NumWorkDaysTxt.Text = ""
                            A2M4AdminTxt.Text = ""
                            A2M4TrafficTxt.Text = ""
                            A2M5Desc.Text = ""
                            A2M5UnitCostTxt.Text = ""
                            A2M5NumWorkDaysTxt.Text = ""
                            A2M5AdminTxt.Text = ""
                            A2M5TrafficTxt.Text = ""

                        ElseIf DeleteCount = 1 Then

                            ' With an old count of 3 and DeleteCount 1, k is 2, so only
                            ' alternative 3 is reset.
                            YesNCRadio3.Checked = False
                            NCDescTxt3.Text = ""
                            NCUnitCostTxt3.Text = ""
                            NCWorkDayTxt3.Text = ""
                            NCAdminTxt3.Text = ""
                            NCTrafficTxt3.Text = ""
                            A3NumMaintMethodCombo.SelectedItem = Nothing
                            SavageTxt3.Text = ""

                            A3M1Desc.Text = ""
                            A3M1UnitCostTxt.Text = ""
                            A3M1NumWorkDaysTxt.Text = ""
                            A3M1AdminTxt.Text = ""
                            A3M1TrafficTxt.Text = ""
                            A3M2Desc.Text = ""
                            A3M2UnitCostTxt.Text = ""
                            A3M2NumWorkDaysTxt.Text = ""
                            A3M2AdminTxt.Text = ""
                            A3M2TrafficTxt.Text = ""
                            A3M3Desc.Text = ""
                            A3M3UnitCostTxt.Text = ""
                            A3M3NumWorkDaysTxt.Text = ""
                            A3M3AdminTxt.Text = ""
                            A3M3TrafficTxt.Text = ""
                            A3M4Desc.Text = ""
                            A3M4UnitCostTxt.Text = ""
                            A3M4NumWorkDaysTxt.Text = ""
                            A3M4AdminTxt.Text = ""
                            A3M4TrafficTxt.Text = ""
                            A3M5Desc.Text = ""
                            A3M5UnitCostTxt.Text = ""
                            A3M5NumWorkDaysTxt.Text = ""
                            A3M5AdminTxt.Text = ""
                            A3M5TrafficTxt.Text = ""

                        End If

                    ElseIf PublicNumberAlternatives = 2 Then

                        ' When the old count is 2, DeleteCount is not tested, so alternative 2 is
                        ' cleared every time this branch runs with the delete flag set.
                        YesNCRadio2.Checked = False
                        NCDescTxt2.Text = ""
                        NCUnitCostTxt2.Text = ""
                        NCWorkDayTxt2.Text = ""
                        NCAdminTxt2.Text = ""
                        NCTrafficTxt2.Text = ""
                        A2NumMaintMethodCombo.SelectedItem = Nothing
                        SavageTxt2.Text = ""

                        ' The five method rows of alternative 2 are emptied here, the same as in
                        ' every other block of this branch.
                        A2M1Desc.Text = ""
                        A2M1UnitCostTxt.Text = ""
                        A2M1NumWorkDaysTxt.Text = ""
                        A2M1AdminTxt.Text = ""
                        A2M1TrafficTxt.Text = ""
                        A2M2Desc.Text = ""
                        A2M2UnitCostTxt.Text = ""
                        A2M2NumWorkDaysTxt.Text = ""
                        A2M2AdminTxt.Text = ""
                        A2M2TrafficTxt.Text = ""
                        A2M3Desc.Text = ""
                        A2M3UnitCostTxt.Text = ""
                        A2M3NumWorkDaysTxt.Text = ""
                        A2M3AdminTxt.Text = ""
                        A2M3TrafficTxt.Text = ""
                        A2M4Desc.Text = ""
                        A2M4UnitCostTxt.Text = ""
                        A2M4NumWorkDaysTxt.Text = ""
                        A2M4AdminTxt.Text = ""
                        A2M4TrafficTxt.Text = ""
                        A2M5Desc.Text = ""
                        A2M5UnitCostTxt.Text = ""
                        A2M5NumWorkDaysTxt.Text = ""
                        A2M5AdminTxt.Text = ""
                        A2M5TrafficTxt.Text = ""

                    End If
                    'Moves the focus back to TabPage6
                    TabControlAlternative.SelectedTab = TabPage6

                End If
                ' This loop runs whether or not the delete flag was set. It recomputes the
                ' alternatives that remain, indices 0 to k-1. For example, after dropping from 5
                ' to 2 it calls UpdateCost for indices 0 and 1, and then the chart is redrawn.
                For loop11 = 0 To k - 1
                    'updates the spread sheet with the new data
                    UpdateCost(loop11)
                Next loop11
                'draws the cumulative cost graph
                DrawCFDChart()
            End If

            ' The new count is stored only now, after every branch has compared k against the old
            ' value. The next press will compare against this k.
            PublicNumberAlternatives = k
            ' The delete flag is cleared on every pass that passes validation, so a later
            ' reduction removes sheets and fields only if the flag is set to True again before
            ' that press.
            PublicDeleteAlternatives = False

            ' The method counts are recorded for alternatives 1 to k from their combos, and
            ' alternatives beyond k are set to zero. For example, k of 3 stores the selections
            ' from the first three combos and 0 for alternatives 4 and 5. If k is outside 1 to 5,
            ' none of the five values changes.
            If k = 1 Then
                ' With Option Strict Off, the combo's Object selection is converted implicitly to
                ' the target type as it is assigned.
                PublicA1NumberMethods = A1NumMaintMethodCombo.SelectedItem
                ' Zero marks alternative 2 as not in use, which keeps the stored counts consistent
                ' with a single-alternative workbook.
                PublicA2NumberMethods = 0
                PublicA3NumberMethods = 0
                PublicA4NumberMethods = 0
                PublicA5NumberMethods = 0
            ElseIf k = 2 Then
                PublicA1NumberMethods = A1NumMaintMethodCombo.SelectedItem
                PublicA2NumberMethods = A2NumMaintMethodCombo.SelectedItem
                PublicA3NumberMethods = 0
                PublicA4NumberMethods = 0
                PublicA5NumberMethods = 0
            ElseIf k = 3 Then
                PublicA1NumberMethods = A1NumMaintMethodCombo.SelectedItem
                PublicA2NumberMethods = A2NumMaintMethodCombo.SelectedItem
                PublicA3NumberMethods = A3NumMaintMethodCombo.SelectedItem
                ' Alternatives 4 and 5 are zeroed because only the first three are active when k
                ' is 3.
                PublicA4NumberMethods = 0
                PublicA5NumberMethods = 0
            ElseIf k = 4 Then
                PublicA1NumberMethods = A1NumMaintMethodCombo.SelectedItem
                PublicA2NumberMethods = A2NumMaintMethodCombo.SelectedItem
                PublicA3NumberMethods = A3NumMaintMethodCombo.SelectedItem
                PublicA4NumberMethods = A4NumMaintMethodCombo.SelectedItem
                PublicA5NumberMethods = 0
            ElseIf k = 5 Then
                PublicA1NumberMethods = A1NumMaintMethodCombo.SelectedItem
                PublicA2NumberMethods = A2NumMaintMethodCombo.SelectedItem
                PublicA3NumberMethods = A3NumMaintMethodCombo.SelectedItem
                PublicA4NumberMethods = A4NumMaintMethodCombo.SelectedItem
                ' Only when all five alternatives are in use is every method count read from its
                ' combo.
                PublicA5NumberMethods = A5NumMaintMethodCombo.SelectedItem
            End If

            ' The changed flag is raised on every completed pass, including one where the count
            ' did not change and only the costs were refreshed.
            LCCADataChanged = True

            ' This is the normal exit. It restores the cursor that was set to the wait cursor at
            ' the start of the handler.
            Me.Cursor = Cursors.Default
        End If
    End Sub

End Class
