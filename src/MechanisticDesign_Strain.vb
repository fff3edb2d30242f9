' Builds an input file for a layered-pavement analysis from the form's tire, evaluation-point and
' layer fields. It also stores each layer's seasonal properties in the shared StructuralSection
' array. MakeTempIn reads up to six tire positions, six evaluation points and five layers, and
' copies the positions into the TireLocal and EvalPoints fields. It then writes one PROBLEM block
' for each checked season, always in the order spring, summer, fall, winter, and ends the file
' with a single END line. Each block holds the load, the tire coordinates, the output points, one
' critical depth per layer and one LAYER line per layer, using that season's modulus and Poisson's
' ratio boxes. Results reach other code through the written file and the shared fields
' StructuralSection, NumberLayers, AUsedSeason, TireLoad and TirePressure; the return value is
' always Nothing.
Partial Public Class MechanisticDesign
    Inherits System.Windows.Forms.Form

    Public Function MakeTempIn()

        ' BtmCrit and ZCoordinate are recomputed for each layer. ZCoordinate is the depth just
        ' below the layer's top and BtmCrit the depth just above its bottom, both in the units of
        ' the thickness boxes.
        Dim BtmCrit, TopCrit, ZCoordinate, OrigZ As Double
        Dim LoadCount, EvalCount, XYOUTCount, LayerData As Integer
        Dim TempIN As String


        ' Message stays empty for the whole call. It is copied into row 0 of every named layer in
        ' each checked season, so that row is reset on every run.
        Dim Message As String = ""
        '****  Create and open a TempIN file for writing
        Dim BasePath As String = Application.StartupPath '2.0.0.0
        ' Only the startup folder itself is checked and created here.
        If System.IO.Directory.Exists(BasePath) = False Then   '2.0.0.0
            System.IO.Directory.CreateDirectory(BasePath)
        End If

        ' The file name has no extension. The file sits in the Data folder under the startup
        ' folder, so that folder must already exist for the writer to open.
        TempIN = BasePath & "\Data\\" & "TempIN"


        ' A StreamWriter built from a path alone creates the file, or truncates an existing one,
        ' so each call starts from an empty file. The writer is opened before the Try, so the
        ' Finally only ever runs on a writer that exists.
        Dim TempINWrite As New System.IO.StreamWriter(TempIN)
        Try
        Dim a, b As Double
        Dim k As Integer
        Dim N1, N2, N3, N4 As String
        Dim SummerSeason, WinterSeason, AprilSeason, FallSeason As Integer
        ' Set the number of Tires in tire assembly
        Dim i As Integer
        Dim j, m, c, r As Integer
        Dim LayerNumber, TempLayerNumber10 As Integer
        Dim t As Double
        Dim TireCount As Integer

        TireCount = 0
        ' TireCount is the highest slot whose X and Y boxes are both non-empty, not the number of
        ' filled slots. For example, filling only slots 1 and 3 gives 3, yet only two coordinate
        ' pairs are written later.
        If LX_1.Text <> "" And LY_1.Text <> "" Then TireCount = 1
        If LX_2.Text <> "" And LY_2.Text <> "" Then TireCount = 2
        If LX_3.Text <> "" And LY_3.Text <> "" Then TireCount = 3
        If LX_4.Text <> "" And LY_4.Text <> "" Then TireCount = 4
        If LX_5.Text <> "" And LY_5.Text <> "" Then TireCount = 5
        If LX_6.Text <> "" And LY_6.Text <> "" Then TireCount = 6

        ' ReDim Preserve resizes TireLocal to indices 0 through TireCount and keeps the existing
        ' elements. Slot 0 is never written here. A slot whose boxes are empty keeps whatever it
        ' held before, or the default value if the slot was just added.
        ReDim Preserve TireLocal(TireCount)
        If LX_1.Text <> "" And LY_1.Text <> "" Then TireLocal(1).x = Convert.ToDouble(LX_1.Text) : TireLocal(1).y = Convert.ToDouble(LY_1.Text)
        If LX_2.Text <> "" And LY_2.Text <> "" Then TireLocal(2).x = Convert.ToDouble(LX_2.Text) : TireLocal(2).y = Convert.ToDouble(LY_2.Text)
        If LX_3.Text <> "" And LY_3.Text <> "" Then TireLocal(3).x = Convert.ToDouble(LX_3.Text) : TireLocal(3).y = Convert.ToDouble(LY_3.Text)
        If LX_4.Text <> "" And LY_4.Text <> "" Then TireLocal(4).x = Convert.ToDouble(LX_4.Text) : TireLocal(4).y = Convert.ToDouble(LY_4.Text)
        If LX_5.Text <> "" And LY_5.Text <> "" Then TireLocal(5).x = Convert.ToDouble(LX_5.Text) : TireLocal(5).y = Convert.ToDouble(LY_5.Text)
        If LX_6.Text <> "" And LY_6.Text <> "" Then TireLocal(6).x = Convert.ToDouble(LX_6.Text) : TireLocal(6).y = Convert.ToDouble(LY_6.Text)

        ' TireLoad and TirePressure are shared fields set before any season block runs, so they
        ' are updated even when no season is checked. Each season block parses the same boxes
        ' again when it writes the LOADS line.
        TireLoad = Convert.ToDouble(TireLoadTxt.Text)
        TirePressure = Convert.ToDouble(TirePressureTxt.Text)

        Dim TireWeight As Double
        TireWeight = TireLoad
        'Sets the number of Evaluation Points
        Dim EvalPointCount As Integer
        EvalPointCount = 0

        ' Evaluation points use the same highest-filled-slot rule as the tires. Points 1 and 2
        ' filled give 2; only point 5 filled gives 5.
        If EX_1.Text <> "" And EY_1.Text <> "" Then EvalPointCount = 1
        If EX_2.Text <> "" And EY_2.Text <> "" Then EvalPointCount = 2
        If EX_3.Text <> "" And EY_3.Text <> "" Then EvalPointCount = 3
        If EX_4.Text <> "" And EY_4.Text <> "" Then EvalPointCount = 4
        If EX_5.Text <> "" And EY_5.Text <> "" Then EvalPointCount = 5
        If EX_6.Text <> "" And EY_6.Text <> "" Then EvalPointCount = 6
        ' EvalPoints is resized to indices 0 through EvalPointCount, keeping earlier entries, in
        ' the same way as TireLocal.
        ReDim Preserve EvalPoints(EvalPointCount)
        ' Set Eval Points 
        If EX_1.Text <> "" And EY_1.Text <> "" Then EvalPoints(1).x = Convert.ToDouble(EX_1.Text) : EvalPoints(1).y = Convert.ToDouble(EY_1.Text)
        If EX_2.Text <> "" And EY_2.Text <> "" Then EvalPoints(2).x = Convert.ToDouble(EX_2.Text) : EvalPoints(2).y = Convert.ToDouble(EY_2.Text)
        If EX_3.Text <> "" And EY_3.Text <> "" Then EvalPoints(3).x = Convert.ToDouble(EX_3.Text) : EvalPoints(3).y = Convert.ToDouble(EY_3.Text)
        If EX_4.Text <> "" And EY_4.Text <> "" Then EvalPoints(4).x = Convert.ToDouble(EX_4.Text) : EvalPoints(4).y = Convert.ToDouble(EY_4.Text)
        If EX_5.Text <> "" And EY_5.Text <> "" Then EvalPoints(5).x = Convert.ToDouble(EX_5.Text) : EvalPoints(5).y = Convert.ToDouble(EY_5.Text)
        If EX_6.Text <> "" And EY_6.Text <> "" Then EvalPoints(6).x = Convert.ToDouble(EX_6.Text) : EvalPoints(6).y = Convert.ToDouble(EY_6.Text)
        'Counts the number of Layers in Temp.in file
        LayerNumber = 0
        ' LayerNumber is the highest layer whose name box is non-empty. It sets the array width,
        ' the ZOUT and NLAY counts, and which LAYER line may get the FF suffix. A layer with an
        ' empty name is skipped everywhere below, even if its other boxes are filled.
        If L1NameTxt.Text <> "" Then LayerNumber = 1
        If L2NameTxt.Text <> "" Then LayerNumber = 2
        If L3NameTxt.Text <> "" Then LayerNumber = 3
        If L4NameTxt.Text <> "" Then LayerNumber = 4
        If L5NameTxt.Text <> "" Then LayerNumber = 5
        ' NumberLayers makes the same layer count available to the rest of the class.
        NumberLayers = LayerNumber

        ' StructuralTemp is indexed by season row, then by layer. Row 0 carries only the per-layer
        ' Message, and rows 1 to 4 hold the spring, summer, fall and winter properties. Column 0
        ' is not written here.
        Dim StructuralTemp(4, 0) As LayerResults    'structural design variable
        ' The copy starts from the current StructuralSection. After the resize below, the rows of
        ' any season left unchecked therefore keep their earlier values.
        StructuralTemp = StructuralSection
        ' ReDim Preserve can change only the last dimension, so StructuralSection must already
        ' have an upper bound of 4 in its first dimension. The statement allocates a new array, so
        ' the writes that follow do not touch StructuralSection until it is reassigned at the end.
        ' Going from 5 layers to 3 drops columns 4 and 5.
        ReDim Preserve StructuralTemp(4, LayerNumber)

        Dim Season As Integer

        ' The season flags j, m, c and r are each set to 1 by their own block. TempLayerNumber10
        ' later adds them up.
        TempLayerNumber10 = 0
        j = 0
        m = 0
        c = 0
        r = 0
        ' This is the spring block. Every season block writes the same sequence: the PROBLEM
        ' header, a title line, the LOADS line, the tire coordinates, XYOUT with the point
        ' coordinates, ZOUT with one critical depth per layer, NLAY, and then one LAYER line per
        ' layer. Only the seasonal modulus and Poisson's ratio boxes and the StructuralTemp row
        ' change from block to block.
        If PSpringCheckBox.Checked Then  '2.0.0.0
            TempINWrite.WriteLine("PROBLEM  1    1")
            ' The title line is the season's percentage text, the season word, and the current
            ' local date and time from Now().
            TempINWrite.WriteLine(SpringPTxt.Text & "% Spring " & Now())
            ' LOADS carries the tire count, then the load padded to at least six integer digits
            ' with one decimal, then the pressure padded to at least three integer digits with one
            ' decimal. For example, 9000 and 85.5 become "009000.0" and "085.5".
            TempINWrite.WriteLine("LOADS    " & TireCount & " " & Format(Convert.ToDouble(TireLoadTxt.Text), "000000.0") & " " & Format(Convert.ToDouble(TirePressureTxt.Text), "000.0"))
            ' Coordinates are written with no separators, each padded to at least two integer
            ' digits with two decimals. A tire at x=0, y=13.5 writes "00.0013.50". A value of 100
            ' or more widens its field and shifts everything after it on the line.
            If LX_1.Text <> "" And LY_1.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(LX_1.Text), "00.00") & Format(Convert.ToDouble(LY_1.Text), "00.00"))
            If LX_2.Text <> "" And LY_2.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(LX_2.Text), "00.00") & Format(Convert.ToDouble(LY_2.Text), "00.00"))
            If LX_3.Text <> "" And LY_3.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(LX_3.Text), "00.00") & Format(Convert.ToDouble(LY_3.Text), "00.00"))
            If LX_4.Text <> "" And LY_4.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(LX_4.Text), "00.00") & Format(Convert.ToDouble(LY_4.Text), "00.00"))
            If LX_5.Text <> "" And LY_5.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(LX_5.Text), "00.00") & Format(Convert.ToDouble(LY_5.Text), "00.00"))
            If LX_6.Text <> "" And LY_6.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(LX_6.Text), "00.00") & Format(Convert.ToDouble(LY_6.Text), "00.00"))


            ' This ends the tire coordinate line. It is written even when TireCount is 0, leaving
            ' an empty line.
            TempINWrite.WriteLine()
            ' The XYOUT count is EvalPointCount, the highest filled point slot, written with no
            ' padding.
            TempINWrite.WriteLine("XYOUT    " & Format(EvalPointCount, "0"))

            ' Evaluation points use the same unseparated two-decimal layout as the tire positions.
            ' A point at (12, 0) writes "12.0000.00".
            If EX_1.Text <> "" And EY_1.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(EX_1.Text), "00.00") & Format(Convert.ToDouble(EY_1.Text), "00.00"))
            If EX_2.Text <> "" And EY_2.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(EX_2.Text), "00.00") & Format(Convert.ToDouble(EY_2.Text), "00.00"))
            If EX_3.Text <> "" And EY_3.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(EX_3.Text), "00.00") & Format(Convert.ToDouble(EY_3.Text), "00.00"))
            If EX_4.Text <> "" And EY_4.Text <> "" Then TempINWrite.WriteLine(Format(Convert.ToDouble(EX_4.Text), "00.00") & Format(Convert.ToDouble(EY_4.Text), "00.00"))
            If EX_5.Text <> "" And EY_5.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(EX_5.Text), "00.00") & Format(Convert.ToDouble(EY_5.Text), "00.00"))
            If EX_6.Text <> "" And EY_6.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(EX_6.Text), "00.00") & Format(Convert.ToDouble(EY_6.Text), "00.00"))

            ' This ends the points line before the ZOUT header.
            TempINWrite.WriteLine()
            ' The ZOUT count is padded to two digits, so 3 writes "03". It is followed by exactly
            ' one depth for each named layer.
            TempINWrite.WriteLine("ZOUT    " & Format(LayerNumber, "00"))

            ' Find Critical Depths 
            'L1ThickTxt    L2ThickTxt   L3ThickTxt  L4ThickTxt  L5ThickTxt
            b = 0
            ' Depths build up in b, which always holds the top of the current layer, so each
            ' critical depth is measured from the surface. A bound layer (asphalt box checked)
            ' uses a point 0.01 above its bottom; any other layer uses a point 0.01 below its top.
            ' With thicknesses 4 (bound), 6 and 8, layer 1 gives 3.99, layer 2 gives 4.01, layer 3
            ' gives 10.01, and b ends at 18.
            If L1NameTxt.Text <> "" Then
                ' Row 0 of this layer's column is overwritten with the empty Message.
                StructuralTemp(0, 1).Message = Message
                ' The season number stored matches the first index: 1 spring, 2 summer, 3 fall, 4
                ' winter.
                StructuralTemp(1, 1).Season = 1
                StructuralTemp(1, 1).Description = L1NameTxt.Text
                ' Thickness and the bound flag come from the same boxes in every season. Only the
                ' modulus and Poisson's ratio differ between season rows.
                StructuralTemp(1, 1).Thickness = Convert.ToDouble(L1ThickTxt.Text)
                StructuralTemp(1, 1).Poissons = Convert.ToDouble(L1SprPTxt.Text)
                ' Air, asphalt and density values are read only for bound layers. For an unbound
                ' layer those fields keep whatever the row held before the call.
                StructuralTemp(1, 1).BoundLayer = TAI1CkBx.Checked
                If StructuralTemp(1, 1).BoundLayer = True Then
                    StructuralTemp(1, 1).ACair = Convert.ToDouble(A1AirTxt.Text)
                    StructuralTemp(1, 1).ACasphalt = Convert.ToDouble(A1AspTxt.Text)
                    StructuralTemp(1, 1).ACdensity = Convert.ToDouble(A1DenTxt.Text)
                End If

                ' Save Modulus Here
                StructuralTemp(1, 1).Modulus = Convert.ToDouble(L1SprMTxt.Text) * 1000     '2.0.0.0
                ' The modulus stored just above is the box value times 1000, the same scaled value
                ' that appears on the LAYER line. Both depth candidates are computed here, but
                ' only one is written and stored, depending on the bound flag.
                ZCoordinate = b + 0.01
                BtmCrit = b + Convert.ToDouble(L1ThickTxt.Text) - 0.01
                ' The chosen depth is both written to the ZOUT line and stored in
                ' CriticalZcoordinate. The stored values therefore follow the same order as the
                ' depths in the file.
                If StructuralTemp(1, 1).BoundLayer = True Then
                    TempINWrite.Write(Format(BtmCrit, "00.00"))
                    StructuralTemp(1, 1).CriticalZcoordinate = BtmCrit
                Else
                    TempINWrite.Write(Format(ZCoordinate, "00.00"))
                    StructuralTemp(1, 1).CriticalZcoordinate = ZCoordinate
                End If
                ' b must advance only after this layer's depth is chosen. Moving this line earlier
                ' would push every depth down by one layer.
                b = b + Convert.ToDouble(L1ThickTxt.Text)
            End If
            ' Layer 2 repeats the layer 1 steps with its own boxes. A layer with an empty name
            ' adds no depth and no thickness to b, so after a gap the next layer starts at the
            ' bottom of the last named layer.
            If L2NameTxt.Text <> "" Then
                StructuralTemp(0, 2).Message = Message
                StructuralTemp(1, 2).Season = 1
                StructuralTemp(1, 2).Description = L2NameTxt.Text
                StructuralTemp(1, 2).Thickness = Convert.ToDouble(L2ThickTxt.Text)
                StructuralTemp(1, 2).Poissons = Convert.ToDouble(L2SprPTxt.Text)
                StructuralTemp(1, 2).BoundLayer = TAI2CkBx.Checked
                If StructuralTemp(1, 2).BoundLayer = True Then
                    StructuralTemp(1, 2).ACair = Convert.ToDouble(A2AirTxt.Text)
                    StructuralTemp(1, 2).ACasphalt = Convert.ToDouble(A2AspTxt.Text)
                    StructuralTemp(1, 2).ACdensity = Convert.ToDouble(A2DenTxt.Text)
                End If
                ' Save Modulus Here
                StructuralTemp(1, 2).Modulus = Convert.ToDouble(L2SprMTxt.Text) * 1000     '2.0.0.0
                ZCoordinate = b + 0.01
                BtmCrit = b + Convert.ToDouble(L2ThickTxt.Text) - 0.01
                If StructuralTemp(1, 2).BoundLayer = True Then
                    TempINWrite.Write(Format(BtmCrit, "00.00"))
                    StructuralTemp(1, 2).CriticalZcoordinate = BtmCrit
                Else
                    TempINWrite.Write(Format(ZCoordinate, "00.00"))
                    StructuralTemp(1, 2).CriticalZcoordinate = ZCoordinate
                End If
                b = b + Convert.ToDouble(L2ThickTxt.Text)
            End If
            ' Layer 3 follows the same steps. Its top is the sum of the thicknesses of the named
            ' layers above it.
            If L3NameTxt.Text <> "" Then
                StructuralTemp(0, 3).Message = Message
                StructuralTemp(1, 3).Season = 1
                StructuralTemp(1, 3).Description = L3NameTxt.Text
                StructuralTemp(1, 3).Thickness = Convert.ToDouble(L3ThickTxt.Text)
                StructuralTemp(1, 3).Poissons = Convert.ToDouble(L3SprPTxt.Text)
                StructuralTemp(1, 3).BoundLayer = TAI3CkBx.Checked
                If StructuralTemp(1, 3).BoundLayer = True Then
                    StructuralTemp(1, 3).ACair = Convert.ToDouble(A3AirTxt.Text)
                    StructuralTemp(1, 3).ACasphalt = Convert.ToDouble(A3AspTxt.Text)
                    StructuralTemp(1, 3).ACdensity = Convert.ToDouble(A3DenTxt.Text)
                End If
                ' Save Modulus Here
                StructuralTemp(1, 3).Modulus = Convert.ToDouble(L3SprMTxt.Text) * 1000     '2.0.0.0
                ZCoordinate = b + 0.01
                BtmCrit = b + Convert.ToDouble(L3ThickTxt.Text) - 0.01
                If StructuralTemp(1, 3).BoundLayer = True Then
                    TempINWrite.Write(Format(BtmCrit, "00.00"))
                    StructuralTemp(1, 3).CriticalZcoordinate = BtmCrit
                Else
                    TempINWrite.Write(Format(ZCoordinate, "00.00"))
                    StructuralTemp(1, 3).CriticalZcoordinate = ZCoordinate
                End If
                b = b + Convert.ToDouble(L3ThickTxt.Text)
            End If
            ' Layer 4 follows the same steps, with its own asphalt checkbox deciding between the
            ' top and bottom depth.
            If L4NameTxt.Text <> "" Then
                StructuralTemp(0, 4).Message = Message
                StructuralTemp(1, 4).Season = 1
                StructuralTemp(1, 4).Description = L4NameTxt.Text
                StructuralTemp(1, 4).Thickness = Convert.ToDouble(L4ThickTxt.Text)
                StructuralTemp(1, 4).Poissons = Convert.ToDouble(L4SprPTxt.Text)
                StructuralTemp(1, 4).BoundLayer = TAI4CkBx.Checked
                If StructuralTemp(1, 4).BoundLayer = True Then
                    StructuralTemp(1, 4).ACair = Convert.ToDouble(A4AirTxt.Text)
                    StructuralTemp(1, 4).ACasphalt = Convert.ToDouble(A4AspTxt.Text)
                    StructuralTemp(1, 4).ACdensity = Convert.ToDouble(A4DenTxt.Text)
                End If
                ' Save Modulus Here
                StructuralTemp(1, 4).Modulus = Convert.ToDouble(L4SprMTxt.Text) * 1000     '2.0.0.0
                ZCoordinate = b + 0.01
                BtmCrit = b + Convert.ToDouble(L4ThickTxt.Text) - 0.01
                If StructuralTemp(1, 4).BoundLayer = True Then
                    TempINWrite.Write(Format(BtmCrit, "00.00"))
                    StructuralTemp(1, 4).CriticalZcoordinate = BtmCrit
                Else
                    TempINWrite.Write(Format(ZCoordinate, "00.00"))
                    StructuralTemp(1, 4).CriticalZcoordinate = ZCoordinate
                End If
                b = b + Convert.ToDouble(L4ThickTxt.Text)
            End If
            ' Layer 5 has no asphalt checkbox. The next line forces it to unbound, so no air,
            ' asphalt or density values are read, and its depth is always 0.01 below its top.
            If L5NameTxt.Text <> "" Then
                StructuralTemp(0, 5).Message = Message
                StructuralTemp(1, 5).Season = 1
                StructuralTemp(1, 5).Description = L5NameTxt.Text
                StructuralTemp(1, 5).Thickness = Convert.ToDouble(L5ThickTxt.Text)
                StructuralTemp(1, 5).Poissons = Convert.ToDouble(L5SprPTxt.Text)
                StructuralTemp(1, 5).BoundLayer = False
                ' Save Modulus Here
                StructuralTemp(1, 5).Modulus = Convert.ToDouble(L5SprMTxt.Text) * 1000     '2.0.0.0
                ZCoordinate = b + 0.01
                BtmCrit = b + Convert.ToDouble(L5ThickTxt.Text) - 0.01
                If StructuralTemp(1, 5).BoundLayer = True Then
                    TempINWrite.Write(Format(BtmCrit, "00.00"))
                    StructuralTemp(1, 5).CriticalZcoordinate = BtmCrit
                Else
                    TempINWrite.Write(Format(ZCoordinate, "00.00"))
                    StructuralTemp(1, 5).CriticalZcoordinate = ZCoordinate
                End If
                b = b + Convert.ToDouble(L5ThickTxt.Text)
            End If
            ' This ends the depth line. The count on the ZOUT header matches the number of values
            ' only when no layer name is left empty below the last named layer.
            TempINWrite.WriteLine()
            ' NLAY uses a one-digit format, unlike the two-digit ZOUT count above.
            TempINWrite.WriteLine("NLAY     " & Format(LayerNumber, "0"))

            ' Write Layer Depths and Moduli
            If L1NameTxt.Text <> "" Then
                ' The FF suffix goes only on the deepest named layer (LayerNumber equals this
                ' layer's index) and only when its thickness is not zero. A zero-thickness last
                ' layer gets the plain line. For example, three named layers with thicknesses 4, 6
                ' and 8 give FF on layer 3; with 4, 6 and 0 no line has it.
                If LayerNumber = 1 And Convert.ToDouble(L1ThickTxt.Text) <> 0 Then
                    t = Convert.ToDouble(L1ThickTxt.Text)
                    ' The modulus is the box value times 1000, rounded to a whole number and
                    ' padded to eight digits, so 500 gives 00500000. Then come a point, the
                    ' thickness in two-decimal form and Poisson's ratio with two decimals.
                    TempINWrite.WriteLine("LAYER    " & 1 & " " & Format(Convert.ToDouble(L1SprMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L1SprPTxt.Text), "0.00") & "FF")
                Else
                    ' The thickness is parsed in both branches; only the FF suffix differs between
                    ' them.
                    t = Convert.ToDouble(L1ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 1 & " " & Format(Convert.ToDouble(L1SprMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L1SprPTxt.Text), "0.00"))
                End If
            End If
            ' Layers 2 to 5 apply the same FF rule. In a five-layer section only layer 5 can
            ' receive the suffix.
            If L2NameTxt.Text <> "" Then
                If LayerNumber = 2 And Convert.ToDouble(L2ThickTxt.Text) <> 0 Then
                    t = Convert.ToDouble(L2ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 2 & " " & Format(Convert.ToDouble(L2SprMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L2SprPTxt.Text), "0.00") & "FF")
                Else
                    t = Convert.ToDouble(L2ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 2 & " " & Format(Convert.ToDouble(L2SprMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L2SprPTxt.Text), "0.00"))
                End If
            End If
            If L3NameTxt.Text <> "" Then
                If LayerNumber = 3 And Convert.ToDouble(L3ThickTxt.Text) <> 0 Then
                    t = Convert.ToDouble(L3ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 3 & " " & Format(Convert.ToDouble(L3SprMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L3SprPTxt.Text), "0.00") & "FF")
                Else
                    t = Convert.ToDouble(L3ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 3 & " " & Format(Convert.ToDouble(L3SprMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L3SprPTxt.Text), "0.00"))
                End If
            End If
            If L4NameTxt.Text <> "" Then
                If LayerNumber = 4 And Convert.ToDouble(L4ThickTxt.Text) <> 0 Then
                    t = Convert.ToDouble(L4ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 4 & " " & Format(Convert.ToDouble(L4SprMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L4SprPTxt.Text), "0.00") & "FF")
                Else
                    t = Convert.ToDouble(L4ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 4 & " " & Format(Convert.ToDouble(L4SprMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L4SprPTxt.Text), "0.00"))
                End If
            End If
            ' Layer 5 uses the spring modulus and ratio boxes in the same way; its line gets FF
            ' whenever it is named and its thickness is not zero.
            If L5NameTxt.Text <> "" Then
                If LayerNumber = 5 And Convert.ToDouble(L5ThickTxt.Text) <> 0 Then
                    t = Convert.ToDouble(L5ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 5 & " " & Format(Convert.ToDouble(L5SprMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L5SprPTxt.Text), "0.00") & "FF")
                Else
                    t = Convert.ToDouble(L5ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 5 & " " & Format(Convert.ToDouble(L5SprMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L5SprPTxt.Text), "0.00"))
                End If
            End If


            ' This flags the spring block as written; the four flags are added up after the last
            ' block.
            j = 1   '2.0.0.0
            ' AUsedSeason is overwritten by each later checked block. It ends as the last checked
            ' season in spring, summer, fall, winter order, so checking only spring and fall
            ' leaves 3.
            AUsedSeason = 1
        End If


        ' This is the summer block. It has the same layout as spring but uses the Sum boxes and
        ' row 2 of StructuralTemp.
        If PSummerCheckBox.Checked Then
            ' Each checked season appends its own PROBLEM block to the same file, so checking all
            ' four seasons writes four blocks before the single END.
            TempINWrite.WriteLine("PROBLEM  1    1")
            ' The summer title line uses the summer percentage box. Each block calls Now()
            ' separately, so the times in the file may differ slightly from block to block.
            TempINWrite.WriteLine(SummerPTxt.Text & "% Summer " & Now())

            ' The load line is rebuilt from the text boxes rather than from the TireLoad field,
            ' but both come from the same text, so the values agree.
            TempINWrite.WriteLine("LOADS    " & TireCount & " " & Format(Convert.ToDouble(TireLoadTxt.Text), "000000.0") & " " & Format(Convert.ToDouble(TirePressureTxt.Text), "000.0"))
            ' The tire coordinates repeat the spring block unchanged. Every season's analysis sees
            ' the same tire layout.
            If LX_1.Text <> "" And LY_1.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(LX_1.Text), "00.00") & Format(Convert.ToDouble(LY_1.Text), "00.00"))
            If LX_2.Text <> "" And LY_2.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(LX_2.Text), "00.00") & Format(Convert.ToDouble(LY_2.Text), "00.00"))
            If LX_3.Text <> "" And LY_3.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(LX_3.Text), "00.00") & Format(Convert.ToDouble(LY_3.Text), "00.00"))
            If LX_4.Text <> "" And LY_4.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(LX_4.Text), "00.00") & Format(Convert.ToDouble(LY_4.Text), "00.00"))
            If LX_5.Text <> "" And LY_5.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(LX_5.Text), "00.00") & Format(Convert.ToDouble(LY_5.Text), "00.00"))
            If LX_6.Text <> "" And LY_6.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(LX_6.Text), "00.00") & Format(Convert.ToDouble(LY_6.Text), "00.00"))


            TempINWrite.WriteLine()
            ' The same output points are listed in every block, so results for different seasons
            ' refer to the same positions.
            TempINWrite.WriteLine("XYOUT    " & Format(EvalPointCount, "0"))

            If EX_1.Text <> "" And EY_1.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(EX_1.Text), "00.00") & Format(Convert.ToDouble(EY_1.Text), "00.00"))
            If EX_2.Text <> "" And EY_2.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(EX_2.Text), "00.00") & Format(Convert.ToDouble(EY_2.Text), "00.00"))
            If EX_3.Text <> "" And EY_3.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(EX_3.Text), "00.00") & Format(Convert.ToDouble(EY_3.Text), "00.00"))
            If EX_4.Text <> "" And EY_4.Text <> "" Then TempINWrite.WriteLine(Format(Convert.ToDouble(EX_4.Text), "00.00") & Format(Convert.ToDouble(EY_4.Text), "00.00"))
            If EX_5.Text <> "" And EY_5.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(EX_5.Text), "00.00") & Format(Convert.ToDouble(EY_5.Text), "00.00"))
            If EX_6.Text <> "" And EY_6.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(EX_6.Text), "00.00") & Format(Convert.ToDouble(EY_6.Text), "00.00"))

            TempINWrite.WriteLine()
            ' The depth count again equals the highest named layer, padded to two digits.
            TempINWrite.WriteLine("ZOUT    " & Format(LayerNumber, "00"))

            ' Find Critical Depths 
            'L1ThickTxt    L2ThickTxt   L3ThickTxt  L4ThickTxt  L5ThickTxt
            b = 0
            ' The summer depths use the same thickness boxes and bound flags as spring. The ZOUT
            ' values are therefore identical across seasons; only the moduli change.
            If L1NameTxt.Text <> "" Then
                StructuralTemp(0, 1).Message = Message
                ' Row 2 holds the summer properties for layer 1.
                StructuralTemp(2, 1).Season = 2
                StructuralTemp(2, 1).Description = L1NameTxt.Text
                StructuralTemp(2, 1).Thickness = Convert.ToDouble(L1ThickTxt.Text)
                ' Poisson's ratio here, and the modulus two lines below, come from the summer
                ' boxes, so changing a summer box affects only row 2 and the summer LAYER lines.
                StructuralTemp(2, 1).Poissons = Convert.ToDouble(L1SumPTxt.Text)
                StructuralTemp(2, 1).BoundLayer = TAI1CkBx.Checked
                If StructuralTemp(2, 1).BoundLayer = True Then
                    StructuralTemp(2, 1).ACair = Convert.ToDouble(A1AirTxt.Text)
                    StructuralTemp(2, 1).ACasphalt = Convert.ToDouble(A1AspTxt.Text)
                    StructuralTemp(2, 1).ACdensity = Convert.ToDouble(A1DenTxt.Text)
                End If
                ' Save Modulus Here
                StructuralTemp(2, 1).Modulus = Convert.ToDouble(L1SumMTxt.Text) * 1000     '2.0.0.0
                ' The depth choice is the same as in spring: 0.01 below the top for an unbound
                ' layer, or 0.01 above the bottom for a bound one.
                ZCoordinate = b + 0.01
                BtmCrit = b + Convert.ToDouble(L1ThickTxt.Text) - 0.01
                If StructuralTemp(2, 1).BoundLayer = True Then
                    TempINWrite.Write(Format(BtmCrit, "00.00"))
                    StructuralTemp(2, 1).CriticalZcoordinate = BtmCrit
                Else
                    TempINWrite.Write(Format(ZCoordinate, "00.00"))
                    StructuralTemp(2, 1).CriticalZcoordinate = ZCoordinate
                End If
                ' b restarts at 0 for each season block, so summer depths are never offset by the
                ' spring sum.
                b = b + Convert.ToDouble(L1ThickTxt.Text)
            End If
            ' Layer 2 in summer takes its bound flag from the same checkbox as in spring.
            If L2NameTxt.Text <> "" Then
                StructuralTemp(0, 2).Message = Message
                StructuralTemp(2, 2).Season = 2

                StructuralTemp(2, 2).Description = L2NameTxt.Text
                StructuralTemp(2, 2).Thickness = Convert.ToDouble(L2ThickTxt.Text)
                StructuralTemp(2, 2).Poissons = Convert.ToDouble(L2SumPTxt.Text)
                StructuralTemp(2, 2).BoundLayer = TAI2CkBx.Checked
                If StructuralTemp(2, 2).BoundLayer = True Then
                    StructuralTemp(2, 2).ACair = Convert.ToDouble(A2AirTxt.Text)
                    StructuralTemp(2, 2).ACasphalt = Convert.ToDouble(A2AspTxt.Text)
                    StructuralTemp(2, 2).ACdensity = Convert.ToDouble(A2DenTxt.Text)
                End If
                ' Save Modulus Here
                StructuralTemp(2, 2).Modulus = Convert.ToDouble(L2SumMTxt.Text) * 1000     '2.0.0.0
                ZCoordinate = b + 0.01
                BtmCrit = b + Convert.ToDouble(L2ThickTxt.Text) - 0.01
                If StructuralTemp(2, 2).BoundLayer = True Then
                    TempINWrite.Write(Format(BtmCrit, "00.00"))
                    StructuralTemp(2, 2).CriticalZcoordinate = BtmCrit
                Else
                    TempINWrite.Write(Format(ZCoordinate, "00.00"))
                    StructuralTemp(2, 2).CriticalZcoordinate = ZCoordinate
                End If
                b = b + Convert.ToDouble(L2ThickTxt.Text)
            End If
            ' Layer 3 in summer follows the same steps with the summer boxes.
            If L3NameTxt.Text <> "" Then
                StructuralTemp(0, 3).Message = Message
                StructuralTemp(2, 3).Season = 2
                StructuralTemp(2, 3).Description = L3NameTxt.Text
                StructuralTemp(2, 3).Thickness = Convert.ToDouble(L3ThickTxt.Text)
                StructuralTemp(2, 3).Poissons = Convert.ToDouble(L3SumPTxt.Text)
                StructuralTemp(2, 3).BoundLayer = TAI3CkBx.Checked
                If StructuralTemp(2, 3).BoundLayer = True Then
                    StructuralTemp(2, 3).ACair = Convert.ToDouble(A3AirTxt.Text)
                    StructuralTemp(2, 3).ACasphalt = Convert.ToDouble(A3AspTxt.Text)
                    StructuralTemp(2, 3).ACdensity = Convert.ToDouble(A3DenTxt.Text)
                End If
                ' Save Modulus Here
                StructuralTemp(2, 3).Modulus = Convert.ToDouble(L3SumMTxt.Text) * 1000     '2.0.0.0
                ZCoordinate = b + 0.01
                BtmCrit = b + Convert.ToDouble(L3ThickTxt.Text) - 0.01
                If StructuralTemp(2, 3).BoundLayer = True Then
                    TempINWrite.Write(Format(BtmCrit, "00.00"))
                    StructuralTemp(2, 3).CriticalZcoordinate = BtmCrit
                Else
                    TempINWrite.Write(Format(ZCoordinate, "00.00"))
                    StructuralTemp(2, 3).CriticalZcoordinate = ZCoordinate
                End If
                b = b + Convert.ToDouble(L3ThickTxt.Text)
            End If
            ' Layer 4 in summer follows the same steps with the summer boxes.
            If L4NameTxt.Text <> "" Then
                StructuralTemp(0, 4).Message = Message
                StructuralTemp(2, 4).Season = 2
                StructuralTemp(2, 4).Description = L4NameTxt.Text
                StructuralTemp(2, 4).Thickness = Convert.ToDouble(L4ThickTxt.Text)
                StructuralTemp(2, 4).Poissons = Convert.ToDouble(L4SumPTxt.Text)
                StructuralTemp(2, 4).BoundLayer = TAI4CkBx.Checked
                If StructuralTemp(2, 4).BoundLayer = True Then
                    StructuralTemp(2, 4).ACair = Convert.ToDouble(A4AirTxt.Text)
                    StructuralTemp(2, 4).ACasphalt = Convert.ToDouble(A4AspTxt.Text)
                    StructuralTemp(2, 4).ACdensity = Convert.ToDouble(A4DenTxt.Text)
                End If
                ' Save Modulus Here
                StructuralTemp(2, 4).Modulus = Convert.ToDouble(L4SumMTxt.Text) * 1000     '2.0.0.0
                ZCoordinate = b + 0.01
                BtmCrit = b + Convert.ToDouble(L4ThickTxt.Text) - 0.01
                If StructuralTemp(2, 4).BoundLayer = True Then
                    TempINWrite.Write(Format(BtmCrit, "00.00"))
                    StructuralTemp(2, 4).CriticalZcoordinate = BtmCrit
                Else
                    TempINWrite.Write(Format(ZCoordinate, "00.00"))
                    StructuralTemp(2, 4).CriticalZcoordinate = ZCoordinate
                End If
                b = b + Convert.ToDouble(L4ThickTxt.Text)
            End If
            ' As in spring, summer layer 5 is forced to unbound on the lines below, so its depth
            ' is its top plus 0.01.
            If L5NameTxt.Text <> "" Then
                StructuralTemp(0, 5).Message = Message
                StructuralTemp(2, 5).Season = 2
                StructuralTemp(2, 5).Description = L5NameTxt.Text
                StructuralTemp(2, 5).Thickness = Convert.ToDouble(L5ThickTxt.Text)
                StructuralTemp(2, 5).Poissons = Convert.ToDouble(L5SumPTxt.Text)
                StructuralTemp(2, 5).BoundLayer = False
                ' Save Modulus Here
                StructuralTemp(2, 5).Modulus = Convert.ToDouble(L5SumMTxt.Text) * 1000     '2.0.0.0
                ZCoordinate = b + 0.01
                BtmCrit = b + Convert.ToDouble(L5ThickTxt.Text) - 0.01
                If StructuralTemp(2, 5).BoundLayer = True Then
                    TempINWrite.Write(Format(BtmCrit, "00.00"))
                    StructuralTemp(2, 5).CriticalZcoordinate = BtmCrit
                Else
                    TempINWrite.Write(Format(ZCoordinate, "00.00"))
                    StructuralTemp(2, 5).CriticalZcoordinate = ZCoordinate
                End If
                b = b + Convert.ToDouble(L5ThickTxt.Text)
            End If

            ' This ends the summer depth line.
            TempINWrite.WriteLine()
            ' This is the summer layer count, in the same one-digit format.
            TempINWrite.WriteLine("NLAY     " & Format(LayerNumber, "0"))

            ' Write Layer Depths and Moduli
            If L1NameTxt.Text <> "" Then
                ' Summer LAYER lines use the summer modulus and ratio; the FF rule is unchanged.
                If LayerNumber = 1 And Convert.ToDouble(L1ThickTxt.Text) <> 0 Then
                    t = Convert.ToDouble(L1ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 1 & " " & Format(Convert.ToDouble(L1SumMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L1SumPTxt.Text), "0.00") & "FF")
                Else
                    t = Convert.ToDouble(L1ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 1 & " " & Format(Convert.ToDouble(L1SumMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L1SumPTxt.Text), "0.00"))
                End If
            End If
            ' Layer 2's summer line gets FF only when layer 2 is the deepest named layer and its
            ' thickness is not zero.
            If L2NameTxt.Text <> "" Then
                If LayerNumber = 2 And Convert.ToDouble(L2ThickTxt.Text) <> 0 Then
                    t = Convert.ToDouble(L2ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 2 & " " & Format(Convert.ToDouble(L2SumMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L2SumPTxt.Text), "0.00") & "FF")
                Else
                    t = Convert.ToDouble(L2ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 2 & " " & Format(Convert.ToDouble(L2SumMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L2SumPTxt.Text), "0.00"))
                End If
            End If
            If L3NameTxt.Text <> "" Then
                If LayerNumber = 3 And Convert.ToDouble(L3ThickTxt.Text) <> 0 Then
                    t = Convert.ToDouble(L3ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 3 & " " & Format(Convert.ToDouble(L3SumMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L3SumPTxt.Text), "0.00") & "FF")
                Else
                    t = Convert.ToDouble(L3ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 3 & " " & Format(Convert.ToDouble(L3SumMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L3SumPTxt.Text), "0.00"))
                End If
            End If
            If L4NameTxt.Text <> "" Then
                If LayerNumber = 4 And Convert.ToDouble(L4ThickTxt.Text) <> 0 Then
                    t = Convert.ToDouble(L4ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 4 & " " & Format(Convert.ToDouble(L4SumMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L4SumPTxt.Text), "0.00") & "FF")
                Else
                    t = Convert.ToDouble(L4ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 4 & " " & Format(Convert.ToDouble(L4SumMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L4SumPTxt.Text), "0.00"))
                End If
            End If
            ' Layer 5's summer line, like the others, multiplies the modulus box by 1000 before
            ' formatting.
            If L5NameTxt.Text <> "" Then
                If LayerNumber = 5 And Convert.ToDouble(L5ThickTxt.Text) <> 0 Then
                    t = Convert.ToDouble(L5ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 5 & " " & Format(Convert.ToDouble(L5SumMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L5SumPTxt.Text), "0.00") & "FF")
                Else
                    t = Convert.ToDouble(L5ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 5 & " " & Format(Convert.ToDouble(L5SumMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L5SumPTxt.Text), "0.00"))
                End If
            End If

            ' This flags the summer block as written.
            m = 1   '2.0.0.0
            ' AUsedSeason stays at 2 only if neither fall nor winter is checked.
            AUsedSeason = 2
        End If


        ' This is the fall block. It has the same layout, using the Fall boxes and row 3 of
        ' StructuralTemp.
        If PFallCheckBox.Checked Then    '2.0.0.0
            TempINWrite.WriteLine("PROBLEM  1    1")
            ' The fall title line uses the fall percentage box.
            TempINWrite.WriteLine(FallPTxt.Text & "% Fall " & Now())


            ' The LOADS line is written again from the same boxes, so it is identical to the other
            ' seasons' load lines.
            TempINWrite.WriteLine("LOADS    " & TireCount & " " & Format(Convert.ToDouble(TireLoadTxt.Text), "000000.0") & " " & Format(Convert.ToDouble(TirePressureTxt.Text), "000.0"))
            If LX_1.Text <> "" And LY_1.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(LX_1.Text), "00.00") & Format(Convert.ToDouble(LY_1.Text), "00.00"))
            If LX_2.Text <> "" And LY_2.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(LX_2.Text), "00.00") & Format(Convert.ToDouble(LY_2.Text), "00.00"))
            If LX_3.Text <> "" And LY_3.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(LX_3.Text), "00.00") & Format(Convert.ToDouble(LY_3.Text), "00.00"))
            If LX_4.Text <> "" And LY_4.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(LX_4.Text), "00.00") & Format(Convert.ToDouble(LY_4.Text), "00.00"))
            If LX_5.Text <> "" And LY_5.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(LX_5.Text), "00.00") & Format(Convert.ToDouble(LY_5.Text), "00.00"))
            If LX_6.Text <> "" And LY_6.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(LX_6.Text), "00.00") & Format(Convert.ToDouble(LY_6.Text), "00.00"))


            TempINWrite.WriteLine()
            ' The point count and point list again match the other blocks.
            TempINWrite.WriteLine("XYOUT    " & Format(EvalPointCount, "0"))

            If EX_1.Text <> "" And EY_1.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(EX_1.Text), "00.00") & Format(Convert.ToDouble(EY_1.Text), "00.00"))
            If EX_2.Text <> "" And EY_2.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(EX_2.Text), "00.00") & Format(Convert.ToDouble(EY_2.Text), "00.00"))
            If EX_3.Text <> "" And EY_3.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(EX_3.Text), "00.00") & Format(Convert.ToDouble(EY_3.Text), "00.00"))
            If EX_4.Text <> "" And EY_4.Text <> "" Then TempINWrite.WriteLine(Format(Convert.ToDouble(EX_4.Text), "00.00") & Format(Convert.ToDouble(EY_4.Text), "00.00"))
            If EX_5.Text <> "" And EY_5.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(EX_5.Text), "00.00") & Format(Convert.ToDouble(EY_5.Text), "00.00"))
            If EX_6.Text <> "" And EY_6.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(EX_6.Text), "00.00") & Format(Convert.ToDouble(EY_6.Text), "00.00"))


            TempINWrite.WriteLine()
            ' The fall ZOUT count is the same two-digit layer count.
            TempINWrite.WriteLine("ZOUT    " & Format(LayerNumber, "00"))

            ' Find Critical Depths 
            'L1ThickTxt    L2ThickTxt   L3ThickTxt  L4ThickTxt  L5ThickTxt

            b = 0
            ' b is reset so fall depths are measured from the surface again.
            If L1NameTxt.Text <> "" Then
                StructuralTemp(0, 1).Message = Message
                ' Row 3 holds the fall properties.
                StructuralTemp(3, 1).Season = 3
                StructuralTemp(3, 1).Description = L1NameTxt.Text
                StructuralTemp(3, 1).Thickness = Convert.ToDouble(L1ThickTxt.Text)
                ' Poisson's ratio here, and the modulus below, come from the fall boxes.
                StructuralTemp(3, 1).Poissons = Convert.ToDouble(L1FallPTxt.Text)
                StructuralTemp(3, 1).BoundLayer = TAI1CkBx.Checked
                If StructuralTemp(3, 1).BoundLayer = True Then
                    StructuralTemp(3, 1).ACair = Convert.ToDouble(A1AirTxt.Text)
                    StructuralTemp(3, 1).ACasphalt = Convert.ToDouble(A1AspTxt.Text)
                    StructuralTemp(3, 1).ACdensity = Convert.ToDouble(A1DenTxt.Text)
                End If
                ' Save Modulus Here
                StructuralTemp(3, 1).Modulus = Convert.ToDouble(L1FallMTxt.Text) * 1000     '2.0.0.0
                ZCoordinate = b + 0.01
                BtmCrit = b + Convert.ToDouble(L1ThickTxt.Text) - 0.01
                If StructuralTemp(3, 1).BoundLayer = True Then
                    TempINWrite.Write(Format(BtmCrit, "00.00"))
                    StructuralTemp(3, 1).CriticalZcoordinate = BtmCrit
                Else
                    TempINWrite.Write(Format(ZCoordinate, "00.00"))
                    StructuralTemp(3, 1).CriticalZcoordinate = ZCoordinate
                End If
                ' b advances by the layer 1 thickness after the fall depth is chosen.
                b = b + Convert.ToDouble(L1ThickTxt.Text)
            End If
            ' Layer 2 in fall follows the same depth rule with its own checkbox.
            If L2NameTxt.Text <> "" Then
                StructuralTemp(0, 2).Message = Message
                StructuralTemp(3, 2).Season = 3
                StructuralTemp(3, 2).Description = L2NameTxt.Text
                StructuralTemp(3, 2).Thickness = Convert.ToDouble(L2ThickTxt.Text)
                StructuralTemp(3, 2).Poissons = Convert.ToDouble(L2FallPTxt.Text)
                StructuralTemp(3, 2).BoundLayer = TAI2CkBx.Checked
                If StructuralTemp(3, 2).BoundLayer = True Then
                    StructuralTemp(3, 2).ACair = Convert.ToDouble(A2AirTxt.Text)
                    StructuralTemp(3, 2).ACasphalt = Convert.ToDouble(A2AspTxt.Text)
                    StructuralTemp(3, 2).ACdensity = Convert.ToDouble(A2DenTxt.Text)
                End If
                ' Save Modulus Here
                StructuralTemp(3, 2).Modulus = Convert.ToDouble(L2FallMTxt.Text) * 1000     '2.0.0.0
                ZCoordinate = b + 0.01
                BtmCrit = b + Convert.ToDouble(L2ThickTxt.Text) - 0.01
                If StructuralTemp(3, 2).BoundLayer = True Then
                    TempINWrite.Write(Format(BtmCrit, "00.00"))
                    StructuralTemp(3, 2).CriticalZcoordinate = BtmCrit
                Else
                    TempINWrite.Write(Format(ZCoordinate, "00.00"))
                    StructuralTemp(3, 2).CriticalZcoordinate = ZCoordinate
                End If
                b = b + Convert.ToDouble(L2ThickTxt.Text)
            End If
            If L3NameTxt.Text <> "" Then
                StructuralTemp(0, 3).Message = Message
                StructuralTemp(3, 3).Season = 3
                StructuralTemp(3, 3).Description = L3NameTxt.Text
                StructuralTemp(3, 3).Thickness = Convert.ToDouble(L3ThickTxt.Text)
                StructuralTemp(3, 3).Poissons = Convert.ToDouble(L3FallPTxt.Text)
                StructuralTemp(3, 3).BoundLayer = TAI3CkBx.Checked
                If StructuralTemp(3, 3).BoundLayer = True Then
                    StructuralTemp(3, 3).ACair = Convert.ToDouble(A3AirTxt.Text)
                    StructuralTemp(3, 3).ACasphalt = Convert.ToDouble(A3AspTxt.Text)
                    StructuralTemp(3, 3).ACdensity = Convert.ToDouble(A3DenTxt.Text)
                End If
                ' Save Modulus Here
                StructuralTemp(3, 3).Modulus = Convert.ToDouble(L3FallMTxt.Text) * 1000     '2.0.0.0
                ZCoordinate = b + 0.01
                BtmCrit = b + Convert.ToDouble(L3ThickTxt.Text) - 0.01
                If StructuralTemp(3, 3).BoundLayer = True Then
                    TempINWrite.Write(Format(BtmCrit, "00.00"))
                    StructuralTemp(3, 3).CriticalZcoordinate = BtmCrit
                Else
                    TempINWrite.Write(Format(ZCoordinate, "00.00"))
                    StructuralTemp(3, 3).CriticalZcoordinate = ZCoordinate
                End If
                b = b + Convert.ToDouble(L3ThickTxt.Text)
            End If
            If L4NameTxt.Text <> "" Then
                StructuralTemp(0, 4).Message = Message
                StructuralTemp(3, 4).Season = 3
                StructuralTemp(3, 4).Description = L4NameTxt.Text
                StructuralTemp(3, 4).Thickness = Convert.ToDouble(L4ThickTxt.Text)
                StructuralTemp(3, 4).Poissons = Convert.ToDouble(L4FallPTxt.Text)
                StructuralTemp(3, 4).BoundLayer = TAI4CkBx.Checked
                If StructuralTemp(3, 4).BoundLayer = True Then
                    StructuralTemp(3, 4).ACair = Convert.ToDouble(A4AirTxt.Text)
                    StructuralTemp(3, 4).ACasphalt = Convert.ToDouble(A4AspTxt.Text)
                    StructuralTemp(3, 4).ACdensity = Convert.ToDouble(A4DenTxt.Text)
                End If

                ' Save Modulus Here
                StructuralTemp(3, 4).Modulus = Convert.ToDouble(L4FallMTxt.Text) * 1000     '2.0.0.0
                ZCoordinate = b + 0.01
                BtmCrit = b + Convert.ToDouble(L4ThickTxt.Text) - 0.01
                If StructuralTemp(3, 4).BoundLayer = True Then
                    TempINWrite.Write(Format(BtmCrit, "00.00"))
                    StructuralTemp(3, 4).CriticalZcoordinate = BtmCrit
                Else
                    TempINWrite.Write(Format(ZCoordinate, "00.00"))
                    StructuralTemp(3, 4).CriticalZcoordinate = ZCoordinate
                End If
                b = b + Convert.ToDouble(L4ThickTxt.Text)
            End If
            ' Fall layer 5, like the other seasons, is forced to unbound on the lines below.
            If L5NameTxt.Text <> "" Then
                StructuralTemp(0, 5).Message = Message
                StructuralTemp(3, 5).Season = 3
                StructuralTemp(3, 5).Description = L5NameTxt.Text
                StructuralTemp(3, 5).Thickness = Convert.ToDouble(L5ThickTxt.Text)
                StructuralTemp(3, 5).Poissons = Convert.ToDouble(L5FallPTxt.Text)
                StructuralTemp(3, 5).BoundLayer = False
                ' Save Modulus Here
                StructuralTemp(3, 5).Modulus = Convert.ToDouble(L5FallMTxt.Text) * 1000     '2.0.0.0
                ZCoordinate = b + 0.01
                BtmCrit = b + Convert.ToDouble(L5ThickTxt.Text) - 0.01
                If StructuralTemp(3, 5).BoundLayer = True Then
                    TempINWrite.Write(Format(BtmCrit, "00.00"))
                    StructuralTemp(3, 5).CriticalZcoordinate = BtmCrit
                Else
                    TempINWrite.Write(Format(ZCoordinate, "00.00"))
                    StructuralTemp(3, 5).CriticalZcoordinate = ZCoordinate
                End If
                b = b + Convert.ToDouble(L5ThickTxt.Text)
            End If

            ' This ends the fall depth line.
            TempINWrite.WriteLine()
            ' This is the fall layer count.
            TempINWrite.WriteLine("NLAY     " & Format(LayerNumber, "0"))

            ' Write Layer Depths and Moduli
            If L1NameTxt.Text <> "" Then
                ' Fall LAYER lines use the fall modulus and ratio, with the same FF rule.
                If LayerNumber = 1 And Convert.ToDouble(L1ThickTxt.Text) <> 0 Then
                    t = Convert.ToDouble(L1ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 1 & " " & Format(Convert.ToDouble(L1FallMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L1FallPTxt.Text), "0.00") & "FF")
                Else
                    t = Convert.ToDouble(L1ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 1 & " " & Format(Convert.ToDouble(L1FallMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L1FallPTxt.Text), "0.00"))
                End If
            End If
            ' Layer 2's fall line follows the same pattern.
            If L2NameTxt.Text <> "" Then
                If LayerNumber = 2 And Convert.ToDouble(L2ThickTxt.Text) <> 0 Then
                    t = Convert.ToDouble(L2ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 2 & " " & Format(Convert.ToDouble(L2FallMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L2FallPTxt.Text), "0.00") & "FF")
                Else
                    t = Convert.ToDouble(L2ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 2 & " " & Format(Convert.ToDouble(L2FallMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L2FallPTxt.Text), "0.00"))
                End If
            End If
            If L3NameTxt.Text <> "" Then
                If LayerNumber = 3 And Convert.ToDouble(L3ThickTxt.Text) <> 0 Then
                    t = Convert.ToDouble(L3ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 3 & " " & Format(Convert.ToDouble(L3FallMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L3FallPTxt.Text), "0.00") & "FF")
                Else
                    t = Convert.ToDouble(L3ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 3 & " " & Format(Convert.ToDouble(L3FallMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L3FallPTxt.Text), "0.00"))
                End If
            End If
            If L4NameTxt.Text <> "" Then
                If LayerNumber = 4 And Convert.ToDouble(L4ThickTxt.Text) <> 0 Then
                    t = Convert.ToDouble(L4ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 4 & " " & Format(Convert.ToDouble(L4FallMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L4FallPTxt.Text), "0.00") & "FF")
                Else
                    t = Convert.ToDouble(L4ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 4 & " " & Format(Convert.ToDouble(L4FallMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L4FallPTxt.Text), "0.00"))
                End If
            End If
            ' Layer 5's fall line gets FF whenever it is named and its thickness is not zero.
            If L5NameTxt.Text <> "" Then
                If LayerNumber = 5 And Convert.ToDouble(L5ThickTxt.Text) <> 0 Then
                    t = Convert.ToDouble(L5ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 5 & " " & Format(Convert.ToDouble(L5FallMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L5FallPTxt.Text), "0.00") & "FF")
                Else
                    t = Convert.ToDouble(L5ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 5 & " " & Format(Convert.ToDouble(L5FallMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L5FallPTxt.Text), "0.00"))
                End If
            End If


            ' This flags the fall block as written.
            c = 1   '2.0.0.0
            ' AUsedSeason stays at 3 only if winter is not checked.
            AUsedSeason = 3
        End If


        '--------------------------------- Winter --------------------------------------------
        If PWinterCheckBox.Checked Then  '2.0.0.0
            ' This is the winter block. It uses the Win boxes and row 4 of StructuralTemp. Being
            ' the last block written, it sets AUsedSeason to 4 whenever winter is checked.
            TempINWrite.WriteLine("PROBLEM  1    1")
            ' The winter title line uses the winter percentage box.
            TempINWrite.WriteLine(WinterPTxt.Text & "% Winter " & Now())


            ' The LOADS line is the same as in the other blocks.
            TempINWrite.WriteLine("LOADS    " & TireCount & " " & Format(Convert.ToDouble(TireLoadTxt.Text), "000000.0") & " " & Format(Convert.ToDouble(TirePressureTxt.Text), "000.0"))
            If LX_1.Text <> "" And LY_1.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(LX_1.Text), "00.00") & Format(Convert.ToDouble(LY_1.Text), "00.00"))
            If LX_2.Text <> "" And LY_2.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(LX_2.Text), "00.00") & Format(Convert.ToDouble(LY_2.Text), "00.00"))
            If LX_3.Text <> "" And LY_3.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(LX_3.Text), "00.00") & Format(Convert.ToDouble(LY_3.Text), "00.00"))
            If LX_4.Text <> "" And LY_4.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(LX_4.Text), "00.00") & Format(Convert.ToDouble(LY_4.Text), "00.00"))
            If LX_5.Text <> "" And LY_5.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(LX_5.Text), "00.00") & Format(Convert.ToDouble(LY_5.Text), "00.00"))
            If LX_6.Text <> "" And LY_6.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(LX_6.Text), "00.00") & Format(Convert.ToDouble(LY_6.Text), "00.00"))


            TempINWrite.WriteLine()
            ' The point list is the same as in the other blocks.
            TempINWrite.WriteLine("XYOUT    " & Format(EvalPointCount, "0"))

            If EX_1.Text <> "" And EY_1.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(EX_1.Text), "00.00") & Format(Convert.ToDouble(EY_1.Text), "00.00"))
            If EX_2.Text <> "" And EY_2.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(EX_2.Text), "00.00") & Format(Convert.ToDouble(EY_2.Text), "00.00"))
            If EX_3.Text <> "" And EY_3.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(EX_3.Text), "00.00") & Format(Convert.ToDouble(EY_3.Text), "00.00"))
            If EX_4.Text <> "" And EY_4.Text <> "" Then TempINWrite.WriteLine(Format(Convert.ToDouble(EX_4.Text), "00.00") & Format(Convert.ToDouble(EY_4.Text), "00.00"))
            If EX_5.Text <> "" And EY_5.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(EX_5.Text), "00.00") & Format(Convert.ToDouble(EY_5.Text), "00.00"))
            If EX_6.Text <> "" And EY_6.Text <> "" Then TempINWrite.Write(Format(Convert.ToDouble(EX_6.Text), "00.00") & Format(Convert.ToDouble(EY_6.Text), "00.00"))

            TempINWrite.WriteLine()
            ' The winter ZOUT count is the same layer count.
            TempINWrite.WriteLine("ZOUT    " & Format(LayerNumber, "00"))

            ' Find Critical Depths 
            'L1ThickTxt    L2ThickTxt   L3ThickTxt  L4ThickTxt  L5ThickTxt
            b = 0
            ' b is reset so winter depths start from the surface.
            If L1NameTxt.Text <> "" Then
                StructuralTemp(0, 1).Message = Message
                ' Row 4 holds the winter properties.
                StructuralTemp(4, 1).Season = 4
                StructuralTemp(4, 1).Description = L1NameTxt.Text
                StructuralTemp(4, 1).Thickness = Convert.ToDouble(L1ThickTxt.Text)
                ' Poisson's ratio here, and the modulus below, come from the winter boxes.
                StructuralTemp(4, 1).Poissons = Convert.ToDouble(L1WinPTxt.Text)
                StructuralTemp(4, 1).BoundLayer = TAI1CkBx.Checked
                If StructuralTemp(4, 1).BoundLayer = True Then
                    StructuralTemp(4, 1).ACair = Convert.ToDouble(A1AirTxt.Text)
                    StructuralTemp(4, 1).ACasphalt = Convert.ToDouble(A1AspTxt.Text)
                    StructuralTemp(4, 1).ACdensity = Convert.ToDouble(A1DenTxt.Text)
                End If
                ' Save Modulus Here 
                StructuralTemp(4, 1).Modulus = Convert.ToDouble(L1WinMTxt.Text) * 1000     '2.0.0.0
                ZCoordinate = b + 0.01
                BtmCrit = b + Convert.ToDouble(L1ThickTxt.Text) - 0.01
                If StructuralTemp(4, 1).BoundLayer = True Then
                    TempINWrite.Write(Format(BtmCrit, "00.00"))
                    StructuralTemp(4, 1).CriticalZcoordinate = BtmCrit
                Else
                    TempINWrite.Write(Format(ZCoordinate, "00.00"))
                    StructuralTemp(4, 1).CriticalZcoordinate = ZCoordinate
                End If
                ' b advances by the layer 1 thickness after the winter depth is chosen.
                b = b + Convert.ToDouble(L1ThickTxt.Text)
            End If
            ' Layer 2 in winter follows the same depth rule.
            If L2NameTxt.Text <> "" Then
                StructuralTemp(0, 2).Message = Message
                StructuralTemp(4, 2).Season = 4
                StructuralTemp(4, 2).Description = L2NameTxt.Text
                StructuralTemp(4, 2).Thickness = Convert.ToDouble(L2ThickTxt.Text)
                StructuralTemp(4, 2).Poissons = Convert.ToDouble(L2WinPTxt.Text)
                StructuralTemp(4, 2).BoundLayer = TAI2CkBx.Checked
                If StructuralTemp(4, 2).BoundLayer = True Then
                    StructuralTemp(4, 2).ACair = Convert.ToDouble(A2AirTxt.Text)
                    StructuralTemp(4, 2).ACasphalt = Convert.ToDouble(A2AspTxt.Text)
                    StructuralTemp(4, 2).ACdensity = Convert.ToDouble(A2DenTxt.Text)
                End If
                ' Save Modulus Here
                StructuralTemp(4, 2).Modulus = Convert.ToDouble(L2WinMTxt.Text) * 1000     '2.0.0.0
                ZCoordinate = b + 0.01
                BtmCrit = b + Convert.ToDouble(L2ThickTxt.Text) - 0.01
                If StructuralTemp(4, 2).BoundLayer = True Then
                    TempINWrite.Write(Format(BtmCrit, "00.00"))
                    StructuralTemp(4, 2).CriticalZcoordinate = BtmCrit
                Else
                    TempINWrite.Write(Format(ZCoordinate, "00.00"))
                    StructuralTemp(4, 2).CriticalZcoordinate = ZCoordinate
                End If
                b = b + Convert.ToDouble(L2ThickTxt.Text)
            End If
            If L3NameTxt.Text <> "" Then
                StructuralTemp(0, 3).Message = Message
                StructuralTemp(4, 3).Season = 4
                StructuralTemp(4, 3).Description = L3NameTxt.Text
                StructuralTemp(4, 3).Thickness = Convert.ToDouble(L3ThickTxt.Text)
                StructuralTemp(4, 3).Poissons = Convert.ToDouble(L3WinPTxt.Text)
                StructuralTemp(4, 3).BoundLayer = TAI3CkBx.Checked
                If StructuralTemp(4, 3).BoundLayer = True Then
                    StructuralTemp(4, 3).ACair = Convert.ToDouble(A3AirTxt.Text)
                    StructuralTemp(4, 3).ACasphalt = Convert.ToDouble(A3AspTxt.Text)
                    StructuralTemp(4, 3).ACdensity = Convert.ToDouble(A3DenTxt.Text)
                End If
                ' Save Modulus Here
                StructuralTemp(4, 3).Modulus = Convert.ToDouble(L3WinMTxt.Text) * 1000     '2.0.0.0
                ZCoordinate = b + 0.01
                BtmCrit = b + Convert.ToDouble(L3ThickTxt.Text) - 0.01
                If StructuralTemp(4, 3).BoundLayer = True Then
                    TempINWrite.Write(Format(BtmCrit, "00.00"))
                    StructuralTemp(4, 3).CriticalZcoordinate = BtmCrit
                Else
                    TempINWrite.Write(Format(ZCoordinate, "00.00"))
                    StructuralTemp(4, 3).CriticalZcoordinate = ZCoordinate
                End If
                b = b + Convert.ToDouble(L3ThickTxt.Text)
            End If
            If L4NameTxt.Text <> "" Then
                StructuralTemp(0, 4).Message = Message
                StructuralTemp(4, 4).Season = 4
                StructuralTemp(4, 4).Description = L4NameTxt.Text
                StructuralTemp(4, 4).Thickness = Convert.ToDouble(L4ThickTxt.Text)
                StructuralTemp(4, 4).Poissons = Convert.ToDouble(L4WinPTxt.Text)
                StructuralTemp(4, 4).BoundLayer = TAI4CkBx.Checked
                If StructuralTemp(4, 4).BoundLayer = True Then
                    StructuralTemp(4, 4).ACair = Convert.ToDouble(A4AirTxt.Text)
                    StructuralTemp(4, 4).ACasphalt = Convert.ToDouble(A4AspTxt.Text)
                    StructuralTemp(4, 4).ACdensity = Convert.ToDouble(A4DenTxt.Text)
                End If
                ' Save Modulus Here
                StructuralTemp(4, 4).Modulus = Convert.ToDouble(L4WinMTxt.Text) * 1000     '2.0.0.0
                ZCoordinate = b + 0.01
                BtmCrit = b + Convert.ToDouble(L4ThickTxt.Text) - 0.01
                If StructuralTemp(4, 4).BoundLayer = True Then
                    TempINWrite.Write(Format(BtmCrit, "00.00"))
                    StructuralTemp(4, 4).CriticalZcoordinate = BtmCrit
                Else
                    TempINWrite.Write(Format(ZCoordinate, "00.00"))
                    StructuralTemp(4, 4).CriticalZcoordinate = ZCoordinate
                End If
                b = b + Convert.ToDouble(L4ThickTxt.Text)
            End If
            ' Winter layer 5 is forced to unbound on the lines below, as in every season.
            If L5NameTxt.Text <> "" Then
                StructuralTemp(0, 5).Message = Message
                StructuralTemp(4, 5).Season = 4
                StructuralTemp(4, 5).Description = L5NameTxt.Text
                StructuralTemp(4, 5).Thickness = Convert.ToDouble(L5ThickTxt.Text)
                StructuralTemp(4, 5).Poissons = Convert.ToDouble(L5WinPTxt.Text)
                StructuralTemp(4, 5).BoundLayer = False
                ' Save Modulus Here
                StructuralTemp(4, 5).Modulus = Convert.ToDouble(L5WinMTxt.Text) * 1000     '2.0.0.0
                ZCoordinate = b + 0.01
                BtmCrit = b + Convert.ToDouble(L5ThickTxt.Text) - 0.01
                If StructuralTemp(4, 5).BoundLayer = True Then
                    TempINWrite.Write(Format(BtmCrit, "00.00"))
                    StructuralTemp(4, 5).CriticalZcoordinate = BtmCrit
                Else
                    TempINWrite.Write(Format(ZCoordinate, "00.00"))
                    StructuralTemp(4, 5).CriticalZcoordinate = ZCoordinate
                End If
                b = b + Convert.ToDouble(L5ThickTxt.Text)
            End If


            ' This ends the winter depth line.
            TempINWrite.WriteLine()
            ' This is the winter layer count.
            TempINWrite.WriteLine("NLAY     " & Format(LayerNumber, "0"))

            ' Write Layer Depths and Moduli
            If L1NameTxt.Text <> "" Then
                ' Winter LAYER lines use the winter modulus and ratio, with the same FF rule.
                If LayerNumber = 1 And Convert.ToDouble(L1ThickTxt.Text) <> 0 Then
                    t = Convert.ToDouble(L1ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 1 & " " & Format(Convert.ToDouble(L1WinMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L1WinPTxt.Text), "0.00") & "FF")
                Else
                    t = Convert.ToDouble(L1ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 1 & " " & Format(Convert.ToDouble(L1WinMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L1WinPTxt.Text), "0.00"))
                End If
            End If
            ' Layer 2's winter line follows the same pattern.
            If L2NameTxt.Text <> "" Then
                If LayerNumber = 2 And Convert.ToDouble(L2ThickTxt.Text) <> 0 Then
                    t = Convert.ToDouble(L2ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 2 & " " & Format(Convert.ToDouble(L2WinMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L2WinPTxt.Text), "0.00") & "FF")
                Else
                    t = Convert.ToDouble(L2ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 2 & " " & Format(Convert.ToDouble(L2WinMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L2WinPTxt.Text), "0.00"))
                End If
            End If
            If L3NameTxt.Text <> "" Then
                If LayerNumber = 3 And Convert.ToDouble(L3ThickTxt.Text) <> 0 Then
                    t = Convert.ToDouble(L3ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 3 & " " & Format(Convert.ToDouble(L3WinMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L3WinPTxt.Text), "0.00") & "FF")
                Else
                    t = Convert.ToDouble(L3ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 3 & " " & Format(Convert.ToDouble(L3WinMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L3WinPTxt.Text), "0.00"))
                End If
            End If
            If L4NameTxt.Text <> "" Then
                If LayerNumber = 4 And Convert.ToDouble(L4ThickTxt.Text) <> 0 Then
                    t = Convert.ToDouble(L4ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 4 & " " & Format(Convert.ToDouble(L4WinMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L4WinPTxt.Text), "0.00") & "FF")
                Else
                    t = Convert.ToDouble(L4ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 4 & " " & Format(Convert.ToDouble(L4WinMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L4WinPTxt.Text), "0.00"))
                End If
            End If
            ' Layer 5's winter line is the last LAYER line the method can write before END.
            If L5NameTxt.Text <> "" Then
                If LayerNumber = 5 And Convert.ToDouble(L5ThickTxt.Text) <> 0 Then
                    t = Convert.ToDouble(L5ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 5 & " " & Format(Convert.ToDouble(L5WinMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L5WinPTxt.Text), "0.00") & "FF")
                Else
                    t = Convert.ToDouble(L5ThickTxt.Text)
                    TempINWrite.WriteLine("LAYER    " & 5 & " " & Format(Convert.ToDouble(L5WinMTxt.Text) * 1000, "00000000.") & "." & Format(t, "00.00") & " " & Format(Convert.ToDouble(L5WinPTxt.Text), "0.00"))
                End If
            End If


            ' This flags the winter block as written.
            r = 1   '2.0.0.0
            ' With winter checked, AUsedSeason is always 4, whatever else is checked.
            AUsedSeason = 4
        End If

        ' The four flags add up to the number of checked seasons, from 0 to 4. The result is kept
        ' only in this local variable.
        TempLayerNumber10 = j + m + c + r

        ' END follows all season blocks. With no season checked, the file holds only this line.
        TempINWrite.WriteLine("END")
        ' Close flushes the buffered text to disk. The Finally then disposes the already closed
        ' writer, which does nothing more.
        TempINWrite.Close()
        ' The resized array is published only after the file is complete. Rows for unchecked
        ' seasons carry their earlier values, and columns beyond LayerNumber are gone.
        StructuralSection = StructuralTemp
        ' The function declares no return type and always returns Nothing; callers use the file
        ' and the shared fields instead.
        Return Nothing
        Finally
            ' The Finally runs whether or not parsing or writing threw, so the file handle is
            ' released even on failure. Any exception still propagates to the caller.
            TempINWrite.Dispose()
        End Try
    End Function


End Class
