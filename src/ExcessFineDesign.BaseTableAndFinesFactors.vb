' Builds a table of alternative pavement designs for one total thickness, and computes a per-layer
' factor from values entered in text boxes. Base_Table raises the surface thickness in fixed steps
' and asks Stabil_Base for the base depth that goes with each step, showing one row of controls
' per design. Stabil_Base, pCritical and SRF are polynomial or piecewise fits, and EFF combines
' pCritical and SRF with one of seven entered values. The unit option buttons choose the step
' sizes and coefficient sets used throughout.
Partial Public Class ExcessFineDesign
    Inherits System.Windows.Forms.Form

    Sub Base_Table(ByRef thick)
        Dim i As Object
        Dim GPave(12) As String

        ' All twelve rows are hidden first, so rows left over from an earlier, thicker call do not
        ' stay visible; the loop shows again only the rows it fills.
        lblDesign0.Visible = False
        lblDesign1.Visible = False
        lblDesign2.Visible = False
        lblDesign3.Visible = False
        lblDesign4.Visible = False
        lblDesign5.Visible = False
        lblDesign6.Visible = False
        lblDesign7.Visible = False
        lblDesign8.Visible = False
        lblDesign9.Visible = False
        lblDesign10.Visible = False
        lblDesign11.Visible = False
        _PaveThick_0.Visible = False
        _PaveThick_1.Visible = False
        _PaveThick_2.Visible = False
        _PaveThick_3.Visible = False
        _PaveThick_4.Visible = False
        _PaveThick_5.Visible = False
        _PaveThick_6.Visible = False
        _PaveThick_7.Visible = False
        _PaveThick_8.Visible = False
        _PaveThick_9.Visible = False
        _PaveThick_10.Visible = False
        _PaveThick_11.Visible = False
        _BaseThick_0.Visible = False
        _BaseThick_1.Visible = False
        _BaseThick_2.Visible = False
        _BaseThick_3.Visible = False
        _BaseThick_4.Visible = False
        _BaseThick_5.Visible = False
        _BaseThick_6.Visible = False
        _BaseThick_7.Visible = False
        _BaseThick_8.Visible = False
        _BaseThick_9.Visible = False
        _BaseThick_10.Visible = False
        _BaseThick_11.Visible = False

        Dim PaveT(11) As Object
        Dim BaseT(11) As Object
        ' Ndesign is the index of the last row, found by rounding half-up. For thick = 100 with
        ' _unitsOption_0 checked, (100 - 37.5) / 12.5 = 5, which gives rows 0 to 5 with surfaces
        ' 37.5, 50 and so on up to 100. Below 31.25 (or 1.25 in the other units) Ndesign is
        ' negative, so the loop never runs and lblNDesigns keeps its old text.
        Dim Ndesign = RoundOff(If(_unitsOption_0.Checked = True, (thick - 37.5) / 12.5, (thick - 1.5) / 0.5))
        PaveT(0) = _PaveThick_0
        PaveT(1) = _PaveThick_1
        PaveT(2) = _PaveThick_2
        PaveT(3) = _PaveThick_3
        PaveT(4) = _PaveThick_4
        PaveT(5) = _PaveThick_5
        PaveT(6) = _PaveThick_6
        PaveT(7) = _PaveThick_7
        PaveT(8) = _PaveThick_8
        PaveT(9) = _PaveThick_9
        PaveT(10) = _PaveThick_10
        PaveT(11) = _PaveThick_11

        BaseT(0) = _BaseThick_0
        BaseT(1) = _BaseThick_1
        BaseT(2) = _BaseThick_2
        BaseT(3) = _BaseThick_3
        BaseT(4) = _BaseThick_4
        BaseT(5) = _BaseThick_5
        BaseT(6) = _BaseThick_6
        BaseT(7) = _BaseThick_7
        BaseT(8) = _BaseThick_8
        BaseT(9) = _BaseThick_9
        BaseT(10) = _BaseThick_10
        BaseT(11) = _BaseThick_11

        ' PaveT and BaseT let the loop index the twelve row controls by i.
        For i = 0 To Ndesign

            If _unitsOption_0.Checked = True Then PaveT(i).Text = Str(37.5 + i * 12.5)
            If _unitsOption_1.Checked = True Then PaveT(i).Text = Str(1.5 + i * 0.5)
            ' The value is already a multiple of 12.5 and is shown whole, so 37.5 shows
            ' as 37.5.
            If _unitsOption_0.Checked = True Then BaseT(i).Text = Str(CDbl(Stabil_Base(thick, 37.5 + i * 12.5)))
            If _unitsOption_1.Checked = True Then BaseT(i).Text = Str(Stabil_Base(thick, 1.5 + i * 0.5))

            ' lblNDesigns ends at i + 1, the number of rows shown, and Case Else serves row 11.
            Select Case i
                Case 0
                    lblNDesigns.Text = 1
                    lblDesign0.Visible = True
                    _PaveThick_0.Visible = True
                    _BaseThick_0.Visible = True
                Case 1
                    lblNDesigns.Text = 2
                    lblDesign1.Visible = True
                    _PaveThick_1.Visible = True
                    _BaseThick_1.Visible = True
                Case 2
                    lblNDesigns.Text = 3
                    lblDesign2.Visible = True
                    _PaveThick_2.Visible = True
                    _BaseThick_2.Visible = True
                Case 3
                    lblNDesigns.Text = 4
                    lblDesign3.Visible = True
                    _PaveThick_3.Visible = True
                    _BaseThick_3.Visible = True
                Case 4
                    lblNDesigns.Text = 5
                    lblDesign4.Visible = True
                    _PaveThick_4.Visible = True
                    _BaseThick_4.Visible = True
                Case 5
                    lblNDesigns.Text = 6
                    lblDesign5.Visible = True
                    _PaveThick_5.Visible = True
                    _BaseThick_5.Visible = True
                Case 6
                    lblNDesigns.Text = 7
                    lblDesign6.Visible = True
                    _PaveThick_6.Visible = True
                    _BaseThick_6.Visible = True
                Case 7
                    lblNDesigns.Text = 8
                    lblDesign7.Visible = True
                    _PaveThick_7.Visible = True
                    _BaseThick_7.Visible = True
                Case 8
                    lblNDesigns.Text = 9
                    lblDesign8.Visible = True
                    _PaveThick_8.Visible = True
                    _BaseThick_8.Visible = True
                Case 9
                    lblNDesigns.Text = 10
                    lblDesign9.Visible = True
                    _PaveThick_9.Visible = True
                    _BaseThick_9.Visible = True
                Case 10
                    lblNDesigns.Text = 11
                    lblDesign10.Visible = True
                    _PaveThick_10.Visible = True
                    _BaseThick_10.Visible = True
                Case Else
                    lblNDesigns.Text = 12
                    lblDesign11.Visible = True
                    _PaveThick_11.Visible = True
                    _BaseThick_11.Visible = True
            End Select

        Next

    End Sub

    ''' <summary>
    ''' Pave_Thick receives the total thickness and thick receives the surface thickness. The result
    ''' is the remainder divided by a stability factor, rounded half-up to a multiple of unit_base.
    ''' unit_base is not declared here, so setting it changes state that the rest of the class
    ''' shares.
    ''' </summary>
    Private Function Stabil_Base(ByRef Pave_Thick, ByRef thick)
        Dim xSrCoef_Cee, xSrCoef_Bee, xSrCoef_Aye, xSrCoef_Dee, hold, S_T, Depth_Base
        Dim TStabil

        If _unitsOption_1.Checked = True Then
            xSrCoef_Cee = 8.401471249771E-11
            xSrCoef_Bee = -3.332851359168E-07
            xSrCoef_Aye = 0.00070986818479083
            xSrCoef_Dee = 0.17236263736263
            unit_base = 0.5
            ' An empty Marshall_Stab box is filled with a default, so working out a row can change
            ' the text box itself.
            If Marshall_Stab.Text = "" Then Marshall_Stab.Text = "800"
        Else
            xSrCoef_Cee = 8.964477009414E-10
            xSrCoef_Bee = -1.6149110360329998E-06
            xSrCoef_Aye = 0.001563207905973
            xSrCoef_Dee = 0.1725075335397
            unit_base = 12.5
            If Marshall_Stab.Text = "" Then Marshall_Stab.Text = "363"
        End If

        hold = Val(Marshall_Stab.Text)
        ' TStabil is a cubic in the stability value. With the default of 363 in the _unitsOption_0
        ' units, 0.04288 - 0.21280 + 0.56744 + 0.17251 gives about 0.570.
        TStabil = hold ^ 3 * xSrCoef_Cee + hold ^ 2 * xSrCoef_Bee + hold * xSrCoef_Aye + xSrCoef_Dee

        S_T = (Pave_Thick - thick) / TStabil
        Depth_Base = Int(S_T / unit_base)

        ' For a total of 100 and a surface of 37.5, S_T = 62.5 / 0.570, about 109.6. Divided by
        ' 12.5 that is about 8.77, so Int gives 8, and because the fraction 0.77 is at least 0.5
        ' the result is 9 × 12.5 = 112.5.
        Return (Depth_Base + If((S_T / unit_base - Depth_Base) >= 0.5, 1, 0)) * unit_base

    End Function

    ''' <summary>
    ''' Rounds to the nearest whole number, with halves going up. Divisor stays at 1 and Int floors,
    ''' so 2.5 gives 3 and -2.5 gives -2.
    ''' </summary>
    Public Function RoundOff(ByRef x)
        Dim Fraction_Part As Double
        Dim Divisor As Double

        Divisor = 1
        Fraction_Part = x / Divisor - Int(x / Divisor)
        If Fraction_Part >= 0.5 Then
            RoundOff = (Int(x / Divisor) * Divisor) + Divisor
        Else
            RoundOff = Int(x / Divisor) * Divisor
        End If

    End Function

    ''' <summary>
    ''' Index must be 0 to 6. The result is the rise in SRF from Depth to Depth + 25, floored at 0,
    ''' times (value - pCritical(Depth))^0.8, or 0 when the value is not above pCritical. For
    ''' example, a value of 10 at Depth 50 gives 4^0.8 ≈ 3.03, and SRF(75) - SRF(50) ≈ 0.2439 -
    ''' 0.1689 = 0.075, so the result is about 0.227.
    ''' </summary>
    Public Function EFF(ByRef Depth As Short, ByRef Index As Short)
        Dim TempP200(6) As Object
        Dim P_200, ss, ws, SRF_Diff

        TempP200(0) = _p200_0
        TempP200(1) = _p200_1
        TempP200(2) = _p200_2
        TempP200(3) = _p200_3
        TempP200(4) = _p200_4
        TempP200(5) = _p200_5
        TempP200(6) = _p200_6

        P_200 = Val(TempP200(Index).Text)
        ss = P_200 - pCritical(Depth)
        ws = ss

        If ss < 0 Then ss = 0
        If ws < 0 Then ws = 0
        If ss > 0 Then ss = ss ^ 0.8

        SRF_Diff = SRF(Depth + 25) - SRF(Depth)
        If SRF_Diff < 0 Then SRF_Diff = 0

        Return SRF_Diff * ss
    End Function

    ''' <summary>
    ''' Pc is 6 up to Depth 75 and a slowly rising reciprocal after that. At 75 the formula would
    ''' give about 6.01, so the two pieces nearly meet, and Depth 100 gives 1 / 0.16245 ≈ 6.16.
    ''' </summary>
    Public Function pCritical(ByRef Depth)
        Dim Pc

        If Depth <= 75 Then
            Pc = 6
        Else
            Pc = 1 / (0.178 - 0.00395 * Depth / 25.4)
        End If

        ' The denominator reaches zero near Depth 1144.6, so just before that point Pc climbs past
        ' 100, and just after it Pc turns negative; both cases become 100.
        If Pc > 100 Or Pc < 0 Then Pc = 100

        Return Pc
    End Function

    Public Function SRF(ByRef x)

        Dim b_4, b_3, b_2, b_1, b_0, FofX

        b_4 = -7.262337018590001E-25
        b_3 = 2.941781432554E-09
        b_2 = -5.416264841991999E-06
        b_1 = 0.003641915370888
        b_0 = 0

        ' A quartic with no constant term, capped at 1 from above.
        FofX = b_4 * x ^ 4 + b_3 * x ^ 3 + b_2 * x ^ 2 + b_1 * x - b_0

        If x = 0 Then FofX = 0
        If FofX > 1 Then FofX = 1

        Return FofX

    End Function

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        LoadedAlready = False
        Close()
    End Sub

    ''' <summary>
    ''' Closes this form and goes back to the ESAL form, whose next step returns here.
    ''' </summary>
    Private Sub cmdBackTraffic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackTraffic.Click
        ' LoadedAlready is cleared before Close, and the ESAL form opens only after this form has
        ' closed.
        LoadedAlready = False
        Close()
        Main.OpenESALForm()
    End Sub

End Class
