Option Strict Off
Option Explicit On

Partial Public Class ExcessFineDesign
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Button1.Click
        If CheckExcessFineData() = False Then Exit Sub
        Dim units As Object
        units = " in"
        If _unitsOption_0.Checked = True Then units = " mm"
        If _unitsOption_1.Checked = True Then units = " in"

        ' The empty check must come before the numeric comparison and the CDbl conversion below.
        If _traffictxt_0.Text = "" Then
            MsgBox("Not a valid ESALS value.", , "Excess Fines Method")
            Exit Sub
        End If
        If _traffictxt_0.Text > 1000000 Then
            Dim response As MsgBoxResult
            response = MsgBox("Excess Fines Method not valid for traffic over 1M ESALs. In this case, it is recommended to use the Mechanistic Design. Do you wish to continue with Excess Fines Design?", vbYesNo, "Excess Fines Method")
            If response = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        Dim defl As Object
        defl = Deflection()
        DeflectionText.Text = defl & " " & units
        Dim msg1 As String = "Pavement thickness is greater than or equal to 75 mm." & vbCr
        Dim msg2 As String = "Pavement thickness is greater than or equal to 3 in." & vbCr
        Dim stabilizedBaseText As String = "Consider stabilized base.  Enter Marshall Stability."
        Dim paveThickness As Object
        paveThickness = Pave_Thick(CDbl(_traffictxt_0.Text), defl)
        Thickness.Text = Str(paveThickness) + units
        ' The stabilized-base prompt appears only the first time GroupBox7 is shown. The
        ' thresholds are 75 mm or 3 in.
        If _unitsOption_0.Checked = True And paveThickness >= 75 And GroupBox7.Visible = False Then
            GroupBox7.Visible = True
            Dim fullmessage As String = msg1 & (vbCr + stabilizedBaseText)
            MsgBox(fullmessage, , "Excess Fines Method")
        ElseIf _unitsOption_1.Checked = True And paveThickness >= 3.0 And GroupBox7.Visible = False Then
            GroupBox7.Visible = True
            Dim fullmessage As String = msg2 + stabilizedBaseText
            MsgBox(fullmessage, , "Excess Fines Method")
        ElseIf _unitsOption_0.Checked = True And Not (paveThickness >= 75) Or _unitsOption_1.Checked = True And Not (paveThickness >= 3.0) Then
            GroupBox7.Visible = True
        End If

        ' Val reads the leading number of the text and stops at the unit suffix.
        Base_Table(Val(Thickness.Text))

        computeFlag = False
        controlFlag = True


    End Sub
    Function Deflection()
        ' This procedure computes the expected rutting for this particular design
        ' based on the layers defined by the user.  This version handles seven
        ' layers with the eighth being the subgrade. This is done by allowing
        ' the user to exceed the actual depth of the pavement in the second DO
        ' loop.
        ' The location in the EFF (excess function) routine is determined by the
        ' lookup table and is calculated to six decimal places.
        Dim rut, RutInt As Object
        Dim cdepth(6), depth As Object
        Dim M, CurrentLayer, Count As Integer
        Dim thick(6) As Object

        thick(0) = _thick_0
        thick(1) = _thick_1
        thick(2) = _thick_2
        thick(3) = _thick_3
        thick(4) = _thick_4
        thick(5) = _thick_5
        thick(6) = _thick_6

        CurrentLayer = 0
        depth = 0
        rut = 0

        For Count = 0 To 6
            cdepth(Count) = 0
        Next         'initialize layer array
        'compute cumulative layer depths into cdepth()
        Do While thick(CurrentLayer).Text <> Nothing And CurrentLayer < 7
            If (CurrentLayer > 0) And (_unitsOption_1.Checked = True) Then cdepth(CurrentLayer) = cdepth(CurrentLayer - 1) + Val(thick(CurrentLayer - 1).Text) * 25.4
            If (CurrentLayer > 0) And (_unitsOption_0.Checked = True) Then cdepth(CurrentLayer) = cdepth(CurrentLayer - 1) + Val(thick(CurrentLayer - 1).Text)

            If CurrentLayer < 7 Then CurrentLayer = CurrentLayer + 1
            ' Exiting here keeps the loop condition from indexing thick(7).
            If CurrentLayer >= 7 Then Exit Do
        Loop
        CurrentLayer = 0            'set up for next loop

        Do While thick(CurrentLayer).Text > "" And CurrentLayer < 7

            depth = Val(thick(CurrentLayer).Text)    'thickness of layer in inches or mm
            If _unitsOption_1.Checked = True Then
                ' 1.016 is 25.4 / 25, the number of 25 mm steps in an inch thickness. For example,
                ' 4 in gives Int(4.064) = 4, the same as 100 mm / 25.
                M = Int(depth * 1.016)
            Else
                M = Int(depth / 25)            '        bottom of layer depth in one inch increments
            End If

            For Count = 1 To M
                rut = rut + EFF(Int(CDbl(cdepth(CurrentLayer))), CurrentLayer)
                ' Each step moves the sampled depth 25 mm deeper within the layer.
                If Count <= M Then cdepth(CurrentLayer) = cdepth(CurrentLayer) + 25         ' additional full inch increments
            Next Count

            If Val(thick(CurrentLayer).Text) > cdepth(CurrentLayer) Then cdepth(CurrentLayer) = Val(thick(CurrentLayer).Text)  ' take care of remainder less than 1 inch

            If CurrentLayer < 7 Then CurrentLayer = CurrentLayer + 1         'increments CurrentLayer
            If CurrentLayer >= 7 Then Exit Do

        Loop
        'most of what follows can be translated directly from the APAPRO.XLS spreadsheet

        If rut = 0 Then
            ' With no sampled increments a fixed 0.86 mm is used. Otherwise, for example, rut = 10
            ' gives 1.42 + 0.89 = 2.31 mm.
            RutInt = 0.86
        Else
            RutInt = 1.42 + 0.089 * rut
        End If
        If _unitsOption_1.Checked = True Then RutInt = RutInt / 25.4
        ' This truncates rather than rounds to three decimals. For example, 0.86 mm becomes
        ' 0.033858 in, which is truncated to 0.033.
        RutInt = Int(RutInt * 1000) / 1000
        Deflection = RutInt

    End Function

    Function Pave_Thick(ByRef ESAL As Object, ByRef defl As Object) As Object

        ' parameters that are trying to be predicated
        ' a1 = 2.08104936142264E-13
        ' a2 = 4.01347150826577
        ' a3 = 167.808973556821
        ' a4 = 1.13933976093369
        ' b1 = 2850.03447552826
        ' b2 = 56.322496028337
        ' b3 = 0.0200263370217216
        ' b4 = 2725.50822324199
        ' b5 = 0.00583394669696977
        ' b6 = 1087.12814546566
        ' b7 = 4971.83579552704
        ' b8 = 344.764970922101
        ' b9 = 101.913546911648
        ' b10 = 6.70800728914917
        ' c1 = 0.0211128035638078
        ' c2 = 3658.97432709143
        ' c3 = 1.28
        ' c10 = 1319.64318576506
        ' c11 = 5664.36314321346
        ' predicators being used
        ' cESAL - EESALs (computed by another function but divided by 1000 to give the equivalent value)

        Dim cESAL, SubGradeResilientModulus, defl_temp, Rut_temp, Rut_Factors As Object
        ' The curves take traffic in thousands, so 500000 ESALs becomes 500.
        cESAL = ESAL / 1000
        Rut_Factors = a1 * (b1 ^ (cESAL ^ c1 * a2)) + b2

        Rut_temp = Math.Exp(-1 * (cESAL + b8) ^ 2 / 1.4046369288360065E+07) * 139.46867080723067
        Rut_temp = Rut_temp - Math.Exp(-1 * (cESAL + b9) ^ 2 / 10084.572933642337) * 142.87012855673643
        Rut_temp = Rut_temp - Math.Exp(-1 * (cESAL - c10) ^ 2 / 940367.675478164) * 6.021068764189355
        Rut_temp = Rut_temp + Math.Exp(-1 * (cESAL - c11) ^ 2 / 521680.9845826921) * 19.12716186279551
        Rut_temp = Rut_temp / 2.5066282747946493 - b10

        defl_temp = Math.Exp(-1 * (cESAL - b4) ^ 2 / 2.3232334229946237E+07) * 0.22390875785586345
        defl_temp = defl_temp - Math.Exp(-1 * (cESAL - b5) ^ 2 / 255183.7160046725) * 0.16569392433698701
        defl_temp = defl_temp + Math.Exp(-1 * (cESAL - b6) ^ 2 / 28064.4895593999) * 0.06623416297747424
        defl_temp = defl_temp - Math.Exp(-1 * (cESAL - b7) ^ 2 / 352592.2769906642) * 0.03203845194690958
        defl_temp = defl_temp / 2.5066282747946493 + cESAL - a4 + c2 * a3 ^ (-1 * cESAL ^ b3 * c3)

        If (_unitsOption_1.Checked = True) Then
            ' The fitted curves work in millimetres, so an inch deflection is scaled back. defl is
            ' ByRef, so the caller's value is rescaled too, which is why DeflectionText is filled
            ' before this call.
            defl = defl * 25.4
        End If
        ' The ratio must lie strictly between -1 and 1 for Acos. Anything outside, including
        ' exactly ±1 where Acos would divide by zero, falls back to a fixed 50 mm.
        SubGradeResilientModulus = (defl - defl_temp) / cESAL
        If (SubGradeResilientModulus >= 1) Or (SubGradeResilientModulus <= -1) Then
            Pave_Thick = 50
        Else
            ' Sin(Acos(x)) equals Sqrt(1 - x^2), so a ratio of 0 gives the full Rut_Factors plus
            ' Rut_temp.
            Pave_Thick = Rut_Factors * Math.Sin(Acos(SubGradeResilientModulus)) + Rut_temp
        End If

        ' Converting before rounding makes RoundWhole use the interval of the displayed unit.
        If (_unitsOption_1.Checked = True) Then Pave_Thick = Pave_Thick / 25.4
        Pave_Thick = RoundWhole(Pave_Thick)

        ' Imperial results are never reported below 2 in.
        If _unitsOption_1.Checked = True And Pave_Thick <= 2 Then Pave_Thick = 2.0

    End Function
    Function Acos(ByRef x) As Object
        ' This is arccos(x) = atan(-x / sqrt(1 - x^2)) + pi/2, where 2 * Atan(1) is pi/2. For
        ' example, x = 0 gives pi/2.
        Return Math.Atan(-x / Math.Sqrt(-x * x + 1)) + 2 * Math.Atan(1)
    End Function

    Function RoundWhole(ByRef x) As Object
        Dim interval As Double
        Dim fraction As Double
        If _unitsOption_0.Checked = True Then interval = 12.5
        If _unitsOption_1.Checked = True Then interval = 0.5
        ' This rounds to the nearest interval, with halves going up. For example, 81 mm gives 6.48
        ' steps and rounds down to 75, while 82 mm gives 6.56 and rounds up to 87.5.
        fraction = x / interval - Int(x / interval)
        If fraction >= 0.5 Then
            RoundWhole = Int(x / interval) * interval + interval
        Else
            RoundWhole = Int(x / interval) * interval
        End If
    End Function

End Class
