Partial Public Class MechanisticDesign

    Inherits System.Windows.Forms.Form

#Region " Unit Conversion "

    'Defined conversion constants

    'Change to SI measurements
    Private Sub USCustomaryToMetrics()

        ' The captions change before any value is converted, and nothing here checks which units
        ' the fields already hold. Call this only while the entries are in US customary units. A
        ' second call relabels nothing new but multiplies every filled value again. If a
        ' conversion below throws, the captions already read metric while the later fields keep
        ' their old values.
        TirePres_unit.Text = "(kPa)"
        TireLoad_unit.Text = "(N)"
        LoadLoc_unit.Text = "(mm)"
        EvalLoc_unit.Text = "(mm)"
        Thickness_unit.Text = "(mm)"
        SprModul_unit.Text = "(MPa)"
        SumModul_unit.Text = "(MPa)"
        FallModul_unit.Text = "(MPa)"
        WinModul_unit.Text = "(MPa)"
        Density_unit.Text = "(kg/m3)"

        If TirePressureTxt.Text <> Nothing Then
            TirePressureTxt.Text = Math.Round(Convert.ToDouble(TirePressureTxt.Text) * KsiToMegaPascal, 2)
        End If

        If TireLoadTxt.Text <> Nothing Then
            ' Example: 100 * 4.448222 = 444.8222, stored as 444.82. Math.Round with no mode rounds
            ' a midpoint to the even digit, so 0.125 becomes 0.12.
            TireLoadTxt.Text = Math.Round(Convert.ToDouble(TireLoadTxt.Text) * PoundsToNewtons, 2)
        End If

        ' The six load positions (LX_, LY_) and the six evaluation positions (EX_, EY_) all use
        ' the inch factor. Example: 12 * 25.4 = 304.8 mm.
        If LX_1.Text <> Nothing Then
            LX_1.Text = Math.Round(Convert.ToDouble(LX_1.Text) * InchesToMillimeters, 2)
        End If

        If LX_2.Text <> Nothing Then
            LX_2.Text = Math.Round(Convert.ToDouble(LX_2.Text) * InchesToMillimeters, 2)
        End If

        If LX_3.Text <> Nothing Then
            LX_3.Text = Math.Round(Convert.ToDouble(LX_3.Text) * InchesToMillimeters, 2)
        End If

        If LX_4.Text <> Nothing Then
            LX_4.Text = Math.Round(Convert.ToDouble(LX_4.Text) * InchesToMillimeters, 2)
        End If

        If LX_5.Text <> Nothing Then
            LX_5.Text = Math.Round(Convert.ToDouble(LX_5.Text) * InchesToMillimeters, 2)
        End If

        If LX_6.Text <> Nothing Then
            LX_6.Text = Math.Round(Convert.ToDouble(LX_6.Text) * InchesToMillimeters, 2)
        End If

        If LY_1.Text <> Nothing Then
            LY_1.Text = Math.Round(Convert.ToDouble(LY_1.Text) * InchesToMillimeters, 2)
        End If

        If LY_2.Text <> Nothing Then
            LY_2.Text = Math.Round(Convert.ToDouble(LY_2.Text) * InchesToMillimeters, 2)
        End If

        If LY_3.Text <> Nothing Then
            LY_3.Text = Math.Round(Convert.ToDouble(LY_3.Text) * InchesToMillimeters, 2)
        End If

        If LY_4.Text <> Nothing Then
            LY_4.Text = Math.Round(Convert.ToDouble(LY_4.Text) * InchesToMillimeters, 2)
        End If

        If LY_5.Text <> Nothing Then
            LY_5.Text = Math.Round(Convert.ToDouble(LY_5.Text) * InchesToMillimeters, 2)
        End If

        If LY_6.Text <> Nothing Then
            LY_6.Text = Math.Round(Convert.ToDouble(LY_6.Text) * InchesToMillimeters, 2)
        End If

        If EX_1.Text <> Nothing Then
            EX_1.Text = Math.Round(Convert.ToDouble(EX_1.Text) * InchesToMillimeters, 2)
        End If

        If EX_2.Text <> Nothing Then
            EX_2.Text = Math.Round(Convert.ToDouble(EX_2.Text) * InchesToMillimeters, 2)
        End If

        If EX_3.Text <> Nothing Then
            EX_3.Text = Math.Round(Convert.ToDouble(EX_3.Text) * InchesToMillimeters, 2)
        End If

        If EX_4.Text <> Nothing Then
            EX_4.Text = Math.Round(Convert.ToDouble(EX_4.Text) * InchesToMillimeters, 2)
        End If

        If EX_5.Text <> Nothing Then
            EX_5.Text = Math.Round(Convert.ToDouble(EX_5.Text) * InchesToMillimeters, 2)
        End If

        If EX_6.Text <> Nothing Then
            EX_6.Text = Math.Round(Convert.ToDouble(EX_6.Text) * InchesToMillimeters, 2)
        End If

        If EY_1.Text <> Nothing Then
            EY_1.Text = Math.Round(Convert.ToDouble(EY_1.Text) * InchesToMillimeters, 2)
        End If

        If EY_2.Text <> Nothing Then
            EY_2.Text = Math.Round(Convert.ToDouble(EY_2.Text) * InchesToMillimeters, 2)
        End If

        If EY_3.Text <> Nothing Then
            EY_3.Text = Math.Round(Convert.ToDouble(EY_3.Text) * InchesToMillimeters, 2)
        End If

        If EY_4.Text <> Nothing Then
            EY_4.Text = Math.Round(Convert.ToDouble(EY_4.Text) * InchesToMillimeters, 2)
        End If

        If EY_5.Text <> Nothing Then
            EY_5.Text = Math.Round(Convert.ToDouble(EY_5.Text) * InchesToMillimeters, 2)
        End If

        If EY_6.Text <> Nothing Then
            EY_6.Text = Math.Round(Convert.ToDouble(EY_6.Text) * InchesToMillimeters, 2)
        End If

        ' Only five layers carry a thickness. Example: 4 * 25.4 = 101.6 mm. The rounded text
        ' replaces the entry, so the unrounded product is not kept.
        If L1ThickTxt.Text <> Nothing Then
            L1ThickTxt.Text = Math.Round(Convert.ToDouble(L1ThickTxt.Text) * InchesToMillimeters, 2)
        End If

        If L2ThickTxt.Text <> Nothing Then
            L2ThickTxt.Text = Math.Round(Convert.ToDouble(L2ThickTxt.Text) * InchesToMillimeters, 2)
        End If

        If L3ThickTxt.Text <> Nothing Then
            L3ThickTxt.Text = Math.Round(Convert.ToDouble(L3ThickTxt.Text) * InchesToMillimeters, 2)
        End If

        If L4ThickTxt.Text <> Nothing Then
            L4ThickTxt.Text = Math.Round(Convert.ToDouble(L4ThickTxt.Text) * InchesToMillimeters, 2)
        End If

        If L5ThickTxt.Text <> Nothing Then
            L5ThickTxt.Text = Math.Round(Convert.ToDouble(L5ThickTxt.Text) * InchesToMillimeters, 2)
        End If

        ' The spring, summer, fall and winter moduli of the five layers all use the ksi factor.
        ' Example: 500 * 6.89475789 = 3447.378945, stored as 3447.38 MPa.
        If L1SprMTxt.Text <> Nothing Then
            L1SprMTxt.Text = Math.Round(Convert.ToDouble(L1SprMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If L2SprMTxt.Text <> Nothing Then
            L2SprMTxt.Text = Math.Round(Convert.ToDouble(L2SprMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If L3SprMTxt.Text <> Nothing Then
            L3SprMTxt.Text = Math.Round(Convert.ToDouble(L3SprMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If L4SprMTxt.Text <> Nothing Then
            L4SprMTxt.Text = Math.Round(Convert.ToDouble(L4SprMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If L5SprMTxt.Text <> Nothing Then
            L5SprMTxt.Text = Math.Round(Convert.ToDouble(L5SprMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If L1SumMTxt.Text <> Nothing Then
            L1SumMTxt.Text = Math.Round(Convert.ToDouble(L1SumMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If L2SumMTxt.Text <> Nothing Then
            L2SumMTxt.Text = Math.Round(Convert.ToDouble(L2SumMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If L3SumMTxt.Text <> Nothing Then
            L3SumMTxt.Text = Math.Round(Convert.ToDouble(L3SumMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If L4SumMTxt.Text <> Nothing Then
            L4SumMTxt.Text = Math.Round(Convert.ToDouble(L4SumMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If L5SumMTxt.Text <> Nothing Then
            L5SumMTxt.Text = Math.Round(Convert.ToDouble(L5SumMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If L1FallMTxt.Text <> Nothing Then
            L1FallMTxt.Text = Math.Round(Convert.ToDouble(L1FallMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If L2FallMTxt.Text <> Nothing Then
            L2FallMTxt.Text = Math.Round(Convert.ToDouble(L2FallMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If L3FallMTxt.Text <> Nothing Then
            L3FallMTxt.Text = Math.Round(Convert.ToDouble(L3FallMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If L4FallMTxt.Text <> Nothing Then
            L4FallMTxt.Text = Math.Round(Convert.ToDouble(L4FallMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If L5FallMTxt.Text <> Nothing Then
            L5FallMTxt.Text = Math.Round(Convert.ToDouble(L5FallMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If L1WinMTxt.Text <> Nothing Then
            L1WinMTxt.Text = Math.Round(Convert.ToDouble(L1WinMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If L2WinMTxt.Text <> Nothing Then
            L2WinMTxt.Text = Math.Round(Convert.ToDouble(L2WinMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If L3WinMTxt.Text <> Nothing Then
            L3WinMTxt.Text = Math.Round(Convert.ToDouble(L3WinMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If L4WinMTxt.Text <> Nothing Then
            L4WinMTxt.Text = Math.Round(Convert.ToDouble(L4WinMTxt.Text) * KsiToMegaPascal, 2)
        End If

        If L5WinMTxt.Text <> Nothing Then
            L5WinMTxt.Text = Math.Round(Convert.ToDouble(L5WinMTxt.Text) * KsiToMegaPascal, 2)
        End If

        ' Only four density fields exist (A1 to A4). They are converted like the others, and an
        ' empty one is left empty.
        If A1DenTxt.Text <> Nothing Then
            A1DenTxt.Text = Math.Round(Convert.ToDouble(A1DenTxt.Text) * LbsPerCuFoottoKgPerCuMeter, 2)
        End If

        If A2DenTxt.Text <> Nothing Then
            A2DenTxt.Text = Math.Round(Convert.ToDouble(A2DenTxt.Text) * LbsPerCuFoottoKgPerCuMeter, 2)
        End If

        If A3DenTxt.Text <> Nothing Then
            A3DenTxt.Text = Math.Round(Convert.ToDouble(A3DenTxt.Text) * LbsPerCuFoottoKgPerCuMeter, 2)
        End If

        If A4DenTxt.Text <> Nothing Then
            A4DenTxt.Text = Math.Round(Convert.ToDouble(A4DenTxt.Text) * LbsPerCuFoottoKgPerCuMeter, 2)
        End If

    End Sub

#End Region

End Class
