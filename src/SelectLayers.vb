''' <summary>
''' A picker window whose grid lists layer records. Double-clicking a record copies its values into
''' every open design child window whose title starts with "New Mechanistic" or "Overlay
''' Mechanistic", then closes the picker. The record goes into the numbered field group chosen by
''' layercaller, which the caller must set before the double-click. The grid can also be edited and
''' saved to Data\SelectLayers.xml under the startup folder. lblSelectedRow carries the selected row
''' number from the selection handler to the delete button, and bolDataChange tells the closing
''' handler whether to offer a save.
''' </summary>
Public Class SelectLayers

    ''' <summary>
    ''' Values 1 to 5 each pick a target group; 1, 2 and 3 also fill the matching extra group. Any
    ''' other value copies nothing, but the form still closes.
    ''' </summary>
    Public layercaller As Integer
    ''' <summary>
    ''' Only a Yes answer in the closing prompt clears this flag; the Save button leaves it set, so
    ''' closing after Save still asks.
    ''' </summary>
    Public bolDataChange As Boolean = False

    Private Sub FpSpread1_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpSpread1.CellDoubleClick

        ' Only double-clicks in the first column count, and row 0 is excluded here just as it is
        ' in the selection handler.
        If e.Column = 0 And e.Row <> 0 Then

            Cursor = Cursors.WaitCursor

            Dim LayerString As String
            Dim StartSprM, StartSprP As Double
            Dim StartSumM, StartSumP As Double
            Dim StartFallM, StartFallP As Double
            Dim StartWinM, StartWinP As Double
            Dim A1Air, A1Asp, A1Den As Double
            Dim A1Name As String

            ' Columns 0 to 12 are read by fixed position, so the grid's column order must match
            ' this list. An empty cell converts to 0 for the Double variables, while non-numeric
            ' text throws when converted.
            LayerString = FpSpread1.Sheets(0).Cells(e.Row, 0).Value
            StartSprM = FpSpread1.Sheets(0).Cells(e.Row, 1).Value
            StartSprP = FpSpread1.Sheets(0).Cells(e.Row, 2).Value
            StartSumM = FpSpread1.Sheets(0).Cells(e.Row, 3).Value
            StartSumP = FpSpread1.Sheets(0).Cells(e.Row, 4).Value
            StartFallM = FpSpread1.Sheets(0).Cells(e.Row, 5).Value
            StartFallP = FpSpread1.Sheets(0).Cells(e.Row, 6).Value
            StartWinM = FpSpread1.Sheets(0).Cells(e.Row, 7).Value
            StartWinP = FpSpread1.Sheets(0).Cells(e.Row, 8).Value
            A1Name = FpSpread1.Sheets(0).Cells(e.Row, 9).Value
            A1Air = FpSpread1.Sheets(0).Cells(e.Row, 10).Value
            A1Asp = FpSpread1.Sheets(0).Cells(e.Row, 11).Value
            A1Den = FpSpread1.Sheets(0).Cells(e.Row, 12).Value

            Dim form1 As MechanisticDesign
            Dim i As Integer
            Dim NewMechIndex As Integer = 0

            ' Every matching child window is filled, not just the first. DirectCast throws if a
            ' child with a matching title is not a MechanisticDesign.
            For i = 0 To Main.MdiChildren.Count - 1
                If Mid(Main.MdiChildren(i).Text, 1, 15) = "New Mechanistic" Or Mid(Main.MdiChildren(i).Text, 1, 19) = "Overlay Mechanistic" Then
                    NewMechIndex = i
                    form1 = DirectCast(Main.MdiChildren(NewMechIndex), MechanisticDesign)
                    If layercaller = 1 Then
                        form1.L1NameTxt.Text = LayerString
                        form1.L1SprMTxt.Text = StartSprM
                        ' The M values are assigned as plain conversions (3 becomes "3"). The P
                        ' values get two decimals with digit grouping, so 1234.5 shows as
                        ' "1,234.50" under a culture that uses commas and periods.
                        form1.L1SprPTxt.Text = FormatNumber(StartSprP, 2, , , TriState.True)
                        form1.L1SumMTxt.Text = StartSumM
                        form1.L1SumPTxt.Text = FormatNumber(StartSumP, 2, , , TriState.True)
                        form1.L1FallMTxt.Text = StartFallM
                        form1.L1FallPTxt.Text = FormatNumber(StartFallP, 2, , , TriState.True)
                        form1.L1WinMTxt.Text = StartWinM
                        form1.L1WinPTxt.Text = FormatNumber(StartWinP, 2, , , TriState.True)


                        ' A zero air value, which includes an empty cell, hides and unchecks the
                        ' box and clears the four fields. Any other value shows the box, checks it
                        ' and fills the fields from columns 9 to 12.
                        If A1Air = 0 Then
                            form1.TAI1CkBx.Checked = False
                            form1.TAI1CkBx.Visible = False
                            form1.A1NameTxt.Text = Nothing
                            form1.A1AirTxt.Text = Nothing
                            form1.A1AspTxt.Text = Nothing
                            form1.A1DenTxt.Text = Nothing
                        Else
                            form1.TAI1CkBx.Visible = True
                            form1.TAI1CkBx.Checked = True
                            form1.A1NameTxt.Text = A1Name
                            form1.A1AirTxt.Text = A1Air
                            form1.A1AspTxt.Text = A1Asp
                            form1.A1DenTxt.Text = A1Den
                        End If

                    ElseIf layercaller = 2 Then
                        form1.L2NameTxt.Text = LayerString
                        form1.L2SprMTxt.Text = StartSprM
                        form1.L2SprPTxt.Text = FormatNumber(StartSprP, 2, , , TriState.True)
                        form1.L2SumMTxt.Text = StartSumM
                        form1.L2SumPTxt.Text = FormatNumber(StartSumP, 2, , , TriState.True)
                        form1.L2FallMTxt.Text = StartFallM
                        form1.L2FallPTxt.Text = FormatNumber(StartFallP, 2, , , TriState.True)
                        form1.L2WinMTxt.Text = StartWinM
                        form1.L2WinPTxt.Text = FormatNumber(StartWinP, 2, , , TriState.True)

                        ' Layer 2 tests and copies the same columns 9 to 12 as layer 1; only the
                        ' target fields differ.
                        If A1Air = 0 Then
                            form1.TAI2CkBx.Checked = False
                            form1.TAI2CkBx.Visible = False
                            form1.A2NameTxt.Text = Nothing
                            form1.A2AirTxt.Text = Nothing
                            form1.A2AspTxt.Text = Nothing
                            form1.A2DenTxt.Text = Nothing
                        Else
                            form1.TAI2CkBx.Visible = True
                            form1.TAI2CkBx.Checked = True
                            form1.A2NameTxt.Text = A1Name
                            form1.A2AirTxt.Text = A1Air
                            form1.A2AspTxt.Text = A1Asp
                            form1.A2DenTxt.Text = A1Den
                        End If

                    ElseIf layercaller = 3 Then
                        form1.L3NameTxt.Text = LayerString
                        form1.L3SprMTxt.Text = StartSprM
                        form1.L3SprPTxt.Text = FormatNumber(StartSprP, 2, , , TriState.True)
                        form1.L3SumMTxt.Text = StartSumM
                        form1.L3SumPTxt.Text = FormatNumber(StartSumP, 2, , , TriState.True)
                        form1.L3FallMTxt.Text = StartFallM
                        form1.L3FallPTxt.Text = FormatNumber(StartFallP, 2, , , TriState.True)
                        form1.L3WinMTxt.Text = StartWinM
                        form1.L3WinPTxt.Text = FormatNumber(StartWinP, 2, , , TriState.True)

                        If A1Air = 0 Then
                            form1.TAI3CkBx.Checked = False
                            form1.TAI3CkBx.Visible = False
                            form1.A3NameTxt.Text = Nothing
                            form1.A3AirTxt.Text = Nothing
                            form1.A3AspTxt.Text = Nothing
                            form1.A3DenTxt.Text = Nothing
                        Else
                            form1.TAI3CkBx.Visible = True
                            form1.TAI3CkBx.Checked = True
                            form1.A3NameTxt.Text = A1Name
                            form1.A3AirTxt.Text = A1Air
                            form1.A3AspTxt.Text = A1Asp
                            form1.A3DenTxt.Text = A1Den
                        End If

                    ElseIf layercaller = 4 Then
                        ' Layers 4 and 5 have no extra group, so columns 9 to 12 are read but not
                        ' used for them.
                        form1.L4NameTxt.Text = LayerString
                        form1.L4SprMTxt.Text = StartSprM
                        form1.L4SprPTxt.Text = FormatNumber(StartSprP, 2, , , TriState.True)
                        form1.L4SumMTxt.Text = StartSumM
                        form1.L4SumPTxt.Text = FormatNumber(StartSumP, 2, , , TriState.True)
                        form1.L4FallMTxt.Text = StartFallM
                        form1.L4FallPTxt.Text = FormatNumber(StartFallP, 2, , , TriState.True)
                        form1.L4WinMTxt.Text = StartWinM
                        form1.L4WinPTxt.Text = FormatNumber(StartWinP, 2, , , TriState.True)

                    ElseIf layercaller = 5 Then
                        form1.L5NameTxt.Text = LayerString
                        form1.L5SprMTxt.Text = StartSprM
                        form1.L5SprPTxt.Text = FormatNumber(StartSprP, 2, , , TriState.True)
                        form1.L5SumMTxt.Text = StartSumM
                        form1.L5SumPTxt.Text = FormatNumber(StartSumP, 2, , , TriState.True)
                        form1.L5FallMTxt.Text = StartFallM
                        form1.L5FallPTxt.Text = FormatNumber(StartFallP, 2, , , TriState.True)
                        form1.L5WinMTxt.Text = StartWinM
                        form1.L5WinPTxt.Text = FormatNumber(StartWinP, 2, , , TriState.True)

                    End If

                End If

            Next

            ' The form closes even when no matching window was found, and closing runs
            ' FormClosing, which may prompt to save.
            Cursor = Cursors.Default
            Me.Close()

        End If

    End Sub

    Private Sub cmdSaveModifications_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveModifications.Click

        Dim pathSpread As String = Application.StartupPath()
        ' The path is built with a literal backslash, so the Data folder must already exist under
        ' the startup folder for the save to succeed.
        Dim DataPathSpread As String = pathSpread & "\Data\SelectLayers.xml"
        FpSpread1.Save(DataPathSpread, False)

    End Sub

    Private Sub cmdDeleteRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteRecord.Click

        ' The label always holds a number, set by Load and SelectionChanged, so CInt succeeds. A
        ' value of 0 means no usable row is selected, so nothing is removed.
        If CInt(lblSelectedRow.Text) > 0 Then
            Dim Sheet1Row As FarPoint.Win.Spread.Row = FpSpread1.ActiveSheet.Rows(lblSelectedRow.Text)
            ' Removing a row sets bolDataChange, so closing without clicking Save asks to save
            ' the deletion.
            Sheet1Row.Remove()
            bolDataChange = True
            ' Resetting to 0 keeps a second click from deleting the row that moved up into the
            ' removed row's place.
            lblSelectedRow.Text = 0
        End If

    End Sub

    Private Sub SelectLayers_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Key presses in the grid and row deletions set this flag.
        If bolDataChange Then

            Dim FileMessage As Object
            ' Answering No lets the form close without writing the file. The close itself is never
            ' cancelled, so unsaved edits are lost.
            FileMessage = MessageBox.Show("Do you want to save modifications?", "Save Data", MessageBoxButtons.YesNo)

            If FileMessage = DialogResult.Yes Then
                Dim pathSpread As String = Application.StartupPath()
                Dim DataPathSpread As String = pathSpread & "\Data\SelectLayers.xml"
                FpSpread1.Save(DataPathSpread, False)
                bolDataChange = False
            End If

        End If

    End Sub

    Private Sub SelectLayers_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Starting at 0 disables deletion until a non-empty data row is selected.
        lblSelectedRow.Text = 0

    End Sub

    Private Sub cmdLeave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLeave.Click

        Me.Close()

    End Sub

    Private Sub FpSpread1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FpSpread1.KeyPress
        ' Any character key counts as a change, even if no cell value ends up different.
        bolDataChange = True
    End Sub


    Private Sub FpSpread1_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles FpSpread1.SelectionChanged

        ' Cleared first so that selecting row 0 or a row with an empty name leaves 0 behind.
        lblSelectedRow.Text = 0

        ' Only the first selected range is read, and its top row stands for the whole selection.
        ' For rows 3 to 5 selected together, only row 3 is recorded.
        Dim sel As FarPoint.Win.Spread.Model.CellRange = e.View.Sheets(0).GetSelection(0)
        If sel.Row > 0 Then
            Dim strCell As String = FpSpread1.Sheets(0).Cells(sel.Row, 0).Value
            ' In VB string comparison an empty cell (Nothing) equals "", so rows without a name
            ' are never marked for deletion.
            If strCell <> "" Then
                lblSelectedRow.Text = sel.Row
            End If
        End If
    End Sub

End Class
