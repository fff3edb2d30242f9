' Backs a Windows Forms pavement-design form: it declares the record types used for per-layer,
' per-season results and point responses, and handles the input events that keep the layer and
' season fields consistent. Checkbox handlers show or hide each layer's asphalt detail fields, and
' season handlers force the season value boxes back to "0" when they are cleared or their season
' is switched off. The delete buttons all route through DeleteLayer, which blanks one layer's row
' of inputs. Leave handlers reformat numeric entries as the user tabs away, and
' cmdImportESAL_Click copies traffic totals from an open workbook window into this form.
Imports FarPoint.Win.Spread
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.OleDb

Partial Public Class MechanisticDesign
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One layer's record for one season, pairing the layer's material inputs with the computed
    ''' response, cycles to failure and damage figures; StructuralSection holds a grid of these.
    ''' </summary>
    Structure LayerResults
        Dim Season As Integer
        Dim Description As String
        Dim BoundLayer As Boolean
        Dim Thickness As Double
        Dim Modulus As Double
        Dim Poissons As Double
        Dim ACair As Double
        Dim ACasphalt As Double
        Dim ACdensity As Double
        Dim CriticalZcoordinate As Double
        Dim MaxStrain As Double
        Dim MaxStress As Double
        Dim CyclesToFailure As Double
        Dim PastDamage As Double
        Dim FutureDamage As Double
        Dim SeasonalDamage As Double
        Dim Message As String
    End Structure

    ''' <summary>
    ''' Response at one point (x, y, z) in one layer for one season: the six stress components,
    ''' principal stresses and strains, displacements and normal strains, all kept as Single.
    ''' </summary>
    Structure WesleaResp
        Dim Season As Integer
        Dim xcord As Single
        Dim ycord As Single
        Dim zcord As Single
        Dim layer As Integer
        Dim StressXX As Single
        Dim StressYY As Single
        Dim StressZZ As Single
        Dim StressYZ As Single
        Dim StressXZ As Single
        Dim StressXY As Single
        Dim StressPrin1 As Single
        Dim StressPrin2 As Single
        Dim StressPrin3 As Single
        Dim StrainPrin1 As Single
        Dim StrainPrin2 As Single
        Dim StrainPrin3 As Single
        Dim DisplX As Single
        Dim DisplY As Single
        Dim DisplZ As Single
        Dim StrainXX As Single
        Dim StrainYY As Single
        Dim StrainZZ As Single
    End Structure

    ''' <summary>
    ''' Plan position given as an x and y pair.
    ''' </summary>
    Structure Locationxy
        Dim x As Double
        Dim y As Double
    End Structure

    ''' <summary>
    ''' Point coordinates with the vertical stress and the two horizontal strains at that point.
    ''' </summary>
    Structure StressesAndStrains
        Dim x As Double
        Dim Y As Double
        Dim Z As Double
        Dim ZStress As Double
        Dim XStrain As Double
        Dim YStrain As Double
    End Structure

    ''' <summary>
    ''' VB array bounds are inclusive upper bounds, so the first index runs 0 to 4 and the second 0
    ''' to 5, giving 30 elements in all.
    ''' </summary>
    Dim StructuralSection(4, 5) As LayerResults 'Used for storing data of each layer for each season (4 Layers x 5 seasons spring through winter)

    Dim strEmpty As String = "" 'To simplify typing

    ''' <summary>
    ''' InitializeComponent creates the designer controls, so it must run before any handler below
    ''' can touch them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Checking shows the four asphalt detail fields for layer 1 and seeds their name from the
    ''' layer 1 name; the name is copied only at the moment of checking, so later edits to L1NameTxt
    ''' are not carried over. Unchecking hides the fields but leaves their text in place.
    ''' </summary>
    Private Sub TAI1CkBx_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles TAI1CkBx.CheckedChanged
        If TAI1CkBx.Checked = True Then
            A1NameTxt.Visible = True
            A1AirTxt.Visible = True
            A1AspTxt.Visible = True
            A1DenTxt.Visible = True
            A1NameTxt.Text = L1NameTxt.Text
        Else
            A1NameTxt.Visible = False
            A1AirTxt.Visible = False
            A1AspTxt.Visible = False
            A1DenTxt.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as layer 1, applied to the layer 2 fields.
    ''' </summary>
    Private Sub TAI2CkBx_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles TAI2CkBx.CheckedChanged
        If TAI2CkBx.Checked = True Then
            A2NameTxt.Visible = True
            A2AirTxt.Visible = True
            A2AspTxt.Visible = True
            A2DenTxt.Visible = True
            A2NameTxt.Text = L2NameTxt.Text
        Else
            A2NameTxt.Visible = False
            A2AirTxt.Visible = False
            A2AspTxt.Visible = False
            A2DenTxt.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as layer 1, applied to the layer 3 fields.
    ''' </summary>
    Private Sub TAI3CkBx_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles TAI3CkBx.CheckedChanged
        If TAI3CkBx.Checked = True Then
            A3NameTxt.Visible = True
            A3AirTxt.Visible = True
            A3AspTxt.Visible = True
            A3DenTxt.Visible = True
            A3NameTxt.Text = L3NameTxt.Text
        Else
            A3NameTxt.Visible = False
            A3AirTxt.Visible = False
            A3AspTxt.Visible = False
            A3DenTxt.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as layer 1, applied to the layer 4 fields; layer 5 has no such checkbox.
    ''' </summary>
    Private Sub TAI4CkBx_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles TAI4CkBx.CheckedChanged
        If TAI4CkBx.Checked = True Then
            A4NameTxt.Visible = True
            A4AirTxt.Visible = True
            A4AspTxt.Visible = True
            A4DenTxt.Visible = True
            A4NameTxt.Text = L4NameTxt.Text
        Else
            A4NameTxt.Visible = False
            A4AirTxt.Visible = False
            A4AspTxt.Visible = False
            A4DenTxt.Visible = False
        End If
    End Sub

    Private Sub SpringPTxt_TextChanged(sender As System.Object, e As System.EventArgs) Handles SpringPTxt.TextChanged
        ' Assigning the Integer 0 to Text converts it to "0". That assignment raises TextChanged
        ' again, but the text is no longer empty, so the handler does not loop. Non-numeric text
        ' is not checked here.
        If SpringPTxt.Text = "" Then 'Enforce number rule
            SpringPTxt.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Turning a season off zeroes its value, which also passes the empty-text rule in the
    ''' TextChanged handler. Turning it back on does not restore the earlier value.
    ''' </summary>
    Private Sub PSpringCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles PSpringCheckBox.CheckedChanged
        If PSpringCheckBox.Checked = False Then
            SpringPTxt.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Same empty-to-"0" rule as the spring box.
    ''' </summary>
    Private Sub FallPTxt_TextChanged(sender As System.Object, e As System.EventArgs) Handles FallPTxt.TextChanged
        If FallPTxt.Text = "" Then 'Enforce number rule
            FallPTxt.Text = 0
        End If

    End Sub

    ''' <summary>
    ''' Same rule as the spring checkbox, applied to the fall value.
    ''' </summary>
    Private Sub PFallCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles PFallCheckBox.CheckedChanged
        If PFallCheckBox.Checked = False Then
            FallPTxt.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Same empty-to-"0" rule as the spring box.
    ''' </summary>
    Private Sub SummerPTxt_TextChanged(sender As System.Object, e As System.EventArgs) Handles SummerPTxt.TextChanged
        If SummerPTxt.Text = "" Then 'Enforce number rule
            SummerPTxt.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the spring checkbox, applied to the summer value.
    ''' </summary>
    Private Sub PSummerCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles PSummerCheckBox.CheckedChanged
        If PSummerCheckBox.Checked = False Then
            SummerPTxt.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Same empty-to-"0" rule as the spring box.
    ''' </summary>
    Private Sub WinterPTxt_TextChanged(sender As System.Object, e As System.EventArgs) Handles WinterPTxt.TextChanged
        If WinterPTxt.Text = "" Then 'Enforce number rule
            WinterPTxt.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the spring checkbox, applied to the winter value.
    ''' </summary>
    Private Sub PWinterCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles PWinterCheckBox.CheckedChanged
        If PWinterCheckBox.Checked = False Then
            WinterPTxt.Text = 0
        End If
    End Sub

    Private Sub cmdImportESAL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ''****************************************************
        'Initialize and find workbook in MDI children
        ''****************************************************
        Dim XLSFile As TotalResults

        ' Walks every MDI child of Main. Later matches overwrite earlier ones, so the last window
        ' whose caption starts with "Workbook" is the one used.
        For intChildren As Integer = 0 To (Main.MdiChildren.Count - 1) Step 1

            ' Mid is 1-based, so this compares the first eight characters of the caption; captions
            ' shorter than eight characters simply fail the match.
            If Mid(Main.MdiChildren(intChildren).Text, 1, 8) = "Workbook" Then XLSFile = Main.MdiChildren(intChildren)

        Next intChildren

        ' With no workbook window open there is nothing to import, and the three boxes keep their
        ' current text.
        If XLSFile Is Nothing Then Exit Sub
        XLSFile.MdiParent = Main

        ' Each total is read from fixed cells on the "ESAL" sheet and grouped with thousands
        ' separators, so 1234567 is shown as "1,234,567".
        FutureESALs.Text = Format(XLSFile.FpSpread1.Sheets("ESAL").Cells(24, 2).Value, "#,###")
        PastESALs.Text = Format(XLSFile.FpSpread1.Sheets("ESAL").Cells(24, 7).Value, "#,###")
        AADTTxt.Text = Format(XLSFile.FpSpread1.Sheets("ESAL").Cells(28, 1).Value, "#,###")

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.Close()

    End Sub
    Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.Click
        ' Close runs first and the method then carries on, so the ESAL form is opened as this form
        ' goes away.
        Me.Close()
        Main.OpenESALForm()
    End Sub
    ''' <summary>
    ''' Each of the five delete buttons passes its layer number to DeleteLayer.
    ''' </summary>
    Private Sub cmdDelete1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete1.Click
        DeleteLayer(1)
    End Sub

    Private Sub cmdDelete2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete2.Click
        DeleteLayer(2)
    End Sub

    Private Sub cmdDelete3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete3.Click
        DeleteLayer(3)
    End Sub

    Private Sub cmdDelete4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete4.Click
        DeleteLayer(4)
    End Sub

    Private Sub cmdDelete5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete5.Click
        DeleteLayer(5)
    End Sub

    ''' <summary>
    ''' Blanks every input box for one layer. Layers 1 to 4 also lose their asphalt checkbox, while
    ''' any other number, 0 or 6 included, falls to Case Else and clears layer 5.
    ''' </summary>
    Private Sub DeleteLayer(ByVal intLayer As Integer)

        Select Case intLayer
            Case 1
                L1NameTxt.Text = Nothing
                ' Unchecking raises TAI1CkBx_CheckedChanged, which hides the A1 detail fields, so
                ' this line must come before the checkbox itself is hidden. If the box was already
                ' unchecked, no event fires. The checkbox stays hidden afterward, since nothing in
                ' this method shows it again.
                TAI1CkBx.Checked = False
                TAI1CkBx.Visible = False
                L1ThickTxt.Text = Nothing
                L1SprMTxt.Text = Nothing
                L1SprPTxt.Text = Nothing
                L1SumMTxt.Text = Nothing
                L1SumPTxt.Text = Nothing
                L1FallMTxt.Text = Nothing
                L1FallPTxt.Text = Nothing
                L1WinMTxt.Text = Nothing
                L1WinPTxt.Text = Nothing

            Case 2
                L2NameTxt.Text = Nothing
                ' Unchecks and then hides the layer 2 checkbox, in the same order as layer 1.
                TAI2CkBx.Checked = False
                TAI2CkBx.Visible = False
                L2ThickTxt.Text = Nothing
                L2SprMTxt.Text = Nothing
                L2SprPTxt.Text = Nothing
                L2SumMTxt.Text = Nothing
                L2SumPTxt.Text = Nothing
                L2FallMTxt.Text = Nothing
                L2FallPTxt.Text = Nothing
                L2WinMTxt.Text = Nothing
                L2WinPTxt.Text = Nothing

            Case 3
                L3NameTxt.Text = Nothing
                ' Unchecks and then hides the layer 3 checkbox, in the same order as layer 1.
                TAI3CkBx.Checked = False
                TAI3CkBx.Visible = False
                L3ThickTxt.Text = Nothing
                L3SprMTxt.Text = Nothing
                L3SprPTxt.Text = Nothing
                L3SumMTxt.Text = Nothing
                L3SumPTxt.Text = Nothing
                L3FallMTxt.Text = Nothing
                L3FallPTxt.Text = Nothing
                L3WinMTxt.Text = Nothing
                L3WinPTxt.Text = Nothing

            Case 4
                L4NameTxt.Text = Nothing
                ' Unchecks and then hides the layer 4 checkbox, in the same order as layer 1.
                TAI4CkBx.Checked = False
                TAI4CkBx.Visible = False
                L4ThickTxt.Text = Nothing
                L4SprMTxt.Text = Nothing
                L4SprPTxt.Text = Nothing
                L4SumMTxt.Text = Nothing
                L4SumPTxt.Text = Nothing
                L4FallMTxt.Text = Nothing
                L4FallPTxt.Text = Nothing
                L4WinMTxt.Text = Nothing
                L4WinPTxt.Text = Nothing


            ' Layer 5 has no asphalt checkbox, so only its text boxes are cleared.
            Case Else
                L5NameTxt.Text = Nothing
                L5ThickTxt.Text = Nothing
                L5SprMTxt.Text = Nothing
                L5SprPTxt.Text = Nothing
                L5SumMTxt.Text = Nothing
                L5SumPTxt.Text = Nothing
                L5FallMTxt.Text = Nothing
                L5FallPTxt.Text = Nothing
                L5WinMTxt.Text = Nothing
                L5WinPTxt.Text = Nothing


        End Select

    End Sub

    Private Sub TireLoadTxt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TireLoadTxt.Leave
        ' In VB, comparing a string with Nothing treats Nothing as empty text, so a blank box is
        ' skipped.
        If TireLoadTxt.Text <> Nothing Then
            Try
                ' Zero decimals with digit grouping, so "12345.6" becomes "12,346". Text that
                ' cannot be read as a number makes FormatNumber throw, and the catch leaves the
                ' typed text unchanged.
                TireLoadTxt.Text = FormatNumber(TireLoadTxt.Text, 0, , , True)

            Catch ex As Exception
                Exit Sub
            End Try
        End If
    End Sub

    Private Sub FutureESALs_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FutureESALs.Leave
        If FutureESALs.Text <> Nothing Then
            Try
                ' Same reformatting as the tire load; a failed conversion is swallowed, and the
                ' text stays as typed.
                FutureESALs.Text = FormatNumber(FutureESALs.Text, 0, , , True)
            Catch ex As Exception

            End Try

        End If
    End Sub

    Private Sub PastESALs_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PastESALs.Leave


        If PastESALs.Text <> Nothing Then
            Try
                ' Same zero-decimal, grouped format as the other traffic boxes, so "250000"
                ' becomes "250,000".
                PastESALs.Text = FormatNumber(PastESALs.Text, 0, , , True)
            Catch ex As Exception
                Exit Sub
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Two decimals, digits grouped: "0.3" becomes "0.30". Text that is not a number is left as
    ''' typed.
    ''' </summary>
    Private Sub L1SprPTxt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L1SprPTxt.Leave
        ' IsNumeric accepts already formatted text such as "1,234.50", so leaving the box again
        ' reproduces the same value instead of failing.
        If IsNumeric(L1SprPTxt.Text) Then
            L1SprPTxt.Text = FormatNumber(L1SprPTxt.Text, 2, , , True)
        End If
    End Sub
    ''' <summary>
    ''' Layer 2 spring value, formatted the same way: "1234.5" becomes "1,234.50".
    ''' </summary>
    Private Sub L2SprPTxt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L2SprPTxt.Leave
        If IsNumeric(L2SprPTxt.Text) Then
            L2SprPTxt.Text = FormatNumber(L2SprPTxt.Text, 2, , , True)
        End If
    End Sub
    Private Sub L3SprPTxt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L3SprPTxt.Leave
        If IsNumeric(L3SprPTxt.Text) Then
            L3SprPTxt.Text = FormatNumber(L3SprPTxt.Text, 2, , , True)
        End If
    End Sub
    Private Sub L4SprPTxt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L4SprPTxt.Leave
        If IsNumeric(L4SprPTxt.Text) Then
            L4SprPTxt.Text = FormatNumber(L4SprPTxt.Text, 2, , , True)
        End If
    End Sub
    Private Sub L5SprPTxt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L5SprPTxt.Leave
        If IsNumeric(L5SprPTxt.Text) Then
            L5SprPTxt.Text = FormatNumber(L5SprPTxt.Text, 2, , , True)
        End If
    End Sub
    ''' <summary>
    ''' Fall values for layers 1 to 5 follow the same two-decimal rule as the spring boxes.
    ''' </summary>
    Private Sub L1FallPTxt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L1FallPTxt.Leave
        If IsNumeric(L1FallPTxt.Text) Then
            L1FallPTxt.Text = FormatNumber(L1FallPTxt.Text, 2, , , True)
        End If
    End Sub
    Private Sub L2FallPTxt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L2FallPTxt.Leave
        If IsNumeric(L2FallPTxt.Text) Then
            L2FallPTxt.Text = FormatNumber(L2FallPTxt.Text, 2, , , True)
        End If
    End Sub
    Private Sub L3FallPTxt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L3FallPTxt.Leave
        If IsNumeric(L3FallPTxt.Text) Then
            L3FallPTxt.Text = FormatNumber(L3FallPTxt.Text, 2, , , True)
        End If
    End Sub
    Private Sub L4FallPTxt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L4FallPTxt.Leave
        If IsNumeric(L4FallPTxt.Text) Then
            L4FallPTxt.Text = FormatNumber(L4FallPTxt.Text, 2, , , True)
        End If
    End Sub
    Private Sub L5FallPTxt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L5FallPTxt.Leave
        If IsNumeric(L5FallPTxt.Text) Then
            L5FallPTxt.Text = FormatNumber(L5FallPTxt.Text, 2, , , True)
        End If
    End Sub
    ''' <summary>
    ''' Winter values for layers 1 to 5 follow the same two-decimal rule.
    ''' </summary>
    Private Sub L1WinPTxt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L1WinPTxt.Leave
        If IsNumeric(L1WinPTxt.Text) Then
            L1WinPTxt.Text = FormatNumber(L1WinPTxt.Text, 2, , , True)
        End If
    End Sub
    Private Sub L2WinPTxt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L2WinPTxt.Leave
        If IsNumeric(L2WinPTxt.Text) Then
            L2WinPTxt.Text = FormatNumber(L2WinPTxt.Text, 2, , , True)
        End If
    End Sub
    Private Sub L3WinPTxt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L3WinPTxt.Leave
        If IsNumeric(L3WinPTxt.Text) Then
            L3WinPTxt.Text = FormatNumber(L3WinPTxt.Text, 2, , , True)
        End If
    End Sub
    Private Sub L4WinPTxt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L4WinPTxt.Leave
        If IsNumeric(L4WinPTxt.Text) Then
            L4WinPTxt.Text = FormatNumber(L4WinPTxt.Text, 2, , , True)
        End If
    End Sub
    Private Sub L5WinPTxt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L5WinPTxt.Leave
        If IsNumeric(L5WinPTxt.Text) Then
            L5WinPTxt.Text = FormatNumber(L5WinPTxt.Text, 2, , , True)
        End If
    End Sub
    ''' <summary>
    ''' Summer values for layers 1 to 5 follow the same two-decimal rule. The layer value boxes
    ''' whose names contain "M" have no Leave formatting here.
    ''' </summary>
    Private Sub L1SumPTxt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L1SumPTxt.Leave
        If IsNumeric(L1SumPTxt.Text) Then
            L1SumPTxt.Text = FormatNumber(L1SumPTxt.Text, 2, , , True)
        End If
    End Sub
    Private Sub L2SumPTxt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L2SumPTxt.Leave
        If IsNumeric(L2SumPTxt.Text) Then
            L2SumPTxt.Text = FormatNumber(L2SumPTxt.Text, 2, , , True)
        End If
    End Sub
    Private Sub L3SumPTxt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L3SumPTxt.Leave
        If IsNumeric(L3SumPTxt.Text) Then
            L3SumPTxt.Text = FormatNumber(L3SumPTxt.Text, 2, , , True)
        End If
    End Sub
    Private Sub L4SumPTxt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L4SumPTxt.Leave
        If IsNumeric(L4SumPTxt.Text) Then
            L4SumPTxt.Text = FormatNumber(L4SumPTxt.Text, 2, , , True)
        End If
    End Sub
    Private Sub L5SumPTxt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L5SumPTxt.Leave
        If IsNumeric(L5SumPTxt.Text) Then
            L5SumPTxt.Text = FormatNumber(L5SumPTxt.Text, 2, , , True)
        End If
    End Sub

End Class
