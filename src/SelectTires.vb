' Shows a Spread grid of tire load records and lets the user pick one by double-clicking its first
' cell; that row's description, pressure, load and its twelve LX/LY and twelve EX/EY values
' (columns 3 to 26, in X/Y pairs) are copied into each open MDI child of Main whose caption starts
' with "New Mechanistic" or "Overlay Mechanistic", and then this window closes. The selected row
' number is kept as the text of lblSelectedRow: selection changes write it, its TextChanged
' handler turns the delete button on or off, and the delete handler reads it. Deletions and key
' presses set bolDataChange, and closing then offers to save the grid to Data\TireLoadLookup.xml
' under the startup folder.
Imports FarPoint.Win.Spread

Public Class SelectTires
    ''' <summary>
    ''' Set by deletes and by any key press in the grid; it is cleared only after the user saves
    ''' while the form is closing.
    ''' </summary>
    Public bolDataChange As Boolean = False

    Private Sub FpSpread1_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpSpread1.CellDoubleClick

        Dim Description, EXcell1, EXcell2, EXcell3, EXcell4, EXcell5, EXcell6, EYcell1, EYcell2, EYcell3, EYcell4, EYcell5, EYcell6, LXcell1, LXcell2 As String
        Dim LXcell3, LXcell4, LXcell5, LXcell6, LYcell1, LYcell2, LYcell3, LYcell4, LYcell5, LYcell6 As String
        Dim TirePressure, TireLoad As Double

        Dim CounterForms As Integer
        Dim CounterWindow As Integer
        Dim newform As MechanisticDesign

        ' Only double-clicks in column 0 count, and row 0 is excluded, which matches the selection
        ' handler and the delete button.
        If e.Column = 0 And e.Row <> 0 Then
            'Assigns spread values to variables.
            Description = CStr(FpSpread1.Sheets(0).Cells(e.Row, 0).Value)
            ' An empty cell converts to 0 here, so the check below rejects that row.
            TirePressure = FpSpread1.Sheets(0).Cells(e.Row, 1).Value
            TireLoad = FpSpread1.Sheets(0).Cells(e.Row, 2).Value
            LXcell1 = CStr(FpSpread1.Sheets(0).Cells(e.Row, 3).Value)
            LYcell1 = CStr(FpSpread1.Sheets(0).Cells(e.Row, 4).Value)
            LXcell2 = CStr(FpSpread1.Sheets(0).Cells(e.Row, 5).Value)
            LYcell2 = CStr(FpSpread1.Sheets(0).Cells(e.Row, 6).Value)
            LXcell3 = CStr(FpSpread1.Sheets(0).Cells(e.Row, 7).Value)
            LYcell3 = CStr(FpSpread1.Sheets(0).Cells(e.Row, 8).Value)
            LXcell4 = CStr(FpSpread1.Sheets(0).Cells(e.Row, 9).Value)
            LYcell4 = CStr(FpSpread1.Sheets(0).Cells(e.Row, 10).Value)
            LXcell5 = CStr(FpSpread1.Sheets(0).Cells(e.Row, 11).Value)
            LYcell5 = CStr(FpSpread1.Sheets(0).Cells(e.Row, 12).Value)
            LXcell6 = CStr(FpSpread1.Sheets(0).Cells(e.Row, 13).Value)
            LYcell6 = CStr(FpSpread1.Sheets(0).Cells(e.Row, 14).Value)
            EXcell1 = CStr(FpSpread1.Sheets(0).Cells(e.Row, 15).Value)
            EYcell1 = CStr(FpSpread1.Sheets(0).Cells(e.Row, 16).Value)
            EXcell2 = CStr(FpSpread1.Sheets(0).Cells(e.Row, 17).Value)
            EYcell2 = CStr(FpSpread1.Sheets(0).Cells(e.Row, 18).Value)
            EXcell3 = CStr(FpSpread1.Sheets(0).Cells(e.Row, 19).Value)
            EYcell3 = CStr(FpSpread1.Sheets(0).Cells(e.Row, 20).Value)
            EXcell4 = CStr(FpSpread1.Sheets(0).Cells(e.Row, 21).Value)
            EYcell4 = CStr(FpSpread1.Sheets(0).Cells(e.Row, 22).Value)
            EXcell5 = CStr(FpSpread1.Sheets(0).Cells(e.Row, 23).Value)
            EYcell5 = CStr(FpSpread1.Sheets(0).Cells(e.Row, 24).Value)
            EXcell6 = CStr(FpSpread1.Sheets(0).Cells(e.Row, 25).Value)
            EYcell6 = CStr(FpSpread1.Sheets(0).Cells(e.Row, 26).Value)

            ' A row with zero or empty pressure or load does nothing, and the window stays open.
            If TirePressure > 0 And TireLoad > 0 Then
                Cursor = Cursors.WaitCursor

                CounterForms = 0

                ' Every matching child window receives the same values; CounterForms only holds
                ' the current index for the cast.
                For CounterWindow = 0 To Main.MdiChildren.Count - 1 Step 1

                    'Check if form is open.
                    If Mid(Main.MdiChildren(CounterWindow).Text, 1, 15) = "New Mechanistic" Or Mid(Main.MdiChildren(CounterWindow).Text, 1, 19) = "Overlay Mechanistic" Then

                        CounterForms = CounterWindow
                        newform = CType(Main.MdiChildren(CounterForms), MechanisticDesign)

                        newform.DescriptionTxt.Text = Description 'frmLoad
                        newform.TirePressureTxt.Text = CStr(TirePressure) 'frmLoad
                        newform.TireLoadTxt.Text = CStr(TireLoad) 'frmLoad

                        'Load loading at X-Axis and Y-axis to design forms.
                        newform.LX_1.Text = Nothing 'frmLoad
                        newform.LY_1.Text = Nothing 'frmLoad
                        newform.LX_2.Text = Nothing 'frmLoad
                        newform.LY_2.Text = Nothing 'frmLoad
                        newform.LX_3.Text = Nothing 'frmLoad
                        newform.LY_3.Text = Nothing 'frmLoad
                        newform.LX_4.Text = Nothing 'frmLoad
                        newform.LY_4.Text = Nothing 'frmLoad
                        newform.LX_5.Text = Nothing 'frmLoad
                        newform.LY_5.Text = Nothing 'frmLoad
                        newform.LX_6.Text = Nothing 'frmLoad
                        newform.LY_6.Text = Nothing 'frmLoad
                        newform.EX_1.Text = Nothing 'frmLoad
                        newform.EY_1.Text = Nothing 'frmLoad
                        newform.EX_2.Text = Nothing 'frmLoad
                        newform.EY_2.Text = Nothing 'frmLoad
                        newform.EX_3.Text = Nothing 'frmLoad
                        newform.EY_3.Text = Nothing 'frmLoad
                        newform.EX_4.Text = Nothing 'frmLoad
                        newform.EY_4.Text = Nothing 'frmLoad
                        newform.EX_5.Text = Nothing 'frmLoad
                        newform.EY_5.Text = Nothing 'frmLoad
                        newform.EX_6.Text = Nothing 'frmLoad
                        newform.EY_6.Text = Nothing 'frmLoad

                        ' CStr of an empty cell gives "", so that box stays cleared from the step
                        ' above.
                        If LXcell1 <> "" Then newform.LX_1.Text = LXcell1 'frmLoad
                        If LYcell1 <> "" Then newform.LY_1.Text = LYcell1 'frmLoad
                        If LXcell2 <> "" Then newform.LX_2.Text = LXcell2 'frmLoad
                        If LYcell2 <> "" Then newform.LY_2.Text = LYcell2 'frmLoad
                        If LXcell3 <> "" Then newform.LX_3.Text = LXcell3 'frmLoad
                        If LYcell3 <> "" Then newform.LY_3.Text = LYcell3 'frmLoad
                        If LXcell4 <> "" Then newform.LX_4.Text = LXcell4 'frmLoad
                        If LYcell4 <> "" Then newform.LY_4.Text = LYcell4 'frmLoad
                        If LXcell5 <> "" Then newform.LX_5.Text = LXcell5 'frmLoad
                        If LYcell5 <> "" Then newform.LY_5.Text = LYcell5 'frmLoad
                        If LXcell6 <> "" Then newform.LX_6.Text = LXcell6 'frmLoad
                        If LYcell6 <> "" Then newform.LY_6.Text = LYcell6 'frmLoad
                        If EXcell1 <> "" Then newform.EX_1.Text = EXcell1 'frmLoad
                        If EYcell1 <> "" Then newform.EY_1.Text = EYcell1 'frmLoad
                        If EXcell2 <> "" Then newform.EX_2.Text = EXcell2 'frmLoad
                        If EYcell2 <> "" Then newform.EY_2.Text = EYcell2 'frmLoad
                        If EXcell3 <> "" Then newform.EX_3.Text = EXcell3 'frmLoad
                        If EYcell3 <> "" Then newform.EY_3.Text = EYcell3 'frmLoad
                        If EXcell4 <> "" Then newform.EX_4.Text = EXcell4 'frmLoad
                        If EYcell4 <> "" Then newform.EY_4.Text = EYcell4 'frmLoad
                        If EXcell5 <> "" Then newform.EX_5.Text = EXcell5 'frmLoad
                        If EYcell5 <> "" Then newform.EY_5.Text = EYcell5 'frmLoad
                        If EXcell6 <> "" Then newform.EX_6.Text = EXcell6 'frmLoad
                        If EYcell6 <> "" Then newform.EY_6.Text = EYcell6 'frmLoad
                    Else
                    End If
                Next CounterWindow
                Cursor = Cursors.Default

                ' The window closes even when no matching design window was found.
                Me.Close()

            End If
        End If

    End Sub

    Private Sub cmdSaveModifications_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveModifications.Click
        Dim Path As String = Application.StartupPath
        Dim XmlDoc As String = Path + "\Data\TireLoadLookup.xml"

        ' Writes the whole grid to the lookup file, replacing its contents.
        FpSpread1.Save(XmlDoc, False)
    End Sub

    Private Sub cmdDeleteRecord_Click(sender As System.Object, e As System.EventArgs) Handles cmdDeleteRecord.Click

        Dim element1 As Row
        ' The row comes from the label and not from the grid's selection. The button is disabled
        ' while the label is 0, so a positive row is expected here.
        Dim I As Integer = CInt(lblSelectedRow.Text)

        ' The row whose first column reads exactly "ESAL" is protected from deletion.
        If FpSpread1.Sheets(0).Cells(I, 0).Value <> "ESAL" Then

            element1 = FpSpread1.ActiveSheet.Rows(CInt(lblSelectedRow.Text))
            element1.Remove()
            bolDataChange = True
            ' Resetting to 0 fires lblSelectedRow_TextChanged, which disables the delete button
            ' until a new valid row is selected.
            lblSelectedRow.Text = 0
        Else
            MessageBox.Show("ESAL Load cannot be deleted.")
        End If

    End Sub

    Private Sub SelectTires_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim a As Object
        Dim Path As String
        Dim XmlDoc As String


        ' The prompt only appears after a delete or a key press. Answering No lets the form close
        ' without saving, and no Cancel option is offered.
        If bolDataChange Then
            a = MessageBox.Show("Do you want to save modifications?", "Save Data", MessageBoxButtons.YesNo)

            If a = DialogResult.Yes Then
                Path = Application.StartupPath
                XmlDoc = Path + "\Data\TireLoadLookup.xml"

                FpSpread1.Save(XmlDoc, False)
                bolDataChange = False
            End If
        End If

    End Sub

    Private Sub SelectTires_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Starting at 0 makes TextChanged disable the delete button until a row is selected.
        lblSelectedRow.Text = 0

    End Sub

    Private Sub cmdLeave_Click(sender As System.Object, e As System.EventArgs) Handles cmdLeave.Click
        Me.Close()
    End Sub

    Private Sub FpSpread1_SelectionChanged(sender As Object, e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles FpSpread1.SelectionChanged
        ' The label is reset before each check, so selecting an invalid row also disables delete.
        lblSelectedRow.Text = 0

        ' Only the first selection range is used; its Row is the range's top row.
        Dim SelectedRange As FarPoint.Win.Spread.Model.CellRange = e.View.Sheets(0).GetSelection(0)
        Dim Description As String
        Dim TirePressure, TireLoad As Double

        If SelectedRange.Row > 0 Then

            Description = CStr(FpSpread1.Sheets(0).Cells(SelectedRange.Row, 0).Value)
            TirePressure = FpSpread1.Sheets(0).Cells(SelectedRange.Row, 1).Value
            TireLoad = FpSpread1.Sheets(0).Cells(SelectedRange.Row, 2).Value

            ' Only rows with a positive pressure become selectable for deletion.
            If TirePressure > 0 Then
                lblSelectedRow.Text = SelectedRange.Row
            Else
            End If

        End If

    End Sub

    Private Sub lblSelectedRow_TextChanged(sender As Object, e As System.EventArgs) Handles lblSelectedRow.TextChanged
        ' CInt parses the label text, so anything written there must be numeric.
        If CInt(lblSelectedRow.Text) > 0 Then
            cmdDeleteRecord.Enabled = True
        Else
            cmdDeleteRecord.Enabled = False
        End If
    End Sub

    Private Sub FpSpread1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles FpSpread1.KeyPress
        ' Any key press in the grid counts as a change, even one that leaves the data the same, so
        ' closing will then offer to save.
        bolDataChange = True
    End Sub

End Class
