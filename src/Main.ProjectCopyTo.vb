Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.IO
Imports System.Drawing.Printing
Imports System.Drawing
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private Sub CopyToToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyToToolStripMenuItem.Click
        ' This system process opens a saveFileDialog to specify a location for the file.
        ' From this location, the file(s) will be saved to the system.

        If MdiChildren.Count = 0 Then Exit Sub
        ' The command does nothing unless the active window is a project workbook.
        If Mid(ActiveMdiChild.Text, 1, 8) = "Workbook" Then
            Me.Cursor = Cursors.WaitCursor
            Dim oSpread As TotalResults
            Dim myStream As Stream = Nothing
            Dim CurrentFileSaveName, ProjectSavedName As String


            ' Only a TotalResults form gets a title starting with "Workbook", so this conversion
            ' relies on that prefix check.
            oSpread = ActiveMdiChild
            ProjectSavedName = oSpread.FpSpread1.Sheets("Project Info").Cells(10, 1).Text

            Dim saveFileDialog1 As New SaveFileDialog
            saveFileDialog1.Title = "Copy To"
            saveFileDialog1.Filter = "XML files (*.xml)|*.xml"
            saveFileDialog1.FilterIndex = 2
            saveFileDialog1.RestoreDirectory = True

            If saveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Try

                    ' The chosen file is created, or overwritten if it exists, before anything is
                    ' written to it.
                    myStream = saveFileDialog1.OpenFile()
                    If (myStream IsNot Nothing) Then
                        ' Cell (10, 1) on the Project Info sheet holds the workbook's own file
                        ' path. Setting it before the save makes the copy record its new location.
                        CurrentFileSaveName = saveFileDialog1.FileName()
                        ''this saves everything already there to the workbook
                        oSpread.FpSpread1.Sheets("Project Info").Cells(10, 1).Text = saveFileDialog1.FileName()
                        oSpread.FpSpread1.Save(myStream, False) 'we want to save the File

                    Else
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Catch Ex As Exception
                    MessageBox.Show("Cannot save file to the location. Original error: " & Ex.Message)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                Finally
                    ' Check this again, since we need to make sure we didn't throw an exception on open.
                    If (myStream IsNot Nothing) Then
                        myStream.Close()
                    End If

                End Try
            Else
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            'closes all the data forms.
            Dim i As Integer = MdiChildren.Count
            If MdiChildren.Count > 0 Then
                Dim SaveFormData 'dialogresult
                ' The single Yes/No answer applies to every open form. On No, the changed flags
                ' are still cleared, so the forms count as unchanged.
                SaveFormData = MessageBox.Show("Save data on the opened forms?", "Save Data", MessageBoxButtons.YesNo)
                Me.Cursor = Cursors.WaitCursor
                ' The ESAL, life-cycle and project info saves all run before the workbook file is
                ' written below. Anything they put into the workbook therefore ends up in the
                ' copy.
                For j = 0 To MdiChildren.Count - 1
                    ' A failure while saving one form stops the copy, so no form is closed with
                    ' unsaved changes.
                    Try
                        If Mid(MdiChildren(j).Text, 1, 4) = "ESAL" Then
                            Dim mESAL As ESALCalculation
                            mESAL = MdiChildren(j)
                            If SaveFormData = System.Windows.Forms.DialogResult.Yes Then
                                If mESAL.ESALDataChanged = True Then
                                    SaveESALEntry(mESAL)
                                    mESAL.ESALDataChanged = False
                                    mESAL.ESALDataChangedfromMain = False
                                End If
                            Else   'don't save data; but set Datachanged flag to false
                                mESAL.ESALDataChanged = False
                                mESAL.ESALDataChangedfromMain = False
                            End If
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Cannot save ESAL data. Original error: " & ex.Message)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End Try
                Next

                For j = 0 To MdiChildren.Count - 1
                    Try
                        If Mid(MdiChildren(j).Text, 1, 8) = "Workbook" Then
                            oSpread = MdiChildren(j)
                            'next, we need to trigger life cycle analysis data save
                            For mWindow = 0 To MdiChildren.Count - 1
                                Try
                                    If Mid(MdiChildren(mWindow).Text, 1, 19) = "Life Cycle Analysis" Then
                                        Dim mLCCA As LifeCycleCost
                                        mLCCA = MdiChildren(mWindow)
                                        If SaveFormData = System.Windows.Forms.DialogResult.Yes Then
                                            If mLCCA.LCCADataChanged = True Then
                                                Try
                                                    ' A failure here is ignored, and SaveLCCAEntry still
                                                    ' runs.
                                                    mLCCA.SetProjectInfoSheet()
                                                Catch Ex As Exception
                                                End Try
                                                ' Focus moves to the life-cycle form and then to its
                                                ' grid before its entry is saved. Keep this order.
                                                mLCCA.Focus()
                                                mLCCA.FpSpread1.Focus()
                                                SaveLCCAEntry(mLCCA)
                                                mLCCA.LCCADataChanged = False
                                                mLCCA.LCCADataChangedForMain = False
                                            End If
                                        Else   'don't save data; but set Datachanged flag to false
                                            mLCCA.LCCADataChanged = False
                                            mLCCA.LCCADataChangedForMain = False
                                        End If
                                    End If
                                Catch
                                End Try
                            Next

                            For mWindow = 0 To MdiChildren.Count - 1
                                Try
                                    If Mid(MdiChildren(mWindow).Text, 1, 12) = "Project Info" Then

                                        Dim mProjectData As BasicProjectData
                                        mProjectData = MdiChildren(mWindow)

                                        If SaveFormData = System.Windows.Forms.DialogResult.Yes Then
                                            If mProjectData.ProjectInfoDataChanged = True Then
                                                SaveProjectInfo(mProjectData)

                                                mProjectData.ProjectInfoDataChanged = False
                                                mProjectData.ProjectInfoDataChangedfromMain = False
                                            End If
                                        Else   'don't save data; but set Datachanged flag to false
                                            mProjectData.ProjectInfoDataChanged = False
                                            mProjectData.ProjectInfoDataChangedfromMain = False
                                        End If
                                    End If
                                Catch
                                End Try
                            Next

                            ''end of save the other data
                            myStream = Nothing
                            ' This reads back the name written into the Copy To file, so the write
                            ' below replaces that copy with the workbook after the form saves
                            ' above. The workbook is rewritten whether the answer was Yes or No,
                            ' because both branches save.
                            CurrentFileSaveName = oSpread.FpSpread1.Sheets("Project Info").Cells(10, 1).Text
                            myStream = File.Create(CurrentFileSaveName, 2) 'we want to create a file to use
                            If SaveFormData = System.Windows.Forms.DialogResult.Yes Then
                                Try
                                    If (myStream IsNot Nothing) Then
                                        oSpread.FpSpread1.Save(myStream, False) 'we want to save the File
                                        oSpread.DataChanged = False
                                        oSpread.DataChangedfromMain = False
                                    End If
                                Catch Ex As Exception
                                    MessageBox.Show("Cannot save file to disk. Original error: " & Ex.Message)
                                    Me.Cursor = Cursors.Default
                                    Exit Sub
                                Finally
                                    ' Check this again, since we need to make sure we didn't throw an exception on open.
                                    If (myStream IsNot Nothing) Then
                                        myStream.Close()
                                    End If
                                End Try
                            Else
                                Try
                                    If (myStream IsNot Nothing) Then
                                        oSpread.FpSpread1.Save(myStream, False) 'we want to save the File
                                        oSpread.DataChanged = False
                                        oSpread.DataChangedfromMain = False
                                    End If
                                Catch Ex As Exception
                                    MessageBox.Show("Cannot save file to disk. Original error: " & Ex.Message)
                                    Me.Cursor = Cursors.Default
                                    Exit Sub
                                Finally
                                    ' Check this again, since we need to make sure we didn't throw an exception on open.
                                    If (myStream IsNot Nothing) Then
                                        myStream.Close()
                                    End If
                                End Try
                            End If
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Cannot save file to disk. Original error: " & ex.Message)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End Try
                Next
            End If
            ' The count was taken before the save loops. Closing runs from the highest index down
            ' so the lower indices stay valid.
            If i = 4 Then        'close all opened windows
                MdiChildren(3).Close()
                MdiChildren(2).Close()
                MdiChildren(1).Close()
                MdiChildren(0).Close()
            ElseIf i = 3 Then
                MdiChildren(2).Close()
                MdiChildren(1).Close()
                MdiChildren(0).Close()
            ElseIf i = 2 Then
                MdiChildren(1).Close()
                MdiChildren(0).Close()
            ElseIf i = 1 Then
                MdiChildren(0).Close()
            ElseIf i > 4 Then
                For k As Integer = i - 1 To 0 Step -1
                    MdiChildren(k).Close()
                Next
            ElseIf i = 0 Then

            End If

            Me.Cursor = Cursors.Default

            ' open the newly saved workbook
            Me.Cursor = Cursors.WaitCursor
            Dim oParentForm As New TotalResults
            Dim myStream2 As Stream = Nothing
            Dim openFileDialog2 As New OpenFileDialog

            ' Only one workbook may be open at a time. If one survived the closing step, the copy
            ' is not reopened.
            If MdiChildren.Count <> 0 Then
                For j = 0 To MdiChildren.Count - 1
                    If Mid(MdiChildren(j).Text, 1, 8) = "Workbook" Then
                        MessageBox.Show("A project is already opened. Save and close the project workbook before opening another project.")
                        Me.Cursor = Cursors.Default
                        Exit Sub

                    End If
                Next
            End If

            oParentForm.MdiParent = Me

            openFileDialog2.Filter = "XML File|*.xml"
            openFileDialog2.Title = "Select a xml File"
            ' No dialog is shown. OpenFile opens the file named here, which is the copy just
            ' written.
            openFileDialog2.FileName = CurrentFileSaveName

            Try
                myStream2 = openFileDialog2.OpenFile()
                If (myStream2 IsNot Nothing) Then
                    Dim i1, lenappfilename As Integer
                    Dim startstr As String
                    lenappfilename = Len(openFileDialog2.FileName)
                    startstr = openFileDialog2.FileName

                    i1 = 0
                    ' This leaves i1 at the last backslash, or 0 when there is none. For
                    ' "C:\a\b.xml" (length 10), i1 is 5 and gFileName is "b.xml".
                    Do While InStr(i1 + 1, startstr, "\") > 0
                        i1 = InStr(i1 + 1, startstr, "\")
                    Loop
                    gFileName = Strings.Right(startstr, Len(startstr) - i1)

                    ' This takes the five characters just before ".xml". For "proj-lcca.xml"
                    ' (length 13), Mid starts at 5 and reads "-lcca".
                    If Mid(openFileDialog2.FileName, lenappfilename - 8, 5) = "-lcca" Then
                        MessageBox.Show("This is a LCCA-specific file, not a project workbook. Open one without the -lcca surfix")
                        oParentForm.Close()
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If

                    oParentForm.FpSpread1.Open(myStream2)
                    'records the file name of this project
                    'for older project workbook, the filename in metrics may not be correct. The use of -lcca in projectData section won't be phased out that soon. For now use this
                    oParentForm.FpSpread1.Sheets("Project Info").Cells(10, 1).Text = openFileDialog2.FileName

                End If
            Catch Ex As Exception
                MessageBox.Show("Cannot read file from disk. Original error: " & Ex.Message)
                oParentForm.Close()
                Me.Cursor = Cursors.Default
                Exit Sub
            Finally
                ' Check this again, since we need to make sure we didn't throw an exception on open.
                If (myStream2 IsNot Nothing) Then
                    myStream2.Close()
                End If
            End Try

            ''''following changes the title of the form
            oParentForm.Text = "Workbook: " & oParentForm.FpSpread1.Sheets("Project Info").Cells(0, 1).Value

            ''''following shows the form
            'so that width and height of the form can be detected
            oParentForm.Show()

            oParentForm.WindowState = FormWindowState.Normal
            'form width and height changes once form is moved from left upper corner
            oParentForm.Location = New Point((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - oParentForm.Width) / 2, (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - oParentForm.Height) / 2)
            'force the form to show
            oParentForm.BringToFront()
            ' The main title uses gFileName, the name without folders, taken from the path above.
            Me.Text = gSoftwareVersion & " - Project: " & oParentForm.FpSpread1.Sheets("Project Info").Cells(0, 1).Value & " (Filename: " & gFileName & ")"

            ' The Mechanistic sheet keeps its own copy of the file path in cell (38, 0).
            oParentForm.FpSpread1.Sheets("Mechanistic").Cells(38, 0).Value = openFileDialog2.FileName

            ''the following adjusts menu and tool strip item visibility when a parent windows is opened
            CopyToolStripMenuItem.Enabled = True
            ModulesToolStripMenuItem.Enabled = True
            ViewToolStripMenuItem.Enabled = True


            ' Project data is opened only after the workbook is shown and the menus are enabled.
            OpenBasicProjectData()

            Me.Cursor = Cursors.Default

        End If

    End Sub

End Class
