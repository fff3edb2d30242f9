' Serves the menu and toolbar commands of the MDI parent form: Excel export, opening help and
' design forms, saving and closing every child form, exiting, and opening an LCCA calculation form
' filled from the workbook. Child forms are told apart only by the leading characters of their
' window text ("Workbook", "Life Cycle Analysis", "ESAL", "Project Info", "LCCAaux") and are then
' cast to their form types. Close All asks one save question, saves changed ESAL forms first, then
' for each workbook saves changed LCCA and project info forms before writing the workbook
' spreadsheet to the path held in its "Project Info" sheet. The changed flags on the child forms
' are the shared state that decides what gets saved. The globals gDesign and gFileName are also
' used.
Imports System
Imports System.IO
Imports System.Windows.Forms
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Chart
Imports FarPoint
Imports FarPoint.Win.Spread.Design

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exports the active child's spreadsheet to an .xls file. Only a workbook or a life cycle
    ''' analysis child is handled; any other active child does nothing. A window text cannot start
    ''' with both prefixes, so at most one of the two blocks runs.
    ''' </summary>
    Private Sub ExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripMenuItem.Click
        If MdiChildren.Count = 0 Then Exit Sub
        If Mid(ActiveMdiChild.Text, 1, 8) = "Workbook" Then
            Dim frmWorkbook2 As TotalResults = ActiveMdiChild
            Dim myStream As Stream = Nothing
            Dim saveFileDialog1 As New SaveFileDialog()

            saveFileDialog1.Filter = "Excel files (*.xls)|*.xls"
            saveFileDialog1.FilterIndex = 2
            saveFileDialog1.RestoreDirectory = True

            If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                Try
                    Me.Cursor = Cursors.WaitCursor
                    ' The stream is the chosen file, created here, and is closed in Finally whether
                    ' or not the save succeeds.
                    myStream = File.Create(saveFileDialog1.FileName)
                    If (myStream IsNot Nothing) Then
                        Me.Cursor = Cursors.WaitCursor
                        frmWorkbook2.FpSpread1.SaveExcel(myStream, FarPoint.Excel.ExcelSaveFlags.SaveAsFiltered)
                        Me.Cursor = Cursors.Default
                    End If
                Catch Ex As Exception
                    ' The reset at the end of the Try is skipped when SaveExcel throws, so the
                    ' cursor is restored here as well.
                    MessageBox.Show("Cannot save file to the location. Original error: " & Ex.Message)
                    Me.Cursor = Cursors.Default
                Finally
                    If (myStream IsNot Nothing) Then
                        myStream.Close()
                    End If
                End Try
            End If
        End If

        ' Same save flow as the workbook block above. Here the wait cursor is set only after the
        ' file has been created, so a failed File.Create never changes the cursor.
        If Mid(ActiveMdiChild.Text, 1, 19) = "Life Cycle Analysis" Then
            Dim frmLCCA As LifeCycleCost = ActiveMdiChild
            Dim myStream As Stream = Nothing
            Dim saveFileDialog1 As New SaveFileDialog()

            saveFileDialog1.Filter = "Excel files (*.xls)|*.xls"
            saveFileDialog1.FilterIndex = 2
            saveFileDialog1.RestoreDirectory = True

            If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                Try
                    myStream = File.Create(saveFileDialog1.FileName)
                    If (myStream IsNot Nothing) Then
                        Me.Cursor = Cursors.WaitCursor
                        frmLCCA.FpSpread1.SaveExcel(myStream, FarPoint.Excel.ExcelSaveFlags.SaveAsFiltered)
                        Me.Cursor = Cursors.Default
                    End If
                Catch Ex As Exception
                    MessageBox.Show("Cannot save file to the location. Original error: " & Ex.Message)
                    Me.Cursor = Cursors.Default
                Finally
                    If (myStream IsNot Nothing) Then
                        myStream.Close()
                    End If
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' A new About box is created on every click and shown as an MDI child, so repeated clicks open
    ''' several copies.
    ''' </summary>
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim frmAbout As New AboutBox
        frmAbout.MdiParent = Me
        frmAbout.Show()
        frmAbout.BringToFront()
    End Sub

    ''' <summary>
    ''' Before the mechanistic forms open, every workbook child is set back to Normal window state.
    ''' In an MDI parent, one maximized child makes newly shown children appear maximized as well.
    ''' </summary>
    Private Sub MechanisticDesignMethodToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MechanisticDesignMethodToolStripMenuItem.Click

        For i = 0 To MdiChildren.Count - 1
            If Mid(MdiChildren(i).Text, 1, 8) = "Workbook" Then
                Dim frmWorkbook2 As TotalResults = MdiChildren(i)
                frmWorkbook2.MdiParent = Me
                frmWorkbook2.WindowState = FormWindowState.Normal
            End If
        Next

        ' Only this menu path sets gDesign to True before its forms are opened. The basic project
        ' data path below leaves it unchanged.
        gDesign = True
        'Open the mechanistic forms
        OpenMechanisticForm()
    End Sub

    ''' <summary>
    ''' Restores workbook children to Normal state in the same way as the mechanistic path, then
    ''' opens the basic project data form without touching gDesign.
    ''' </summary>
    Private Sub BasicProjectDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BasicProjectDataToolStripMenuItem.Click

        For i = 0 To MdiChildren.Count - 1
            If Mid(MdiChildren(i).Text, 1, 8) = "Workbook" Then
                Dim frmWorkbook2 As TotalResults = MdiChildren(i)
                frmWorkbook2.MdiParent = Me
                frmWorkbook2.WindowState = FormWindowState.Normal
            End If
        Next

        OpenBasicProjectData()

    End Sub

    ''' <summary>
    ''' Close All. formCounts is captured before any saving, and that count decides how many
    ''' children are closed at the end.
    ''' </summary>
    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        Dim formCounts As Integer
        formCounts = MdiChildren.Count

        If MdiChildren.Count = 0 Then Exit Sub

        If MdiChildren.Count > 0 Then
            ' One answer applies to every form. Yes saves only forms whose changed flag is set. No
            ' clears the changed flags without saving, so those forms no longer report unsaved
            ' changes.
            Dim ans As Object = MessageBox.Show("Save data on the opened forms?", "Save Data", MessageBoxButtons.YesNo)
            Dim frmWorkbook2 As TotalResults
            Me.Cursor = Cursors.WaitCursor
            For i As Integer = 0 To MdiChildren.Count - 1
                ' A failed save stops Close All with a message, so no form is closed with unsaved
                ' changes.
                Try

                    ' ESAL forms are handled in their own pass, which finishes before any workbook
                    ' is written.
                    If Mid(MdiChildren(i).Text, 1, 4) = "ESAL" Then
                        Dim frmESAL2 As ESALCalculation
                        frmESAL2 = MdiChildren(i)
                        If ans = DialogResult.Yes Then
                            If frmESAL2.ESALDataChanged = True Then
                                SaveESALEntry(frmESAL2)
                                frmESAL2.ESALDataChanged = False
                                frmESAL2.ESALDataChangedfromMain = False
                            End If
                        Else
                            frmESAL2.ESALDataChanged = False
                            frmESAL2.ESALDataChangedFromMain = False
                        End If
                    End If
                Catch ex As Exception
                    MessageBox.Show("Cannot save ESAL data. Original error: " & ex.Message)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try
            Next

            ' Second pass, driven by the workbook children. For each workbook, changed LCCA and
            ' project info forms are saved first and the workbook file is written last. With two
            ' workbooks the inner loops run twice, but the flags cleared on the first run mean
            ' nothing is saved again on the second.
            For i As Integer = 0 To MdiChildren.Count - 1
                Try
                    If Mid(MdiChildren(i).Text, 1, 8) = "Workbook" Then
                        frmWorkbook2 = MdiChildren(i)

                        'workbook
                        For j As Integer = 0 To MdiChildren.Count - 1
                            ' Errors from LCCA and project info forms are swallowed and the scan
                            ' moves on. This differs from the ESAL and workbook saves, which stop
                            ' Close All with a message.
                            Try
                                If Mid(MdiChildren(j).Text, 1, 19) = "Life Cycle Analysis" Then
                                    Dim frmLCCA2 As LifeCycleCost
                                    frmLCCA2 = MdiChildren(j)
                                    'workbook
                                    If ans = DialogResult.Yes Then
                                        If frmLCCA2.LCCADataChanged = True Then
                                            ' A failure in SetProjectInfoSheet is ignored, and
                                            ' SaveLCCAEntry still runs.
                                            Try
                                                frmLCCA2.SetProjectInfoSheet()
                                            Catch ex As Exception
                                            End Try
                                            frmLCCA2.Focus()
                                            frmLCCA2.FpSpread1.Focus()
                                            SaveLCCAEntry(frmLCCA2)
                                            frmLCCA2.LCCADataChanged = False
                                            frmLCCA2.LCCADataChangedForMain = False
                                        End If
                                    Else
                                        frmLCCA2.LCCADataChanged = False
                                        frmLCCA2.LCCADataChangedforMain = False

                                    End If
                                End If
                            Catch
                            End Try
                        Next
                        For j As Integer = 0 To MdiChildren.Count - 1
                            Try
                                If Mid(MdiChildren(j).Text, 1, 12) = "Project Info" Then
                                    Dim frmProjInfo2 As BasicProjectData
                                    frmProjInfo2 = MdiChildren(j)
                                    'workbook
                                    If ans = DialogResult.Yes Then
                                        If frmProjInfo2.ProjectInfoDataChanged = True Then
                                            SaveProjectInfo(frmProjInfo2)
                                            frmProjInfo2.ProjectInfoDataChanged = False
                                            frmProjInfo2.ProjectInfoDataChangedfromMain = False

                                        End If
                                    Else
                                        frmProjInfo2.ProjectInfoDataChanged = False
                                        frmProjInfo2.ProjectInfoDataChangedFromMain = False

                                    End If
                                End If
                            Catch
                            End Try
                        Next


                        ' The save path comes from row 10, column 1 (zero-based) of the "Project
                        ' Info" sheet. If that cell is empty or not a valid path, File.Create
                        ' throws and the Catch below ends Close All with every form still open.
                        Dim myFullPath As String = frmWorkbook2.FpSpread1.Sheets("Project Info").Cells(10, 1).Text
                        Dim myStream As Stream = Nothing
                        ' The file at this path is created or truncated only when the answer is
                        ' Yes. Answering No leaves the file as it is.
                        If ans = DialogResult.Yes Then
                            Try
                                ' The second argument of File.Create is the buffer size in bytes,
                                ' here 2.
                                myStream = System.IO.File.Create(myFullPath, 2)
                                If (myStream IsNot Nothing) Then
                                    frmWorkbook2.FpSpread1.Save(myStream, False)
                                    frmWorkbook2.DataChanged = False
                                    frmWorkbook2.DataChangedfromMain = False
                                End If
                            Catch Ex As Exception
                                ' Exit Sub skips the closing block below, but the Finally still
                                ' closes the stream.
                                MessageBox.Show("Cannot save file to disk. Original error: " & Ex.Message)
                                Me.Cursor = Cursors.Default
                                Exit Sub
                            Finally
                                If (myStream IsNot Nothing) Then
                                    myStream.Close()
                                End If
                            End Try
                        Else
                            ' Answering No only clears the workbook's flags, so its file on disk
                            ' keeps its earlier contents.
                            frmWorkbook2.DataChanged = False
                            frmWorkbook2.DataChangedfromMain = False
                        End If

                    End If
                Catch
                End Try
            Next
        End If

        ' Children are closed from the highest index down. MdiChildren is read again on each call
        ' and shrinks as forms close. With 3 children, closing index 2, then 1, then 0 keeps every
        ' index valid, whereas closing index 0 first would leave only two entries and make index 2
        ' out of range. The fixed branches for 1 to 4 forms close in the same order as the loop
        ' used for more than 4.
        If formCounts = 4 Then
            MdiChildren(3).Close()
            MdiChildren(2).Close()
            MdiChildren(1).Close()
            MdiChildren(0).Close()


        ElseIf formCounts = 3 Then

            MdiChildren(2).Close()
            MdiChildren(1).Close()
            MdiChildren(0).Close()


        ElseIf formCounts = 2 Then

            MdiChildren(1).Close()
            MdiChildren(0).Close()


        ElseIf formCounts = 1 Then

            MdiChildren(0).Close()


        ElseIf formCounts > 4 Then
            For k As Integer = formCounts - 1 To 0 Step -1
                MdiChildren(k).Close()
            Next

        ElseIf formCounts = 0 Then

        End If
        ' Zero forms falls through to here, but the early Exit Sub above has already returned in
        ' that case.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Exit asks about each workbook whose DataChanged flag is set. Only workbook children are
    ''' asked; other child types are not prompted here.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        For i = 0 To MdiChildren.Count - 1
            Dim msg As String
            Dim myTitle As String
            Dim myButtons As MessageBoxButtons
            If Mid(MdiChildren(i).Text, 1, 8) = "Workbook" Then
                Dim frmWorkbook2 As TotalResults
                frmWorkbook2 = MdiChildren(i)
                If frmWorkbook2.DataChanged = True Then
                    msg = "Data in the project workbook changed. Do you want to save the changes?"
                    myTitle = "Save Data?"
                    myButtons = MessageBoxButtons.YesNo
                    Dim Result As DialogResult = MessageBox.Show(msg, myTitle, myButtons)
                    If Result = System.Windows.Forms.DialogResult.Yes Then
                        'save
                        Dim myFullPath As String = frmWorkbook2.FpSpread1.Sheets("Project Info").Cells(10, 1).Text
                        Dim myStream As Stream = Nothing
                        Try
                            ' Writes to the same "Project Info" cell path as Close All. A failure
                            ' shows a message, and the loop and the Close below still run.
                            myStream = System.IO.File.Create(myFullPath, 2)
                            If (myStream IsNot Nothing) Then
                                frmWorkbook2.FpSpread1.Save(myStream, False)
                                frmWorkbook2.DataChanged = False
                            End If
                        Catch Ex As Exception
                            MessageBox.Show("Cannot save file to disk. Original error: " & Ex.Message)
                            Me.Cursor = Cursors.Default
                        Finally
                            If (myStream IsNot Nothing) Then
                                myStream.Close()
                            End If
                        End Try
                    End If
                End If
            End If
        Next

        ' Closing the MDI parent also closes its child forms.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Toolbar buttons forward to the matching menu handlers, passing this form as the sender.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        NewToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        OpenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        SaveDataAllModules()
    End Sub

    ''' <summary>
    ''' Copy works only when the active child is a workbook. Any other active child gets a message
    ''' instead.
    ''' </summary>
    Private Sub CopyToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToClipboardToolStripMenuItem.Click
        If MdiChildren.Count = 0 Then Exit Sub
        If Mid(ActiveMdiChild.Text, 1, 8) = "Workbook" Then
            Dim frmWorkbook2 As TotalResults = ActiveMdiChild
            frmWorkbook2.CopySelection()
        Else
            MessageBox.Show("This function (Ctrl + C) is assigned for the workbook")
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        CopyToClipboardToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' A new manual form is created and shown as an MDI child on every click.
    ''' </summary>
    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click
        Dim FPDManual1 As New FPDManual
        FPDManual1.MdiParent = Me
        FPDManual1.Show()
        FPDManual1.BringToFront()
    End Sub

    ''' <summary>
    ''' Opens an LCCA calculation form filled from the "LCCA" sheet of a workbook child. It returns
    ''' early when there are no children or when a child whose text starts with "LCCAaux" already
    ''' exists, so that form is not opened twice.
    ''' </summary>
    Public Sub OpenLCCAForm()
        If MdiChildren.Count = 0 Then Exit Sub
        Dim frmWorkbook2 As TotalResults

        For i = 0 To MdiChildren.Count - 1
            If Mid(MdiChildren(i).Text, 1, 7) = "LCCAaux" Then
                Exit Sub
            End If
        Next


        Me.Cursor = Cursors.WaitCursor
        ' Without a Workbook form nothing opens. If several are open, the last one found is used.
        For i = 0 To MdiChildren.Count - 1
            If Mid(MdiChildren(i).Text, 1, 8) = "Workbook" Then
                frmWorkbook2 = MdiChildren(i)
            End If
        Next
        If frmWorkbook2 Is Nothing Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim lccaForm As New LCCACalc2
        lccaForm.MdiParent = Me
        ' The caption combines the project name from "Project Info" cell (0,1) with the global
        ' gFileName.
        lccaForm.Text = "LCCA Calculation - Project: " & frmWorkbook2.FpSpread1.Sheets("Project Info").Cells(0, 1).Value & " (Filename: " & gFileName & ")"

        'check row counts in case of originally mechanistic design
        Dim rowCounts As Integer = frmWorkbook2.FpSpread1.Sheets("LCCA").RowCount

        lccaForm.txtProjName.Text = frmWorkbook2.FpSpread1.Sheets("LCCA").Cells(0, 1).Value
        lccaForm.txtProjNo.Text = frmWorkbook2.FpSpread1.Sheets("LCCA").Cells(0, 5).Value
        lccaForm.txtAnalyst.Text = frmWorkbook2.FpSpread1.Sheets("LCCA").Cells(2, 1).Value
        lccaForm.txtAnaDate.Text = frmWorkbook2.FpSpread1.Sheets("LCCA").Cells(0, 9).Value
        ' The discount rate is stored as a fraction and shown as a percent: a cell value of 0.04
        ' displays as 4.
        lccaForm.txtDR.Text = frmWorkbook2.FpSpread1.Sheets("LCCA").Cells(1, 9).Value * 100
        lccaForm.txtProjLength.Text = frmWorkbook2.FpSpread1.Sheets("LCCA").Cells(1, 5).Value
        lccaForm.txtNoLanes.Text = frmWorkbook2.FpSpread1.Sheets("LCCA").Cells(2, 5).Value
        lccaForm.txtAADT.Text = frmWorkbook2.FpSpread1.Sheets("LCCA").Cells(0, 11).Value
        ' Traffic growth is scaled in the same way: 0.03 in the cell shows as 3.
        lccaForm.txtTrafficGrowth.Text = frmWorkbook2.FpSpread1.Sheets("LCCA").Cells(1, 11).Value * 100
        lccaForm.txtAnaPer.Text = frmWorkbook2.FpSpread1.Sheets("LCCA").Cells(2, 11).Value
        lccaForm.txtStartYear.Text = frmWorkbook2.FpSpread1.Sheets("LCCA").Cells(3, 11).Value

        ' The text in cell (2,9) sets one of Urban/Rural and one of Day/Night/24h/Road closed. A
        ' value matching none of the eight cases leaves the radio buttons as the form created
        ' them.
        Select Case frmWorkbook2.FpSpread1.Sheets("LCCA").Cells(2, 9).Value
            Case "Urban/Day"
                lccaForm.rbUrban.Checked = True
                lccaForm.rbRural.Checked = False
                lccaForm.rbDay.Checked = True
                lccaForm.rbNight.Checked = False
                lccaForm.rb24h.Checked = False
                lccaForm.rbRoadClosed.Checked = False

            Case "Urban/Night"
                lccaForm.rbUrban.Checked = True
                lccaForm.rbRural.Checked = False
                lccaForm.rbDay.Checked = False
                lccaForm.rbNight.Checked = True
                lccaForm.rb24h.Checked = False
                lccaForm.rbRoadClosed.Checked = False

            Case "Rural/Day"
                lccaForm.rbUrban.Checked = False
                lccaForm.rbRural.Checked = True
                lccaForm.rbDay.Checked = True
                lccaForm.rbNight.Checked = False
                lccaForm.rb24h.Checked = False
                lccaForm.rbRoadClosed.Checked = False

            Case "Rural/Night"
                lccaForm.rbUrban.Checked = False
                lccaForm.rbRural.Checked = True
                lccaForm.rbDay.Checked = False
                lccaForm.rbNight.Checked = True
                lccaForm.rb24h.Checked = False
                lccaForm.rbRoadClosed.Checked = False

            Case "Urban/24h"
                lccaForm.rbUrban.Checked = True
                lccaForm.rbRural.Checked = False
                lccaForm.rbDay.Checked = False
                lccaForm.rbNight.Checked = False
                lccaForm.rb24h.Checked = True
                lccaForm.rbRoadClosed.Checked = False

            Case "Urban/Road closed"
                lccaForm.rbUrban.Checked = True
                lccaForm.rbRural.Checked = False
                lccaForm.rbDay.Checked = False
                lccaForm.rbNight.Checked = False
                lccaForm.rb24h.Checked = False
                lccaForm.rbRoadClosed.Checked = True

            Case "Rural/24h"
                lccaForm.rbUrban.Checked = False
                lccaForm.rbRural.Checked = True
                lccaForm.rbDay.Checked = False
                lccaForm.rbNight.Checked = False
                lccaForm.rb24h.Checked = True
                lccaForm.rbRoadClosed.Checked = False

            Case "Rural/Road closed"
                lccaForm.rbUrban.Checked = False
                lccaForm.rbRural.Checked = True
                lccaForm.rbDay.Checked = False
                lccaForm.rbNight.Checked = False
                lccaForm.rb24h.Checked = False
                lccaForm.rbRoadClosed.Checked = True

        End Select

        lccaForm.txtAnaPer.Text = frmWorkbook2.FpSpread1.Sheets("LCCA").Cells(2, 11).Value

        ' Project area is calculated only when both the length and the lane count are numeric;
        ' otherwise it shows "0".
        If IsNumeric(lccaForm.txtProjLength.Text) = True And IsNumeric(lccaForm.txtNoLanes.Text) = True Then
            ' 5280 * (1/3) is 1760 yards per mile. For example, length 2 with 3 lanes gives 2 * 3
            ' * 1760 * 4 = 42240, which the next line formats as "42,240".
            lccaForm.txtProjArea.Text = CDbl(lccaForm.txtProjLength.Text) * CDbl(lccaForm.txtNoLanes.Text) * 5280 * (1 / 3) * 4
            lccaForm.txtProjArea.Text = FormatNumber(lccaForm.txtProjArea.Text, NumDigitsAfterDecimal:=0, GroupDigits:=TriState.True)
        Else
            lccaForm.txtProjArea.Text = "0"
        End If

        'find the proper last line in case of ME originally
        Dim FirstRowSum As Integer = 0
        Dim LastRowSum As Integer = 0

        ' Column 0 is scanned for the two section markers. Summary rows run from two rows below
        ' "SUMMARY" to two rows above "DETAILED CALCULATIONS": markers at rows 20 and 30 give rows
        ' 22 to 28. If a marker repeats, the last occurrence wins. If both are missing, both
        ' bounds stay 0 and only row 0 is examined.
        For y = 0 To rowCounts - 1
            Select Case CStr(frmWorkbook2.FpSpread1.Sheets("LCCA").Cells(y, 0).Value)
                Case "SUMMARY"
                    FirstRowSum = y + 2
                Case "DETAILED CALCULATIONS"
                    LastRowSum = y - 2
            End Select
        Next

        'find # scenarios
        Dim LastScenarioNo As Integer = 0
        ' The scenario count is the largest value in column 0 of the summary rows. Values 1, 1, 2,
        ' 3, 3 give 3.
        For y = FirstRowSum To LastRowSum
            If frmWorkbook2.FpSpread1.Sheets("LCCA").Cells(y, 0).Value > LastScenarioNo Then
                LastScenarioNo = frmWorkbook2.FpSpread1.Sheets("LCCA").Cells(y, 0).Value
            End If
        Next

        lccaForm.txtProjectScenarios.Text = CStr(LastScenarioNo)

        ' The form is shown only after every field is filled, and the wait cursor set above is
        ' cleared once it is in front.
        lccaForm.Show()
        lccaForm.BringToFront()
        Me.Cursor = Cursors.Default

    End Sub

End Class
