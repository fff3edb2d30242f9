' Saves open MDI child forms into a spreadsheet workbook held by a results child whose title
' starts with "Workbook". Children are recognised only by title prefixes, taken with Mid, so a
' title shorter than the prefix simply fails the match rather than throwing. Each entry form's
' data is first copied into sheets of the workbook's FpSpread1, and only then is the whole spread
' written to the path kept in the Project Info sheet at row 10, column 1, so the saved file
' contains those entries. Life Cycle Analysis data can also be written to a companion file named
' from that path with its last four characters replaced by "-lcca.xml".
Imports System.IO
Imports System.Drawing.Printing
Imports FarPoint.Win
Imports Microsoft.Win32

Imports FarPoint.Excel
Imports FarPoint.CalcEngine

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves every open module rather than only the active one, in three passes over MdiChildren:
    ''' project info forms, then ESAL forms, then workbooks. The first two passes only copy entries
    ''' into workbook sheets, so they must run before the third pass writes any file. No return
    ''' value is set, so callers receive Nothing.
    ''' </summary>
    Public Function SaveDataAllModules()
        For x = 0 To Me.MdiChildren.Count - 1
            'Check for newly entered project information.
            If Mid(MdiChildren(x).Text, 1, 12) = "Project Info" Then
                ' The title prefix is what identifies the form type; the conversion to
                ' BasicProjectData is checked at run time.
                Dim NewProjectInfoForm As BasicProjectData = MdiChildren(x)
                SaveProjectInfo(NewProjectInfoForm)
                NewProjectInfoForm.ProjectInfoDataChanged = False
            End If

        Next
        For x = 0 To Me.MdiChildren.Count - 1
            'Check for newly entered ESAL entries.
            If Mid(MdiChildren(x).Text, 1, 4) = "ESAL" Then
                Dim NewESALForm As ESALCalculation = MdiChildren(x)
                SaveESALEntry(NewESALForm)
                NewESALForm.ESALDataChanged = False
            End If
        Next
        For x = 0 To Me.MdiChildren.Count - 1
            If Mid(MdiChildren(x).Text, 1, 8) = "Workbook" Then
                Dim LocalResultsForm As TotalResults = MdiChildren(x)
                ' For each workbook, every Life Cycle Analysis child is copied in and written to
                ' its own file before the workbook itself is saved, so with two workbooks open
                ' each LCCA form is processed twice.
                For y = 0 To Me.MdiChildren.Count - 1
                    If Mid(MdiChildren(y).Text, 1, 19) = "Life Cycle Analysis" Then
                        Dim NewStream As System.IO.Stream = Nothing
                        Dim NewLCCAForm As LifeCycleCost = MdiChildren(y)
                        SaveLCCAEntry(NewLCCAForm)
                        ' Any failure while refreshing the LCCA form's project info sheet is
                        ' ignored so the file write below still happens.
                        Try
                            NewLCCAForm.SetProjectInfoSheet()
                        Catch ex As Exception

                        End Try
                        ' Worked example: a stored path "road.xls" has length 8, so the next line
                        ' keeps the first 4 characters and builds "road-lcca.xml" in the same
                        ' folder. A path shorter than four characters gives Mid a negative length,
                        ' which throws and lands in the Catch.
                        Dim NewPath As Integer = Len(LocalResultsForm.FpSpread1.Sheets("Project Info").Cells(10, 1).Text)
                        Try
                            Dim LCCAFilename As String = Mid(LocalResultsForm.FpSpread1.Sheets("Project Info").Cells(10, 1).Text, 1, NewPath - 4) + "-lcca.xml"
                            NewStream = File.Create(LCCAFilename, FileMode.Create)
                            If Not (NewStream Is Nothing) Then
                                NewLCCAForm.FpSpread1.Save(NewStream, False)
                                NewLCCAForm.LCCADataChanged = False
                            End If
                        Catch exc As Exception
                            ' Any failure building the name, creating the file or writing the
                            ' spread is shown to the user and the whole function exits, so no
                            ' later LCCA form and no workbook in this pass is written; the Finally
                            ' still closes the stream.
                            MessageBox.Show("Cannot save file to disk. Original error: " & exc.Message)
                            Me.Cursor = Cursors.Default
                            Exit Function
                        Finally
                            ' Check this again, since we need to make sure we didn't throw an exception on open.
                            If Not (NewStream Is Nothing) Then
                                NewStream.Close()
                            End If
                        End Try
                    End If
                Next
                ' The workbook is written only after all LCCA entries have been copied into it;
                ' File.Create replaces any existing file at the stored path.
                Dim Save1 As String = LocalResultsForm.FpSpread1.Sheets("Project Info").Cells(10, 1).Text
                Dim NewStream1 As System.IO.Stream = Nothing
                Try
                    NewStream1 = File.Create(Save1, FileMode.Create)
                    If Not (NewStream1 Is Nothing) Then
                        LocalResultsForm.FpSpread1.Save(NewStream1, False)
                        LocalResultsForm.DataChanged = False
                    End If
                Catch exc As Exception
                    ' A workbook write failure is reported, but the loop goes on to the next
                    ' workbook child.
                    MessageBox.Show("Cannot save file to disk. Original error: " & exc.Message)
                    Me.Cursor = Cursors.Default
                Finally
                    ' Check this again, since we need to make sure we didn't throw an exception on open.
                    If Not (NewStream1 Is Nothing) Then
                        NewStream1.Close()
                    End If
                End Try
            End If
        Next
    End Function
    ''' <summary>
    ''' Saves based on the active child only: copies a mechanistic, ESAL or excess fine entry into
    ''' the workbook, writes the workbook, and, when the active child is a Life Cycle Analysis form,
    ''' also writes the -lcca.xml file and then writes the workbook a second time so it carries the
    ''' LCCA entry. Project info forms are not copied here. With no children it does nothing.
    ''' </summary>
    Public Function MainPublicSaveData()


        If Me.MdiChildren.Count = 0 Then
        Else
            Me.Cursor = Cursors.WaitCursor

            ' Prefix tests mean any title beginning "New Mechanistic" or "Overlay Mechanistic"
            ' matches, whatever follows.
            If Mid(ActiveMdiChild.Text, 1, 15) = "New Mechanistic" Or Mid(ActiveMdiChild.Text, 1, 19) = "Overlay Mechanistic" Then
                SaveMechanisticEntry()
            End If

            If Mid(ActiveMdiChild.Text, 1, 4) = "ESAL" Then
                SaveESALEntry(ActiveMdiChild)
            End If
            If Mid(ActiveMdiChild.Text, 1, 6) = "Excess" Then
                SaveExcessFineEntry()
            End If
            ' When several workbook children are open, the last one in MdiChildren order is the
            ' one written.
            Dim LocalResultsForm As TotalResults = Nothing
            For x = 0 To Me.MdiChildren.Count - 1
                If (Mid(MdiChildren(x).Text, 1, 8) = "Workbook") Then
                    LocalResultsForm = MdiChildren(x)
                End If
            Next
            ' Without a workbook there is no path to write to, so the cursor is restored and no
            ' file is written.
            If LocalResultsForm Is Nothing Then
                Me.Cursor = Cursors.Default
                Exit Function
            End If

            '====== Save the current data in a general spreadsheet format.
            '====== Create local file stream based on a locally stored path in the spreadsheet.
            Dim Save1 As String = LocalResultsForm.FpSpread1.Sheets("Project Info").Cells(10, 1).Text
            Dim NewStream1 As System.IO.Stream = Nothing
            NewStream1 = File.Create(Save1, FileMode.Create)
            Try

                ' Make sure the stream is not null before writing to it.
                If Not (NewStream1 Is Nothing) Then
                    ' Save the open spreadsheet to the stream.
                    LocalResultsForm.FpSpread1.Save(NewStream1, False)
                    LocalResultsForm.DataChanged = False
                End If
            Catch exc As Exception
                MessageBox.Show("Cannot save file to disk. Original error: " & exc.Message)
                Me.Cursor = Cursors.Default
            Finally
                ' Check this again, since we need to make sure we didn't throw on open.
                If Not (NewStream1 Is Nothing) Then
                    NewStream1.Close()
                End If
            End Try


            Dim NewStream_0 As System.IO.Stream = Nothing
            ' This branch runs after the first workbook write; the write at the end of the branch
            ' is what puts the entry copied by SaveLCCAEntry into the workbook file.
            If Mid(ActiveMdiChild.Text, 1, 19) = "Life Cycle Analysis" Then
                Dim NewLCCAForm As LifeCycleCost = ActiveMdiChild
                SaveLCCAEntry(NewLCCAForm)
                Try
                    NewLCCAForm.SetProjectInfoSheet()
                Catch ex As Exception

                End Try
                ' Same naming rule as in SaveDataAllModules: the workbook path minus its last four
                ' characters, plus "-lcca.xml".
                Dim NewPath As Integer = Len(LocalResultsForm.FpSpread1.Sheets("Project Info").Cells(10, 1).Text)
                Try
                    Dim LCCAFilename As String = Mid(LocalResultsForm.FpSpread1.Sheets("Project Info").Cells(10, 1).Text, 1, NewPath - 4) + "-lcca.xml"
                    NewStream_0 = File.Create(LCCAFilename, FileMode.Create)
                    If Not (NewStream_0 Is Nothing) Then
                        NewLCCAForm.FpSpread1.Save(NewStream_0, False)
                    End If
                Catch exc As Exception
                    MessageBox.Show("Cannot save file to disk. Original error: " & exc.Message)
                    Me.Cursor = Cursors.Default
                    ' Exiting here skips the second workbook write, so the file on disk keeps the
                    ' contents from the first write above.
                    Exit Function
                Finally
                    ' Check this again, since we need to make sure we didn't throw an exception on open.
                    If Not (NewStream_0 Is Nothing) Then
                        NewStream_0.Close()
                    End If
                End Try

                '====== Save the current data in a general spreadsheet format.
                '====== Create local file stream based on a locally stored path in the spreadsheet.
                Dim Save As String = LocalResultsForm.FpSpread1.Sheets("Project Info").Cells(10, 1).Text
                Dim NewStream As System.IO.Stream = Nothing
                NewStream = File.Create(Save, FileMode.Create)
                Try

                    ' Make sure the stream is not null before writing to it.
                    If Not (NewStream Is Nothing) Then
                        ' Save the open spreadsheet to the stream.
                        LocalResultsForm.FpSpread1.Save(NewStream, False)
                        LocalResultsForm.DataChanged = False
                    End If
                Catch exc As Exception
                    MessageBox.Show("Cannot save file to disk. Original error: " & exc.Message)
                    Me.Cursor = Cursors.Default
                Finally
                    ' Check this again, since we need to make sure we didn't throw on open.
                    If Not (NewStream Is Nothing) Then
                        NewStream.Close()
                    End If
                End Try

            End If

            ' Reset on the normal path; the Catch blocks reset the cursor themselves because the
            ' LCCA failure leaves early.
            Me.Cursor = Cursors.Default


        End If
    End Function

    ''' <summary>
    ''' Handles the Save menu: copies the active child's entry into the workbook sheets, clears that
    ''' form's change flags including the FromMain flags, then writes each workbook child to its own
    ''' stored path. Unlike MainPublicSaveData, it writes no -lcca.xml file and writes each workbook
    ''' once.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click


        Dim LocalResultsForm As TotalResults

        If Me.MdiChildren.Count = 0 Then
        Else
            Me.Cursor = Cursors.WaitCursor
            'If we are saving project info form then stay within this form.

            If Mid(ActiveMdiChild.Text, 1, 12) = "Project Info" Then

                ' SaveProjectInfo writes these fields into every open workbook child, not just
                ' one.
                Dim NewProjectInfoForm As BasicProjectData = ActiveMdiChild
                SaveProjectInfo(NewProjectInfoForm)

                NewProjectInfoForm.ProjectInfoDataChanged = False
                'Set the changed from main flag so that no ask it message comes up in case you decide to close the form, the data has been updated.
                NewProjectInfoForm.ProjectInfoDataChangedfromMain = False
            End If

            If Mid(ActiveMdiChild.Text, 1, 15) = "New Mechanistic" Or Mid(ActiveMdiChild.Text, 1, 19) = "Overlay Mechanistic" Then
                SaveMechanisticEntry()
            End If

            If Mid(ActiveMdiChild.Text, 1, 4) = "ESAL" Then
                Dim NewESALForm As ESALCalculation = ActiveMdiChild

                SaveESALEntry(NewESALForm)
                NewESALForm.ESALDataChanged = False
                'Set the changed from main flag so that no ask it message comes up in case you decide to close the form, the data has been updated.
                NewESALForm.ESALDataChangedfromMain = False
            End If
            If Mid(ActiveMdiChild.Text, 1, 6) = "Excess" Then
                SaveExcessFineEntry()
            End If
            ' Each workbook child is handled in turn, and the LCCA copy is repeated for each, so
            ' the active LCCA entry reaches every open workbook before that workbook is written.
            For x = 0 To Me.MdiChildren.Count - 1
                If (Mid(MdiChildren(x).Text, 1, 8) = "Workbook") Then
                    LocalResultsForm = MdiChildren(x)

                    '====== Save the current data in a general spreadsheet format.
                    '====== Create local file stream based on a locally stored path in the spreadsheet.
                    Dim Save As String = LocalResultsForm.FpSpread1.Sheets("Project Info").Cells(10, 1).Text
                    Dim NewStream As System.IO.Stream = Nothing

                    If Mid(ActiveMdiChild.Text, 1, 19) = "Life Cycle Analysis" Then
                        Dim NewLCCAForm As LifeCycleCost = ActiveMdiChild
                        ' Focus is moved to the LCCA form and its spread before SaveLCCAEntry
                        ' reads its data.
                        NewLCCAForm.Focus()
                        NewLCCAForm.FpSpread1.Focus()

                        SaveLCCAEntry(NewLCCAForm)

                        ' These flags are cleared as soon as the entry is copied, before the file
                        ' write below.
                        NewLCCAForm.LCCADataChanged = False
                        'Set the changed from main flag so that no ask it message comes up in case you decide to close the form, the data has been updated.
                        NewLCCAForm.LCCADataChangedForMain = False
                    End If

                    Try
                        ' The file is created, replacing any existing one, after the LCCA entry is
                        ' copied in, so the written file includes the entry.
                        NewStream = File.Create(Save, FileMode.Create)

                        ' Make sure the stream is not null before writing to it.
                        If Not (NewStream Is Nothing) Then
                            ' Save the open spreadsheet to the stream.
                            LocalResultsForm.FpSpread1.Save(NewStream, False)
                            LocalResultsForm.DataChanged = False
                        End If
                    Catch exc As Exception
                        ' A failure is reported and the loop continues with the next workbook
                        ' child.
                        MessageBox.Show("Cannot save file to disk. Original error: " & exc.Message)
                        Me.Cursor = Cursors.Default
                    Finally
                        ' Check this again, since we need to make sure we didn't throw on open.
                        If Not (NewStream Is Nothing) Then
                            NewStream.Close()
                        End If
                    End Try
                End If
            Next

            Me.Cursor = Cursors.Default


        End If
    End Sub
    ''' <summary>
    ''' Copies the active excess fine form's inputs into the "Excess Fine" sheet of the last
    ''' workbook child found, or does nothing if none is open. It treats ActiveMdiChild as an
    ''' ExcessFineDesign; both callers check the "Excess" title prefix before calling.
    ''' </summary>
    Private Sub SaveExcessFineEntry()
        Dim NewResultsForm As TotalResults = Nothing
        For x = 0 To Me.MdiChildren.Count - 1
            If (Mid(MdiChildren(x).Text, 1, 8) = "Workbook") Then
                NewResultsForm = MdiChildren(x)
            End If
        Next
        If NewResultsForm Is Nothing Then
            Exit Sub
        End If
        ' The workbook child is set to have this form as its MDI parent before ActiveMdiChild is
        ' read.
        NewResultsForm.MdiParent = Me
        Dim NewExcessFineForm As ExcessFineDesign = ActiveMdiChild

        ' The unit choice is stored as text in cell (5,5): "Metrics" when the first option is
        ' checked, otherwise "US Customary".
        If NewExcessFineForm._unitsOption_0.Checked Then
            NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(5, 5).Value = "Metrics"
        Else
            NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(5, 5).Value = "US Customary"
        End If

        ' Rows 0 to 3 of column 1 come from the Project Info sheet, which SaveProjectInfo fills
        ' with name, number, designer and design date, so this sheet shows project data as of the
        ' last project info copy.
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(0, 1).Value = NewResultsForm.FpSpread1.Sheets("Project Info").Cells(0, 1).Value
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(1, 1).Value = NewResultsForm.FpSpread1.Sheets("Project Info").Cells(1, 1).Value
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(2, 1).Value = NewResultsForm.FpSpread1.Sheets("Project Info").Cells(2, 1).Value
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(3, 1).Value = NewResultsForm.FpSpread1.Sheets("Project Info").Cells(3, 1).Value
        ' Control text is stored unparsed, exactly as typed; the layer combo's SelectedItem object
        ' is stored as it is, and is Nothing when no item is selected.
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(6, 1).Value = NewExcessFineForm._traffictxt_0.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(7, 1).Value = NewExcessFineForm._traffictxt_1.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(8, 1).Value = NewExcessFineForm.LayerCombo.SelectedItem
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(10, 1).Value = NewExcessFineForm.DeflectionText.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(11, 1).Value = NewExcessFineForm.Thickness.Text
        ' Seven indexed controls map to rows 14 through 20 at row 14 plus the index, in column 1
        ' here and column 2 for the next group; for example _thick_3 lands at (17,1) and _p200_3
        ' at (17,2).
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(14, 1).Value = NewExcessFineForm._thick_0.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(15, 1).Value = NewExcessFineForm._thick_1.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(16, 1).Value = NewExcessFineForm._thick_2.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(17, 1).Value = NewExcessFineForm._thick_3.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(18, 1).Value = NewExcessFineForm._thick_4.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(19, 1).Value = NewExcessFineForm._thick_5.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(20, 1).Value = NewExcessFineForm._thick_6.Text

        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(14, 2).Value = NewExcessFineForm._p200_0.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(15, 2).Value = NewExcessFineForm._p200_1.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(16, 2).Value = NewExcessFineForm._p200_2.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(17, 2).Value = NewExcessFineForm._p200_3.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(18, 2).Value = NewExcessFineForm._p200_4.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(19, 2).Value = NewExcessFineForm._p200_5.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(20, 2).Value = NewExcessFineForm._p200_6.Text

        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(11, 5).Value = NewExcessFineForm.Marshall_Stab.Text

        ' Twelve indexed controls fill rows 14 through 25 of column 4, and the next group fills
        ' column 5, again at row 14 plus the index; for example _PaveThick_11 goes to (25,4) and
        ' _BaseThick_0 to (14,5).
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(14, 4).Value = NewExcessFineForm._PaveThick_0.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(15, 4).Value = NewExcessFineForm._PaveThick_1.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(16, 4).Value = NewExcessFineForm._PaveThick_2.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(17, 4).Value = NewExcessFineForm._PaveThick_3.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(18, 4).Value = NewExcessFineForm._PaveThick_4.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(19, 4).Value = NewExcessFineForm._PaveThick_5.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(20, 4).Value = NewExcessFineForm._PaveThick_6.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(21, 4).Value = NewExcessFineForm._PaveThick_7.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(22, 4).Value = NewExcessFineForm._PaveThick_8.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(23, 4).Value = NewExcessFineForm._PaveThick_9.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(24, 4).Value = NewExcessFineForm._PaveThick_10.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(25, 4).Value = NewExcessFineForm._PaveThick_11.Text

        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(14, 5).Value = NewExcessFineForm._BaseThick_0.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(15, 5).Value = NewExcessFineForm._BaseThick_1.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(16, 5).Value = NewExcessFineForm._BaseThick_2.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(17, 5).Value = NewExcessFineForm._BaseThick_3.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(18, 5).Value = NewExcessFineForm._BaseThick_4.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(19, 5).Value = NewExcessFineForm._BaseThick_5.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(20, 5).Value = NewExcessFineForm._BaseThick_6.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(21, 5).Value = NewExcessFineForm._BaseThick_7.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(22, 5).Value = NewExcessFineForm._BaseThick_8.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(23, 5).Value = NewExcessFineForm._BaseThick_9.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(24, 5).Value = NewExcessFineForm._BaseThick_10.Text
        NewResultsForm.FpSpread1.Sheets("Excess Fine").Cells(25, 5).Value = NewExcessFineForm._BaseThick_11.Text
    End Sub
    ''' <summary>
    ''' Copies the project info form's fields into every workbook child, writing each field to the
    ''' Project Info sheet and to fixed cells of the Mechanistic and LCCA sheets so all three show
    ''' the same header data. The argument is late bound and converted to BasicProjectData at run
    ''' time. No return value is set; with no workbook child open nothing is written.
    ''' </summary>
    Public Function SaveProjectInfo(ByVal form) As Object

        Dim LocalResultsForm As TotalResults

        For x = 0 To Me.MdiChildren.Count - 1
            If (Mid(MdiChildren(x).Text, 1, 8) = "Workbook") Then
                LocalResultsForm = MdiChildren(x)

                Dim NewProjectInfoForm As BasicProjectData = form
                ' The form is given this window as its MDI parent before its controls are read.
                NewProjectInfoForm.MdiParent = Me
                LocalResultsForm.FpSpread1.Sheets("Project Info").Cells(0, 1).Value = NewProjectInfoForm.ProjectNameTxt.Text
                LocalResultsForm.FpSpread1.Sheets("Mechanistic").Cells(0, 1).Value = NewProjectInfoForm.ProjectNameTxt.Text
                LocalResultsForm.FpSpread1.Sheets("LCCA").Cells(0, 1).Value = NewProjectInfoForm.ProjectNameTxt.Text
                LocalResultsForm.FpSpread1.Sheets("Project Info").Cells(1, 1).Value = NewProjectInfoForm.ProjectNumberTxt.Text
                LocalResultsForm.FpSpread1.Sheets("Mechanistic").Cells(0, 6).Value = NewProjectInfoForm.ProjectNumberTxt.Text
                LocalResultsForm.FpSpread1.Sheets("LCCA").Cells(0, 5).Value = NewProjectInfoForm.ProjectNumberTxt.Text
                LocalResultsForm.FpSpread1.Sheets("Project Info").Cells(2, 1).Value = NewProjectInfoForm.DesignerTxt.Text
                LocalResultsForm.FpSpread1.Sheets("Mechanistic").Cells(1, 6).Value = NewProjectInfoForm.DesignerTxt.Text
                LocalResultsForm.FpSpread1.Sheets("LCCA").Cells(2, 1).Value = NewProjectInfoForm.DesignerTxt.Text
                ' The picker's DateTime value, not its display text, is stored in Project Info and
                ' LCCA.
                LocalResultsForm.FpSpread1.Sheets("Project Info").Cells(3, 1).Value = NewProjectInfoForm.DesignDatePicker.Value
                LocalResultsForm.FpSpread1.Sheets("Mechanistic").Cells(0, 10).Value = NewProjectInfoForm.DesignDatePicker.Value
                ' This second assignment to Mechanistic (0,10) replaces the picker value from the
                ' line above, so that cell ends up holding today's date as a short date string.
                LocalResultsForm.FpSpread1.Sheets("Mechanistic").Cells(0, 10).Value = System.DateTime.Now.ToShortDateString
                LocalResultsForm.FpSpread1.Sheets("LCCA").Cells(0, 9).Value = NewProjectInfoForm.DesignDatePicker.Value
                ' The lane count is stored as the combo's text in both Project Info (5,1) and LCCA
                ' (3,4).
                LocalResultsForm.FpSpread1.Sheets("Project Info").Cells(5, 1).Value = NewProjectInfoForm.LanesComboBox.Text
                LocalResultsForm.FpSpread1.Sheets("LCCA").Cells(3, 4).Value = NewProjectInfoForm.LanesComboBox.Text
            End If
        Next

    End Function


End Class
