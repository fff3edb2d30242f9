' Keeps each row's fines percentage within a limit that depends on depth, and switches the form's
' thickness and stability inputs between millimetres and inches. Pmax works out the limit from the
' total thickness of the rows above. When a row's value is too high, Pmax has minDepth build the
' shared msgStr text, shows it, and resets the box to the limit. Load records the starting units
' in unitsFlag and runs unitsConvert once to set the labels. After FormLoaded is set, each units
' switch converts the seven thickness boxes and Marshall stability, and reruns Button1_Click when
' the first traffic box has text.
Partial Public Class ExcessFineDesign
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the fines box for row Index is over the limit for its depth. That depth is
    ''' the summed thickness of rows 0 to Index-1, so row 0 sits at depth 0 and gets a limit of 10.
    ''' </summary>
    Function Pmax(ByRef Index) As Boolean

        Dim PmaxVal As Double
        Dim ThickTemp As Double

        If Index = 0 Then
            ThickTemp = 0
        ElseIf Index = 1 Then
            ThickTemp = Val(_thick_0.Text)
        ElseIf Index = 2 Then
            ThickTemp = Val(_thick_1.Text) + Val(_thick_0.Text)
        ElseIf Index = 3 Then
            ThickTemp = Val(_thick_2.Text) + Val(_thick_1.Text) + Val(_thick_0.Text)
        ElseIf Index = 4 Then
            ThickTemp = Val(_thick_3.Text) + Val(_thick_2.Text) + Val(_thick_1.Text) + Val(_thick_0.Text)
        ElseIf Index = 5 Then
            ThickTemp = Val(_thick_4.Text) + Val(_thick_3.Text) + Val(_thick_2.Text) + Val(_thick_1.Text) + Val(_thick_0.Text)
        End If

        ' The formula works in millimetres, so inch thicknesses are converted first; for example,
        ' 4 in above becomes 101.6 mm.
        If _unitsOption_1.Checked = True Then
            ThickTemp = ThickTemp * 25.4
        End If

        ' Up to 449 mm the limit is 10 plus 0.00001536 times depth squared, rounded. So 101.6 mm
        ' gives 10.16, shown as 10; 400 mm gives 12.46, shown as 12; 449 mm gives 13. Deeper rows
        ' get 100.
        If ThickTemp <= 449 Then
            PmaxVal = 0.00001536 * (ThickTemp ^ 2) + 10
            PmaxVal = Math.Round(PmaxVal)
        Else
            PmaxVal = 100
        End If

        If Index = 0 Then
            ' minDepth must run before the box is overwritten, because it reads the entered
            ' percentage to build msgStr, and the message shows that text ahead of the limit.
            If Val(_p200_0.Text) > PmaxVal Then
                Pmax = True
                minDepth(Index)
                MsgBox(msgStr & "Maximum fines " & Str(PmaxVal) & "%", , "Excess Fines Method")
                ' The box is reset to the limit and focused, so the user goes on editing from a
                ' value that passes.
                _p200_0.Text = PmaxVal
                _p200_0.Focus()
            Else
                Pmax = False
            End If
        ElseIf Index = 1 Then
            If Val(_p200_1.Text) > PmaxVal Then
                Pmax = True
                minDepth(Index)
                MsgBox(msgStr & "Maximum fines " & Str(PmaxVal) & "%", , "Excess Fines Method")
                _p200_1.Text = PmaxVal
                _p200_1.Focus()
            Else
                Pmax = False
            End If
        ElseIf Index = 2 Then
            If Val(_p200_2.Text) > PmaxVal Then
                Pmax = True
                minDepth(Index)
                MsgBox(msgStr & "Maximum fines " & Str(PmaxVal) & "%", , "Excess Fines Method")
                _p200_2.Text = PmaxVal
                _p200_2.Focus()
            Else
                Pmax = False
            End If
        ElseIf Index = 3 Then
            If Val(_p200_3.Text) > PmaxVal Then
                Pmax = True
                minDepth(Index)
                MsgBox(msgStr & "Maximum fines " & Str(PmaxVal) & "%", , "Excess Fines Method")
                _p200_3.Text = PmaxVal
                _p200_3.Focus()
            Else
                Pmax = False
            End If
        ElseIf Index = 4 Then
            If Val(_p200_4.Text) > PmaxVal Then
                Pmax = True
                minDepth(Index)
                MsgBox(msgStr & "Maximum fines " & Str(PmaxVal) & "%", , "Excess Fines Method")
                _p200_4.Text = PmaxVal
                _p200_4.Focus()
            Else
                Pmax = False
            End If
        ElseIf Index = 5 Then
            If Val(_p200_5.Text) > PmaxVal Then
                Pmax = True
                minDepth(Index)
                MsgBox(msgStr & "Maximum fines " & Str(PmaxVal) & "%", , "Excess Fines Method")
                _p200_5.Text = PmaxVal
                _p200_5.Focus()
            Else
                Pmax = False
            End If
        End If

        ' Rows above 5 have no fines check here and always return False. For Index 6 this is what
        ' sets the result, since the chain above stops at 5.
        If Index > 5 Then
            Pmax = False
        End If

    End Function

    ''' <summary>
    ''' Inverts the limit formula to find the depth at which the row's fines value would be allowed,
    ''' and writes the message into the shared msgStr; it returns no value. It handles rows 0 to 6.
    ''' Pmax calls it only when the value is above a limit of at least 10, so the square root's
    ''' argument is positive there.
    ''' </summary>
    Function minDepth(ByRef Index) As Object
        ' In case-insensitive VB this local hides the form's Units member inside this function, so
        ' setting it here leaves the shared Units value alone.
        Dim units As String
        Dim depthValue As Double

        If Index = 0 Then
            ' Example: 12% gives the square root of 2 / 0.00001536, minus 10, which is about 350.8
            ' mm.
            depthValue = Math.Sqrt((Val(_p200_0.Text) - 10) / 0.00001536) - 10
        ElseIf Index = 1 Then
            depthValue = Math.Sqrt((Val(_p200_1.Text) - 10) / 0.00001536) - 10
        ElseIf Index = 2 Then
            depthValue = Math.Sqrt((Val(_p200_2.Text) - 10) / 0.00001536) - 10
        ElseIf Index = 3 Then
            depthValue = Math.Sqrt((Val(_p200_3.Text) - 10) / 0.00001536) - 10
        ElseIf Index = 4 Then
            depthValue = Math.Sqrt((Val(_p200_4.Text) - 10) / 0.00001536) - 10
        ElseIf Index = 5 Then
            depthValue = Math.Sqrt((Val(_p200_5.Text) - 10) / 0.00001536) - 10
        ElseIf Index = 6 Then
            depthValue = Math.Sqrt((Val(_p200_6.Text) - 10) / 0.00001536) - 10
        End If

        ' Millimetre results are capped at 450, just above the 449 mm bound where Pmax stops using
        ' the formula.
        If _unitsOption_0.Checked = True And depthValue > 450 Then
            depthValue = 450
        End If

        ' Inch results are rounded up to whole inches: 350.8 mm is 13.81 in, raised to 14.81,
        ' which Int later shows as 14.
        If _unitsOption_1.Checked = True Then
            depthValue /= 25.4
            If depthValue > Int(depthValue) Then
                depthValue += 1
            End If
        End If

        ' Inch results are capped at 18, applied after the round-up.
        If _unitsOption_1.Checked = True And depthValue > 18 Then
            depthValue = 18
        End If

        If _unitsOption_0.Checked = True Then units = " mm"
        If _unitsOption_1.Checked = True Then units = " in"

        ' msgStr is rebuilt from scratch on each call, so a message never carries text left over
        ' from an earlier row.
        msgStr = "PMax Exceeded!" & vbCr & vbCr

        If Index = 0 Then
            msgStr = msgStr & "The minimum depth for " & _p200_0.Text & " % fines is "
        ElseIf Index = 1 Then
            msgStr = msgStr & "The minimum depth for " & _p200_1.Text & " % fines is "
        ElseIf Index = 2 Then
            msgStr = msgStr & "The minimum depth for " & _p200_2.Text & " % fines is "
        ElseIf Index = 3 Then
            msgStr = msgStr & "The minimum depth for " & _p200_3.Text & " % fines is "
        ElseIf Index = 4 Then
            msgStr = msgStr & "The minimum depth for " & _p200_4.Text & " % fines is "
        ElseIf Index = 5 Then
            msgStr = msgStr & "The minimum depth for " & _p200_5.Text & " % fines is "
        ElseIf Index = 6 Then
            msgStr = msgStr & "The minimum depth for " & _p200_6.Text & " % fines is "
        End If

        ' Int drops the fraction, so the millimetre example reads 350 mm.
        msgStr = msgStr & Str(Int(depthValue)) & units & "." & vbCr & vbCr
    End Function

    ''' <summary>
    ''' unitsFlag is set to match the checked option, so the unitsConvert call here converts nothing
    ''' and only sets labels and unit fields. FormLoaded is set last, after that call.
    ''' </summary>
    Private Sub ExcessFineDesign_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadedAlready = True
        If _unitsOption_0.Checked = True Then
            unitsFlag = False
        Else
            unitsFlag = True
        End If
        unitsConvert()
        FormLoaded = True
    End Sub

    ''' <summary>
    ''' Clicking either unit option changes this one, so the conversion runs once per switch. Before
    ''' the form is loaded the units are set by whoever fills the form, and Load then sets the
    ''' labels.
    ''' </summary>
    Private Sub _unitsOption_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _unitsOption_1.CheckedChanged
        If FormLoaded Then unitsConvert()
    End Sub
    ''' <summary>
    ''' Converts only when unitsFlag, which records whether the boxes hold inches, disagrees with
    ''' the checked option. The flag is flipped after converting, so a second call with the same
    ''' option changes no values.
    ''' </summary>
    Public Sub unitsConvert()
        ' Every box is read fresh, so the rounded text is what gets converted. For example, 100 mm
        ' shows as 4 in, and switching back reads 4 and shows 102 mm.
        thicknesValues(0) = Val(_thick_0.Text)
        thicknesValues(1) = Val(_thick_1.Text)
        thicknesValues(2) = Val(_thick_2.Text)
        thicknesValues(3) = Val(_thick_3.Text)
        thicknesValues(4) = Val(_thick_4.Text)
        thicknesValues(5) = Val(_thick_5.Text)
        thicknesValues(6) = Val(_thick_6.Text)
        marshallvalue = Val(Marshall_Stab.Text)

        Dim inchTomm As Double
        Dim poundToKilo As Double

        If _unitsOption_0.Checked = True Then
            ' Units and unit_base are set on every call, even when nothing is converted. In both
            ' systems unit_base is half of Units.
            Units = 25
            unitsText = "mm"
            unit_base = 12.5
            thicklbl.Text = "Thickness (mm)"
            thick2lbl.Text = "Thickness (mm)"
            Fines.Text = "P0.075(%)"
            depthlbl.Text = "Depth Interval (mm)"
            Marshall.Text = "Marshall Stability (kg):"
            If unitsFlag = False Then
                inchTomm = 1
                poundToKilo = 1
            Else
                inchTomm = 25.4
                poundToKilo = 0.4536
                ' Each text box gets the rounded value, while the array keeps the exact product
                ' until the next call reads the boxes again.
                _thick_0.Text = Math.Round(thicknesValues(0) * inchTomm)
                thicknesValues(0) = thicknesValues(0) * inchTomm
                _thick_1.Text = Math.Round(thicknesValues(1) * inchTomm)
                thicknesValues(1) = thicknesValues(1) * inchTomm
                _thick_2.Text = Math.Round(thicknesValues(2) * inchTomm)
                thicknesValues(2) = thicknesValues(2) * inchTomm
                _thick_3.Text = Math.Round(thicknesValues(3) * inchTomm)
                thicknesValues(3) = thicknesValues(3) * inchTomm
                _thick_4.Text = Math.Round(thicknesValues(4) * inchTomm)
                thicknesValues(4) = thicknesValues(4) * inchTomm
                _thick_5.Text = Math.Round(thicknesValues(5) * inchTomm)
                thicknesValues(5) = thicknesValues(5) * inchTomm
                _thick_6.Text = Math.Round(thicknesValues(6) * inchTomm)
                thicknesValues(6) = thicknesValues(6) * inchTomm
                Marshall_Stab.Text = Math.Round(marshallvalue * poundToKilo)
                marshallvalue = marshallvalue * poundToKilo
                unitsFlag = False
                ' Button1_Click is rerun so results follow the converted inputs, but only once the
                ' first traffic box has been filled.
                If _traffictxt_0.Text <> "" Then
                    Call Button1_Click(Me, New System.EventArgs)
                End If
            End If
        Else
            Units = 1
            unitsText = "in"
            unit_base = 0.5
            thicklbl.Text = "Thickness (in)"
            thick2lbl.Text = "Thickness (in)"
            Fines.Text = "P200(%)"
            depthlbl.Text = "Depth Interval (in)"
            Marshall.Text = "Marshall Stability (lbs):"

            If unitsFlag = False Then
                ' These are the inverse factors: dividing by 25.4 for length, and multiplying by
                ' 2.2045855 to turn kilograms into pounds.
                inchTomm = 1 / 25.4
                poundToKilo = 2.2045855
                ' Math.Round rounds halves to even here, so 63.5 mm, which is exactly 2.5 in,
                ' shows as 2.
                _thick_0.Text = Math.Round(thicknesValues(0) * inchTomm)
                thicknesValues(0) = thicknesValues(0) * inchTomm
                _thick_1.Text = Math.Round(thicknesValues(1) * inchTomm)
                thicknesValues(1) = thicknesValues(1) * inchTomm
                _thick_2.Text = Math.Round(thicknesValues(2) * inchTomm)
                thicknesValues(2) = thicknesValues(2) * inchTomm
                _thick_3.Text = Math.Round(thicknesValues(3) * inchTomm)
                thicknesValues(3) = thicknesValues(3) * inchTomm
                _thick_4.Text = Math.Round(thicknesValues(4) * inchTomm)
                thicknesValues(4) = thicknesValues(4) * inchTomm
                _thick_5.Text = Math.Round(thicknesValues(5) * inchTomm)
                thicknesValues(5) = thicknesValues(5) * inchTomm
                _thick_6.Text = Math.Round(thicknesValues(6) * inchTomm)
                thicknesValues(6) = thicknesValues(6) * inchTomm
                Marshall_Stab.Text = Math.Round(marshallvalue * poundToKilo)
                marshallvalue = marshallvalue * poundToKilo
                unitsFlag = True
                ' Same rerun rule as the metric branch, after the flag records that the boxes now
                ' hold inches.
                If _traffictxt_0.Text <> "" Then
                    Call Button1_Click(Me, New System.EventArgs)
                End If
            Else
                inchTomm = 1
                poundToKilo = 1
            End If
        End If


    End Sub


End Class
