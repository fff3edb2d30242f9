' Switches the form's input boxes between metric and US units, opens the lookup pop-up forms, and
' computes two allowable-load counts. Unit switching rewrites each numeric text box in place by
' multiplying it by a conversion factor kept elsewhere in the class. ConvertResultsToMetrics
' applies the same kind of rewrite to the StructuralSection results and then to the boxes. The
' three lookup handlers each open an MDI child under Main and load its FpSpread1 grid from an XML
' file in the Data folder beside the executable; the hover and leave handlers only swap the form
' cursor. TAIequation and PerUllidtz are pure calculations that read no form state and return
' whole-number counts.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread.Model
Imports System.Drawing.Drawing2D
Partial Public Class MechanisticDesign
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Converts every numeric input box on the form from metric to US units in place, and relabels
    ''' the unit captions. It assumes the boxes hold metric values when called; calling it twice
    ''' converts them twice.
    ''' </summary>
    Private Sub MetricsToUSCustomary()
        ' Captions are relabelled unconditionally, before any box is checked, so they switch even
        ' when every box is blank or holds text.
        TirePres_unit.Text = "(psi)"
        TireLoad_unit.Text = "(lbs)"
        LoadLoc_unit.Text = "(inch)"
        EvalLoc_unit.Text = "(inch)"
        Thickness_unit.Text = "(inch)"
        SprModul_unit.Text = "(Ksi)"
        SumModul_unit.Text = "(Ksi)"
        FallModul_unit.Text = "(Ksi)"
        WinModul_unit.Text = "(Ksi)"
        Density_unit.Text = "(pcf)"
        If IsNumeric(TirePressureTxt.Text) Then
            ' Math.Round with no mode rounds midpoints to even, so with zero decimals 2.5 becomes
            ' 2 and 3.5 becomes 4; the Double result is then converted back to text.
            TirePressureTxt.Text = Math.Round((Convert.ToDouble(TirePressureTxt.Text) * MegaPascalToKsi), 0)
        End If
        If IsNumeric(TireLoadTxt.Text) Then
            TireLoadTxt.Text = Math.Round((Convert.ToDouble(TireLoadTxt.Text) * NewtonsToPounds), 0)
        End If
        ' The LX, LY, EX and EY boxes hold the six load and evaluation coordinates; like the layer
        ' thicknesses below, they are lengths and keep two decimals.
        If IsNumeric(LX_1.Text) Then
            LX_1.Text = Math.Round(Convert.ToDouble(LX_1.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(LX_2.Text) Then
            LX_2.Text = Math.Round(Convert.ToDouble(LX_2.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(LX_3.Text) Then
            LX_3.Text = Math.Round(Convert.ToDouble(LX_3.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(LX_4.Text) Then
            LX_4.Text = Math.Round(Convert.ToDouble(LX_4.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(LX_5.Text) Then
            LX_5.Text = Math.Round(Convert.ToDouble(LX_5.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(LX_6.Text) Then
            LX_6.Text = Math.Round(Convert.ToDouble(LX_6.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(LY_1.Text) Then
            LY_1.Text = Math.Round(Convert.ToDouble(LY_1.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(LY_2.Text) Then
            LY_2.Text = Math.Round(Convert.ToDouble(LY_2.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(LY_3.Text) Then
            LY_3.Text = Math.Round(Convert.ToDouble(LY_3.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(LY_4.Text) Then
            LY_4.Text = Math.Round(Convert.ToDouble(LY_4.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(LY_5.Text) Then
            LY_5.Text = Math.Round(Convert.ToDouble(LY_5.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(LY_6.Text) Then
            LY_6.Text = Math.Round(Convert.ToDouble(LY_6.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(EX_1.Text) Then
            EX_1.Text = Math.Round(Convert.ToDouble(EX_1.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(EX_2.Text) Then
            EX_2.Text = Math.Round(Convert.ToDouble(EX_2.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(EX_3.Text) Then
            EX_3.Text = Math.Round(Convert.ToDouble(EX_3.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(EX_4.Text) Then
            EX_4.Text = Math.Round(Convert.ToDouble(EX_4.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(EX_5.Text) Then
            EX_5.Text = Math.Round(Convert.ToDouble(EX_5.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(EX_6.Text) Then
            EX_6.Text = Math.Round(Convert.ToDouble(EX_6.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(EY_1.Text) Then
            EY_1.Text = Math.Round(Convert.ToDouble(EY_1.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(EY_2.Text) Then
            EY_2.Text = Math.Round(Convert.ToDouble(EY_2.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(EY_3.Text) Then
            EY_3.Text = Math.Round(Convert.ToDouble(EY_3.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(EY_4.Text) Then
            EY_4.Text = Math.Round(Convert.ToDouble(EY_4.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(EY_5.Text) Then
            EY_5.Text = Math.Round(Convert.ToDouble(EY_5.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(EY_6.Text) Then
            EY_6.Text = Math.Round(Convert.ToDouble(EY_6.Text) * MillimetersToInches, 2)
        End If
        ' The five layer thicknesses use the same length factor and two-decimal rounding as the
        ' coordinates.
        If IsNumeric(L1ThickTxt.Text) Then
            L1ThickTxt.Text = Math.Round(Convert.ToDouble(L1ThickTxt.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(L2ThickTxt.Text) Then
            L2ThickTxt.Text = Math.Round(Convert.ToDouble(L2ThickTxt.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(L3ThickTxt.Text) Then
            L3ThickTxt.Text = Math.Round(Convert.ToDouble(L3ThickTxt.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(L4ThickTxt.Text) Then
            L4ThickTxt.Text = Math.Round(Convert.ToDouble(L4ThickTxt.Text) * MillimetersToInches, 2)
        End If
        If IsNumeric(L5ThickTxt.Text) Then
            L5ThickTxt.Text = Math.Round(Convert.ToDouble(L5ThickTxt.Text) * MillimetersToInches, 2)
        End If
        ' All four seasonal modulus groups (spring, summer, fall, winter) for layers 1 to 5 use
        ' one pressure factor and are rounded to whole numbers, so any fraction is lost on each
        ' conversion.
        If IsNumeric(L1SprMTxt.Text) Then
            L1SprMTxt.Text = Math.Round((Convert.ToDouble(L1SprMTxt.Text) * MegaPascalToKsi), 0)
        End If
        If IsNumeric(L2SprMTxt.Text) Then
            L2SprMTxt.Text = Math.Round((Convert.ToDouble(L2SprMTxt.Text) * MegaPascalToKsi), 0)
        End If
        If IsNumeric(L3SprMTxt.Text) Then
            L3SprMTxt.Text = Math.Round((Convert.ToDouble(L3SprMTxt.Text) * MegaPascalToKsi), 0)
        End If
        If IsNumeric(L4SprMTxt.Text) Then
            L4SprMTxt.Text = Math.Round((Convert.ToDouble(L4SprMTxt.Text) * MegaPascalToKsi), 0)
        End If
        If IsNumeric(L5SprMTxt.Text) Then
            L5SprMTxt.Text = Math.Round((Convert.ToDouble(L5SprMTxt.Text) * MegaPascalToKsi), 0)
        End If
        If IsNumeric(L1SumMTxt.Text) Then
            L1SumMTxt.Text = Math.Round((Convert.ToDouble(L1SumMTxt.Text) * MegaPascalToKsi), 0)
        End If
        If IsNumeric(L2SumMTxt.Text) Then
            L2SumMTxt.Text = Math.Round((Convert.ToDouble(L2SumMTxt.Text) * MegaPascalToKsi), 0)
        End If
        If IsNumeric(L3SumMTxt.Text) Then
            L3SumMTxt.Text = Math.Round((Convert.ToDouble(L3SumMTxt.Text) * MegaPascalToKsi), 0)
        End If
        If IsNumeric(L4SumMTxt.Text) Then
            L4SumMTxt.Text = Math.Round((Convert.ToDouble(L4SumMTxt.Text) * MegaPascalToKsi), 0)
        End If
        If IsNumeric(L5SumMTxt.Text) Then
            L5SumMTxt.Text = Math.Round((Convert.ToDouble(L5SumMTxt.Text) * MegaPascalToKsi), 0)
        End If
        If IsNumeric(L1FallMTxt.Text) Then
            L1FallMTxt.Text = Math.Round((Convert.ToDouble(L1FallMTxt.Text) * MegaPascalToKsi), 0)
        End If
        If IsNumeric(L2FallMTxt.Text) Then
            L2FallMTxt.Text = Math.Round((Convert.ToDouble(L2FallMTxt.Text) * MegaPascalToKsi), 0)
        End If
        If IsNumeric(L3FallMTxt.Text) Then
            L3FallMTxt.Text = Math.Round((Convert.ToDouble(L3FallMTxt.Text) * MegaPascalToKsi), 0)
        End If
        If IsNumeric(L4FallMTxt.Text) Then
            L4FallMTxt.Text = Math.Round((Convert.ToDouble(L4FallMTxt.Text) * MegaPascalToKsi), 0)
        End If
        If IsNumeric(L5FallMTxt.Text) Then
            L5FallMTxt.Text = Math.Round((Convert.ToDouble(L5FallMTxt.Text) * MegaPascalToKsi), 0)
        End If
        If IsNumeric(L1WinMTxt.Text) Then
            L1WinMTxt.Text = Math.Round((Convert.ToDouble(L1WinMTxt.Text) * MegaPascalToKsi), 0)
        End If
        If IsNumeric(L2WinMTxt.Text) Then
            L2WinMTxt.Text = Math.Round((Convert.ToDouble(L2WinMTxt.Text) * MegaPascalToKsi), 0)
        End If
        If IsNumeric(L3WinMTxt.Text) Then
            L3WinMTxt.Text = Math.Round((Convert.ToDouble(L3WinMTxt.Text) * MegaPascalToKsi), 0)
        End If
        If IsNumeric(L4WinMTxt.Text) Then
            L4WinMTxt.Text = Math.Round((Convert.ToDouble(L4WinMTxt.Text) * MegaPascalToKsi), 0)
        End If
        If IsNumeric(L5WinMTxt.Text) Then
            L5WinMTxt.Text = Math.Round((Convert.ToDouble(L5WinMTxt.Text) * MegaPascalToKsi), 0)
        End If
        ' The four density boxes use their own factor and are also rounded to whole numbers.
        If IsNumeric(A1DenTxt.Text) Then
            A1DenTxt.Text = Math.Round((Convert.ToDouble(A1DenTxt.Text) * KgperCuMeterToLbsPerCuFoot), 0)
        End If
        If IsNumeric(A2DenTxt.Text) Then
            A2DenTxt.Text = Math.Round((Convert.ToDouble(A2DenTxt.Text) * KgperCuMeterToLbsPerCuFoot), 0)
        End If
        If IsNumeric(A3DenTxt.Text) Then
            A3DenTxt.Text = Math.Round((Convert.ToDouble(A3DenTxt.Text) * KgperCuMeterToLbsPerCuFoot), 0)
        End If
        If IsNumeric(A4DenTxt.Text) Then
            A4DenTxt.Text = Math.Round((Convert.ToDouble(A4DenTxt.Text) * KgperCuMeterToLbsPerCuFoot), 0)
        End If
    End Sub
    ''' <summary>
    ''' This fires on every change of UnitType1.Checked, including changes made from code. Each
    ''' toggle therefore converts the boxes exactly once, in the direction matching the new state.
    ''' </summary>
    Private Sub UnitType1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnitType1.CheckedChanged
        ' A checked box means the target is metric, so USCustomaryToMetrics runs; otherwise the
        ' boxes are converted back to US units.
        If UnitType1.Checked = True Then
            USCustomaryToMetrics()
        Else
            MetricsToUSCustomary()
        End If
    End Sub
    ''' <summary>
    ''' Converts the stored StructuralSection results from US to metric, rounding each to two
    ''' decimals, and then converts the on-screen boxes as well. It assumes the results are in US
    ''' units when called, so a second call converts them again.
    ''' </summary>
    Private Sub ConvertResultsToMetrics()
        ' Rows 1 to 4 and layers 1 to NumberLayers are visited. If NumberLayers is below 1, the
        ' inner loop never runs and only the boxes are converted.
        For i As Int32 = 1 To 4
            For j As Int32 = 1 To NumberLayers
                ' Thickness and CriticalZcoordinate use the length factor, Modulus and MaxStress
                ' the pressure factor, and ACdensity the density factor. Each is rounded to two
                ' decimals, so small values can round to zero.
                StructuralSection(i, j).Thickness = Math.Round((StructuralSection(i, j).Thickness * InchesToMillimeters), 2)
                StructuralSection(i, j).Modulus = Math.Round((StructuralSection(i, j).Modulus * KsiToMegaPascal), 2)
                StructuralSection(i, j).ACdensity = Math.Round((StructuralSection(i, j).ACdensity * LbsPerCuFoottoKgPerCuMeter), 2)
                StructuralSection(i, j).CriticalZcoordinate = Math.Round((StructuralSection(i, j).CriticalZcoordinate * InchesToMillimeters), 2)
                StructuralSection(i, j).MaxStress = Math.Round((StructuralSection(i, j).MaxStress * KsiToMegaPascal), 2)
            Next
        Next
        ' The text boxes are converted only after the stored results. They go through the same
        ' routine that the unit toggle uses.
        USCustomaryToMetrics()
    End Sub
    ''' <summary>
    ''' The past-ESAL label and box are shown only while chkOverlay is checked. Hiding them leaves
    ''' their contents unchanged.
    ''' </summary>
    Private Sub chkOverlay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOverlay.CheckedChanged
        If chkOverlay.Checked = True Then
            PastESAL_label.Visible = True
            PastESALs.Visible = True
        Else
            PastESAL_label.Visible = False
            PastESALs.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Opens a new SelectTires window on every click, so repeated clicks create repeated windows.
    ''' </summary>
    Private Sub SelectTireLbl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectTireLbl.Click
        Dim selectTiresForm As New SelectTires
        ' The wait cursor covers the file read and grid load. The cursor is reset to default at
        ' the end whether or not loading failed.
        Me.Cursor = Cursors.WaitCursor
        selectTiresForm.MdiParent = Main
        Dim retval As System.IO.Stream = Nothing
        Dim strExeFilePath As String = System.Windows.Forms.Application.StartupPath
        ' Only the startup folder itself is created if absent; the Data subfolder is not. If Data
        ' is missing, File.Open throws and the handler below reports it.
        If Not System.IO.Directory.Exists(strExeFilePath) Then
            System.IO.Directory.CreateDirectory(strExeFilePath)
        End If
        ' The path is built by plain concatenation, so the lookup grid is always read from
        ' Data\TireLoadLookup.xml under the folder holding the executable.
        Dim strWorkPath As String = strExeFilePath & "\Data\TireLoadLookup.xml"
        ' With OpenOrCreate, a missing file is created empty instead of raising. Failures while
        ' opening the file or reading into the grid are caught below.
        Dim s As System.IO.Stream = Nothing
        Try
            s = System.IO.File.Open(strWorkPath, IO.FileMode.OpenOrCreate)
            If s IsNot Nothing Then
                selectTiresForm.FpSpread1.Open(s)
            End If
        Catch ex As Exception
            MessageBox.Show("Cannot find tire load file from disk. Original error: " & ex.Message)
        Finally
            ' The stream is closed in Finally so the file handle is released even when
            ' FpSpread1.Open throws.
            If s IsNot Nothing Then
                s.Close()
            End If
        End Try
        ' The window is shown even after a load error, so the user sees it with whatever the grid
        ' holds.
        selectTiresForm.Show()
        selectTiresForm.BringToFront()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Opens a SelectLocations3 window loaded from Data\SelectLocations.xml, following the same
    ''' open, load, close and show sequence as the tire lookup.
    ''' </summary>
    Private Sub SelectLocLbl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectLocLbl.Click
        Dim selectlocations As New SelectLocations3
        Me.Cursor = Cursors.WaitCursor
        selectlocations.MdiParent = Main
        Dim retval As System.IO.Stream = Nothing
        Dim strExeFilePath As String = System.Windows.Forms.Application.StartupPath
        If Not System.IO.Directory.Exists(strExeFilePath) Then
            System.IO.Directory.CreateDirectory(strExeFilePath)
        End If
        ' As with the tire file, OpenOrCreate creates an empty file here if none exists.
        Dim strWorkPath As String = strExeFilePath & "\Data\SelectLocations.xml"
        Dim s As System.IO.Stream = Nothing
        Try
            s = System.IO.File.Open(strWorkPath, IO.FileMode.OpenOrCreate)
            If s IsNot Nothing Then
                selectlocations.FpSpread1.Open(s)
            End If
        Catch ex As Exception
            MessageBox.Show("Cannot find location season % file from disk. Original error: " & ex.Message)
        Finally
            If s IsNot Nothing Then
                s.Close()
            End If
        End Try
        ' The window is shown even after a load error, after the stream has been closed.
        selectlocations.Show()
        selectlocations.BringToFront()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' These hover and leave handlers set the cursor on the whole form, not on the label. Moving
    ''' from one label directly onto another relies on the next hover to restore the hand cursor.
    ''' </summary>
    Private Sub SelectTireLbl_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectTireLbl.MouseHover
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub SelectLocLbl_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectLocLbl.MouseHover
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub SelectLocLbl_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectLocLbl.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub SelectTireLbl_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectTireLbl.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' The five layer labels share one routine. Each passes its own layer number, 1 to 5.
    ''' </summary>
    Private Sub SelectLayerLbl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectLayerLbl1.Click
        FillLayerData(1)
    End Sub
    Private Sub SelectLayerLbl2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectLayerLbl2.Click
        FillLayerData(2)
    End Sub
    Private Sub SelectLayerLbl3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectLayerLbl3.Click
        FillLayerData(3)
    End Sub
    Private Sub SelectLayerLbl4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectLayerLbl4.Click
        FillLayerData(4)
    End Sub
    Private Sub SelectLayerLbl5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectLayerLbl5.Click
        FillLayerData(5)
    End Sub
    ''' <summary>
    ''' Opens a SelectLayers window, loads its grid from Data\SelectLayers.xml, and records which
    ''' layer asked for it. The declared return type is Object, but the function always returns
    ''' Nothing, so callers get no result from it.
    ''' </summary>
    Public Function FillLayerData(ByVal layernum As Object) As Object
        Dim selectLayersForm As New SelectLayers
        selectLayersForm.MdiParent = Main
        Me.Cursor = Cursors.WaitCursor
        Dim retval As System.IO.Stream = Nothing
        Dim strExeFilePath As String = System.Windows.Forms.Application.StartupPath
        If Not System.IO.Directory.Exists(strExeFilePath) Then
            System.IO.Directory.CreateDirectory(strExeFilePath)
        End If
        ' Built by the same concatenation as the other lookups, so the file sits in Data under the
        ' startup path.
        Dim strWorkPath As String = strExeFilePath & "\Data\" & "SelectLayers.xml"
        Dim s As System.IO.Stream = Nothing
        Try
            s = System.IO.File.Open(strWorkPath, IO.FileMode.OpenOrCreate)
            If s IsNot Nothing Then
                selectLayersForm.FpSpread1.Open(s)
            End If
        Catch ex As Exception
            MessageBox.Show("Cannot find unit cost file from disk. Original error: " & ex.Message)
        Finally
            If s IsNot Nothing Then
                s.Close()
            End If
        End Try
        ' layercaller is set after the grid load and before Show. It therefore holds the
        ' requesting layer number by the time the window appears, even if loading failed.
        selectLayersForm.layercaller = layernum
        selectLayersForm.Show()
        selectLayersForm.BringToFront()
        Me.Cursor = Cursors.Default
        Return Nothing
    End Function
    ''' <summary>
    ''' Hover and leave pairs for the five layer labels toggle between the hand cursor and the
    ''' default cursor on the form.
    ''' </summary>
    Private Sub SelectLayerLbl1_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectLayerLbl1.MouseHover
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub SelectLayerLbl1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectLayerLbl1.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub SelectLayerLbl2_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectLayerLbl2.MouseHover
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub SelectLayerLbl2_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectLayerLbl2.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub SelectLayerLbl3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectLayerLbl3.MouseHover
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub SelectLayerLbl3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectLayerLbl3.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub SelectLayerLbl4_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectLayerLbl4.MouseHover
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub SelectLayerLbl4_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectLayerLbl4.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub SelectLayerLbl5_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectLayerLbl5.MouseHover
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub SelectLayerLbl5_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectLayerLbl5.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Computes an allowable number of load applications from mix density, air voids, asphalt
    ''' content, horizontal tensile strain and asphalt modulus. It reads and changes no form state.
    ''' </summary>
    Public Function TAIequation(ByVal mixdensity As Double, ByVal airvoid As Double, ByVal percentAC As Double, _
                       ByVal H_tensil_strain As Double, ByVal asphalt_modulus As Double) As Double
        Dim PowerNum As Double
        Dim Nf As Double
        Dim Vb As Double
        Dim AllowableNumberLoads As Double
        ' Worked example: mixdensity 145 and percentAC 5 give Vb = 725 / 63.024, about 11.50.
        Vb = mixdensity * percentAC / 63.024
        ' Continuing with airvoid 4: 11.50 / 15.50 is about 0.742, minus 0.69 is 0.052, and times
        ' 4.84 gives PowerNum of about 0.252. If Vb + airvoid is zero, the ratio is NaN, and NaN
        ' carries through to the result.
        PowerNum = 4.84 * ((Vb / (Vb + airvoid)) - 0.69)
        ' Continuing the example, 10 ^ 0.252 gives Nf of about 1.79. Nf grows tenfold for each
        ' rise of 1 / 4.84 in the volume ratio.
        Nf = 10 ^ PowerNum
        ' Strain and modulus enter with negative exponents, so a larger strain or a stiffer
        ' modulus lowers the count. A zero strain or zero modulus gives positive infinity instead
        ' of an error.
        AllowableNumberLoads = Nf * 0.07958 * H_tensil_strain ^ -3.291 * asphalt_modulus ^ -0.854
        ' The count is rounded to a whole number using midpoint-to-even rounding.
        Return Math.Round(AllowableNumberLoads, 0) ' allowable number of load applications
    End Function
    ''' <summary>
    ''' Computes an allowable number of load applications from an unbound-layer modulus, a vertical
    ''' compressive stress and a regional factor. It uses only its arguments.
    ''' </summary>
    Public Function PerUllidtz(ByVal unboundModulus As Double, ByVal V_compress_stress As Double, ByVal regionalfactor As Double) As Double
        Dim k As Double
        Dim allowableNumLoads As Double
        ' The two tests split exactly at 23200. A modulus of exactly 23200 takes k = 1.0, and
        ' anything below it takes 1.16, which steepens the modulus term.
        If unboundModulus >= 23200.0 Then k = 1.0
        If (unboundModulus < 23200.0) Then k = 1.16
        ' Worked example: with unboundModulus 11600, the ratio is 0.5 and the exponent is 3.26 ×
        ' 1.16 = 3.7816, so the modulus term is about 0.0727. A larger stress lowers the count
        ' through the −3.26 power. A regionalfactor of zero makes 1 / regionalfactor positive
        ' infinity.
        allowableNumLoads = (1 / regionalfactor) * 3.069E+10 * ((unboundModulus / 23200) ^ (3.26 * k)) * (V_compress_stress ^ (-3.26))
        ' Rounded to a whole number like TAIequation; an infinite intermediate value is returned
        ' unchanged.
        Return Math.Round(allowableNumLoads, 0)
    End Function
End Class
