' Fills the "Excess Fine" sheet of an open results workbook from this form, saves the workbook,
' and keeps the form's layer table consistent while the user edits it. A thickness edit rebuilds
' every cumulative depth range through LayerInterval and then calls Pmax for that layer. A fines
' edit calls Pmax alone. Choosing a layer count hides and empties the unused layer rows, and the
' results button later writes only that many layer rows. The results button needs a workbook
' window open as an MDI child of Main, and it closes this form once the workbook has been saved
' and shown.
Imports System.IO

Partial Public Class ExcessFineDesign
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the inputs into fixed cells of the workbook, saves the workbook to the path held on
    ''' the Project Info sheet, shows the Excess Fine sheet and closes this form; if no workbook
    ''' window is found, nothing is written or saved.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Dim OutputResults As TotalResults
        Dim NoOfDesigns As Integer
        Dim Counti As Integer
        Dim count As Integer

        'Find the location where the excess fine sheet is. If the sheet is not present, code treminates.
        count = Main.MdiChildren.Count - 1
        ' Every child window is checked, so the last one whose caption begins with "Workbook" is
        ' the one used; assigning it to a TotalResults variable assumes such a window is of that
        ' type.
        For Counti = 0 To count
            If Mid(Main.MdiChildren(Counti).Text, 1, 8) = "Workbook" Then
                OutputResults = Main.MdiChildren(Counti)
            End If
        Next
        ' With no matching window the click ends here, before any sheet cell or file is touched.
        If OutputResults Is Nothing Then Exit Sub
        ' The window is attached to Main as its MDI parent before it is shown at the end of this
        ' method.
        OutputResults.MdiParent = Main

        ' Removing and initializing the cells
        Dim row As Integer = 15 : Dim Totalrow As Integer = 26 : Dim i As Integer
        ' Both loops act on the fixed index row, not on i, so twelve rows (15 through 26) are
        ' removed one at a time at index 15 and then twelve blank rows are inserted there, wiping
        ' any layer or design values left by an earlier run.
        For i = row To Totalrow
            OutputResults.FpSpread1.Sheets("Excess Fine").Rows(row).Remove()
        Next
        For i = row To Totalrow
            OutputResults.FpSpread1.Sheets("Excess Fine").Rows(row).Add()
        Next
        'Header information for the Output sheet
        If _unitsOption_0.Checked = True Then
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(2, 5).Value = "Metrics"
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(14, 1).Value = "Thickness (mm)"
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(14, 2).Value = "P 0.075 (%)"
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(13, 4).Value = "Thickness (mm)"
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(11, 4).Value = "Marshall Stability (kg):"
        Else
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(2, 5).Value = "US Customary"
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(14, 1).Value = "Thickness (in)"
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(14, 2).Value = "P200 (%)"
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(13, 4).Value = "Thickness (in)"
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(11, 4).Value = "Marshall Stability (lbs):"
        End If

        ' Cells (0,1), (1,1), (2,1) and (0,5) of this sheet mirror cells (0,1), (1,1), (8,1) and
        ' (2,1) of Project Info, so the header is only as complete as that sheet.
        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(0, 1).Value = OutputResults.FpSpread1.Sheets("Project Info").Cells(0, 1).Value 'Getting the project info from the project sheet
        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(1, 1).Value = OutputResults.FpSpread1.Sheets("Project Info").Cells(1, 1).Value
        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(2, 1).Value = OutputResults.FpSpread1.Sheets("Project Info").Cells(8, 1).Value
        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(0, 5).Value = OutputResults.FpSpread1.Sheets("Project Info").Cells(2, 1).Value
        ' The date is stamped in the current culture's short date format each time the sheet is
        ' rebuilt, not when the inputs were entered.
        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(1, 5).Value = System.DateTime.Now.ToShortDateString 'Date. Remaining the project info fromt the project sheet.
        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(8, 1).Value = _traffictxt_0.Text
        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(9, 1).Value = _traffictxt_1.Text
        ' The layer count, deflection and thickness go in as raw control text, whatever the user
        ' typed.
        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(3, 5).Value = LayerCombo.SelectedItem
        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(7, 5).Value = DeflectionText.Text
        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(8, 5).Value = Thickness.Text

        Dim j As Integer
        Dim Layer As Integer
        Dim StrLayer As Integer

        ' SelectedItem is converted to Integer here; when no layer count is selected, Nothing
        ' converts to 0 and the loop below writes no rows.
        StrLayer = LayerCombo.SelectedItem

        For j = 1 To StrLayer 'Getting the Pavement and Excess Fine for estimated number of layers

            ' Layer j goes to sheet row row + j - 1, so layer 1 lands on row 15 and layer 3 on row
            ' 17; columns 0 to 2 hold the layer number, its thickness and its fines percentage.
            Select Case j
                Case 1
                    OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + j - 1, 0).Value = j
                    OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + j - 1, 1).Value = _thick_0.Text
                    OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + j - 1, 2).Value = _p200_0.Text
                Case 2
                    OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + j - 1, 0).Value = j
                    OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + j - 1, 1).Value = _thick_1.Text
                    OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + j - 1, 2).Value = _p200_1.Text
                Case 3
                    OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + j - 1, 0).Value = j
                    OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + j - 1, 1).Value = _thick_2.Text
                    OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + j - 1, 2).Value = _p200_2.Text
                Case 4
                    OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + j - 1, 0).Value = j
                    OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + j - 1, 1).Value = _thick_3.Text
                    OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + j - 1, 2).Value = _p200_3.Text
                Case 5
                    OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + j - 1, 0).Value = j
                    OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + j - 1, 1).Value = _thick_4.Text
                    OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + j - 1, 2).Value = _p200_4.Text
                Case 6
                    OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + j - 1, 0).Value = j
                    OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + j - 1, 1).Value = _thick_5.Text
                    OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + j - 1, 2).Value = _p200_5.Text
                ' Any count above 6 reads the seventh layer's boxes, so a count of 8 would write
                ' row 22 with the same values as row 21.
                Case Else
                    OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + j - 1, 0).Value = j
                    OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + j - 1, 1).Value = _thick_6.Text
                    OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + j - 1, 2).Value = _p200_6.Text
            End Select

        Next

        'Check if there is Excess Fine analysis performed

        If GroupBox7.Visible = True Then

            ' Design results are written only while their group box is showing; otherwise the Else
            ' branch blanks the same cells.
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(11, 5).Value = Marshall_Stab.Text 'Marshall Stability value

            ' The design count is read from the label text, so that text must hold a whole number.
            ' Design ii goes to row 15 + ii - 1 in columns 4 and 5, so design 12 lands on row 26,
            ' the last of the rebuilt rows.
            NoOfDesigns = lblNDesigns.Text 'Getting the number of mixture designs that needs Asphalt Thickness
            Dim ii As Integer

            For ii = 1 To NoOfDesigns

                Select Case ii

                    Case 1
                        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + ii - 1, 4).Value = _PaveThick_0.Text ' Pavement Thicknesses
                        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + ii - 1, 5).Value = _BaseThick_0.Text ' Base Thicknesses
                    Case 2
                        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + ii - 1, 4).Value = _PaveThick_1.Text ' Pavement Thicknesses
                        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + ii - 1, 5).Value = _BaseThick_1.Text ' Base Thicknesses
                    Case 3
                        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + ii - 1, 4).Value = _PaveThick_2.Text ' Pavement Thicknesses
                        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + ii - 1, 5).Value = _BaseThick_2.Text ' Base Thicknesses
                    Case 4
                        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + ii - 1, 4).Value = _PaveThick_3.Text ' Pavement Thicknesses
                        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + ii - 1, 5).Value = _BaseThick_3.Text ' Base Thicknesses
                    Case 5
                        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + ii - 1, 4).Value = _PaveThick_4.Text ' Pavement Thicknesses
                        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + ii - 1, 5).Value = _BaseThick_4.Text ' Base Thicknesses
                    Case 6
                        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + ii - 1, 4).Value = _PaveThick_5.Text ' Pavement Thicknesses
                        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + ii - 1, 5).Value = _BaseThick_5.Text ' Base Thicknesses
                    Case 7
                        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + ii - 1, 4).Value = _PaveThick_6.Text ' Pavement Thicknesses
                        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + ii - 1, 5).Value = _BaseThick_6.Text ' Base Thicknesses
                    Case 8
                        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + ii - 1, 4).Value = _PaveThick_7.Text ' Pavement Thicknesses
                        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + ii - 1, 5).Value = _BaseThick_7.Text ' Base Thicknesses
                    Case 9
                        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + ii - 1, 4).Value = _PaveThick_8.Text ' Pavement Thicknesses
                        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + ii - 1, 5).Value = _BaseThick_8.Text ' Base Thicknesses
                    Case 10
                        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + ii - 1, 4).Value = _PaveThick_9.Text ' Pavement Thicknesses
                        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + ii - 1, 5).Value = _BaseThick_9.Text ' Base Thicknesses
                    Case 11
                        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + ii - 1, 4).Value = _PaveThick_10.Text ' Pavement Thicknesses
                        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + ii - 1, 5).Value = _BaseThick_10.Text ' Base Thicknesses
                    ' Every count above 11 reuses the twelfth design's boxes.
                    Case Else
                        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + ii - 1, 4).Value = _PaveThick_11.Text ' Pavement Thicknesses
                        OutputResults.FpSpread1.Sheets("Excess Fine").Cells(row + ii - 1, 5).Value = _BaseThick_11.Text ' Base Thicknesses
                End Select

            Next
        Else
            ' This clears the Marshall stability cell and columns 4 and 5 over rows 15 to 26, the
            ' same range rebuilt at the start.
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(11, 5).Value = ""
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(15, 4).Value = ""
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(16, 4).Value = ""
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(17, 4).Value = ""
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(18, 4).Value = ""
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(19, 4).Value = ""
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(20, 4).Value = ""
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(21, 4).Value = ""
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(22, 4).Value = ""
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(23, 4).Value = ""
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(24, 4).Value = ""
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(25, 4).Value = ""
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(26, 4).Value = ""

            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(15, 5).Value = ""
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(16, 5).Value = ""
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(17, 5).Value = ""
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(18, 5).Value = ""
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(19, 5).Value = ""
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(20, 5).Value = ""
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(21, 5).Value = ""
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(22, 5).Value = ""
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(23, 5).Value = ""
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(24, 5).Value = ""
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(25, 5).Value = ""
            OutputResults.FpSpread1.Sheets("Excess Fine").Cells(26, 5).Value = ""
        End If

        ' The save path is the displayed text of Project Info cell (10,1). An empty or invalid
        ' path makes File.Create throw, and the Catch block reports the error.
        Dim FileName As String = OutputResults.FpSpread1.Sheets("Project Info").Cells(10, 1).Text

        Dim MyStream As Stream = Nothing

        Try
            ' The second argument is the buffer size in bytes. File.Create replaces any existing
            ' file at that path.
            MyStream = File.Create(FileName, 2)
            If MyStream IsNot Nothing Then
                OutputResults.FpSpread1.Save(MyStream, False)
                ' DataChanged is cleared only after a save that did not throw, marking the
                ' workbook as matching the file on disk.
                OutputResults.DataChanged = False
            End If
        Catch myException As Exception
            ' A failed save is reported but does not stop the method: the sheet is still shown,
            ' the later steps still run and this form still closes.
            MessageBox.Show("Cannot save file to disk. Original error: " & myException.Message)
            Cursor = Cursors.Default
        Finally
            ' The Finally block closes the stream whether the save succeeded or threw, so the file
            ' handle is released in both cases.
            If MyStream IsNot Nothing Then
                MyStream.Close()
            End If
        End Try

        ' Activating the sheet before Show makes the workbook open on the Excess Fine results
        ' rather than its previous sheet.
        OutputResults.FpSpread1.ActiveSheet = OutputResults.FpSpread1.Sheets("Excess Fine")
        OutputResults.Show()
        OutputResults.WindowState = FormWindowState.Maximized 'Full screen of the output sheet
        OutputResults.BringToFront()

        Main.SaveDataAllModules()

        LoadedAlready = False

        ' Only this input form closes; the workbook window stays open and maximized.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Val reads the leading number of the thickness text and gives 0 for empty or non-numeric
    ''' text, so Base_Table always receives a number.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Base_Table(Val(Thickness.Text))
    End Sub

    ''' <summary>
    ''' Turns the seven thicknesses into cumulative depth ranges: layer n runs from the sum of the
    ''' thicknesses above it to that sum plus its own. For thicknesses 2, 3 and 4 the boxes read 0 -
    ''' 2, 2 - 5 and 5 - 9. A blank thickness counts as 0 in the sums and empties its own depth box.
    ''' </summary>
    Private Sub LayerInterval()

        'Layer interval depth
        Dim tex0 As Double : Dim tex1 As Double : Dim tex2 As Double : Dim tex3 As Double : Dim tex4 As Double : Dim tex5 As Double : Dim tex6 As Double
        tex0 = Val(_thick_0.Text)
        tex1 = Val(_thick_1.Text)
        tex2 = Val(_thick_2.Text)
        tex3 = Val(_thick_3.Text)
        tex4 = Val(_thick_4.Text)
        tex5 = Val(_thick_5.Text)
        tex6 = Val(_thick_6.Text)
        ' The first range repeats the thickness text as typed rather than its Val, so "2.50" shows
        ' as 0 - 2.50 while the next range starts at 2.5.
        If _thick_0.Text <> "" Then : _Depth_0.Text = "0" & " - " & _thick_0.Text : Else : _Depth_0.Text = "" : End If
        ' Concatenation binds more loosely than addition, so each side of the dash is summed
        ' before being joined into the text.
        If _thick_1.Text <> "" Then : _Depth_1.Text = tex0 & " - " & tex0 + tex1 : Else : _Depth_1.Text = "" : End If
        If _thick_2.Text <> "" Then : _Depth_2.Text = tex0 + tex1 & " - " & tex0 + tex1 + tex2 : Else : _Depth_2.Text = "" : End If
        If _thick_3.Text <> "" Then : _Depth_3.Text = tex0 + tex1 + tex2 & " - " & tex0 + tex1 + tex2 + tex3 : Else : _Depth_3.Text = "" : End If
        If _thick_4.Text <> "" Then : _Depth_4.Text = tex0 + tex1 + tex2 + tex3 & " - " & tex0 + tex1 + tex2 + tex3 + tex4 : Else : _Depth_4.Text = "" : End If
        If _thick_5.Text <> "" Then : _Depth_5.Text = tex0 + tex1 + tex2 + tex3 + tex4 & " - " & tex0 + tex1 + tex2 + tex3 + tex4 + tex5 : Else : _Depth_5.Text = "" : End If
        If _thick_6.Text <> "" Then : _Depth_6.Text = tex0 + tex1 + tex2 + tex3 + tex4 + tex5 & " - " & tex0 + tex1 + tex2 + tex3 + tex4 + tex5 + tex6 : Else : _Depth_6.Text = "" : End If

    End Sub

    ''' <summary>
    ''' A non-empty thickness refreshes every depth range, since later layers start where this one
    ''' ends, and then runs Pmax for this layer. Emptying it clears only its own depth box and
    ''' leaves the later ranges as they were.
    ''' </summary>
    Private Sub _thick_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _thick_0.TextChanged
        If _thick_0.Text <> "" Then : LayerInterval() : Pmax(0) : Else : _Depth_0.Text = "" : End If
    End Sub

    Private Sub _thick_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _thick_1.TextChanged
        If _thick_1.Text <> "" Then : LayerInterval() : Pmax(1) : Else : _Depth_1.Text = "" : End If
    End Sub

    Private Sub _thick_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _thick_2.TextChanged
        If _thick_2.Text <> "" Then : LayerInterval() : Pmax(2) : Else : _Depth_2.Text = "" : End If
    End Sub

    Private Sub _thick_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _thick_3.TextChanged
        If _thick_3.Text <> "" Then : LayerInterval() : Pmax(3) : Else : _Depth_3.Text = "" : End If
    End Sub

    Private Sub _thick_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _thick_4.TextChanged
        If _thick_4.Text <> "" Then : LayerInterval() : Pmax(4) : Else : _Depth_4.Text = "" : End If
    End Sub

    Private Sub _thick_5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _thick_5.TextChanged
        If _thick_5.Text <> "" Then : LayerInterval() : Pmax(5) : Else : _Depth_5.Text = "" : End If
    End Sub

    Private Sub _thick_6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _thick_6.TextChanged
        If _thick_6.Text <> "" Then : LayerInterval() : Pmax(6) : Else : _Depth_6.Text = "" : End If
    End Sub

    ''' <summary>
    ''' Typing a fines value checks it against the maximum allowed at the top of its layer.
    ''' </summary>
    Private Sub _p200_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _p200_0.TextChanged
        ' Only non-empty text triggers the check, so emptying a fines box, as
        ' LayerCombo_SelectedIndexChanged does for hidden rows, runs nothing.
        If _p200_0.Text <> "" Then Pmax(0)
    End Sub

    Private Sub _p200_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _p200_1.TextChanged
        If _p200_1.Text <> "" Then Pmax(1)
    End Sub

    Private Sub _p200_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _p200_2.TextChanged
        If _p200_2.Text <> "" Then Pmax(2)
    End Sub

    Private Sub _p200_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _p200_3.TextChanged
        If _p200_3.Text <> "" Then Pmax(3)
    End Sub

    Private Sub _p200_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _p200_4.TextChanged
        If _p200_4.Text <> "" Then Pmax(4)
    End Sub

    Private Sub _p200_5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _p200_5.TextChanged
        If _p200_5.Text <> "" Then Pmax(5)
    End Sub

    Private Sub _p200_6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _p200_6.TextChanged
        If _p200_6.Text <> "" Then Pmax(6)
    End Sub

    ''' <summary>
    ''' Shows the rows of the chosen number of layers, as Base_Table does for the design rows. The
    ''' boxes of the hidden rows are emptied, since Deflection reads every box down to the first
    ''' empty one.
    ''' </summary>
    Private Sub LayerCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LayerCombo.SelectedIndexChanged
        ' Each row holds the label, depth, thickness and fines controls of one layer, in that
        ' order, so column indexes above 1 are the two input boxes.
        Dim layerRows(,) As Control = {{L1lbl, _Depth_0, _thick_0, _p200_0}, {L2lbl, _Depth_1, _thick_1, _p200_1}, {L3lbl, _Depth_2, _thick_2, _p200_2}, {L4lbl, _Depth_3, _thick_3, _p200_3}, {L5lbl, _Depth_4, _thick_4, _p200_4}, {L6lbl, _Depth_5, _thick_5, _p200_5}, {L7lbl, _Depth_6, _thick_6, _p200_6}}
        ' SelectedIndex is zero-based, so index 2 means three layers; with nothing selected it is
        ' -1, the label shows 0 and every row is hidden.
        lblNLayers.Text = LayerCombo.SelectedIndex + 1
        For i As Integer = 0 To 6
            For j As Integer = 0 To 3
                layerRows(i, j).Visible = i <= LayerCombo.SelectedIndex
                ' For index 2, rows 3 to 6 are hidden and their thickness and fines boxes emptied.
                ' Emptying a thickness box raises its TextChanged handler, which also empties that
                ' row's depth box, so depth boxes are not cleared directly here.
                If i > LayerCombo.SelectedIndex And j > 1 Then layerRows(i, j).Text = ""
            Next
        Next
    End Sub

    ''' <summary>
    ''' The traffic totals are shown rounded to whole numbers with digit grouping, as the ESAL form
    ''' shows them. Text that is not a number is left as typed.
    ''' </summary>
    Private Sub _traffictxt_0_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _traffictxt_0.Leave
        ' FormatNumber with zero decimals and digit grouping turns 1234567.8 into 1,234,568 under
        ' a culture that groups with commas. The formatting runs when the box loses focus, not
        ' while typing.
        If IsNumeric(_traffictxt_0.Text) Then _traffictxt_0.Text = FormatNumber(_traffictxt_0.Text, 0, , , True)
    End Sub

    Private Sub _traffictxt_1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _traffictxt_1.Leave
        If IsNumeric(_traffictxt_1.Text) Then _traffictxt_1.Text = FormatNumber(_traffictxt_1.Text, 0, , , True)
    End Sub

End Class
