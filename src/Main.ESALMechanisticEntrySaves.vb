' Copies what the user entered on the traffic (ESAL) and mechanistic design forms into fixed cells
' of the workbook windows' spreadsheet, so the workbook keeps a record of those inputs. Both
' routines scan the MDI children for windows whose caption starts with "Workbook". Each such
' window is treated as a TotalResults, and every one of them receives the same values.
' SaveESALEntry takes its source form as an argument and fills the "ESAL" sheet.
' SaveMechanisticEntry reads from the currently active MDI child and fills the "Mechanistic"
' sheet. Every cell position is a fixed row and column pair, so the sheet layouts and these
' numbers must be changed together.
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Design
Imports FarPoint.Excel
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Linq
Partial Public Class Main
    Inherits Form


#Region "Save Simplistic Entries"

    ''' <summary>
    ''' Writes the entries of an ESALCalculation form into the "ESAL" sheet of every open workbook
    ''' window, then clears the form's ESALDataChanged flag. The form is passed as Object and
    ''' converted to ESALCalculation inside the loop, so a form of another type fails with a cast
    ''' error only once a workbook window has been found. The function returns Nothing on every
    ''' path, so callers get no result from it.
    ''' </summary>
    Public Function SaveESALEntry(ByVal form As Object)
        ' Upper bound for the loop. With no MDI children this is -1 and the body never runs, so
        ' nothing is written and the form's change flag keeps its value.
        Dim ChildCount As Integer = MdiChildren.Count - 1
        Dim i As Integer = 0
        Dim PastCalc As TotalResults
        Dim ESALCalcBase As ESALCalculation
        Dim DesignPeriod As Double
        Dim DesignYrs As Double
        ' Every window whose caption passes the test gets the same values; with two workbooks
        ' open, both are overwritten.
        For i = 0 To ChildCount
            ' Mid returns the whole caption when it is shorter than 8 characters, so a short
            ' caption just fails the match instead of throwing.
            If (Mid(MdiChildren(i).Text, 1, 8) = "Workbook") Then
                ' The child is converted to TotalResults only after the caption test, so the
                ' "Workbook" prefix alone decides which windows are written to.
                PastCalc = MdiChildren(i)
                PastCalc.MdiParent = Me
                ESALCalcBase = form      'Used in calculating traffic data
                If ESALCalcBase.DesignYearTxt.Text <> Nothing And ESALCalcBase.BaseYearTxt.Text <> Nothing Then
                    DesignYrs = Convert.ToDouble(ESALCalcBase.DesignYearTxt.Text) - Convert.ToDouble(ESALCalcBase.BaseYearTxt.Text)
                End If
                If ESALCalcBase.DesignPeriodTxt.Text <> Nothing Then
                    DesignPeriod = Convert.ToDouble(ESALCalcBase.DesignPeriodTxt.Text)
                End If
                ' Column 2 holds the base inputs as raw text with no parsing or checks: design
                ' year, design period and base year in rows 2 to 4, then base AADT and growth rate
                ' in rows 5 and 6.
                PastCalc.FpSpread1.Sheets("ESAL").Cells(2, 2).Text = ESALCalcBase.DesignYearTxt.Text
                ' DesignPeriod is written as a Double turned back into text, so a typed "20.0" is
                ' stored as "20" and an empty box is stored as "0".
                PastCalc.FpSpread1.Sheets("ESAL").Cells(3, 2).Text = DesignPeriod
                PastCalc.FpSpread1.Sheets("ESAL").Cells(4, 2).Text = ESALCalcBase.BaseYearTxt.Text
                ' Row 5 takes the base AADT text exactly as typed, unlike the design period above.
                PastCalc.FpSpread1.Sheets("ESAL").Cells(5, 2).Text = ESALCalcBase.BaseAADTTxt.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(6, 2).Text = ESALCalcBase.GrowRateTxt.Text
                ' Rows 10 to 15 hold the lane percentages, one row per lane from lane 1 to lane 6.
                PastCalc.FpSpread1.Sheets("ESAL").Cells(10, 2).Text = ESALCalcBase.BaseLane1PTxt.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(11, 2).Text = ESALCalcBase.BaseLane2PTxt.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(12, 2).Text = ESALCalcBase.BaseLane3PTxt.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(13, 2).Text = ESALCalcBase.BaseLane4PTxt.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(14, 2).Text = ESALCalcBase.BaseLane5pTxt.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(15, 2).Text = ESALCalcBase.BaseLane6PTxt.Text
                ' Rows 18 to 22 hold the 2- to 6-axle classes, so axle count n maps to row n + 16
                ' (5 axles go in row 21). Load factors go in column 2 and base-year AADT per class
                ' in column 3.
                PastCalc.FpSpread1.Sheets("ESAL").Cells(18, 2).Text = ESALCalcBase.Base2AxlLF.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(19, 2).Text = ESALCalcBase.Base3AxlLF.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(20, 2).Text = ESALCalcBase.Base4AxlLF.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(21, 2).Text = ESALCalcBase.Base5AxlLF.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(22, 2).Text = ESALCalcBase.Base6AxlLF.Text
                'Estimate future ADTT values
                'Base Year
                PastCalc.FpSpread1.Sheets("ESAL").Cells(18, 3).Text = ESALCalcBase.Base2AxlAADT.Text
                ' These share rows with the load factors written above, so each axle class keeps
                ' its factor and its AADT side by side on one row.
                PastCalc.FpSpread1.Sheets("ESAL").Cells(19, 3).Text = ESALCalcBase.Base3AxlAADT.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(20, 3).Text = ESALCalcBase.Base4AxlAADT.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(21, 3).Text = ESALCalcBase.Base5AxlAADT.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(22, 3).Text = ESALCalcBase.Base6AxlAADT.Text

                ' The historic block mirrors the base block five columns to the right, using the
                ' same rows. The historic year goes in row 2 and the back-cast entry in row 4; row
                ' 3 of column 7 is left unwritten here.
                PastCalc.FpSpread1.Sheets("ESAL").Cells(2, 7).Text = ESALCalcBase.HistoricYearTxt.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(4, 7).Text = ESALCalcBase.BackCastTxt.Text
                ' Historic lane percentages use rows 10 to 15, as the base-year lanes do in column
                ' 2.
                PastCalc.FpSpread1.Sheets("ESAL").Cells(10, 7).Text = ESALCalcBase.HistLane1PTxt.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(11, 7).Text = ESALCalcBase.HistLane2PTxt.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(12, 7).Text = ESALCalcBase.HistLane3PTxt.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(13, 7).Text = ESALCalcBase.HistLane4PTxt.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(14, 7).Text = ESALCalcBase.HistLane5PTxt.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(15, 7).Text = ESALCalcBase.HistLane6PTxt.Text
                ' Historic axle-class load factors go in column 7 at rows 18 to 22, using the same
                ' n + 16 row rule as the base year.
                PastCalc.FpSpread1.Sheets("ESAL").Cells(18, 7).Text = ESALCalcBase.Hist2AxlLF.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(19, 7).Text = ESALCalcBase.Hist3AxlLF.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(20, 7).Text = ESALCalcBase.Hist4AxlLF.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(21, 7).Text = ESALCalcBase.Hist5AxlLF.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(22, 7).Text = ESALCalcBase.Hist6AxlLF.Text
                'Historic Year
                PastCalc.FpSpread1.Sheets("ESAL").Cells(18, 8).Text = ESALCalcBase.Hist2AxlAADT.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(19, 8).Text = ESALCalcBase.Hist3AxlAADT.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(20, 8).Text = ESALCalcBase.Hist4AxlAADT.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(21, 8).Text = ESALCalcBase.Hist5AxlAADT.Text
                PastCalc.FpSpread1.Sheets("ESAL").Cells(22, 8).Text = ESALCalcBase.Hist6AxlAADT.Text
                ' This runs only after every cell write for this window has succeeded, so a
                ' conversion error earlier leaves the form still marked as changed. It also runs
                ' once per workbook window, which has the same effect as clearing it once.
                ESALCalcBase.ESALDataChanged = False
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Writes the inputs of the mechanistic design form into the "Mechanistic" sheet of every open
    ''' workbook window. The source is the active MDI child, not a parameter, so a MechanisticDesign
    ''' window must be active when this runs. If a workbook or any other kind of window is active,
    ''' the conversion on the Mech assignment fails. Values are stored through .Value as the form's
    ''' raw text; the one exception is the seasonal percent total, which is computed.
    ''' </summary>
    Private Sub SaveMechanisticEntry()
        Dim ChildCount As Integer = MdiChildren.Count - 1
        Dim i As Integer = 0
        Dim SimpDesign As TotalResults
        Dim Mech As MechanisticDesign
        ' As in SaveESALEntry, every window whose caption starts with "Workbook" receives the same
        ' values.
        For i = 0 To ChildCount
            If (Mid(MdiChildren(i).Text, 1, 8) = "Workbook") Then
                SimpDesign = MdiChildren(i)
                SimpDesign.MdiParent = Me
                ' ActiveMdiChild is read on each pass but does not change during the loop, so
                ' every workbook gets its data from the same form.
                Mech = ActiveMdiChild
                ' Cell (1,1) records the design type as text: "Overlay Design" when the overlay
                ' box is checked, otherwise "New Design".
                If Mech.chkOverlay.Checked = True Then
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(1, 1).Value = "Overlay Design"   'Bool to see overlay
                Else
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(1, 1).Value = "New Design"
                End If
                ' The AADT text goes in (4,1), above the seasonal percentages that use rows 6 to
                ' 10 of the same column.
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(4, 1).Value = Mech.AADTTxt.Text         'AADT Label
                ' Row 10 holds the ESAL totals, with future totals in column 4 and past totals in
                ' column 2. Both are copied as the form displays them, not recomputed.
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(10, 4).Value = Mech.FutureESALs.Text    'Total Future ESAL's 
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(10, 2).Value = Mech.PastESALs.Text    'Total Past ESAL's 
                'Design Factors
                If Mech.UnitType1.Checked = True Then
                    ' When UnitType1 is checked the captions are metric (N, kPa, mm, MPa);
                    ' otherwise they are US customary (lbs, psi, in, Ksi). Only the headers
                    ' change, and the numbers below are copied unchanged, so the captions describe
                    ' whatever units the user typed in.
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(2, 5).Value = "Tire Load (N)"
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(4, 5).Value = "Tire Press. (kPa)"
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(3, 6).Value = "Load Loc (mm)"
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(6, 6).Value = "Eval Loc (mm)"
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(12, 6).Value = "Modulus (MPa)"
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(12, 9).Value = "Stress (kPa)"
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(12, 2).Value = "Coordinate (mm)"
                    ' Cell (1,10) stores the name of the unit system, "Metrics" or "US Customary",
                    ' so the sheet records which set of captions it was written with.
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(1, 10).Value = "Metrics"
                Else
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(2, 5).Value = "Tire Load (lbs)"    'Load lbs.
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(4, 5).Value = "Tire Press. (psi)"
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(3, 6).Value = "Load Loc (in)"
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(6, 6).Value = "Eval Loc (in)"
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(12, 6).Value = "Modulus (Ksi)"
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(12, 9).Value = "Stress (psi)"
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(12, 2).Value = "Coordinate (in)"
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(1, 10).Value = "US Customary"
                End If
                ' Tire load goes in (3,5) and tire pressure in (5,5), each one row below the
                ' caption written for it above.
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(3, 5).Value = Mech.TireLoadTxt.Text      'Load
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(5, 5).Value = Mech.TirePressureTxt.Text  'Tire Pressure
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(2, 9).Value = Mech.DescriptionTxt.Text  'Description
                'Write out Load Location and Evaluation Locations
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(4, 7).Value = Mech.LX_1.Text
                ' Load locations take columns 7 to 12 for points 1 to 6, with X in row 4 and Y in
                ' row 5. Point k sits in column k + 6, so point 4 is in column 10.
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(5, 7).Value = Mech.LY_1.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(4, 8).Value = Mech.LX_2.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(5, 8).Value = Mech.LY_2.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(4, 9).Value = Mech.LX_3.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(5, 9).Value = Mech.LY_3.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(4, 10).Value = Mech.LX_4.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(5, 10).Value = Mech.LY_4.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(4, 11).Value = Mech.LX_5.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(5, 11).Value = Mech.LY_5.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(4, 12).Value = Mech.LX_6.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(5, 12).Value = Mech.LY_6.Text
                'Eval Loc
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(7, 7).Value = Mech.EX_1.Text
                ' Evaluation locations follow the same column pattern as the load locations, with
                ' X in row 7 and Y in row 8.
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(8, 7).Value = Mech.EY_1.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(7, 8).Value = Mech.EX_2.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(8, 8).Value = Mech.EY_2.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(7, 9).Value = Mech.EX_3.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(8, 9).Value = Mech.EY_3.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(7, 10).Value = Mech.EX_4.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(8, 10).Value = Mech.EY_4.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(7, 11).Value = Mech.EX_5.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(8, 11).Value = Mech.EY_5.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(7, 12).Value = Mech.EX_6.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(8, 12).Value = Mech.EY_6.Text
                'Traffic
                'Seasonal Traffic
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(6, 1).Value = Mech.SpringPTxt.Text          'Spring Percent
                ' The seasonal traffic percentages fill rows 6 to 9 of column 1, in spring,
                ' summer, fall, winter order.
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(7, 1).Value = Mech.SummerPTxt.Text          'Summer Percent
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(8, 1).Value = Mech.FallPTxt.Text          'Fall Percent
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(9, 1).Value = Mech.WinterPTxt.Text          'Winter Percent
                ' The total in (10,1) is a number, not text. Val reads the leading digits of each
                ' box and gives 0 for an empty or non-numeric box, so "25", "25", "30" and "" give
                ' 80. Nothing checks that the sum reaches 100.
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(10, 1).Value = Val(Mech.SpringPTxt.Text) _
                + Val(Mech.SummerPTxt.Text) + Val(Mech.FallPTxt.Text) + Val(Mech.WinterPTxt.Text)
                ' Each layer takes a five-row block. Layer n has its thickness caption and value
                ' at row 9 + 5n, in columns 0 and 1, and its name one row below. So layer 3 uses
                ' rows 24 and 25.
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(15, 1).Value = Mech.L1NameTxt.Text  'Layer 1 Name, thickness, and Modulus
                ' Both branches write the same thickness text; only the caption in column 0
                ' changes with the unit system. The same pattern repeats for layers 2 to 5.
                If Mech.UnitType1.Checked = True Then
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(14, 0).Value = "Thickness (mm):"
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(14, 1).Value = Mech.L1ThickTxt.Text    'Layer 1 Thickness
                Else
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(14, 0).Value = "Thickness (in):"
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(14, 1).Value = Mech.L1ThickTxt.Text    'Layer 1 Thickness
                End If

                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(20, 1).Value = Mech.L2NameTxt.Text  'Layer 2 Name, thickness, and Modulus
                If Mech.UnitType1.Checked = True Then
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(19, 0).Value = "Thickness (mm):"
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(19, 1).Value = Mech.L2ThickTxt.Text    'Layer 2 Thickness
                Else
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(19, 0).Value = "Thickness (in):"
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(19, 1).Value = Mech.L2ThickTxt.Text    'Layer 2 Thickness
                End If

                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(25, 1).Value = Mech.L3NameTxt.Text  'Layer 3 Name, thickness, and Modulus
                If Mech.UnitType1.Checked = True Then
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(24, 0).Value = "Thickness (mm):"
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(24, 1).Value = Mech.L3ThickTxt.Text    'Layer 3 Thickness
                Else
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(24, 0).Value = "Thickness (in):"
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(24, 1).Value = Mech.L3ThickTxt.Text    'Layer 3 Thickness
                End If

                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(30, 1).Value = Mech.L4NameTxt.Text  'Layer 4 Name, thickness, and Modulus
                If Mech.UnitType1.Checked = True Then
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(29, 0).Value = "Thickness (mm):"
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(29, 1).Value = Mech.L4ThickTxt.Text    'Layer 4 Thickness
                Else
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(29, 0).Value = "Thickness (in):"
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(29, 1).Value = Mech.L4ThickTxt.Text    'Layer 4 Thickness
                End If

                ' Layer 5 ends the name and thickness blocks at rows 34 and 35, the last rows of
                ' this pattern.
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(35, 1).Value = Mech.L5NameTxt.Text  'Layer 5 Name, thickness, and Modulus
                If Mech.UnitType1.Checked = True Then
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(34, 0).Value = "Thickness (mm):"
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(34, 1).Value = Mech.L5ThickTxt.Text    'Layer 5 Thickness
                Else
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(34, 0).Value = "Thickness (in):"
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(34, 1).Value = Mech.L5ThickTxt.Text    'Layer 5 Thickness
                End If

                ' Only layers 1 to 4 have TAI boxes. When one is checked, its air, asphalt and
                ' density text go in column 4 at rows 8 + 5n to 10 + 5n, and "Yes" goes in column
                ' 1 at row 11 + 5n (rows 13 to 15 and row 16 for layer 1). An unchecked box writes
                ' nothing here, so these cells keep whatever an earlier save left in them.
                If Mech.TAI1CkBx.Checked = True Then
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(13, 4).Value = Mech.A1AirTxt.Text
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(14, 4).Value = Mech.A1AspTxt.Text
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(15, 4).Value = Mech.A1DenTxt.Text
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(16, 1).Value = "Yes"      'Is TAI Used
                    If Mech.UnitType1.Checked = True Then
                        ' Only the density caption depends on the unit system here, kg/m3 or pcf.
                        ' It goes in (15,3), next to the density value in (15,4).
                        SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(15, 3).Value = "Density (kg/m3)"
                    Else
                        SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(15, 3).Value = "Density (pcf)"
                    End If
                Else
                End If
                ' Layer 2 uses the same layout five rows lower: values in rows 18 to 20, "Yes" in
                ' row 21 and the density caption at (20,3).
                If Mech.TAI2CkBx.Checked = True Then
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(18, 4).Value = Mech.A2AirTxt.Text
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(19, 4).Value = Mech.A2AspTxt.Text
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(20, 4).Value = Mech.A2DenTxt.Text
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(21, 1).Value = "Yes"      'Is TAI Used
                    If Mech.UnitType1.Checked = True Then
                        SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(20, 3).Value = "Density (kg/m3)"
                    Else
                        SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(20, 3).Value = "Density (pcf)"
                    End If
                Else
                End If
                If Mech.TAI3CkBx.Checked = True Then
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(23, 4).Value = Mech.A3AirTxt.Text
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(24, 4).Value = Mech.A3AspTxt.Text
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(25, 4).Value = Mech.A3DenTxt.Text
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(26, 1).Value = "Yes"      'Is TAI Used
                    If Mech.UnitType1.Checked = True Then
                        SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(25, 3).Value = "Density (kg/m3)"
                    Else
                        SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(25, 3).Value = "Density (pcf)"
                    End If
                Else
                End If
                If Mech.TAI4CkBx.Checked = True Then
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(28, 4).Value = Mech.A4AirTxt.Text
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(29, 4).Value = Mech.A4AspTxt.Text
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(30, 4).Value = Mech.A4DenTxt.Text
                    SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(31, 1).Value = "Yes"      'Is TAI Used
                    If Mech.UnitType1.Checked = True Then
                        SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(30, 3).Value = "Density (kg/m3)"
                    Else
                        SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(30, 3).Value = "Density (pcf)"
                    End If
                Else
                End If

                '*Layer 1 SAR
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(13, 6).Value = Mech.L1SprMTxt.Text
                ' For layer n the seasonal values start at row 8 + 5n. Column 6 holds the modulus,
                ' under the "Modulus" caption at (12,6), and column 7 holds the percent, in
                ' spring, summer, fall, winter order. So layer 1 uses rows 13 to 16.
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(13, 7).Value = Mech.L1SprPTxt.Text          'Spread L1 Spring Percent
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(14, 6).Value = Mech.L1SumMTxt.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(14, 7).Value = Mech.L1SumPTxt.Text          'Spread L1 Summer Percent
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(15, 6).Value = Mech.L1FallMTxt.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(15, 7).Value = Mech.L1FallPTxt.Text          'Spread L1 Fall Percent
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(16, 6).Value = Mech.L1WinMTxt.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(16, 7).Value = Mech.L1WinPTxt.Text          'Spread L1 Winter Percent
                '*Layer 2 SAR
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(18, 6).Value = Mech.L2SprMTxt.Text
                ' Layer 2's seasonal values fill rows 18 to 21 by the same rule, sharing rows with
                ' its TAI values in column 4.
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(18, 7).Value = Mech.L2SprPTxt.Text          'Spread L2 Spring Percent
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(19, 6).Value = Mech.L2SumMTxt.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(19, 7).Value = Mech.L2SumPTxt.Text          'Spread L2 Summer Percent
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(20, 6).Value = Mech.L2FallMTxt.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(20, 7).Value = Mech.L2FallPTxt.Text          'Spread L2 Fall Percent
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(21, 6).Value = Mech.L2WinMTxt.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(21, 7).Value = Mech.L2WinPTxt.Text          'Spread L2 Winter Percent
                '*Layer 3 SAR
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(23, 6).Value = Mech.L3SprMTxt.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(23, 7).Value = Mech.L3SprPTxt.Text          'Spread L3 Spring Percent
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(24, 6).Value = Mech.L3SumMTxt.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(24, 7).Value = Mech.L3SumPTxt.Text          'Spread L3 Summer Percent
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(25, 6).Value = Mech.L3FallMTxt.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(25, 7).Value = Mech.L3FallPTxt.Text          'Spread L3 Fall Percent
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(26, 6).Value = Mech.L3WinMTxt.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(26, 7).Value = Mech.L3WinPTxt.Text          'Spread L3 Winter Percent
                '*Layer 4 SAR
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(28, 6).Value = Mech.L4SprMTxt.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(28, 7).Value = Mech.L4SprPTxt.Text          'Spread L4 Spring Percent
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(29, 6).Value = Mech.L4SumMTxt.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(29, 7).Value = Mech.L4SumPTxt.Text          'Spread L4 Summer Percent
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(30, 6).Value = Mech.L4FallMTxt.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(30, 7).Value = Mech.L4FallPTxt.Text          'Spread L4 Fall Percent
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(31, 6).Value = Mech.L4WinMTxt.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(31, 7).Value = Mech.L4WinPTxt.Text          'Spread L4 Winter Percent
                '*Layer 5 SAR
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(33, 6).Value = Mech.L5SprMTxt.Text
                ' Layer 5's seasonal block ends at row 36, the highest row index this routine
                ' writes to.
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(33, 7).Value = Mech.L5SprPTxt.Text          'Spread L5 Spring Percent
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(34, 6).Value = Mech.L5SumMTxt.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(34, 7).Value = Mech.L5SumPTxt.Text          'Spread L5 Summer Percent
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(35, 6).Value = Mech.L5FallMTxt.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(35, 7).Value = Mech.L5FallPTxt.Text          'Spread L5 Fall Percent
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(36, 6).Value = Mech.L5WinMTxt.Text
                SimpDesign.FpSpread1.Sheets("Mechanistic").Cells(36, 7).Value = Mech.L5WinPTxt.Text          'Spread L5 Winter Percent

            End If
        Next

    End Sub

#End Region

End Class
