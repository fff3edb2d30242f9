Public Class ExcessFineDesignTests

    ' Opens Modules > Excess Fines Design on a new project whose Excess Fine sheet holds the traffic
    ' of an earlier report (the form's traffic boxes are read-only).
    Private Function OpenForm(ByVal project As String) As EvroVel.ExcessFineDesign
        Dim wb = NewProject(project)
        Run(Sub()
                wb.FpSpread1.Sheets("Excess Fine").Cells(8, 1).Value = "200,000"
                wb.FpSpread1.Sheets("Excess Fine").Cells(9, 1).Value = "1,500"
                EvroVel.My.MyProject.Forms.Main.ExcessFinesDesignToolStripMenuItem.PerformClick()
            End Sub)
        Return Child(Of EvroVel.ExcessFineDesign)("Excess Fine Design")
    End Function

    <Fact>
    Public Sub DesignIsAnalysedReportedAndReopened()
        Dim f = OpenForm("Fines Job")
        Run(Sub()
                f._unitsOption_0.PerformClick()
                f.LayerCombo.SelectedIndex = 1
                f._thick_0.Text = "100" : f._p200_0.Text = "8"
                f._thick_1.Text = "150" : f._p200_1.Text = "10"
                f.Button1.PerformClick()
            End Sub)
        ' Worked by hand from Deflection, EFF, pCritical and SRF (metric, 25 mm steps):
        '  layer 1, 0-100 mm, 8 %: steps at 0, 25, 50, 75 mm, pCritical 6, excess 2^0.8 = 1.74110,
        '    SRF(100) - SRF(0) = 0.29418E-2 - 0.054163 + 0.36419 = 0.31297, so 0.54491
        '  layer 2, 100-250 mm, 10 %: steps at 100, 125, 150, 175, 200, 225 mm
        '    pCritical = 1 / (0.178 - 0.00395 d / 25.4) = 6.1558 6.3067 6.4652 6.6319 6.8075 6.9925
        '    (10 - pCritical)^0.8 = 2.9366 2.8440 2.7459 2.6418 2.5311 2.4130
        '    SRF(d + 25) - SRF(d) = 0.06339 0.05799 0.05288 0.04804 0.04347 0.03919, sum of products 0.82778
        '  rut 1.37269, deflection 1.42 + 0.089 * 1.37269 = 1.54217, cut to 1.542 mm
        ' Pave_Thick at 200 (thousand) ESALs: 725.26 * Sqrt(1 - 0.99912^2) + 47.13 = 77.58 mm, to 12.5 mm: 75.
        ' Base_Table: (75 - 37.5) / 12.5 = 3, designs 37.5 to 75; Marshall 800 lb shown as 363 kg gives
        ' 0.57004, so bases (75 - 37.5) / 0.57004 = 65.8 -> 62.5, 43.9 -> 50, 21.9 -> 25, 0.
        Assert.Equal("1.542  mm", Run(Function() f.DeflectionText.Text))
        Assert.Equal(" 75 mm", Run(Function() f.Thickness.Text))
        Assert.Equal({" 37.5", " 62.5", " 50", " 50", " 62.5", " 25", " 75", " 0"},
                     Run(Function() {f._PaveThick_0, f._BaseThick_0, f._PaveThick_1, f._BaseThick_1, f._PaveThick_2, f._BaseThick_2, f._PaveThick_3, f._BaseThick_3}.Select(Function(t) t.Text).ToArray()))
        Assert.False(Run(Function() f._PaveThick_4.Visible))

        Dim wb = Child(Of EvroVel.TotalResults)("Workbook")
        Run(Sub() f.Button3.PerformClick())
        Dim saved As New EvroVel.TotalResults
        Run(Sub()
                Using file = IO.File.OpenRead(wb.FpSpread1.Sheets("Project Info").Cells(10, 1).Text)
                    saved.FpSpread1.Open(file)
                End Using
            End Sub)
        Dim sheet = saved.FpSpread1.Sheets("Excess Fine")
        Assert.Equal({"Metrics", "2", "1.542  mm", " 75 mm", "363"}, {sheet.Cells(2, 5).Text, sheet.Cells(3, 5).Text, sheet.Cells(7, 5).Text, sheet.Cells(8, 5).Text, sheet.Cells(11, 5).Text})
        Assert.Equal({"2", "150", "10", " 50", " 50"}, Enumerable.Range(0, 6).Where(Function(c) c <> 3).Select(Function(c) sheet.Cells(16, c).Text).ToArray())
        Assert.Equal({" 75", " 0", "", ""}, {sheet.Cells(18, 4).Text, sheet.Cells(18, 5).Text, sheet.Cells(19, 4).Text, sheet.Cells(17, 1).Text})

        Dim shown = Messages.Count
        Run(Sub() EvroVel.My.MyProject.Forms.Main.ExcessFinesDesignToolStripMenuItem.PerformClick())
        Assert.Equal(shown, Messages.Count)
        f = Child(Of EvroVel.ExcessFineDesign)("Excess Fine Design")
        Assert.Equal({"True", "2", "150", "10", "False", "1.542  mm", " 25"},
                     Run(Function() {f._unitsOption_0.Checked.ToString(), f.LayerCombo.Text, f._thick_1.Text, f._p200_1.Text, f._thick_2.Visible.ToString(), f.DeflectionText.Text, f._BaseThick_2.Text}))
        ' Back to Traffic closes the form for the ESAL form, whose next step comes back here.
        Run(Sub() f.cmdBackTraffic.PerformClick())
        Assert.Null(Child(Of EvroVel.ExcessFineDesign)("Excess"))
        Assert.NotNull(Child(Of EvroVel.ESALCalculation)("ESAL"))
    End Sub

    <Fact>
    Public Sub WrongOrEmptyEntriesGetTheFormsMessages()
        Dim f = OpenForm("Fines Entries")
        Run(Sub() f.Button1.PerformClick())
        Assert.Equal("The number of layers is not selected correctly", Messages.Last())
        Run(Sub()
                f.LayerCombo.SelectedIndex = 1
                f._thick_0.Text = "4" : f._p200_0.Text = "8" : f._thick_1.Text = "6"
                f.Button1.PerformClick()
            End Sub)
        Assert.Equal("P200% of the 2nd layer is not entered correctly", Messages.Last())
        Assert.Equal("", Run(Function() f.DeflectionText.Text))
        Assert.Equal({True, True, False}, Run(Function() {f._p200_0.Visible, f._p200_1.Visible, f._p200_2.Visible}))

        ' Layer 2 starts 4 in = 101.6 mm down: Pmax = 0.00001536 * 101.6^2 + 10 = 10.16, rounded 10 %.
        ' 12 % would need Sqrt((12 - 10) / 0.00001536) - 10 = 350.8 mm = 13.8 in, rounded up to 14 in.
        Run(Sub() f._p200_1.Text = "12")
        Assert.Equal("PMax Exceeded!" & vbCr & vbCr & "The minimum depth for 12 % fines is  14 in." & vbCr & vbCr & "Maximum fines  10%", Messages.Last())
        Assert.Equal("10", Run(Function() f._p200_1.Text))

        ' Generate Report with the workbook window closed leaves the form open.
        Run(Sub() Child(Of EvroVel.TotalResults)("Workbook").Close())
        Run(Sub() f.Button3.PerformClick())
        Assert.NotNull(Child(Of EvroVel.ExcessFineDesign)("Excess Fine Design"))
    End Sub

End Class
