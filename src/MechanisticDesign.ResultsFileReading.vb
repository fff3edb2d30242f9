' Reads the stress and strain records from the TempOUT results file, turns them into per-season,
' per-layer fatigue results, and posts those results to the Mechanistic sheet of the open Workbook
' window. ReadTEMPOUT reads the file once. It gives each block of records to the next checked
' season, in spring, summer, fall, winter order, and matches every record to the layer whose
' critical depth equals the record's Z coordinate. Unbound layers keep their largest vertical
' stress and get cycles to failure from PerUllidtz; bound layers keep their largest horizontal
' strain and use TAIequation. Cycles to failure then turn the seasonal share of past and future
' ESALs into percent damage, held in the shared StructuralSection array indexed by season and
' layer. When the overlay state allows, the results are optionally converted to metric, written
' into the sheet with unit labels and totals, and this form closes.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Excel
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Drawing.Color
Imports System.Convert
Imports System.Math
Partial Public Class MechanisticDesign
    Inherits Form

#Region "  Mechanistic DEsign and Results"

#Region "  Read results from JULEA"

    ''' <summary>
    ''' Needs StructuralSection already filled for each season and layer with CriticalZcoordinate,
    ''' BoundLayer, Modulus and the mix values, because matching and both failure equations read
    ''' them. MaxStress and MaxStrain are only ever raised here and never reset, so they must be
    ''' cleared before each call or maxima from an earlier run carry over. The results file must
    ''' exist before the call.
    ''' </summary>
    Private Sub ReadTEMPOUT()

        ' Starts False, so no line before the first record beginning with "0" is parsed as data. A
        ' "0" record switches parsing on and a "1" record switches it off.
        Dim inputInit As Boolean
        Dim inputFile, path As String
        ' ii is one running index into tmpRecords across all seasons and starts at 0. jj is the
        ' layer found for the current record. kk is the season number, 1 to 4, and is also the
        ' first index of StructuralSection.
        Dim ii, jj, kk As Integer
        ' Element kk - 1 holds season kk: 0 spring, 1 summer, 2 fall, 3 winter.
        Dim tmpSeason(3) As Boolean
        ' Fractions rather than percents, e.g. a SummerPTxt of 30 gives 0.3. They scale the ESAL
        ' totals in the damage formulas below.
        Dim tmpProportion(3) As Double
        ' One entry per parsed record, in file order, later published as StressStrain.
        Dim tmpRecords() As StressesAndStrains
        ' Indexed (season 1 to 4, layer 1 to NumberLayers); row 0 and column 0 are never read in
        ' this method.
        Dim tmpStructuralSection(,) As LayerResults
        ' Holds the current raw line; every field is cut from it by fixed character position.
        Dim records As String

        'set boolean array with season CheckBoxes
        tmpSeason(0) = PSpringCheckBox.Checked : tmpSeason(1) = PSummerCheckBox.Checked : tmpSeason(2) = PFallCheckBox.Checked : tmpSeason(3) = PWinterCheckBox.Checked

        'set array with season proportion (convert from percent %)
        tmpProportion(0) = ToDouble(SpringPTxt.Text) / 100 : tmpProportion(1) = ToDouble(SummerPTxt.Text) / 100 : tmpProportion(2) = ToDouble(FallPTxt.Text) / 100 : tmpProportion(3) = ToDouble(WinterPTxt.Text) / 100


        'Dimensions for arrays keeping Layers and Interfase results
        ReDim tmpRecords(NumberSeasons * NumberLayers * NumberEvalPoints)
        ' This sized array is replaced by the assignment on the next line.
        ReDim tmpStructuralSection(4, NumberLayers)
        ' Arrays are reference types, so after this both names point at one array. Every maximum,
        ' cycle count and damage written below changes StructuralSection directly, even if the
        ' method later throws.
        tmpStructuralSection = StructuralSection

        ' Stays empty and is passed as both arguments to AsphaltLayerFailed in the display gate.
        inputFile = ""

        'Set path where JULEA runs temporary files
        path = Application.StartupPath
        ' Only the startup folder is created here; the Data subfolder and the file itself must
        ' already exist.
        If (Not System.IO.Directory.Exists(path)) Then
            System.IO.Directory.CreateDirectory(path)
        End If

        'Open results file and start readding data
        Dim completePath As String = path + "\Data\" + "\TempOUT"
        ' Opened before the Try, so a missing file throws here and there is no reader to close.
        Dim read As New System.IO.StreamReader(completePath)
        ' The Finally closes the reader even when a malformed record makes a conversion or index
        ' throw.
        Try

        ' The header line is skipped once, before any season block.
        read.ReadLine()             'read first line with titles
        kk = 1
        ' Seasons run in the fixed order spring, summer, fall, winter, which is the order season
        ' blocks are expected in the file.
        Do While kk <= 4

            ' An unchecked season reads no lines, so the file must hold blocks only for checked
            ' seasons, in order. For example, with spring and fall checked, the first block fills
            ' season 1 and the second fills season 3.
            If (tmpSeason(kk - 1)) Then         ' Only compute for selected season - tmpSeason checkboxes

                'Read Layer Stress and strain results
                Do While Not read.EndOfStream

                    ' Each pass handles one line. Only records read while inputInit is True become
                    ' data.
                    records = read.ReadLine()

                    ' A "1" record ends the current season's block. It is not parsed, and the next
                    ' checked season resumes reading right after it with parsing off until a new
                    ' "0" record.
                    If Mid(records, 1, 1) = "1" Then ' characterize first entry
                        inputInit = False
                        Exit Do
                    End If

                    ' While parsing is on, every line that is not a "1" record is decoded by
                    ' position. A blank or short line here makes the CDbl below fail.
                    If inputInit Then           'fetch after reading characterization record

                        ' ii must stay within the bound set by the ReDim above (NumberSeasons *
                        ' NumberLayers * NumberEvalPoints), or the access throws.
                        With tmpRecords(ii)
                            ' Mid is 1-based. X is taken from characters 2 to 7, Y from 8 to 13
                            ' and Z from 15 to 20. The strings are converted implicitly to the
                            ' field types.
                            .X = Mid(records, 2, 6)
                            .Y = Mid(records, 8, 6)
                            .Z = Mid(records, 15, 6)
                            ' CDbl parses characters 46 to 56. Abs makes compressive and tensile
                            ' values compare by size when the layer maximum is tracked.
                            .ZStress = Abs(CDbl(Mid(records, 46, 11)))         'Math.Abs()
                            ' The strains, characters 58 to 68 and 70 to 80, keep their sign, so
                            ' the maximum comparison below is on signed values.
                            .XStrain = Mid(records, 58, 11)
                            .YStrain = Mid(records, 70, 11)

                            ' Layers are searched from 1 upward until one's CriticalZcoordinate
                            ' equals the record's Z exactly. If no layer matches, jj passes
                            ' NumberLayers and the array access throws, leaving through the
                            ' Finally.
                            jj = 1
                            Do While (tmpStructuralSection(kk, jj).CriticalZcoordinate <> .Z)
                                jj = jj + 1
                            Loop

                            ' Updates go to the season kk, layer jj entry of the shared array.
                            With tmpStructuralSection(kk, jj)


                                ' Unbound layers use vertical stress. Each record raises MaxStress
                                ' only if larger, and cycles are recomputed only when it rises, so
                                ' CyclesToFailure always belongs to the worst record. For example,
                                ' stresses 10, 14, 12 leave MaxStress 14 after two PerUllidtz
                                ' calls.
                                If .BoundLayer = False Then                     'Check ULLIDTS equation for UNBOUND LAYER

                                    If tmpRecords(ii).ZStress > .MaxStress Then
                                        .MaxStress = tmpRecords(ii).ZStress
                                        .CyclesToFailure = PerUllidtz(.Modulus, .MaxStress, UllitzRegionalConstant)
                                    End If
                                ' Bound layers use whichever horizontal strain is larger. X is
                                ' tested first and Y second against the possibly just-raised
                                ' maximum. For example, with a stored maximum of 100e-6, X 150e-6
                                ' and Y 180e-6, both calls run and the layer ends at 180e-6.
                                ElseIf .BoundLayer = True Then                         'Else Bound Layer - find larger X or Y strain and check TAI equation

                                    If tmpRecords(ii).XStrain > .MaxStrain Then
                                        .MaxStrain = tmpRecords(ii).XStrain
                                        .CyclesToFailure = TAIequation(.ACdensity, .ACair, .ACasphalt, .MaxStrain, .Modulus)
                                    End If

                                    If tmpRecords(ii).YStrain > .MaxStrain Then
                                        .MaxStrain = tmpRecords(ii).YStrain
                                        .CyclesToFailure = TAIequation(.ACdensity, .ACair, .ACasphalt, .MaxStrain, .Modulus)
                                    End If

                                End If

                                ' Skipping zero cycles avoids dividing by zero. In that case the
                                ' layer's damage fields keep whatever values they already held.
                                If .CyclesToFailure > 0 Then
                                    ' Past damage is recomputed only for an overlay that is not
                                    ' yet in the overlay computation. For a new design, or while
                                    ' ComputingOverlay is set, PastDamage keeps its existing value
                                    ' and is only added in below.
                                    If chkOverlay.Checked And Not ComputingOverlay Then             'Check if overlay and required to read past damage, otherwise past damage used the last Damage results
                                        ' ESALs times the season fraction, divided by cycles and
                                        ' expressed as a percent. Example: 1,000,000 past ESALs,
                                        ' spring 25 percent and 5,000,000 cycles give 1,000,000 *
                                        ' 0.25 * 100 / 5,000,000 = 5.
                                        .PastDamage = ToDouble(PastESALs.Text) * tmpProportion(kk - 1) * 100 / .CyclesToFailure         'Past - convert to actual ESALs using 'Proportion' times 100 to save as percent
                                    Else

                                    End If
                                    ' The same formula runs on every matched record with positive
                                    ' cycles, so the last record processed for the layer sets the
                                    ' value. Example: 2,000,000 future ESALs, 25 percent and
                                    ' 5,000,000 cycles give 10.
                                    .FutureDamage = ToDouble(FutureESALs.Text) * tmpProportion(kk - 1) * 100 / .CyclesToFailure       'Future - convert to actual ESALs using 'Proportion' times 100 to save as percent

                                    ' With the two examples above, seasonal damage is 5 + 10 = 15
                                    ' percent.
                                    .SeasonalDamage = .PastDamage + .FutureDamage

                                End If

                            End With

                            ' Advances only for parsed records, so header and marker lines leave
                            ' no gaps in tmpRecords.
                            ii = ii + 1

                        End With

                    End If

                    ' Checked after the parse step. A "0" record found while parsing is off only
                    ' arms parsing; it is not itself decoded.
                    If Mid(records, 1, 1) = "0" Then
                        ' The line right after a "0" record is discarded, so decoding starts with
                        ' the line after that.
                        read.ReadLine()
                        ' From here every following line is parsed until a "1" record or the end
                        ' of the file.
                        inputInit = True
                    End If


                Loop
            End If

            ' Moves to the next season even when the file has already ended. Later checked seasons
            ' then read nothing and keep their earlier values.
            kk = kk + 1

        Loop

        ' On an exception these two assignments are skipped. StructuralSection still holds the
        ' updates, because it is the same array as tmpStructuralSection.
        StructuralSection = tmpStructuralSection
        ' Publishes the raw records. Slots past the last used index keep default values.
        StressStrain = tmpRecords
        Finally
        ' Runs on both normal and failed reads, releasing the file for the next analysis run.
        read.Close()
        End Try

        'Convert to Metrics for display if selected
        If (Not chkOverlay.Checked Or chkOverlay.Checked And Not ComputingOverlay And AsphaltLayerFailed(inputFile, inputFile) Or chkOverlay.Checked And Not ComputingOverlay And AllLayersAreAdequate() Or chkOverlay.Checked And ComputingOverlay And AllLayersAreAdequate()) Then
            ' The results are shown for a new design; for an overlay not yet in its overlay
            ' computation when AsphaltLayerFailed or AllLayersAreAdequate holds; and during the
            ' overlay computation when AllLayersAreAdequate holds. VB And and Or evaluate both
            ' operands, so AsphaltLayerFailed is called once and AllLayersAreAdequate twice every
            ' time the gate is reached. If the gate fails, nothing is shown and the form stays
            ' open.
            If UnitType1.Checked = True Then
                ' Converts the stored results before any are written, so the sheet values match
                ' the metric labels written below.
                ConvertResultsToMetrics()

            End If

            'DISPLAY resutls in WorkBook - TotalResults
            Dim formIndex As Integer

            ' Stays Nothing unless a matching window is found below.
            Dim TotalResultsSheet As TotalResults

            ' Every MDI child is checked. If several titles start with "Workbook", the last one in
            ' MdiChildren wins.
            For formIndex = 0 To Main.MdiChildren.Count - 1
                If Mid(Main.MdiChildren(formIndex).Text, 1, 8) = "Workbook" Then
                    TotalResultsSheet = Main.MdiChildren(formIndex)
                End If
            Next

            ' With no Workbook window open, TotalResultsSheet is Nothing and this line throws.
            TotalResultsSheet.MdiParent = Main

            ' The title cell tells new designs from overlay designs.
            If chkOverlay.Checked Then
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(1, 1).Value = "Overlay Design"
            Else
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(1, 1).Value = "New Design"
            End If
            ' Traffic inputs are copied as entered. Past ESALs go in column 2 and future ESALs in
            ' column 4, above the seasonal split rows 6 to 9.
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(4, 1).Value = AADTTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(10, 4).Value = FutureESALs.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(10, 2).Value = PastESALs.Text

            ' Only the header labels change with the unit choice. The values written next are the
            ' text box contents as they stand.
            If UnitType1.Checked Then
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(2, 5).Value = "Tire Load (N)"
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(4, 5).Value = "Tire Press. (kPa)"
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(3, 6).Value = "Load Loc (mm)"
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(6, 6).Value = "Eval Loc (mm)"
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(12, 6).Value = "Modulus (MPa)"
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(12, 9).Value = "Stress (kPa)"
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(12, 2).Value = "Coordinate (mm)"
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(1, 10).Value = "Metrics"
            Else
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(2, 5).Value = "Tire Load (lbs)"
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(4, 5).Value = "Tire Press. (psi)"
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(3, 6).Value = "Load Loc (in)"
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(6, 6).Value = "Eval Loc (in)"
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(12, 6).Value = "Modulus (Ksi)"
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(12, 9).Value = "Stress (psi)"
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(12, 2).Value = "Coordinate (in)"
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(1, 10).Value = "US Customary"
            End If
            ' Tire load and pressure go under the labels written just above them.
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(3, 5).Value = TireLoadTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(5, 5).Value = TirePressureTxt.Text
            ' Load positions fill columns 7 to 12, X in row 4 and Y in row 5, one column per
            ' LX_n/LY_n pair.
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(4, 7).Value = LX_1.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(5, 7).Value = LY_1.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(4, 8).Value = LX_2.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(5, 8).Value = LY_2.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(4, 9).Value = LX_3.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(5, 9).Value = LY_3.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(4, 10).Value = LX_4.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(5, 10).Value = LY_4.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(4, 11).Value = LX_5.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(5, 11).Value = LY_5.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(4, 12).Value = LX_6.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(5, 12).Value = LY_6.Text
            ' Evaluation positions use the same columns in rows 7 (X) and 8 (Y).
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(7, 7).Value = EX_1.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(8, 7).Value = EY_1.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(7, 8).Value = EX_2.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(8, 8).Value = EY_2.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(7, 9).Value = EX_3.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(8, 9).Value = EY_3.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(7, 10).Value = EX_4.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(8, 10).Value = EY_4.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(7, 11).Value = EX_5.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(8, 11).Value = EY_5.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(7, 12).Value = EX_6.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(8, 12).Value = EY_6.Text

            ' Season percents go in rows 6 to 9, column 1, in spring, summer, fall, winter order,
            ' matching the ESAL split beside them.
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(6, 1).Value = SpringPTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(7, 1).Value = SummerPTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(8, 1).Value = FallPTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(9, 1).Value = WinterPTxt.Text

            ' In VB a string compared with Nothing is compared as an empty string, so an empty
            ' past-ESAL box skips the split and leaves those cells unchanged.
            If PastESALs.Text <> Nothing Then
                ' Percent times total, scaled back by 0.01. For example, 25 percent of 1,000,000
                ' ESALs writes 250,000.
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(6, 2).Value = ToDouble(SpringPTxt.Text) * ToDouble(PastESALs.Text) * 0.01
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(7, 2).Value = ToDouble(SummerPTxt.Text) * ToDouble(PastESALs.Text) * 0.01
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(8, 2).Value = ToDouble(FallPTxt.Text) * ToDouble(PastESALs.Text) * 0.01
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(9, 2).Value = ToDouble(WinterPTxt.Text) * ToDouble(PastESALs.Text) * 0.01
            End If

            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(6, 4).Value = ToDouble(SpringPTxt.Text) * ToDouble(FutureESALs.Text) * 0.01
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(7, 4).Value = ToDouble(SummerPTxt.Text) * ToDouble(FutureESALs.Text) * 0.01
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(8, 4).Value = ToDouble(FallPTxt.Text) * ToDouble(FutureESALs.Text) * 0.01
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(9, 4).Value = ToDouble(WinterPTxt.Text) * ToDouble(FutureESALs.Text) * 0.01

            ' Layer blocks are five rows apart. Layer n takes its name in row 15 + 5(n - 1),
            ' column 1, and its thickness and critical depth in the row above.
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(15, 1).Value = L1NameTxt.Text
            ' The depth shown is the spring (season 1) entry's CriticalZcoordinate for the layer.
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(14, 2).Value = StructuralSection(1, 1).CriticalZcoordinate
            If UnitType1.Checked Then
                ' The thickness label follows the unit choice; the value is the text box as
                ' entered.
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(14, 0).Value = "Thickness (mm):"
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(14, 1).Value = L1ThickTxt.Text
            Else
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(14, 0).Value = "Thickness (in):"
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(14, 1).Value = L1ThickTxt.Text
            End If
            ' Layer 2 block, same layout shifted down five rows.
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(20, 1).Value = L2NameTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(19, 2).Value = StructuralSection(1, 2).CriticalZcoordinate
            If UnitType1.Checked Then
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(19, 0).Value = "Thickness (mm):"
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(19, 1).Value = L2ThickTxt.Text
            Else
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(19, 0).Value = "Thickness (in):"
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(19, 1).Value = L2ThickTxt.Text
            End If
            ' Layer 3 block, same layout shifted down five rows.
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(25, 1).Value = L3NameTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(24, 2).Value = StructuralSection(1, 3).CriticalZcoordinate
            If UnitType1.Checked Then
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(24, 0).Value = "Thickness (mm):"
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(24, 1).Value = L3ThickTxt.Text
            Else
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(24, 0).Value = "Thickness (in):"
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(24, 1).Value = L3ThickTxt.Text
            End If
            ' Layer 4 block, same layout shifted down five rows.
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(30, 1).Value = L4NameTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(29, 2).Value = StructuralSection(1, 4).CriticalZcoordinate
            If UnitType1.Checked Then
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(29, 0).Value = "Thickness (mm):"
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(29, 1).Value = L4ThickTxt.Text
            Else
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(29, 0).Value = "Thickness (in):"
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(29, 1).Value = L4ThickTxt.Text
            End If

            ' Layer 5 block, same layout shifted down five rows.
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(35, 1).Value = L5NameTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(34, 2).Value = StructuralSection(1, 5).CriticalZcoordinate
            If UnitType1.Checked Then
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(34, 0).Value = "Thickness (mm):"
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(34, 1).Value = L5ThickTxt.Text
            Else
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(34, 0).Value = "Thickness (in):"
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(34, 1).Value = L5ThickTxt.Text
            End If

            ' For a layer flagged with TAI1CkBx, air, asphalt and density inputs go in column 4
            ' and "Yes" is marked; season maxima are shown as strain in column 8. Otherwise
            ' maximum stress goes in column 9.
            If TAI1CkBx.Checked Then
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(13, 4).Value = A1AirTxt.Text
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(14, 4).Value = A1AspTxt.Text
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(15, 4).Value = A1DenTxt.Text
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(16, 1).Value = "Yes"
                If UnitType1.Checked Then
                    TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(15, 3).Value = "Density (kg/m3)"
                Else
                    TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(15, 3).Value = "Density (pcf)"
                End If
                ' Strain times 10^6, e.g. 0.000125 writes 125. Rows 13 to 16 are seasons 1 to 4 of
                ' layer 1.
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(13, 8).Value = StructuralSection(1, 1).MaxStrain * 10 ^ 6
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(14, 8).Value = StructuralSection(2, 1).MaxStrain * 10 ^ 6
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(15, 8).Value = StructuralSection(3, 1).MaxStrain * 10 ^ 6
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(16, 8).Value = StructuralSection(4, 1).MaxStrain * 10 ^ 6
            Else
                ' Stress is written as stored, already converted when metric is selected.
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(13, 9).Value = StructuralSection(1, 1).MaxStress
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(14, 9).Value = StructuralSection(2, 1).MaxStress
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(15, 9).Value = StructuralSection(3, 1).MaxStress
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(16, 9).Value = StructuralSection(4, 1).MaxStress
            End If

            ' Same choice for layer 2 in rows 18 to 21.
            If TAI2CkBx.Checked Then
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(18, 4).Value = A2AirTxt.Text
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(19, 4).Value = A2AspTxt.Text
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(20, 4).Value = A2DenTxt.Text
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(21, 1).Value = "Yes"
                If UnitType1.Checked Then
                    TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(20, 3).Value = "Density (kg/m3)"
                Else
                    TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(20, 3).Value = "Density (pcf)"
                End If
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(18, 8).Value = StructuralSection(1, 2).MaxStrain * 10 ^ 6
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(19, 8).Value = StructuralSection(2, 2).MaxStrain * 10 ^ 6
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(20, 8).Value = StructuralSection(3, 2).MaxStrain * 10 ^ 6
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(21, 8).Value = StructuralSection(4, 2).MaxStrain * 10 ^ 6
            Else
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(18, 9).Value = StructuralSection(1, 2).MaxStress
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(19, 9).Value = StructuralSection(2, 2).MaxStress
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(20, 9).Value = StructuralSection(3, 2).MaxStress
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(21, 9).Value = StructuralSection(4, 2).MaxStress
            End If

            ' Same choice for layer 3 in rows 23 to 26.
            If TAI3CkBx.Checked Then
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(23, 4).Value = A3AirTxt.Text
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(24, 4).Value = A3AspTxt.Text
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(25, 4).Value = A3DenTxt.Text
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(26, 1).Value = "Yes"
                If UnitType1.Checked Then
                    TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(25, 3).Value = "Density (kg/m3)"
                Else
                    TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(25, 3).Value = "Density (pcf)"
                End If
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(23, 8).Value = StructuralSection(1, 3).MaxStrain * 10 ^ 6
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(24, 8).Value = StructuralSection(2, 3).MaxStrain * 10 ^ 6
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(25, 8).Value = StructuralSection(3, 3).MaxStrain * 10 ^ 6
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(26, 8).Value = StructuralSection(4, 3).MaxStrain * 10 ^ 6
            Else
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(23, 9).Value = StructuralSection(1, 3).MaxStress
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(24, 9).Value = StructuralSection(2, 3).MaxStress
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(25, 9).Value = StructuralSection(3, 3).MaxStress
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(26, 9).Value = StructuralSection(4, 3).MaxStress
            End If

            ' Same choice for layer 4 in rows 28 to 31.
            If TAI4CkBx.Checked Then
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(28, 4).Value = A4AirTxt.Text
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(29, 4).Value = A4AspTxt.Text
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(30, 4).Value = A4DenTxt.Text
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(31, 1).Value = "Yes"
                If UnitType1.Checked Then
                    TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(30, 3).Value = "Density (kg/m3)"
                Else
                    TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(30, 3).Value = "Density (pcf)"
                End If
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(28, 8).Value = StructuralSection(1, 4).MaxStrain * 10 ^ 6
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(29, 8).Value = StructuralSection(2, 4).MaxStrain * 10 ^ 6
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(30, 8).Value = StructuralSection(3, 4).MaxStrain * 10 ^ 6
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(31, 8).Value = StructuralSection(4, 4).MaxStrain * 10 ^ 6
            Else
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(28, 9).Value = StructuralSection(1, 4).MaxStress
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(29, 9).Value = StructuralSection(2, 4).MaxStress
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(30, 9).Value = StructuralSection(3, 4).MaxStress
                TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(31, 9).Value = StructuralSection(4, 4).MaxStress
            End If

            ' Layer 5 has no strain option and always shows maximum stress.
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(33, 9).Value = StructuralSection(1, 5).MaxStress
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(34, 9).Value = StructuralSection(2, 5).MaxStress
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(35, 9).Value = StructuralSection(3, 5).MaxStress
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(36, 9).Value = StructuralSection(4, 5).MaxStress

            ' Each season row takes the layer's modulus text in column 6 and the matching P text
            ' box in column 7.
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(13, 6).Value = L1SprMTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(13, 7).Value = L1SprPTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(14, 6).Value = L1SumMTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(14, 7).Value = L1SumPTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(15, 6).Value = L1FallMTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(15, 7).Value = L1FallPTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(16, 6).Value = L1WinMTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(16, 7).Value = L1WinPTxt.Text

            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(18, 6).Value = L2SprMTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(18, 7).Value = L2SprPTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(19, 6).Value = L2SumMTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(19, 7).Value = L2SumPTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(20, 6).Value = L2FallMTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(20, 7).Value = L2FallPTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(21, 6).Value = L2WinMTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(21, 7).Value = L2WinPTxt.Text

            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(23, 6).Value = L3SprMTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(23, 7).Value = L3SprPTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(24, 6).Value = L3SumMTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(24, 7).Value = L3SumPTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(25, 6).Value = L3FallMTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(25, 7).Value = L3FallPTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(26, 6).Value = L3WinMTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(26, 7).Value = L3WinPTxt.Text

            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(28, 6).Value = L4SprMTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(28, 7).Value = L4SprPTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(29, 6).Value = L4SumMTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(29, 7).Value = L4SumPTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(30, 6).Value = L4FallMTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(30, 7).Value = L4FallPTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(31, 6).Value = L4WinMTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(31, 7).Value = L4WinPTxt.Text

            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(33, 6).Value = L5SprMTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(33, 7).Value = L5SprPTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(34, 6).Value = L5SumMTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(34, 7).Value = L5SumPTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(35, 6).Value = L5FallMTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(35, 7).Value = L5FallPTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(36, 6).Value = L5WinMTxt.Text
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(36, 7).Value = L5WinPTxt.Text

            ' Cycles to failure are shown in millions to two decimals, e.g. 12,345,678 writes
            ' 12.35. Rows follow the same season and layer layout as the stress and strain cells.
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(13, 10).Value = Round(StructuralSection(1, 1).CyclesToFailure / 10 ^ 6, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(14, 10).Value = Round(StructuralSection(2, 1).CyclesToFailure / 10 ^ 6, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(15, 10).Value = Round(StructuralSection(3, 1).CyclesToFailure / 10 ^ 6, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(16, 10).Value = Round(StructuralSection(4, 1).CyclesToFailure / 10 ^ 6, 2)

            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(18, 10).Value = Round(StructuralSection(1, 2).CyclesToFailure / 10 ^ 6, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(19, 10).Value = Round(StructuralSection(2, 2).CyclesToFailure / 10 ^ 6, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(20, 10).Value = Round(StructuralSection(3, 2).CyclesToFailure / 10 ^ 6, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(21, 10).Value = Round(StructuralSection(4, 2).CyclesToFailure / 10 ^ 6, 2)

            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(23, 10).Value = Round(StructuralSection(1, 3).CyclesToFailure / 10 ^ 6, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(24, 10).Value = Round(StructuralSection(2, 3).CyclesToFailure / 10 ^ 6, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(25, 10).Value = Round(StructuralSection(3, 3).CyclesToFailure / 10 ^ 6, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(26, 10).Value = Round(StructuralSection(4, 3).CyclesToFailure / 10 ^ 6, 2)

            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(28, 10).Value = Round(StructuralSection(1, 4).CyclesToFailure / 10 ^ 6, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(29, 10).Value = Round(StructuralSection(2, 4).CyclesToFailure / 10 ^ 6, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(30, 10).Value = Round(StructuralSection(3, 4).CyclesToFailure / 10 ^ 6, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(31, 10).Value = Round(StructuralSection(4, 4).CyclesToFailure / 10 ^ 6, 2)

            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(33, 10).Value = Round(StructuralSection(1, 5).CyclesToFailure / 10 ^ 6, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(34, 10).Value = Round(StructuralSection(2, 5).CyclesToFailure / 10 ^ 6, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(35, 10).Value = Round(StructuralSection(3, 5).CyclesToFailure / 10 ^ 6, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(36, 10).Value = Round(StructuralSection(4, 5).CyclesToFailure / 10 ^ 6, 2)

            ' Future damage percent goes in column 12, rounded to two decimals.
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(13, 12).Value = Round(StructuralSection(1, 1).FutureDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(14, 12).Value = Round(StructuralSection(2, 1).FutureDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(15, 12).Value = Round(StructuralSection(3, 1).FutureDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(16, 12).Value = Round(StructuralSection(4, 1).FutureDamage, 2)

            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(18, 12).Value = Round(StructuralSection(1, 2).FutureDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(19, 12).Value = Round(StructuralSection(2, 2).FutureDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(20, 12).Value = Round(StructuralSection(3, 2).FutureDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(21, 12).Value = Round(StructuralSection(4, 2).FutureDamage, 2)

            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(23, 12).Value = Round(StructuralSection(1, 3).FutureDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(24, 12).Value = Round(StructuralSection(2, 3).FutureDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(25, 12).Value = Round(StructuralSection(3, 3).FutureDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(26, 12).Value = Round(StructuralSection(4, 3).FutureDamage, 2)

            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(28, 12).Value = Round(StructuralSection(1, 4).FutureDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(29, 12).Value = Round(StructuralSection(2, 4).FutureDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(30, 12).Value = Round(StructuralSection(3, 4).FutureDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(31, 12).Value = Round(StructuralSection(4, 4).FutureDamage, 2)

            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(33, 12).Value = Round(StructuralSection(1, 5).FutureDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(34, 12).Value = Round(StructuralSection(2, 5).FutureDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(35, 12).Value = Round(StructuralSection(3, 5).FutureDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(36, 12).Value = Round(StructuralSection(4, 5).FutureDamage, 2)

            ' Past damage percent goes in column 11. For a new design it is whatever PastDamage
            ' already held, since the read loop leaves it unchanged.
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(13, 11).Value = Round(StructuralSection(1, 1).PastDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(14, 11).Value = Round(StructuralSection(2, 1).PastDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(15, 11).Value = Round(StructuralSection(3, 1).PastDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(16, 11).Value = Round(StructuralSection(4, 1).PastDamage, 2)

            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(18, 11).Value = Round(StructuralSection(1, 2).PastDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(19, 11).Value = Round(StructuralSection(2, 2).PastDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(20, 11).Value = Round(StructuralSection(3, 2).PastDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(21, 11).Value = Round(StructuralSection(4, 2).PastDamage, 2)

            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(23, 11).Value = Round(StructuralSection(1, 3).PastDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(24, 11).Value = Round(StructuralSection(2, 3).PastDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(25, 11).Value = Round(StructuralSection(3, 3).PastDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(26, 11).Value = Round(StructuralSection(4, 3).PastDamage, 2)

            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(28, 11).Value = Round(StructuralSection(1, 4).PastDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(29, 11).Value = Round(StructuralSection(2, 4).PastDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(30, 11).Value = Round(StructuralSection(3, 4).PastDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(31, 11).Value = Round(StructuralSection(4, 4).PastDamage, 2)

            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(33, 11).Value = Round(StructuralSection(1, 5).PastDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(34, 11).Value = Round(StructuralSection(2, 5).PastDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(35, 11).Value = Round(StructuralSection(3, 5).PastDamage, 2)
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(36, 11).Value = Round(StructuralSection(4, 5).PastDamage, 2)

            ' Column 13 is past plus future for each season row. It is built from the already
            ' rounded cell values, so it can differ in the last digit from an unrounded sum.
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(13, 13).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(13, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(13, 12).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(14, 13).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(14, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(14, 12).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(15, 13).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(15, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(15, 12).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(16, 13).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(16, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(16, 12).Value

            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(18, 13).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(18, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(18, 12).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(19, 13).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(19, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(19, 12).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(20, 13).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(20, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(20, 12).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(21, 13).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(21, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(21, 12).Value

            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(23, 13).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(23, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(23, 12).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(24, 13).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(24, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(24, 12).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(25, 13).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(25, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(25, 12).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(26, 13).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(26, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(26, 12).Value

            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(28, 13).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(28, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(28, 12).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(29, 13).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(29, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(29, 12).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(30, 13).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(30, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(30, 12).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(31, 13).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(31, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(31, 12).Value

            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(33, 13).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(33, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(33, 12).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(34, 13).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(34, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(34, 12).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(35, 13).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(35, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(35, 12).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(36, 13).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(36, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(36, 12).Value


            ' Row 17 and every fifth row after it total the four seasons for a layer's future
            ' damage. The season cells must already be filled, which is why these sums come last.
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(17, 12).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(16, 12).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(15, 12).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(14, 12).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(13, 12).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(22, 12).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(21, 12).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(20, 12).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(19, 12).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(18, 12).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(27, 12).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(26, 12).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(25, 12).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(24, 12).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(23, 12).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(32, 12).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(31, 12).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(30, 12).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(29, 12).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(28, 12).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(37, 12).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(36, 12).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(35, 12).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(34, 12).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(33, 12).Value

            ' The same layer totals for past damage in column 11.
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(17, 11).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(16, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(15, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(14, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(13, 11).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(22, 11).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(21, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(20, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(19, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(18, 11).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(27, 11).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(26, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(25, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(24, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(23, 11).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(32, 11).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(31, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(30, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(29, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(28, 11).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(37, 11).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(36, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(35, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(34, 11).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(33, 11).Value

            ' Layer totals of the combined column 13. These equal the sums of the past and future
            ' layer totals above, since every term is a rounded cell value.
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(17, 13).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(16, 13).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(15, 13).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(14, 13).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(13, 13).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(22, 13).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(21, 13).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(20, 13).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(19, 13).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(18, 13).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(27, 13).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(26, 13).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(25, 13).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(24, 13).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(23, 13).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(32, 13).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(31, 13).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(30, 13).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(29, 13).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(28, 13).Value
            TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(37, 13).Value = TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(36, 13).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(35, 13).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(34, 13).Value + TotalResultsSheet.FpSpread1.Sheets("Mechanistic").Cells(33, 13).Value

            ' Makes the Mechanistic sheet the visible tab when the workbook comes forward.
            TotalResultsSheet.FpSpread1.ActiveSheet = TotalResultsSheet.FpSpread1.Sheets("Mechanistic")
            ' Marks the workbook as modified.
            TotalResultsSheet.DataChanged = True

            ' Shows the results window on top before this form goes away.
            TotalResultsSheet.BringToFront()

            ' Closes this form only when results were displayed. When the gate above fails, the
            ' form stays open.
            Me.Close()
        End If

    End Sub

#End Region

#End Region

End Class
