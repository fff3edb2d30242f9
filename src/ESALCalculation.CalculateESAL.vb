Partial Public Class ESALCalculation
    Inherits Form


#Region "CalculateESAL"
    ''' <summary>
    ''' Computes design and, optionally, historical ESALs. It writes inputs, intermediate values and
    ''' totals to the "ESAL" sheet and puts the totals on this form.
    ''' </summary>
    Public Function CalculateESAL()
        Dim PercentTrucks As Double
        Dim growrate As Double
        Dim frm As TotalResults

        ' Empty boxes are set to 0 on the form itself, so later conversions and products see a
        ' number. The user also sees the 0 after the run.
        If BaseLane2PTxt.Text = Nothing Then BaseLane2PTxt.Text = 0
        ' Lane 1 percentages, base year and design period are not defaulted here, so those boxes
        ' must already hold numbers before the conversions below read them.
        If BaseLane3PTxt.Text = Nothing Then BaseLane3PTxt.Text = 0
        If BaseLane4PTxt.Text = Nothing Then BaseLane4PTxt.Text = 0
        If BaseLane5pTxt.Text = Nothing Then BaseLane5pTxt.Text = 0
        If BaseLane6PTxt.Text = Nothing Then BaseLane6PTxt.Text = 0
        If Base2AxlLF.Text = Nothing Then Base2AxlLF.Text = 0
        If Base3AxlLF.Text = Nothing Then Base3AxlLF.Text = 0
        If Base4AxlLF.Text = Nothing Then Base4AxlLF.Text = 0
        If Base5AxlLF.Text = Nothing Then Base5AxlLF.Text = 0
        If Base6AxlLF.Text = Nothing Then Base6AxlLF.Text = 0
        If Base2AxlAADT.Text = Nothing Then Base2AxlAADT.Text = 0
        If Base3AxlAADT.Text = Nothing Then Base3AxlAADT.Text = 0
        If Base4AxlAADT.Text = Nothing Then Base4AxlAADT.Text = 0
        If Base5AxlAADT.Text = Nothing Then Base5AxlAADT.Text = 0
        If Base6AxlAADT.Text = Nothing Then Base6AxlAADT.Text = 0

        Dim baseaadt As Double
        ' Assigning the box text to a Double converts it using the current culture, so non-numeric
        ' text here raises a conversion error before anything is written to a sheet.
        baseaadt = BaseAADTTxt.Text
        ' The rate is entered as a percent, so 2 becomes 0.02. A zero rate is kept exactly zero so
        ' the design factor below can take its zero branch.
        If GrowRateTxt.Text = 0 Then
            growrate = 0
        Else
            growrate = GrowRateTxt.Text / 100
        End If

        ' property1 is reused: it first holds the unrounded design-year truck AADT and later the
        ' design-period total that goes to cell (25,2); numerator holds the rounded truck AADT.
        Dim property1 As Double
        Dim numerator As Double
        Dim numeratorhist As Double

        Dim aadtdesignyear As Double
        Dim periodyears As Double
        Dim backcastpercent As Double

        Dim oneaxle As Double

        ' tandem1 to tandem3 hold the larger percentage of each lane pair, first for the base
        ' lanes and later for the historical lanes; oneaxle and oneaxlehist also switch meaning
        ' partway through, from a lane maximum to a yearly total.
        Dim tandem1, tandem2, tandem3, oneaxlehist As Double

        ' growthyears sets how far the base AADT is grown, while periodyears is only used later as
        ' the length of the design series, so the two spans can differ.
        Dim growthyears As Double
        Dim historicyears As Double
        Dim histpercentruck As Double
        Dim historicalaadt As Double
        Dim backcastmultiplier As Double
        Dim historicalfirstyear As Double
        Dim histglf As Double

        ' A design year ten years after the base year gives 10, the exponent used for the compound
        ' growth below.
        growthyears = CDbl(DesignYearTxt.Text) - CDbl(BaseYearTxt.Text)
        ' The design period is kept as a Double so it can serve both as a multiplier when growth
        ' is zero and as an exponent otherwise.
        periodyears = DesignPeriodTxt.Text

        ' Compound growth from base year to design year. Example: 10,000 AADT at 2% for 10 years
        ' gives 10,000 × 1.02^10 ≈ 12,190.
        aadtdesignyear = baseaadt * ((1 + growrate) ^ growthyears)


        'Gives percent trucks

        tandem1 = Math.Max(CDbl(BaseLane1PTxt.Text), CDbl(BaseLane2PTxt.Text))
        tandem2 = Math.Max(CDbl(BaseLane3PTxt.Text), CDbl(BaseLane4PTxt.Text))
        tandem3 = Math.Max(CDbl(BaseLane5pTxt.Text), CDbl(BaseLane6PTxt.Text))

        oneaxle = Math.Max(tandem1, tandem2)
        PercentTrucks = Math.Max(oneaxle, tandem3) / 100

        Dim i As Integer
        ' Every open child window whose title starts with "Workbook" gets its "ESAL" sheet filled.
        ' If there is none, nothing is written and both result boxes keep their old text.
        For i = 0 To Main.MdiChildren.Count - 1
            If Mid(Main.MdiChildren(i).Text, 1, 8) = "Workbook" Then
                ' The assignment converts the child form to TotalResults, so any MDI child whose
                ' title starts with "Workbook" must be of that type.
                frm = Main.MdiChildren(i)
                frm.MdiParent = Main

                ' Design-year truck AADT, rounded to whole vehicles. Example: 12,190 × 0.12 =
                ' 1,462.8, which gives 1,463.
                property1 = PercentTrucks * aadtdesignyear
                ' Rounding here makes cell (24,2) hold a whole number, and every class figure in
                ' rows 29-33 is scaled from that rounded value.
                numerator = Math.Round(property1, 0)
                ' Cell (25,4) is always blanked at the start of a run.
                frm.FpSpread1.Sheets("ESAL").Cells(25, 4).Text = ""

                '####Inputs         

                frm.FpSpread1.Sheets("ESAL").Cells(2, 2).Text = DesignYearTxt.Text
                ' The design period is written from the converted Double rather than the box text,
                ' so the cell shows it in default number form.
                frm.FpSpread1.Sheets("ESAL").Cells(3, 2).Text = periodyears
                frm.FpSpread1.Sheets("ESAL").Cells(4, 2).Text = BaseYearTxt.Text
                frm.FpSpread1.Sheets("ESAL").Cells(5, 2).Text = BaseAADTTxt.Text
                ' Only the sheet receives this percentage; the calculation uses the lane maximum
                ' held in PercentTrucks instead.
                frm.FpSpread1.Sheets("ESAL").Cells(5, 5).Text = PercentTruckTxt.Text

                frm.FpSpread1.Sheets("ESAL").Cells(6, 2).Text = GrowRateTxt.Text

                frm.FpSpread1.Sheets("ESAL").Cells(10, 2).Text = BaseLane1PTxt.Text
                frm.FpSpread1.Sheets("ESAL").Cells(11, 2).Text = BaseLane2PTxt.Text
                frm.FpSpread1.Sheets("ESAL").Cells(12, 2).Text = BaseLane3PTxt.Text
                frm.FpSpread1.Sheets("ESAL").Cells(13, 2).Text = BaseLane4PTxt.Text
                frm.FpSpread1.Sheets("ESAL").Cells(14, 2).Text = BaseLane5pTxt.Text
                frm.FpSpread1.Sheets("ESAL").Cells(15, 2).Text = BaseLane6PTxt.Text

                ' Rows 18-22 hold the load factor in column 2 and the class share in column 3, the
                ' reverse of rows 29-33 below.
                frm.FpSpread1.Sheets("ESAL").Cells(18, 2).Text = Base2AxlLF.Text
                frm.FpSpread1.Sheets("ESAL").Cells(19, 2).Text = Base3AxlLF.Text
                frm.FpSpread1.Sheets("ESAL").Cells(20, 2).Text = Base4AxlLF.Text
                frm.FpSpread1.Sheets("ESAL").Cells(21, 2).Text = Base5AxlLF.Text
                frm.FpSpread1.Sheets("ESAL").Cells(22, 2).Text = Base6AxlLF.Text

                frm.FpSpread1.Sheets("ESAL").Cells(18, 3).Text = Base2AxlAADT.Text
                frm.FpSpread1.Sheets("ESAL").Cells(19, 3).Text = Base3AxlAADT.Text
                frm.FpSpread1.Sheets("ESAL").Cells(20, 3).Text = Base4AxlAADT.Text
                frm.FpSpread1.Sheets("ESAL").Cells(21, 3).Text = Base5AxlAADT.Text
                frm.FpSpread1.Sheets("ESAL").Cells(22, 3).Text = Base6AxlAADT.Text

                '#####Intermediate calcs

                frm.FpSpread1.Sheets("ESAL").Cells(24, 2).Text = Format(numerator, "#,0.")
                ' Rows 29-33 repeat the class inputs with the share in column 2 and the load
                ' factor in column 3, and the formulas below read them in exactly this layout.
                frm.FpSpread1.Sheets("ESAL").Cells(29, 2).Text = Base2AxlAADT.Text
                frm.FpSpread1.Sheets("ESAL").Cells(30, 2).Text = Base3AxlAADT.Text
                frm.FpSpread1.Sheets("ESAL").Cells(31, 2).Text = Base4AxlAADT.Text
                frm.FpSpread1.Sheets("ESAL").Cells(32, 2).Text = Base5AxlAADT.Text
                frm.FpSpread1.Sheets("ESAL").Cells(33, 2).Text = Base6AxlAADT.Text

                frm.FpSpread1.Sheets("ESAL").Cells(29, 3).Text = Base2AxlLF.Text
                frm.FpSpread1.Sheets("ESAL").Cells(30, 3).Text = Base3AxlLF.Text
                frm.FpSpread1.Sheets("ESAL").Cells(31, 3).Text = Base4AxlLF.Text
                frm.FpSpread1.Sheets("ESAL").Cells(32, 3).Text = Base5AxlLF.Text
                frm.FpSpread1.Sheets("ESAL").Cells(33, 3).Text = Base6AxlLF.Text


                ' Each class figure is computed from the sheet's cell values, not from the local
                ' variables, so cell (24,2) and the class share and load factor cells in rows
                ' 29-33 must be written before this line. The factor 3.65 is 365 days divided by
                ' 100, so the class share is taken as a percentage and the daily count becomes
                ' yearly. Example: 1,463 trucks, 60 share, 0.4 factor gives 1,463 × 60 × 0.4 ×
                ' 3.65 = 128,158.8, shown as 128,159.
                frm.FpSpread1.Sheets("ESAL").Cells(29, 4).Text = Format(Math.Round(CDbl(frm.FpSpread1.Sheets("ESAL").Cells(24, 2).Value * _
                 frm.FpSpread1.Sheets("ESAL").Cells(29, 2).Value * frm.FpSpread1.Sheets("ESAL").Cells(29, 3).Value * 3.65)), "#,0.")
                frm.FpSpread1.Sheets("ESAL").Cells(30, 4).Text = Format(Math.Round(CDbl(frm.FpSpread1.Sheets("ESAL").Cells(24, 2).Value * _
                  frm.FpSpread1.Sheets("ESAL").Cells(30, 2).Value * frm.FpSpread1.Sheets("ESAL").Cells(30, 3).Value * 3.65)), "#,0.")
                frm.FpSpread1.Sheets("ESAL").Cells(31, 4).Text = Format(Math.Round(CDbl(frm.FpSpread1.Sheets("ESAL").Cells(24, 2).Value * _
                 frm.FpSpread1.Sheets("ESAL").Cells(31, 2).Value * frm.FpSpread1.Sheets("ESAL").Cells(31, 3).Value * 3.65)), "#,0.")
                frm.FpSpread1.Sheets("ESAL").Cells(32, 4).Text = Format(Math.Round(CDbl(frm.FpSpread1.Sheets("ESAL").Cells(24, 2).Value * _
                  frm.FpSpread1.Sheets("ESAL").Cells(32, 2).Value * frm.FpSpread1.Sheets("ESAL").Cells(32, 3).Value * 3.65)), "#,0.")
                frm.FpSpread1.Sheets("ESAL").Cells(33, 4).Text = Format(Math.Round(CDbl(frm.FpSpread1.Sheets("ESAL").Cells(24, 2).Value * _
                 frm.FpSpread1.Sheets("ESAL").Cells(33, 2).Value * frm.FpSpread1.Sheets("ESAL").Cells(33, 3).Value * 3.65)), "#,0.")

                ' The five class values are summed back from the sheet, so they carry the rounding
                ' already applied in each cell. The variable oneaxle is reused here and now holds
                ' the first-year total, not a lane percentage.
                oneaxle = frm.FpSpread1.Sheets("ESAL").Cells(29, 4).Value + frm.FpSpread1.Sheets("ESAL").Cells(30, 4).Value + _
                    frm.FpSpread1.Sheets("ESAL").Cells(31, 4).Value + frm.FpSpread1.Sheets("ESAL").Cells(32, 4).Value + _
                     frm.FpSpread1.Sheets("ESAL").Cells(33, 4).Value

                ' Cell (34,4) holds the first-year total, which is the yearly figure the
                ' design-period series below multiplies.
                frm.FpSpread1.Sheets("ESAL").Cells(34, 4).Text = Format(oneaxle, "#,0.")

                '####Calcs: we leave zero as number for excel experts
                If growrate = 0 Then
                    ' With zero growth every year carries the same load, so the total is the
                    ' first-year value times the period, for example 640,000 × 20 = 12,800,000.
                    property1 = oneaxle * periodyears
                Else
                    ' Otherwise the first-year value is summed over a geometric series. Example:
                    ' 640,000 at 2% for 20 years gives 640,000 × ((1.02^20 − 1) / 0.02) = 640,000
                    ' × 24.297 ≈ 15,550,000; the first-year value already comes from design-year
                    ' AADT.
                    property1 = oneaxle * ((((1 + growrate) ^ periodyears) - 1) / growrate)
                End If


                '######################Outputs

                frm.FpSpread1.Sheets("ESAL").Cells(25, 1).Text = "Computed Design ESALs:"
                frm.FpSpread1.Sheets("ESAL").Cells(25, 6).Text = "Computed Historical ESALs:"
                ' The total is rounded to whole ESALs before formatting, so the sheet and the form
                ' never show decimals.
                frm.FpSpread1.Sheets("ESAL").Cells(25, 2).Text = Format(Math.Round(property1, 0), "#,0.")
                ' The box receives the formatted cell text with thousands separators, not a raw
                ' number.
                DesignESALTxt.Text = frm.FpSpread1.Sheets("ESAL").Cells(25, 2).Text

                ' The checkbox is read on each pass of the loop, so it decides for every matching
                ' workbook whether historical cells are filled or cleared.
                If DoHistoricESALCheckBox.Checked = True Then

                    '####Inputs only
                    If HistLane1PTxt.Text = Nothing Then HistLane1PTxt.Text = 0
                    If HistLane2PTxt.Text = Nothing Then HistLane2PTxt.Text = 0
                    If HistLane3PTxt.Text = Nothing Then HistLane3PTxt.Text = 0
                    If HistLane4PTxt.Text = Nothing Then HistLane4PTxt.Text = 0
                    If HistLane5PTxt.Text = Nothing Then HistLane5PTxt.Text = 0
                    If HistLane6PTxt.Text = Nothing Then HistLane6PTxt.Text = 0
                    If Hist2AxlLF.Text = Nothing Then Hist2AxlLF.Text = 0
                    If Hist3AxlLF.Text = Nothing Then Hist3AxlLF.Text = 0
                    If Hist4AxlLF.Text = Nothing Then Hist4AxlLF.Text = 0
                    If Hist5AxlLF.Text = Nothing Then Hist5AxlLF.Text = 0
                    If Hist6AxlLF.Text = Nothing Then Hist6AxlLF.Text = 0
                    If Hist2AxlAADT.Text = Nothing Then Hist2AxlAADT.Text = 0
                    If Hist3AxlAADT.Text = Nothing Then Hist3AxlAADT.Text = 0
                    If Hist4AxlAADT.Text = Nothing Then Hist4AxlAADT.Text = 0
                    If Hist5AxlAADT.Text = Nothing Then Hist5AxlAADT.Text = 0
                    If Hist6AxlAADT.Text = Nothing Then Hist6AxlAADT.Text = 0

                    ' BackCastTxt is a percent like the growth rate, so 2 becomes 0.02, and a
                    ' value of 0 selects the plain multiplication branch further down.
                    backcastpercent = BackCastTxt.Text / 100

                    ' The back-cast starts from the design-year AADT, not the base-year AADT, and
                    ' spans design year minus historic year. Example: 12,190 design-year AADT, 2%
                    ' back-cast over 15 years gives 12,190 / 1.3459 ≈ 9,057.
                    historicyears = CDbl(DesignYearTxt.Text) - CDbl(HistoricYearTxt.Text)
                    ' For any positive rate the multiplier is below 1, so the historical AADT is
                    ' smaller than the design-year AADT; a zero rate gives a multiplier of exactly
                    ' 1.
                    backcastmultiplier = 1 / ((1 + backcastpercent) ^ historicyears)
                    historicalaadt = aadtdesignyear * backcastmultiplier
                    ' The back-cast AADT is rounded to whole vehicles before the truck fraction is
                    ' applied.
                    historicalfirstyear = Math.Round(historicalaadt, 0)

                    ' The historical truck fraction uses the same largest-lane rule as the design
                    ' side, applied to the six historical lane boxes.
                    tandem1 = Math.Max(CDbl(HistLane1PTxt.Text), CDbl(HistLane2PTxt.Text))
                    tandem2 = Math.Max(CDbl(HistLane3PTxt.Text), CDbl(HistLane4PTxt.Text))
                    tandem3 = Math.Max(CDbl(HistLane5PTxt.Text), CDbl(HistLane6PTxt.Text))

                    oneaxlehist = Math.Max(tandem1, tandem2)
                    histpercentruck = Math.Max(oneaxlehist, tandem3) / 100

                    ' Historical truck AADT rounded to whole vehicles. Example: 9,057 × 0.10 =
                    ' 905.7, which gives 906.
                    histglf = Math.Round(histpercentruck * historicalfirstyear, 0)


                    ' Historical inputs go to columns 7 and 8, mirroring the design layout in
                    ' columns 2 and 3, and cell (4,7) receives the back-cast percent as typed.
                    frm.FpSpread1.Sheets("ESAL").Cells(2, 7).Text = HistoricYearTxt.Text
                    frm.FpSpread1.Sheets("ESAL").Cells(4, 7).Text = BackCastTxt.Text

                    frm.FpSpread1.Sheets("ESAL").Cells(10, 7).Text = HistLane1PTxt.Text
                    frm.FpSpread1.Sheets("ESAL").Cells(11, 7).Text = HistLane2PTxt.Text
                    frm.FpSpread1.Sheets("ESAL").Cells(12, 7).Text = HistLane3PTxt.Text
                    frm.FpSpread1.Sheets("ESAL").Cells(13, 7).Text = HistLane4PTxt.Text
                    frm.FpSpread1.Sheets("ESAL").Cells(14, 7).Text = HistLane5PTxt.Text
                    frm.FpSpread1.Sheets("ESAL").Cells(15, 7).Text = HistLane6PTxt.Text

                    frm.FpSpread1.Sheets("ESAL").Cells(18, 7).Text = Hist2AxlLF.Text
                    frm.FpSpread1.Sheets("ESAL").Cells(19, 7).Text = Hist3AxlLF.Text
                    frm.FpSpread1.Sheets("ESAL").Cells(20, 7).Text = Hist4AxlLF.Text
                    frm.FpSpread1.Sheets("ESAL").Cells(21, 7).Text = Hist5AxlLF.Text
                    frm.FpSpread1.Sheets("ESAL").Cells(22, 7).Text = Hist6AxlLF.Text

                    frm.FpSpread1.Sheets("ESAL").Cells(18, 8).Text = Hist2AxlAADT.Text
                    frm.FpSpread1.Sheets("ESAL").Cells(19, 8).Text = Hist3AxlAADT.Text
                    frm.FpSpread1.Sheets("ESAL").Cells(20, 8).Text = Hist4AxlAADT.Text
                    frm.FpSpread1.Sheets("ESAL").Cells(21, 8).Text = Hist5AxlAADT.Text
                    frm.FpSpread1.Sheets("ESAL").Cells(22, 8).Text = Hist6AxlAADT.Text

                    'This is the backcast result
                    frm.FpSpread1.Sheets("ESAL").Cells(24, 7).Text = Format(histglf, "#,0.")


                    'These seem to be duplicates
                    frm.FpSpread1.Sheets("ESAL").Cells(29, 7).Text = Hist2AxlAADT.Text
                    ' The class formulas below read rows 29-33 of columns 7 and 8, so these writes
                    ' must stay ahead of them even though the same values already sit in rows
                    ' 18-22.
                    frm.FpSpread1.Sheets("ESAL").Cells(30, 7).Text = Hist3AxlAADT.Text
                    frm.FpSpread1.Sheets("ESAL").Cells(31, 7).Text = Hist4AxlAADT.Text
                    frm.FpSpread1.Sheets("ESAL").Cells(32, 7).Text = Hist5AxlAADT.Text
                    frm.FpSpread1.Sheets("ESAL").Cells(33, 7).Text = Hist6AxlAADT.Text
                    frm.FpSpread1.Sheets("ESAL").Cells(29, 8).Text = Hist2AxlLF.Text
                    frm.FpSpread1.Sheets("ESAL").Cells(30, 8).Text = Hist3AxlLF.Text
                    frm.FpSpread1.Sheets("ESAL").Cells(31, 8).Text = Hist4AxlLF.Text
                    frm.FpSpread1.Sheets("ESAL").Cells(32, 8).Text = Hist5AxlLF.Text
                    frm.FpSpread1.Sheets("ESAL").Cells(33, 8).Text = Hist6AxlLF.Text

                    ' Uses the same per-class formula as the design side, read from cell (24,7)
                    ' and rows 29-33 of columns 7 and 8. Those cells must be written first.
                    frm.FpSpread1.Sheets("ESAL").Cells(29, 9).Text = Format(Math.Round(CDbl(frm.FpSpread1.Sheets("ESAL").Cells(24, 7).Value * _
                     frm.FpSpread1.Sheets("ESAL").Cells(29, 7).Value * frm.FpSpread1.Sheets("ESAL").Cells(29, 8).Value * 3.65), 0), "#,0.")
                    ' The historical formulas round with an explicit zero digits argument, which
                    ' gives the same whole numbers as the design side's Math.Round(x).
                    frm.FpSpread1.Sheets("ESAL").Cells(30, 9).Text = Format(Math.Round(CDbl(frm.FpSpread1.Sheets("ESAL").Cells(24, 7).Value * _
                     frm.FpSpread1.Sheets("ESAL").Cells(30, 7).Value * frm.FpSpread1.Sheets("ESAL").Cells(30, 8).Value * 3.65), 0), "#,0.")
                    frm.FpSpread1.Sheets("ESAL").Cells(31, 9).Text = Format(Math.Round(CDbl(frm.FpSpread1.Sheets("ESAL").Cells(24, 7).Value * _
                     frm.FpSpread1.Sheets("ESAL").Cells(31, 7).Value * frm.FpSpread1.Sheets("ESAL").Cells(31, 8).Value * 3.65), 0), "#,0.")
                    frm.FpSpread1.Sheets("ESAL").Cells(32, 9).Text = Format(Math.Round(CDbl(frm.FpSpread1.Sheets("ESAL").Cells(24, 7).Value * _
                     frm.FpSpread1.Sheets("ESAL").Cells(32, 7).Value * frm.FpSpread1.Sheets("ESAL").Cells(32, 8).Value * 3.65), 0), "#,0.")
                    frm.FpSpread1.Sheets("ESAL").Cells(33, 9).Text = Format(Math.Round(CDbl(frm.FpSpread1.Sheets("ESAL").Cells(24, 7).Value * _
                     frm.FpSpread1.Sheets("ESAL").Cells(33, 7).Value * frm.FpSpread1.Sheets("ESAL").Cells(33, 8).Value * 3.65), 0), "#,0.")

                    'This is for one traffic loading 
                    oneaxlehist = frm.FpSpread1.Sheets("ESAL").Cells(29, 9).Value + frm.FpSpread1.Sheets("ESAL").Cells(30, 9).Value + _
                        frm.FpSpread1.Sheets("ESAL").Cells(31, 9).Value + frm.FpSpread1.Sheets("ESAL").Cells(32, 9).Value + _
                         frm.FpSpread1.Sheets("ESAL").Cells(33, 9).Value

                    ' oneaxlehist is summed from the five rounded class cells, so it now holds the
                    ' historical first-year total rather than a lane maximum, and cell (34,9)
                    ' shows that total.
                    frm.FpSpread1.Sheets("ESAL").Cells(34, 9).Text = Format(oneaxlehist, "#,0.")

                    '####Output
                    If backcastpercent = 0 Then
                        ' With no back-cast rate the total is the yearly value times the number of
                        ' historic years, for example 60,000 × 15 = 900,000.
                        numeratorhist = oneaxlehist * historicyears
                    Else
                        ' With a rate, the same geometric series as the design total is used over
                        ' historicyears. Example: 60,000 at 2% for 15 years gives 60,000 ×
                        ' ((1.02^15 − 1) / 0.02) = 60,000 × 17.293 ≈ 1,037,600.
                        numeratorhist = oneaxlehist * ((((1 + backcastpercent) ^ historicyears) - 1) / backcastpercent)
                    End If


                    frm.FpSpread1.Sheets("ESAL").Cells(25, 7).Text = Format(Math.Round(numeratorhist, 0), "#,0.")
                    ' The historical box receives the formatted text with thousands separators,
                    ' matching the design box.
                    HistoricESALTxt.Text = frm.FpSpread1.Sheets("ESAL").Cells(25, 7).Text



                Else


                    ' When the historical option is off, the historical input, intermediate and
                    ' output cells are blanked so values from an earlier run do not remain on the
                    ' sheet.
                    frm.FpSpread1.Sheets("ESAL").Cells(2, 7).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(4, 7).Text = ""

                    frm.FpSpread1.Sheets("ESAL").Cells(10, 7).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(11, 7).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(12, 7).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(13, 7).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(14, 7).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(15, 7).Text = ""

                    frm.FpSpread1.Sheets("ESAL").Cells(18, 7).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(19, 7).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(20, 7).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(21, 7).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(22, 7).Text = ""

                    frm.FpSpread1.Sheets("ESAL").Cells(18, 8).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(19, 8).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(20, 8).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(21, 8).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(22, 8).Text = ""

                    'This is the backcast result
                    frm.FpSpread1.Sheets("ESAL").Cells(29, 6).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(30, 6).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(31, 6).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(32, 6).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(33, 6).Text = ""

                    frm.FpSpread1.Sheets("ESAL").Cells(29, 7).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(30, 7).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(31, 7).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(32, 7).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(33, 7).Text = ""

                    frm.FpSpread1.Sheets("ESAL").Cells(29, 8).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(30, 8).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(31, 8).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(32, 8).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(33, 8).Text = ""


                    ' Clearing the class results and the total in (34,9) leaves the historical
                    ' intermediate section empty, matching the cleared inputs.
                    frm.FpSpread1.Sheets("ESAL").Cells(29, 9).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(30, 9).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(31, 9).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(32, 9).Text = ""
                    frm.FpSpread1.Sheets("ESAL").Cells(33, 9).Text = ""

                    'This is for one traffic loading 
                    frm.FpSpread1.Sheets("ESAL").Cells(34, 9).Text = ""

                    '####Output
                    frm.FpSpread1.Sheets("ESAL").Cells(24, 7).Text = ""
                    ' Cell (25,7) is cleared before it is copied to the form, which is what leaves
                    ' the historical box blank.
                    frm.FpSpread1.Sheets("ESAL").Cells(25, 7).Text = ""

                    ' Copies the just-cleared cell, so the historical box ends up empty.
                    HistoricESALTxt.Text = frm.FpSpread1.Sheets("ESAL").Cells(25, 7).Text


                End If

            End If
        Next

        ' The function always returns Nothing. Its results exist only in the sheet and the two
        ' result boxes.
        Return Nothing

    End Function

#End Region
End Class
