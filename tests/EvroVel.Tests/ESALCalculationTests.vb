''' <summary>
''' Drives the ESAL Calculation window from the main menu, types entries into its boxes and clicks
''' Button1, then checks the totals on the form and on the workbook's ESAL sheet. The first test
''' saves with the toolbar, reopens the project file and expects the entries and totals to come back
''' on a freshly opened form. The second test submits faulty entries step by step and expects one
''' message per failed click, in order. Each test opens a project with NewProject before OpenESAL.
''' </summary>
Public Class ESALCalculationTests

    ''' <summary>Opens Modules > ESAL Calculation in computed mode, as a fresh session does.</summary>
    Private Function OpenESAL() As EvroVel.ESALCalculation
        Run(Sub()
                ' The global flag is reset before every open, so a manual mode left by an earlier
                ' test cannot carry over.
                EvroVel.gblManualESAL = False
                EvroVel.My.MyProject.Forms.Main.ESALCalculationToolStripMenuItem.PerformClick()
            End Sub)
        Return Child(Of EvroVel.ESALCalculation)("ESAL Calculation")
    End Function

    <Fact>
    Public Sub CalculatesDesignAndHistoricESALsSavesAndReopens()
        Dim book = NewProject("Esal Road", overlay:=True)
        ' Cell (10, 1) of Project Info holds the project's file path, kept here so the same file
        ' can be reopened after the save.
        Dim path As String = Run(Function() book.FpSpread1.Sheets("Project Info").Cells(10, 1).Text)
        Dim f = OpenESAL()
        Run(Sub()
                ' Empty workbook: the load factors get the form's defaults.
                Assert.Equal({"0.5", "0.85", "1.2", "1.55", "2.24"}, {f.Base2AxlLF.Text, f.Base3AxlLF.Text, f.Base4AxlLF.Text, f.Base5AxlLF.Text, f.Base6AxlLF.Text})
                f.DesignPeriodTxt.Text = "20"
                f.DesignYearTxt.Text = "2020"
                f.BaseYearTxt.Text = "2015"
                f.BaseAADTTxt.Text = "10000"
                f.GrowRateTxt.Text = "2"
                ' The two lane shares add up to 100; the larger, 60 %, is the one the hand check
                ' uses for trucks.
                f.BaseLane1PTxt.Text = "60"
                f.BaseLane2PTxt.Text = "40"
                f.Base2AxlAADT.Text = "5"
                f.Base3AxlAADT.Text = "3"
                f.Base4AxlAADT.Text = "2"
                f.Base5AxlAADT.Text = "1"
                ' 2005 is 15 years before the design year 2020, which gives the exponent 15 in the
                ' historic figures.
                f.HistoricYearTxt.Text = "2005"
                f.BackCastTxt.Text = "1.5"
                f.HistLane1PTxt.Text = "55"
                f.HistLane2PTxt.Text = "45"
                f.Hist2AxlAADT.Text = "4"
                f.Hist3AxlAADT.Text = "2"
                f.Button1.PerformClick()
            End Sub)
        ' By hand. Design year AADT = 10,000 x 1.02^5 = 11,040.81; trucks = round(60% (largest
        ' lane) x 11,040.81) = 6,624. Per class, 6,624 x % x LF x 3.65: 5 x 0.5 -> 60,444;
        ' 3 x 0.85 -> 61,652.88 = 61,653; 2 x 1.2 -> 58,026.24 = 58,026; 1 x 1.55 -> 37,475.28
        ' = 37,475; first year 217,598. Design ESALs = 217,598 x (1.02^20 - 1) / 0.02
        ' = 217,598 x 24.29737 = 5,287,059.1.
        ' Historic: 11,040.81 / 1.015^15 = 8,831.01 -> 8,831; trucks = round(55% x 8,831)
        ' = 4,857. 4 x 0.5 -> 35,456.1 = 35,456; 2 x 0.85 -> 30,137.685 = 30,138; first year
        ' 65,594. Historic ESALs = 65,594 x (1.015^15 - 1) / 0.015 = 65,594 x 16.68214
        ' = 1,094,248.1.
        Assert.Equal("5,287,059", Run(Function() f.DesignESALTxt.Text))
        Assert.Equal("1,094,248", Run(Function() f.HistoricESALTxt.Text))
        ' The sheet keeps the design-lane trucks in row 24 and the design ESALs in row 25, both in
        ' column 2.
        Assert.Equal("6,624", Run(Function() book.FpSpread1.Sheets("ESAL").Cells(24, 2).Text))
        Assert.Equal("5,287,059", Run(Function() book.FpSpread1.Sheets("ESAL").Cells(25, 2).Text))
        ' Valid entries are expected to raise no message at all.
        Assert.Empty(Messages)

        ' Toolbar "Save File", then the project is opened again from its file.
        Run(Sub() EvroVel.My.MyProject.Forms.Main.ToolStripButton3.PerformClick())
        OpenExisting(path)
        f = OpenESAL()
        Run(Sub()
                ' The reopened form reads only a sample of its boxes back from the saved workbook.
                Assert.Equal({"20", "2020", "2015", "60", "40", "5", "2005", "55", "4"}, {f.DesignPeriodTxt.Text, f.DesignYearTxt.Text, f.BaseYearTxt.Text, f.BaseLane1PTxt.Text, f.BaseLane2PTxt.Text, f.Base2AxlAADT.Text, f.HistoricYearTxt.Text, f.HistLane1PTxt.Text, f.Hist2AxlAADT.Text})
                Assert.Equal("5,287,059", f.DesignESALTxt.Text)
                Assert.Equal("1,094,248", f.HistoricESALTxt.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub WrongOrEmptyEntriesGetTheFormsMessagesAndNoResult()
        NewProject("Esal Checks")
        Dim f = OpenESAL()
        Run(Sub()
                f.DesignPeriodTxt.Text = "20"
                f.DesignYearTxt.Text = "2020"
                f.BaseYearTxt.Text = "2015"
                f.GrowRateTxt.Text = "2"
                f.BaseLane1PTxt.Text = "60"
                ' 60 + 30 = 90, so the lane check is set to fail once the AADT is present.
                f.BaseLane2PTxt.Text = "30"
                f.Base2AxlAADT.Text = "5"
                ' Base AADT is still empty, so this click stops at the first message.
                f.Button1.PerformClick()
                f.BaseAADTTxt.Text = "10000"
                ' With AADT filled, the second click reaches the lane-sum check, which shows that
                ' AADT is checked first.
                f.Button1.PerformClick()
                Assert.Equal("", f.DesignESALTxt.Text)
                ' Manual mode with the typed total left empty.
                f.cmdManualESAL.PerformClick()
                ' Next step with the manual total empty must warn and keep the form open.
                f.cmdNextStep.PerformClick()
                Assert.False(f.IsDisposed)
                f.cmdManualESAL.PerformClick()
            End Sub)
        ' Exactly three messages are expected, one for each failed step, in the order the clicks
        ' were made.
        Assert.Equal({"Base year AADT is not entered correctly",
                      "The sum of percentage base year AADT of all lanes must be 100.",
                      "Manual ESALs is not entered correctly."}, Messages)
    End Sub

End Class
