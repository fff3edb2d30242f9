' Reads scenario results from the "LCCA" sheet of an open MDI child whose caption starts with
' "Workbook", filling lccaSummary, lccaDetailedPlans, gNoScenarios and txtProjectScenarios.
' Project area is shown in txtProjArea and recomputed whenever the length or lane textbox changes.
' Choosing a scenario in CBScenario, or pressing the compute button, passes the selected item to
' Calculate_Scenario_PV; the combo change also passes it to PopulateDataGrid. A separate button
' opens an activity-selection form loaded from an XML file under the startup folder.
Imports System.Drawing.Printing

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread.Model

Imports EvroVel.Global_Renamed
Imports EvroVel.LCCAOutputs

Partial Public Class LCCACalc2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the LCCA sheet of the open results workbook into lccaSummary (one entry per scenario)
    ''' and lccaDetailedPlans (scenario, activity). Both arrays are used from index 1, and
    ''' gNoScenarios holds the scenario count. Exits early, leaving gNoScenarios at 0, when length
    ''' or lane count is empty or not numeric.
    ''' </summary>
    Private Sub Retrieve_Scenarios()
        Dim gResultsForTotals As TotalResults
        Dim gSpreadsheet As Boolean, gNoRows As Integer
        Dim gProjLength As Double, gLanes As Single, gProjArea As Double
        Dim gResultType As String
        Dim gLCActivities As Integer
        Dim gNoProjects As Integer
        Dim gLoopChild As Integer, gActivityRow As Integer, gSumRow As Integer

        gNoScenarios = 0

        'check if Project Length is not null
        If Not IsNumeric(txtProjLength.Text) Then Exit Sub
        gProjLength = txtProjLength.Text
        If Not IsNumeric(txtNoLanes.Text) Then Exit Sub
        gLanes = txtNoLanes.Text

        gProjArea = gProjLength * gLanes

        ' If several MDI children have a caption starting with "Workbook", the last one in the
        ' list is used.
        For gLoopChild = 0 To Main.MdiChildren.Count - 1
            If Mid(Main.MdiChildren(gLoopChild).Text, 1, 8) = "Workbook" Then
                gResultsForTotals = Main.MdiChildren(gLoopChild)
            End If
        Next


        gSpreadsheet = False
        gSumRow = 0
        gActivityRow = 0
        gNoRows = gResultsForTotals.FpSpread1.Sheets("LCCA").RowCount

        'Find Total row in Summary Table
        For gLoopChild = 0 To gNoRows - 1
            gResultType = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 0).Value
            If gResultType = "SUMMARY" Then
                gSumRow = gLoopChild + 2
                gSpreadsheet = True
            ElseIf gResultType = "DETAILED CALCULATIONS" Then
                gActivityRow = gLoopChild - 2
                gSpreadsheet = True
            End If
        Next
        ' The body runs once at most, because gSpreadsheet is cleared at its end; if neither
        ' marker is found it never runs and gNoScenarios stays 0.
        Do While gSpreadsheet = True

            gLCActivities = 0
            ' A filled column 0 starts a new scenario, and each blank row below it adds one
            ' activity to that scenario. Example: rows "A", blank, blank, "B" give A three
            ' activities and B one. A blank first row increments entry 0.
            ReDim lccaSummary(1)
            gNoProjects = 0
            For gLoopChild = gSumRow To gActivityRow

                If gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 0).Value <> Nothing Then
                    gLCActivities = gLCActivities + 1
                    ReDim Preserve lccaSummary(gLCActivities)
                    With lccaSummary(gLCActivities)
                        .Scenario = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 0).Value
                        .NoActivities = 1
                        .TotalNetValue = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 1).Value
                        .Rank = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 2).Value
                        .RemainLife = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 3).Value
                    End With
                Else
                    lccaSummary(gLCActivities).NoActivities = lccaSummary(gLCActivities).NoActivities + 1
                End If
            Next
            txtProjectScenarios.Text = gLCActivities
            gNoScenarios = gLCActivities
            gSpreadsheet = False


        Loop
        ' The detailed table is taken to start four rows below the DETAILED CALCULATIONS marker.
        ' Example: marker at row 20, so gActivityRow is 18 and gSumRow becomes 24.
        gSumRow = gActivityRow + 6
        gSpreadsheet = True
        ' The range ends at the last row whose column 1 is filled, so the blank separator rows
        ' between scenarios stay inside it and the blank rows after the table stay out.
        For gLoopChild = gSumRow To gNoRows - 1
            ' If no filled column-1 cell exists from gSumRow on, gActivityRow keeps the summary
            ' end, which lies below gSumRow, so the next loop reads nothing.
            If gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 1).Value <> Nothing Then gActivityRow = gLoopChild
        Next
        Do While gSpreadsheet = True

            gNoProjects = 0
            ' Bounds are fixed at 50 scenarios by 100 activities, both used from index 1. A larger
            ' sheet raises an index-out-of-range error.
            ReDim lccaDetailedPlans(50, 100)
            gLCActivities = 0
            For gLoopChild = gSumRow To gActivityRow
                If gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 0).Value <> Nothing Then
                    gNoProjects = gNoProjects + 1
                    gLCActivities = 0
                    gLCActivities = gLCActivities + 1
                    With lccaDetailedPlans(gNoProjects, gLCActivities)
                        .Sequence = gLCActivities
                        .Description = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 1).Value
                        .Year = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 2).Value
                        .EstServLife = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 3).Value
                        ' Agency cost is divided by gProjArea, which is length times lanes and not
                        ' the txtProjArea value. Example: 50,000 with length 2 and lanes 2 stores
                        ' 12,500.
                        .AgCosts = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 4).Value / gProjArea
                        .AADT = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 5).Value
                        ' WorkPeriod comes from the same fixed cell (row 2, column 9) for every
                        ' activity.
                        .WorkPeriod = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(2, 9).Value
                        .LaneMile = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 6).Value
                        .ConstrDays = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 7).Value
                        ' A blank or non-numeric user-cost cell is stored as 0 rather than copied.
                        If IsNumeric(gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 8).Value) Then _
          .UserCosts = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 8).Value Else _
          .UserCosts = 0
                        .AnnualMaint = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 9).Value
                        .PV = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 10).Value
                    End With
                Else
                    ' A row with blank column 0 becomes the next activity of the current scenario.
                    ' If the table starts with such a row, it lands under scenario 0.
                    gLCActivities = gLCActivities + 1
                    With lccaDetailedPlans(gNoProjects, gLCActivities)
                        .Sequence = gLCActivities
                        .Description = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 1).Value
                        .Year = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 2).Value
                        .EstServLife = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 3).Value
                        .AgCosts = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 4).Value / gProjArea
                        .AADT = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 5).Value
                        .WorkPeriod = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(2, 9).Value
                        .LaneMile = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 6).Value
                        .ConstrDays = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 7).Value
                        If IsNumeric(gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 8).Value) Then _
          .UserCosts = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 8).Value Else _
          .UserCosts = 0
                        .AnnualMaint = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 9).Value
                        .PV = gResultsForTotals.FpSpread1.Sheets("LCCA").Cells(gLoopChild, 10).Value
                    End With
                End If
            Next
            gSpreadsheet = False

        Loop
        gLCActivities = 0
    End Sub


    Private Sub txtProjLength_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProjLength.TextChanged
        If IsNumeric(txtProjLength.Text) And IsNumeric(txtNoLanes.Text) Then
            If txtProjLength.Text = "" Then
                txtProjArea.Text = "0"
            Else
                ' Area is length × lanes × 5280 × (12/36) × 4, rounded to no decimals with digit
                ' grouping. Example: length 2, lanes 2 gives 21,120 × 1/3 = 7,040 × 4 = "28,160".
                txtProjArea.Text = txtProjLength.Text * txtNoLanes.Text * 5280 * (12 / 36) * 4
                txtProjArea.Text = FormatNumber(txtProjArea.Text, 0, , , TriState.True)
            End If
        Else
            ' Any non-numeric input in either box shows the text "Null" instead of an area.
            txtProjArea.Text = "Null"
        End If
    End Sub

    Private Sub txtNoLanes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNoLanes.TextChanged
        If IsNumeric(txtProjLength.Text) And IsNumeric(txtNoLanes.Text) Then
            If txtProjLength.Text = "" Then
                txtProjArea.Text = "0"
            Else
                ' Same computation as the length handler, so the area follows edits to either box.
                txtProjArea.Text = txtProjLength.Text * txtNoLanes.Text * 5280 * (12 / 36) * 4
                txtProjArea.Text = FormatNumber(txtProjArea.Text, 0, , , TriState.True)
            End If
        Else
            txtProjArea.Text = "Null"
        End If

    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Dim gSelectChildForm As SelectActivity

        Dim gScenario As Integer, gNoRows As Integer
        Dim strPath As String, strXMLToOpen As String, xmlIn As System.IO.Stream

        ' With no item selected, SelectedItem is Nothing and converts to 0, so the check below
        ' also catches an empty selection.
        gScenario = CBScenario.SelectedItem
        gNoRows = DataGridView1.Rows.Count

        If gScenario = 0 Then
            MessageBox.Show("One Scenario must be selected first.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3)
            Exit Sub
        End If
        gSelectChildForm = New SelectActivity
        Me.Cursor = Cursors.WaitCursor
        gSelectChildForm.MdiParent = Main

        xmlIn = Nothing
        strPath = Application.StartupPath()
        If Not System.IO.Directory.Exists(strPath) Then System.IO.Directory.CreateDirectory(strPath)
        ' The activity list is read from Data\SelectActivity.xml under the application's startup
        ' folder.
        strXMLToOpen = strPath & "\Data\" & "SelectActivity.xml"

        Try
            ' OpenOrCreate creates an empty file when none exists, rather than throwing a
            ' not-found error. A failure while opening or loading is reported and the form is
            ' still shown.
            xmlIn = System.IO.File.Open(strXMLToOpen, IO.FileMode.OpenOrCreate)
            If Not (xmlIn Is Nothing) Then gSelectChildForm.FpSpread1.Open(xmlIn)
        Catch ex As Exception

            MessageBox.Show("Cannot find activity file from disk. Original error: " & ex.Message)
        Finally

            ' The stream is closed whether loading succeeded or not. It stays Nothing if File.Open
            ' threw, hence the check.
            If Not (xmlIn Is Nothing) Then
                xmlIn.Close()
            End If


        End Try

        gSelectChildForm.Show()
        gSelectChildForm.BringToFront()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub txtProjArea_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProjArea.Leave
        If txtProjArea.Text = Nothing Then
            Exit Sub
        Else
            Try
                ' Re-displays the value with digit grouping and no decimals, e.g. "1234567.8"
                ' becomes "1,234,568". Text FormatNumber cannot convert throws, and the catch
                ' leaves it unchanged.
                txtProjArea.Text = FormatNumber(txtProjArea.Text, 0, , , TriState.True)

            Catch exp As Exception
                Exit Sub
            End Try
        End If

    End Sub

    Private Sub txtScenarioPV_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtScenarioPV.Leave
        If txtScenarioPV.Text = Nothing Then
            Exit Sub
        Else
            Try
                ' Same formatting as the area box: digit grouping and no decimals, with
                ' unconvertible text left as typed.
                txtScenarioPV.Text = FormatNumber(txtScenarioPV.Text, 0, , , TriState.True)

            Catch exp As Exception
                Exit Sub
            End Try
        End If

    End Sub

    Private Sub CBScenario_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBScenario.SelectedIndexChanged
        ' The grid is filled before the PV is computed for the newly chosen scenario.
        PopulateDataGrid(CBScenario.SelectedItem)
        Calculate_Scenario_PV(CBScenario.SelectedItem)

    End Sub

    Private Sub cmdComputePV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdComputePV.Click

        ' Recomputes the PV for the currently selected scenario, as a combo change does.
        Calculate_Scenario_PV(CBScenario.SelectedItem)
        Dim gCurrentRow As Integer, gStartRow As Integer, gEndRow As Integer

        ' txtProjectScenarios holds the scenario count written by Retrieve_Scenarios. A blank or
        ' non-numeric value there throws on conversion to Integer.
        gEndRow = txtProjectScenarios.Text
        gStartRow = 1
        For gCurrentRow = gStartRow To gEndRow
        Next


    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Closing the form ends this screen; the arrays and gNoScenarios are not reset here.
        Me.Close()

    End Sub

End Class
