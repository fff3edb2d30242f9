''' <summary>
''' Exercises the main window's print, export, close, copy, help and view commands against a new
''' project workbook and other child windows. Results are read from the spread's print settings,
''' files on disk, the clipboard and the child windows' bounds. Answers queued before a command hold
''' the replies its prompts should get, and Messages is compared with the texts each command is
''' expected to show. Mouse feeds fake clicks to the spread so that a selection exists before
''' copying.
''' </summary>
Public Class FileWindowTests

    <Fact>
    Public Sub PrintShowsEachSheetInPreviewLandscape()
        Dim wb = NewProject("PrintJob")
        ' The preview windows shown and the sheet that each one pages.
        Dim shown As New List(Of PrintPreviewDialog)
        Dim pages As New List(Of String)
        Dim look As EventHandler = Sub()
                                       ' Except(shown) keeps a preview window from being counted
                                       ' twice when Idle fires more than once while it is open.
                                       For Each d In Application.OpenForms.OfType(Of PrintPreviewDialog)().Except(shown).ToList()
                                           shown.Add(d)
                                           pages.Add(d.Document.DocumentName)
                                       Next
                                   End Sub
        Dim infos = Run(Function()
                            Dim m = EvroVel.My.MyProject.Forms.Main
                            AddHandler Application.Idle, look
                            For i = 0 To 4
                                wb.FpSpread1.ActiveSheetIndex = i
                                ' The first sheet is printed from toolbar button 4 and the rest
                                ' from the Print menu item, so both routes are covered.
                                If i = 0 Then m.ToolStripButton4.PerformClick() Else m.PrintToolStripMenuItem.PerformClick()
                            Next
                            ' The handler is detached so later tests do not record preview
                            ' windows.
                            RemoveHandler Application.Idle, look
                            ' PrintInfo is read after every print command, so it reflects the
                            ' settings those commands applied.
                            Return Enumerable.Range(0, 5).Select(Function(i) wb.FpSpread1.Sheets(i).PrintInfo).ToArray()
                        End Function)
        ' The recorded order matches sheet order, showing each command pages the active sheet.
        Assert.Equal({"Project Info", "ESAL", "Mechanistic", "Excess Fine", "LCCA"}, pages)
        Assert.All(infos, Sub(p)
                              Assert.Equal(FarPoint.Win.Spread.PrintOrientation.Landscape, p.Orientation)
                              Assert.Equal(30, p.Margin.Top)
                          End Sub)
        ' Each sheet has its own zoom, so that it fits a landscape page.
        Assert.Equal({1.0!, 0.85!, 0.76!, 1.0!, 0.7!}, infos.Select(Function(p) p.ZoomFactor))
    End Sub

    <Fact>
    Public Sub ExportToExcelWritesTheChosenFileOrSaysWhyNot()
        Dim wb = NewProject("ExportJob")
        Dim path As String = IO.Path.Combine(TempFolder(), "ExportJob.xls")
        ' The second target cannot be written, so the loop gives one successful and one failing
        ' export.
        For Each target In {path, "/proc/ExportJob.xls"}
            ' The queued path is the file name the export's save prompt receives.
            Answers.Enqueue(target)
            Run(Sub()
                    wb.Activate()
                    EvroVel.My.MyProject.Forms.Main.ExcelToolStripMenuItem.PerformClick()
                End Sub)
        Next
        Assert.True(New IO.FileInfo(path).Length > 0)
        Assert.Equal(1, Messages.Count)
        Assert.StartsWith("Cannot save file to the location. ", Messages(0))
        ' After the failed export the main window's cursor must be back to the default.
        Assert.Equal(Cursors.Default, Run(Function() EvroVel.My.MyProject.Forms.Main.Cursor))
    End Sub

    <Fact>
    Public Sub CloseAllSavesTheWorkbookAndClosesEveryWindow()
        Dim wb = NewProject("CloseJob")
        Dim path As String = Run(Function() wb.FpSpread1.Sheets("Project Info").Cells(10, 1).Text)
        Run(Sub()
                Dim m = EvroVel.My.MyProject.Forms.Main
                ' A changed workbook and four more windows.
                wb.FpSpread1.Sheets("ESAL").Cells(2, 2).Text = "2031"
                ' Every click opens another window: two manuals and two about boxes plus the
                ' workbook make five.
                m.ContentsToolStripMenuItem.PerformClick()
                m.ContentsToolStripMenuItem.PerformClick()
                m.AboutToolStripMenuItem.PerformClick()
                m.AboutToolStripMenuItem.PerformClick()
                Assert.Equal(5, m.MdiChildren.Length)
                Answers.Enqueue("Yes")
                m.CloseToolStripMenuItem.PerformClick()
                ' Pending closes are processed before the child list is checked.
                Application.DoEvents()
                Assert.Empty(m.MdiChildren)
            End Sub)
        Assert.Equal({"Save data on the opened forms?"}, Messages)
        Assert.Contains("2031", IO.File.ReadAllText(path))
        ' Answered No, the file is left as it was.
        wb = OpenExisting(path)
        Run(Sub()
                wb.FpSpread1.Sheets("ESAL").Cells(2, 2).Text = "2040"
                ' Answered No this time, so the file must still hold 2031, not 2040.
                Answers.Enqueue("No")
                EvroVel.My.MyProject.Forms.Main.CloseToolStripMenuItem.PerformClick()
            End Sub)
        Assert.Contains("2031", IO.File.ReadAllText(path))
    End Sub

    <Fact>
    Public Sub CopyPutsTheSelectedCellsOnTheClipboard()
        Dim wb = NewProject("CopyJob")
        Dim copied = Run(Function()
                             Dim m = EvroVel.My.MyProject.Forms.Main
                             Dim texts As New List(Of String)
                             ' Drag from A1 to B3, then pick column B on its header.
                             Mouse(wb.FpSpread1, "OnMouseDown", 0, 0)
                             Mouse(wb.FpSpread1, "OnMouseMove", 2, 1)
                             Mouse(wb.FpSpread1, "OnMouseUp", 2, 1)
                             m.ToolStripButton5.PerformClick()
                             texts.Add(Clipboard.GetText())
                             ' Row -1 is the column header, so this selects all of column B.
                             Mouse(wb.FpSpread1, "OnMouseDown", -1, 1)
                             m.CopyToClipboardToolStripMenuItem.PerformClick()
                             texts.Add(Clipboard.GetText())
                             ' With another window active the code says what the command is for.
                             m.AboutToolStripMenuItem.PerformClick()
                             m.CopyToClipboardToolStripMenuItem.PerformClick()
                             Return texts
                         End Function)
        ' Columns are joined by a tab, and every row, the last included, ends with CRLF.
        Assert.Equal("Project Name" & vbTab & "CopyJob" & vbCrLf & "Project Number" & vbTab & "P-100" & vbCrLf & "Designer" & vbTab & "Tester" & vbCrLf, copied(0))
        ' Splitting on CRLF leaves an empty piece after the final row, hence the minus one; column
        ' B gives 11 rows.
        Assert.Equal(11, copied(1).Split({vbCrLf}, StringSplitOptions.None).Length - 1)
        Assert.StartsWith("CopyJob" & vbCrLf & "P-100" & vbCrLf, copied(1))
        ' Only the copy made with the about box active shows a message.
        Assert.Equal({"This function (Ctrl + C) is assigned for the workbook"}, Messages)
    End Sub

    <Fact>
    Public Sub HelpOpensTheManualAndTheAboutBoxWithTheVersion()
        Dim m = MainWindow()
        Run(Sub()
                m.ContentsToolStripMenuItem.PerformClick()
                m.AboutToolStripMenuItem.PerformClick()
            End Sub)
        Assert.NotNull(Child(Of EvroVel.FPDManual)("Manual"))
        Assert.StartsWith(EvroVel.gSoftwareVersion, Run(Function() Child(Of EvroVel.AboutBox)("About").VersionLabel.Text))
    End Sub

    <Fact>
    Public Sub ViewTilesAndCascadesTheOpenWindows()
        Dim m = MainWindow()
        Run(Sub()
                For k = 1 To 3
                    m.ContentsToolStripMenuItem.PerformClick()
                Next
            End Sub)
        ' The windows' places after a View command, in the order of their left edge, then top.
        Dim arrange = Function(item As ToolStripMenuItem) Run(Function()
                                                                  item.PerformClick()
                                                                  ' Bounds are sorted by left, then top, so the three
                                                                  ' windows are compared in screen order.
                                                                  Return m.MdiChildren.Select(Function(f) f.Bounds).OrderBy(Function(b) b.Left).ThenBy(Function(b) b.Top).ToList()
                                                              End Function)
        ' Side by side: one top, each window starting where the one before ends.
        Dim tiles = arrange(m.TileVerticalToolStripMenuItem)
        Assert.Single(tiles.Select(Function(b) b.Top).Distinct())
        ' Each window's right edge is the next one's left edge.
        Assert.Equal({tiles(0).Right, tiles(1).Right}, {tiles(1).Left, tiles(2).Left})
        ' One above the other.
        tiles = arrange(m.TileHorizontalToolStripMenuItem)
        Assert.Single(tiles.Select(Function(b) b.Left).Distinct())
        Assert.Equal({tiles(0).Bottom, tiles(1).Bottom}, {tiles(1).Top, tiles(2).Top})
        ' Stepped down and to the right, each the same size.
        tiles = arrange(m.CascadeToolStripMenuItem)
        Assert.True(tiles(0).Left < tiles(1).Left AndAlso tiles(1).Left < tiles(2).Left AndAlso tiles(0).Top < tiles(1).Top AndAlso tiles(1).Top < tiles(2).Top)
        ' Cascade leaves all three windows the same size.
        Assert.Single(tiles.Select(Function(b) b.Size).Distinct())
    End Sub

    ''' <summary>A left-button mouse event on cell (row, column) of the spread; -1 is the header.</summary>
    Private Shared Sub Mouse(ByVal spread As FarPoint.Win.Spread.FpSpread, ByVal handler As String, ByVal row As Integer, ByVal column As Integer)
        Dim s = spread.ActiveSheet
        ' The grid's row header is 40 wide and its column header 20 high.
        Dim x As Integer = If(column < 0, 30, 45 + Enumerable.Range(0, column).Sum(Function(c) CInt(s.Columns(c).Width)))
        ' The same for rows: the header is 20 high, so 25 lands 5 px into row 0, plus the heights
        ' of the rows above.
        Dim y As Integer = If(row < 0, 10, 25 + Enumerable.Range(0, row).Sum(Function(r) CInt(s.Rows(r).Height)))
        ' The protected mouse handlers of Control are called through reflection, so the spread
        ' reacts as if to a real left click.
        GetType(Control).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(spread, New Object() {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

End Class
