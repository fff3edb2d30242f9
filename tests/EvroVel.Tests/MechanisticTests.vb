''' <summary>
''' Tests the mechanistic design form. Each test makes a project with NewProject, puts traffic on
''' the ESAL sheet and opens the form through OpenDesign, fills it in directly or through the
''' lookups, and clicks Analyze. It then reads results back from the workbook's "Mechanistic" sheet
''' through Cell and from the CSV files in the projects folder. All form work happens inside Run.
''' Messages gathers the texts that are shown, and Answers holds the replies queued for prompts.
''' </summary>
Public Class MechanisticTests

    ''' <summary>
    ''' Folder under the startup path where the "&lt;project&gt;_New/_Existing/_Overlay.csv" result
    ''' files are checked. Tests delete a file here first, so a later check reflects only that run.
    ''' </summary>
    Private Shared ReadOnly Projects As String = IO.Path.Combine(Application.StartupPath, "My FPD Projects")

    ''' <summary>
    ''' Puts traffic on the ESAL sheet as the ESAL job leaves it and opens Modules > Mechanistic
    ''' Design.
    ''' </summary>
    Private Shared Function OpenDesign(book As EvroVel.TotalResults, Optional future As Double = 1000000.0, Optional past As Double = 0) As EvroVel.MechanisticDesign
        ' Row 5, column 2 gets 5000, row 25, column 2 gets the future loads and row 25, column 7
        ' the past loads, all set before the menu click opens the form. Single() throws if more
        ' than one MechanisticDesign child is open.
        Return Run(Function()
                       Dim esal = book.FpSpread1.Sheets("ESAL")
                       esal.Cells(5, 2).Value = 5000.0
                       esal.Cells(25, 2).Value = future
                       esal.Cells(25, 7).Value = past
                       Dim m = EvroVel.My.MyProject.Forms.Main
                       m.MechanisticDesignMethodToolStripMenuItem.PerformClick()
                       Return m.MdiChildren.OfType(Of EvroVel.MechanisticDesign)().Single()
                   End Function)
    End Function

    ''' <summary>A click on a label, as the mouse gives it.</summary>
    Private Shared Sub ClickOn(target As Control)
        ' A Label has no PerformClick, so the protected OnClick is invoked through reflection to
        ' raise the label's Click handlers.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Picks the "Default" location and the five layers of Data\SelectLayers.xml (asphalt, crushed
    ''' aggregate base, subbase, select A, subgrade) from the lookups, and types the thicknesses
    ''' 2, 3, 6 and 24 in where one is missing.
    ''' </summary>
    Private Shared Sub PickDefaultDesign(f As EvroVel.MechanisticDesign)
        ' The location is picked first, then each layer label opens the SelectLayers lookup and
        ' row i + 1 is double-clicked for layer i. Each Single() call needs just one lookup of
        ' that type open at that moment.
        Run(Sub()
                Dim m = EvroVel.My.MyProject.Forms.Main
                ClickOn(f.SelectLocLbl)
                DoubleClickRow(m.MdiChildren.OfType(Of EvroVel.SelectLocations3)().Single().FpSpread1, 1)
                Dim labels = {f.SelectLayerLbl1, f.SelectLayerLbl2, f.SelectLayerLbl3, f.SelectLayerLbl4, f.SelectLayerLbl5}
                For i = 0 To 4
                    ClickOn(labels(i))
                    DoubleClickRow(m.MdiChildren.OfType(Of EvroVel.SelectLayers)().Single().FpSpread1, i + 1)
                Next
                Dim thick = {f.L1ThickTxt, f.L2ThickTxt, f.L3ThickTxt, f.L4ThickTxt}
                For i = 0 To 3
                    ' Only empty boxes are filled, so a value already there is kept. For example,
                    ' the overlay form starts layer 1 at 1.5. Layer 5 gets no thickness.
                    If thick(i).Text = "" Then thick(i).Text = {"2", "3", "6", "24"}(i)
                Next
            End Sub)
    End Sub

    ''' <summary>
    ''' Returns the raw cell Value rather than its Text, so callers convert with CDbl or CStr.
    ''' </summary>
    Private Shared Function Cell(book As EvroVel.TotalResults, row As Integer, col As Integer) As Object
        Return Run(Function() book.FpSpread1.Sheets("Mechanistic").Cells(row, col).Value)
    End Function

    <Fact>
    Public Sub NewDesignWritesTheLayeredElasticResults()
        Dim book = NewProject("MechNew")
        ' Removing the CSV first means the line count below comes from this analysis.
        IO.File.Delete(IO.Path.Combine(Projects, "MechNew_New.csv"))
        Dim f = OpenDesign(book)
        ' Typed layers all alike (30 ksi) make a half-space: the stress under one tire is
        ' Boussinesq's.
        Run(Sub()
                Assert.Equal("110", f.TirePressureTxt.Text)
                Assert.Equal("4500", f.TireLoadTxt.Text)
                f.LX_2.Text = "" : f.LY_2.Text = ""
                ' The four season shares add up to exactly 100.
                f.SpringPTxt.Text = "25" : f.SummerPTxt.Text = "25" : f.FallPTxt.Text = "25" : f.WinterPTxt.Text = "25"
                Dim rows = {({f.L1NameTxt, f.L1ThickTxt, f.L1SprMTxt, f.L1SumMTxt, f.L1FallMTxt, f.L1WinMTxt, f.L1SprPTxt, f.L1SumPTxt, f.L1FallPTxt, f.L1WinPTxt}),
                            ({f.L2NameTxt, f.L2ThickTxt, f.L2SprMTxt, f.L2SumMTxt, f.L2FallMTxt, f.L2WinMTxt, f.L2SprPTxt, f.L2SumPTxt, f.L2FallPTxt, f.L2WinPTxt}),
                            ({f.L3NameTxt, f.L3ThickTxt, f.L3SprMTxt, f.L3SumMTxt, f.L3FallMTxt, f.L3WinMTxt, f.L3SprPTxt, f.L3SumPTxt, f.L3FallPTxt, f.L3WinPTxt}),
                            ({f.L4NameTxt, f.L4ThickTxt, f.L4SprMTxt, f.L4SumMTxt, f.L4FallMTxt, f.L4WinMTxt, f.L4SprPTxt, f.L4SumPTxt, f.L4FallPTxt, f.L4WinPTxt}),
                            ({f.L5NameTxt, f.L5ThickTxt, f.L5SprMTxt, f.L5SumMTxt, f.L5FallMTxt, f.L5WinMTxt, f.L5SprPTxt, f.L5SumPTxt, f.L5FallPTxt, f.L5WinPTxt})}
                For i = 0 To 4
                    rows(i)(0).Text = "Layer " & (i + 1)
                    ' Layer 5 is left without a thickness, as the bottom layer.
                    rows(i)(1).Text = {"2", "3", "6", "24", ""}(i)
                    For s = 0 To 3
                        rows(i)(2 + s).Text = "30"
                        rows(i)(6 + s).Text = "0.35"
                    Next
                Next
                f.AnalyzeButton.PerformClick()
            End Sub)
        Assert.Empty(Messages)
        ' Radius of the tire's circular contact area: sqrt(4500 / (π·110)) ≈ 3.608 in. The next
        ' line gives the stress on the centre line at depth z. For z = 2.01: 13.02 + 4.04 = 17.06,
        ' 17.06^1.5 ≈ 70.47, 8.12 / 70.47 ≈ 0.115, so 110 · 0.885 ≈ 97.3 psi.
        Dim a = Math.Sqrt(4500 / (Math.PI * 110))
        Dim boussinesq = Function(z As Double) 110 * (1 - z ^ 3 / (a * a + z * z) ^ 1.5)
        ' Layers 2-5 are read at 2.01, 5.01, 11.01 and 35.00 in; rows 18 + 5(k-2), one a season.
        Dim depths = {2.01, 5.01, 11.01, 35.0}
        For k = 0 To 3
            For season = 0 To 3
                ' Column 9 of rows 18 + 5k + season must come within 1% of the half-space stress.
                Assert.InRange(CDbl(Cell(book, 18 + 5 * k + season, 9)), boussinesq(depths(k)) * 0.99, boussinesq(depths(k)) * 1.01)
            Next
        Next
        ' The project file is saved with the results.
        Assert.Contains("Layer 5", IO.File.ReadAllText(CStr(Run(Function() book.FpSpread1.Sheets("Project Info").Cells(10, 1).Text))))
        ' Header and 4 seasons x 5 layers x 2 points.
        Assert.Equal(41, IO.File.ReadAllLines(IO.Path.Combine(Projects, "MechNew_New.csv")).SkipWhile(Function(l) Not l.StartsWith("Season")).Count())
        ' Opened again, the form comes from the sheet; a stiffer top layer in spring lowers the
        ' spring stress below it and leaves summer alone.
        Run(Sub()
                ' Opening the design again from the menu brings back the same values the analysis
                ' left on the sheet.
                EvroVel.My.MyProject.Forms.Main.MechanisticDesignMethodToolStripMenuItem.PerformClick()
                f = EvroVel.My.MyProject.Forms.Main.MdiChildren.OfType(Of EvroVel.MechanisticDesign)().Single()
                Assert.Equal("Layer 3", f.L3NameTxt.Text)
                Assert.Equal("6", f.L3ThickTxt.Text)
                ' File > Save and Analyze write layer 4's mix from its own boxes.
                f.TAI4CkBx.Checked = True : f.A4AirTxt.Text = "7" : f.A4AspTxt.Text = "5" : f.A4DenTxt.Text = "145"
                ' Activating the form first makes it the active MDI child when File > Save is
                ' clicked next.
                f.Activate()
                EvroVel.My.MyProject.Forms.Main.SaveToolStripMenuItem.PerformClick()
                ' Rows 28, 29 and 30 of column 4 hold layer 4's air voids, asphalt content and
                ' density, in that order.
                Assert.Equal({"7", "5", "145"}, {book.FpSpread1.Sheets("Mechanistic").Cells(28, 4).Text, book.FpSpread1.Sheets("Mechanistic").Cells(29, 4).Text, book.FpSpread1.Sheets("Mechanistic").Cells(30, 4).Text})
                f.A4AirTxt.Text = "6"
                ' Layer 1's spring modulus becomes 300 while the other seasons stay at 30.
                f.L1SprMTxt.Text = "300"
                f.AnalyzeButton.PerformClick()
            End Sub)
        Assert.Equal("6", CStr(Cell(book, 28, 4)))
        ' Row 23 is layer 2 in spring (18 + 5·1 + 0) and must drop more than 10%. Row 24, summer,
        ' must stay within 1% of the half-space stress.
        Assert.True(CDbl(Cell(book, 23, 9)) < boussinesq(5.01) * 0.9)
        Assert.InRange(CDbl(Cell(book, 24, 9)), boussinesq(5.01) * 0.99, boussinesq(5.01) * 1.01)
    End Sub

    <Fact>
    Public Sub EntriesAreCheckedAsTyped()
        ' With nothing entered, Analyze stops on layer 1's name and thickness, the last message
        ' shown.
        Dim f = OpenDesign(NewProject("MechChecks"))
        Run(Sub() f.AnalyzeButton.PerformClick())
        Assert.StartsWith("The name and thickness for Layer #1", Messages.Last())
        Messages.Clear()
        Run(Sub()
                ' Text in a Poisson's ratio box stays as typed when the box is left.
                f.L2SprPTxt.Text = "abc"
                ' Raises Leave through reflection so the box's leave handling runs, as it would
                ' when the focus moves on.
                GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.L2SprPTxt, {EventArgs.Empty})
                Assert.Equal("abc", f.L2SprPTxt.Text)
                ' Three layers, and season shares that add to 100 only on paper in Double.
                Dim m = EvroVel.My.MyProject.Forms.Main
                Dim labels = {f.SelectLayerLbl1, f.SelectLayerLbl2, f.SelectLayerLbl3}
                For i = 0 To 2
                    ClickOn(labels(i))
                    DoubleClickRow(m.MdiChildren.OfType(Of EvroVel.SelectLayers)().Single().FpSpread1, i + 1)
                Next
                f.L1ThickTxt.Text = "2" : f.L2ThickTxt.Text = "3"
                ' 25.5 + 30.3 + 33.4 + 10.8 is 100 in decimal, but a Double sum can miss it by a
                ' rounding error. The empty Messages check at the end shows that Analyze still
                ' accepts these shares.
                f.SpringPTxt.Text = "25.5" : f.SummerPTxt.Text = "30.3" : f.FallPTxt.Text = "33.4" : f.WinterPTxt.Text = "10.8"
                f.AnalyzeButton.PerformClick()
                ' Text that is not a number stays as typed when the units change; the rest converts.
                f.TirePressureTxt.Text = "12a"
                ' Switching to metric turns the 2 in thickness into 2 × 25.4 = 50.8 mm.
                f.UnitType1.PerformClick()
                Assert.Equal({"12a", "50.8"}, {f.TirePressureTxt.Text, f.L1ThickTxt.Text})
            End Sub)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub DeletingALookupRowAsksToSaveOnLeave()
        Dim data = {"SelectLayers.xml", "SelectLocations.xml"}.Select(Function(n) IO.Path.Combine(Application.StartupPath, "Data", n)).ToArray()
        ' Both lookup files are copied as bytes before the test and written back in the Finally
        ' block, whatever the outcome.
        Dim original = data.Select(Function(d) IO.File.ReadAllBytes(d)).ToArray()
        Dim f = OpenDesign(NewProject("MechLookups"))
        Try
            Run(Sub()
                    Dim m = EvroVel.My.MyProject.Forms.Main
                    ClickOn(f.SelectLayerLbl1)
                    Dim layers = m.MdiChildren.OfType(Of EvroVel.SelectLayers)().Single()
                    ClickOn(f.SelectLocLbl)
                    Dim locations = m.MdiChildren.OfType(Of EvroVel.SelectLocations3)().Single()
                    ' The two lookups are of different types, so their controls are found by name,
                    ' and the same steps run on each.
                    For Each lookup As Form In {layers, locations}
                        Dim spread = lookup.Controls.Find("FpSpread1", True).OfType(Of FarPoint.Win.Spread.FpSpread)().Single()
                        ' Two Down keys move to row 2, and Delete removes it. Row 3's text should
                        ' then sit in row 2, and the second Delete must leave it there.
                        Dim third As String = spread.ActiveSheet.Cells(3, 0).Text
                        For k = 1 To 2
                            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(spread, {New KeyEventArgs(Keys.Down)})
                        Next
                        ' A second Delete without a new selection removes nothing more.
                        CType(lookup.Controls.Find("cmdDeleteRecord", True).Single(), Button).PerformClick()
                        CType(lookup.Controls.Find("cmdDeleteRecord", True).Single(), Button).PerformClick()
                        Assert.Equal(third, spread.ActiveSheet.Cells(2, 0).Text)
                        ' Answering No to the save prompt keeps the lookup file unchanged.
                        Answers.Enqueue("No")
                        CType(lookup.Controls.Find("cmdLeave", True).Single(), Button).PerformClick()
                    Next
                End Sub)
        Finally
            For k = 0 To 1
                IO.File.WriteAllBytes(data(k), original(k))
            Next
        End Try
        ' One save prompt per lookup, both shown even though the rows were deleted before leaving.
        Assert.Equal({"Do you want to save modifications?", "Do you want to save modifications?"}, Messages)
    End Sub

    <Fact>
    Public Sub OverlayDesignInMetricFindsTheOverlayThickness()
        ' The overlay project starts the form with a 1.5 in top layer. The 500000 past loads apply
        ' to the existing structure.
        Dim book = NewProject("MechOverlay", overlay:=True)
        Dim f = OpenDesign(book, past:=500000)
        Run(Sub()
                Assert.StartsWith("Overlay Mechanistic", f.Text)
                Assert.Equal("1.5", f.L1ThickTxt.Text)
            End Sub)
        PickDefaultDesign(f)
        Run(Sub()
                f.UnitType1.Checked = True
                f.AnalyzeButton.PerformClick()
            End Sub)
        Assert.Empty(Messages)
        ' The existing structure (layers 2-5) fails in the subbase; 1.5 in of asphalt overlay is
        ' not enough, 2 in (50.8 mm) is.
        Assert.Equal("50.8", CStr(Cell(book, 14, 1)))
        Assert.Equal("All layer damages less than 100%.", Cell(book, 1, 11))
        ' Row 27, column 12 must fall between 71 and 72, under the 100% named in the message.
        Assert.InRange(CDbl(Cell(book, 27, 12)), 71.0, 72.0)
        Assert.True(IO.File.Exists(IO.Path.Combine(Projects, "MechOverlay_Existing.csv")))
        Assert.True(IO.File.Exists(IO.Path.Combine(Projects, "MechOverlay_Overlay.csv")))
    End Sub

    <Fact>
    Public Sub ResponsesViewOpensTheAnalysisFiles()
        Dim book = NewProject("MechView", overlay:=True)
        Dim m = Run(Function() EvroVel.My.MyProject.Forms.Main)
        Run(Sub() m.ViewMechanisticAnalysisOutputToolStripMenuItem.PerformClick())
        ' Before any analysis the menu only gives this message and shows no output window.
        Assert.Equal({"The selected project has not been analyzed yet."}, Messages)
        Assert.False(Run(Function() m.MdiChildren.OfType(Of EvroVel.DetailedMechOutput)().Any(Function(d) d.Visible)))
        ' Few future loads: the existing pavement suffices, and no overlay file is made.
        IO.File.Delete(IO.Path.Combine(Projects, "MechView_Overlay.csv"))
        ' With 10000 loads either way, the analysis reports that the existing pavement is
        ' sufficient.
        Dim f = OpenDesign(book, future:=10000, past:=10000)
        PickDefaultDesign(f)
        Messages.Clear()
        Run(Sub() f.AnalyzeButton.PerformClick())
        Assert.StartsWith("The existing pavement structure is sufficient", Messages.Single())
        Run(Sub() m.ViewMechanisticAnalysisOutputToolStripMenuItem.PerformClick())
        Dim view = Child(Of EvroVel.DetailedMechOutput)("")
        Dim shown = Run(Function()
                            ' An overlay project writes no new-design file, and the overlay file
                            ' was deleted above, so only the existing-structure button stays
                            ' enabled.
                            Assert.False(view.cmdViewNew.Enabled)
                            Assert.False(view.cmdViewOverlay.Enabled)
                            view.cmdViewExisting.PerformClick()
                            ' The output window is found by its title, the CSV file name.
                            Dim win = Application.OpenForms.Cast(Of Form)().Single(Function(w) w.Text = "MechView_Existing.csv")
                            Dim rows = win.Controls.OfType(Of TabControl)().Single().TabPages(0).Controls.OfType(Of DataGridView)().Single().Rows.Count
                            win.Close()
                            Return rows
                        End Function)
        ' The grid shows one row for each line of the existing-structure CSV.
        Assert.Equal(IO.File.ReadAllLines(IO.Path.Combine(Projects, "MechView_Existing.csv")).Length, shown)
    End Sub

End Class
