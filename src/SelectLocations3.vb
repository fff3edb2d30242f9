''' <summary>
''' Shows a grid of locations, each with four seasonal values, and lets the user copy one row into
''' open mechanistic design windows, delete rows, and save the grid to Data\SelectLocations.xml
''' under the application's startup folder. The chosen row index is kept as text in lblSelectedRow.
''' The selection handler sets it, its TextChanged handler turns the delete button on or off, and
''' deleting a row sets it back to 0. Typing in the grid or deleting a row sets bolDataChange, and
''' closing the form then asks whether to save.
''' </summary>
Public Class SelectLocations3
    ''' <summary>
    ''' Cleared only after a save made from the closing prompt; saving with the save button leaves
    ''' it as it is.
    ''' </summary>
    Public bolDataChange As Boolean = False
    Private Sub FpSpread1_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpSpread1.CellDoubleClick

        Dim strLocation As String
        Dim sngSpringP As Double
        Dim sngSummerP As Double
        Dim sngFallP As Double
        Dim sngWinterP As Double

        ' Only a double-click on the location column of a row other than row 0 copies that row.
        If e.Column = 0 And e.Row <> 0 Then

            strLocation = FpSpread1.Sheets(0).Cells(e.Row, 0).Value
            sngSpringP = FpSpread1.Sheets(0).Cells(e.Row, 1).Value
            sngSummerP = FpSpread1.Sheets(0).Cells(e.Row, 2).Value
            sngFallP = FpSpread1.Sheets(0).Cells(e.Row, 3).Value
            sngWinterP = FpSpread1.Sheets(0).Cells(e.Row, 4).Value


            ' The row is copied only when its spring value is zero or more.
            If sngSpringP >= 0 Then

                Me.Cursor = Cursors.WaitCursor
                Dim targetMDIchild As Integer = 0

                Dim i As Integer

                For i = 0 To Main.MdiChildren.Count - 1

                    ' Every open child window whose title starts with either prefix gets the
                    ' values, not only the first match, and each is cast to MechanisticDesign.
                    If Mid(Main.MdiChildren(i).Text, 1, 15) = "New Mechanistic" Or Mid(Main.MdiChildren(i).Text, 1, 19) = "Overlay Mechanistic" Then
                        'put selected value in textbox's current MDI child
                        targetMDIchild = i
                        Dim i3 As MechanisticDesign = CType(Main.MdiChildren(targetMDIchild), MechanisticDesign)
                        i3.LocationTxt.Text = strLocation
                        i3.SpringPTxt.Text = sngSpringP
                        i3.SummerPTxt.Text = sngSummerP
                        i3.FallPTxt.Text = sngFallP
                        i3.WinterPTxt.Text = sngWinterP
                    Else
                    End If
                Next
                Me.Cursor = Cursors.Default
                ' Closing here also runs FormClosing, which may ask to save.
                Me.Close()
            End If
        End If
    End Sub


    Private Sub cmdSaveModifications_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveModifications.Click
        Dim strPath As String
        strPath = Application.StartupPath
        Dim strFileName As String = strPath & "\Data\SelectLocations.xml"
        ' Writes to the same path that the closing prompt uses.
        FpSpread1.Save(strFileName, False)

    End Sub

    Private Sub cmdDeleteRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteRecord.Click

        ' The label text is used as the sheet row index; because the label is 0 when nothing is
        ' selected, the button is disabled in that case.
        Dim Row As FarPoint.Win.Spread.Row = FpSpread1.ActiveSheet.Rows(CInt(lblSelectedRow.Text))
        Row.Remove()
        bolDataChange = True
        ' Setting the label to 0 disables the delete button until another valid row is selected.
        lblSelectedRow.Text = 0

    End Sub

    Private Sub SelectLocations3_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If bolDataChange = True Then

            Dim message As Object = MessageBox.Show("Do you want to save modifications?", "Save Data", MessageBoxButtons.YesNo)

            If (message = DialogResult.Yes) Then
                Dim strPath As String
                strPath = Application.StartupPath

                Dim strFileName As String = strPath & "\Data\SelectLocations.xml"
                FpSpread1.Save(strFileName, False)
                bolDataChange = False
            Else

            End If
        End If

    End Sub

    Private Sub SelectLocations3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Size = New Size(480, 660)

        lblSelectedRow.Text = 0
    End Sub

    Private Sub cmdLeave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLeave.Click
        Me.Close()
    End Sub

    Private Sub FpSpread1_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles FpSpread1.SelectionChanged

        ' Reset first, so a selection on row 0 or on an empty location leaves delete disabled.
        lblSelectedRow.Text = 0

        ' Only the first selected range is used, through its top row.
        Dim Sel As FarPoint.Win.Spread.Model.CellRange = e.View.Sheets(0).GetSelection(0)

        If Sel.Row > 0 Then
            Dim strLocation As String
            Dim sngSpringP As Double
            Dim sngSummerP As Double
            Dim sngFallP As Double
            Dim sngWinterP As Double

            strLocation = FpSpread1.Sheets(0).Cells(Sel.Row, 0).Value
            sngSpringP = FpSpread1.Sheets(0).Cells(Sel.Row, 1).Value
            sngSummerP = FpSpread1.Sheets(0).Cells(Sel.Row, 2).Value
            sngFallP = FpSpread1.Sheets(0).Cells(Sel.Row, 3).Value
            sngWinterP = FpSpread1.Sheets(0).Cells(Sel.Row, 4).Value


            ' A row is recorded only if its location cell is not empty; for example, selecting row
            ' 3 with a blank location keeps the label at 0.
            If strLocation <> "" Then
                lblSelectedRow.Text = Sel.Row
            Else

            End If

        End If

    End Sub

    Private Sub lblSelectedRow_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSelectedRow.TextChanged
        ' Any positive row index enables deletion; 0 disables it.
        If CInt(lblSelectedRow.Text) > 0 Then
            cmdDeleteRecord.Enabled = True
        Else
            cmdDeleteRecord.Enabled = False
        End If
    End Sub

    Private Sub FpSpread1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FpSpread1.KeyPress
        ' Any typed character marks the data as changed, even if no cell value ends up different.
        bolDataChange = True
    End Sub
End Class
