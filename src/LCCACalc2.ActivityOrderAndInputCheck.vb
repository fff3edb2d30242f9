' Lets the user reorder the activity rows in DataGridView1, open the activity picker, and check
' that the project inputs are filled in. The up and down handlers swap the selected row with its
' neighbour in three steps: insert a blank row, copy values across, then remove the leftover row.
' Both handlers refuse to move the Salvage row, which the code treats as the last grid row, and
' both end by recalculating the scenario chosen in CBScenario. The double-click handler builds a
' SelectActivity child form from an XML file on disk.
Imports System.IO
Partial Public Class LCCACalc2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves the selected activity one row up. For example, with rows A, B, C, Salvage and C
    ''' selected (lRow = 2), the grid goes A,B,_,C,S, then A,B,B,C,S, then A,C,B,C,S, and finally
    ''' A,C,B,S.
    ''' </summary>
    Private Sub cmdUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUp.Click
        'if only Salvage, return
        If DataGridView1.Rows.Count - 1 = 0 Then Exit Sub

        Dim lRow As Integer

        lRow = DataGridView1.CurrentRow.Index
        ' Selecting the last row, the Salvage row, exits here without a message.
        If lRow >= DataGridView1.Rows.Count - 1 Then Exit Sub

        If lRow = 0 Then
            MessageBox.Show("First activity cannot be moved up. Please select another activity.", "Information", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3)
            Exit Sub
        End If
        If DataGridView1.Rows(lRow).Cells(0).Value = "Salvage" Then
            MessageBox.Show("Salvage line cannot be moved. Please select another activity.", "Information", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3)
            Exit Sub
        End If

        DataGridView1.Rows.Insert(lRow, 1)
        DataGridView1.Refresh()
        ' Only columns 0, 2, 3 and 6 to 9 are copied. Columns 1, 4 and 5 are not carried over, so
        ' the inserted row starts with them empty and row lRow - 1 keeps its own values there.
        DataGridView1.Rows(lRow).Cells(0).Value = DataGridView1.Rows(lRow - 1).Cells(0).Value
        DataGridView1.Rows(lRow).Cells(2).Value = DataGridView1.Rows(lRow - 1).Cells(2).Value
        DataGridView1.Rows(lRow).Cells(3).Value = DataGridView1.Rows(lRow - 1).Cells(3).Value
        DataGridView1.Rows(lRow).Cells(6).Value = DataGridView1.Rows(lRow - 1).Cells(6).Value
        DataGridView1.Rows(lRow).Cells(7).Value = DataGridView1.Rows(lRow - 1).Cells(7).Value
        DataGridView1.Rows(lRow).Cells(8).Value = DataGridView1.Rows(lRow - 1).Cells(8).Value
        DataGridView1.Rows(lRow).Cells(9).Value = DataGridView1.Rows(lRow - 1).Cells(9).Value
        'move lRow 
        DataGridView1.Rows(lRow - 1).Cells(0).Value = DataGridView1.Rows(lRow + 1).Cells(0).Value
        ' The selected row was pushed down to lRow + 1 by the insert, so its values are read from
        ' there.
        DataGridView1.Rows(lRow - 1).Cells(2).Value = DataGridView1.Rows(lRow + 1).Cells(2).Value
        DataGridView1.Rows(lRow - 1).Cells(3).Value = DataGridView1.Rows(lRow + 1).Cells(3).Value
        DataGridView1.Rows(lRow - 1).Cells(6).Value = DataGridView1.Rows(lRow + 1).Cells(6).Value
        DataGridView1.Rows(lRow - 1).Cells(7).Value = DataGridView1.Rows(lRow + 1).Cells(7).Value
        DataGridView1.Rows(lRow - 1).Cells(8).Value = DataGridView1.Rows(lRow + 1).Cells(8).Value
        DataGridView1.Rows(lRow - 1).Cells(9).Value = DataGridView1.Rows(lRow + 1).Cells(9).Value

        ' Removing the original selected row closes the gap, which leaves the two rows swapped.
        DataGridView1.Rows.RemoveAt(lRow + 1)
        DataGridView1.Refresh()
        DataGridView1.CurrentCell = DataGridView1.Rows(lRow - 1).Cells(0)
        ' Focus goes to the moved row at its new index, and its highlight is cleared.
        DataGridView1.CurrentCell.Selected = False

        ' Recalculates because the row order has changed.
        Calculate_Scenario_PV(CBScenario.SelectedItem)

    End Sub

    ''' <summary>
    ''' Moves the selected activity one row down, using the same insert, copy and remove steps as
    ''' cmdUp_Click. Here lRow is the index just below the selection. For example, with A, B, C,
    ''' Salvage and A selected, lRow = 1 and the grid becomes B, A, C, Salvage.
    ''' </summary>
    Private Sub cmdDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDown.Click
        'if only Salvage, return
        If DataGridView1.Rows.Count - 1 = 0 Then Exit Sub

        Dim lRow As Integer
        lRow = DataGridView1.CurrentRow.Index + 1
        ' This exits without a message whenever the selection is in either of the last two rows,
        ' which are the row just above the last row and the last row itself.
        If lRow >= DataGridView1.Rows.Count - 1 Then Exit Sub

        ' The expression lRow - 1 + 1 is simply lRow, which is the row below the selection.
        If DataGridView1.Rows(lRow - 1 + 1).Cells(0).Value = "Salvage" Then
            MessageBox.Show("Last activity before Salvage cannot be moved down. Please select another activity.", "Information", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3)
            Exit Sub
        End If
        ' The expression lRow - 1 is the selected row itself.
        If DataGridView1.Rows(lRow - 1).Cells(0).Value = "Salvage" Then
            MessageBox.Show("Salvage line cannot be moved. Please select another activity.", "Information", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3)
            Exit Sub
        End If

        ' The blank row goes in between the selected row and the row below it. The selected row is
        ' copied into the blank row, and then the lower row, now at lRow + 1, is copied up into
        ' lRow - 1.
        DataGridView1.Rows.Insert(lRow, 1)
        DataGridView1.Refresh()
        DataGridView1.Rows(lRow).Cells(0).Value = DataGridView1.Rows(lRow - 1).Cells(0).Value
        DataGridView1.Rows(lRow).Cells(2).Value = DataGridView1.Rows(lRow - 1).Cells(2).Value
        DataGridView1.Rows(lRow).Cells(3).Value = DataGridView1.Rows(lRow - 1).Cells(3).Value
        DataGridView1.Rows(lRow).Cells(6).Value = DataGridView1.Rows(lRow - 1).Cells(6).Value
        DataGridView1.Rows(lRow).Cells(7).Value = DataGridView1.Rows(lRow - 1).Cells(7).Value
        DataGridView1.Rows(lRow).Cells(8).Value = DataGridView1.Rows(lRow - 1).Cells(8).Value
        DataGridView1.Rows(lRow).Cells(9).Value = DataGridView1.Rows(lRow - 1).Cells(9).Value
        'move next row higher
        DataGridView1.Rows(lRow - 1).Cells(0).Value = DataGridView1.Rows(lRow + 1).Cells(0).Value
        DataGridView1.Rows(lRow - 1).Cells(2).Value = DataGridView1.Rows(lRow + 1).Cells(2).Value
        DataGridView1.Rows(lRow - 1).Cells(3).Value = DataGridView1.Rows(lRow + 1).Cells(3).Value
        DataGridView1.Rows(lRow - 1).Cells(6).Value = DataGridView1.Rows(lRow + 1).Cells(6).Value
        DataGridView1.Rows(lRow - 1).Cells(7).Value = DataGridView1.Rows(lRow + 1).Cells(7).Value
        DataGridView1.Rows(lRow - 1).Cells(8).Value = DataGridView1.Rows(lRow + 1).Cells(8).Value
        DataGridView1.Rows(lRow - 1).Cells(9).Value = DataGridView1.Rows(lRow + 1).Cells(9).Value

        DataGridView1.Rows.RemoveAt(lRow + 1)
        DataGridView1.Refresh()
        ' Index lRow now holds the moved activity.
        DataGridView1.CurrentCell = DataGridView1.Rows(lRow).Cells(0)
        DataGridView1.CurrentCell.Selected = False

        Calculate_Scenario_PV(CBScenario.SelectedItem)

    End Sub

    Private Sub DataGridView1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView1.DoubleClick
        'add activity to grid
        Dim iscenario As Integer = CBScenario.SelectedItem
        Dim lRows As Integer = DataGridView1.Rows.Count
        Dim frmSelectActivity As SelectActivity
        frmSelectActivity = New SelectActivity
        ' The cursor is restored only after the form is shown.
        Me.Cursor = Cursors.WaitCursor
        frmSelectActivity.MdiParent = Main
        'set frmSelectActivity datagrid datasource
        Dim s1 As Stream = Nothing
        Dim Filename1, DataDir As String
        DataDir = System.Windows.Forms.Application.StartupPath
        If Not Directory.Exists(DataDir) Then
            Directory.CreateDirectory(DataDir)
        End If

        ' Only the application folder is created above. If the Data subfolder is missing,
        ' File.Open throws and the catch below shows the message.
        Filename1 = DataDir & "\Data\SelectActivity.xml"
        Dim fs1 As FileStream = Nothing
        Try
            ' OpenOrCreate creates an empty file when SelectActivity.xml is absent, and that empty
            ' stream is then passed to FpSpread1.Open.
            fs1 = File.Open(Filename1, FileMode.OpenOrCreate)
            If Not fs1 Is Nothing Then
                frmSelectActivity.FpSpread1.Open(fs1)
            End If
        Catch ex As System.Exception
            ' The form is still shown after this message, with whatever FpSpread1 holds.
            System.Windows.Forms.MessageBox.Show("Cannot find activity file from disk. Original error: " + ex.Message)
        Finally
            If Not fs1 Is Nothing Then
                ' The stream is closed whether or not loading succeeded.
                fs1.Close()
            End If
        End Try

        frmSelectActivity.Show()
        frmSelectActivity.BringToFront()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns False if any of the eight project textboxes is an empty string. Whitespace and
    ''' non-numeric text still pass, and every check runs even after one has failed.
    ''' </summary>
    Private Function CheckInput() As Boolean
        Dim ReturnValue As Boolean = True
        If txtProjLength.Text = "" Then
            ReturnValue = False
        End If
        If txtAnaPer.Text = "" Then
            ReturnValue = False
        End If
        If txtDR.Text = "" Then
            ReturnValue = False
        End If
        If txtNoLanes.Text = "" Then
            ReturnValue = False
        End If
        If txtStartYear.Text = "" Then
            ReturnValue = False
        End If
        If txtProjArea.Text = "" Then
            ReturnValue = False
        End If
        If txtAADT.Text = "" Then
            ReturnValue = False
        End If
        If txtTrafficGrowth.Text = "" Then
            ReturnValue = False
        End If
        Return ReturnValue
    End Function
End Class
