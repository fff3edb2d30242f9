' Handles the main window's commands for printing, opening modules, arranging windows and saving
' to XML. It tells MDI children apart by the start of their title text ("Workbook", "Life Cycle
' Analysis", "ESAL", "Project Info") and casts each one to its form type. Printing attaches a
' FarPoint PrintInfo with a zoom chosen per sheet to the active sheet, then prints that sheet. The
' XML save runs in a fixed order: write the active workbook to a chosen file and record that path
' in its Project Info sheet, optionally save the open data-entry forms and re-save the workbook to
' the recorded path, close every child window, then reopen the saved file as a new workbook
' window.
Imports System.Drawing.Printing
Imports System.IO
Imports FarPoint.Win.Spread
Imports FarPoint.Win

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints only the active sheet of the active window. Only a "Life Cycle Analysis" window or a
    ''' "Workbook" window is printed; any other active child gets an explanatory message instead.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' With no child windows there is no ActiveMdiChild to read, so the handler stops here
        ' before any .Text access.
        If MdiChildren.Count = 0 Then
            Exit Sub
        End If
        If MdiChildren.Count >= 0 Then
            ' Mid with length 19 compares a title prefix, so a title such as "Life Cycle Analysis
            ' - Project A" still matches. Titles shorter than 19 characters come back whole and
            ' never match.
            If Mid(ActiveMdiChild.Text, 1, 19) = "Life Cycle Analysis" Then
                ' LCCA print settings: 30-unit margins on all sides, landscape, row and column
                ' headers hidden, grid shown, and zoom 1.0. ShowPrintDialog makes PrintSheet show
                ' the print dialog before printing.
                Dim myinfo As New PrintInfo
                Dim margin As New PrintMargin
                margin.Left = 30
                margin.Right = 30
                margin.Top = 30
                margin.Bottom = 30

                myinfo.Margin = margin
                myinfo.Orientation = PrintOrientation.Landscape
                myinfo.ShowColumnHeader = PrintHeader.Hide
                myinfo.ShowRowHeader = PrintHeader.Hide
                myinfo.ShowGrid = True
                myinfo.ShowShadows = False
                myinfo.ZoomFactor = 1.0!
                myinfo.ShowPrintDialog = True
                ' The title check above is what makes this implicit cast to LifeCycleCost valid.
                ' The PrintInfo must be assigned to the sheet before PrintSheet runs, because
                ' PrintSheet reads the sheet's settings.
                Dim fm As LifeCycleCost = ActiveMdiChild
                myinfo.ShowPrintDialog = True
                fm.FpSpread1.ActiveSheet.PrintInfo = myinfo
                fm.FpSpread1.PrintSheet(fm.FpSpread1.ActiveSheet)
            ElseIf Mid(ActiveMdiChild.Text, 1, 8) = "Workbook" Then
                ' Workbook windows hold several named sheets. The sheet name picks the zoom: ESAL
                ' 0.85, LCCA 0.7, Project Info 1.0, Mechanistic 0.76, Excess Fine 1.0. All other
                ' settings match the LCCA window. A sheet with any other name falls through every
                ' branch and prints nothing.
                Dim fm As TotalResults = ActiveMdiChild
                ' One margin object is shared by whichever branch runs. Each branch builds its own
                ' PrintInfo around it.
                Dim margin As New PrintMargin
                margin.Left = 30
                margin.Right = 30
                margin.Top = 30
                margin.Bottom = 30
                Dim MyInfo As PrintInfo

                If fm.FpSpread1.ActiveSheet.SheetName = "ESAL" Then
                    MyInfo = New PrintInfo
                    MyInfo.Margin = margin
                    MyInfo.Orientation = PrintOrientation.Landscape
                    MyInfo.ShowColumnHeader = PrintHeader.Hide
                    MyInfo.ShowRowHeader = PrintHeader.Hide
                    MyInfo.ShowGrid = True
                    MyInfo.ShowShadows = False
                    MyInfo.ZoomFactor = 0.85!
                    MyInfo.ShowPrintDialog = True
                    fm.FpSpread1.ActiveSheet.PrintInfo = MyInfo
                    fm.FpSpread1.PrintSheet(fm.FpSpread1.ActiveSheet)
                ElseIf fm.FpSpread1.ActiveSheet.SheetName = "LCCA" Then
                    MyInfo = New PrintInfo
                    MyInfo.Margin = margin
                    MyInfo.Orientation = PrintOrientation.Landscape
                    MyInfo.ShowColumnHeader = PrintHeader.Hide
                    MyInfo.ShowRowHeader = PrintHeader.Hide
                    MyInfo.ShowGrid = True
                    MyInfo.ShowShadows = False
                    MyInfo.ZoomFactor = 0.7!
                    MyInfo.ShowPrintDialog = True
                    fm.FpSpread1.ActiveSheet.PrintInfo = MyInfo
                    fm.FpSpread1.PrintSheet(fm.FpSpread1.ActiveSheet)
                ElseIf fm.FpSpread1.ActiveSheet.SheetName = "Project Info" Then
                    MyInfo = New PrintInfo
                    MyInfo.Margin = margin
                    MyInfo.Orientation = PrintOrientation.Landscape
                    MyInfo.ShowColumnHeader = PrintHeader.Hide
                    MyInfo.ShowRowHeader = PrintHeader.Hide
                    MyInfo.ShowGrid = True
                    MyInfo.ShowShadows = False
                    MyInfo.ZoomFactor = 1.0!
                    MyInfo.ShowPrintDialog = True
                    fm.FpSpread1.ActiveSheet.PrintInfo = MyInfo
                    fm.FpSpread1.PrintSheet(fm.FpSpread1.ActiveSheet)
                ElseIf fm.FpSpread1.ActiveSheet.SheetName = "Mechanistic" Then
                    MyInfo = New PrintInfo
                    MyInfo.Margin = margin
                    MyInfo.Orientation = PrintOrientation.Landscape
                    MyInfo.ShowColumnHeader = PrintHeader.Hide
                    MyInfo.ShowRowHeader = PrintHeader.Hide
                    MyInfo.ShowGrid = True
                    MyInfo.ShowShadows = False
                    MyInfo.ZoomFactor = 0.76!
                    MyInfo.ShowPrintDialog = True
                    fm.FpSpread1.ActiveSheet.PrintInfo = MyInfo
                    fm.FpSpread1.PrintSheet(fm.FpSpread1.ActiveSheet)
                ElseIf fm.FpSpread1.ActiveSheet.SheetName = "Excess Fine" Then
                    MyInfo = New PrintInfo
                    MyInfo.Margin = margin
                    MyInfo.Orientation = PrintOrientation.Landscape
                    MyInfo.ShowColumnHeader = PrintHeader.Hide
                    MyInfo.ShowRowHeader = PrintHeader.Hide
                    MyInfo.ShowGrid = True
                    MyInfo.ShowShadows = False
                    MyInfo.ZoomFactor = 1.0!
                    MyInfo.ShowPrintDialog = True

                    fm.FpSpread1.ActiveSheet.PrintInfo = MyInfo
                    fm.FpSpread1.PrintSheet(fm.FpSpread1.ActiveSheet)

                End If
            Else : MessageBox.Show("Data entry windows do not need to be printed. To print worksheets, make the workbook or the LCCA worksheet the active window.")

            End If

        End If
    End Sub

    ''' <summary>
    ''' Before opening the excess-fines form, any workbook window is returned to Normal state, so it
    ''' is not left maximized over the new form.
    ''' </summary>
    Private Sub ExcessFinesDesignToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExcessFinesDesignToolStripMenuItem.Click

        Dim cf As TotalResults
        For k As Integer = 0 To MdiChildren.Count - 1
            If Mid(MdiChildren(k).Text, 1, 8) = "Workbook" Then
                cf = DirectCast(MdiChildren(k), TotalResults)
                cf.MdiParent = Me
                cf.WindowState = FormWindowState.Normal
            End If

        Next
        ' Both global flags are cleared before OpenExcFinesForm runs, so the form opens with them
        ' False whatever an earlier command left in them.
        gDesign = False
        gESALs2ExcFines = False
        OpenExcFinesForm()

    End Sub

    ''' <summary>
    ''' Same workbook-restoring loop as the excess-fines command, followed by opening the ESAL form.
    ''' </summary>
    Private Sub ESALCalculationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ESALCalculationToolStripMenuItem.Click

        Dim cf As TotalResults
        For k As Integer = 0 To MdiChildren.Count - 1
            If Mid(MdiChildren(k).Text, 1, 8) = "Workbook" Then
                cf = DirectCast(MdiChildren(k), TotalResults)
                cf.MdiParent = Me
                cf.WindowState = FormWindowState.Normal
            End If

        Next

        OpenESALForm()

    End Sub

    ''' <summary>
    ''' Same workbook-restoring loop, followed by opening the LCCA form.
    ''' </summary>
    Private Sub LifeCycleCostAnalysisToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LifeCycleCostAnalysisToolStripMenuItem.Click
        Dim cf As TotalResults
        For k As Integer = 0 To MdiChildren.Count - 1
            If Mid(MdiChildren(k).Text, 1, 8) = "Workbook" Then
                cf = DirectCast(MdiChildren(k), TotalResults)
                cf.MdiParent = Me
                cf.WindowState = FormWindowState.Normal
            End If

        Next

        OpenLCCAForm()
    End Sub

    ''' <summary>
    ''' The three layout commands hand the arrangement of every child window to the standard
    ''' LayoutMdi.
    ''' </summary>
    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TileVerticalToolStripMenuItem.Click
        LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click
        LayoutMdi(MdiLayout.Cascade)
    End Sub

    ''' <summary>
    ''' Saves the active workbook to a new XML file and then reloads it. The steps must run in
    ''' order: save and record the path, save the data-entry forms and re-save, close all windows,
    ''' reopen from the recorded path. If the active child is not a workbook, nothing happens.
    ''' </summary>
    Private Sub XMLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XMLToolStripMenuItem.Click

        ' ActiveMdiChild is read just below, so the handler leaves early when no child exists.
        If MdiChildren.Count = 0 Then
            Exit Sub
        End If
        '1: save the active MDI child workbook first

        If Mid(ActiveMdiChild.Text, 1, 8) = "Workbook" Then

            'Set the cursor to the hourglass
            Me.Cursor = Cursors.WaitCursor

            ' The title check guarantees the cast. Cell (10,1) of the "Project Info" sheet is
            ' where the workbook keeps its own file path.
            Dim cf As TotalResults = DirectCast(ActiveMdiChild, TotalResults)
            Dim lccfileLocation = cf.FpSpread1.Sheets("Project Info").Cells(10, 1).Text
            Dim LCCAFileLoc As String

            Dim SaveFileDialog1 As New SaveFileDialog()

            Dim myStream As System.IO.Stream = Nothing

            SaveFileDialog1.Filter = "XML files (*.xml)|*.xml"
            SaveFileDialog1.FilterIndex = 2
            SaveFileDialog1.RestoreDirectory = True

            ' Cancelling the dialog resets the cursor and leaves without writing anything, closing
            ' anything or reopening anything.
            If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Try
                    ' File.Create creates or truncates the chosen file. A cancelled dialog ends the
                    ' handler before step 2.
                    myStream = System.IO.File.Create(SaveFileDialog1.FileName)

                    If Not (myStream Is Nothing) Then
                        LCCAFileLoc = SaveFileDialog1.FileName
                        ' The path is written into the workbook before Save, so the saved file
                        ' records its own location. Step 2 later re-saves the workbook to this
                        ' same cell's path.
                        cf.FpSpread1.Sheets("Project Info").Cells(10, 1).Text = SaveFileDialog1.FileName

                        ' Any exception here or from File.Create shows a message, restores the
                        ' cursor and ends the handler. The Finally block still closes the stream.
                        cf.FpSpread1.Save(myStream, False)

                    End If
                Catch Ex As Exception
                    MessageBox.Show("Cannot save file to the location. Original error: " & Ex.Message)
                    'If the save has an error, message is given, then cursor is set back
                    Me.Cursor = Cursors.Default
                    Exit Sub
                Finally
                    ' Check this again, since we need to make sure we didn't throw an exception on open.
                    If (Not (myStream Is Nothing)) Then
                        myStream.Close()
                    End If

                End Try

            Else
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            '2: prompt to save data entry windows on main (opened MDI form windows)

            'determine how many form windows are on the screen
            Dim myMDIformwindows As Integer = MdiChildren.Count

            ' Step 2 asks a single Yes/No question, and the answer applies to every open
            ' data-entry window. Yes saves only the windows whose changed flag is set. No saves
            ' nothing, but still clears the flags.
            If MdiChildren.Count > 0 Then
                Dim MyMsgBoxResult As Object 'declare to store whether user selects yes or no in the save? message box

                ' The answer is compared with DialogResult.Yes below. Keeping it in an Object
                ' relies on late-bound comparison.
                MyMsgBoxResult = MessageBox.Show("Save data on the opened forms?", "Save Data", MessageBoxButtons.YesNo)

                'Set the cursor to the hourglass
                Me.Cursor = Cursors.WaitCursor

                'ESAL items
                For k As Integer = 0 To MdiChildren.Count - 1
                    ' An error while saving one window stops the save, so no window is closed with
                    ' unsaved changes.
                    Try
                        ' ESAL windows come first. An exception here shows a message and ends the
                        ' whole handler, so steps 3 and 4 are skipped and no window is closed.
                        If Mid(MdiChildren(k).Text, 1, 4) = "ESAL" Then
                            Dim fm1 As ESALCalculation = DirectCast(MdiChildren(k), ESALCalculation)

                            If MyMsgBoxResult = System.Windows.Forms.DialogResult.Yes Then
                                If fm1.ESALDataChanged = True Then
                                    SaveESALEntry(fm1)
                                    fm1.ESALDataChanged = False
                                    fm1.ESALDataChangedfromMain = False
                                End If
                            Else
                                ' After a No answer, both change flags are still cleared, so the
                                ' ESAL form stops reporting unsaved data before it is closed in
                                ' step 3.
                                fm1.ESALDataChanged = False
                                fm1.ESALDataChangedfromMain = False
                            End If

                        End If

                    Catch ex As Exception
                        MessageBox.Show("Cannot save ESAL data. Original error: " & ex.Message)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End Try
                Next

                ' Form data is saved only when a workbook window is open. For each workbook, the
                ' LCCA and Project Info windows are saved first, then the workbook file is
                ' rewritten.
                For k As Integer = 0 To MdiChildren.Count - 1
                    Try
                        If Mid(MdiChildren(k).Text, 1, 8) = "Workbook" Then
                            Dim fm As TotalResults = DirectCast(MdiChildren(k), TotalResults)

                            ' Unlike the ESAL loop, exceptions from an LCCA window are swallowed
                            ' here, so a failure in one window neither stops the other windows nor
                            ' stops the workbook save.
                            For kk As Integer = 0 To MdiChildren.Count - 1
                                Try
                                    If Mid(MdiChildren(kk).Text, 1, 19) = "Life Cycle Analysis" Then
                                        Dim fm1 As LifeCycleCost = DirectCast(MdiChildren(kk), LifeCycleCost)

                                        'LCCA items
                                        If MyMsgBoxResult = System.Windows.Forms.DialogResult.Yes Then
                                            If fm1.LCCADataChanged = True Then

                                                ' A failure in SetProjectInfoSheet is ignored, and
                                                ' the LCCA entry is still saved afterwards.
                                                Try
                                                    fm1.SetProjectInfoSheet()

                                                Catch ex As Exception

                                                End Try

                                                'sort and set cells in worksheets
                                                fm1.Focus()
                                                ' The LCCA form and its spreadsheet get focus before
                                                ' SaveLCCAEntry runs. The comment above ties this
                                                ' focus to sorting and setting cells in the
                                                ' worksheets.
                                                fm1.FpSpread1.Focus()

                                                SaveLCCAEntry(fm1)
                                                fm1.LCCADataChanged = False
                                                fm1.LCCADataChangedForMain = False
                                            End If
                                        Else
                                            ' After a No answer, both LCCA flags are cleared
                                            ' without saving.
                                            fm1.LCCADataChanged = False
                                            fm1.LCCADataChangedForMain = False
                                        End If
                                    End If
                                Catch ex As Exception

                                End Try
                            Next
                            'Project Info items
                            For kk As Integer = 0 To MdiChildren.Count - 1
                                ' Project Info windows follow the same pattern as the LCCA
                                ' windows: save on Yes when the flag is set, clear the flags
                                ' either way, and ignore per-window exceptions.
                                Try
                                    If Mid(MdiChildren(kk).Text, 1, 12) = "Project Info" Then
                                        Dim fm1 As BasicProjectData = DirectCast(MdiChildren(kk), BasicProjectData)

                                        If MyMsgBoxResult = System.Windows.Forms.DialogResult.Yes Then
                                            If fm1.ProjectInfoDataChanged = True Then
                                                SaveProjectInfo(fm1)
                                                fm1.ProjectInfoDataChanged = False
                                                fm1.ProjectInfoDataChangedfromMain = False
                                            End If
                                        Else
                                            fm1.ProjectInfoDataChanged = False
                                            fm1.ProjectInfoDataChangedfromMain = False
                                        End If
                                    End If
                                Catch ex As Exception

                                End Try
                            Next
                            'save file
                            Dim ReportFileStream As FileStream = Nothing

                            ' This reads the path that step 1 stored, so the re-save overwrites
                            ' the file just chosen in the save dialog. Because File.Create runs
                            ' before the Yes/No branch, the file is truncated and rewritten with
                            ' both answers.
                            Dim fileLocation As String
                            fileLocation = fm.FpSpread1.Sheets("Project Info").Cells(10, 1).Text

                            ' The second argument is File.Create's buffer size. An exception here,
                            ' such as a bad path in the cell, falls to the outer Catch below.
                            ReportFileStream = System.IO.File.Create(fileLocation, 2)

                            ' Both branches perform the same save and clear the workbook's two
                            ' change flags. They differ only in being separate blocks.
                            If MyMsgBoxResult = System.Windows.Forms.DialogResult.Yes Then


                                Try
                                    If Not (ReportFileStream Is Nothing) Then

                                        fm.FpSpread1.Save(ReportFileStream, False)

                                        fm.DataChanged = False
                                        fm.DataChangedfromMain = False

                                    End If

                                Catch Ex As Exception
                                    MessageBox.Show("Cannot save file to disk. Original error: " & Ex.Message)

                                    'If second "Save" has an error, message is given, then cursor is set back
                                    Me.Cursor = Cursors.Default
                                    Exit Sub
                                Finally
                                    ' Check this again, since we need to make sure we didn't throw an exception on open.
                                    If (Not (ReportFileStream Is Nothing)) Then
                                        ReportFileStream.Close()
                                    End If

                                End Try

                            Else

                                Try
                                    If Not (ReportFileStream Is Nothing) Then

                                        fm.FpSpread1.Save(ReportFileStream, False)

                                        fm.DataChanged = False
                                        fm.DataChangedfromMain = False

                                    End If

                                Catch Ex As Exception
                                    MessageBox.Show("Cannot save file to disk. Original error: " & Ex.Message)

                                    'If second "Save" has an error, message is given, then cursor is set back
                                    Me.Cursor = Cursors.Default
                                    Exit Sub

                                Finally
                                    ' Check this again, since we need to make sure we didn't throw an exception on open.
                                    If (Not (ReportFileStream Is Nothing)) Then
                                        ReportFileStream.Close()
                                    End If
                                End Try

                            End If

                        End If

                    Catch ex As Exception
                        ' Any failure for a workbook shows a message and ends the handler before
                        ' any window is closed.
                        MessageBox.Show("Cannot save file to disk. Original error: " & ex.Message)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End Try
                Next

            End If

            '3: close the data entry windows without losing current changes

            If myMDIformwindows > 4 Then
                ' Step 3 uses the window count taken before step 2. With more than four windows,
                ' it closes from the highest index down, because closing a child shrinks
                ' MdiChildren and would shift the indices still to be visited.
                For k As Integer = MdiChildren.Count - 1 To 0 Step -1
                    MdiChildren(k).Close()
                Next

            ElseIf myMDIformwindows = 4 Then
                ' For four or fewer windows, the children are closed explicitly, also from the
                ' highest index down, for the same index-shifting reason.
                MdiChildren(3).Close()
                MdiChildren(2).Close()
                MdiChildren(1).Close()
                MdiChildren(0).Close()

            ElseIf myMDIformwindows = 3 Then
                MdiChildren(2).Close()
                MdiChildren(1).Close()
                MdiChildren(0).Close()

            ElseIf myMDIformwindows = 2 Then
                MdiChildren(1).Close()
                MdiChildren(0).Close()

            ElseIf myMDIformwindows = 1 Then
                MdiChildren(0).Close()

            ElseIf myMDIformwindows = 0 Then
                'no forms are open

            End If

            'Set the cursor back 
            Me.Cursor = Cursors.Default

            '4: reopen the saved project into Main as the active window
            'Set the cursor to the hourglass
            Me.Cursor = Cursors.WaitCursor


            ' Step 4 builds a new workbook form and fills it from the file written in step 1.
            Dim myResults As New TotalResults

            Dim myStream1 As System.IO.Stream = Nothing

            Dim openFileDialog1 As New OpenFileDialog()

            ' If a workbook window is still open after step 3, the reload is refused. Only one
            ' project workbook may be open at a time.
            If MdiChildren.Count <> 0 Then


                For i As Integer = 0 To MdiChildren.Count - 1
                    If Mid(MdiChildren(i).Text, 1, 8) = "Workbook" Then
                        MessageBox.Show("A project is already opened. Save and close the project workbook before opening another project.")
                        'set the cursor back to the normal pointer
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Next

            End If

            myResults.MdiParent = Me

            openFileDialog1.Filter = "XML File|*.xml"
            openFileDialog1.Title = "Select a xml File"

            ' The dialog is never shown. OpenFile opens the file named in FileName, which is the
            ' path saved in step 1, so the reload needs no user input.
            openFileDialog1.FileName = LCCAFileLoc

            Try
                myStream1 = openFileDialog1.OpenFile()
                If (myStream1 IsNot Nothing) Then

                    'Allow only workbooks to be opened here

                    Dim intFilenameLength As Integer
                    intFilenameLength = Len(openFileDialog1.FileName)


                    Dim strFilename As String = openFileDialog1.FileName
                    Dim intCounter As Integer = 0

                    ' Each pass moves intCounter to the next backslash, so the loop ends at the
                    ' last one. For "C:\proj\road.xml" the last backslash is at position 8, and
                    ' Right(16 - 8) gives gFileName = "road.xml".
                    Do While (InStr(intCounter + 1, strFilename, "\") > 0)
                        intCounter = InStr(intCounter + 1, strFilename, "\")
                    Loop
                    gFileName = Microsoft.VisualBasic.Right(strFilename, Len(strFilename) - intCounter)

                    ' This catches files whose name ends in "-lcca" plus a four-character
                    ' extension. For "C:\a\x-lcca.xml" (length 15), Mid from position 7 for 5
                    ' characters gives "-lcca", and the file is refused.
                    If Mid(openFileDialog1.FileName, intFilenameLength - 8, 5) = "-lcca" Then
                        MessageBox.Show("This is a LCCA-specific file, not a project workbook. Open one without the -lcca surfix")
                        myResults.Close()
                        'set the cursor back to the normal pointer
                        Me.Cursor = Cursors.Default
                        Exit Sub

                    End If

                    ' The file's sheets are loaded into the new form. The path cell is then reset
                    ' to the actual file name, which keeps later re-saves pointed at this file.
                    myResults.FpSpread1.Open(myStream1)
                    myResults.FpSpread1.Sheets("Project Info").Cells(10, 1).Text = openFileDialog1.FileName


                End If
            Catch Ex As Exception
                ' A read failure discards the half-built form, restores the cursor and leaves. The
                ' window stays closed, so nothing is shown.
                MessageBox.Show("Cannot read file from disk. Original error: " & Ex.Message)
                myResults.Close()
                Me.Cursor = Cursors.Default
                Exit Sub

            Finally
                ' Check this again, since we need to make sure we didn't throw an exception on open.
                If (Not (myStream1 Is Nothing)) Then
                    myStream1.Close()
                End If
            End Try


            ' Cell (0,1) of "Project Info" supplies the project name, which appears both in the
            ' workbook's title and in the main window's title.
            myResults.Text = "Workbook: " & myResults.FpSpread1.Sheets("Project Info").Cells(0, 1).Value
            myResults.Show()
            myResults.WindowState = FormWindowState.Normal
            ' Centers the form on the primary screen. For example, a 1920-pixel-wide screen and an
            ' 800-pixel form give an X of 560.
            myResults.Location = New Point((Screen.PrimaryScreen.Bounds.Width - myResults.Width) / 2, (Screen.PrimaryScreen.Bounds.Height - myResults.Height) / 2)

            myResults.BringToFront()
            ' The main title combines the version string, the project name and the bare file name
            ' taken above.
            Me.Text = gSoftwareVersion & " - Project: " & myResults.FpSpread1.Sheets("Project Info").Cells(0, 1).Value & " (Filename: " & gFileName & ")"
            'Passes the file name to the new project workbook
            myResults.FpSpread1.Sheets("Mechanistic").Cells(38, 0).Value = openFileDialog1.FileName

            ' Enabling these menus and opening the basic project data window puts the main window
            ' into its project-open state.
            CopyToolStripMenuItem.Enabled = True
            ModulesToolStripMenuItem.Enabled = True
            ViewToolStripMenuItem.Enabled = True
            OpenBasicProjectData()

            'set the cursor back to the normal pointer
            Me.Cursor = Cursors.Default

        End If


    End Sub

    ''' <summary>
    ''' Saves only the active LCCA window's spreadsheet to a file the user picks, apart from the
    ''' workbook. It reads ActiveMdiChild.Text directly, so it expects a child window to be active.
    ''' It always returns Nothing.
    ''' </summary>
    Function SaveLCCAAsXML()

        'Called when selecting to save data from LCC form and potentially the Main form

        If Mid(ActiveMdiChild.Text, 1, 19) = "Life Cycle Analysis" Then  'Only runs this if the active window is the Life Cycle Cost Analysis

            For k As Integer = 0 To MdiChildren.Count - 1
                If Mid(MdiChildren(k).Text, 1, 8) = "Workbook" Then
                    Dim wb As TotalResults = DirectCast(MdiChildren(k), TotalResults)
                End If

            Next

            ' The title check above makes the cast to LifeCycleCost valid.
            Dim fm As LifeCycleCost = DirectCast(ActiveMdiChild, LifeCycleCost)
            Dim myStream As System.IO.Stream = Nothing

            Dim SaveFileDialog1 As New SaveFileDialog()

            SaveFileDialog1.Filter = "XML files (*.xml)|*.xml"
            SaveFileDialog1.FilterIndex = 2
            SaveFileDialog1.RestoreDirectory = True

            ' A cancelled dialog writes nothing. A failed create or save shows a message and
            ' restores the cursor, and the Finally block closes any opened stream.
            If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Try

                    'Set the cursor to the hourglass
                    Me.Cursor = Cursors.WaitCursor

                    ' File.Create replaces any existing file at the chosen path.
                    myStream = System.IO.File.Create(SaveFileDialog1.FileName)
                    If Not (myStream Is Nothing) Then

                        fm.FpSpread1.Save(myStream, False)
                        'set the cursor back to the normal pointer
                        Me.Cursor = Cursors.Default
                    End If
                Catch Ex As Exception
                    MessageBox.Show("Cannot save file to the location. Original error: " & Ex.Message)

                    'If second "Save" has an error, message is given, then cursor is set back
                    Me.Cursor = Cursors.Default
                Finally
                    ' Check this again, since we need to make sure we didn't throw an exception on open.
                    If (Not (myStream Is Nothing)) Then
                        myStream.Close()
                    End If
                End Try
            End If

        End If

        Return Nothing

    End Function

End Class
