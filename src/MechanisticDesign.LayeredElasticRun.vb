' Runs a layered elastic analysis of a pavement section and records the results. The Analyze click
' validates the form and converts metric entries. It then stores the season, load,
' evaluation-point and layer counts in shared fields and calls AnalyzeProject. Finally it shows
' the workbook child window, saves all modules and closes this form. WesleaCalcRLC reads those
' counts with StructuralSection, TireLocal, EvalPoints, TireLoad and TirePressure, so
' CreateVariableArrays must run before it. It calls WES5FRONT once per season, layer and
' evaluation point, fills CalcResponses and writes a CSV report. ClearMechTab blanks and relabels
' the Mechanistic sheet of the workbook window and does nothing if that window is not open.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.IO
Imports FarPoint.Excel

Partial Public Class MechanisticDesign
    Inherits System.Windows.Forms.Form
#Region "Private Methods"
    ''' <summary>
    ''' Truncates the argument to its first 13 characters and left-pads it with spaces to exactly
    ''' 13, giving a fixed-width right-aligned field. For example, "12.5" becomes nine spaces then
    ''' "12.5". Because x is ByRef, the caller's variable is also left truncated.
    ''' </summary>
    Private Function qf(ByRef x) As String
        x = Mid(x, 1, 13)
        Return Space(13 - Len(x)) & x
    End Function
    ''' <summary>
    ''' Order matters: input is checked and converted to US customary units before the counts are
    ''' derived and the analysis runs. After that, the workbook window is brought forward and
    ''' everything is saved before this form closes.
    ''' </summary>
    Private Sub AnalyzeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalyzeButton.Click
        If CheckDataEntryCorrect() = False Then Exit Sub 'If the user input data has not been inputted yet, then do not proceed
        If UnitType1.Checked = True Then MetricsToUSCustomary() 'If the user had entered in metric, then convert to US customary to run program
        ' Sets NumberSeasons, NumberLOADS, NumberEvalPoints and NumberLayers from the form, so
        ' AnalyzeProject and WesleaCalcRLC see the current entries.
        CreateVariableArrays()
        AnalyzeProject()

        'INPUT TO SPREADSHEET RECORD (EXCEL WORKBOOK)
        Dim NewFrm As TotalResults
        Dim ind As Integer
        For ind = 0 To Main.MdiChildren.Count - 1
            If Mid(Main.MdiChildren(ind).Text, 1, 8) = "Workbook" Then
                Dim hindex As Integer = ind
                ' Setting ind to the last index makes Next end the loop after this pass, so the
                ' first MDI child whose title starts with "Workbook" is the one shown.
                ind = Main.MdiChildren.Count - 1
                NewFrm = Main.MdiChildren(hindex)
                NewFrm.MdiParent = Main
                NewFrm.Show()
                NewFrm.WindowState = FormWindowState.Maximized
                NewFrm.BringToFront()
            End If
        Next
        Main.SaveDataAllModules()
        ' NewFrm stays Nothing when no workbook window exists. After the save, clearing
        ' DataChanged keeps the workbook from looking modified.
        If NewFrm IsNot Nothing Then NewFrm.DataChanged = False
        Me.Close()
    End Sub
    ''' <summary>
    ''' Derives the shared count fields from the form's check boxes and text boxes. It does no
    ''' analysis itself.
    ''' </summary>
    Private Sub CreateVariableArrays()
        'ARRAYS WITH INFO--EASIER TO HANDLE SAVE
        Dim PercentPassing() As Boolean = {PSpringCheckBox.Checked, PSummerCheckBox.Checked, PFallCheckBox.Checked, PWinterCheckBox.Checked}
        Dim P() As Double = {Convert.ToDouble(SpringPTxt.Text), Convert.ToDouble(SummerPTxt.Text), Convert.ToDouble(FallPTxt.Text), Convert.ToDouble(WinterPTxt.Text)}


        Dim spr As Integer = 0
        Dim sum As Integer = 0
        Dim fall As Integer = 0
        Dim winter As Integer = 0
        NumberSeasons = 0
        If PSpringCheckBox.Checked = True Then
            spr = 1
        Else
            spr = 0
        End If
        If PSummerCheckBox.Checked = True Then
            sum = 1
        Else
            sum = 0
        End If
        If PFallCheckBox.Checked = True Then
            fall = 1
        Else
            fall = 0
        End If
        If PWinterCheckBox.Checked = True Then
            winter = 1
        Else
            winter = 0
        End If
        ' Each checked season adds one. Spring and Fall checked gives NumberSeasons = 2.
        NumberSeasons = spr + sum + fall + winter
        'NUMBERS OF CIRCULAR LOADS
        NumberLOADS = 0
        ' Each later filled row overwrites the value, so NumberLOADS is the highest-numbered row
        ' with both X and Y non-blank, not a tally. Rows 1 and 3 filled with row 2 blank gives 3.
        If (LX_1.Text <> Nothing) And (LY_1.Text <> Nothing) Then
            NumberLOADS = 1
        End If
        If (LX_2.Text <> Nothing) And (LY_2.Text <> Nothing) Then
            NumberLOADS = 2
        End If
        If (LX_3.Text <> Nothing) And (LY_3.Text <> Nothing) Then
            NumberLOADS = 3
        End If
        If (LX_4.Text <> Nothing) And (LY_4.Text <> Nothing) Then
            NumberLOADS = 4
        End If
        If (LX_5.Text <> Nothing) And (LY_5.Text <> Nothing) Then
            NumberLOADS = 5
        End If
        If (LX_6.Text <> Nothing) And (LY_6.Text <> Nothing) Then
            NumberLOADS = 6
        End If
        'NUMBERS OF EVALUATION POINTS
        NumberEvalPoints = 0
        ' Same rule as the loads: the highest fully filled evaluation row sets the count.
        If (EX_1.Text <> Nothing) And (EY_1.Text <> Nothing) Then
            NumberEvalPoints = 1
        End If
        If (EX_2.Text <> Nothing) And (EY_2.Text <> Nothing) Then
            NumberEvalPoints = 2
        End If
        If (EX_3.Text <> Nothing) And (EY_3.Text <> Nothing) Then
            NumberEvalPoints = 3
        End If
        If (EX_4.Text <> Nothing) And (EY_4.Text <> Nothing) Then
            NumberEvalPoints = 4
        End If
        If (EX_5.Text <> Nothing) And (EY_5.Text <> Nothing) Then
            NumberEvalPoints = 5
        End If
        If (EX_6.Text <> Nothing) And (EY_6.Text <> Nothing) Then
            NumberEvalPoints = 6
        End If
        'NUMBER OF LAYERS
        NumberLayers = 0
        ' The layer count is the highest-numbered layer whose name box is non-blank, up to 5.
        If L1NameTxt.Text <> Nothing Then NumberLayers = 1
        If L2NameTxt.Text <> Nothing Then NumberLayers = 2
        If L3NameTxt.Text <> Nothing Then NumberLayers = 3
        If L4NameTxt.Text <> Nothing Then NumberLayers = 4
        If L5NameTxt.Text <> Nothing Then NumberLayers = 5

    End Sub
    ''' <summary>
    ''' Builds 1-based input arrays for WES5FRONT, computes one response record per checked season,
    ''' layer and evaluation point, then writes the inputs and all records to a CSV file.
    ''' </summary>
    Public Sub WesleaCalcRLC()
        Dim PercentPassing() As Boolean = {PSpringCheckBox.Checked, PSummerCheckBox.Checked, PFallCheckBox.Checked, PWinterCheckBox.Checked}
        'THIS IS FROM WESLEA VS MODULE
        Dim modulus As Single() = New Single(5) {}
        Dim posrat As Single() = New Single(5) {}
        Dim thick As Single() = New Single(5) {}
        Dim x As Single() = New Single(10) {}
        Dim y As Single() = New Single(10) {}
        Dim zload As Single() = New Single(10) {}
        Dim press As Single() = New Single(10) {}
        Dim IWM() As Single = New Single(5) {}
        Dim IWN() As Single = New Single(5) {}
        Dim IWZ() As Single = New Single(5) {}
        Dim Stress() As Single = New Single(5) {}
        Dim RESP(5, 18) As Single
        Dim qq As Integer = 0
        'THESE VARIABLES ARE NEEDED
        Dim totseason As Integer = NumberSeasons
        Dim nlay As Integer = NumberLayers
        Dim NLoads As Integer = NumberLOADS
        Dim NEval As Integer = NumberEvalPoints

        ' Total number of response records. For example, 3 layers, 2 evaluation points and 2
        ' checked seasons gives 12, stored at CalcResponses(1) to (12).
        Dim Numels As Integer = nlay * NEval * totseason
        ' The arrays are used from index 1, so ReDim to the count gives slots 1 to n. Index 0 is
        ' left unused.
        ReDim modulus(nlay)
        ReDim posrat(nlay)
        ReDim thick(nlay)
        ReDim x(NLoads)
        ReDim y(NLoads)
        ReDim press(NLoads)
        ReDim zload(NLoads)
        ' Only one evaluation point is passed per call, so slot 1 of these arrays and row 1 of
        ' RESP carry the point and its results.
        ReDim IWM(1)
        ReDim IWN(1)
        ReDim IWZ(1)
        ReDim Stress(1)
        'ALLOCATE LOCAL VARIABLE LISTINGS
        ReDim RESP(1, 18)
        'DERIVE
        ReDim CalcResponses(Numels)
        For LoadNumber As Integer = 1 To NLoads
            x(LoadNumber) = TireLocal(LoadNumber).x
            y(LoadNumber) = TireLocal(LoadNumber).y
            press(LoadNumber) = TirePressure
            ' Radius of a circular contact area whose area times tire pressure equals the tire
            ' load. For example, 9000 lb at 100 psi gives sqrt(9000 / 314.16) ≈ 5.35 in.
            zload(LoadNumber) = Math.Sqrt(TireLoad / (CSng(Math.PI) * TirePressure))
        Next
        Dim index As Integer = 1
        Dim season As Integer = 1
        ' All four seasons are visited, but only checked ones produce records. index advances only
        ' inside checked seasons, so CalcResponses is filled without gaps.
        Do While season <= 4
            If PercentPassing(season - 1) = True Then
                'SET TEMP LOOPING VARIABLES
                For JJCount As Integer = 1 To nlay
                    With StructuralSection(season, JJCount)
                        ' Thickness is set only for layers above the last one, so the last layer
                        ' keeps thickness 0 in the array.
                        If JJCount < nlay Then thick(JJCount) = .Thickness
                        posrat(JJCount) = .Poissons
                        modulus(JJCount) = .Modulus
                    End With
                Next
                For layer As Integer = 1 To nlay
                    ' Inner layers are evaluated at their critical depth with their own layer
                    ' number. The last layer is evaluated 0.01 above its critical depth, with the
                    ' layer number of the one above passed to WES5FRONT.
                    If layer < nlay Then
                        Stress(1) = StructuralSection(season, layer).CriticalZcoordinate
                        IWZ(1) = layer
                    Else
                        Stress(1) = StructuralSection(season, layer).CriticalZcoordinate - 0.01
                        IWZ(1) = layer - 1
                    End If
                    For evalcount As Integer = 1 To NEval
                        IWM(1) = EvalPoints(evalcount).x
                        IWN(1) = EvalPoints(evalcount).y
                        'CALL TO WEALEA VS
                        WES5FRONT(qq, nlay, modulus, posrat, thick, NLoads, x, y, zload, press, 1, IWZ, IWM, IWN, Stress, RESP)

                        With CalcResponses(index)
                            .Season = season
                            .xcord = IWM(1)
                            .ycord = IWN(1)
                            .zcord = Stress(1)
                            If layer < nlay Then
                                .layer = IWZ(1)
                            Else
                                ' Adds the 1 back so the stored layer number is the actual last
                                ' layer, not the one passed to WES5FRONT.
                                .layer = IWZ(1) + 1
                            End If
                            ' RESP columns 1–6 are stress components, 7–9 principal stresses,
                            ' 10–12 principal strains, 13–15 displacements and 16–18 normal
                            ' strains.
                            .StressXX = RESP(1, 1)
                            .StressYY = RESP(1, 2)
                            .StressZZ = RESP(1, 3)
                            .StressYZ = RESP(1, 4)
                            .StressXZ = RESP(1, 5)
                            .StressXY = RESP(1, 6)
                            .StressPrin1 = RESP(1, 7)
                            .StressPrin2 = RESP(1, 8)
                            .StressPrin3 = RESP(1, 9)

                            .StrainPrin1 = RESP(1, 10)
                            .StrainPrin2 = RESP(1, 11)
                            .StrainPrin3 = RESP(1, 12)


                            .DisplX = RESP(1, 13)
                            .DisplY = RESP(1, 14)
                            .DisplZ = RESP(1, 15)

                            .StrainXX = RESP(1, 16)
                            .StrainYY = RESP(1, 17)
                            .StrainZZ = RESP(1, 18)
                        End With
                        index += 1
                    Next
                Next
            End If
            season += 1
        Loop
        Dim strTheFileName As String
        Dim AppPath As String = Application.StartupPath
        If Not Directory.Exists(AppPath & "\My FPD Projects") Then
            Directory.CreateDirectory(AppPath & "\My FPD Projects")
        End If
        ' The file suffix depends on TheTopIndex and ComputingOverlay: 0 without overlay gives
        ' _New, 1 without overlay gives _Existing, and every other case, including any overlay
        ' run, gives _Overlay.
        If (TheTopIndex = 0 And ComputingOverlay = False) Then
            strTheFileName = AppPath & "\My FPD Projects\" & str_ProjectName & "_New.csv"
        ElseIf (TheTopIndex = 1 And ComputingOverlay = False) Then
            strTheFileName = AppPath & "\My FPD Projects\" & str_ProjectName & "_Existing.csv"
        Else
            strTheFileName = AppPath & "\My FPD Projects\" & str_ProjectName & "_Overlay.csv"

        End If
        bol_CheckExcelFileError = False
        ' Opening and closing a writer first checks that the file can be written, for example that
        ' it is not held open by another program. On failure the flag is set, the form closes and
        ' nothing is written.
        Try
            Dim InputTestfile As System.IO.StreamWriter
            InputTestfile = New System.IO.StreamWriter(strTheFileName)
            InputTestfile.Close()
        Catch ex As Exception
            MessageBox.Show("Detailed Output File (*.csv) is currently open." & Chr(13) & Chr(10) & "Please close all detailed output files opened.")
            bol_CheckExcelFileError = True
            Me.Close()
            Exit Sub
        End Try


        Dim WRITEFILE As System.IO.StreamWriter
        ' A StreamWriter built from a path overwrites any existing file, so each run replaces the
        ' previous report.
        WRITEFILE = New System.IO.StreamWriter(strTheFileName)
        WRITEFILE.Write("INPUT DATA")
        WRITEFILE.WriteLine()
        WRITEFILE.Write(",Modulus (psi),,,,,Poisson's Ratio")
        WRITEFILE.WriteLine()
        WRITEFILE.Write("Layer,Spring,Summer,Fall,Winter,,Spring,Summer,Fall,Winter,,Thickness (in)")
        WRITEFILE.WriteLine()

        ' One row per layer: the four season moduli, a blank column, the four season Poisson's
        ' ratios, a blank column, then thickness. The trailing commas line up with the header
        ' above.
        For JJCount As Integer = 1 To nlay
            WRITEFILE.Write(JJCount)
            WRITEFILE.Write(",")
            Dim thicknesstemp As Single = 0
            For j As Integer = 1 To 4
                With StructuralSection(j, JJCount)
                    ' Modulus, Poisson's ratio and thickness are read for all four seasons,
                    ' checked or not. The thickness column shows the largest of the four.
                    thicknesstemp = Math.Max(thicknesstemp, .Thickness)
                    WRITEFILE.Write(.Modulus)
                    WRITEFILE.Write(",")
                End With
            Next
            WRITEFILE.Write(",")
            For j As Integer = 1 To 4
                With StructuralSection(j, JJCount)
                    WRITEFILE.Write(.Poissons)
                    WRITEFILE.Write(",")
                End With
            Next
            WRITEFILE.Write(",")
            WRITEFILE.Write(thicknesstemp)
            WRITEFILE.WriteLine()
        Next
        WRITEFILE.WriteLine()
        WRITEFILE.Write("Load Characteristics")
        WRITEFILE.WriteLine()
        WRITEFILE.Write("Tire Load (lbs),")
        WRITEFILE.Write(TireLoad)
        WRITEFILE.WriteLine()
        WRITEFILE.Write("Tire Pressure (psi),")
        WRITEFILE.Write(TirePressure)
        WRITEFILE.WriteLine()
        WRITEFILE.Write("Load #,x (in), y (in)")
        WRITEFILE.WriteLine()
        ' Lists only loads 1 to NLoads, the same range passed to WES5FRONT.
        For JJCount As Integer = 1 To NLoads
            WRITEFILE.Write(JJCount)
            WRITEFILE.Write(",")
            WRITEFILE.Write(TireLocal(JJCount).x)
            WRITEFILE.Write(",")
            WRITEFILE.Write(TireLocal(JJCount).y)
            WRITEFILE.WriteLine()
        Next
        WRITEFILE.WriteLine()
        WRITEFILE.WriteLine("LINEAR ELASTIC MECHANISTIC RESULTS")

        ' The column order here differs from the RESP order: normal strains come before
        ' displacements, then principal stresses and strains. Header and rows must stay in step if
        ' either changes.
        WRITEFILE.Write("Season,Eval_X,Eval_Y,Eval_Z,Layer #,")
        WRITEFILE.Write("StressXX (psi),StressYY (psi),StressZZ (psi),StressYZ (psi),StressXZ (psi),StressXY (psi),")
        WRITEFILE.Write("StrainXX (microstrain),StrainYY (microstrain),StrainZZ (microstrain),")
        WRITEFILE.Write("DisplX (mils),DisplY (mils),DisplZ (mils),")
        WRITEFILE.Write("StressPrin1 (psi),StressPrin2 (psi),StressPrin3 (psi),")
        WRITEFILE.Write("StrainPrin1 (microstrain),StrainPrin2 (microstrain),StrainPrin3 (microstrain),")
        WRITEFILE.WriteLine()
        ' Writes every record 1 to Numels, each row ending with a trailing comma.
        For JJCount As Integer = 1 To Numels
            With CalcResponses(JJCount)
                WRITEFILE.Write(.Season)
                WRITEFILE.Write(",")
                WRITEFILE.Write(.xcord)
                WRITEFILE.Write(",")
                WRITEFILE.Write(.ycord)
                WRITEFILE.Write(",")
                WRITEFILE.Write(.zcord)
                WRITEFILE.Write(",")
                WRITEFILE.Write(.layer)
                WRITEFILE.Write(",")
                WRITEFILE.Write(.StressXX)
                WRITEFILE.Write(",")
                WRITEFILE.Write(.StressYY)
                WRITEFILE.Write(",")
                WRITEFILE.Write(.StressZZ)
                WRITEFILE.Write(",")
                WRITEFILE.Write(.StressYZ)
                WRITEFILE.Write(",")
                WRITEFILE.Write(.StressXZ)
                WRITEFILE.Write(",")
                WRITEFILE.Write(.StressXY)
                WRITEFILE.Write(",")
                WRITEFILE.Write(.StrainXX)
                WRITEFILE.Write(",")
                WRITEFILE.Write(.StrainYY)
                WRITEFILE.Write(",")
                WRITEFILE.Write(.StrainZZ)
                WRITEFILE.Write(",")

                WRITEFILE.Write(.DisplX)
                WRITEFILE.Write(",")
                WRITEFILE.Write(.DisplY)
                WRITEFILE.Write(",")
                WRITEFILE.Write(.DisplZ)
                WRITEFILE.Write(",")

                WRITEFILE.Write(.StressPrin1)
                WRITEFILE.Write(",")
                WRITEFILE.Write(.StressPrin2)
                WRITEFILE.Write(",")
                WRITEFILE.Write(.StressPrin3)
                WRITEFILE.Write(",")
                WRITEFILE.Write(.StrainPrin1)
                WRITEFILE.Write(",")
                WRITEFILE.Write(.StrainPrin2)
                WRITEFILE.Write(",")
                WRITEFILE.Write(.StrainPrin3)
                WRITEFILE.Write(",")
                WRITEFILE.WriteLine()
            End With
        Next

        WRITEFILE.Close()
    End Sub
    ''' <summary>
    ''' Resets the Mechanistic sheet of the workbook window: sets the design title, blanks result
    ''' areas, restores the Total Damage labels, and writes unit-dependent thickness and density
    ''' labels and highlight colours.
    ''' </summary>
    Private Sub ClearMechTab()


        Dim NewFrm As TotalResults
        Dim ind As Integer

        Dim PercentPassing() As Boolean = {PSpringCheckBox.Checked, PSummerCheckBox.Checked, PFallCheckBox.Checked, PWinterCheckBox.Checked}
        ' Like CreateVariableArrays, this conversion raises an exception on non-numeric text
        ' before the sheet is touched.
        Dim P() As Double = {Convert.ToDouble(SpringPTxt.Text) / 100, Convert.ToDouble(SummerPTxt.Text) / 100, Convert.ToDouble(FallPTxt.Text) / 100, Convert.ToDouble(WinterPTxt.Text) / 100}
        ' Unlike the Analyze handler, this loop does not stop early, so the last matching
        ' "Workbook" window wins.
        For ind = 0 To Main.MdiChildren.Count - 1
            If Mid(Main.MdiChildren(ind).Text, 1, 8) = "Workbook" Then
                NewFrm = Main.MdiChildren(ind)
            End If
        Next
        ' Without a workbook window there is no sheet to reset.
        If NewFrm Is Nothing Then Exit Sub
        NewFrm.MdiParent = Main

        If chkOverlay.Checked = True Then
            NewFrm.FpSpread1.Sheets("Mechanistic").Cells(1, 1).Value = "Overlay Design"
        Else
            NewFrm.FpSpread1.Sheets("Mechanistic").Cells(1, 1).Value = "New Design"
        End If

        NewFrm.FpSpread1.Sheets("Mechanistic").Cells(4, 1).Value = ""
        For JJCount As Integer = 6 To 10
            ' Cells takes row then column, so JJCount is the row and the variable named row is the
            ' column here and in the loops below.
            For row As Integer = 1 To 4
                NewFrm.FpSpread1.Sheets("Mechanistic").Cells(JJCount, row).Value = ""

            Next

        Next
        NewFrm.FpSpread1.Sheets("Mechanistic").Cells(3, 5).Value = ""
        NewFrm.FpSpread1.Sheets("Mechanistic").Cells(5, 5).Value = ""

        For row As Integer = 4 To 5
            For JJCount As Integer = 7 To 12
                NewFrm.FpSpread1.Sheets("Mechanistic").Cells(row, JJCount).Value = ""

            Next
        Next
        For row As Integer = 7 To 8
            For JJCount As Integer = 7 To 12
                NewFrm.FpSpread1.Sheets("Mechanistic").Cells(row, JJCount).Value = ""

            Next
        Next
        For JJCount As Integer = 13 To 36
            For row As Integer = 1 To 2
                NewFrm.FpSpread1.Sheets("Mechanistic").Cells(JJCount, row).Value = ""
            Next
        Next
        For JJCount As Integer = 13 To 36
            For row As Integer = 4 To 4
                NewFrm.FpSpread1.Sheets("Mechanistic").Cells(JJCount, row).Value = ""
            Next
        Next
        For JJCount As Integer = 13 To 36
            ' This range includes column 10 of rows 17 to 32, which is why the Total Damage labels
            ' are written again right after.
            For row As Integer = 6 To 13
                NewFrm.FpSpread1.Sheets("Mechanistic").Cells(JJCount, row).Value = ""
            Next
        Next
        ' The label repeats every five rows, one per layer block. Row 37 lies outside the cleared
        ' range but is set the same way.
        NewFrm.FpSpread1.Sheets("Mechanistic").Cells(17, 10).Value = "Total Damage:"
        NewFrm.FpSpread1.Sheets("Mechanistic").Cells(22, 10).Value = "Total Damage:"
        NewFrm.FpSpread1.Sheets("Mechanistic").Cells(27, 10).Value = "Total Damage:"
        NewFrm.FpSpread1.Sheets("Mechanistic").Cells(32, 10).Value = "Total Damage:"
        NewFrm.FpSpread1.Sheets("Mechanistic").Cells(37, 10).Value = "Total Damage:"
        'AND THE UNITS ON STUFF AS WELL
        NewFrm.FpSpread1.Sheets("Mechanistic").Cells(13, 1).BackColor = System.Drawing.Color.White
        ' UnitType1 checked means metric, so the labels show mm and kg/m3; otherwise in and pcf.
        If UnitType1.Checked = True Then
            NewFrm.FpSpread1.Sheets("Mechanistic").Cells(14, 0).Value = "Thickness (mm):"
        Else
            NewFrm.FpSpread1.Sheets("Mechanistic").Cells(14, 0).Value = "Thickness (in):"
        End If

        ' The density label is added only for blocks whose TAI box is checked. The four density
        ' rows sit one below the thickness rows 14, 19, 24 and 29.
        If TAI1CkBx.Checked = True Then
            If UnitType1.Checked = True Then
                NewFrm.FpSpread1.Sheets("Mechanistic").Cells(15, 3).Value = "Density (kg/m3)"
            Else
                NewFrm.FpSpread1.Sheets("Mechanistic").Cells(15, 3).Value = "Density (pcf)"
            End If
        End If
        ' Marks columns 11 and 13 of each block's Total Damage row with the light control colour.
        NewFrm.FpSpread1.Sheets("Mechanistic").Cells(17, 11).BackColor = System.Drawing.SystemColors.ControlLight
        NewFrm.FpSpread1.Sheets("Mechanistic").Cells(17, 13).BackColor = System.Drawing.SystemColors.ControlLight

        If UnitType1.Checked = True Then
            NewFrm.FpSpread1.Sheets("Mechanistic").Cells(19, 0).Value = "Thickness (mm):"
        Else
            NewFrm.FpSpread1.Sheets("Mechanistic").Cells(19, 0).Value = "Thickness (in):"
        End If

        'Allows for putting a 'Density' in the first available cell to inform user of tai

        If TAI2CkBx.Checked = True Then
            If UnitType1.Checked = True Then
                NewFrm.FpSpread1.Sheets("Mechanistic").Cells(20, 3).Value = "Density (kg/m3)"
            Else
                NewFrm.FpSpread1.Sheets("Mechanistic").Cells(20, 3).Value = "Density (pcf)"
            End If
        End If
        NewFrm.FpSpread1.Sheets("Mechanistic").Cells(22, 11).BackColor = System.Drawing.SystemColors.ControlLight
        NewFrm.FpSpread1.Sheets("Mechanistic").Cells(22, 13).BackColor = System.Drawing.SystemColors.ControlLight

        If UnitType1.Checked = True Then
            NewFrm.FpSpread1.Sheets("Mechanistic").Cells(24, 0).Value = "Thickness (mm):"
        Else
            NewFrm.FpSpread1.Sheets("Mechanistic").Cells(24, 0).Value = "Thickness (in):"
        End If


        'Allows for putting a 'Density' in the first available cell to inform user of tai

        If TAI3CkBx.Checked = True Then
            If UnitType1.Checked = True Then
                NewFrm.FpSpread1.Sheets("Mechanistic").Cells(25, 3).Value = "Density (kg/m3)"
            Else
                NewFrm.FpSpread1.Sheets("Mechanistic").Cells(25, 3).Value = "Density (pcf)"
            End If
        End If
        NewFrm.FpSpread1.Sheets("Mechanistic").Cells(27, 11).BackColor = System.Drawing.SystemColors.ControlLight
        NewFrm.FpSpread1.Sheets("Mechanistic").Cells(27, 13).BackColor = System.Drawing.SystemColors.ControlLight
        If UnitType1.Checked = True Then
            NewFrm.FpSpread1.Sheets("Mechanistic").Cells(29, 0).Value = "Thickness (mm):"
        Else
            NewFrm.FpSpread1.Sheets("Mechanistic").Cells(29, 0).Value = "Thickness (in):"
        End If

        'Allows for putting a 'Density' in the first available cell to inform user of tai

        If TAI4CkBx.Checked = True Then
            If UnitType1.Checked = True Then
                NewFrm.FpSpread1.Sheets("Mechanistic").Cells(30, 3).Value = "Density (kg/m3)"
            Else
                NewFrm.FpSpread1.Sheets("Mechanistic").Cells(30, 3).Value = "Density (pcf)"
            End If
        End If
        NewFrm.FpSpread1.Sheets("Mechanistic").Cells(32, 11).BackColor = System.Drawing.SystemColors.ControlLight
        NewFrm.FpSpread1.Sheets("Mechanistic").Cells(32, 13).BackColor = System.Drawing.SystemColors.ControlLight
        If UnitType1.Checked = True Then
            NewFrm.FpSpread1.Sheets("Mechanistic").Cells(34, 0).Value = "Thickness (mm):"
        Else
            NewFrm.FpSpread1.Sheets("Mechanistic").Cells(34, 0).Value = "Thickness (in):"
        End If
        NewFrm.FpSpread1.Sheets("Mechanistic").Cells(37, 11).BackColor = System.Drawing.SystemColors.ControlLight
        NewFrm.FpSpread1.Sheets("Mechanistic").Cells(37, 13).BackColor = System.Drawing.SystemColors.ControlLight

    End Sub
#End Region
End Class
