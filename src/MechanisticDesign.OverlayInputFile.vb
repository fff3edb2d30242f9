' Builds the layered-elastic input deck TempIN from the form's text boxes. It writes one problem
' block for each checked season, in the order spring, summer, fall, winter, and ends the file with
' END. Load positions and evaluation points are read once into the shared TireLocal and EvalPoints
' arrays, and every season block prints them again from the same boxes before it lists depths and
' layer properties. While writing, each block also fills its own row of a layers grid (rows 1 to 4
' by season, columns 1 to 4 for the second to fifth layer boxes), and that grid is stored back
' into StructuralSection at the end. A running depth sum, reset per block, gives each layer's
' critical depth, and AUsedSeason is left at the number of the last season written.
Partial Public Class MechanisticDesign
    Inherits System.Windows.Forms.Form

    Public Function MakeOverlayTempIn()

        ' An empty string, copied into each layer's Message slot in row 0 of the grid so that a
        ' written layer starts with no message.
        Dim SRowstring As String = ""
        ' ThickCoord is the running depth of the top of the current layer within one season block.
        ' LayerBottom and ErrorMessage hold the two candidate depths just inside that layer's
        ' bottom and top, and one of them is written to the ZOUT line.
        Dim ThickCoord, LayerBottom, ErrorMessage As Double
        ' Set to 1 only when the spring block runs; together with the three flags below it gives
        ' the number of seasons written.
        Dim RunNumber As Integer = 0
        Dim PathSName As String
        ' The file is written under the executable's own folder, not the current working
        ' directory.
        PathSName = System.Windows.Forms.Application.StartupPath

        ' Only the startup folder itself is created here. The Data subfolder must already exist,
        ' or the StreamWriter constructor throws before anything is written.
        If Not System.IO.Directory.Exists(PathSName) Then
            System.IO.Directory.CreateDirectory(PathSName)
        End If

        ' The deck always goes to the same fixed name, TempIN, with no extension, so each call
        ' replaces the file from the previous call.
        Dim MyFileSpot As String = PathSName + "\Data\" + "\TempIN"
        ' A StreamWriter built from a path overwrites an existing file rather than appending, so
        ' every call starts a fresh deck. It is opened before the Try, so if opening fails there
        ' is nothing for the Finally to close.
        Dim objWriter As New System.IO.StreamWriter(MyFileSpot)
        Try
        ' Holds the highest load-pair index that has both boxes filled; it goes onto every LOADS
        ' line and sets the size of TireLocal.
        Dim LoadsOutput As Integer
        LoadsOutput = 0 'This number is the number of loads which will be on the output from ELSYM
        ' In VB, comparing a string with Nothing treats Nothing as the empty string, so a pair
        ' counts only when both boxes are non-empty. Each later line overwrites the count, so the
        ' result is the highest filled index, not the number filled. For example, pairs 1 and 3
        ' filled gives 3.
        If LX_1.Text <> Nothing And LY_1.Text <> Nothing Then LoadsOutput = 1
        If LX_2.Text <> Nothing And LY_2.Text <> Nothing Then LoadsOutput = 2
        If LX_3.Text <> Nothing And LY_3.Text <> Nothing Then LoadsOutput = 3
        If LX_4.Text <> Nothing And LY_4.Text <> Nothing Then LoadsOutput = 4
        If LX_5.Text <> Nothing And LY_5.Text <> Nothing Then LoadsOutput = 5
        If LX_6.Text <> Nothing And LY_6.Text <> Nothing Then LoadsOutput = 6
        ' ReDim Preserve resizes TireLocal to indexes 0..LoadsOutput and keeps the existing
        ' contents. Slot 0 is never written here, so loads occupy 1..n. A slot below n whose boxes
        ' are blank keeps what it held before.
        ReDim Preserve TireLocal(LoadsOutput)
        If LX_1.Text <> Nothing And LY_1.Text <> Nothing Then
            TireLocal(1).x = Convert.ToDouble(LX_1.Text)
            TireLocal(1).y = Convert.ToDouble(LY_1.Text)
        End If

        If LX_2.Text <> Nothing And LY_2.Text <> Nothing Then
            TireLocal(2).x = Convert.ToDouble(LX_2.Text)
            TireLocal(2).y = Convert.ToDouble(LY_2.Text)
        End If

        If LX_3.Text <> Nothing And LY_3.Text <> Nothing Then
            TireLocal(3).x = Convert.ToDouble(LX_3.Text)
            TireLocal(3).y = Convert.ToDouble(LY_3.Text)
        End If

        If LX_4.Text <> Nothing And LY_4.Text <> Nothing Then
            TireLocal(4).x = Convert.ToDouble(LX_4.Text)
            TireLocal(4).y = Convert.ToDouble(LY_4.Text)
        End If

        If LX_5.Text <> Nothing And LY_5.Text <> Nothing Then
            TireLocal(5).x = Convert.ToDouble(LX_5.Text)
            TireLocal(5).y = Convert.ToDouble(LY_5.Text)
        End If

        If LX_6.Text <> Nothing And LY_6.Text <> Nothing Then
            TireLocal(6).x = Convert.ToDouble(LX_6.Text)
            TireLocal(6).y = Convert.ToDouble(LY_6.Text)
        End If

        ' Stored in the shared TireLoad and TirePressure fields. Each LOADS line below parses the
        ' same two boxes again rather than reading these fields.
        TireLoad = Convert.ToDouble(TireLoadTxt.Text)
        TirePressure = Convert.ToDouble(TirePressureTxt.Text)

        ' Same rule as the loads: the count is the highest evaluation-point index with both boxes
        ' filled, and it becomes the XYOUT count in every block.
        Dim NumEPoints As Integer = 0
        If EX_1.Text <> Nothing And EY_1.Text <> Nothing Then NumEPoints = 1
        If EX_2.Text <> Nothing And EY_2.Text <> Nothing Then NumEPoints = 2
        If EX_3.Text <> Nothing And EY_3.Text <> Nothing Then NumEPoints = 3
        If EX_4.Text <> Nothing And EY_4.Text <> Nothing Then NumEPoints = 4
        If EX_5.Text <> Nothing And EY_5.Text <> Nothing Then NumEPoints = 5
        If EX_6.Text <> Nothing And EY_6.Text <> Nothing Then NumEPoints = 6
        ' Resized with Preserve to 0..NumEPoints; points fill slots 1..n, and a blank slot in
        ' between keeps its previous contents.
        ReDim Preserve EvalPoints(NumEPoints)
        If EX_1.Text <> Nothing And EY_1.Text <> Nothing Then
            EvalPoints(1).x = Convert.ToDouble(EX_1.Text)
            EvalPoints(1).y = Convert.ToDouble(EY_1.Text)
        End If

        If EX_2.Text <> Nothing And EY_2.Text <> Nothing Then
            EvalPoints(2).x = Convert.ToDouble(EX_2.Text)
            EvalPoints(2).y = Convert.ToDouble(EY_2.Text)
        End If

        If EX_3.Text <> Nothing And EY_3.Text <> Nothing Then
            EvalPoints(3).x = Convert.ToDouble(EX_3.Text)
            EvalPoints(3).y = Convert.ToDouble(EY_3.Text)
        End If

        If EX_4.Text <> Nothing And EY_4.Text <> Nothing Then
            EvalPoints(4).x = Convert.ToDouble(EX_4.Text)
            EvalPoints(4).y = Convert.ToDouble(EY_4.Text)
        End If

        If EX_5.Text <> Nothing And EY_5.Text <> Nothing Then
            EvalPoints(5).x = Convert.ToDouble(EX_5.Text)
            EvalPoints(5).y = Convert.ToDouble(EY_5.Text)
        End If

        If EX_6.Text <> Nothing And EY_6.Text <> Nothing Then
            EvalPoints(6).x = Convert.ToDouble(EX_6.Text)
            EvalPoints(6).y = Convert.ToDouble(EY_6.Text)
        End If


        ' Counts layer name boxes the same way: the highest filled box out of five, so names in
        ' boxes 1 and 4 give 4.
        Dim NumberOfLayers As Integer = 0
        If L1NameTxt.Text <> Nothing Then NumberOfLayers = 1
        If L2NameTxt.Text <> Nothing Then NumberOfLayers = 2
        If L3NameTxt.Text <> Nothing Then NumberOfLayers = 3
        If L4NameTxt.Text <> Nothing Then NumberOfLayers = 4
        If L5NameTxt.Text <> Nothing Then NumberOfLayers = 5
        ' Only the second to fifth name boxes are written below, and when TheTopIndex is 1 the
        ' first box is taken out of the count. For example, all five names filled gives 4, which
        ' then appears on the ZOUT and NLAY lines and decides which LAYER line gets the FF suffix.
        If TheTopIndex = 1 Then NumberOfLayers = NumberOfLayers - 1


        ' Publishes the layer count in the form-level NumberLayers field for code outside this
        ' method.
        NumberLayers = NumberOfLayers
        Dim layers(,) As LayerResults
        ReDim layers(4, 0)
        ' The grid starts from the existing StructuralSection contents, so cells for unchecked
        ' seasons, and fields not set below, keep their earlier values.
        layers = StructuralSection
        ' ReDim Preserve on a two-dimensional array may change only the last bound.
        ' StructuralSection must therefore already have 4 as its first upper bound, or this line
        ' throws. The result is a new array with columns 0..NumberOfLayers, which is why it is
        ' assigned back to StructuralSection at the end.
        ReDim Preserve layers(4, NumberOfLayers)

        ' Sum of the four season flags, computed after all blocks are written.
        Dim MLforSeason As Integer = 0
        ' Each of these flags becomes 1 only when its season's block is written.
        Dim SummerML As Integer = 0
        Dim FallML As Integer = 0
        Dim WinterML As Integer = 0

        ' Spring block: reads the Spr modulus and Poisson boxes and fills row 1 of the grid. The
        ' other three blocks repeat this layout line for line.
        Dim PSpringSet As Boolean = PSpringCheckBox.Checked
        If PSpringSet = True Then

            ' Every block opens with this identical header, so a deck with several checked seasons
            ' holds several problems one after another.
            objWriter.WriteLine("PROBLEM  1    1")      'Problem 1
            ' The problem title is the spring percentage box, then "% Spring ", then the current
            ' date and time converted to text by string concatenation.
            objWriter.WriteLine(SpringPTxt.Text + "% " + "Spring " + Now)    'Problem name and identifier
            ' Example: 2 loads, a load of 9000 and a pressure of 120 give "LOADS    2 009000.0
            ' 120.0". The "000000.0" and "000.0" patterns zero-pad to six and three integer digits
            ' and keep one decimal.
            objWriter.WriteLine("LOADS    " + CStr(LoadsOutput) + " " + Format(Convert.ToDouble(TireLoadTxt.Text), "000000.0") + " " + Format(Convert.ToDouble(TirePressureTxt.Text), "000.0"))
            'Line is number of loads, load, pressure
            If LX_1.Text <> Nothing And LY_1.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(LX_1.Text), "00.00") + Format(Convert.ToDouble(LY_1.Text), "00.00"))
            ' Each filled pair is appended as two "00.00" fields with no separator. For example, x
            ' 0 and y 13.5 give "00.0013.50". All pairs share one line, which the WriteLine below
            ' ends. A coordinate of 100 or more widens its field to six characters.
            If LX_2.Text <> Nothing And LY_2.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(LX_2.Text), "00.00") + Format(Convert.ToDouble(LY_2.Text), "00.00"))
            If LX_3.Text <> Nothing And LY_3.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(LX_3.Text), "00.00") + Format(Convert.ToDouble(LY_3.Text), "00.00"))
            If LX_4.Text <> Nothing And LY_4.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(LX_4.Text), "00.00") + Format(Convert.ToDouble(LY_4.Text), "00.00"))
            If LX_5.Text <> Nothing And LY_5.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(LX_5.Text), "00.00") + Format(Convert.ToDouble(LY_5.Text), "00.00"))
            If LX_6.Text <> Nothing And LY_6.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(LX_6.Text), "00.00") + Format(Convert.ToDouble(LY_6.Text), "00.00"))
            objWriter.WriteLine()

            ' The count is the highest filled evaluation-point index, written with no padding.
            objWriter.WriteLine("XYOUT    " + Format(NumEPoints, "0"))  'Calculate vertical response at these points

            ' Evaluation points use the same packed layout as the load pairs: x then y, each as
            ' "00.00" with no separator.
            If EX_1.Text <> Nothing And EY_1.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(EX_1.Text), "00.00") + Format(Convert.ToDouble(EY_1.Text), "00.00"))
            'To make writing this easier we put this series of if statements here
            If EX_2.Text <> Nothing And EY_2.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(EX_2.Text), "00.00") + Format(Convert.ToDouble(EY_2.Text), "00.00"))
            If EX_3.Text <> Nothing And EY_3.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(EX_3.Text), "00.00") + Format(Convert.ToDouble(EY_3.Text), "00.00"))
            If EX_4.Text <> Nothing And EY_4.Text <> Nothing Then objWriter.WriteLine(Format(Convert.ToDouble(EX_4.Text), "00.00") + Format(Convert.ToDouble(EY_4.Text), "00.00"))
            If EX_5.Text <> Nothing And EY_5.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(EX_5.Text), "00.00") + Format(Convert.ToDouble(EY_5.Text), "00.00"))
            If EX_6.Text <> Nothing And EY_6.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(EX_6.Text), "00.00") + Format(Convert.ToDouble(EY_6.Text), "00.00"))
            objWriter.WriteLine()

            'Write the elevations
            objWriter.WriteLine("ZOUT    " + Format(NumberOfLayers, "00"))  'Define the vertical Coordinates

            ' Depth restarts at the surface in every season block, so depths from an earlier
            ' season never carry over.
            ThickCoord = 0

            ' The second name box is column 1 of the grid and LAYER 1 in the deck. The first name
            ' box is never written in this method.
            If L2NameTxt.Text <> Nothing Then

                'lyr 1 defines
                'Clear spot for error message
                layers(0, 1).Message = SRowstring
                ' Row index and Season value agree: 1 spring, 2 summer, 3 fall, 4 winter. Row 0
                ' holds only the per-layer messages.
                layers(1, 1).Season = 1
                layers(1, 1).Description = L2NameTxt.Text
                layers(1, 1).Thickness = Convert.ToDouble(L2ThickTxt.Text)
                layers(1, 1).Poissons = Convert.ToDouble(L2SprPTxt.Text)
                ' The bound check box decides whether the three asphalt values are read and which
                ' critical depth is picked. For an unbound layer, ACair, ACasphalt and ACdensity
                ' keep whatever they held before.
                layers(1, 1).BoundLayer = TAI2CkBx.Checked
                If layers(1, 1).BoundLayer = True Then
                    layers(1, 1).ACair = Convert.ToDouble(A2AirTxt.Text)
                    layers(1, 1).ACasphalt = Convert.ToDouble(A2AspTxt.Text)
                    layers(1, 1).ACdensity = Convert.ToDouble(A2DenTxt.Text)
                End If
                ' The box value is multiplied by 1000 for storage, and the LAYER line below writes
                ' the same product parsed again from the box.
                layers(1, 1).Modulus = Convert.ToDouble(L2SprMTxt.Text) * 1000 'Entered as MSI
                ' ErrorMessage is 0.01 below the layer top (depth plus 0.01). It is the depth used
                ' for an unbound layer.
                ErrorMessage = ThickCoord + 0.01
                ' LayerBottom is 0.01 above the layer bottom and is used for a bound layer. A
                ' layer thinner than 0.02 puts it above the top-side depth.
                LayerBottom = ThickCoord + Convert.ToDouble(L2ThickTxt.Text) - 0.01
                ' Worked case: thicknesses 4 (bound) then 8 (unbound). The first layer writes
                ' 03.99 and ThickCoord becomes 4; the second writes 04.01 and ThickCoord becomes
                ' 12. The ZOUT data line reads "03.9904.01", and the same numbers go into
                ' CriticalZcoordinate.
                If layers(1, 1).BoundLayer = True Then
                    objWriter.Write(Format(LayerBottom, "00.00"))
                    layers(1, 1).CriticalZcoordinate = LayerBottom
                Else
                    objWriter.Write(Format(ErrorMessage, "00.00"))
                    layers(1, 1).CriticalZcoordinate = ErrorMessage
                End If
                ' Advancing by the full thickness makes the next layer's top equal to this layer's
                ' bottom.
                ThickCoord = ThickCoord + Convert.ToDouble(L2ThickTxt.Text)
            End If

            ' Third name box, column 2 of the grid. It follows the same pick between top-side and
            ' bottom-side depth, measured from the depth reached so far.
            If L3NameTxt.Text <> Nothing Then

                'Clear spot for error message
                layers(0, 2).Message = SRowstring

                ' Spring row again; the thickness and bound settings come from boxes shared by all
                ' seasons, and only the modulus and Poisson boxes are seasonal.
                layers(1, 2).Season = 1
                layers(1, 2).Description = L3NameTxt.Text
                layers(1, 2).Thickness = Convert.ToDouble(L3ThickTxt.Text)
                layers(1, 2).Poissons = Convert.ToDouble(L3SprPTxt.Text)
                ' Uses the third layer's own bound check box and asphalt boxes.
                layers(1, 2).BoundLayer = TAI3CkBx.Checked
                If layers(1, 2).BoundLayer = True Then
                    layers(1, 2).ACair = Convert.ToDouble(A3AirTxt.Text)
                    layers(1, 2).ACasphalt = Convert.ToDouble(A3AspTxt.Text)
                    layers(1, 2).ACdensity = Convert.ToDouble(A3DenTxt.Text)
                End If
                ' For example, 50 in the box is stored as 50000.
                layers(1, 2).Modulus = Convert.ToDouble(L3SprMTxt.Text) * 1000 'Entered as MSI
                ' Depth just under this layer's top, which equals the accumulated thickness of the
                ' layers above it.
                ErrorMessage = ThickCoord + 0.01
                LayerBottom = ThickCoord + Convert.ToDouble(L3ThickTxt.Text) - 0.01
                If layers(1, 2).BoundLayer = True Then
                    objWriter.Write(Format(LayerBottom, "00.00"))
                    layers(1, 2).CriticalZcoordinate = LayerBottom
                Else
                    objWriter.Write(Format(ErrorMessage, "00.00"))
                    layers(1, 2).CriticalZcoordinate = ErrorMessage
                End If
                ' After this step ThickCoord equals the combined thickness of the second and third
                ' boxes, when both are filled.
                ThickCoord = ThickCoord + Convert.ToDouble(L3ThickTxt.Text)
            End If

            ' Fourth name box, column 3 of the grid, with its own bound check box.
            If L4NameTxt.Text <> Nothing Then

                'Clear spot for error message
                layers(0, 3).Message = SRowstring

                ' Season 1 again; each season fills only its own row, so rows of unchecked seasons
                ' keep their earlier contents.
                layers(1, 3).Season = 1
                layers(1, 3).Description = L4NameTxt.Text
                layers(1, 3).Thickness = Convert.ToDouble(L4ThickTxt.Text)
                layers(1, 3).Poissons = Convert.ToDouble(L4SprPTxt.Text)
                layers(1, 3).BoundLayer = TAI4CkBx.Checked
                If layers(1, 3).BoundLayer = True Then
                    layers(1, 3).ACair = Convert.ToDouble(A4AirTxt.Text)
                    layers(1, 3).ACasphalt = Convert.ToDouble(A4AspTxt.Text)
                    layers(1, 3).ACdensity = Convert.ToDouble(A4DenTxt.Text)
                End If
                ' Modulus scaled by 1000, as for the layers above.
                layers(1, 3).Modulus = Convert.ToDouble(L4SprMTxt.Text) * 1000 'Entered as MSI
                ErrorMessage = ThickCoord + 0.01
                LayerBottom = ThickCoord + Convert.ToDouble(L4ThickTxt.Text) - 0.01
                ' A bound fourth layer is measured near its bottom, an unbound one near its top.
                If layers(1, 3).BoundLayer = True Then
                    objWriter.Write(Format(LayerBottom, "00.00"))
                    layers(1, 3).CriticalZcoordinate = LayerBottom
                Else
                    objWriter.Write(Format(ErrorMessage, "00.00"))
                    layers(1, 3).CriticalZcoordinate = ErrorMessage
                End If
                ' The depth now covers the second to fourth boxes.
                ThickCoord = ThickCoord + Convert.ToDouble(L4ThickTxt.Text)
            End If
            ' Fifth name box, column 4. It has no bound check box: BoundLayer is forced False and
            ' no asphalt values are read, so its depth is always 0.01 below its top.
            If L5NameTxt.Text <> Nothing Then

                'Clear spot for error message
                layers(0, 4).Message = SRowstring

                layers(1, 4).Season = 1
                layers(1, 4).Description = L5NameTxt.Text
                layers(1, 4).Thickness = Convert.ToDouble(L5ThickTxt.Text)
                layers(1, 4).Poissons = Convert.ToDouble(L5SprPTxt.Text)
                ' Because this is False, the bound branch below is never taken for this layer.
                layers(1, 4).BoundLayer = False
                ' Modulus scaled by 1000, as for the other layers.
                layers(1, 4).Modulus = Convert.ToDouble(L5SprMTxt.Text) * 1000 'Entered as MSI
                ErrorMessage = ThickCoord + 0.01
                ' Computed for symmetry with the other layers, but this layer always takes the
                ' top-side depth.
                LayerBottom = ThickCoord + Convert.ToDouble(L5ThickTxt.Text) - 0.01
                If layers(1, 4).BoundLayer = True Then
                    objWriter.Write(Format(LayerBottom, "00.00"))
                    layers(1, 4).CriticalZcoordinate = LayerBottom
                Else
                    objWriter.Write(Format(ErrorMessage, "00.00"))
                    layers(1, 4).CriticalZcoordinate = ErrorMessage
                End If
                ' The final sum is the total thickness of all written layers; only its effect on
                ' the depths is used.
                ThickCoord = ThickCoord + Convert.ToDouble(L5ThickTxt.Text)
            End If
            ' Ends the packed depth line, which has one field for each written layer.
            objWriter.WriteLine()
            ' The layer count here matches the one on the ZOUT line, but without the zero padding.
            objWriter.WriteLine("NLAY     " + Format(NumberOfLayers, "0"))
            If L2NameTxt.Text <> Nothing Then
                ' FF is appended only to the LAYER line whose number equals NumberOfLayers and
                ' whose thickness is nonzero, so it marks the last counted layer. VB's And
                ' evaluates both sides, so the thickness text is parsed even when the count does
                ' not match.
                If NumberOfLayers = 1 And Convert.ToDouble(L2ThickTxt.Text) <> 0 Then
                    Dim InterThick As Double = Convert.ToDouble(L2ThickTxt.Text)
                    ' Layout: "LAYER    1 ", the modulus times 1000 rounded and padded to eight
                    ' digits, a literal period, the thickness as "00.00", a space, and Poisson's
                    ' ratio as "0.00". For example, 350, 4 and 0.35 give the fields "00350000",
                    ' "04.00" and "0.35".
                    objWriter.WriteLine("LAYER    " + CStr(1) + " " +
                                        Format(Convert.ToDouble(L2SprMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                                Format(Convert.ToDouble(L2SprPTxt.Text), "0.00") + "FF")
                Else

                    ' Same fields as above without the FF suffix; used when this is not the last
                    ' counted layer or its thickness is zero.
                    Dim InterThick As Double = Convert.ToDouble(L2ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(1) + " " +
                                        Format(Convert.ToDouble(L2SprMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                                Format(Convert.ToDouble(L2SprPTxt.Text), "0.00"))
                End If
            End If
            ' Third box becomes LAYER 2. It gets FF when the count is 2.
            If L3NameTxt.Text <> Nothing Then
                ' The count is 2 only when the third box is the highest filled name counted, for
                ' example with TheTopIndex 1 and names in boxes 1 to 3.
                If NumberOfLayers = 2 And Convert.ToDouble(L3ThickTxt.Text) <> 0 Then
                    Dim InterThick As Double = Convert.ToDouble(L3ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(2) + " " +
                                        Format(Convert.ToDouble(L3SprMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                            Format(Convert.ToDouble(L3SprPTxt.Text), "0.00") + "FF")
                Else

                    ' Ordinary LAYER 2 line for the spring modulus and Poisson boxes.
                    Dim InterThick As Double = Convert.ToDouble(L3ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(2) + " " +
                                        Format(Convert.ToDouble(L3SprMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                            Format(Convert.ToDouble(L3SprPTxt.Text), "0.00"))

                End If
            End If
            ' Fourth box becomes LAYER 3 and gets FF when the count is 3.
            If L4NameTxt.Text <> Nothing Then
                If NumberOfLayers = 3 And Convert.ToDouble(L4ThickTxt.Text) <> 0 Then
                    Dim InterThick As Double = Convert.ToDouble(L4ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(3) + " " +
                                        Format(Convert.ToDouble(L4SprMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                            Format(Convert.ToDouble(L4SprPTxt.Text), "0.00") + "FF")
                Else
                    ' Without the suffix, the line has the same fields as the other LAYER lines.
                    Dim InterThick As Double = Convert.ToDouble(L4ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(3) + " " +
                                        Format(Convert.ToDouble(L4SprMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                            Format(Convert.ToDouble(L4SprPTxt.Text), "0.00"))
                End If
            End If

            ' Fifth box becomes LAYER 4, and with TheTopIndex 1 and all five names filled it is
            ' the line that gets FF.
            If L5NameTxt.Text <> Nothing Then
                If NumberOfLayers = 4 And Convert.ToDouble(L5ThickTxt.Text) <> 0 Then
                    Dim InterThick As Double = Convert.ToDouble(L5ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(4) + " " +
                                        Format(Convert.ToDouble(L5SprMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                            Format(Convert.ToDouble(L5SprPTxt.Text), "0.00") + "FF")
                Else
                    ' Same fields as the other LAYER lines, written on a single source line.
                    Dim InterThick As Double = Convert.ToDouble(L5ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(4) + " " + Format(Convert.ToDouble(L5SprMTxt.Text) * 1000, "00000000.") + "." + Format(InterThick, "00.00") + " " + Format(Convert.ToDouble(L5SprPTxt.Text), "0.00"))
                End If
            End If
            ' Marks spring as written. AUsedSeason is overwritten by each later checked season, so
            ' it ends at the last one.
            RunNumber = 1
            AUsedSeason = 1

        End If
        ' Summer block: same layout as spring, but reads the Sum modulus and Poisson boxes and
        ' fills row 2.
        Dim PSummerSet As Boolean = PSummerCheckBox.Checked
        If PSummerSet = True Then
            ' Same header as every other block.
            objWriter.WriteLine("PROBLEM  1    1")          'Problem 1
            ' The title uses the summer percentage box and the word Summer, followed by the
            ' current date and time.
            objWriter.WriteLine(SummerPTxt.Text + "% " + "Summer " + Now)   'Problem name and identifier
            ' The load and pressure are parsed from their boxes again, so the values match the
            ' spring block unless the boxes change.
            objWriter.WriteLine("LOADS    " + CStr(LoadsOutput) + " " + Format(Convert.ToDouble(TireLoadTxt.Text), "000000.0") + " " + Format(Convert.ToDouble(TirePressureTxt.Text), "000.0"))
            'Line is number of loads, load, pressure
            If LX_1.Text <> Nothing And LY_1.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(LX_1.Text), "00.00") + Format(Convert.ToDouble(LY_1.Text), "00.00"))
            ' Load pairs are repeated per block, packed as "00.00" x then y.
            If LX_2.Text <> Nothing And LY_2.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(LX_2.Text), "00.00") + Format(Convert.ToDouble(LY_2.Text), "00.00"))
            If LX_3.Text <> Nothing And LY_3.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(LX_3.Text), "00.00") + Format(Convert.ToDouble(LY_3.Text), "00.00"))
            If LX_4.Text <> Nothing And LY_4.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(LX_4.Text), "00.00") + Format(Convert.ToDouble(LY_4.Text), "00.00"))
            If LX_5.Text <> Nothing And LY_5.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(LX_5.Text), "00.00") + Format(Convert.ToDouble(LY_5.Text), "00.00"))
            If LX_6.Text <> Nothing And LY_6.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(LX_6.Text), "00.00") + Format(Convert.ToDouble(LY_6.Text), "00.00"))
            ' Ends the line of load coordinates for summer.
            objWriter.WriteLine()

            'XYOUT line is number of points for emperical equations, or how many points we want the calcs for
            objWriter.WriteLine("XYOUT    " + Format(NumEPoints, "0"))  'Calculate vertical response at these points

            ' Evaluation points packed the same way as in the spring block.
            If EX_1.Text <> Nothing And EY_1.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(EX_1.Text), "00.00") + Format(Convert.ToDouble(EY_1.Text), "00.00"))
            If EX_2.Text <> Nothing And EY_2.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(EX_2.Text), "00.00") + Format(Convert.ToDouble(EY_2.Text), "00.00"))
            If EX_3.Text <> Nothing And EY_3.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(EX_3.Text), "00.00") + Format(Convert.ToDouble(EY_3.Text), "00.00"))
            If EX_4.Text <> Nothing And EY_4.Text <> Nothing Then objWriter.WriteLine(Format(Convert.ToDouble(EX_4.Text), "00.00") + Format(Convert.ToDouble(EY_4.Text), "00.00"))
            If EX_5.Text <> Nothing And EY_5.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(EX_5.Text), "00.00") + Format(Convert.ToDouble(EY_5.Text), "00.00"))
            If EX_6.Text <> Nothing And EY_6.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(EX_6.Text), "00.00") + Format(Convert.ToDouble(EY_6.Text), "00.00"))

            ' Ends the summer evaluation-point output.
            objWriter.WriteLine()

            'Write the elevations
            objWriter.WriteLine("ZOUT    " + Format(NumberOfLayers, "00"))  'Define the vertical Coordinates
            ' Summer depths restart at zero.
            ThickCoord = 0

            ' Second box, column 1, now in the summer row.
            If L2NameTxt.Text <> Nothing Then

                'Clear spot for error message
                layers(0, 1).Message = SRowstring
                ' Row 2 is summer; the spring row 1 filled above stays as it is.
                layers(2, 1).Season = 2
                layers(2, 1).Description = L2NameTxt.Text
                layers(2, 1).Thickness = Convert.ToDouble(L2ThickTxt.Text)
                ' Poisson's ratio comes from the summer box for this layer.
                layers(2, 1).Poissons = Convert.ToDouble(L2SumPTxt.Text)
                ' The bound flag and asphalt values come from the same shared boxes as in spring,
                ' so only the seasonal properties differ between rows.
                layers(2, 1).BoundLayer = TAI2CkBx.Checked
                If layers(2, 1).BoundLayer = True Then
                    layers(2, 1).ACair = Convert.ToDouble(A2AirTxt.Text)
                    layers(2, 1).ACasphalt = Convert.ToDouble(A2AspTxt.Text)
                    layers(2, 1).ACdensity = Convert.ToDouble(A2DenTxt.Text)
                End If
                ' Summer modulus, scaled by 1000 like the spring one.
                layers(2, 1).Modulus = Convert.ToDouble(L2SumMTxt.Text) * 1000 'Entered as MSI
                ' The depths depend only on the shared thickness boxes, so they repeat the spring
                ' values exactly.
                ErrorMessage = ThickCoord + 0.01
                LayerBottom = ThickCoord + Convert.ToDouble(L2ThickTxt.Text) - 0.01
                If layers(2, 1).BoundLayer = True Then
                    objWriter.Write(Format(LayerBottom, "00.00"))
                    layers(2, 1).CriticalZcoordinate = LayerBottom
                Else
                    objWriter.Write(Format(ErrorMessage, "00.00"))
                    layers(2, 1).CriticalZcoordinate = ErrorMessage
                End If
                ' Advance past this layer for the next box.
                ThickCoord = ThickCoord + Convert.ToDouble(L2ThickTxt.Text)
            End If

            ' Third box, column 2, summer row.
            If L3NameTxt.Text <> Nothing Then

                'Clear spot for error message
                layers(0, 2).Message = SRowstring
                ' Season value 2 matches row index 2.
                layers(2, 2).Season = 2
                layers(2, 2).Description = L3NameTxt.Text
                layers(2, 2).Thickness = Convert.ToDouble(L3ThickTxt.Text)
                ' Poisson's ratio comes from the summer box for this layer.
                layers(2, 2).Poissons = Convert.ToDouble(L3SumPTxt.Text)
                layers(2, 2).BoundLayer = TAI3CkBx.Checked
                If layers(2, 2).BoundLayer = True Then
                    layers(2, 2).ACair = Convert.ToDouble(A3AirTxt.Text)
                    layers(2, 2).ACasphalt = Convert.ToDouble(A3AspTxt.Text)
                    layers(2, 2).ACdensity = Convert.ToDouble(A3DenTxt.Text)
                End If
                ' Summer modulus for the third box.
                layers(2, 2).Modulus = Convert.ToDouble(L3SumMTxt.Text) * 1000 'Entered as MSI
                ErrorMessage = ThickCoord + 0.01
                LayerBottom = ThickCoord + Convert.ToDouble(L3ThickTxt.Text) - 0.01
                ' Same depth choice as in spring: bottom side if bound, top side if not.
                If layers(2, 2).BoundLayer = True Then
                    objWriter.Write(Format(LayerBottom, "00.00"))
                    layers(2, 2).CriticalZcoordinate = LayerBottom
                Else
                    objWriter.Write(Format(ErrorMessage, "00.00"))
                    layers(2, 2).CriticalZcoordinate = ErrorMessage
                End If
                ' The running depth now covers the second and third boxes.
                ThickCoord = ThickCoord + Convert.ToDouble(L3ThickTxt.Text)
            End If

            ' Fourth box, column 3, summer row.
            If L4NameTxt.Text <> Nothing Then

                'Clear spot for error message
                layers(0, 3).Message = SRowstring

                layers(2, 3).Season = 2
                layers(2, 3).Description = L4NameTxt.Text
                layers(2, 3).Thickness = Convert.ToDouble(L4ThickTxt.Text)
                ' Poisson's ratio comes from the summer box for this layer.
                layers(2, 3).Poissons = Convert.ToDouble(L4SumPTxt.Text)
                layers(2, 3).BoundLayer = TAI4CkBx.Checked
                If layers(2, 3).BoundLayer = True Then
                    layers(2, 3).ACair = Convert.ToDouble(A4AirTxt.Text)
                    layers(2, 3).ACasphalt = Convert.ToDouble(A4AspTxt.Text)
                    layers(2, 3).ACdensity = Convert.ToDouble(A4DenTxt.Text)
                End If
                ' Summer modulus for the fourth box.
                layers(2, 3).Modulus = Convert.ToDouble(L4SumMTxt.Text) * 1000 'Entered as MSI
                ErrorMessage = ThickCoord + 0.01
                LayerBottom = ThickCoord + Convert.ToDouble(L4ThickTxt.Text) - 0.01

                ' Bound choice comes from TAI4CkBx, as in every season.
                If layers(2, 3).BoundLayer = True Then
                    objWriter.Write(Format(LayerBottom, "00.00"))
                    layers(2, 3).CriticalZcoordinate = LayerBottom
                Else
                    objWriter.Write(Format(ErrorMessage, "00.00"))
                    layers(2, 3).CriticalZcoordinate = ErrorMessage
                End If
                ' The depth now covers three layers.
                ThickCoord = ThickCoord + Convert.ToDouble(L4ThickTxt.Text)

            End If
            ' Fifth box, column 4, summer row; always unbound, as in spring.
            If L5NameTxt.Text <> Nothing Then
                'Clear spot for error message
                layers(0, 4).Message = SRowstring

                ' Season 2 is recorded for the lowest layer.
                layers(2, 4).Season = 2
                layers(2, 4).Description = L5NameTxt.Text
                layers(2, 4).Thickness = Convert.ToDouble(L5ThickTxt.Text)
                layers(2, 4).Poissons = Convert.ToDouble(L5SumPTxt.Text)
                ' Forced unbound, so ACair and the other asphalt fields are left untouched in this
                ' cell.
                layers(2, 4).BoundLayer = False
                ' Summer modulus for the fifth box.
                layers(2, 4).Modulus = Convert.ToDouble(L5SumMTxt.Text) * 1000 'Entered as MSI
                ErrorMessage = ThickCoord + 0.01
                ' Unused by the branch that follows, because BoundLayer is False.
                LayerBottom = ThickCoord + Convert.ToDouble(L5ThickTxt.Text) - 0.01
                If layers(2, 4).BoundLayer = True Then
                    objWriter.Write(Format(LayerBottom, "00.00"))
                    layers(2, 4).CriticalZcoordinate = LayerBottom
                Else
                    objWriter.Write(Format(ErrorMessage, "00.00"))
                    layers(2, 4).CriticalZcoordinate = ErrorMessage
                End If
                ' The final depth equals the total thickness written.
                ThickCoord = ThickCoord + Convert.ToDouble(L5ThickTxt.Text)
            End If
            ' Ends the summer depth line.
            objWriter.WriteLine()

            ' NLAY carries the same count as in spring.
            objWriter.WriteLine("NLAY     " + Format(NumberOfLayers, "0"))
            If L2NameTxt.Text <> Nothing Then
                ' FF rule as before: the LAYER number equals the count and the thickness is
                ' nonzero.
                If NumberOfLayers = 1 And Convert.ToDouble(L2ThickTxt.Text) <> 0 Then
                    Dim InterThick As Double = Convert.ToDouble(L2ThickTxt.Text)
                    ' LAYER 1 with the summer modulus times 1000 and the summer Poisson's ratio.
                    objWriter.WriteLine("LAYER    " + CStr(1) + " " +
                                        Format(Convert.ToDouble(L2SumMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                                Format(Convert.ToDouble(L2SumPTxt.Text), "0.00") + "FF")
                Else

                    ' Without the suffix, this line has the same fields.
                    Dim InterThick As Double = Convert.ToDouble(L2ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(1) + " " +
                                        Format(Convert.ToDouble(L2SumMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                                Format(Convert.ToDouble(L2SumPTxt.Text), "0.00"))
                End If

            End If
            ' Third box becomes LAYER 2 in summer.
            If L3NameTxt.Text <> Nothing Then
                If NumberOfLayers = 2 And Convert.ToDouble(L3ThickTxt.Text) <> 0 Then

                    ' The thickness is the shared value used for every season.
                    Dim InterThick As Double = Convert.ToDouble(L3ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(2) + " " +
                                        Format(Convert.ToDouble(L3SumMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                            Format(Convert.ToDouble(L3SumPTxt.Text), "0.00") + "FF")


                Else
                    ' Plain LAYER 2 line for summer.
                    Dim InterThick As Double = Convert.ToDouble(L3ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(2) + " " +
                                        Format(Convert.ToDouble(L3SumMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                            Format(Convert.ToDouble(L3SumPTxt.Text), "0.00"))

                End If

            End If
            ' Fourth box becomes LAYER 3 in summer.
            If L4NameTxt.Text <> Nothing Then
                If NumberOfLayers = 3 And Convert.ToDouble(L4ThickTxt.Text) <> 0 Then
                    Dim InterThick As Double = Convert.ToDouble(L4ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(3) + " " +
                                        Format(Convert.ToDouble(L4SumMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                            Format(Convert.ToDouble(L4SumPTxt.Text), "0.00") + "FF")
                Else

                    ' Plain LAYER 3 line for summer.
                    Dim InterThick As Double = Convert.ToDouble(L4ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(3) + " " +
                                        Format(Convert.ToDouble(L4SumMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                            Format(Convert.ToDouble(L4SumPTxt.Text), "0.00"))

                End If

            End If
            ' Fifth box becomes LAYER 4 in summer.
            If L5NameTxt.Text <> Nothing Then
                ' Gets FF when the count is 4 and the thickness is nonzero.
                If NumberOfLayers = 4 And Convert.ToDouble(L5ThickTxt.Text) <> 0 Then
                    Dim InterThick As Double = Convert.ToDouble(L5ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(4) + " " +
                                        Format(Convert.ToDouble(L5SumMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                                  Format(Convert.ToDouble(L5SumPTxt.Text), "0.00") + "FF")
                Else
                    ' Plain LAYER 4 line for summer.
                    Dim InterThick As Double = Convert.ToDouble(L5ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(4) + " " +
                                        Format(Convert.ToDouble(L5SumMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                                        Format(Convert.ToDouble(L5SumPTxt.Text), "0.00"))

                End If

            End If
            ' Marks summer as written and moves AUsedSeason to 2.
            SummerML = 1
            AUsedSeason = 2


        End If
        ' Fall block: reads the Fall modulus and Poisson boxes and fills row 3.
        Dim PFallSet As Boolean = PFallCheckBox.Checked
        If PFallSet = True Then
            ' Same header as every other block.
            objWriter.WriteLine("PROBLEM  1    1")          'Problem 1
            ' The title uses the fall percentage box and the word Fall.
            objWriter.WriteLine(FallPTxt.Text + "% " + "Fall " + Now)   'Problem name and identifier
            ' LOADS line with the same count, load and pressure as the other blocks.
            objWriter.WriteLine("LOADS    " + CStr(LoadsOutput) + " " + Format(Convert.ToDouble(TireLoadTxt.Text), "000000.0") + " " + Format(Convert.ToDouble(TirePressureTxt.Text), "000.0"))
            'Line is number of loads, load, pressure
            If LX_1.Text <> Nothing And LY_1.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(LX_1.Text), "00.00") + Format(Convert.ToDouble(LY_1.Text), "00.00"))
            ' Load pairs packed as before.
            If LX_2.Text <> Nothing And LY_2.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(LX_2.Text), "00.00") + Format(Convert.ToDouble(LY_2.Text), "00.00"))
            If LX_3.Text <> Nothing And LY_3.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(LX_3.Text), "00.00") + Format(Convert.ToDouble(LY_3.Text), "00.00"))
            If LX_4.Text <> Nothing And LY_4.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(LX_4.Text), "00.00") + Format(Convert.ToDouble(LY_4.Text), "00.00"))
            If LX_5.Text <> Nothing And LY_5.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(LX_5.Text), "00.00") + Format(Convert.ToDouble(LY_5.Text), "00.00"))
            If LX_6.Text <> Nothing And LY_6.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(LX_6.Text), "00.00") + Format(Convert.ToDouble(LY_6.Text), "00.00"))
            ' Ends the fall load line.
            objWriter.WriteLine()

            'XYOUT line is number of points for emperical equations, or how many points we want the calcs for
            objWriter.WriteLine("XYOUT    " + Format(NumEPoints, "0"))  'Calculate vertical response at these points
            ' Evaluation points packed as before.
            If EX_1.Text <> Nothing And EY_1.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(EX_1.Text), "00.00") + Format(Convert.ToDouble(EY_1.Text), "00.00"))
            If EX_2.Text <> Nothing And EY_2.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(EX_2.Text), "00.00") + Format(Convert.ToDouble(EY_2.Text), "00.00"))
            If EX_3.Text <> Nothing And EY_3.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(EX_3.Text), "00.00") + Format(Convert.ToDouble(EY_3.Text), "00.00"))
            If EX_4.Text <> Nothing And EY_4.Text <> Nothing Then objWriter.WriteLine(Format(Convert.ToDouble(EX_4.Text), "00.00") + Format(Convert.ToDouble(EY_4.Text), "00.00"))
            If EX_5.Text <> Nothing And EY_5.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(EX_5.Text), "00.00") + Format(Convert.ToDouble(EY_5.Text), "00.00"))
            If EX_6.Text <> Nothing And EY_6.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(EX_6.Text), "00.00") + Format(Convert.ToDouble(EY_6.Text), "00.00"))
            ' Ends the fall evaluation-point output.
            objWriter.WriteLine()
            'Write the elevations
            objWriter.WriteLine("ZOUT    " + Format(NumberOfLayers, "00"))  'Define the vertical Coordinates

            ' Fall depths restart at zero.
            ThickCoord = 0

            ' Second box, column 1, fall row.
            If L2NameTxt.Text <> Nothing Then

                'Clear spot for error message
                layers(0, 1).Message = SRowstring
                ' Row 3 and Season 3 mark fall.
                layers(3, 1).Season = 3
                layers(3, 1).Description = L2NameTxt.Text
                layers(3, 1).Thickness = Convert.ToDouble(L2ThickTxt.Text)
                ' Poisson's ratio comes from the fall box for this layer.
                layers(3, 1).Poissons = Convert.ToDouble(L2FallPTxt.Text)
                ' The bound flag is shared with the other seasons.
                layers(3, 1).BoundLayer = TAI2CkBx.Checked
                If layers(3, 1).BoundLayer = True Then
                    layers(3, 1).ACair = Convert.ToDouble(A2AirTxt.Text)
                    layers(3, 1).ACasphalt = Convert.ToDouble(A2AspTxt.Text)
                    layers(3, 1).ACdensity = Convert.ToDouble(A2DenTxt.Text)
                End If
                ' Fall modulus times 1000.
                layers(3, 1).Modulus = Convert.ToDouble(L2FallMTxt.Text) * 1000 'Entered as MSI
                ErrorMessage = ThickCoord + 0.01
                LayerBottom = ThickCoord + Convert.ToDouble(L2ThickTxt.Text) - 0.01
                ' Depth choice as in the other seasons.
                If layers(3, 1).BoundLayer = True Then
                    objWriter.Write(Format(LayerBottom, "00.00"))
                    layers(3, 1).CriticalZcoordinate = LayerBottom
                Else
                    objWriter.Write(Format(ErrorMessage, "00.00"))
                    layers(3, 1).CriticalZcoordinate = ErrorMessage
                End If
                ' Advance the running depth.
                ThickCoord = ThickCoord + Convert.ToDouble(L2ThickTxt.Text)
            End If

            ' Third box, column 2, fall row.
            If L3NameTxt.Text <> Nothing Then

                'Clear spot for error message
                layers(0, 2).Message = SRowstring
                ' Season 3 is recorded.
                layers(3, 2).Season = 3
                layers(3, 2).Description = L3NameTxt.Text
                layers(3, 2).Thickness = Convert.ToDouble(L3ThickTxt.Text)
                ' Poisson's ratio comes from the fall box for this layer.
                layers(3, 2).Poissons = Convert.ToDouble(L3FallPTxt.Text)
                layers(3, 2).BoundLayer = TAI3CkBx.Checked
                If layers(3, 2).BoundLayer = True Then
                    layers(3, 2).ACair = Convert.ToDouble(A3AirTxt.Text)
                    layers(3, 2).ACasphalt = Convert.ToDouble(A3AspTxt.Text)
                    layers(3, 2).ACdensity = Convert.ToDouble(A3DenTxt.Text)
                End If
                ' Fall modulus for the third box.
                layers(3, 2).Modulus = Convert.ToDouble(L3FallMTxt.Text) * 1000 'Entered as MSI
                ErrorMessage = ThickCoord + 0.01
                LayerBottom = ThickCoord + Convert.ToDouble(L3ThickTxt.Text) - 0.01
                If layers(3, 2).BoundLayer = True Then
                    objWriter.Write(Format(LayerBottom, "00.00"))
                    layers(3, 2).CriticalZcoordinate = LayerBottom
                Else
                    objWriter.Write(Format(ErrorMessage, "00.00"))
                    layers(3, 2).CriticalZcoordinate = ErrorMessage
                End If
                ' The depth now covers two layers.
                ThickCoord = ThickCoord + Convert.ToDouble(L3ThickTxt.Text)
            End If

            ' Fourth box, column 3, fall row.
            If L4NameTxt.Text <> Nothing Then

                'Clear spot for error message
                layers(0, 3).Message = SRowstring

                ' Season 3 is recorded.
                layers(3, 3).Season = 3
                layers(3, 3).Description = L4NameTxt.Text
                layers(3, 3).Thickness = Convert.ToDouble(L4ThickTxt.Text)
                ' Poisson's ratio comes from the fall box for this layer.
                layers(3, 3).Poissons = Convert.ToDouble(L4FallPTxt.Text)
                layers(3, 3).BoundLayer = TAI4CkBx.Checked
                If layers(3, 3).BoundLayer = True Then
                    layers(3, 3).ACair = Convert.ToDouble(A4AirTxt.Text)
                    layers(3, 3).ACasphalt = Convert.ToDouble(A4AspTxt.Text)
                    layers(3, 3).ACdensity = Convert.ToDouble(A4DenTxt.Text)
                End If
                ' Fall modulus for the fourth box.
                layers(3, 3).Modulus = Convert.ToDouble(L4FallMTxt.Text) * 1000 'Entered as MSI
                ErrorMessage = ThickCoord + 0.01
                LayerBottom = ThickCoord + Convert.ToDouble(L4ThickTxt.Text) - 0.01
                If layers(3, 3).BoundLayer = True Then
                    objWriter.Write(Format(LayerBottom, "00.00"))
                    layers(3, 3).CriticalZcoordinate = LayerBottom
                Else
                    objWriter.Write(Format(ErrorMessage, "00.00"))
                    layers(3, 3).CriticalZcoordinate = ErrorMessage
                End If
                ' The depth now covers three layers.
                ThickCoord = ThickCoord + Convert.ToDouble(L4ThickTxt.Text)

            End If
            ' Fifth box, column 4, fall row; always unbound.
            If L5NameTxt.Text <> Nothing Then

                'Clear spot for error message
                layers(0, 4).Message = SRowstring

                ' Season 3 is recorded.
                layers(3, 4).Season = 3
                layers(3, 4).Description = L5NameTxt.Text
                layers(3, 4).Thickness = Convert.ToDouble(L5ThickTxt.Text)
                ' Poisson's ratio comes from the fall box for this layer.
                layers(3, 4).Poissons = Convert.ToDouble(L5FallPTxt.Text)
                layers(3, 4).BoundLayer = False
                ' Fall modulus for the fifth box.
                layers(3, 4).Modulus = Convert.ToDouble(L5FallMTxt.Text) * 1000 'Entered as MSI
                ErrorMessage = ThickCoord + 0.01
                LayerBottom = ThickCoord + Convert.ToDouble(L5ThickTxt.Text) - 0.01
                If layers(3, 4).BoundLayer = True Then
                    objWriter.Write(Format(LayerBottom, "00.00"))
                    layers(3, 4).CriticalZcoordinate = LayerBottom
                Else
                    objWriter.Write(Format(ErrorMessage, "00.00"))
                    layers(3, 4).CriticalZcoordinate = ErrorMessage
                End If
                ' The final depth equals the total thickness written.
                ThickCoord = ThickCoord + Convert.ToDouble(L5ThickTxt.Text)
            End If
            ' Ends the fall depth line.
            objWriter.WriteLine()

            ' NLAY for fall, with the same count.
            objWriter.WriteLine("NLAY     " + Format(NumberOfLayers, "0"))
            If L2NameTxt.Text <> Nothing Then
                ' FF rule as in the other blocks.
                If NumberOfLayers = 1 And Convert.ToDouble(L2ThickTxt.Text) <> 0 Then
                    Dim InterThick As Double = Convert.ToDouble(L2ThickTxt.Text)
                    ' LAYER 1 with the fall modulus and Poisson's ratio.
                    objWriter.WriteLine("LAYER    " + CStr(1) + " " +
                                        Format(Convert.ToDouble(L2FallMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                                Format(Convert.ToDouble(L2FallPTxt.Text), "0.00") + "FF")
                Else

                    ' Plain LAYER 1 line for fall.
                    Dim InterThick As Double = Convert.ToDouble(L2ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(1) + " " +
                                        Format(Convert.ToDouble(L2FallMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                                Format(Convert.ToDouble(L2FallPTxt.Text), "0.00"))
                End If
            End If
            ' Third box becomes LAYER 2 in fall.
            If L3NameTxt.Text <> Nothing Then
                If NumberOfLayers = 2 And Convert.ToDouble(L3ThickTxt.Text) <> 0 Then
                    Dim InterThick As Double = Convert.ToDouble(L3ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(2) + " " +
                                        Format(Convert.ToDouble(L3FallMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                            Format(Convert.ToDouble(L3FallPTxt.Text), "0.00") + "FF")
                Else

                    ' Plain LAYER 2 line for fall.
                    Dim InterThick As Double = Convert.ToDouble(L3ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(2) + " " +
                                        Format(Convert.ToDouble(L3FallMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                            Format(Convert.ToDouble(L3FallPTxt.Text), "0.00"))
                End If
            End If
            ' Fourth box becomes LAYER 3 in fall.
            If L4NameTxt.Text <> Nothing Then
                If NumberOfLayers = 3 And Convert.ToDouble(L4ThickTxt.Text) <> 0 Then
                    Dim InterThick As Double = Convert.ToDouble(L4ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(3) + " " +
                                        Format(Convert.ToDouble(L4FallMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                            Format(Convert.ToDouble(L4FallPTxt.Text), "0.00") + "FF")
                Else

                    ' Plain LAYER 3 line for fall.
                    Dim InterThick As Double = Convert.ToDouble(L4ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(3) + " " +
                                        Format(Convert.ToDouble(L4FallMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                            Format(Convert.ToDouble(L4FallPTxt.Text), "0.00"))
                End If
            End If
            ' Fifth box becomes LAYER 4 in fall.
            If L5NameTxt.Text <> Nothing Then
                If NumberOfLayers = 4 And Convert.ToDouble(L5ThickTxt.Text) <> 0 Then
                    Dim InterThick As Double = Convert.ToDouble(L5ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(4) + " " +
                                        Format(Convert.ToDouble(L5FallMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                                  Format(Convert.ToDouble(L5FallPTxt.Text), "0.00") + "FF")
                Else
                    ' Plain LAYER 4 line for fall.
                    Dim InterThick As Double = Convert.ToDouble(L5ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(4) + " " +
                                        Format(Convert.ToDouble(L5FallMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                                        Format(Convert.ToDouble(L5FallPTxt.Text), "0.00"))
                End If
            End If
            ' Marks fall as written and moves AUsedSeason to 3.
            FallML = 1
            AUsedSeason = 3
        End If

        ' Winter block, the last one: reads the Win modulus and Poisson boxes and fills row 4.
        Dim PWinterSet As Boolean = PWinterCheckBox.Checked
        If PWinterSet = True Then
            ' Same header as every other block.
            objWriter.WriteLine("PROBLEM  1    1")          'Problem 1
            ' The title uses the winter percentage box and the word Winter.
            objWriter.WriteLine(WinterPTxt.Text + "% " + "Winter " + Now)   'Problem name and identifier
            ' LOADS line with the same count, load and pressure as the other blocks.
            objWriter.WriteLine("LOADS    " + CStr(LoadsOutput) + " " + Format(Convert.ToDouble(TireLoadTxt.Text), "000000.0") + " " + Format(Convert.ToDouble(TirePressureTxt.Text), "000.0"))
            'Line is number of loads, load, pressure
            If LX_1.Text <> Nothing And LY_1.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(LX_1.Text), "00.00") + Format(Convert.ToDouble(LY_1.Text), "00.00"))
            ' Load pairs packed as before.
            If LX_2.Text <> Nothing And LY_2.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(LX_2.Text), "00.00") + Format(Convert.ToDouble(LY_2.Text), "00.00"))
            If LX_3.Text <> Nothing And LY_3.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(LX_3.Text), "00.00") + Format(Convert.ToDouble(LY_3.Text), "00.00"))
            If LX_4.Text <> Nothing And LY_4.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(LX_4.Text), "00.00") + Format(Convert.ToDouble(LY_4.Text), "00.00"))
            If LX_5.Text <> Nothing And LY_5.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(LX_5.Text), "00.00") + Format(Convert.ToDouble(LY_5.Text), "00.00"))
            If LX_6.Text <> Nothing And LY_6.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(LX_6.Text), "00.00") + Format(Convert.ToDouble(LY_6.Text), "00.00"))
            ' Ends the winter load line.
            objWriter.WriteLine()

            'XYOUT line is number of points for emperical equations, or how many points we want the calcs for
            objWriter.WriteLine("XYOUT    " + Format(NumEPoints, "0"))  'Calculate vertical response at these points

            ' Evaluation points packed as before.
            If EX_1.Text <> Nothing And EY_1.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(EX_1.Text), "00.00") + Format(Convert.ToDouble(EY_1.Text), "00.00"))
            If EX_2.Text <> Nothing And EY_2.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(EX_2.Text), "00.00") + Format(Convert.ToDouble(EY_2.Text), "00.00"))
            If EX_3.Text <> Nothing And EY_3.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(EX_3.Text), "00.00") + Format(Convert.ToDouble(EY_3.Text), "00.00"))
            If EX_4.Text <> Nothing And EY_4.Text <> Nothing Then objWriter.WriteLine(Format(Convert.ToDouble(EX_4.Text), "00.00") + Format(Convert.ToDouble(EY_4.Text), "00.00"))
            If EX_5.Text <> Nothing And EY_5.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(EX_5.Text), "00.00") + Format(Convert.ToDouble(EY_5.Text), "00.00"))
            If EX_6.Text <> Nothing And EY_6.Text <> Nothing Then objWriter.Write(Format(Convert.ToDouble(EX_6.Text), "00.00") + Format(Convert.ToDouble(EY_6.Text), "00.00"))
            ' Ends the winter evaluation-point output.
            objWriter.WriteLine()
            'Write the elevations
            objWriter.WriteLine("ZOUT    " + Format(NumberOfLayers, "00"))  'Define the vertical Coordinates
            ' Winter depths restart at zero.
            ThickCoord = 0

            ' Second box, column 1, winter row.
            If L2NameTxt.Text <> Nothing Then
                'lyr 1 defines
                'Clear spot for error message
                layers(0, 1).Message = SRowstring
                ' Row 4 and Season 4 mark winter.
                layers(4, 1).Season = 4
                layers(4, 1).Description = L2NameTxt.Text
                layers(4, 1).Thickness = Convert.ToDouble(L2ThickTxt.Text)
                ' Poisson's ratio comes from the winter box for this layer.
                layers(4, 1).Poissons = Convert.ToDouble(L2WinPTxt.Text)
                layers(4, 1).BoundLayer = TAI2CkBx.Checked
                If layers(4, 1).BoundLayer = True Then
                    layers(4, 1).ACair = Convert.ToDouble(A2AirTxt.Text)
                    layers(4, 1).ACasphalt = Convert.ToDouble(A2AspTxt.Text)
                    layers(4, 1).ACdensity = Convert.ToDouble(A2DenTxt.Text)
                End If
                ' Winter modulus times 1000.
                layers(4, 1).Modulus = Convert.ToDouble(L2WinMTxt.Text) * 1000 'Entered as MSI
                ErrorMessage = ThickCoord + 0.01
                LayerBottom = ThickCoord + Convert.ToDouble(L2ThickTxt.Text) - 0.01
                ' Depth choice as in the other seasons.
                If layers(4, 1).BoundLayer = True Then
                    objWriter.Write(Format(LayerBottom, "00.00"))
                    layers(4, 1).CriticalZcoordinate = LayerBottom
                Else
                    objWriter.Write(Format(ErrorMessage, "00.00"))
                    layers(4, 1).CriticalZcoordinate = ErrorMessage
                End If
                ' Advance the running depth.
                ThickCoord = ThickCoord + Convert.ToDouble(L2ThickTxt.Text)
            End If

            ' Third box, column 2, winter row.
            If L3NameTxt.Text <> Nothing Then
                'Clear spot for error message
                layers(0, 2).Message = SRowstring

                ' Season 4 is recorded.
                layers(4, 2).Season = 4
                layers(4, 2).Description = L3NameTxt.Text
                layers(4, 2).Thickness = Convert.ToDouble(L3ThickTxt.Text)
                ' Poisson's ratio comes from the winter box for this layer.
                layers(4, 2).Poissons = Convert.ToDouble(L3WinPTxt.Text)
                layers(4, 2).BoundLayer = TAI3CkBx.Checked
                If layers(4, 2).BoundLayer = True Then
                    layers(4, 2).ACair = Convert.ToDouble(A3AirTxt.Text)
                    layers(4, 2).ACasphalt = Convert.ToDouble(A3AspTxt.Text)
                    layers(4, 2).ACdensity = Convert.ToDouble(A3DenTxt.Text)
                End If
                ' Winter modulus for the third box.
                layers(4, 2).Modulus = Convert.ToDouble(L3WinMTxt.Text) * 1000 'Entered as MSI
                ErrorMessage = ThickCoord + 0.01
                LayerBottom = ThickCoord + Convert.ToDouble(L3ThickTxt.Text) - 0.01
                If layers(4, 2).BoundLayer = True Then
                    objWriter.Write(Format(LayerBottom, "00.00"))
                    layers(4, 2).CriticalZcoordinate = LayerBottom
                Else
                    objWriter.Write(Format(ErrorMessage, "00.00"))
                    layers(4, 2).CriticalZcoordinate = ErrorMessage
                End If
                ' The depth now covers two layers.
                ThickCoord = ThickCoord + Convert.ToDouble(L3ThickTxt.Text)

            End If
            ' Fourth box, column 3, winter row.
            If L4NameTxt.Text <> Nothing Then
                'Clear spot for error message
                layers(0, 3).Message = SRowstring
                ' Season 4 is recorded.
                layers(4, 3).Season = 4
                layers(4, 3).Description = L4NameTxt.Text
                layers(4, 3).Thickness = Convert.ToDouble(L4ThickTxt.Text)
                ' Poisson's ratio comes from the winter box for this layer.
                layers(4, 3).Poissons = Convert.ToDouble(L4WinPTxt.Text)
                layers(4, 3).BoundLayer = TAI4CkBx.Checked
                If layers(4, 3).BoundLayer = True Then
                    layers(4, 3).ACair = Convert.ToDouble(A4AirTxt.Text)
                    layers(4, 3).ACasphalt = Convert.ToDouble(A4AspTxt.Text)
                    layers(4, 3).ACdensity = Convert.ToDouble(A4DenTxt.Text)
                End If
                ' Winter modulus for the fourth box.
                layers(4, 3).Modulus = Convert.ToDouble(L4WinMTxt.Text) * 1000 'Entered as MSI
                ErrorMessage = ThickCoord + 0.01
                LayerBottom = ThickCoord + Convert.ToDouble(L4ThickTxt.Text) - 0.01
                If layers(4, 3).BoundLayer = True Then
                    objWriter.Write(Format(LayerBottom, "00.00"))
                    layers(4, 3).CriticalZcoordinate = LayerBottom
                Else
                    objWriter.Write(Format(ErrorMessage, "00.00"))
                    layers(4, 3).CriticalZcoordinate = ErrorMessage
                End If
                ' The depth now covers three layers.
                ThickCoord = ThickCoord + Convert.ToDouble(L4ThickTxt.Text)
            End If
            ' Fifth box, column 4, winter row; always unbound.
            If L5NameTxt.Text <> Nothing Then

                'Clear spot for error message
                layers(0, 4).Message = SRowstring
                ' Season 4 is recorded.
                layers(4, 4).Season = 4
                layers(4, 4).Description = L5NameTxt.Text
                layers(4, 4).Thickness = Convert.ToDouble(L5ThickTxt.Text)
                ' Poisson's ratio comes from the winter box for this layer.
                layers(4, 4).Poissons = Convert.ToDouble(L5WinPTxt.Text)
                layers(4, 4).BoundLayer = False
                ' Winter modulus for the fifth box.
                layers(4, 4).Modulus = Convert.ToDouble(L5WinMTxt.Text) * 1000 'Entered as MSI
                ErrorMessage = ThickCoord + 0.01
                LayerBottom = ThickCoord + Convert.ToDouble(L5ThickTxt.Text) - 0.01
                If layers(4, 4).BoundLayer = True Then
                    objWriter.Write(Format(LayerBottom, "00.00"))
                    layers(4, 4).CriticalZcoordinate = LayerBottom
                Else
                    objWriter.Write(Format(ErrorMessage, "00.00"))
                    layers(4, 4).CriticalZcoordinate = ErrorMessage
                End If
                ' The final depth equals the total thickness written.
                ThickCoord = ThickCoord + Convert.ToDouble(L5ThickTxt.Text)
            End If
            ' Ends the winter depth line.
            objWriter.WriteLine()

            ' NLAY for winter, with the same count.
            objWriter.WriteLine("NLAY     " + Format(NumberOfLayers, "0"))
            If L2NameTxt.Text <> Nothing Then
                ' FF rule as in the other blocks.
                If NumberOfLayers = 1 And Convert.ToDouble(L2ThickTxt.Text) <> 0 Then
                    Dim InterThick As Double = Convert.ToDouble(L2ThickTxt.Text)
                    ' LAYER 1 with the winter modulus and Poisson's ratio.
                    objWriter.WriteLine("LAYER    " + CStr(1) + " " +
                                        Format(Convert.ToDouble(L2WinMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                                Format(Convert.ToDouble(L2WinPTxt.Text), "0.00") + "FF")
                Else

                    ' Plain LAYER 1 line for winter.
                    Dim InterThick As Double = Convert.ToDouble(L2ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(1) + " " +
                                        Format(Convert.ToDouble(L2WinMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                                Format(Convert.ToDouble(L2WinPTxt.Text), "0.00"))

                End If
            End If

            ' Third box becomes LAYER 2 in winter.
            If L3NameTxt.Text <> Nothing Then
                If NumberOfLayers = 2 And Convert.ToDouble(L3ThickTxt.Text) <> 0 Then
                    Dim InterThick As Double = Convert.ToDouble(L3ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(2) + " " +
                                        Format(Convert.ToDouble(L3WinMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                                  Format(Convert.ToDouble(L3WinPTxt.Text), "0.00") + "FF")
                Else
                    ' Plain LAYER 2 line for winter.
                    Dim InterThick As Double = Convert.ToDouble(L3ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(2) + " " +
                                        Format(Convert.ToDouble(L3WinMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                                  Format(Convert.ToDouble(L3WinPTxt.Text), "0.00"))
                End If

            End If
            ' Fourth box becomes LAYER 3 in winter.
            If L4NameTxt.Text <> Nothing Then
                If NumberOfLayers = 3 And Convert.ToDouble(L4ThickTxt.Text) <> 0 Then
                    Dim InterThick As Double = Convert.ToDouble(L4ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(3) + " " +
                                        Format(Convert.ToDouble(L4WinMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                                  Format(Convert.ToDouble(L4WinPTxt.Text), "0.00") + "FF")
                Else

                    ' Plain LAYER 3 line for winter.
                    Dim InterThick As Double = Convert.ToDouble(L4ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(3) + " " +
                                        Format(Convert.ToDouble(L4WinMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                                  Format(Convert.ToDouble(L4WinPTxt.Text), "0.00"))
                End If

            End If
            ' Fifth box becomes LAYER 4 in winter.
            If L5NameTxt.Text <> Nothing Then
                If NumberOfLayers = 4 And Convert.ToDouble(L5ThickTxt.Text) <> 0 Then
                    Dim InterThick As Double = Convert.ToDouble(L5ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(4) + " " +
                                        Format(Convert.ToDouble(L5WinMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                                  Format(Convert.ToDouble(L5WinPTxt.Text), "0.00") + "FF")
                Else
                    ' Plain LAYER 4 line for winter.
                    Dim InterThick As Double = Convert.ToDouble(L5ThickTxt.Text)
                    objWriter.WriteLine("LAYER    " + CStr(4) + " " +
                                        Format(Convert.ToDouble(L5WinMTxt.Text) * 1000, "00000000.") + "." +
                                        Format(InterThick, "00.00") + " " +
                                        Format(Convert.ToDouble(L5WinPTxt.Text), "0.00"))
                End If

            End If
            ' Marks winter as written; AUsedSeason becomes 4 whenever winter is checked.
            WinterML = 1
            AUsedSeason = 4
        End If

        ' Each flag is 1 only when its block ran, so the sum is the number of seasons written,
        ' from 0 to 4.
        MLforSeason = SummerML + FallML + WinterML + RunNumber
        ' END is written once, after all the blocks. With no season checked, the file holds only
        ' this line.
        objWriter.WriteLine("END")
        ' The resized grid replaces StructuralSection. This is needed because ReDim Preserve
        ' produced a new array, separate from the one first taken from the field.
        StructuralSection = layers
        Finally
            ' Close flushes the buffered text and releases TempIN. It runs on the error path too,
            ' so the file is never left open.
            objWriter.Close()
        End Try
        ' The return value carries no information; callers rely only on the file and the updated
        ' fields.
        Return Nothing

    End Function
End Class
