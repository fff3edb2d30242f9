' Menu actions of the main MDI window that create, open and inspect a project, whose data lives in
' the spreadsheet of a TotalResults child form. Every lookup finds that form by a caption
' beginning with "Workbook", which OpenExistingProject sets after loading an XML file, so only one
' workbook is allowed open at a time. After a load, OpenBasicProjectData fills the Project Info
' form from the "Project Info" sheet, while the detailed mechanistic view reads its results and
' status cells from the "Mechanistic" sheet. The globals gFileName, gCopyTo and gSoftwareVersion
' carry state between these steps and the title bar.
Imports System.IO
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the detailed mechanistic output for the open workbook and enables only the result
    ''' buttons that fit its design type. The view is created and parented before the lookup, so
    ''' with no workbook it is left unshown.
    ''' </summary>
    Private Sub ViewMechanisticAnalysisOutputToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewMechanisticAnalysisOutputToolStripMenuItem.Click
        Dim DetailView As New DetailedMechOutput
        Dim frm As TotalResults
        DetailView.MdiParent = Me

        ' The loop has no early exit, so with several matching children the last one in
        ' MdiChildren order wins.
        For index As Integer = 0 To Me.MdiChildren.Count - 1
            If Mid(Me.MdiChildren(index).Text, 1, 8) = "Workbook" Then
                frm = Me.MdiChildren(index)
            End If
        Next
        If frm Is Nothing Then Exit Sub
        frm.MdiParent = Me
        ' An empty Mechanistic cell (15,1) is taken to mean the analysis has not been run, so
        ' nothing is shown.
        If frm.FpSpread1.Sheets("Mechanistic").Cells(15, 1).Value = "" Then
            MsgBox("The selected project has not been analyzed yet.", MsgBoxStyle.Exclamation, "Analysis Required")
        Else
            ' A new design shows only the new-design results. Any other value shows the existing
            ' and overlay results, and overlay is turned off again when the status cell (1,11) says
            ' no overlay is needed or recommended.
            If frm.FpSpread1.Sheets("Mechanistic").Cells(1, 1).Value = "New Design" Then
                DetailView.cmdViewNew.Enabled = True
                DetailView.cmdViewExisting.Enabled = False
                DetailView.cmdViewOverlay.Enabled = False
            Else
                DetailView.cmdViewNew.Enabled = False
                DetailView.cmdViewExisting.Enabled = True
                DetailView.cmdViewOverlay.Enabled = True
                If frm.FpSpread1.Sheets("Mechanistic").Cells(1, 11).Value = "Overlay NOT Required" Then
                    DetailView.cmdViewOverlay.Enabled = False
                ElseIf frm.FpSpread1.Sheets("Mechanistic").Cells(1, 11).Value = "Overlay NOT Recommended" Then
                    DetailView.cmdViewOverlay.Enabled = False
                End If
            End If

            ' The project name comes from Mechanistic cell (0,1), not from the Project Info sheet.
            DetailView.strProjectName = frm.FpSpread1.Sheets("Mechanistic").Cells(0, 1).Value
            DetailView.Show()
            DetailView.BringToFront()
        End If

    End Sub

    ''' <summary>
    ''' Opens the XML test form as a free window, outside the MDI parent.
    ''' </summary>
    Private Sub TestXMLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestXMLToolStripMenuItem.Click
        Dim frm As New TestXML
        frm.Show()
    End Sub

    ''' <summary>
    ''' Shows the Project Info form filled from the open workbook's "Project Info" sheet, column 1
    ''' of rows 0, 1, 2, 3, 5 and 8. It does nothing when a Project Info form is already open or no
    ''' workbook is found.
    ''' </summary>
    Sub OpenBasicProjectData()
        Dim ProjectData As BasicProjectData
        Dim TotalResults As TotalResults
        ' With no MDI children there is no workbook to read from, so nothing happens.
        If Me.MdiChildren.Count = 0 Then
        Else
            For index As Integer = 0 To Me.MdiChildren.Count - 1
                If Mid(Me.MdiChildren(index).Text, 1, 12) = "Project Info" Then
                    MessageBox.Show("The Project Info page is already opened")
                    Exit Sub
                End If
            Next
            For index1 As Integer = 0 To Me.MdiChildren.Count - 1
                If Mid(Me.MdiChildren(index1).Text, 1, 8) = "Workbook" Then
                    TotalResults = Me.MdiChildren(index1)
                End If
            Next
            If TotalResults Is Nothing Then Exit Sub

            ProjectData = New BasicProjectData
            ProjectData.MdiParent = Me
            ProjectData.ProjectNameTxt.Text = TotalResults.FpSpread1.Sheets("Project Info").Cells(0, 1).Value
            ProjectData.ProjectNumberTxt.Text = TotalResults.FpSpread1.Sheets("Project Info").Cells(1, 1).Value
            ProjectData.DesignerTxt.Text = TotalResults.FpSpread1.Sheets("Project Info").Cells(2, 1).Value
            ' The cell must hold a value that converts to a date, or this assignment throws.
            ProjectData.DesignDatePicker.Value = TotalResults.FpSpread1.Sheets("Project Info").Cells(3, 1).Value
            ProjectData.LanesComboBox.Text = TotalResults.FpSpread1.Sheets("Project Info").Cells(5, 1).Value
            ' Any value other than "New Design", an empty cell included, selects the overlay
            ' option.
            If TotalResults.FpSpread1.Sheets("Project Info").Cells(8, 1).Value = "New Design" Then
                ProjectData.NewDesignRadio.Checked = True
                ProjectData.OverlayRadio.Checked = False
            Else
                ProjectData.NewDesignRadio.Checked = False
                ProjectData.OverlayRadio.Checked = True
            End If
            ProjectData.Show()
            Dim screenWidth = Screen.PrimaryScreen.Bounds.Width
            Dim screenHeight = Screen.PrimaryScreen.Bounds.Height
            ' Centering on the primary screen: with a 1920x1080 screen and an 800x600 form, the
            ' margins are 1120 and 480, giving a location of (560, 240). The location is set after
            ' Show.
            Dim centerWidth = screenWidth - ProjectData.Width
            Dim centerHeight = screenHeight - ProjectData.Height
            ProjectData.Location = New Point(centerWidth / 2, centerHeight / 2)
            ProjectData.BringToFront()
        End If


    End Sub

    ''' <summary>
    ''' Opens a blank Project Info form dated today and enables the project menus. It refuses while
    ''' a workbook is open, and it creates no workbook itself.
    ''' </summary>
    Sub CreateNewProject()
        Dim ProjectInfo As BasicProjectData
        If Me.MdiChildren.Count = 0 Then
        Else
            For index As Integer = 0 To Me.MdiChildren.Count - 1
                If Mid(Me.MdiChildren(index).Text, 1, 8) = "Workbook" Then
                    MessageBox.Show("A project is already opened. Save and close the project workbook before creating new one.")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            Next
        End If
        ProjectInfo = New BasicProjectData
        ProjectInfo.MdiParent = Me

        ' Converting the short date string back to a date drops the time of day.
        ProjectInfo.DesignDatePicker.Value = DateTime.Now.ToShortDateString
        ProjectInfo.Show()
        ProjectInfo.BringToFront()
        CopyToolStripMenuItem.Enabled = True
        ModulesToolStripMenuItem.Enabled = True
        ViewToolStripMenuItem.Enabled = True
    End Sub

    ''' <summary>
    ''' Asks for a project XML file, loads it into a new workbook form, titles both windows, and
    ''' then, unless gCopyTo is set, opens the Project Info form for it.
    ''' </summary>
    Sub OpenExistingProject()
        Me.Cursor = Cursors.WaitCursor
        If Me.MdiChildren.Count = 0 Then
        Else
            For index As Integer = 0 To Me.MdiChildren.Count - 1
                If Mid(Me.MdiChildren(index).Text, 1, 8) = "Workbook" Then
                    MessageBox.Show("A project is already opened. Save and close the project workbook before opening another project.")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            Next
        End If
        ' The workbook form is created before the dialog, so each failing or cancelled path below
        ' must close it.
        Dim TotalResults As New TotalResults
        TotalResults.MdiParent = Me

        Dim myStream As System.IO.Stream = Nothing
        Dim openFileDialog1 As New OpenFileDialog()
        openFileDialog1.Filter = "XML File|*.xml"
        openFileDialog1.Title = "Select a xml File"

        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            Try
                myStream = openFileDialog1.OpenFile()
                If (myStream IsNot Nothing) Then
                    Dim FilenameLen As Integer
                    Dim i As Integer
                    Dim strFileName As String
                    FilenameLen = Len(openFileDialog1.FileName)
                    strFileName = openFileDialog1.FileName
                    i = 0
                    ' Finds the last backslash. For "C:\a\b.xml" the search hits positions 3 and
                    ' then 5, leaving i = 5, so the file name is the last 10 - 5 = 5 characters,
                    ' "b.xml".
                    Do While InStr(i + 1, strFileName, "\") > 0
                        i = InStr(i + 1, strFileName, "\")
                    Loop
                    gFileName = Microsoft.VisualBasic.Right(strFileName, Len(strFileName) - i)
                    ' Checks the five characters just before ".xml". For "x-lcca.xml" (length 10)
                    ' this reads from position 2 and yields "-lcca". A name shorter than 9
                    ' characters gives a start below 1, so Mid throws and the Catch block handles
                    ' it.
                    If Mid(openFileDialog1.FileName, FilenameLen - 8, 5) = "-lcca" Then
                        MessageBox.Show("This is a LCCA-specific file, not a project workbook. Open one without the -lcca surfix")
                        TotalResults.Close()
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If

                    TotalResults.FpSpread1.Open(myStream)
                    ' The full path is kept in Project Info cell (10,1) of the loaded workbook.
                    TotalResults.FpSpread1.Sheets("Project Info").Cells(10, 1).Text = openFileDialog1.FileName
                End If
            Catch Ex As Exception
                MessageBox.Show("Cannot read file from disk. Original error: " & Ex.Message)
                TotalResults.Close()
                Me.Cursor = Cursors.Default
                Exit Sub
            Finally
                ' Check this again, since we need to make sure we didn't throw an exception on open.
                If (myStream IsNot Nothing) Then
                    myStream.Close()
                End If
            End Try

            ' The "Workbook: " prefix is the marker every other method in this class uses to find
            ' the project form.
            TotalResults.Text = "Workbook: " & TotalResults.FpSpread1.Sheets("Project Info").Cells(0, 1).Value
            TotalResults.Show()
            TotalResults.WindowState = FormWindowState.Normal
            TotalResults.Location = New Point((Screen.PrimaryScreen.Bounds.Width - TotalResults.Width) / 2, (Screen.PrimaryScreen.Bounds.Height - TotalResults.Height) / 2)
            TotalResults.BringToFront()
            Me.Text = gSoftwareVersion & " - Project: " & TotalResults.FpSpread1.Sheets("Project Info").Cells(0, 1).Value & " (Filename: " & gFileName & ")"
            ' The path is also stored in Mechanistic cell (38,0), after the load so the file
            ' contents cannot overwrite it.
            TotalResults.FpSpread1.Sheets("Mechanistic").Cells(38, 0).Value = openFileDialog1.FileName

        Else
            ' A cancelled dialog leaves no workbook behind.
            TotalResults.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        CopyToolStripMenuItem.Enabled = True
        ModulesToolStripMenuItem.Enabled = True
        ViewToolStripMenuItem.Enabled = True
        ' OpenBasicProjectData locates the workbook just shown by its caption.
        If gCopyTo = False Then OpenBasicProjectData()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Re-parents each workbook child to this window. No other action is taken here.
    ''' </summary>
    Private Sub ModulesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModulesToolStripMenuItem.Click
        Dim FrmOpenProject As TotalResults
        For index As Integer = 0 To Me.MdiChildren.Count - 1
            If Mid(Me.MdiChildren(index).Text, 1, 8) = "Workbook" Then
                FrmOpenProject = Me.MdiChildren(index)
                FrmOpenProject.MdiParent = Me
            End If
        Next
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click

    End Sub
End Class
