Public Class LCCATests

    ''' <summary>Double-clicks the first column of a row of the activity lookup, as the user picks an activity.</summary>
    Private Shared Sub PickActivity(ByVal row As Integer)
        DoubleClickRow(Lookup().FpSpread1, row)
    End Sub

    Private Const Hidden As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    ''' <summary>The open activity lookup (on the UI thread).</summary>
    Private Shared Function Lookup() As EvroVel.SelectActivity
        Return EvroVel.My.MyProject.Forms.Main.MdiChildren.OfType(Of EvroVel.SelectActivity)().Last()
    End Function

    ''' <summary>Closes the workbook, opens the project file again and opens Modules > Life Cycle Cost Analysis.</summary>
    Private Shared Function Reopen(ByVal book As EvroVel.TotalResults, ByVal file As String) As EvroVel.LCCACalc2
        Run(Sub()
                book.Close()
                Answers.Enqueue(file)
                Dim m = EvroVel.My.MyProject.Forms.Main
                m.OpenToolStripMenuItem.PerformClick()
                m.LifeCycleCostAnalysisToolStripMenuItem.PerformClick()
            End Sub)
        Return Child(Of EvroVel.LCCACalc2)("LCCA")
    End Function

    ''' <summary>Opens Modules > Life Cycle Cost Analysis on a new project and types the project entries.</summary>
    Private Shared Function OpenFilled() As EvroVel.LCCACalc2
        NewProject("Lcca")
        Run(Sub() EvroVel.My.MyProject.Forms.Main.LifeCycleCostAnalysisToolStripMenuItem.PerformClick())
        Dim lcca = Child(Of EvroVel.LCCACalc2)("LCCA")
        Run(Sub()
                lcca.txtProjLength.Text = "2"
                lcca.txtNoLanes.Text = "2"
                lcca.txtAnaPer.Text = "25"
                lcca.txtStartYear.Text = "2025"
                lcca.txtAADT.Text = "10000"
                lcca.txtTrafficGrowth.Text = "2"
                lcca.txtDR.Text = "4"
            End Sub)
        Return lcca
    End Function

    ''' <summary>Adds a scenario, types its activities (name, life, agency cost, days, maintenance) into the grid and computes its PV.</summary>
    Private Shared Sub TypeScenario(ByVal lcca As EvroVel.LCCACalc2, ByVal ParamArray activities As String()())
        lcca.cmdAddScenario.PerformClick()
        For Each a In activities
            Dim r = lcca.DataGridView1.Rows(lcca.DataGridView1.Rows.Add())
            r.Cells(0).Value = a(0) : r.Cells(2).Value = a(1) : r.Cells(3).Value = a(2) : r.Cells(7).Value = a(3) : r.Cells(9).Value = a(4)
        Next
        lcca.cmdComputePV.PerformClick()
    End Sub

    <Fact>
    Public Sub TwoScenariosGivePresentWorthOnTheLCCASheetAndComeBackOnReopen()
        Dim lcca = OpenFilled()
        Dim m = Run(Function() EvroVel.My.MyProject.Forms.Main)
        Dim book = Child(Of EvroVel.TotalResults)("Workbook")
        Dim file As String = Run(Function() book.FpSpread1.Sheets("Project Info").Cells(10, 1).Text)
        Dim pv1 As String = Nothing
        Run(Sub()
                ' Scenario 1: New Construction and the 2 in. overlay, picked from Data\SelectActivity.xml.
                lcca.cmdAddScenario.PerformClick()
                lcca.cmdSelect.PerformClick()
                PickActivity(1)
                lcca.cmdSelect.PerformClick()
                PickActivity(2)
                pv1 = lcca.txtScenarioPV.Text
                ' Scenario 2: two activities typed into the grid.
                TypeScenario(lcca, {"Reconstruction", "20", "1200000", "15", "2000"}, {"Chip Seal", "8", "50000", "2", "1000"})
            End Sub)
        ' Worked out by hand from Calculate_Scenario_PV and EstUserCosts for scenario 1 (Rural/Day:
        ' coefficient 378.9, power -0.692; 2 miles x 2 lanes = 4 lane miles; r = 0.04; g = 0.02):
        '   2 ^ -0.692 = 0.618995
        '   New Construction, 2025, 20 yrs: user = 378.9 * 0.618995 * (10000 / 1000) * 4 * (20 * 4) = 750,519.2
        '     PV = 1,500,000 * 4 + 750,519.2 + 2,000 * 4 * (1 - 1.04 ^ -20) / 0.04 (= 108,722.6) = 6,859,241.8
        '   2 in. AC Overlay, 2045 (2025 + 20), 10 yrs: AADT = 10000 * 1.02 ^ 20 = 14,859.5
        '     user = 378.9 * 0.618995 * 14.8595 * 4 * (3 * 4) = 167,284.8
        '     PV = (150,000 * 4 + 167,284.8) / 1.04 ^ 20 (= 2.191123) = 350,178.8
        '        + 1,500 * 4 * ((1 - 1.04 ^ -30) - (1 - 1.04 ^ -20)) / 0.04 = 6,000 * (17.292033 - 13.590326) = 22,210.2
        '        = 372,389.0
        '   Salvage, 2050 (2025 + 25): life left 10 - (2050 - 2045) = 5, cost -150,000 * 5 / 10 = -75,000
        '     PV = -75,000 * 4 / 1.04 ^ 25 (= 2.665836) = -112,535.0
        '   Scenario 1 present worth = 6,859,241.8 + 372,389.0 - 112,535.0 = 7,119,095.8
        Assert.InRange(CDbl(pv1), 7119090.0, 7119100.0)
        Run(Sub() lcca.cmdRunLCCA.PerformClick())
        Dim sheet = Run(Function() book.FpSpread1.Sheets("LCCA"))
        Dim pv2 As String = Run(Function() lcca.txtScenarioPV.Text)
        ' Summary: two rows below SUMMARY, ranked cheapest first; details four rows below DETAILED CALCULATIONS.
        Run(Sub()
                Assert.Equal("SUMMARY", sheet.Cells(4, 0).Value)
                Assert.Equal("DETAILED CALCULATIONS", sheet.Cells(10, 0).Value)
                Assert.Equal("Present", sheet.Cells(12, 10).Value)
                Assert.Equal(2, CInt(sheet.Cells(6, 0).Value))
                Assert.Equal(pv2, sheet.Cells(6, 1).Text)
                Assert.Equal(1, CInt(sheet.Cells(7, 0).Value))
                Assert.InRange(CDbl(sheet.Cells(7, 1).Text), 7119090.0, 7119100.0)
                Assert.Equal("New Construction", sheet.Cells(14, 1).Value)
                Assert.Equal("Salvage", sheet.Cells(16, 1).Value)
                Assert.Equal("Reconstruction", sheet.Cells(18, 1).Value)
                Assert.Equal("Salvage", sheet.Cells(20, 1).Value)
                Assert.Same(book, m.ActiveMdiChild)
                Assert.Equal(4, book.FpSpread1.ActiveSheetIndex)
            End Sub)
        ' Reopened from the saved file (File > Open also shows Project Info), the LCCA form brings
        ' both scenarios back; Save and Close with Project Info open keeps length and lanes.
        lcca = Reopen(book, file)
        book = Child(Of EvroVel.TotalResults)("Workbook")
        Run(Sub()
                Assert.Equal(2, lcca.CBScenario.Items.Count)
                Assert.Equal("25", lcca.txtAnaPer.Text)
                Assert.InRange(CDbl(lcca.txtScenarioPV.Text), 7119090.0, 7119100.0)
                lcca.CBScenario.SelectedIndex = 1
                Assert.Equal(pv2, lcca.txtScenarioPV.Text)
                Assert.Equal("Chip Seal", lcca.DataGridView1.Rows(1).Cells(0).Value)
                lcca.cmdSave.PerformClick()
                Assert.Equal("2", book.FpSpread1.Sheets("LCCA").Cells(1, 5).Text)
                Assert.Equal("2", book.FpSpread1.Sheets("LCCA").Cells(2, 5).Text)
                ' Project Info's LCCA button opens the form with the project number just typed there.
                Dim info = m.MdiChildren.OfType(Of EvroVel.BasicProjectData)().Last()
                info.ProjectNumberTxt.Text = "P-200"
                info.cmdLCCA.PerformClick()
            End Sub)
        lcca = Child(Of EvroVel.LCCACalc2)("LCCA")
        Assert.Equal("P-200", Run(Function() lcca.txtProjNo.Text))
        ' Only the open command's notice was shown.
        Assert.Equal({"Information"}, Messages)
    End Sub

    <Fact>
    Public Sub DeletingAScenarioMovesTheNextOneDownWithAllItsActivities()
        Dim lcca = OpenFilled()
        Dim book = Child(Of EvroVel.TotalResults)("Workbook")
        Dim names = Function() lcca.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)).Where(Function(t) t IsNot Nothing).ToArray()
        Run(Sub()
                TypeScenario(lcca, {"Reconstruction", "20", "1200000", "15", "2000"})
                TypeScenario(lcca, {"Reconstruction", "20", "1200000", "15", "2000"}, {"Chip Seal", "8", "50000", "2", "1000"})
                Dim pv2 As String = lcca.txtScenarioPV.Text
                TypeScenario(lcca, {"Mill and Fill", "30", "400000", "5", "500"})
                lcca.CBScenario.SelectedIndex = 0
                lcca.cmdDeleteScenario.PerformClick()
                Assert.Equal("2", lcca.txtProjectScenarios.Text)
                Assert.Equal({"Reconstruction", "Chip Seal", "Salvage"}, names())
                Assert.Equal(pv2, lcca.txtScenarioPV.Text)
                ' The freed last slot holds nothing when a scenario is added again.
                lcca.cmdAddScenario.PerformClick()
                Assert.Empty(names())
                ' Deleting the last scenario selects the new last one, and an edit there reaches the report.
                lcca.cmdDeleteScenario.PerformClick()
                Assert.Equal(2, CInt(lcca.CBScenario.SelectedItem))
                Assert.Equal({"Mill and Fill", "Salvage"}, names())
                lcca.DataGridView1.Rows(0).Cells(3).Value = "300000"
                lcca.cmdComputePV.PerformClick()
                lcca.cmdRunLCCA.PerformClick()
                Assert.Equal({"Mill and Fill", "1,200,000"}, {book.FpSpread1.Sheets("LCCA").Cells(18, 1).Text, book.FpSpread1.Sheets("LCCA").Cells(18, 4).Text})
            End Sub)
    End Sub

    <Fact>
    Public Sub EqualTotalsGetRanksInTurnAndALifeEndingBeforeThePeriodLeavesNoSalvage()
        Dim lcca = OpenFilled()
        Dim sheet = Run(Function() Child(Of EvroVel.TotalResults)("Workbook").FpSpread1.Sheets("LCCA"))
        Run(Sub()
                ' Reconstruction in 2025 with a 20-year life ends five years before 2050.
                TypeScenario(lcca, {"Reconstruction", "20", "1200000", "15", "2000"})
                Assert.Equal({"Salvage", "0", "0"}, {lcca.DataGridView1.Rows(1).Cells(0).Value, CStr(lcca.DataGridView1.Rows(1).Cells(2).Value), CStr(CDbl(lcca.DataGridView1.Rows(1).Cells(3).Value))})
                TypeScenario(lcca, {"Mill and Fill", "30", "400000", "5", "500"})
                TypeScenario(lcca, {"Mill and Fill", "30", "400000", "5", "500"})
            End Sub)
        For Each command As String In {"Run LCCA", "Save"}
            Run(Sub()
                    If command = "Save" Then lcca.cmdSave.PerformClick() Else lcca.cmdRunLCCA.PerformClick()
                    Assert.Equal({"2", "1", "3", "2", "1", "3"}, {sheet.Cells(6, 0).Text, sheet.Cells(6, 2).Text, sheet.Cells(7, 0).Text, sheet.Cells(7, 2).Text, sheet.Cells(8, 0).Text, sheet.Cells(8, 2).Text})
                End Sub)
        Next
    End Sub

    <Fact>
    Public Sub AScenarioWhoseStepsEndBeforeSalvageShowsNoRemainingLife()
        Dim lcca = OpenFilled()
        Dim sheet = Run(Function() Child(Of EvroVel.TotalResults)("Workbook").FpSpread1.Sheets("LCCA"))
        Run(Sub()
                ' Mill and Fill in 2025 with a 30-year life leaves 5 years at 2050.
                TypeScenario(lcca, {"Mill and Fill", "30", "400000", "5", "500"})
                ' A step that costs nothing has a present worth of 0, which ends the list before Salvage.
                TypeScenario(lcca, {"Reconstruction", "20", "1200000", "15", "2000"}, {"Do Nothing", "8", "0", "0", "0"})
            End Sub)
        For Each command As String In {"Run LCCA", "Save"}
            Run(Sub()
                    If command = "Save" Then lcca.cmdSave.PerformClick() Else lcca.cmdRunLCCA.PerformClick()
                    Dim life = Function(scenario As String) If(sheet.Cells(6, 0).Text = scenario, sheet.Cells(6, 3).Text, sheet.Cells(7, 3).Text)
                    Assert.Equal({"5", "0"}, {life("1"), life("2")})
                End Sub)
        Next
    End Sub

    <Fact>
    Public Sub EmptyOrNonNumericEntriesGetTheCodesMessages()
        Dim lcca = OpenFilled()
        Run(Sub()
                ' Only_Numbers lets digits and one point into the project fields, not letters.
                Dim keyPress = GetType(Control).GetMethod("OnKeyPress", Hidden)
                lcca.txtAADT.Text = ""
                For Each c As Char In "x5.a.5"
                    Dim e As New KeyPressEventArgs(c)
                    keyPress.Invoke(lcca.txtAADT, {e})
                    If Not e.Handled Then lcca.txtAADT.AppendText(c)
                Next
                Assert.Equal("5.5", lcca.txtAADT.Text)
                lcca.cmdSelect.PerformClick()
                lcca.txtAADT.Text = ""
                lcca.cmdAddScenario.PerformClick()
                lcca.cmdRunLCCA.PerformClick()
                lcca.cmdSave.PerformClick()
            End Sub)
        Assert.Equal({"One Scenario must be selected first.",
                      "All inputs in Project Information must be completed.",
                      "All inputs in Project Information must be completed before analysis is performed.",
                      "All inputs in Project Information must be completed before the project is saved."}, Messages)
    End Sub

    <Fact>
    Public Sub AnActivityTypedIntoTheLookupIsThereWhenReopenedAndDeleteRemovesIt()
        Dim data As String = IO.Path.Combine(Application.StartupPath, "Data", "SelectActivity.xml")
        Dim original As Byte() = IO.File.ReadAllBytes(data)
        Dim lcca = OpenFilled()
        Try
            Run(Sub()
                    lcca.cmdAddScenario.PerformClick()
                    lcca.cmdSelect.PerformClick()
                    Dim column As Integer = 0
                    For Each v In {"Crack Seal", "LM", "Crack Sealing", "20000", "5", "1", "500"}
                        Lookup().FpSpread1.Sheets(0).Cells(5, column).Text = v
                        column += 1
                    Next
                    Lookup().cmdSaveModifications.PerformClick()
                    Lookup().cmdLeave.PerformClick()
                    lcca.cmdSelect.PerformClick()
                    PickActivity(5)
                    Assert.Equal("Crack Sealing", lcca.DataGridView1.Rows(0).Cells(0).Value)
                    ' The row is chosen with the arrow keys, removed, and the library saved.
                    lcca.cmdSelect.PerformClick()
                    For k = 1 To 5
                        GetType(Control).GetMethod("OnKeyDown", Hidden).Invoke(Lookup().FpSpread1, {New KeyEventArgs(Keys.Down)})
                    Next
                    Lookup().cmdDeleteRecord.PerformClick()
                    ' A second Delete without a new selection removes nothing more.
                    Lookup().cmdDeleteRecord.PerformClick()
                    Lookup().cmdSaveModifications.PerformClick()
                    Lookup().cmdLeave.PerformClick()
                    lcca.cmdSelect.PerformClick()
                    Assert.Equal("Reconstruction", Lookup().FpSpread1.Sheets(0).Cells(4, 0).Text)
                    Assert.Equal("", Lookup().FpSpread1.Sheets(0).Cells(5, 0).Text)
                    Assert.Equal(24, Lookup().FpSpread1.Sheets(0).RowCount)
                End Sub)
        Finally
            IO.File.WriteAllBytes(data, original)
        End Try
        ' Leaving after a delete asks whether to save, even when saved already.
        Assert.Equal({"Do you want to save modifications?"}, Messages)
    End Sub

End Class
