''' <summary>
''' Tests that drive the project lifecycle through the real menus and buttons: creating, saving,
''' opening, copying and editing a project, and checking what lands in the workbook's sheets and on
''' disk. Each test resets the main window with MainWindow, queues dialog answers in Answers, clicks
''' inside Run on the UI thread, and then reads cells, window titles, Messages and the globals
''' gFileName and gDesign. Answers must be queued before the click that shows a dialog, because the
''' UI timer answers it while the click is still running. A rooted path goes to the next file
''' dialog; a plain word goes to the next message box.
''' </summary>
Public Class ProjectTests
    Implements IDisposable

    ' No project windows are left behind for the next test or the end of the run.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' MainWindow disposes every MDI child and clears Messages and Answers, so xUnit's disposal
        ' of each test instance leaves the shared main window empty.
        MainWindow()
    End Sub

    ''' <summary>
    ''' Reads the cell's displayed Text on the UI thread, so dates and numbers come back formatted;
    ''' the date check reads Value instead.
    ''' </summary>
    Private Function Cell(ByVal book As EvroVel.TotalResults, ByVal sheet As String, ByVal row As Integer, ByVal column As Integer) As String
        Return Run(Function() book.FpSpread1.Sheets(sheet).Cells(row, column).Text)
    End Function

    ''' <summary>
    ''' Row 10, column 1 of Project Info holds the path the workbook was saved to, as the tests
    ''' compare it with the path given to the save dialog.
    ''' </summary>
    Private Function FilePath(ByVal book As EvroVel.TotalResults) As String
        Return Cell(book, "Project Info", 10, 1)
    End Function

    ' The main window as an earlier step left it.
    Private Function CurrentMain() As EvroVel.Main
        Return Run(Function() EvroVel.My.MyProject.Forms.Main)
    End Function

    <Fact>
    Public Sub NewProjectFromFileMenuSavesTheWorkbookAndGoesOnToMechanistic()
        Dim m = MainWindow()
        ' The path is rooted, so AnswerDialogs hands it to the save dialog and not to a message
        ' box.
        Dim path As String = IO.Path.Combine(TempFolder(), "Road.xml")
        ' As at start, the Opening window is still up when File > New Project is chosen.
        Run(Sub()
                ' MainWindow disposed the Opening window shown at start, so one is created again
                ' to match the start-up state.
                Dim start As New EvroVel.Opening
                start.MdiParent = m
                start.Show()
                m.NewToolStripMenuItem.PerformClick()
            End Sub)
        ' Child returns the last matching window whose title starts with the text, or Nothing.
        Dim info = Child(Of EvroVel.BasicProjectData)("Project Info")
        Assert.NotNull(info)
        ' Before the first save there is no workbook, and the modules open nothing.
        Run(Sub()
                m.ESALCalculationToolStripMenuItem.PerformClick()
                m.MechanisticDesignMethodToolStripMenuItem.PerformClick()
                m.ViewMechanisticAnalysisOutputToolStripMenuItem.PerformClick()
                m.ExcessFinesDesignToolStripMenuItem.PerformClick()
                m.LifeCycleCostAnalysisToolStripMenuItem.PerformClick()
                ' Only visible children are compared, so a window that some module created but
                ' left hidden would not fail the check.
                Assert.Equal({"Opening Selection", "Project Info"}, m.MdiChildren.Where(Function(c) c.Visible).Select(Function(c) c.Text).ToArray())
                ' A cursor left non-default would show that a module started work and stopped
                ' partway.
                Assert.Equal(Cursors.Default, m.Cursor)
            End Sub)
        Run(Sub()
                info.ProjectNameTxt.Text = "Road"
                info.ProjectNumberTxt.Text = "P-1"
                info.DesignerTxt.Text = "Ann"
                info.DesignDatePicker.Value = New Date(2024, 5, 6)
                info.OverlayRadio.Checked = True
            End Sub)
        ' Overlay has no excess fines design.
        Assert.False(Run(Function() info.cmdExcFines.Enabled))
        ' This is queued before the click because the save dialog runs modally inside
        ' PerformClick, and the 150 ms timer fills it in.
        Answers.Enqueue(path)
        Run(Sub() info.cmdDesign.PerformClick())

        Assert.True(IO.File.Exists(path))
        Dim book = Child(Of EvroVel.TotalResults)("Workbook")
        Assert.Equal("Workbook: Road", Run(Function() book.Text))
        Assert.Equal(path, FilePath(book))
        ' The same fields sit at different cells on each sheet, so each sheet is checked at its
        ' own layout.
        Assert.Equal({"Road", "P-1", "Ann", "Overlay Design"}, {Cell(book, "Project Info", 0, 1), Cell(book, "Project Info", 1, 1), Cell(book, "Project Info", 2, 1), Cell(book, "Project Info", 8, 1)})
        Assert.Equal({"Road", "P-1", "Ann", "Overlay Design"}, {Cell(book, "Mechanistic", 0, 1), Cell(book, "Mechanistic", 0, 6), Cell(book, "Mechanistic", 1, 6), Cell(book, "Mechanistic", 1, 1)})
        Assert.Equal({"Road", "P-1", "Ann"}, {Cell(book, "LCCA", 0, 1), Cell(book, "LCCA", 0, 5), Cell(book, "LCCA", 2, 1)})
        ' Value is compared as a date, so the sheet's display format cannot affect the result.
        Assert.Equal(New Date(2024, 5, 6), CDate(Run(Function() book.FpSpread1.Sheets("Project Info").Cells(3, 1).Value)))
        Assert.StartsWith(EvroVel.gSoftwareVersion & " - Project: Road (Filename: ", Run(Function() m.Text))
        Assert.True(Run(Function() m.ModulesToolStripMenuItem.Enabled AndAlso m.CopyToolStripMenuItem.Enabled AndAlso m.ViewToolStripMenuItem.Enabled))
        ' The mechanistic design starts with its ESAL step.
        Assert.NotNull(Child(Of EvroVel.ESALCalculation)("ESAL Calculation - Project: Road"))
        ' The mechanistic path leaves gDesign True; the excess fines path in the last test leaves
        ' it False.
        Assert.True(EvroVel.gDesign)
    End Sub

    <Fact>
    Public Sub ANewProjectThatCannotBeSavedOpensNoFurtherForm()
        Dim m = MainWindow()
        Run(Sub()
                m.CreateNewProject()
                Dim info = m.MdiChildren.OfType(Of EvroVel.BasicProjectData)().Last()
                info.ProjectNameTxt.Text = "Locked"
                ' /proc takes no new files, whoever runs the program.
                Answers.Enqueue("/proc/Locked.xml")
                info.cmdDesign.PerformClick()
            End Sub)
        ' Only the prefix is matched, because the rest of the message carries the system's error
        ' text.
        Assert.Contains(Messages, Function(t) t.StartsWith("Cannot save file to the location. "))
        ' The titles are prefixes, so any ESAL or workbook window at all would fail this.
        Assert.Null(Child(Of EvroVel.ESALCalculation)("ESAL"))
        Assert.Null(Child(Of EvroVel.TotalResults)("Workbook"))
    End Sub

    <Fact>
    Public Sub OpenExistingShowsTheProjectAndRefusesLccaFilesAndASecondWorkbook()
        ' Only the path is kept; the next call to MainWindow disposes this workbook so it can be
        ' opened afresh.
        Dim path As String = FilePath(NewProject("Bridge"))
        Dim m = MainWindow()
        Answers.Enqueue(path)
        ' The toolbar button takes the queued path through the open dialog, just as File > Open
        ' does.
        Run(Sub() m.ToolStripButton2.PerformClick())
        Dim book = Child(Of EvroVel.TotalResults)("Workbook")
        Assert.Equal("Workbook: Bridge", Run(Function() book.Text))
        Assert.Equal("P-100", Cell(book, "Project Info", 1, 1))
        Assert.Equal(EvroVel.gSoftwareVersion & " - Project: Bridge (Filename: " & EvroVel.gFileName & ")", Run(Function() m.Text))
        Assert.EndsWith("Bridge.xml", EvroVel.gFileName)
        Dim info = Child(Of EvroVel.BasicProjectData)("Project Info")
        Assert.Equal({"Bridge", "P-100", "Tester"}, Run(Function() {info.ProjectNameTxt.Text, info.ProjectNumberTxt.Text, info.DesignerTxt.Text}))
        Assert.True(Run(Function() info.NewDesignRadio.Checked))

        Answers.Enqueue(path)
        Run(Sub() m.OpenToolStripMenuItem.PerformClick())
        Assert.Contains("A project is already opened. Save and close the project workbook before opening another project.", Messages)
        ' The refused open must not have added a second workbook window.
        Assert.Single(Run(Function() m.MdiChildren.OfType(Of EvroVel.TotalResults)().ToList()))

        Dim lcca As String = path.Replace("Bridge.xml", "Bridge-lcca.xml")
        IO.File.Copy(path, lcca)
        ' OpenExisting calls MainWindow first, which closes the Bridge workbook, so this refusal
        ' comes from the -lcca file name and not from the already-open check.
        Assert.Null(OpenExisting(lcca))
        Assert.Contains("This is a LCCA-specific file, not a project workbook. Open one without the -lcca surfix", Messages)

        ' A file that is not a workbook leaves the program up with no project open.
        Dim notes As String = IO.Path.Combine(TempFolder(), "notes.xml")
        IO.File.WriteAllText(notes, "notes")
        Assert.Null(OpenExisting(notes))
        Assert.Contains(Messages, Function(t) t.StartsWith("Cannot read file from disk. Original error: "))
        Assert.Null(Child(Of EvroVel.BasicProjectData)("Project Info"))
        ' After both refused files, the real workbook still opens normally.
        Assert.Equal("P-100", Cell(OpenExisting(path), "Project Info", 1, 1))
    End Sub

    <Fact>
    Public Sub OpenACopyFromOpeningGoesOnWithTheCopy()
        Dim original As String = FilePath(NewProject("Culvert"))
        Dim copy As String = IO.Path.Combine(TempFolder(), "Culvert 2.xml")
        Dim m = MainWindow()
        ' The queue is first in, first out, and a message box dequeues only when the head is not a
        ' path, so Yes is reached only after the open and save dialogs have used both paths.
        Answers.Enqueue(original)
        Answers.Enqueue(copy)
        Answers.Enqueue("Yes")
        Run(Sub()
                Dim start As New EvroVel.Opening
                start.MdiParent = m
                start.Show()
                start.cmdOpenCopyTo.PerformClick()
            End Sub)
        Assert.Contains("Save data on the opened forms?", Messages)
        Dim book = Child(Of EvroVel.TotalResults)("Workbook: Culvert")
        Assert.Equal(copy, FilePath(book))
        Assert.EndsWith("(Filename: " & EvroVel.gFileName & ")", Run(Function() m.Text))
        Assert.EndsWith("Culvert 2.xml", EvroVel.gFileName)
        Assert.NotNull(Child(Of EvroVel.BasicProjectData)("Project Info"))
        ' The copy records its own path, so saving goes on in the copy.
        Assert.Equal(copy, Cell(OpenExisting(copy), "Project Info", 10, 1))
        ' A later Open Existing opens Project Info again.
        Assert.NotNull(Child(Of EvroVel.BasicProjectData)("Project Info"))
    End Sub

    <Fact>
    Public Sub CopyToSavesTheOpenProjectUnderANewName()
        Dim book = NewProject("Dam")
        Dim copy As String = IO.Path.Combine(TempFolder(), "Dam 2.xml")
        Dim m = CurrentMain()
        Answers.Enqueue(copy)
        ' "No" goes to the first message box shown after the save dialog takes the copy path.
        Answers.Enqueue("No")
        Run(Sub()
                ' The workbook and four more windows.
                m.ContentsToolStripMenuItem.PerformClick()
                m.ContentsToolStripMenuItem.PerformClick()
                m.AboutToolStripMenuItem.PerformClick()
                m.AboutToolStripMenuItem.PerformClick()
                ' The count includes the workbook, so any extra window would change it.
                Assert.Equal(5, m.MdiChildren.Length)
                ' The workbook is made the active child again after the help windows took focus,
                ' before Copy To is clicked.
                book.Activate()
                m.CopyToToolStripMenuItem.PerformClick()
            End Sub)
        Assert.True(IO.File.Exists(copy))
        book = Child(Of EvroVel.TotalResults)("Workbook: Dam")
        Assert.Equal(copy, FilePath(book))
        Assert.EndsWith("Dam 2.xml", EvroVel.gFileName)
        Assert.NotNull(Child(Of EvroVel.BasicProjectData)("Project Info"))
    End Sub

    <Fact>
    Public Sub SaveAsXmlWritesTheProjectToTheChosenFileAndOpensIt()
        Dim book = NewProject("Weir")
        Dim original As String = FilePath(book)
        Dim m = CurrentMain()
        ' A cancelled save dialog leaves everything as it was.
        Run(Sub()
                book.Activate()
                ' Nothing is queued, so AnswerDialogs presses Cancel on the save dialog.
                m.XMLToolStripMenuItem.PerformClick()
            End Sub)
        Assert.Empty(Messages)
        ' Same checks that the very same window stays open, not a reopened one.
        Assert.Same(book, Child(Of EvroVel.TotalResults)("Workbook: Weir"))
        Assert.Equal(original, FilePath(book))
        ' A file that can't be written is reported, and the project stays where it was.
        Answers.Enqueue("/proc/Weir.xml")
        Run(Sub()
                book.Activate()
                m.XMLToolStripMenuItem.PerformClick()
            End Sub)
        Assert.Contains(Messages, Function(t) t.StartsWith("Cannot save file to the location. "))
        Assert.Equal(original, FilePath(book))
        ' Cleared so that Take(1) below sees only the messages from the third save.
        Messages.Clear()
        Dim saved As String = IO.Path.Combine(TempFolder(), "Weir 2.xml")
        Answers.Enqueue(saved)
        Run(Sub()
                m.ContentsToolStripMenuItem.PerformClick()
                m.ContentsToolStripMenuItem.PerformClick()
                m.AboutToolStripMenuItem.PerformClick()
                m.AboutToolStripMenuItem.PerformClick()
                Assert.Equal(5, m.MdiChildren.Length)
                book.Activate()
                m.XMLToolStripMenuItem.PerformClick()
            End Sub)
        Assert.Equal({"Save data on the opened forms?"}, Messages.Take(1))
        ' The workbook was still open, yet saving under a new name reopens it without the refusal
        ' that Open shows.
        Assert.DoesNotContain(Messages, Function(t) t.StartsWith("A project is already opened"))
        book = Child(Of EvroVel.TotalResults)("Workbook: Weir")
        Assert.Equal(saved, FilePath(book))
        ' Exactly one workbook window remains after the reopen.
        Assert.Equal(1, Run(Function() m.MdiChildren.OfType(Of EvroVel.TotalResults)().Count()))
    End Sub

    <Fact>
    Public Sub SaveButtonWritesProjectInfoIntoTheFileAndTheLccaHeader()
        Dim path As String = FilePath(NewProject("Levee"))
        Dim m = CurrentMain()
        Run(Sub() m.BasicProjectDataToolStripMenuItem.PerformClick())
        Dim info = Child(Of EvroVel.BasicProjectData)("Project Info")
        Run(Sub()
                info.ProjectNumberTxt.Text = "P-2"
                info.DesignerTxt.Text = "Bo"
                ' No path is queued for this save, yet the test expects the edits to reach the
                ' original file.
                m.ToolStripButton3.PerformClick()
            End Sub)
        ' OpenExisting disposes the current windows and reads the file back, so these cells
        ' reflect what is on disk.
        Dim book = OpenExisting(path)
        Assert.Equal({"P-2", "Bo"}, {Cell(book, "Project Info", 1, 1), Cell(book, "Project Info", 2, 1)})
        Assert.Equal({"P-2", "Bo"}, {Cell(book, "Mechanistic", 0, 6), Cell(book, "Mechanistic", 1, 6)})
        ' The LCCA header keeps its own layout: name, number, analyst; length and lanes stay empty.
        Assert.Equal({"Levee", "P-2", "Bo", "", ""}, {Cell(book, "LCCA", 0, 1), Cell(book, "LCCA", 0, 5), Cell(book, "LCCA", 2, 1), Cell(book, "LCCA", 1, 5), Cell(book, "LCCA", 2, 5)})
        ' The design type comes from NewProject, which leaves New Design checked when overlay is
        ' False.
        Assert.Equal("New Design", Cell(book, "LCCA", 1, 1))
    End Sub

    <Fact>
    Public Sub BasicProjectDataEditsTheOpenProjectAndOpensLccaAndExcessFines()
        Dim book = NewProject("Ramp")
        Dim m = CurrentMain()
        Run(Sub() m.BasicProjectDataToolStripMenuItem.PerformClick())
        Dim info = Child(Of EvroVel.BasicProjectData)("Project Info")
        Assert.Equal({"Ramp", "P-100", "Tester"}, Run(Function() {info.ProjectNameTxt.Text, info.ProjectNumberTxt.Text, info.DesignerTxt.Text}))
        Run(Sub()
                info.ProjectNumberTxt.Text = "P-9"
                info.cmdLCCA.PerformClick()
            End Sub)
        ' Pressing cmdLCCA writes the edited number into all three sheets before the LCCA window
        ' opens.
        Assert.Equal({"P-9", "P-9", "P-9"}, {Cell(book, "Project Info", 1, 1), Cell(book, "Mechanistic", 0, 6), Cell(book, "LCCA", 0, 5)})
        Dim lcca = Child(Of EvroVel.LCCACalc2)("LCCA Calculation")
        Assert.Equal("P-9", Run(Function() lcca.txtProjNo.Text))

        Run(Sub() m.BasicProjectDataToolStripMenuItem.PerformClick())
        ' Project Info is opened again from the menu; Child returns the last matching window.
        info = Child(Of EvroVel.BasicProjectData)("Project Info")
        Run(Sub() info.cmdExcFines.PerformClick())
        ' The excess fines design starts with its ESAL step.
        Assert.NotNull(Child(Of EvroVel.ESALCalculation)("ESAL Calculation"))
        ' The excess fines path leaves gDesign False, unlike the mechanistic path in the first
        ' test.
        Assert.False(EvroVel.gDesign)
    End Sub

End Class
