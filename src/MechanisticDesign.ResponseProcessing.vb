Imports FarPoint.Win.Spread
Partial Public Class MechanisticDesign
    Inherits Form

#Region "Process Responses to determine response and damage at critical points"

    Private Sub ProcessResponses()

        ' Declared without New, so it stays Nothing unless the search through Main's MDI children
        ' finds a Workbook form. The early exit after that search depends on this.
        Dim TotalResults As TotalResults
        Dim GoodResults As Boolean = True

        ' The first index of StoreLayerResults is the season, 1 to 4; index 0 is not read in this
        ' method. The second index is the layer, 1 to NumberLayers.
        Dim Season, Layer, I As Integer, Seasons(3) As Boolean, SeasonP(3) As Double, ProcessedResults(NumberSeasons * NumberLayers * NumberEvalPoints) As StressesAndStrains, StoreLayerResults(4, NumberLayers) As LayerResults, FailedLayers As String = ""
        ' Seasons keeps the four period check boxes in the same spring, summer, fall, winter order
        ' that SeasonP uses, so index k of one matches index k of the other.
        Seasons(0) = PSpringCheckBox.Checked : Seasons(1) = PSummerCheckBox.Checked : Seasons(2) = PFallCheckBox.Checked : Seasons(3) = PWinterCheckBox.Checked

        'convert time period percentages to ratios
        SeasonP(0) = Convert.ToDouble(SpringPTxt.Text) / 100 : SeasonP(1) = Convert.ToDouble(SummerPTxt.Text) / 100 : SeasonP(2) = Convert.ToDouble(FallPTxt.Text) / 100 : SeasonP(3) = Convert.ToDouble(WinterPTxt.Text) / 100

        ' Only the first pass clears the results tab. While an overlay is being computed, the
        ' existing contents stay and are overwritten cell by cell.
        If ComputingOverlay = False Then ClearMechTab()

        'process each response
        StoreLayerResults = StructuralSection
        ' StoreLayerResults takes StructuralSection just before this loop, so the maxima and
        ' damages below accumulate on StructuralSection's values. CalcResponses must hold
        ' NumberSeasons x NumberLayers x NumberEvalPoints records from index 1 upward, in any
        ' order.
        For I = 1 To NumberSeasons * NumberLayers * NumberEvalPoints
            ' Season must be 1 to 4 and Layer 1 to NumberLayers. Any other value indexes outside
            ' StoreLayerResults or SeasonP and throws IndexOutOfRangeException.
            Season = CalcResponses(I).Season
            ' Season and Layer are read fresh for every record. The same season-layer pair
            ' therefore comes up once per evaluation point, and each time it is compared against
            ' the running maximum held for that pair.
            Layer = CalcResponses(I).layer
            With ProcessedResults(I)
                ' Coordinates are copied without any sign or scale change, unlike the stress and
                ' strains below.
                .x = CalcResponses(I).xcord
                .Y = CalcResponses(I).ycord
                .Z = CalcResponses(I).zcord
                ' Only compression counts for unbound layers. A StressZZ of -85 becomes 85, and a
                ' tensile 40 becomes 0, so a tensile point can never raise MaxStress.
                .ZStress = Math.Abs(Math.Min(CalcResponses(I).StressZZ, 0)) 'enforce compressive stress as positive
                ' The input is in microstrain and is stored as plain strain, for example 150
                ' becomes 0.00015. Negative (compressive) strain is clamped to 0, so it never
                ' raises MaxStrain. The sheet later multiplies by 1,000,000 to show microstrain
                ' again.
                .XStrain = ((Math.Max(CalcResponses(I).StrainXX / 1000000, 0))) 'enforce microstrain >= 0
                ' Y strain follows the same rule as X strain: the division runs first, then the
                ' clamp, so -30 becomes 0 and 220 becomes 0.00022. StrainZZ is not read, so
                ' vertical strain plays no part in the bound-layer check.
                .YStrain = ((Math.Max(CalcResponses(I).StrainYY / 1000000, 0))) 'enforce microstrain >= 0
                ' Unbound layers are judged by vertical compressive stress through PerUllidtz.
                ' Bound layers are judged by horizontal tensile strain through TAIequation.
                If StoreLayerResults(Season, Layer).BoundLayer = False Then 'unbound
                    ' The comparison is strict, so a later equal stress leaves the stored point
                    ' unchanged. The running maxima start from the values already in
                    ' StructuralSection; this loop only raises them.
                    If .ZStress > StoreLayerResults(Season, Layer).MaxStress Then 'condition for max stress at layer
                        With StoreLayerResults(Season, Layer)
                            ' Same rebinding as the strain case: the point's stress is reached
                            ' through ProcessedResults(I), because the dot now refers to
                            ' StoreLayerResults.
                            .MaxStress = ProcessedResults(I).ZStress 'max stress
                            ' Cycles to failure are recomputed only when the maximum rises, so
                            ' they always match the current MaxStress.
                            .CyclesToFailure = PerUllidtz(.Modulus, .MaxStress, UllitzRegionalConstant) 'cycles to failure
                        End With
                    End If
                ElseIf StoreLayerResults(Season, Layer).BoundLayer = True Then 'bound
                    ' X and Y strains are compared against the same MaxStrain. The layer therefore
                    ' ends with the largest horizontal strain in either direction over all its
                    ' points. For example, X 120e-6 and Y 180e-6 give MaxStrain 180e-6, and cycles
                    ' to failure are recomputed from that value.
                    If .XStrain > StoreLayerResults(Season, Layer).MaxStrain Then 'condition for max strain at layer
                        With StoreLayerResults(Season, Layer)
                            ' Inside this inner With the leading dot refers to StoreLayerResults,
                            ' so the point's strain must be reached through
                            ' ProcessedResults(I) explicitly. A bare .XStrain here would read
                            ' the layer's own field.
                            .MaxStrain = ProcessedResults(I).XStrain 'max strain
                            ' TAIequation is fed only from the layer's own record: its ACdensity,
                            ' ACair, ACasphalt and Modulus, together with the new MaxStrain. The Y
                            ' test below runs after this assignment, so a point whose Y strain
                            ' beats its X strain calls TAIequation a second time, and only the
                            ' second result is kept.
                            .CyclesToFailure = TAIequation(.ACdensity, .ACair, .ACasphalt, .MaxStrain, .Modulus) 'cycles to failure
                        End With
                    End If
                    ' This test compares against MaxStrain as just updated by the X test of the
                    ' same point. The Y strain must therefore exceed both the earlier maximum and
                    ' this point's own X strain to replace it.
                    If .YStrain > StoreLayerResults(Season, Layer).MaxStrain Then 'condition for max strain at layer
                        With StoreLayerResults(Season, Layer)
                            .MaxStrain = ProcessedResults(I).YStrain 'max strain
                            ' This recomputation uses the same inputs as the X case and differs
                            ' only in the strain value. Cycles therefore always follow whichever
                            ' horizontal strain is currently the largest for the season and layer.
                            .CyclesToFailure = TAIequation(.ACdensity, .ACair, .ACasphalt, .MaxStrain, .Modulus) 'cycles to failure
                        End With
                    End If
                End If
                ' Damage is recomputed after every record, not once per layer, so the value left
                ' at the end uses the final CyclesToFailure. Damage in percent = ESALs x season
                ' share x 100 / cycles to failure. For example, 2,000,000 future ESALs with a 25%
                ' spring share and 5,000,000 cycles gives 500,000 x 100 / 5,000,000 = 10%.
                With StoreLayerResults(Season, Layer) 'calculate seasonal damage
                    ' A zero cycles-to-failure (no critical response found yet) skips the
                    ' division. The layer's damage fields then keep whatever they already held.
                    If .CyclesToFailure > 0 Then
                        ' Past damage is set only on the first pass of an overlay design. While
                        ' ComputingOverlay is True, PastDamage keeps its earlier value and is
                        ' still added into SeasonalDamage.
                        If chkOverlay.Checked And ComputingOverlay = False Then
                            ' Season in CalcResponses runs 1 to 4, while SeasonP runs 0 to 3 in
                            ' the order spring, summer, fall, winter. Hence the -1.
                            .PastDamage = Convert.ToDouble(PastESALs.Text) * SeasonP(Season - 1) * 100 / .CyclesToFailure
                        End If
                        ' FutureESALs is parsed again for every record that reaches this line. A
                        ' non-numeric entry throws FormatException at the first record with
                        ' positive cycles, after earlier records have already updated
                        ' StoreLayerResults. A FutureESALs of 0 gives zero future damage, and a
                        ' season share of 0 does the same for that season. For example, 1,000,000
                        ' ESALs, a summer share of 0.3 and 2,000,000 cycles give 300,000 x 100 /
                        ' 2,000,000 = 15%.
                        .FutureDamage = Convert.ToDouble(FutureESALs.Text) * SeasonP(Season - 1) * 100 / .CyclesToFailure
                        ' With chkOverlay unchecked, PastDamage is never assigned in this loop.
                        ' The sum then adds whatever PastDamage value the layer record already
                        ' carried in StructuralSection.
                        .SeasonalDamage = .PastDamage + .FutureDamage
                    End If
                End With
            End With
        Next I
        ' The maxima, cycles to failure and damages are stored back before ConvertResultsToMetrics
        ' runs, so the conversion works on this run's values.
        StructuralSection = StoreLayerResults
        ' StressStrain receives the per-point values of this run in the same index order as
        ' CalcResponses. Strains are held as plain strain, and compressive stress is held as a
        ' positive number.
        StressStrain = ProcessedResults
        ' UnitType1 is the same flag that later chooses the metric headings on the sheet. A metric
        ' run therefore both calls this conversion and labels the columns in metric units.
        If UnitType1.Checked Then ConvertResultsToMetrics()

        'find total results form
        For frm As Integer = 0 To Main.MdiChildren.Count - 1
            ' A form whose title begins with "Workbook" must be open. Mid returns the shorter text
            ' for titles under 8 characters, so those simply do not match. If several forms match,
            ' the last one in MdiChildren order is used.
            If Mid(Main.MdiChildren(frm).Text, 1, 8) = "Workbook" Then
                ' MdiChildren returns Form while the variable is typed as TotalResults, so this is
                ' a narrowing conversion done at run time. If the matched child is not a
                ' TotalResults form, it throws InvalidCastException.
                TotalResults = Main.MdiChildren(frm)
            End If
        Next
        ' With no Workbook form open, the method returns here. StructuralSection and StressStrain
        ' already hold this run's results, but no cell is written, no status is set and this form
        ' stays open.
        If TotalResults Is Nothing Then Exit Sub

        ' Everything up to End With writes to this one form. The font-colour and status steps
        ' after End With reach the same form again through the TotalResults variable.
        With TotalResults
            ' The form was found among Main's MDI children, so this sets the parent it already
            ' has.
            .MdiParent = Main
            ' The status cell is cleared before the layer blocks run. Any block that finds a total
            ' over 100% writes its warning here, and the step at the end fills the all-clear
            ' message only if the cell is still empty. Moving this clear below the layer blocks
            ' would erase their warnings.
            .FpSpread1.Sheets("Mechanistic").Cells(1, 11).Text = Nothing
            ' The white background is reset along with the text. A yellow or green status from an
            ' earlier run therefore does not linger when this run ends up writing no status of its
            ' own.
            .FpSpread1.Sheets("Mechanistic").Cells(1, 11).BackColor = Color.White

            ' Past-loading headers appear only for overlay designs. New designs blank them.
            If chkOverlay.Checked Then
                ' Rows 4 and 5 of column 2 form the two-word heading above the past-share figures
                ' that are written into that column further down.
                .FpSpread1.Sheets("Mechanistic").Cells(1, 1).Value = "Overlay Design"
                .FpSpread1.Sheets("Mechanistic").Cells(4, 2).Value = "Past"
                .FpSpread1.Sheets("Mechanistic").Cells(5, 2).Value = "Loadings"
            Else
                ' For a new design the heading cells are blanked. The past-share cells below them
                ' are still filled whenever PastESALs holds text.
                .FpSpread1.Sheets("Mechanistic").Cells(1, 1).Value = "New Design"
                .FpSpread1.Sheets("Mechanistic").Cells(4, 2).Value = Nothing
                .FpSpread1.Sheets("Mechanistic").Cells(5, 2).Value = Nothing
            End If
            ' Location and AADT are copied as the raw text of their boxes, without parsing, so any
            ' entry appears exactly as typed.
            .FpSpread1.Sheets("Mechanistic").Cells(3, 1).Value = LocationTxt.Text
            .FpSpread1.Sheets("Mechanistic").Cells(5, 1).Value = AADTTxt.Text
            ' Total future and past ESALs go in row 10, with future in column 3 and past in column
            ' 2.
            .FpSpread1.Sheets("Mechanistic").Cells(10, 3).Value = FutureESALs.Text
            ' PastESALs is copied as text even when blank, so a new design with an empty box
            ' leaves an empty cell here.
            .FpSpread1.Sheets("Mechanistic").Cells(10, 2).Value = PastESALs.Text
            ' UnitType1 selects metric labels; only the headers change here, and values are copied
            ' as entered.
            If UnitType1.Checked Then
                ' Rows 2 and 4 of column 5 label the tire load and pressure values, which are
                ' written just below each label in rows 3 and 5.
                .FpSpread1.Sheets("Mechanistic").Cells(2, 5).Value = "Tire Load (N)"
                .FpSpread1.Sheets("Mechanistic").Cells(4, 5).Value = "Tire Press. (kPa)"
                ' Column 6 carries the headings for the load-location and evaluation-location
                ' rows. The values for those rows are filled into columns 7 to 12 further down.
                .FpSpread1.Sheets("Mechanistic").Cells(3, 6).Value = "Load Loc (mm)"
                .FpSpread1.Sheets("Mechanistic").Cells(6, 6).Value = "Eval Loc (mm)"
                ' Row 12 holds the column headings over the layer blocks: coordinate over column
                ' 2, modulus over column 6 and stress over column 9.
                .FpSpread1.Sheets("Mechanistic").Cells(12, 6).Value = "Modulus (MPa)"
                .FpSpread1.Sheets("Mechanistic").Cells(12, 9).Value = "Stress (kPa)"
                .FpSpread1.Sheets("Mechanistic").Cells(12, 2).Value = "Coordinate (mm)"
                ' Row 1, column 10 names the unit system, just below the run date that goes into
                ' row 0 of the same column.
                .FpSpread1.Sheets("Mechanistic").Cells(1, 10).Value = "Metrics"
            Else
                ' Both unit branches write the same eight cells. Switching units between runs
                ' therefore overwrites every label rather than leaving a mix of metric and
                ' customary headings.
                .FpSpread1.Sheets("Mechanistic").Cells(2, 5).Value = "Tire Load (lbs)"
                .FpSpread1.Sheets("Mechanistic").Cells(4, 5).Value = "Tire Press. (psi)"
                .FpSpread1.Sheets("Mechanistic").Cells(3, 6).Value = "Load Loc (in)"
                .FpSpread1.Sheets("Mechanistic").Cells(6, 6).Value = "Eval Loc (in)"
                .FpSpread1.Sheets("Mechanistic").Cells(12, 6).Value = "Modulus (Ksi)"
                .FpSpread1.Sheets("Mechanistic").Cells(12, 9).Value = "Stress (psi)"
                .FpSpread1.Sheets("Mechanistic").Cells(12, 2).Value = "Coordinate (in)"
                .FpSpread1.Sheets("Mechanistic").Cells(1, 10).Value = "US Customary"
            End If
            ' The run date is stamped in the short date format of the current culture.
            .FpSpread1.Sheets("Mechanistic").Cells(0, 10).Value = DateTime.Now.ToShortDateString()
            ' Tire load and pressure are copied as typed. Only the labels beside them change with
            ' the unit choice; no conversion is applied to these values here.
            .FpSpread1.Sheets("Mechanistic").Cells(3, 5).Value = TireLoadTxt.Text
            .FpSpread1.Sheets("Mechanistic").Cells(5, 5).Value = TirePressureTxt.Text
            ' The description text is copied unchanged into row 2, column 9.
            .FpSpread1.Sheets("Mechanistic").Cells(2, 9).Value = DescriptionTxt.Text
            ' Load positions for up to six loads go into columns 7 to 12, with X in row 4 and Y in
            ' row 5.
            .FpSpread1.Sheets("Mechanistic").Cells(4, 7).Value = LX_1.Text
            .FpSpread1.Sheets("Mechanistic").Cells(5, 7).Value = LY_1.Text
            .FpSpread1.Sheets("Mechanistic").Cells(4, 8).Value = LX_2.Text
            .FpSpread1.Sheets("Mechanistic").Cells(5, 8).Value = LY_2.Text
            .FpSpread1.Sheets("Mechanistic").Cells(4, 9).Value = LX_3.Text
            .FpSpread1.Sheets("Mechanistic").Cells(5, 9).Value = LY_3.Text
            .FpSpread1.Sheets("Mechanistic").Cells(4, 10).Value = LX_4.Text
            .FpSpread1.Sheets("Mechanistic").Cells(5, 10).Value = LY_4.Text
            .FpSpread1.Sheets("Mechanistic").Cells(4, 11).Value = LX_5.Text
            .FpSpread1.Sheets("Mechanistic").Cells(5, 11).Value = LY_5.Text
            ' Each load position is copied as raw text. An unused load whose boxes are blank gives
            ' blank cells in its column.
            .FpSpread1.Sheets("Mechanistic").Cells(4, 12).Value = LX_6.Text
            .FpSpread1.Sheets("Mechanistic").Cells(5, 12).Value = LY_6.Text

            ' Evaluation positions use the same columns, with X in row 7 and Y in row 8.
            .FpSpread1.Sheets("Mechanistic").Cells(7, 7).Value = EX_1.Text
            .FpSpread1.Sheets("Mechanistic").Cells(8, 7).Value = EY_1.Text
            .FpSpread1.Sheets("Mechanistic").Cells(7, 8).Value = EX_2.Text
            .FpSpread1.Sheets("Mechanistic").Cells(8, 8).Value = EY_2.Text
            .FpSpread1.Sheets("Mechanistic").Cells(7, 9).Value = EX_3.Text
            .FpSpread1.Sheets("Mechanistic").Cells(8, 9).Value = EY_3.Text
            .FpSpread1.Sheets("Mechanistic").Cells(7, 10).Value = EX_4.Text
            .FpSpread1.Sheets("Mechanistic").Cells(8, 10).Value = EY_4.Text
            .FpSpread1.Sheets("Mechanistic").Cells(7, 11).Value = EX_5.Text
            .FpSpread1.Sheets("Mechanistic").Cells(8, 11).Value = EY_5.Text
            ' Evaluation positions use the same raw-text copy as the loads, so blank boxes give
            ' blank cells.
            .FpSpread1.Sheets("Mechanistic").Cells(7, 12).Value = EX_6.Text
            .FpSpread1.Sheets("Mechanistic").Cells(8, 12).Value = EY_6.Text

            ' Season percentages go in column 1, past shares in column 2 and future shares in
            ' column 3, spring to winter in rows 6 to 9.
            .FpSpread1.Sheets("Mechanistic").Cells(6, 1).Value = SpringPTxt.Text
            .FpSpread1.Sheets("Mechanistic").Cells(7, 1).Value = SummerPTxt.Text
            .FpSpread1.Sheets("Mechanistic").Cells(8, 1).Value = FallPTxt.Text
            .FpSpread1.Sheets("Mechanistic").Cells(9, 1).Value = WinterPTxt.Text
            ' This is the sum of the four season percentages as entered, for example 25+25+25+25 =
            ' 100. It is shown only and not checked.
            .FpSpread1.Sheets("Mechanistic").Cells(10, 1).Value = Convert.ToDouble(SpringPTxt.Text) + Convert.ToDouble(SummerPTxt.Text) + Convert.ToDouble(FallPTxt.Text) + Convert.ToDouble(WinterPTxt.Text)
            ' A blank PastESALs counts as Nothing, so the past split is skipped and those cells
            ' keep their previous contents. Each share is the season percent x ESALs x 0.01, for
            ' example 30 x 1,000,000 x 0.01 = 300,000.
            If Not PastESALs.Text = Nothing Then
                ' Past shares are stored as plain unformatted numbers, unlike the future shares in
                ' column 3, which become formatted text. A PastESALs entry that is not empty but
                ' is non-numeric throws FormatException here, after all the earlier cells have
                ' already been written.
                .FpSpread1.Sheets("Mechanistic").Cells(6, 2).Value = Convert.ToDouble(SpringPTxt.Text) * Convert.ToDouble(PastESALs.Text) * 0.01
                ' Each season applies its own percentage to the same PastESALs total. For example,
                ' a summer share of 20 with 500,000 past ESALs gives 100,000.
                .FpSpread1.Sheets("Mechanistic").Cells(7, 2).Value = Convert.ToDouble(SummerPTxt.Text) * Convert.ToDouble(PastESALs.Text) * 0.01
                .FpSpread1.Sheets("Mechanistic").Cells(8, 2).Value = Convert.ToDouble(FallPTxt.Text) * Convert.ToDouble(PastESALs.Text) * 0.01
                .FpSpread1.Sheets("Mechanistic").Cells(9, 2).Value = Convert.ToDouble(WinterPTxt.Text) * Convert.ToDouble(PastESALs.Text) * 0.01
            End If
            ' Future shares are stored as text formatted "#,###", for example 1234567.8 becomes
            ' "1,234,568". A zero share shows as blank text.
            .FpSpread1.Sheets("Mechanistic").Cells(6, 3).Value = Format(Convert.ToDouble(SpringPTxt.Text) * Convert.ToDouble(FutureESALs.Text) * 0.01, "#,###")
            .FpSpread1.Sheets("Mechanistic").Cells(7, 3).Value = Format(Convert.ToDouble(SummerPTxt.Text) * Convert.ToDouble(FutureESALs.Text) * 0.01, "#,###")
            .FpSpread1.Sheets("Mechanistic").Cells(8, 3).Value = Format(Convert.ToDouble(FallPTxt.Text) * Convert.ToDouble(FutureESALs.Text) * 0.01, "#,###")
            ' FutureESALs is parsed here for all four seasons, even when the damage loop never
            ' needed it, so a bad entry fails here at the latest. The season texts parsed without
            ' error at the top of the method, so they do not fail here.
            .FpSpread1.Sheets("Mechanistic").Cells(9, 3).Value = Format(Convert.ToDouble(WinterPTxt.Text) * Convert.ToDouble(FutureESALs.Text) * 0.01, "#,###")

            ' And binds tighter than Or, so this reads: new design, or (overlay checked and
            ' ComputingOverlay True and AllLayersAreAdequate()). VB Or and And do not
            ' short-circuit, so AllLayersAreAdequate() runs on every call, including new designs.
            ' With overlay checked, ComputingOverlay True and some layer inadequate, neither this
            ' branch nor the ElseIf runs. In that case no layer rows are written and this form
            ' stays open.
            If chkOverlay.Checked = False Or chkOverlay.Checked = True And ComputingOverlay = True And AllLayersAreAdequate() = True Then
                ' Each layer uses a block of five rows: spring, summer, fall and winter in rows
                ' 8+5n to 11+5n, and totals in row 12+5n. For example, layer 3 uses rows 23 to 26
                ' with totals in row 27. Columns are: 8 strain in microstrain, 9 stress, 10 cycles
                ' in millions, 11 past damage, 12 future damage, 13 past plus future.
                If NumberLayers >= 1 Then
                    ' Within each five-row block, the input cells sit at fixed offsets from the
                    ' block's first row r. Thickness label and value go in row r+1, columns 0 and
                    ' 1. Critical depth goes in row r+1, column 2. The name goes in row r+2,
                    ' column 1, and the TAI marker in row r+3, column 1. For this first block r is
                    ' 13, so the name lands in row 15 and the marker in row 16.
                    .FpSpread1.Sheets("Mechanistic").Cells(15, 1).Value = L1NameTxt.Text
                    ' The critical depth shown is taken from season 1 only.
                    .FpSpread1.Sheets("Mechanistic").Cells(14, 2).Value = StructuralSection(1, 1).CriticalZcoordinate
                    ' Both branches copy the same thickness text. Only the label in column 0
                    ' changes, and the value itself is not converted.
                    If UnitType1.Checked Then
                        .FpSpread1.Sheets("Mechanistic").Cells(14, 0).Value = "Thickness (mm):"
                        .FpSpread1.Sheets("Mechanistic").Cells(14, 1).Value = L1ThickTxt.Text
                    Else
                        .FpSpread1.Sheets("Mechanistic").Cells(14, 0).Value = "Thickness (in):"
                        .FpSpread1.Sheets("Mechanistic").Cells(14, 1).Value = L1ThickTxt.Text
                    End If
                    ' The sheet chooses the strain or stress column from TAI1CkBx. The loop above
                    ' chose strain or stress from BoundLayer, and the two flags are read
                    ' separately.
                    If TAI1CkBx.Checked Then
                        ' These three inputs fill rows r to r+2 of column 4. The density unit
                        ' label sits in column 3, beside the density value.
                        .FpSpread1.Sheets("Mechanistic").Cells(13, 4).Value = A1AirTxt.Text
                        .FpSpread1.Sheets("Mechanistic").Cells(14, 4).Value = A1AspTxt.Text
                        .FpSpread1.Sheets("Mechanistic").Cells(15, 4).Value = A1DenTxt.Text
                        ' The Yes marker appears only for TAI layers. When the box is unchecked,
                        ' this cell is not written and keeps its earlier contents.
                        .FpSpread1.Sheets("Mechanistic").Cells(16, 1).Value = "Yes"
                        ' This is a single-line If with Else, so exactly one of the two density
                        ' labels is written.
                        If UnitType1.Checked Then .FpSpread1.Sheets("Mechanistic").Cells(15, 3).Value = "Density (kg/m3)" Else .FpSpread1.Sheets("Mechanistic").Cells(15, 3).Value = "Density (pcf)"
                        ' Strain goes back to microstrain with two decimals, for example
                        ' 0.000153456 becomes 153.46.
                        .FpSpread1.Sheets("Mechanistic").Cells(13, 8).Value = Math.Round(StructuralSection(1, 1).MaxStrain * 1000000, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(14, 8).Value = Math.Round(StructuralSection(2, 1).MaxStrain * 1000000, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(15, 8).Value = Math.Round(StructuralSection(3, 1).MaxStrain * 1000000, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(16, 8).Value = Math.Round(StructuralSection(4, 1).MaxStrain * 1000000, 2)
                    Else
                        ' Stress is rounded to two decimals without scaling, in the units
                        ' StructuralSection holds. For example, 85.456 becomes 85.46.
                        .FpSpread1.Sheets("Mechanistic").Cells(13, 9).Value = Math.Round(StructuralSection(1, 1).MaxStress, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(14, 9).Value = Math.Round(StructuralSection(2, 1).MaxStress, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(15, 9).Value = Math.Round(StructuralSection(3, 1).MaxStress, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(16, 9).Value = Math.Round(StructuralSection(4, 1).MaxStress, 2)

                    End If
                    ' Columns 6 and 7 take the layer's per-season M and P text fields, spring to
                    ' winter in rows 13 to 16.
                    .FpSpread1.Sheets("Mechanistic").Cells(13, 6).Value = L1SprMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(13, 7).Value = L1SprPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(14, 6).Value = L1SumMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(14, 7).Value = L1SumPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(15, 6).Value = L1FallMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(15, 7).Value = L1FallPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(16, 6).Value = L1WinMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(16, 7).Value = L1WinPTxt.Text
                    ' Cycles are shown in millions with two decimals, for example 4,567,000
                    ' becomes 4.57.
                    .FpSpread1.Sheets("Mechanistic").Cells(13, 10).Value = Math.Round(StructuralSection(1, 1).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(14, 10).Value = Math.Round(StructuralSection(2, 1).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(15, 10).Value = Math.Round(StructuralSection(3, 1).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(16, 10).Value = Math.Round(StructuralSection(4, 1).CyclesToFailure / 1000000, 2)
                    ' Damage percentages are rounded to two decimals with Math.Round's default
                    ' round-half-to-even rule, so an exact 0.125 shows as 0.12, not 0.13.
                    .FpSpread1.Sheets("Mechanistic").Cells(13, 12).Value = Math.Round(StructuralSection(1, 1).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(14, 12).Value = Math.Round(StructuralSection(2, 1).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(15, 12).Value = Math.Round(StructuralSection(3, 1).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(16, 12).Value = Math.Round(StructuralSection(4, 1).FutureDamage, 2)
                    ' Past damage is written on every run, new designs included. For new designs
                    ' these cells are later hidden by font colour rather than left empty.
                    .FpSpread1.Sheets("Mechanistic").Cells(13, 11).Value = Math.Round(StructuralSection(1, 1).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(14, 11).Value = Math.Round(StructuralSection(2, 1).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(15, 11).Value = Math.Round(StructuralSection(3, 1).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(16, 11).Value = Math.Round(StructuralSection(4, 1).PastDamage, 2)
                    ' Totals are built from the already rounded cells, so each sum matches the
                    ' displayed figures rather than the unrounded damage values.
                    .FpSpread1.Sheets("Mechanistic").Cells(13, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(13, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(13, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(14, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(14, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(14, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(15, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(15, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(15, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(16, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(16, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(16, 12).Value
                    ' Row 17 sums the four seasons in each damage column. Cell (17,13) is the
                    ' layer's total damage tested against 100%.
                    .FpSpread1.Sheets("Mechanistic").Cells(17, 12).Value = .FpSpread1.Sheets("Mechanistic").Cells(16, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(15, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(14, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(13, 12).Value
                    ' Because the season cells were rounded first, small differences add up in
                    ' this row. For example, four seasons at 1.004 each show 1.00, and the total
                    ' shows 4.00 rather than 4.02.
                    .FpSpread1.Sheets("Mechanistic").Cells(17, 11).Value = .FpSpread1.Sheets("Mechanistic").Cells(16, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(15, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(14, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(13, 11).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(17, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(16, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(15, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(14, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(13, 13).Value
                    ' Every block writes the same warning text, so once any layer exceeds 100% the
                    ' message stays. No later block clears it.
                    If .FpSpread1.Sheets("Mechanistic").Cells(17, 13).Value > 100 Then
                        ' Only the total cell turns yellow. The four season rows above it keep
                        ' their backgrounds.
                        .FpSpread1.Sheets("Mechanistic").Cells(17, 13).BackColor = Color.Yellow
                        .FpSpread1.Sheets("Mechanistic").Cells(1, 11).Text = "At least one layer damage is more than 100%."
                        .FpSpread1.Sheets("Mechanistic").Cells(1, 11).BackColor = Color.Yellow
                    Else
                        ' This reset matters because overlay passes do not clear the tab. Without
                        ' it, a yellow total from an earlier pass would stay after the damage fell
                        ' back to 100% or less.
                        .FpSpread1.Sheets("Mechanistic").Cells(17, 13).BackColor = SystemColors.ControlLight
                    End If
                    ' Past-damage shading: over 100% is salmon and sets ACDamageOver100, over 80%
                    ' is yellow, and anything else goes back to the ControlLight background.
                    If TAI1CkBx.Checked Then
                        If .FpSpread1.Sheets("Mechanistic").Cells(17, 11).Value > 100 Then
                            .FpSpread1.Sheets("Mechanistic").Cells(17, 11).BackColor = Color.LightSalmon
                            ' This flag is only ever set to True in this method, never back to
                            ' False. It decides at the end whether the past-damage column is
                            ' revealed.
                            ACDamageOver100 = True
                        ' The bands are strict. A past total of 100.00 is yellow, 100.01 is
                        ' salmon, and 80.00 goes back to ControlLight.
                        ElseIf .FpSpread1.Sheets("Mechanistic").Cells(17, 11).Value > 80 Then
                            .FpSpread1.Sheets("Mechanistic").Cells(17, 11).BackColor = Color.Yellow
                        Else
                            .FpSpread1.Sheets("Mechanistic").Cells(17, 11).BackColor = SystemColors.ControlLight
                        End If
                    End If
                End If

                ' The second block repeats the first with layer 2, TAI2CkBx and rows 18 to 22. For
                ' example, the fall MaxStrain of layer 2 goes to row 20, column 8, and the block's
                ' total damage to row 22, column 13.
                If NumberLayers >= 2 Then
                    .FpSpread1.Sheets("Mechanistic").Cells(20, 1).Value = L2NameTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(19, 2).Value = StructuralSection(1, 2).CriticalZcoordinate
                    If UnitType1.Checked Then
                        .FpSpread1.Sheets("Mechanistic").Cells(19, 0).Value = "Thickness (mm):"
                        .FpSpread1.Sheets("Mechanistic").Cells(19, 1).Value = L2ThickTxt.Text
                    Else
                        .FpSpread1.Sheets("Mechanistic").Cells(19, 0).Value = "Thickness (in):"
                        .FpSpread1.Sheets("Mechanistic").Cells(19, 1).Value = L2ThickTxt.Text
                    End If
                    If TAI2CkBx.Checked Then
                        .FpSpread1.Sheets("Mechanistic").Cells(18, 4).Value = A2AirTxt.Text
                        .FpSpread1.Sheets("Mechanistic").Cells(19, 4).Value = A2AspTxt.Text
                        .FpSpread1.Sheets("Mechanistic").Cells(20, 4).Value = A2DenTxt.Text
                        .FpSpread1.Sheets("Mechanistic").Cells(21, 1).Value = "Yes"
                        If UnitType1.Checked Then .FpSpread1.Sheets("Mechanistic").Cells(20, 3).Value = "Density (kg/m3)" Else .FpSpread1.Sheets("Mechanistic").Cells(20, 3).Value = "Density (pcf)"
                        .FpSpread1.Sheets("Mechanistic").Cells(18, 8).Value = Math.Round(StructuralSection(1, 2).MaxStrain * 1000000, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(19, 8).Value = Math.Round(StructuralSection(2, 2).MaxStrain * 1000000, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(20, 8).Value = Math.Round(StructuralSection(3, 2).MaxStrain * 1000000, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(21, 8).Value = Math.Round(StructuralSection(4, 2).MaxStrain * 1000000, 2)
                    Else
                        .FpSpread1.Sheets("Mechanistic").Cells(18, 9).Value = Math.Round(StructuralSection(1, 2).MaxStress, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(19, 9).Value = Math.Round(StructuralSection(2, 2).MaxStress, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(20, 9).Value = Math.Round(StructuralSection(3, 2).MaxStress, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(21, 9).Value = Math.Round(StructuralSection(4, 2).MaxStress, 2)

                    End If
                    .FpSpread1.Sheets("Mechanistic").Cells(18, 6).Value = L2SprMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(18, 7).Value = L2SprPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(19, 6).Value = L2SumMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(19, 7).Value = L2SumPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(20, 6).Value = L2FallMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(20, 7).Value = L2FallPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(21, 6).Value = L2WinMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(21, 7).Value = L2WinPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(18, 10).Value = Math.Round(StructuralSection(1, 2).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(19, 10).Value = Math.Round(StructuralSection(2, 2).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(20, 10).Value = Math.Round(StructuralSection(3, 2).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(21, 10).Value = Math.Round(StructuralSection(4, 2).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(18, 12).Value = Math.Round(StructuralSection(1, 2).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(19, 12).Value = Math.Round(StructuralSection(2, 2).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(20, 12).Value = Math.Round(StructuralSection(3, 2).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(21, 12).Value = Math.Round(StructuralSection(4, 2).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(18, 11).Value = Math.Round(StructuralSection(1, 2).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(19, 11).Value = Math.Round(StructuralSection(2, 2).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(20, 11).Value = Math.Round(StructuralSection(3, 2).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(21, 11).Value = Math.Round(StructuralSection(4, 2).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(18, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(18, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(18, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(19, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(19, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(19, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(20, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(20, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(20, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(21, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(21, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(21, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(22, 12).Value = .FpSpread1.Sheets("Mechanistic").Cells(21, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(20, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(19, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(18, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(22, 11).Value = .FpSpread1.Sheets("Mechanistic").Cells(21, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(20, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(19, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(18, 11).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(22, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(21, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(20, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(19, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(18, 13).Value
                    ' This is the same over-100 test as the first block. The status text it writes
                    ' is identical, so the message does not say which layer exceeded the limit.
                    If .FpSpread1.Sheets("Mechanistic").Cells(22, 13).Value > 100 Then
                        .FpSpread1.Sheets("Mechanistic").Cells(22, 13).BackColor = Color.Yellow
                        .FpSpread1.Sheets("Mechanistic").Cells(1, 11).Text = "At least one layer damage is more than 100%."
                        .FpSpread1.Sheets("Mechanistic").Cells(1, 11).BackColor = Color.Yellow
                    Else
                        .FpSpread1.Sheets("Mechanistic").Cells(22, 13).BackColor = SystemColors.ControlLight
                    End If
                    ' The past-damage bands here match the first block and run only when TAI2CkBx
                    ' is checked. An unchecked box leaves the past total's background as it was.
                    If TAI2CkBx.Checked Then
                        If .FpSpread1.Sheets("Mechanistic").Cells(22, 11).Value > 100 Then
                            .FpSpread1.Sheets("Mechanistic").Cells(22, 11).BackColor = Color.LightSalmon
                            ACDamageOver100 = True
                        ElseIf .FpSpread1.Sheets("Mechanistic").Cells(22, 11).Value > 80 Then
                            .FpSpread1.Sheets("Mechanistic").Cells(22, 11).BackColor = Color.Yellow
                        Else
                            .FpSpread1.Sheets("Mechanistic").Cells(22, 11).BackColor = SystemColors.ControlLight
                        End If
                    End If
                End If

                ' From this block on, the over-100 past-damage test sits inside the Else of the
                ' total-damage test. The block's TAI shading step follows after the NumberLayers
                ' test closes, not inside it.
                If NumberLayers >= 3 Then
                    .FpSpread1.Sheets("Mechanistic").Cells(25, 1).Value = L3NameTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(24, 2).Value = StructuralSection(1, 3).CriticalZcoordinate
                    If UnitType1.Checked Then
                        .FpSpread1.Sheets("Mechanistic").Cells(24, 0).Value = "Thickness (mm):"
                        .FpSpread1.Sheets("Mechanistic").Cells(24, 1).Value = L3ThickTxt.Text
                    Else
                        .FpSpread1.Sheets("Mechanistic").Cells(24, 0).Value = "Thickness (in):"
                        .FpSpread1.Sheets("Mechanistic").Cells(24, 1).Value = L3ThickTxt.Text
                    End If
                    If TAI3CkBx.Checked Then
                        .FpSpread1.Sheets("Mechanistic").Cells(23, 4).Value = A3AirTxt.Text
                        .FpSpread1.Sheets("Mechanistic").Cells(24, 4).Value = A3AspTxt.Text
                        .FpSpread1.Sheets("Mechanistic").Cells(25, 4).Value = A3DenTxt.Text
                        .FpSpread1.Sheets("Mechanistic").Cells(26, 1).Value = "Yes"
                        If UnitType1.Checked Then .FpSpread1.Sheets("Mechanistic").Cells(25, 3).Value = "Density (kg/m3)" Else .FpSpread1.Sheets("Mechanistic").Cells(25, 3).Value = "Density (pcf)"
                        .FpSpread1.Sheets("Mechanistic").Cells(23, 8).Value = Math.Round(StructuralSection(1, 3).MaxStrain * 1000000, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(24, 8).Value = Math.Round(StructuralSection(2, 3).MaxStrain * 1000000, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(25, 8).Value = Math.Round(StructuralSection(3, 3).MaxStrain * 1000000, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(26, 8).Value = Math.Round(StructuralSection(4, 3).MaxStrain * 1000000, 2)
                    Else
                        .FpSpread1.Sheets("Mechanistic").Cells(23, 9).Value = Math.Round(StructuralSection(1, 3).MaxStress, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(24, 9).Value = Math.Round(StructuralSection(2, 3).MaxStress, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(25, 9).Value = Math.Round(StructuralSection(3, 3).MaxStress, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(26, 9).Value = Math.Round(StructuralSection(4, 3).MaxStress, 2)

                    End If
                    .FpSpread1.Sheets("Mechanistic").Cells(23, 6).Value = L3SprMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(23, 7).Value = L3SprPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(24, 6).Value = L3SumMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(24, 7).Value = L3SumPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(25, 6).Value = L3FallMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(25, 7).Value = L3FallPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(26, 6).Value = L3WinMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(26, 7).Value = L3WinPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(23, 10).Value = Math.Round(StructuralSection(1, 3).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(24, 10).Value = Math.Round(StructuralSection(2, 3).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(25, 10).Value = Math.Round(StructuralSection(3, 3).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(26, 10).Value = Math.Round(StructuralSection(4, 3).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(23, 12).Value = Math.Round(StructuralSection(1, 3).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(24, 12).Value = Math.Round(StructuralSection(2, 3).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(25, 12).Value = Math.Round(StructuralSection(3, 3).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(26, 12).Value = Math.Round(StructuralSection(4, 3).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(23, 11).Value = Math.Round(StructuralSection(1, 3).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(24, 11).Value = Math.Round(StructuralSection(2, 3).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(25, 11).Value = Math.Round(StructuralSection(3, 3).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(26, 11).Value = Math.Round(StructuralSection(4, 3).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(23, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(23, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(23, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(24, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(24, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(24, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(25, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(25, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(25, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(26, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(26, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(26, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(27, 12).Value = .FpSpread1.Sheets("Mechanistic").Cells(26, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(25, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(24, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(23, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(27, 11).Value = .FpSpread1.Sheets("Mechanistic").Cells(26, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(25, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(24, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(23, 11).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(27, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(26, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(25, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(24, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(23, 13).Value
                    If .FpSpread1.Sheets("Mechanistic").Cells(27, 13).Value > 100 Then
                        .FpSpread1.Sheets("Mechanistic").Cells(27, 13).BackColor = Color.Yellow
                        .FpSpread1.Sheets("Mechanistic").Cells(1, 11).Text = "At least one layer damage is more than 100%."
                        .FpSpread1.Sheets("Mechanistic").Cells(1, 11).BackColor = Color.Yellow
                    Else
                        ' When the total is 100 or less but past damage is over 100, the past cell
                        ' turns salmon. In that case the total cell keeps the background it had
                        ' before this run.
                        If .FpSpread1.Sheets("Mechanistic").Cells(27, 11).Value > 100 Then
                            .FpSpread1.Sheets("Mechanistic").Cells(27, 11).BackColor = Color.LightSalmon
                            ACDamageOver100 = True
                        Else
                            ' Only the total cell is reset here. Cell (27,11) is not touched on
                            ' this path; it gets its colour from the TAI3 step below when TAI3CkBx
                            ' is checked.
                            .FpSpread1.Sheets("Mechanistic").Cells(27, 13).BackColor = SystemColors.ControlLight
                        End If
                    End If
                End If
                ' This shading sits outside the NumberLayers test. It therefore also runs when
                ' fewer than three layers were written, and it reads whatever cell (27,11) already
                ' holds.
                If TAI3CkBx.Checked Then
                    If .FpSpread1.Sheets("Mechanistic").Cells(27, 11).Value > 100 Then
                        .FpSpread1.Sheets("Mechanistic").Cells(27, 11).BackColor = Color.LightSalmon
                        ACDamageOver100 = True
                    ElseIf .FpSpread1.Sheets("Mechanistic").Cells(27, 11).Value > 80 Then
                        .FpSpread1.Sheets("Mechanistic").Cells(27, 11).BackColor = Color.Yellow
                    Else
                        .FpSpread1.Sheets("Mechanistic").Cells(27, 11).BackColor = SystemColors.ControlLight
                    End If
                End If

                ' The fourth block follows the third, with layer 4, TAI4CkBx and rows 28 to 32.
                ' Its total damage is in row 32, column 13.
                If NumberLayers >= 4 Then
                    .FpSpread1.Sheets("Mechanistic").Cells(30, 1).Value = L4NameTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(29, 2).Value = StructuralSection(1, 4).CriticalZcoordinate
                    If UnitType1.Checked Then
                        .FpSpread1.Sheets("Mechanistic").Cells(29, 0).Value = "Thickness (mm):"
                        .FpSpread1.Sheets("Mechanistic").Cells(29, 1).Value = L4ThickTxt.Text
                    Else
                        .FpSpread1.Sheets("Mechanistic").Cells(29, 0).Value = "Thickness (in):"
                        .FpSpread1.Sheets("Mechanistic").Cells(29, 1).Value = L4ThickTxt.Text
                    End If
                    If TAI4CkBx.Checked Then
                        .FpSpread1.Sheets("Mechanistic").Cells(28, 4).Value = A4AirTxt.Text
                        .FpSpread1.Sheets("Mechanistic").Cells(29, 4).Value = A4AspTxt.Text
                        .FpSpread1.Sheets("Mechanistic").Cells(30, 4).Value = A4DenTxt.Text
                        .FpSpread1.Sheets("Mechanistic").Cells(31, 1).Value = "Yes"
                        If UnitType1.Checked Then .FpSpread1.Sheets("Mechanistic").Cells(30, 3).Value = "Density (kg/m3)" Else .FpSpread1.Sheets("Mechanistic").Cells(30, 3).Value = "Density (pcf)"
                        .FpSpread1.Sheets("Mechanistic").Cells(28, 8).Value = Math.Round(StructuralSection(1, 4).MaxStrain * 1000000, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(29, 8).Value = Math.Round(StructuralSection(2, 4).MaxStrain * 1000000, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(30, 8).Value = Math.Round(StructuralSection(3, 4).MaxStrain * 1000000, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(31, 8).Value = Math.Round(StructuralSection(4, 4).MaxStrain * 1000000, 2)
                    Else
                        .FpSpread1.Sheets("Mechanistic").Cells(28, 9).Value = Math.Round(StructuralSection(1, 4).MaxStress, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(29, 9).Value = Math.Round(StructuralSection(2, 4).MaxStress, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(30, 9).Value = Math.Round(StructuralSection(3, 4).MaxStress, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(31, 9).Value = Math.Round(StructuralSection(4, 4).MaxStress, 2)

                    End If
                    .FpSpread1.Sheets("Mechanistic").Cells(28, 6).Value = L4SprMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(28, 7).Value = L4SprPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(29, 6).Value = L4SumMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(29, 7).Value = L4SumPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(30, 6).Value = L4FallMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(30, 7).Value = L4FallPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(31, 6).Value = L4WinMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(31, 7).Value = L4WinPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(28, 10).Value = Math.Round(StructuralSection(1, 4).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(29, 10).Value = Math.Round(StructuralSection(2, 4).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(30, 10).Value = Math.Round(StructuralSection(3, 4).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(31, 10).Value = Math.Round(StructuralSection(4, 4).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(28, 12).Value = Math.Round(StructuralSection(1, 4).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(29, 12).Value = Math.Round(StructuralSection(2, 4).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(30, 12).Value = Math.Round(StructuralSection(3, 4).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(31, 12).Value = Math.Round(StructuralSection(4, 4).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(28, 11).Value = Math.Round(StructuralSection(1, 4).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(29, 11).Value = Math.Round(StructuralSection(2, 4).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(30, 11).Value = Math.Round(StructuralSection(3, 4).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(31, 11).Value = Math.Round(StructuralSection(4, 4).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(28, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(28, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(28, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(29, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(29, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(29, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(30, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(30, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(30, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(31, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(31, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(31, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(32, 12).Value = .FpSpread1.Sheets("Mechanistic").Cells(31, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(30, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(29, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(28, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(32, 11).Value = .FpSpread1.Sheets("Mechanistic").Cells(31, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(30, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(29, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(28, 11).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(32, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(31, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(30, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(29, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(28, 13).Value
                    If .FpSpread1.Sheets("Mechanistic").Cells(32, 13).Value > 100 Then
                        .FpSpread1.Sheets("Mechanistic").Cells(32, 13).BackColor = Color.Yellow
                        .FpSpread1.Sheets("Mechanistic").Cells(1, 11).Text = "At least one layer damage is more than 100%."
                        .FpSpread1.Sheets("Mechanistic").Cells(1, 11).BackColor = Color.Yellow
                    Else
                        ' The order is the same as in the third block: past damage is tested only
                        ' when the total stays at 100 or less.
                        If .FpSpread1.Sheets("Mechanistic").Cells(32, 11).Value > 100 Then
                            .FpSpread1.Sheets("Mechanistic").Cells(32, 11).BackColor = Color.LightSalmon
                            ACDamageOver100 = True
                        Else
                            .FpSpread1.Sheets("Mechanistic").Cells(32, 13).BackColor = SystemColors.ControlLight
                        End If
                    End If
                End If
                ' As with the third block, this step runs whether or not a fourth layer exists,
                ' and it tests the current contents of cell (32,11).
                If TAI4CkBx.Checked Then
                    If .FpSpread1.Sheets("Mechanistic").Cells(32, 11).Value > 100 Then
                        .FpSpread1.Sheets("Mechanistic").Cells(32, 11).BackColor = Color.LightSalmon
                        ACDamageOver100 = True
                    ElseIf .FpSpread1.Sheets("Mechanistic").Cells(32, 11).Value > 80 Then
                        .FpSpread1.Sheets("Mechanistic").Cells(32, 11).BackColor = Color.Yellow
                    Else
                        .FpSpread1.Sheets("Mechanistic").Cells(32, 11).BackColor = SystemColors.ControlLight
                    End If
                End If

                ' The fifth layer is always shown as an unbound layer: stress only, with no TAI
                ' branch.
                If NumberLayers >= 5 Then
                    ' Layer 5 uses rows 33 to 37. Only stress, cycles and damage are written, so
                    ' the strain column and the TAI input cells of this block keep their earlier
                    ' contents.
                    .FpSpread1.Sheets("Mechanistic").Cells(35, 1).Value = L5NameTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(34, 2).Value = StructuralSection(1, 5).CriticalZcoordinate
                    If UnitType1.Checked Then
                        .FpSpread1.Sheets("Mechanistic").Cells(34, 0).Value = "Thickness (mm):"
                        .FpSpread1.Sheets("Mechanistic").Cells(34, 1).Value = L5ThickTxt.Text
                    Else
                        .FpSpread1.Sheets("Mechanistic").Cells(34, 0).Value = "Thickness (in):"
                        .FpSpread1.Sheets("Mechanistic").Cells(34, 1).Value = L5ThickTxt.Text
                    End If
                    ' MaxStress is rounded to two decimals for all four seasons. There is no check
                    ' box test here, so layer 5 never shows strain.
                    .FpSpread1.Sheets("Mechanistic").Cells(33, 9).Value = Math.Round(StructuralSection(1, 5).MaxStress, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(34, 9).Value = Math.Round(StructuralSection(2, 5).MaxStress, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(35, 9).Value = Math.Round(StructuralSection(3, 5).MaxStress, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(36, 9).Value = Math.Round(StructuralSection(4, 5).MaxStress, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(33, 6).Value = L5SprMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(33, 7).Value = L5SprPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(34, 6).Value = L5SumMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(34, 7).Value = L5SumPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(35, 6).Value = L5FallMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(35, 7).Value = L5FallPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(36, 6).Value = L5WinMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(36, 7).Value = L5WinPTxt.Text
                    ' Cycles for layer 5 appear in millions, as in the other blocks. For example,
                    ' 12,340,000 shows as 12.34.
                    .FpSpread1.Sheets("Mechanistic").Cells(33, 10).Value = Math.Round(StructuralSection(1, 5).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(34, 10).Value = Math.Round(StructuralSection(2, 5).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(35, 10).Value = Math.Round(StructuralSection(3, 5).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(36, 10).Value = Math.Round(StructuralSection(4, 5).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(33, 12).Value = Math.Round(StructuralSection(1, 5).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(34, 12).Value = Math.Round(StructuralSection(2, 5).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(35, 12).Value = Math.Round(StructuralSection(3, 5).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(36, 12).Value = Math.Round(StructuralSection(4, 5).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(33, 11).Value = Math.Round(StructuralSection(1, 5).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(34, 11).Value = Math.Round(StructuralSection(2, 5).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(35, 11).Value = Math.Round(StructuralSection(3, 5).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(36, 11).Value = Math.Round(StructuralSection(4, 5).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(33, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(33, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(33, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(34, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(34, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(34, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(35, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(35, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(35, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(36, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(36, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(36, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(37, 12).Value = .FpSpread1.Sheets("Mechanistic").Cells(36, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(35, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(34, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(33, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(37, 11).Value = .FpSpread1.Sheets("Mechanistic").Cells(36, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(35, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(34, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(33, 11).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(37, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(36, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(35, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(34, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(33, 13).Value
                    ' As in blocks three and four, past damage over 100 is checked only when the
                    ' total is not over 100. This block also has no separate TAI shading step
                    ' after it.
                    If .FpSpread1.Sheets("Mechanistic").Cells(37, 13).Value > 100 Then
                        .FpSpread1.Sheets("Mechanistic").Cells(37, 13).BackColor = Color.Yellow
                        .FpSpread1.Sheets("Mechanistic").Cells(1, 11).Text = "At least one layer damage is more than 100%."
                        .FpSpread1.Sheets("Mechanistic").Cells(1, 11).BackColor = Color.Yellow
                    Else
                        If .FpSpread1.Sheets("Mechanistic").Cells(37, 11).Value > 100 Then
                            .FpSpread1.Sheets("Mechanistic").Cells(37, 11).BackColor = Color.LightSalmon
                            ACDamageOver100 = True
                        Else
                            .FpSpread1.Sheets("Mechanistic").Cells(37, 13).BackColor = SystemColors.ControlLight
                        End If
                    End If
                End If

                ' The Mechanistic sheet is made active and the workbook is marked as changed
                ' before the form is brought forward.
                .FpSpread1.ActiveSheet = .FpSpread1.Sheets("Mechanistic")
                .DataChanged = True
                ' BringToFront runs before Me.Close, so the workbook is already on top when this
                ' form closes.
                .BringToFront()
                ' Close does not end this method. After the With block, the font colour and status
                ' message steps still run against TotalResults.
                Me.Close()

            ElseIf (chkOverlay.Checked And ComputingOverlay = False And AsphaltLayerFailed(FailedLayers, FailedLayers)) Or (chkOverlay.Checked And ComputingOverlay = False And AllLayersAreAdequate()) Or (chkOverlay.Checked And ComputingOverlay = False And AllLayersAreAdequate() = False) Then
                ' If both tests hold, the later "NOT Recommended" text and colour replace "NOT
                ' Required". Cell (14,1) is the first block's thickness cell.
                If AllLayersAreAdequate() Then
                    .FpSpread1.Sheets("Mechanistic").Cells(14, 1).Value = "N/A"
                    .FpSpread1.Sheets("Mechanistic").Cells(1, 11).Value = "Overlay NOT Required"
                    .FpSpread1.Sheets("Mechanistic").Cells(1, 11).BackColor = Color.LightGreen
                End If
                ' AsphaltLayerFailed is evaluated again here, with FailedLayers passed in both
                ' argument positions, as in the ElseIf test.
                If AsphaltLayerFailed(FailedLayers, FailedLayers) Then
                    .FpSpread1.Sheets("Mechanistic").Cells(14, 1).Value = "N/A"
                    .FpSpread1.Sheets("Mechanistic").Cells(1, 11).Value = "Overlay NOT Recommended"
                    .FpSpread1.Sheets("Mechanistic").Cells(1, 11).BackColor = Color.LightSalmon
                End If
                ' In this pass the first block, rows 13 to 17, receives only the layer 1 inputs
                ' and no results. StructuralSection layer k is written one block lower, beside the
                ' inputs for layer k+1. The test holds for any non-negative NumberLayers.
                If NumberLayers >= 0 Then
                    ' Only the thickness label is written for this block. Cell (14,1) keeps the
                    ' N/A set above, or its earlier contents when neither test held.
                    .FpSpread1.Sheets("Mechanistic").Cells(15, 1).Value = L1NameTxt.Text
                    If UnitType1.Checked Then
                        .FpSpread1.Sheets("Mechanistic").Cells(14, 0).Value = "Thickness (mm):"
                    Else
                        .FpSpread1.Sheets("Mechanistic").Cells(14, 0).Value = "Thickness (in):"
                    End If
                    ' Only the layer 1 material inputs and the Yes marker are written here. No
                    ' strain, stress, cycles or damage go into the first block in this branch.
                    If TAI1CkBx.Checked Then
                        .FpSpread1.Sheets("Mechanistic").Cells(13, 4).Value = A1AirTxt.Text
                        .FpSpread1.Sheets("Mechanistic").Cells(14, 4).Value = A1AspTxt.Text
                        .FpSpread1.Sheets("Mechanistic").Cells(15, 4).Value = A1DenTxt.Text
                        .FpSpread1.Sheets("Mechanistic").Cells(16, 1).Value = "Yes"
                        If UnitType1.Checked Then .FpSpread1.Sheets("Mechanistic").Cells(15, 3).Value = "Density (kg/m3)" Else .FpSpread1.Sheets("Mechanistic").Cells(15, 3).Value = "Density (pcf)"
                    End If
                    ' The per-season M and P text for layer 1 still fills columns 6 and 7. The
                    ' block therefore shows inputs beside result columns that this branch does not
                    ' write.
                    .FpSpread1.Sheets("Mechanistic").Cells(13, 6).Value = L1SprMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(13, 7).Value = L1SprPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(14, 6).Value = L1SumMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(14, 7).Value = L1SumPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(15, 6).Value = L1FallMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(15, 7).Value = L1FallPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(16, 6).Value = L1WinMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(16, 7).Value = L1WinPTxt.Text
                End If

                ' StructuralSection layer 1 goes into the second block, rows 18 to 22. Here past
                ' damage over 100% is shaded whether or not the TAI box is checked, with no 80%
                ' band.
                If NumberLayers >= 1 Then
                    ' The name and thickness come from the layer 2 boxes, while the depth and all
                    ' results come from StructuralSection layer 1, which matches the one-block
                    ' shift.
                    .FpSpread1.Sheets("Mechanistic").Cells(20, 1).Value = L2NameTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(19, 2).Value = StructuralSection(1, 1).CriticalZcoordinate
                    If UnitType1.Checked Then
                        .FpSpread1.Sheets("Mechanistic").Cells(19, 0).Value = "Thickness (mm):"
                        .FpSpread1.Sheets("Mechanistic").Cells(19, 1).Value = L2ThickTxt.Text
                    Else
                        .FpSpread1.Sheets("Mechanistic").Cells(19, 0).Value = "Thickness (in):"
                        .FpSpread1.Sheets("Mechanistic").Cells(19, 1).Value = L2ThickTxt.Text
                    End If
                    ' TAI2CkBx, the check box of this block's input layer, decides whether
                    ' StructuralSection layer 1 shows strain or stress here.
                    If TAI2CkBx.Checked Then
                        .FpSpread1.Sheets("Mechanistic").Cells(18, 4).Value = A2AirTxt.Text
                        .FpSpread1.Sheets("Mechanistic").Cells(19, 4).Value = A2AspTxt.Text
                        .FpSpread1.Sheets("Mechanistic").Cells(20, 4).Value = A2DenTxt.Text
                        .FpSpread1.Sheets("Mechanistic").Cells(21, 1).Value = "Yes"
                        If UnitType1.Checked Then .FpSpread1.Sheets("Mechanistic").Cells(20, 3).Value = "Density (kg/m3)" Else .FpSpread1.Sheets("Mechanistic").Cells(20, 3).Value = "Density (pcf)"
                        .FpSpread1.Sheets("Mechanistic").Cells(18, 8).Value = Math.Round(StructuralSection(1, 1).MaxStrain * 1000000, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(19, 8).Value = Math.Round(StructuralSection(2, 1).MaxStrain * 1000000, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(20, 8).Value = Math.Round(StructuralSection(3, 1).MaxStrain * 1000000, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(21, 8).Value = Math.Round(StructuralSection(4, 1).MaxStrain * 1000000, 2)
                    Else
                        .FpSpread1.Sheets("Mechanistic").Cells(18, 9).Value = Math.Round(StructuralSection(1, 1).MaxStress, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(19, 9).Value = Math.Round(StructuralSection(2, 1).MaxStress, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(20, 9).Value = Math.Round(StructuralSection(3, 1).MaxStress, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(21, 9).Value = Math.Round(StructuralSection(4, 1).MaxStress, 2)
                    End If
                    .FpSpread1.Sheets("Mechanistic").Cells(18, 6).Value = L2SprMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(18, 7).Value = L2SprPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(19, 6).Value = L2SumMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(19, 7).Value = L2SumPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(20, 6).Value = L2FallMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(20, 7).Value = L2FallPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(21, 6).Value = L2WinMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(21, 7).Value = L2WinPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(18, 10).Value = Math.Round(StructuralSection(1, 1).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(19, 10).Value = Math.Round(StructuralSection(2, 1).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(20, 10).Value = Math.Round(StructuralSection(3, 1).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(21, 10).Value = Math.Round(StructuralSection(4, 1).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(18, 12).Value = Math.Round(StructuralSection(1, 1).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(19, 12).Value = Math.Round(StructuralSection(2, 1).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(20, 12).Value = Math.Round(StructuralSection(3, 1).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(21, 12).Value = Math.Round(StructuralSection(4, 1).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(18, 11).Value = Math.Round(StructuralSection(1, 1).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(19, 11).Value = Math.Round(StructuralSection(2, 1).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(20, 11).Value = Math.Round(StructuralSection(3, 1).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(21, 11).Value = Math.Round(StructuralSection(4, 1).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(18, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(18, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(18, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(19, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(19, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(19, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(20, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(20, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(20, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(21, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(21, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(21, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(22, 12).Value = .FpSpread1.Sheets("Mechanistic").Cells(21, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(20, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(19, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(18, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(22, 11).Value = .FpSpread1.Sheets("Mechanistic").Cells(21, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(20, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(19, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(18, 11).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(22, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(21, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(20, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(19, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(18, 13).Value
                    ' The over-100 total test writes the same shared status text as in the other
                    ' branch, so a first overlay pass can show the warning too.
                    If .FpSpread1.Sheets("Mechanistic").Cells(22, 13).Value > 100 Then
                        .FpSpread1.Sheets("Mechanistic").Cells(22, 13).BackColor = Color.Yellow
                        .FpSpread1.Sheets("Mechanistic").Cells(1, 11).Text = "At least one layer damage is more than 100%."
                        .FpSpread1.Sheets("Mechanistic").Cells(1, 11).BackColor = Color.Yellow
                    Else
                        .FpSpread1.Sheets("Mechanistic").Cells(22, 13).BackColor = SystemColors.ControlLight
                    End If
                    If .FpSpread1.Sheets("Mechanistic").Cells(22, 11).Value > 100 Then
                        .FpSpread1.Sheets("Mechanistic").Cells(22, 11).BackColor = Color.LightSalmon
                        ' This sets ACDamageOver100 even when TAI2CkBx is unchecked, because the
                        ' test here does not read the check box.
                        ACDamageOver100 = True
                    Else
                        .FpSpread1.Sheets("Mechanistic").Cells(22, 11).BackColor = SystemColors.ControlLight
                    End If
                End If

                ' The third block shows StructuralSection layer 2 beside the layer 3 inputs, with
                ' TAI3CkBx choosing strain or stress. For example, season 2's results go to row
                ' 24.
                If NumberLayers >= 2 Then
                    .FpSpread1.Sheets("Mechanistic").Cells(25, 1).Value = L3NameTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(24, 2).Value = StructuralSection(1, 2).CriticalZcoordinate
                    If UnitType1.Checked Then
                        .FpSpread1.Sheets("Mechanistic").Cells(24, 0).Value = "Thickness (mm):"
                        .FpSpread1.Sheets("Mechanistic").Cells(24, 1).Value = L3ThickTxt.Text
                    Else
                        .FpSpread1.Sheets("Mechanistic").Cells(24, 0).Value = "Thickness (in):"
                        .FpSpread1.Sheets("Mechanistic").Cells(24, 1).Value = L3ThickTxt.Text
                    End If
                    If TAI3CkBx.Checked Then
                        .FpSpread1.Sheets("Mechanistic").Cells(23, 4).Value = A3AirTxt.Text
                        .FpSpread1.Sheets("Mechanistic").Cells(24, 4).Value = A3AspTxt.Text
                        .FpSpread1.Sheets("Mechanistic").Cells(25, 4).Value = A3DenTxt.Text
                        .FpSpread1.Sheets("Mechanistic").Cells(26, 1).Value = "Yes"
                        If UnitType1.Checked Then .FpSpread1.Sheets("Mechanistic").Cells(25, 3).Value = "Density (kg/m3)" Else .FpSpread1.Sheets("Mechanistic").Cells(25, 3).Value = "Density (pcf)"
                        .FpSpread1.Sheets("Mechanistic").Cells(23, 8).Value = Math.Round(StructuralSection(1, 2).MaxStrain * 1000000, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(24, 8).Value = Math.Round(StructuralSection(2, 2).MaxStrain * 1000000, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(25, 8).Value = Math.Round(StructuralSection(3, 2).MaxStrain * 1000000, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(26, 8).Value = Math.Round(StructuralSection(4, 2).MaxStrain * 1000000, 2)
                    Else
                        .FpSpread1.Sheets("Mechanistic").Cells(23, 9).Value = Math.Round(StructuralSection(1, 2).MaxStress, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(24, 9).Value = Math.Round(StructuralSection(2, 2).MaxStress, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(25, 9).Value = Math.Round(StructuralSection(3, 2).MaxStress, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(26, 9).Value = Math.Round(StructuralSection(4, 2).MaxStress, 2)
                    End If
                    .FpSpread1.Sheets("Mechanistic").Cells(23, 6).Value = L3SprMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(23, 7).Value = L3SprPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(24, 6).Value = L3SumMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(24, 7).Value = L3SumPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(25, 6).Value = L3FallMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(25, 7).Value = L3FallPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(26, 6).Value = L3WinMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(26, 7).Value = L3WinPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(23, 10).Value = Math.Round(StructuralSection(1, 2).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(24, 10).Value = Math.Round(StructuralSection(2, 2).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(25, 10).Value = Math.Round(StructuralSection(3, 2).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(26, 10).Value = Math.Round(StructuralSection(4, 2).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(23, 12).Value = Math.Round(StructuralSection(1, 2).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(24, 12).Value = Math.Round(StructuralSection(2, 2).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(25, 12).Value = Math.Round(StructuralSection(3, 2).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(26, 12).Value = Math.Round(StructuralSection(4, 2).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(23, 11).Value = Math.Round(StructuralSection(1, 2).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(24, 11).Value = Math.Round(StructuralSection(2, 2).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(25, 11).Value = Math.Round(StructuralSection(3, 2).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(26, 11).Value = Math.Round(StructuralSection(4, 2).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(23, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(23, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(23, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(24, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(24, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(24, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(25, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(25, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(25, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(26, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(26, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(26, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(27, 12).Value = .FpSpread1.Sheets("Mechanistic").Cells(26, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(25, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(24, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(23, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(27, 11).Value = .FpSpread1.Sheets("Mechanistic").Cells(26, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(25, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(24, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(23, 11).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(27, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(26, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(25, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(24, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(23, 13).Value
                    If .FpSpread1.Sheets("Mechanistic").Cells(27, 13).Value > 100 Then
                        .FpSpread1.Sheets("Mechanistic").Cells(27, 13).BackColor = Color.Yellow
                        .FpSpread1.Sheets("Mechanistic").Cells(1, 11).Text = "At least one layer damage is more than 100%."
                        .FpSpread1.Sheets("Mechanistic").Cells(1, 11).BackColor = Color.Yellow
                    Else
                        ' Past damage over 100 is tested only in the Else of the total test. When
                        ' the total is over 100, the past cell keeps its previous background and
                        ' ACDamageOver100 is not set by this block.
                        If .FpSpread1.Sheets("Mechanistic").Cells(27, 11).Value > 100 Then
                            .FpSpread1.Sheets("Mechanistic").Cells(27, 11).BackColor = Color.LightSalmon
                            ACDamageOver100 = True
                        Else
                            .FpSpread1.Sheets("Mechanistic").Cells(27, 13).BackColor = SystemColors.ControlLight
                        End If
                    End If
                End If
                ' The fourth block shows StructuralSection layer 3 beside the layer 4 inputs, with
                ' TAI4CkBx choosing the column.
                If NumberLayers >= 3 Then
                    .FpSpread1.Sheets("Mechanistic").Cells(30, 1).Value = L4NameTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(29, 2).Value = StructuralSection(1, 3).CriticalZcoordinate
                    If UnitType1.Checked Then
                        .FpSpread1.Sheets("Mechanistic").Cells(29, 0).Value = "Thickness (mm):"
                        .FpSpread1.Sheets("Mechanistic").Cells(29, 1).Value = L4ThickTxt.Text
                    Else
                        .FpSpread1.Sheets("Mechanistic").Cells(29, 0).Value = "Thickness (in):"
                        .FpSpread1.Sheets("Mechanistic").Cells(29, 1).Value = L4ThickTxt.Text
                    End If
                    If TAI4CkBx.Checked Then
                        .FpSpread1.Sheets("Mechanistic").Cells(28, 4).Value = A4AirTxt.Text
                        .FpSpread1.Sheets("Mechanistic").Cells(29, 4).Value = A4AspTxt.Text
                        .FpSpread1.Sheets("Mechanistic").Cells(30, 4).Value = A4DenTxt.Text
                        .FpSpread1.Sheets("Mechanistic").Cells(31, 1).Value = "Yes"
                        If UnitType1.Checked Then .FpSpread1.Sheets("Mechanistic").Cells(30, 3).Value = "Density (kg/m3)" Else .FpSpread1.Sheets("Mechanistic").Cells(30, 3).Value = "Density (pcf)"
                        .FpSpread1.Sheets("Mechanistic").Cells(28, 8).Value = Math.Round(StructuralSection(1, 3).MaxStrain * 1000000, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(29, 8).Value = Math.Round(StructuralSection(2, 3).MaxStrain * 1000000, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(30, 8).Value = Math.Round(StructuralSection(3, 3).MaxStrain * 1000000, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(31, 8).Value = Math.Round(StructuralSection(4, 3).MaxStrain * 1000000, 2)
                    Else
                        .FpSpread1.Sheets("Mechanistic").Cells(28, 9).Value = Math.Round(StructuralSection(1, 3).MaxStress, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(29, 9).Value = Math.Round(StructuralSection(2, 3).MaxStress, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(30, 9).Value = Math.Round(StructuralSection(3, 3).MaxStress, 2)
                        .FpSpread1.Sheets("Mechanistic").Cells(31, 9).Value = Math.Round(StructuralSection(4, 3).MaxStress, 2)
                    End If
                    .FpSpread1.Sheets("Mechanistic").Cells(28, 6).Value = L4SprMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(28, 7).Value = L4SprPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(29, 6).Value = L4SumMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(29, 7).Value = L4SumPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(30, 6).Value = L4FallMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(30, 7).Value = L4FallPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(31, 6).Value = L4WinMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(31, 7).Value = L4WinPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(28, 10).Value = Math.Round(StructuralSection(1, 3).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(29, 10).Value = Math.Round(StructuralSection(2, 3).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(30, 10).Value = Math.Round(StructuralSection(3, 3).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(31, 10).Value = Math.Round(StructuralSection(4, 3).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(28, 12).Value = Math.Round(StructuralSection(1, 3).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(29, 12).Value = Math.Round(StructuralSection(2, 3).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(30, 12).Value = Math.Round(StructuralSection(3, 3).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(31, 12).Value = Math.Round(StructuralSection(4, 3).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(28, 11).Value = Math.Round(StructuralSection(1, 3).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(29, 11).Value = Math.Round(StructuralSection(2, 3).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(30, 11).Value = Math.Round(StructuralSection(3, 3).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(31, 11).Value = Math.Round(StructuralSection(4, 3).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(28, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(28, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(28, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(29, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(29, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(29, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(30, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(30, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(30, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(31, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(31, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(31, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(32, 12).Value = .FpSpread1.Sheets("Mechanistic").Cells(31, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(30, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(29, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(28, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(32, 11).Value = .FpSpread1.Sheets("Mechanistic").Cells(31, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(30, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(29, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(28, 11).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(32, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(31, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(30, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(29, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(28, 13).Value
                    If .FpSpread1.Sheets("Mechanistic").Cells(32, 13).Value > 100 Then
                        .FpSpread1.Sheets("Mechanistic").Cells(32, 13).BackColor = Color.Yellow
                        .FpSpread1.Sheets("Mechanistic").Cells(1, 11).Text = "At least one layer damage is more than 100%."
                        .FpSpread1.Sheets("Mechanistic").Cells(1, 11).BackColor = Color.Yellow
                    Else
                        ' The Else placement is the same as in the block above. With the total
                        ' over 100, neither the salmon shading nor ACDamageOver100 comes from this
                        ' block.
                        If .FpSpread1.Sheets("Mechanistic").Cells(32, 11).Value > 100 Then
                            .FpSpread1.Sheets("Mechanistic").Cells(32, 11).BackColor = Color.LightSalmon
                            ACDamageOver100 = True
                        Else
                            .FpSpread1.Sheets("Mechanistic").Cells(32, 13).BackColor = SystemColors.ControlLight
                        End If
                    End If
                End If

                ' The fifth block shows StructuralSection layer 4 with stress only; no strain or
                ' TAI columns are written.
                If NumberLayers >= 4 Then
                    .FpSpread1.Sheets("Mechanistic").Cells(35, 1).Value = L5NameTxt.Text
                    ' The bottom block shows StructuralSection layer 4 beside the layer 5 inputs.
                    ' With NumberLayers at 4, no StructuralSection layer 5 is read in this branch.
                    .FpSpread1.Sheets("Mechanistic").Cells(34, 2).Value = StructuralSection(1, 4).CriticalZcoordinate
                    If UnitType1.Checked Then
                        .FpSpread1.Sheets("Mechanistic").Cells(34, 0).Value = "Thickness (mm):"
                        .FpSpread1.Sheets("Mechanistic").Cells(34, 1).Value = L5ThickTxt.Text
                    Else
                        .FpSpread1.Sheets("Mechanistic").Cells(34, 0).Value = "Thickness (in):"
                        .FpSpread1.Sheets("Mechanistic").Cells(34, 1).Value = L5ThickTxt.Text
                    End If
                    ' No check box test guards this block, so StructuralSection layer 4 always
                    ' shows stress here, never strain.
                    .FpSpread1.Sheets("Mechanistic").Cells(33, 9).Value = Math.Round(StructuralSection(1, 4).MaxStress, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(34, 9).Value = Math.Round(StructuralSection(2, 4).MaxStress, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(35, 9).Value = Math.Round(StructuralSection(3, 4).MaxStress, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(36, 9).Value = Math.Round(StructuralSection(4, 4).MaxStress, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(33, 6).Value = L5SprMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(33, 7).Value = L5SprPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(34, 6).Value = L5SumMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(34, 7).Value = L5SumPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(35, 6).Value = L5FallMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(35, 7).Value = L5FallPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(36, 6).Value = L5WinMTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(36, 7).Value = L5WinPTxt.Text
                    .FpSpread1.Sheets("Mechanistic").Cells(33, 10).Value = Math.Round(StructuralSection(1, 4).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(34, 10).Value = Math.Round(StructuralSection(2, 4).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(35, 10).Value = Math.Round(StructuralSection(3, 4).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(36, 10).Value = Math.Round(StructuralSection(4, 4).CyclesToFailure / 1000000, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(33, 12).Value = Math.Round(StructuralSection(1, 4).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(34, 12).Value = Math.Round(StructuralSection(2, 4).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(35, 12).Value = Math.Round(StructuralSection(3, 4).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(36, 12).Value = Math.Round(StructuralSection(4, 4).FutureDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(33, 11).Value = Math.Round(StructuralSection(1, 4).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(34, 11).Value = Math.Round(StructuralSection(2, 4).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(35, 11).Value = Math.Round(StructuralSection(3, 4).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(36, 11).Value = Math.Round(StructuralSection(4, 4).PastDamage, 2)
                    .FpSpread1.Sheets("Mechanistic").Cells(33, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(33, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(33, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(34, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(34, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(34, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(35, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(35, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(35, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(36, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(36, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(36, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(37, 12).Value = .FpSpread1.Sheets("Mechanistic").Cells(36, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(35, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(34, 12).Value + .FpSpread1.Sheets("Mechanistic").Cells(33, 12).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(37, 11).Value = .FpSpread1.Sheets("Mechanistic").Cells(36, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(35, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(34, 11).Value + .FpSpread1.Sheets("Mechanistic").Cells(33, 11).Value
                    .FpSpread1.Sheets("Mechanistic").Cells(37, 13).Value = .FpSpread1.Sheets("Mechanistic").Cells(36, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(35, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(34, 13).Value + .FpSpread1.Sheets("Mechanistic").Cells(33, 13).Value

                    If .FpSpread1.Sheets("Mechanistic").Cells(37, 13).Value > 100 Then
                        .FpSpread1.Sheets("Mechanistic").Cells(37, 13).BackColor = Color.Yellow
                        .FpSpread1.Sheets("Mechanistic").Cells(1, 11).Text = "At least one layer damage is more than 100%."
                        .FpSpread1.Sheets("Mechanistic").Cells(1, 11).BackColor = Color.Yellow
                    Else
                        If .FpSpread1.Sheets("Mechanistic").Cells(37, 11).Value > 100 Then
                            .FpSpread1.Sheets("Mechanistic").Cells(37, 11).BackColor = Color.LightSalmon
                            ACDamageOver100 = True
                        Else
                            .FpSpread1.Sheets("Mechanistic").Cells(37, 13).BackColor = SystemColors.ControlLight
                        End If
                    End If
                End If


                ' Unlike the other branch, this one leaves the form open after updating the sheet.
                .FpSpread1.ActiveSheet = .FpSpread1.Sheets("Mechanistic")
                .DataChanged = True : .BringToFront()
            End If
        End With

        ' Hiding works by font colour only. White text on the default white cells hides the
        ' past-damage rows, and ControlLight text on the ControlLight totals cells hides the
        ' totals. While an overlay is being computed, the first layer block and the bottom block
        ' stay hidden. Blocks 2 to 4 show in black when their TAI box is checked.
        If ComputingOverlay = True Then
            ' The first block's four season rows are painted white and its total ControlLight,
            ' whatever TAI1CkBx says. Only ACDamageOver100 can bring them back.
            For I = 13 To 16
                TotalResults.FpSpread1.Sheets("Mechanistic").Cells(I, 11).ForeColor = Color.White
            Next
            TotalResults.FpSpread1.Sheets("Mechanistic").Cells(17, 11).ForeColor = SystemColors.ControlLight
            ' Blocks two to four follow one pattern. An unchecked box hides the four season cells
            ' in white and the total in ControlLight, while a checked box paints all five cells
            ' black, total included.
            If Not TAI2CkBx.Checked Then
                For I = 18 To 21
                    TotalResults.FpSpread1.Sheets("Mechanistic").Cells(I, 11).ForeColor = Color.White
                Next
                TotalResults.FpSpread1.Sheets("Mechanistic").Cells(22, 11).ForeColor = SystemColors.ControlLight
            Else
                For I = 18 To 22
                    ' A checked box shows the block's total in black as well, on whatever
                    ' ControlLight, yellow or salmon background was set above.
                    TotalResults.FpSpread1.Sheets("Mechanistic").Cells(I, 11).ForeColor = Color.Black
                Next
            End If
            If Not TAI3CkBx.Checked Then
                For I = 23 To 26
                    TotalResults.FpSpread1.Sheets("Mechanistic").Cells(I, 11).ForeColor = Color.White
                Next
                TotalResults.FpSpread1.Sheets("Mechanistic").Cells(27, 11).ForeColor = SystemColors.ControlLight
            Else
                For I = 23 To 27
                    TotalResults.FpSpread1.Sheets("Mechanistic").Cells(I, 11).ForeColor = Color.Black
                Next
            End If
            If Not TAI4CkBx.Checked Then
                For I = 28 To 31
                    TotalResults.FpSpread1.Sheets("Mechanistic").Cells(I, 11).ForeColor = Color.White
                Next
                TotalResults.FpSpread1.Sheets("Mechanistic").Cells(32, 11).ForeColor = SystemColors.ControlLight
            Else
                For I = 28 To 32
                    TotalResults.FpSpread1.Sheets("Mechanistic").Cells(I, 11).ForeColor = Color.Black
                Next
            End If
            ' The bottom block has no check box test, so in this pass it is always hidden unless
            ' ACDamageOver100 reveals the column below.
            For I = 33 To 36
                TotalResults.FpSpread1.Sheets("Mechanistic").Cells(I, 11).ForeColor = Color.White
            Next
            TotalResults.FpSpread1.Sheets("Mechanistic").Cells(37, 11).ForeColor = SystemColors.ControlLight
            ' Once any past damage has gone over 100%, the whole past-damage column, rows 13 to
            ' 37, is shown.
            If ACDamageOver100 Then
                For I = 13 To 37
                    ' Painting black covers every row from 13 to 37, so blocks whose TAI box is
                    ' unchecked become visible as well.
                    TotalResults.FpSpread1.Sheets("Mechanistic").Cells(I, 11).ForeColor = Color.Black
                Next
            End If
        Else
            ' On a first pass or a new design, the past-damage column is hidden across every
            ' season and total row of all five blocks. ACDamageOver100 is not consulted in this
            ' branch, so nothing here reveals the column.
            For I = 13 To 37
                TotalResults.FpSpread1.Sheets("Mechanistic").Cells(I, 11).ForeColor = Color.White
            Next
            ' The total rows switch from white to ControlLight to match their ControlLight
            ' background. A total that was shaded yellow or salmon above keeps that background, so
            ' its text shows in ControlLight on that colour.
            TotalResults.FpSpread1.Sheets("Mechanistic").Cells(17, 11).ForeColor = SystemColors.ControlLight
            TotalResults.FpSpread1.Sheets("Mechanistic").Cells(22, 11).ForeColor = SystemColors.ControlLight
            TotalResults.FpSpread1.Sheets("Mechanistic").Cells(27, 11).ForeColor = SystemColors.ControlLight
            TotalResults.FpSpread1.Sheets("Mechanistic").Cells(32, 11).ForeColor = SystemColors.ControlLight
            TotalResults.FpSpread1.Sheets("Mechanistic").Cells(37, 11).ForeColor = SystemColors.ControlLight
        End If
        ' In VB, an empty string compares equal to Nothing, so this runs only when no earlier step
        ' wrote text to the status cell.
        If (TotalResults.FpSpread1.Sheets("Mechanistic").Cells(1, 11).Text = Nothing) Then
            TotalResults.FpSpread1.Sheets("Mechanistic").Cells(1, 11).Text = "All layer damages less than 100%."
            TotalResults.FpSpread1.Sheets("Mechanistic").Cells(1, 11).BackColor = Color.LightGreen
        End If

        ' This runs last and replaces any earlier status text, including the over-100% warning.
        If ComputingOverlay = True And OverlayRecommended = False Then
            ' OverlayRecommended is not assigned in this method, so its value comes from whatever
            ' ran before. It is read only while ComputingOverlay is True.
            TotalResults.FpSpread1.Sheets("Mechanistic").Cells(1, 11).Text = "Overlay not recommended."
            ' Yellow replaces any green or white background left by the earlier status steps.
            TotalResults.FpSpread1.Sheets("Mechanistic").Cells(1, 11).BackColor = Color.Yellow
        End If

    End Sub

#End Region

End Class
