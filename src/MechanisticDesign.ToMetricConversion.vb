Partial Public Class MechanisticDesign

    Inherits System.Windows.Forms.Form

#Region " Unit Conversion "

    'Defined conversion constants

    'Change to SI measurements
    Private Sub USCustomaryToMetrics()

        ' The captions change before any value is converted, and nothing here checks which units
        ' the fields already hold. Call this only while the entries are in US customary units. A
        ' second call relabels nothing new but multiplies every numeric value again. A field
        ' holding text that is not a number is left as typed.
        TirePres_unit.Text = "(kPa)"
        ' UnitType1_CheckedChanged runs this when UnitType1 becomes checked, and
        ' ConvertResultsToMetrics runs it after scaling the StructuralSection entries. The ten
        ' captions set here are plain text and are never read back, so they show the user the
        ' units but do not record which units the boxes hold.
        TireLoad_unit.Text = "(N)"
        LoadLoc_unit.Text = "(mm)"
        EvalLoc_unit.Text = "(mm)"
        Thickness_unit.Text = "(mm)"
        SprModul_unit.Text = "(MPa)"
        SumModul_unit.Text = "(MPa)"
        FallModul_unit.Text = "(MPa)"
        WinModul_unit.Text = "(MPa)"
        Density_unit.Text = "(kg/m3)"

        If IsNumeric(TirePressureTxt.Text) Then
            ' Tire pressure uses the same factor as the layer moduli. That works because psi to
            ' kPa and ksi to MPa scale by the same number, since each unit pair differs by a
            ' thousand on both sides. Taking the factor as 6.89475789, 100 psi becomes 689.48
            ' under the kPa caption.
            TirePressureTxt.Text = Math.Round(Convert.ToDouble(TirePressureTxt.Text) * KsiToMegaPascal, 2)
        End If

        If IsNumeric(TireLoadTxt.Text) Then
            ' Example: 100 * 4.448222 = 444.8222, stored as 444.82. Math.Round with no mode rounds
            ' a midpoint to the even digit, so 0.125 becomes 0.12.
            TireLoadTxt.Text = Math.Round(Convert.ToDouble(TireLoadTxt.Text) * PoundsToNewtons, 2)
        End If

        ' The six load positions (LX_, LY_) and the six evaluation positions (EX_, EY_) all use
        ' the inch factor. Example: 12 * 25.4 = 304.8 mm.
        If IsNumeric(LX_1.Text) Then
            ' Math.Round returns a Double, and assigning it to Text formats it with the current
            ' culture and drops trailing zeros. So 12 in shows as 304.8, and 10 in as 254.
            LX_1.Text = Math.Round(Convert.ToDouble(LX_1.Text) * InchesToMillimeters, 2)
        End If

        If IsNumeric(LX_2.Text) Then
            LX_2.Text = Math.Round(Convert.ToDouble(LX_2.Text) * InchesToMillimeters, 2)
        End If

        If IsNumeric(LX_3.Text) Then
            LX_3.Text = Math.Round(Convert.ToDouble(LX_3.Text) * InchesToMillimeters, 2)
        End If

        If IsNumeric(LX_4.Text) Then
            LX_4.Text = Math.Round(Convert.ToDouble(LX_4.Text) * InchesToMillimeters, 2)
        End If

        If IsNumeric(LX_5.Text) Then
            LX_5.Text = Math.Round(Convert.ToDouble(LX_5.Text) * InchesToMillimeters, 2)
        End If

        If IsNumeric(LX_6.Text) Then
            LX_6.Text = Math.Round(Convert.ToDouble(LX_6.Text) * InchesToMillimeters, 2)
        End If

        ' Nothing marks a box that was skipped because it was empty. A number typed into it later
        ' is read as millimetres under the new caption, and the next switch to US units will scale
        ' it as millimetres.
        If IsNumeric(LY_1.Text) Then
            LY_1.Text = Math.Round(Convert.ToDouble(LY_1.Text) * InchesToMillimeters, 2)
        End If

        If IsNumeric(LY_2.Text) Then
            LY_2.Text = Math.Round(Convert.ToDouble(LY_2.Text) * InchesToMillimeters, 2)
        End If

        If IsNumeric(LY_3.Text) Then
            LY_3.Text = Math.Round(Convert.ToDouble(LY_3.Text) * InchesToMillimeters, 2)
        End If

        If IsNumeric(LY_4.Text) Then
            LY_4.Text = Math.Round(Convert.ToDouble(LY_4.Text) * InchesToMillimeters, 2)
        End If

        If IsNumeric(LY_5.Text) Then
            LY_5.Text = Math.Round(Convert.ToDouble(LY_5.Text) * InchesToMillimeters, 2)
        End If

        If IsNumeric(LY_6.Text) Then
            LY_6.Text = Math.Round(Convert.ToDouble(LY_6.Text) * InchesToMillimeters, 2)
        End If

        ' Evaluation points use the same factor as the load points, so their spacing relative to
        ' the loads is kept up to the two-decimal rounding. For example, 3 in and 6 in become 76.2
        ' and 152.4 mm.
        If IsNumeric(EX_1.Text) Then
            EX_1.Text = Math.Round(Convert.ToDouble(EX_1.Text) * InchesToMillimeters, 2)
        End If

        If IsNumeric(EX_2.Text) Then
            EX_2.Text = Math.Round(Convert.ToDouble(EX_2.Text) * InchesToMillimeters, 2)
        End If

        If IsNumeric(EX_3.Text) Then
            EX_3.Text = Math.Round(Convert.ToDouble(EX_3.Text) * InchesToMillimeters, 2)
        End If

        If IsNumeric(EX_4.Text) Then
            EX_4.Text = Math.Round(Convert.ToDouble(EX_4.Text) * InchesToMillimeters, 2)
        End If

        If IsNumeric(EX_5.Text) Then
            EX_5.Text = Math.Round(Convert.ToDouble(EX_5.Text) * InchesToMillimeters, 2)
        End If

        If IsNumeric(EX_6.Text) Then
            EX_6.Text = Math.Round(Convert.ToDouble(EX_6.Text) * InchesToMillimeters, 2)
        End If

        ' Y coordinates use the inch factor too, so a negative offset keeps its sign. IsNumeric
        ' accepts the leading minus, so -6 in becomes -152.4 mm.
        If IsNumeric(EY_1.Text) Then
            EY_1.Text = Math.Round(Convert.ToDouble(EY_1.Text) * InchesToMillimeters, 2)
        End If

        If IsNumeric(EY_2.Text) Then
            EY_2.Text = Math.Round(Convert.ToDouble(EY_2.Text) * InchesToMillimeters, 2)
        End If

        If IsNumeric(EY_3.Text) Then
            EY_3.Text = Math.Round(Convert.ToDouble(EY_3.Text) * InchesToMillimeters, 2)
        End If

        If IsNumeric(EY_4.Text) Then
            EY_4.Text = Math.Round(Convert.ToDouble(EY_4.Text) * InchesToMillimeters, 2)
        End If

        If IsNumeric(EY_5.Text) Then
            EY_5.Text = Math.Round(Convert.ToDouble(EY_5.Text) * InchesToMillimeters, 2)
        End If

        If IsNumeric(EY_6.Text) Then
            EY_6.Text = Math.Round(Convert.ToDouble(EY_6.Text) * InchesToMillimeters, 2)
        End If

        ' Only five layers carry a thickness. Example: 4 * 25.4 = 101.6 mm. The rounded text
        ' replaces the entry, so the unrounded product is not kept.
        If IsNumeric(L1ThickTxt.Text) Then
            L1ThickTxt.Text = Math.Round(Convert.ToDouble(L1ThickTxt.Text) * InchesToMillimeters, 2)
        End If

        If IsNumeric(L2ThickTxt.Text) Then
            L2ThickTxt.Text = Math.Round(Convert.ToDouble(L2ThickTxt.Text) * InchesToMillimeters, 2)
        End If

        If IsNumeric(L3ThickTxt.Text) Then
            L3ThickTxt.Text = Math.Round(Convert.ToDouble(L3ThickTxt.Text) * InchesToMillimeters, 2)
        End If

        If IsNumeric(L4ThickTxt.Text) Then
            L4ThickTxt.Text = Math.Round(Convert.ToDouble(L4ThickTxt.Text) * InchesToMillimeters, 2)
        End If

        If IsNumeric(L5ThickTxt.Text) Then
            ' Each thickness is rounded on its own, so the converted boxes need not add up to the
            ' converted total. Two layers of 0.1234 in give 3.13 mm each, 6.26 together, while
            ' 0.2468 in converts to 6.27 mm.
            L5ThickTxt.Text = Math.Round(Convert.ToDouble(L5ThickTxt.Text) * InchesToMillimeters, 2)
        End If

        ' The spring, summer, fall and winter moduli of the five layers all use the ksi factor.
        ' Example: 500 * 6.89475789 = 3447.378945, stored as 3447.38 MPa.
        If IsNumeric(L1SprMTxt.Text) Then
            ' Moduli keep two decimals here, while MetricsToUSCustomary rounds them to whole ksi,
            ' so switching back drops the decimals. If the reverse factor is the inverse of this
            ' one, 3447.38 MPa returns to 500 ksi. An entry of 500.4 ksi also comes back as 500.
            L1SprMTxt.Text = Math.Round(Convert.ToDouble(L1SprMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If IsNumeric(L2SprMTxt.Text) Then
            L2SprMTxt.Text = Math.Round(Convert.ToDouble(L2SprMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If IsNumeric(L3SprMTxt.Text) Then
            L3SprMTxt.Text = Math.Round(Convert.ToDouble(L3SprMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If IsNumeric(L4SprMTxt.Text) Then
            L4SprMTxt.Text = Math.Round(Convert.ToDouble(L4SprMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If IsNumeric(L5SprMTxt.Text) Then
            L5SprMTxt.Text = Math.Round(Convert.ToDouble(L5SprMTxt.Text) * KsiToMegaPascal, 2)
        End If

        ' The four seasonal groups run in spring, summer, fall, winter order, five layers each. No
        ' box reads another, so these blocks can be reordered without changing any result.
        If IsNumeric(L1SumMTxt.Text) Then
            L1SumMTxt.Text = Math.Round(Convert.ToDouble(L1SumMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If IsNumeric(L2SumMTxt.Text) Then
            L2SumMTxt.Text = Math.Round(Convert.ToDouble(L2SumMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If IsNumeric(L3SumMTxt.Text) Then
            L3SumMTxt.Text = Math.Round(Convert.ToDouble(L3SumMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If IsNumeric(L4SumMTxt.Text) Then
            L4SumMTxt.Text = Math.Round(Convert.ToDouble(L4SumMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If IsNumeric(L5SumMTxt.Text) Then
            L5SumMTxt.Text = Math.Round(Convert.ToDouble(L5SumMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If IsNumeric(L1FallMTxt.Text) Then
            L1FallMTxt.Text = Math.Round(Convert.ToDouble(L1FallMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If IsNumeric(L2FallMTxt.Text) Then
            L2FallMTxt.Text = Math.Round(Convert.ToDouble(L2FallMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If IsNumeric(L3FallMTxt.Text) Then
            L3FallMTxt.Text = Math.Round(Convert.ToDouble(L3FallMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If IsNumeric(L4FallMTxt.Text) Then
            L4FallMTxt.Text = Math.Round(Convert.ToDouble(L4FallMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If IsNumeric(L5FallMTxt.Text) Then
            L5FallMTxt.Text = Math.Round(Convert.ToDouble(L5FallMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If IsNumeric(L1WinMTxt.Text) Then
            L1WinMTxt.Text = Math.Round(Convert.ToDouble(L1WinMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If IsNumeric(L2WinMTxt.Text) Then
            L2WinMTxt.Text = Math.Round(Convert.ToDouble(L2WinMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If IsNumeric(L3WinMTxt.Text) Then
            L3WinMTxt.Text = Math.Round(Convert.ToDouble(L3WinMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If IsNumeric(L4WinMTxt.Text) Then
            L4WinMTxt.Text = Math.Round(Convert.ToDouble(L4WinMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If IsNumeric(L5WinMTxt.Text) Then
            L5WinMTxt.Text = Math.Round(Convert.ToDouble(L5WinMTxt.Text) * KsiToMegaPascal, 2)
        End If

        ' Only four density fields exist (A1 to A4). They are converted like the others, and an
        ' empty or non-numeric one is left as it is.
        If IsNumeric(A1DenTxt.Text) Then
            ' If the density factor is 16.0185 kg/m3 per pcf, a density of 145 pcf becomes 2322.68
            ' kg/m3.
            A1DenTxt.Text = Math.Round(Convert.ToDouble(A1DenTxt.Text) * LbsPerCuFoottoKgPerCuMeter, 2)
        End If

        If IsNumeric(A2DenTxt.Text) Then
            A2DenTxt.Text = Math.Round(Convert.ToDouble(A2DenTxt.Text) * LbsPerCuFoottoKgPerCuMeter, 2)
        End If

        If IsNumeric(A3DenTxt.Text) Then
            A3DenTxt.Text = Math.Round(Convert.ToDouble(A3DenTxt.Text) * LbsPerCuFoottoKgPerCuMeter, 2)
        End If

        If IsNumeric(A4DenTxt.Text) Then
            ' Densities keep two decimals here, while the reverse method rounds them to whole pcf.
            ' So a density of 145.6 pcf comes back as 146 after switching to metric and back.
            A4DenTxt.Text = Math.Round(Convert.ToDouble(A4DenTxt.Text) * LbsPerCuFoottoKgPerCuMeter, 2)
        End If

    End Sub

#End Region

End Class
