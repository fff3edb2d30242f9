' Runs the startup choice screen, where the user starts a new project, opens an existing one,
' opens the activity selector, or copies an open project to a new file and reopens the copy. Load
' reads the first data row of the tire load lookup into global variables before any button is
' used. The copy path closes this form first and then works through the Main MDI parent. It saves
' the ESAL, Life Cycle Analysis and Project Info child forms and the workbook, closes every child
' form, and loads the copied file into a new workbook form.
Imports System.IO
Public Class Opening

    ''' <summary>
    ''' The global flag is set before Main.CreateNewProject runs, and this form closes only after
    ''' that call returns.
    ''' </summary>
    Private Sub cmdCallNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCallNew.Click
        gblProjectStatusNew = True
        Main.CreateNewProject()
        Me.Close()

    End Sub

    Private Sub cmdCallExisting_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCallExisting.Click
        gblProjectStatusNew = False
        ' WScript.Shell Popup takes a wait time in seconds as its second argument, so the notice
        ' closes itself without a click.
        CreateObject("WScript.Shell").Popup("Any modification made to this project will be automatically saved.", 2.5, "Information", MsgBoxStyle.Information)
        Main.OpenExistingProject()
        Me.Close()

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Uses a SelectTires form that is never shown as a loader for the lookup spreadsheet, copies
    ''' one row into the globals, and then closes that form.
    ''' </summary>
    Private Sub Opening_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'load the default tire load values
        Dim frm_SelectTires As SelectTires = New SelectTires
        Dim appDirectory As String
        Dim sfile As Stream = Nothing

        ' Only the startup folder is ensured. The Data subfolder must already exist, or the
        ' lookup cannot be opened and the message below is shown.
        appDirectory = Application.StartupPath
        If Not Directory.Exists(appDirectory) Then Directory.CreateDirectory(appDirectory)

        Dim filename As String = appDirectory & "\Data\TireLoadLookup.xml"
        ' A missing lookup is not created. Opening it then fails and the message below is shown.
        Dim fstream As Stream = Nothing

        Try
            ' FileMode.Open throws when the file is missing, and the Catch below handles that by
            ' showing the message.
            fstream = File.Open(filename, FileMode.Open)
            If Not fstream Is Nothing Then
                frm_SelectTires.FpSpread1.Open(fstream)
            End If
        Catch ex As Exception
            MessageBox.Show("Cannot find tire load file from disk. Original error: " & ex.Message)
        Finally
            If Not fstream Is Nothing Then
                fstream.Close()
            End If
        End Try

        'select the first row as current tire load
        Global_Variables.gLoadDescription = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 0).Value
        ' Row index 1 supplies the current tire load, and its columns 0 to 26 map in order to the
        ' description, pressure, load, the six gLXi/gLYi pairs and the six gEXi/gEYi pairs. If the
        ' open failed, these values come from the spreadsheet without any file loaded.
        Global_Variables.gtirePressure = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 1).Value
        Global_Variables.gtireLoad = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 2).Value
        Global_Variables.gLXi1 = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 3).Value
        Global_Variables.gLYi1 = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 4).Value
        Global_Variables.gLXi2 = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 5).Value
        Global_Variables.gLYi2 = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 6).Value
        Global_Variables.gLXi3 = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 7).Value
        Global_Variables.gLYi3 = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 8).Value
        Global_Variables.gLXi4 = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 9).Value
        Global_Variables.gLYi4 = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 10).Value
        Global_Variables.gLXi5 = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 11).Value
        Global_Variables.gLYi5 = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 12).Value
        Global_Variables.gLXi6 = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 13).Value
        Global_Variables.gLYi6 = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 14).Value
        Global_Variables.gEXi1 = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 15).Value
        Global_Variables.gEYi1 = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 16).Value
        Global_Variables.gEXi2 = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 17).Value
        Global_Variables.gEYi2 = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 18).Value
        Global_Variables.gEXi3 = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 19).Value
        Global_Variables.gEYi3 = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 20).Value
        Global_Variables.gEXi4 = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 21).Value
        Global_Variables.gEYi4 = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 22).Value
        Global_Variables.gEXi5 = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 23).Value
        Global_Variables.gEYi5 = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 24).Value
        Global_Variables.gEXi6 = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 25).Value
        Global_Variables.gEYi6 = frm_SelectTires.FpSpread1.Sheets(0).Cells(1, 26).Value

        ' All needed values are already copied into the globals, so the loader form is no longer
        ' used.
        frm_SelectTires.Close()

    End Sub

    ''' <summary>
    ''' Opens the activity selector inside Main with its spreadsheet loaded from
    ''' Data\SelectActivity.xml. It then shows a separate LCCACalc window.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim frmSelectActivity As SelectActivity = New SelectActivity()

        Me.Cursor = Cursors.WaitCursor

        ' Setting MdiParent before Show makes the selector open as a child window inside Main.
        frmSelectActivity.MdiParent = Main

        Dim sfile As Stream = Nothing

        Dim appDirectory As String = Application.StartupPath
        If Not Directory.Exists(appDirectory) Then Directory.CreateDirectory(appDirectory)

        Dim filename As String = appDirectory & "\Data\SelectActivity.xml"
        ' As in Load, a missing file is not created and the message below is shown.
        Dim fstream As Stream = Nothing

        Try
            fstream = File.Open(filename, FileMode.Open)
            If Not fstream Is Nothing Then
                frmSelectActivity.FpSpread1.Open(fstream)
            End If
        Catch ex As Exception
            MessageBox.Show("Cannot find activity file from disk. Original error: " & ex.Message)
        Finally
            If Not fstream Is Nothing Then
                fstream.Close()
            End If
        End Try

        ' The form is shown even when loading failed, and then it holds an empty spreadsheet.
        frmSelectActivity.Show()
        frmSelectActivity.BringToFront()
        Me.Cursor = Cursors.Default

        ' No MdiParent is set here, so LCCACalc opens as its own top-level window, not inside
        ' Main.
        Dim frm_LCCACalc As LCCACalc = New LCCACalc()
        frm_LCCACalc.Show()

    End Sub

    ''' <summary>
    ''' Copies the open workbook to a file the user picks. It saves the related child forms, closes
    ''' all children, and then opens the copy as the current workbook. Each failure resets the
    ''' cursor and leaves the handler early.
    ''' </summary>
    Private Sub cmdOpenCopyTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenCopyTo.Click
        Dim loadsavefile As String
        Dim oldfile As String
        ' The form closes first, but the handler keeps running, and all later work goes through
        ' Main.
        Me.Close()
        ' gCopyTo is True only while OpenExistingProject runs, so that call can tell a copy from a
        ' normal open.
        gCopyTo = True
        Main.OpenExistingProject()
        gCopyTo = False

        ' With no child form open after the open step, there is nothing to copy.
        If Main.MdiChildren.Count = 0 Then
            Exit Sub
        End If
        ' Workbook windows get the "Workbook: " title prefix, set as at the end of this method.
        ' Only such a window can be cast to TotalResults.
        If Mid(Main.ActiveMdiChild.Text, 1, 8) = "Workbook" Then

            Me.Cursor = Cursors.WaitCursor

            Dim activeChild As TotalResults
            activeChild = Main.ActiveMdiChild

            Dim sfile As Stream = Nothing

            Dim nFileCount As Integer
            Dim ix As Integer

            oldfile = activeChild.FpSpread1.Sheets("Project Info").Cells(10, 1).Text

            'save that project to the new file
            Dim objSaveFileDialog As New SaveFileDialog
            objSaveFileDialog.Title = "Copy To"
            objSaveFileDialog.Filter = "XML files (*.xml)|*.xml"
            objSaveFileDialog.FilterIndex = 2
            objSaveFileDialog.RestoreDirectory = True
            ' The dialog suggests the current project file name as the default target.
            objSaveFileDialog.FileName = gFileName

            If objSaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Try
                    sfile = objSaveFileDialog.OpenFile()
                    If Not sfile Is Nothing Then
                        loadsavefile = objSaveFileDialog.FileName
                        ' The new path goes into Project Info cell (10,1) before saving, so the
                        ' copy records its own location. Later saves in this method also read the
                        ' target from that cell.
                        activeChild.FpSpread1.Sheets("Project Info").Cells(10, 1).Text = objSaveFileDialog.FileName
                        activeChild.FpSpread1.Save(sfile, False)
                    Else
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Catch ex As Exception
                    MessageBox.Show("Cannot save file to the location. Original error: " & ex.Message)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                Finally
                    ' Check this again, since we need to make sure we didn't throw an exception on open.
                    If Not (sfile Is Nothing) Then
                        sfile.Close()
                    End If
                End Try
            Else
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            'close all DYNAMIC modules now
            nFileCount = Main.MdiChildren.Count

            ' nFileCount is taken before any form is saved or closed, and the close step below
            ' relies on this count.
            If Main.MdiChildren.Count > 0 Then
                'set the status of data changes to False if save data button is no clicked at each sheet                
                Dim MsgButton
                ' A single answer covers every open form. No clears each form's changed flags
                ' without saving.
                MsgButton = MessageBox.Show("Save data on the opened forms?", "Save Data", MessageBoxButtons.YesNo)
                Me.Cursor = Cursors.WaitCursor

                'we need to first save the ESAL form, as it affects LCCA form data
                For ix = 0 To Main.MdiChildren.Count - 1
                    ' An exception while saving stops the copy, so no form is closed with unsaved
                    ' changes.
                    Try
                        ' ESAL forms are handled in a full pass of their own, before any workbook
                        ' is processed.
                        If Mid(Main.MdiChildren(ix).Text, 1, 4) = "ESAL" Then
                            Dim frmMdiChild As ESALCalculation = Main.MdiChildren(ix)
                            If MsgButton = System.Windows.Forms.DialogResult.Yes Then
                                ' the save button on each sheet has been clicked                                                   
                                If frmMdiChild.ESALDataChanged Then
                                    Main.SaveESALEntry(frmMdiChild)
                                    frmMdiChild.ESALDataChanged = False
                                    frmMdiChild.ESALDataChangedfromMain = False
                                End If
                            Else
                                'save button is not clicked
                                frmMdiChild.ESALDataChanged = False
                                frmMdiChild.ESALDataChangedfromMain = False
                            End If
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Cannot save ESAL data. Original error: " & ex.Message)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End Try
                Next

                ' Second pass: for each workbook, its Life Cycle Analysis and Project Info forms
                ' are saved, and then the workbook itself is written.
                For ix = 0 To Main.MdiChildren.Count - 1
                    Try
                        If Mid(Main.MdiChildren(ix).Text, 1, 8) = "Workbook" Then
                            ' activeChild now points to the workbook in this loop. For the copied
                            ' project, that is the one whose cell (10,1) holds the copy target.
                            activeChild = Main.MdiChildren(ix)

                            Dim iX2 As Integer
                            For iX2 = 0 To Main.MdiChildren.Count - 1
                                Try
                                    ' Errors in these inner loops are swallowed by the empty
                                    ' Catch, so one failing form does not stop the others.
                                    If Mid(Main.MdiChildren(iX2).Text, 1, 19) = "Life Cycle Analysis" Then
                                        Dim frmMdiChild As LifeCycleCost = Main.MdiChildren(iX2)
                                        If MsgButton = System.Windows.Forms.DialogResult.Yes Then
                                            ' the save button on each sheet has been clicked            
                                            If frmMdiChild.LCCADataChanged Then
                                                Try
                                                    ' A failure in SetProjectInfoSheet is ignored, and
                                                    ' the LCCA save still runs.
                                                    frmMdiChild.SetProjectInfoSheet()
                                                Catch ex As Exception

                                                End Try
                                                ' The form and then its spreadsheet get focus before
                                                ' SaveLCCAEntry is called.
                                                frmMdiChild.Focus()
                                                frmMdiChild.FpSpread1.Focus()
                                                Main.SaveLCCAEntry(frmMdiChild)
                                                frmMdiChild.LCCADataChanged = False
                                                frmMdiChild.LCCADataChangedForMain = False
                                            End If
                                        Else
                                            'save button is not clicked
                                            frmMdiChild.LCCADataChanged = False
                                            frmMdiChild.LCCADataChangedForMain = False
                                        End If
                                    End If
                                Catch
                                End Try
                            Next
                            For iX2 = 0 To Main.MdiChildren.Count - 1
                                Try
                                    ' Project Info forms are saved after the LCCA forms, in the
                                    ' same way: save only on Yes with changes, otherwise just
                                    ' clear the flags.
                                    If Mid(Main.MdiChildren(iX2).Text, 1, 12) = "Project Info" Then
                                        Dim frmMdiChild As BasicProjectData = Main.MdiChildren(iX2)
                                        If MsgButton = System.Windows.Forms.DialogResult.Yes Then
                                            ' the save button on each sheet has been clicked                                                   
                                            If frmMdiChild.ProjectInfoDataChanged Then
                                                Main.SaveProjectInfo(frmMdiChild)
                                                frmMdiChild.ProjectInfoDataChanged = False
                                                frmMdiChild.ProjectInfoDataChangedfromMain = False
                                            End If
                                        Else
                                            'save button is not clicked
                                            frmMdiChild.ProjectInfoDataChanged = False
                                            frmMdiChild.ProjectInfoDataChangedfromMain = False
                                        End If
                                    End If
                                Catch
                                End Try
                            Next

                            sfile = Nothing

                            ' The output path is whatever Project Info cell (10,1) holds now. For
                            ' the copied workbook, that is the path picked in the Copy To dialog.
                            Dim xmlFullPath As String = activeChild.FpSpread1.Sheets("Project Info").Cells(10, 1).Text

                            ' File.Create overwrites any existing file. The second argument is the
                            ' buffer size in bytes.
                            sfile = File.Create(xmlFullPath, 2)
                            ' Both branches write the workbook and clear its flags. The answer to
                            ' the prompt only changes how the other forms are handled.
                            If MsgButton = System.Windows.Forms.DialogResult.Yes Then
                                Try
                                    If Not (sfile Is Nothing) Then
                                        activeChild.FpSpread1.Save(sfile, False)
                                        activeChild.DataChanged = False
                                        activeChild.DataChangedfromMain = False
                                    End If
                                Catch ex As Exception
                                    MessageBox.Show("Cannot save file to disk. Original error: " & ex.Message)
                                    Me.Cursor = Cursors.Default
                                    Exit Sub
                                Finally
                                    ' Check this again, since we need to make sure we didn't throw an exception on open.
                                    If Not (sfile Is Nothing) Then
                                        sfile.Close()
                                    End If
                                End Try
                            Else
                                Try
                                    If Not (sfile Is Nothing) Then
                                        activeChild.FpSpread1.Save(sfile, False)
                                        activeChild.DataChanged = False
                                        activeChild.DataChangedfromMain = False
                                    End If
                                Catch ex As Exception
                                    MessageBox.Show("Cannot save file to disk. Original error: " & ex.Message)
                                    Me.Cursor = Cursors.Default
                                    Exit Sub
                                Finally
                                    ' Check this again, since we need to make sure we didn't throw an exception on open.
                                    If Not (sfile Is Nothing) Then
                                        sfile.Close()
                                    End If
                                End Try
                            End If
                        End If
                    Catch ex As Exception
                        ' An error outside the inner try blocks, such as File.Create failing,
                        ' stops the whole copy.
                        MessageBox.Show("Cannot save file to disk. Original error: " & ex.Message)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End Try
                Next
            End If

            'Close all static forms
            If nFileCount = 4 Then
                ' Children are closed from the highest index down, so the lower indices stay valid
                ' while the collection shrinks.
                Main.MdiChildren(3).Close()
                Main.MdiChildren(2).Close()
                Main.MdiChildren(1).Close()
                Main.MdiChildren(0).Close()
            ElseIf nFileCount = 3 Then
                Main.MdiChildren(2).Close()
                Main.MdiChildren(1).Close()
                Main.MdiChildren(0).Close()
            ElseIf nFileCount = 2 Then
                Main.MdiChildren(1).Close()
                Main.MdiChildren(0).Close()
            ElseIf nFileCount = 1 Then
                Main.MdiChildren(0).Close()
            ElseIf nFileCount > 4 Then
                ' With more than four children the same highest-first order is used in a loop. For
                ' example, with 6 children k runs 5, 4, 3, 2, 1, 0.
                For k As Integer = nFileCount - 1 To 0 Step -1
                    Main.MdiChildren(k).Close()
                Next
            ElseIf nFileCount = 0 Then
                'do nothing there is no form open, just proceed
            End If

            Me.Cursor = Cursors.Default

            'now open the new file

            Me.Cursor = Cursors.WaitCursor

            ' Second half: reopen the copy just written as a fresh workbook form.
            Dim frm_TotalResults As TotalResults = New TotalResults()
            Dim sfileoriginal As Stream = Nothing
            Dim openFileDialog1 As New OpenFileDialog
            Dim i As Integer

            ' If a workbook is still open, closing did not take effect, and a second workbook is
            ' not loaded on top of it.
            If Main.MdiChildren.Count <> 0 Then
                For i = 0 To Main.MdiChildren.Count - 1
                    If Mid(Main.MdiChildren(i).Text, 1, 8) = "Workbook" Then 'we only need to worry 'project inputs form file and project info form file
                        MessageBox.Show("A project is already opened. Save and close the project workbook before opening another project.")
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Next
            End If

            frm_TotalResults.MdiParent = Main

            openFileDialog1.Filter = "XML File|*.xml"
            openFileDialog1.Title = "Select a xml File"
            ' The saved copy's full path is preset as the file name.
            openFileDialog1.FileName = loadsavefile

            ' Get the xml, copy it, and then load the load to the spreadsheet
            Try
                ' ShowDialog is never called, so OpenFile opens the preset path, which is the
                ' copy, without asking the user.
                sfileoriginal = openFileDialog1.OpenFile()

                If Not (sfileoriginal Is Nothing) Then
                    Dim temp As Integer
                    Dim path As String
                    Dim nPos As Integer
                    temp = Len(openFileDialog1.FileName)
                    path = openFileDialog1.FileName

                    nPos = 0
                    ' Finds the last backslash by repeated InStr. For "C:\P\a.xml", nPos ends at
                    ' 5, and Right keeps the 10 - 5 = 5 characters "a.xml".
                    While InStr(nPos + 1, path, "\") > 0
                        nPos = InStr(nPos + 1, path, "\")
                    End While
                    gFileName = Microsoft.VisualBasic.Right(path, Len(path) - nPos)

                    ' Reads the 5 characters that start 8 before the end, which is where "-lcca"
                    ' falls in a name ending "-lcca.xml". For "C:\p-lcca.xml" (length 13), Mid
                    ' starts at 5 and returns "-lcca". For a path shorter than 9 characters the
                    ' start is below 1, Mid throws, and the Catch below reports it.
                    If Mid(openFileDialog1.FileName, temp - 8, 5) = "-lcca" Then
                        MessageBox.Show("This is a LCCA-specific file, not a project workbook. Open one without the -lcca surfix")
                        frm_TotalResults.Close()
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If

                    frm_TotalResults.FpSpread1.Open(sfileoriginal)
                    ' Cell (10,1) is set again to the opened path, so later saves of this workbook
                    ' go back to the copy.
                    frm_TotalResults.FpSpread1.Sheets("Project Info").Cells(10, 1).Text = openFileDialog1.FileName
                End If
            Catch ex As Exception
                MessageBox.Show("Cannot read file from disk. Original error: " & ex.Message)
                frm_TotalResults.Close()
                Me.Cursor = Cursors.Default
                Exit Sub
            Finally
                ' Check this again, since we need to make sure we didn't throw an exception on open.
                If Not (sfileoriginal Is Nothing) Then
                    sfileoriginal.Close()
                End If
            End Try

            ' Project Info cell (0,1) gives the project name. The "Workbook: " prefix is what the
            ' title checks in this method match.
            frm_TotalResults.Text = "Workbook: " & frm_TotalResults.FpSpread1.Sheets("Project Info").Cells(0, 1).Value
            frm_TotalResults.Show()
            frm_TotalResults.WindowState = FormWindowState.Normal
            ' Centres the form on the primary screen. For example, a 1920-pixel-wide screen and an
            ' 800-pixel form give x = (1920 - 800) / 2 = 560.
            frm_TotalResults.Location = New System.Drawing.Point((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - frm_TotalResults.Width) / 2, (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - frm_TotalResults.Height) / 2)
            frm_TotalResults.BringToFront()

            ' The main title shows the version, the project name and the short file name taken
            ' from the path above.
            Main.Text = gSoftwareVersion & " - Project: " & frm_TotalResults.FpSpread1.Sheets("Project Info").Cells(0, 1).Value & " (Filename: " & gFileName & ")"
            ' The full path is also stored in Mechanistic sheet cell (38,0).
            frm_TotalResults.FpSpread1.Sheets("Mechanistic").Cells(38, 0).Value = openFileDialog1.FileName

            ' These menus are enabled only after a workbook has loaded successfully. Every earlier
            ' exit leaves them unchanged.
            Main.CopyToolStripMenuItem.Enabled = True
            Main.ModulesToolStripMenuItem.Enabled = True
            Main.ViewToolStripMenuItem.Enabled = True

            'always open the project data page
            Main.OpenBasicProjectData()
            Me.Cursor = Cursors.Default

        End If

    End Sub
End Class
