Imports FarPoint.Win.Chart
Imports FarPoint.Win.Spread.Model
Partial Public Class LifeCycleCost
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the user cost as an untyped Object holding a Single. Cost = rate × (AADT / 1000) ×
    ''' miles × days × lanes. For example, rural day over 30 miles with AADT 10000, 5 days and 2
    ''' lanes gives 60.2 × 10 × 30 × 5 × 2 = 180600.
    ''' </summary>
    Public Function CalculateUserCost(ByVal daynight As String, ByVal numday As Integer, ByVal numyears As Integer)
        'This function calculates the user cost at each year by using equations
        Dim RTASqFt As Single
        Dim UserCost As Single
        ' Empty or non-numeric text throws a FormatException here and at the AADT line. An
        ' unselected combo converts to 0, which makes the cost 0.
        Dim ProjMiles As Single = Convert.ToSingle(ProjMileTxt.Text)
        Dim NumLanes As Single
        Dim AADTGrowth As Single
        Dim AADT As Single
        NumLanes = Convert.ToSingle(LanesCombo.SelectedItem)
        AADTGrowth = Convert.ToSingle(AADTGrowthCombo.SelectedItem)
        'the LCAADT textbox contains a value that was copied from the AADT value from the initialization their is an option to change
        'the amount in the LCC program and it will calculate the user cost at that point instead of the projects design AADT
        AADT = Convert.ToSingle(LCAADTTxt.Text) * (1 + AADTGrowth / 100) ^ numyears
        ' Projects of 24 miles or more and of 0.25 miles or less use fixed rates. Lengths in
        ' between use a quartic in project miles.
        If (ProjMiles >= 24) Then
            If (RuralButton.Checked = True) Then
                ' The check is case-sensitive, and any value other than "Day" takes the night
                ' rate.
                If (daynight = "Day") Then
                    RTASqFt = 60.2
                    UserCost = (RTASqFt * (AADT / 1000) * ProjMiles * numday * NumLanes)
                Else
                    RTASqFt = 14.7
                    UserCost = (RTASqFt * (AADT / 1000) * ProjMiles * numday * NumLanes)
                End If
            Else
                If (daynight = "Day") Then
                    RTASqFt = 100.8
                    UserCost = (RTASqFt * (AADT / 1000) * ProjMiles * numday * NumLanes)
                Else
                    RTASqFt = 45.0
                    UserCost = (RTASqFt * (AADT / 1000) * ProjMiles * numday * NumLanes)
                End If
            End If
        ElseIf (ProjMiles <= 0.25) Then
            If (RuralButton.Checked = True) Then
                If (daynight = "Day") Then
                    RTASqFt = 331.5
                    UserCost = (RTASqFt * (AADT / 1000) * ProjMiles * numday * NumLanes)
                Else
                    RTASqFt = 133.5
                    UserCost = (RTASqFt * (AADT / 1000) * ProjMiles * numday * NumLanes)
                End If
            Else
                If (daynight = "Day") Then
                    RTASqFt = 600
                    UserCost = (RTASqFt * (AADT / 1000) * ProjMiles * numday * NumLanes)
                Else
                    RTASqFt = 209.1
                    UserCost = (RTASqFt * (AADT / 1000) * ProjMiles * numday * NumLanes)
                End If
            End If
        Else
            If (RuralButton.Checked = True) Then
                If (daynight = "Day") Then
                    ' At 1 mile this rural day curve gives about 282.17.
                    RTASqFt = 0.0047 * (ProjMiles) ^ 4 - 0.307 * (ProjMiles) ^ 3 + _
                                7.2593 * (ProjMiles) ^ 2 - 74.424 * ProjMiles + 349.64
                    UserCost = (RTASqFt * (AADT / 1000) * ProjMiles * numday * NumLanes)
                Else
                    RTASqFt = 0.0025 * (ProjMiles) ^ 4 - 0.151 * (ProjMiles) ^ 3 + _
                               3.2753 * (ProjMiles) ^ 2 - 31.462 * ProjMiles + 141.16
                    UserCost = (RTASqFt * (AADT / 1000) * ProjMiles * numday * NumLanes)
                End If
            Else
                If (daynight = "Day") Then
                    RTASqFt = 0.0074 * (ProjMiles) ^ 4 - 0.4817 * (ProjMiles) ^ 3 + _
                               11.208 * (ProjMiles) ^ 2 - 115.79 * ProjMiles + 627.85
                    UserCost = (RTASqFt * (AADT / 1000) * ProjMiles * numday * NumLanes)

                Else
                    RTASqFt = 0.0026 * (ProjMiles) ^ 4 - 0.1721 * (ProjMiles) ^ 3 + _
                               4.0692 * (ProjMiles) ^ 2 - 41.903 * ProjMiles + 219.3
                    UserCost = (RTASqFt * (AADT / 1000) * ProjMiles * numday * NumLanes)
                End If
            End If
        End If
        CalculateUserCost = UserCost
    End Function

    Public Function DrawCFDChart()
        'This function draws a cash flow diagram based on the information provided
        'from the initialization form and the cost and discount rate calculations
        'The incremental bar graph is drawn at the end of the program

        Dim partialsheet As Integer
        Dim sheet As Integer
        Dim spacing As Integer
        Dim i, k, h, j As Integer
        Dim numalts As Single
        Dim period As Integer

        ' Clears values left from an earlier draw before the sheet is refilled.
        FpSpread1.Sheets("Cash Flow").ClearRange(0, 0, 100, 100, False)
        partialsheet = FpSpread1.Sheets("Cash Flow").Charts.Count
        ' Clear all charts off the sheet because some of the charts are reused and
        ' thats what creates the overlapping of chart lines
        If partialsheet > 0 Then
            ' The count is taken before the loop and index 0 is always removed, because the
            ' collection shifts after each removal.
            For i = 0 To partialsheet - 1
                FpSpread1.Sheets("Cash Flow").Charts.Remove(FpSpread1.Sheets("Cash Flow").Charts(0))
            Next i
        End If

        period = Convert.ToInt32(PeriodCombo.SelectedItem)
        ' Each alternative uses three columns from sheet × 3: year, agency cost and user cost. Row
        ' 0 holds headers, rows 1 to period hold years 0 to period − 1, and row period + 1 holds
        ' salvage.
        numalts = Convert.ToInt32(NumAltCombo.SelectedItem)
        ' numalts is used a few times below so a single conversion 
        ' is done ahead of time 
        For sheet = 0 To (numalts - 1) ' one for each alternative

            FpSpread1.Sheets("Cash Flow").Cells(0, (sheet * 3)).Value = "Alternative " & (sheet + 1)

            FpSpread1.Sheets("Cash Flow").Cells(0, (sheet * 3) + 1).Value = "Agency Cost"

            FpSpread1.Sheets("Cash Flow").Cells(0, (sheet * 3) + 2).Value = "User Cost"

            For partialsheet = 1 To period  ' value is the period
                'fills in the year column
                FpSpread1.Sheets("Cash Flow").Cells(partialsheet, (sheet * 3)).Value = partialsheet - 1
                'fills in the agency and user cost values for each alternative
                If System.Convert.ToDouble(FpSpread1.Sheets(sheet).Cells(partialsheet + 2, 10).Value) = 0 Then
                    FpSpread1.Sheets("Cash Flow").ClearRange(partialsheet, (sheet * 3) + 1, 1, 2, False)
                    FpSpread1.Sheets("Cash Flow").ClearRange(partialsheet, (sheet * 3) + 2, 1, 2, False)
                Else
                    FpSpread1.Sheets("Cash Flow").Cells(partialsheet, (sheet * 3) + 1).Value = _
                        Format(System.Convert.ToDouble(FpSpread1.Sheets(sheet).Cells(partialsheet + 2, 8).Value), "#,0.")
                    FpSpread1.Sheets("Cash Flow").Cells(partialsheet, (sheet * 3) + 2).Value = _
                        Format(System.Convert.ToDouble(FpSpread1.Sheets(sheet).Cells(partialsheet + 2, 9).Value), "#,0.")
                    'sets the column width to the width that is needed by the column to fit and be viewed properly
                    spacing = FpSpread1.Sheets("Cash Flow").Columns(((sheet * 3) + 1)).GetPreferredWidth
                    FpSpread1.Sheets("Cash Flow").Columns(((sheet * 3) + 1)).Width = spacing
                End If
            Next partialsheet
            'this puts the salvage values in the last column for each cash flow diagram   
            FpSpread1.Sheets("Cash Flow").Cells(period + 1, (sheet * 3)).Value = period & "s"
            'this gets the salvage value from each alternative form
            If sheet = 0 Then
                FpSpread1.Sheets("Cash Flow").Cells(period + 1, (sheet * 3) + 1).Value = _
                    Format(Convert.ToSingle(SavageTxt1.Text) * -1, "#,0.")
            ElseIf sheet = 1 Then
                FpSpread1.Sheets("Cash Flow").Cells(period + 1, (sheet * 3) + 1).Value = _
                    Format(Convert.ToSingle(SavageTxt2.Text) * -1, "#,0.")
            ElseIf sheet = 2 Then
                FpSpread1.Sheets("Cash Flow").Cells(period + 1, (sheet * 3) + 1).Value = _
                    Format(Convert.ToSingle(SavageTxt3.Text) * -1, "#,0.")
            ElseIf sheet = 3 Then
                FpSpread1.Sheets("Cash Flow").Cells(period + 1, (sheet * 3) + 1).Value = _
                    Format(Convert.ToSingle(SavageTxt4.Text) * -1, "#,0.")
            ElseIf sheet = 4 Then
                FpSpread1.Sheets("Cash Flow").Cells(period + 1, (sheet * 3) + 1).Value = _
                  Format(Convert.ToSingle(SavageTxt5.Text) * -1, "#,0.")
            End If
        Next sheet

        For j = 0 To (numalts - 1)
            ' one for each alternative
            Dim Label As LabelArea
            Label = New LabelArea
            Dim ChartModel1 As ChartModel
            ChartModel1 = New ChartModel

            Label.Text = "Alternative " & (j + 1)
            ' This sets the bar chart for cash flows.  Only three columns are added 
            ' to this chartarea.
            Dim CellRange1 As CellRange
            ' Covers the header row through the salvage row (period + 2 rows) and the three
            ' columns of alternative j.
            CellRange1 = New CellRange(0, 3 * j, period + 2, 3)
            ' The size value 400 + 100 × (period / 5) grows with the period, so 20 years gives
            ' 800. Each chart is placed 450 further along per alternative index.
            FpSpread1.Sheets("Cash Flow").AddChart(CellRange1, GetType(StackedBarSeries), (400 + 100 * (period / 5)), 400, (numalts * 250), (20 + 450 * j))
            ' Index j points at the chart just added only because every earlier chart was removed
            ' above.
            ChartModel1 = FpSpread1.Sheets("Cash Flow").Charts(j).Model
            ChartModel1.LabelAreas.Add(Label)
            FpSpread1.Sheets("Cash Flow").Charts(j).Model = ChartModel1
        Next j
        DrawCFDChart = Nothing
    End Function

End Class
