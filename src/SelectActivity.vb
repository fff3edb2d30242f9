''' <summary>
''' Shows a spreadsheet of activity rows that the user can delete, edit and save to
''' Data\SelectActivity.xml under the startup folder, or copy into the LCCA calculation windows. The
''' hidden label lblSelectedRow carries the selected row index from SelectionChanged to the Delete
''' button, whose enabled state follows that label's text. bolDataChange is set by keystrokes and
''' deletions and read on closing to offer a save. Double-clicking a first-column cell appends that
''' row's activity to every LCCA window's grid, adds a trailing Salvage row, recalculates and closes
''' the form.
''' </summary>
Public Class SelectActivity
    ''' <summary>
    ''' Set on any keystroke in the grid or on a deletion, and cleared only when the closing prompt
    ''' saves.
    ''' </summary>
    Public bolDataChange As Boolean = False

    Private Sub cmdDeleteRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteRecord.Click
        ' The row index comes from the hidden label and is reset to 0 after removal, which
        ' disables Delete until another row is selected.
        Dim selectedRow = FpSpread1.ActiveSheet.Rows(CInt(lblSelectedRow.Text))
        selectedRow.Remove()
        bolDataChange = True
        lblSelectedRow.Text = 0
    End Sub

    Private Sub cmdLeave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLeave.Click
        Me.Close()
    End Sub

    Private Sub cmdSaveModifications_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveModifications.Click
        Dim filename As String

        filename = Application.StartupPath & "\Data\SelectActivity.xml"

        ' Overwrites the same file that the closing prompt writes.
        FpSpread1.Save(filename, False)
    End Sub

    Private Sub lblSelectedRow_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSelectedRow.TextChanged
        ' Row 0 counts as no selection, because SelectionChanged never stores row 0.
        If CInt(lblSelectedRow.Text) > 0 Then
            cmdDeleteRecord.Enabled = True
        Else
            cmdDeleteRecord.Enabled = False
        End If
    End Sub

    Private Sub SelectActivity_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim intresponse As Object
        Dim filename As String
        If bolDataChange Then
            ' Answering No closes without saving, and neither answer cancels the close.
            intresponse = MessageBox.Show("Do you want to save modifications?", "Save Data", MessageBoxButtons.YesNo)
            If intresponse = DialogResult.Yes Then
                filename = Application.StartupPath & "\Data\SelectActivity.xml"

                FpSpread1.Save(filename, False)

                bolDataChange = False
            End If
        End If
    End Sub

    Private Sub SelectActivity_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        lblSelectedRow.Text = 0
    End Sub

    Private Sub FpSpread1_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpSpread1.CellDoubleClick

        ' Only first-column cells below row 0 act, and a blank first cell does nothing after the
        ' values are read.
        If e.Column = 0 And e.Row > 0 Then
            Dim x As LCCACalc2

            Dim strMeasurement As String
            Dim strActivity As String
            Dim strTimeValue As String
            Dim strInvestmentYear As String
            Dim strTimeType As String
            Dim strCostThousand As String
            Dim strAlternativeName As String

            strAlternativeName = FpSpread1.Sheets(0).Cells(e.Row, 0).Value
            strMeasurement = FpSpread1.Sheets(0).Cells(e.Row, 1).Value
            strActivity = FpSpread1.Sheets(0).Cells(e.Row, 2).Value
            strTimeValue = FpSpread1.Sheets(0).Cells(e.Row, 3).Value
            strInvestmentYear = FpSpread1.Sheets(0).Cells(e.Row, 4).Value
            strTimeType = FpSpread1.Sheets(0).Cells(e.Row, 5).Value
            strCostThousand = FpSpread1.Sheets(0).Cells(e.Row, 6).Value

            If strAlternativeName <> "" Then
                Me.Cursor = Cursors.WaitCursor

                Dim nactive As Integer = 0
                'find if there is an active window
                For i = 0 To Main.MdiChildren.Count - 1

                    ' Every window whose title starts with "LCCA" gets the rows, and each one with a
                    ' selected scenario is recalculated after they are added.
                    If Mid(Main.MdiChildren(i).Text, 1, 4) = "LCCA" Then
                        nactive = i

                        ' x keeps the last LCCA window visited, and it is used again after the
                        ' loop.
                        x = Main.MdiChildren(nactive)
                        Dim tiRow As Integer
                        tiRow = x.DataGridView1.Rows.Count
                        ' Any existing Salvage row is dropped before the new activity goes in, so
                        ' each window ends with a single Salvage row after the new one. The loop
                        ' stops at tiRow - 2, so the grid's last row is never tested.
                        If tiRow > 1 Then
                            'clean out salvage column
                            For ni = 0 To tiRow - 2
                                If x.DataGridView1.Rows(ni).Cells(0).Value = "Salvage" Then
                                    x.DataGridView1.Rows.RemoveAt(ni)
                                End If
                            Next ni

                        End If

                        tiRow = x.DataGridView1.Rows.Count

                        ' Cells are written at tiRow - 1, with tiRow being the row count taken
                        ' before Add.
                        x.DataGridView1.Rows.Add()
                        x.DataGridView1.Rows(tiRow - 1).Cells(0).Value = strActivity
                        x.DataGridView1.Rows(tiRow - 1).Cells(1).Value = 0
                        x.DataGridView1.Rows(tiRow - 1).Cells(2).Value = strInvestmentYear
                        ' With 0 decimals and grouping on, a time value of "12345.6" is shown as
                        ' "12,346", with separators from the current culture. The cost on the row
                        ' below is formatted the same way.
                        x.DataGridView1.Rows(tiRow - 1).Cells(3).Value = FormatNumber(strTimeValue, 0, , , TriState.True)
                        x.DataGridView1.Rows(tiRow - 1).Cells(7).Value = strTimeType
                        x.DataGridView1.Rows(tiRow - 1).Cells(9).Value = FormatNumber(strCostThousand, 0, , , TriState.True)
                        tiRow = x.DataGridView1.Rows.Count

                        ' The Salvage label is written at the index given by the count taken just
                        ' before this Add.
                        x.DataGridView1.Rows.Add()
                        x.DataGridView1.Rows(tiRow - 1).Cells(0).Value = "Salvage"
                        ' Each window with a chosen scenario is recalculated right after its rows
                        ' change.
                        If x.CBScenario.SelectedItem IsNot Nothing Then x.Calculate_Scenario_PV(x.CBScenario.SelectedItem)

                    Else
                    End If
                Next i

                If x IsNot Nothing Then
                    ' The last LCCA window found is recalculated once more, even if it has no
                    ' scenario selected.
                    x.Calculate_Scenario_PV(x.CBScenario.SelectedItem)
                End If

                Me.Cursor = Cursors.Default
                ' Closing raises FormClosing, which asks to save only if bolDataChange is set.
                Me.Close()
            End If
        End If

    End Sub

    Private Sub FpSpread1_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles FpSpread1.SelectionChanged
        Dim cellrange As FarPoint.Win.Spread.Model.CellRange

        ' The label is reset first, so a selection in row 0 or on a blank description leaves
        ' Delete disabled.
        lblSelectedRow.Text = 0
        Dim strminimumYear As String
        Dim strMaintenance As String
        Dim strRehabilitation As String
        Dim strReconstruction As String
        Dim strRepeatYears As String
        Dim strDescription As String

        ' Only the first selection range is used, and its top row is taken as the selected row.
        cellrange = e.View.Sheets(0).GetSelection(0)

        If cellrange.Row > 0 Then
            strDescription = FpSpread1.Sheets(0).Cells(cellrange.Row, 0).Value
            strminimumYear = FpSpread1.Sheets(0).Cells(cellrange.Row, 1).Value
            strMaintenance = FpSpread1.Sheets(0).Cells(cellrange.Row, 2).Value
            strRehabilitation = FpSpread1.Sheets(0).Cells(cellrange.Row, 3).Value
            strReconstruction = FpSpread1.Sheets(0).Cells(cellrange.Row, 4).Value
            strRepeatYears = FpSpread1.Sheets(0).Cells(cellrange.Row, 5).Value
            If strDescription <> "" Then
                lblSelectedRow.Text = cellrange.Row
            Else
            End If
        End If
    End Sub

    Private Sub FpSpread1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FpSpread1.KeyPress
        ' Any key pressed in the grid counts as a change, even one that edits nothing.
        bolDataChange = True
    End Sub
End Class
