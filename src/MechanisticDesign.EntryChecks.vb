' Checks the mechanistic design form's inputs before analysis and reports the first problem in a
' message box. Each required or enabled text box is parsed as a Double, and a few values are also
' range-checked. The checks run top to bottom: traffic and season shares, tire data, load and
' evaluation locations, layer names, thicknesses and seasonal modulus/Poisson values, then asphalt
' mix properties. The four season checkboxes decide which boxes are read, and the unit option
' decides which density range applies. Besides reading the form, the check writes 0 into the
' thickness box of the highest-numbered named layer before the layer checks run.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread
Imports System.Math


Partial Public Class MechanisticDesign
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True only when it reaches the final assignment with bol_CheckDataEntryCorrect still
    ''' True. Every Exit Function below comes before that assignment, so each early exit returns the
    ''' Boolean default, False. The flag outlives the call and is cleared on every failure path, so
    ''' it agrees with the result. The parsed numbers live only in locals and are dropped on return.
    ''' Callers therefore learn only the verdict, plus the side effect on the top layer's thickness
    ''' box.
    ''' </summary>
    Public Function CheckDataEntryCorrect() As Boolean
        ' Set to True at the start so that a failure from an earlier call does not carry over into
        ' this one.
        bol_CheckDataEntryCorrect = True

        'check traffic & reliability data
        Dim dbl_AADT As Double     'AADT
        Try
            ' Example: "12,500" becomes 12500 under a culture that uses commas for grouping, while
            ' "12 cars" throws and shows the message below.
            dbl_AADT = Convert.ToDouble(AADTTxt.Text)
        Catch ex As Exception
            Windows.Forms.MessageBox.Show("AADT is not entered correctly")
            bol_CheckDataEntryCorrect = False
            Exit Function
        End Try

        ' Future ESALs are required whether or not the overlay option is on. Only the numeric form
        ' is checked, so 0 or a negative value passes.
        Dim dbl_FutureESALs As Double   'future ESALs
        Try
            dbl_FutureESALs = Convert.ToDouble(FutureESALs.Text)
        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Future ESAL is not entered correctly")
            bol_CheckDataEntryCorrect = False
            Exit Function
        End Try

        ' Past ESALs are read only when the overlay option is checked. A bad value here shows its
        ' message and clears the flag but does not exit. The checks below still run and may show
        ' more messages, and False comes back through the final assignment.
        If chkOverlay.Checked Then
            Dim dbl_PastESALs As Double    'past ESALs
            Try
                dbl_PastESALs = Convert.ToDouble(PastESALs.Text)
            Catch ex As Exception
                Windows.Forms.MessageBox.Show("Past ESAL is not entered correctly")
                bol_CheckDataEntryCorrect = False
            End Try
        End If


        ' An unchecked season keeps its Double default of 0, so it adds nothing to the total, and
        ' its text box is never read. Example: with only spring and summer checked at 60 and 40,
        ' the total is 100 and the check passes, whatever the fall box holds.
        Dim dbl_SpringP, dbl_SummerP, dbl_FallP, dbl_WinterP As Double
        Dim dbl_SeasonSum As Double     'season P
        ' The same four season checkboxes later decide which modulus and Poisson boxes each
        ' checked layer must fill. A season ticked here therefore adds two required boxes to every
        ' layer that is validated.
        If PSpringCheckBox.Checked Then
            Try
                ' For a checked season, an empty box stops the check here rather than counting as
                ' 0. Only unchecked seasons fall back to 0.
                dbl_SpringP = Convert.ToDouble(SpringPTxt.Text)
            Catch ex As Exception
                Windows.Forms.MessageBox.Show("Spring % is not entered correctly")
                bol_CheckDataEntryCorrect = False
                Exit Function
            End Try
        End If

        If PSummerCheckBox.Checked Then
            Try
                dbl_SummerP = Convert.ToDouble(SummerPTxt.Text)
            Catch ex As Exception
                Windows.Forms.MessageBox.Show("Summer % is not entered correctly")
                bol_CheckDataEntryCorrect = False
                Exit Function
            End Try
        End If

        If PFallCheckBox.Checked Then
            Try
                dbl_FallP = Convert.ToDouble(FallPTxt.Text)
            Catch ex As Exception
                Windows.Forms.MessageBox.Show("Fall % is not entered correctly")
                bol_CheckDataEntryCorrect = False
                Exit Function
            End Try
        End If

        If PWinterCheckBox.Checked Then
            Try
                dbl_WinterP = Convert.ToDouble(WinterPTxt.Text)
            Catch ex As Exception
                Windows.Forms.MessageBox.Show("Winter % is not entered correctly")
                bol_CheckDataEntryCorrect = False
                Exit Function
            End Try
        End If

        Try
            ' Only checked seasons contribute a real value. For example, four checked seasons at
            ' 25 give 100, while spring 50 and summer 40 alone give 90.
            dbl_SeasonSum = dbl_SpringP + dbl_SummerP + dbl_FallP + dbl_WinterP
        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Check season % data and try again")
            bol_CheckDataEntryCorrect = False
            Exit Function
        End Try

        ' The test allows only a tiny tolerance for Double rounding, so the shares must add to
        ' 100. For example, three seasons at 30 give 90 and fail. This failure does not exit, so
        ' the later checks still run and may show more messages before False is returned.
        If Abs(dbl_SeasonSum - 100) > 0.000000001 Then
            Windows.Forms.MessageBox.Show("The Season % numbers do not add up to 100%")
            bol_CheckDataEntryCorrect = False
        Else
        End If

        Dim dbl_TirePressure As Double  'tire pressure
        Try
            ' Tire pressure and load only have to be numeric. Zero and negative values pass, and
            ' neither is compared with the other.
            dbl_TirePressure = Convert.ToDouble(TirePressureTxt.Text)
        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Tire pressure is not entered correctly")
            bol_CheckDataEntryCorrect = False
            Exit Function
        End Try
        Dim dbl_TireLoad As Double      'Tire load
        Try
            dbl_TireLoad = Convert.ToDouble(TireLoadTxt.Text)
        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Tire load is not entered correctly.")
            bol_CheckDataEntryCorrect = False
            Exit Function
        End Try


        '============================check location data=====================================
        Dim dbl_LX1, dbl_LY1 As Double
        ' The X and Y of each load position are converted together. That is why a filled LX box
        ' below pulls the matching LY box into the check.
        Dim dbl_LX2, dbl_LY2 As Double
        Dim dbl_LX3, dbl_LY3 As Double
        Dim dbl_LX4, dbl_LY4 As Double
        Dim dbl_LX5, dbl_LY5 As Double
        Dim dbl_LX6, dbl_LY6 As Double

        ' These hold evaluation positions 2 to 6 only. Position 1's evaluation boxes are tested
        ' for presence but never converted, so there is no variable for them.
        Dim dbl_EX2 As Double
        Dim dbl_EX3 As Double
        Dim dbl_EX4 As Double
        Dim dbl_EX5 As Double
        Dim dbl_EX6 As Double

        Dim dbl_EY2 As Double
        Dim dbl_EY3 As Double
        Dim dbl_EY4 As Double
        Dim dbl_EY5 As Double
        Dim dbl_EY6 As Double

        '--------------------------------------------------------------------    
        'Analysis location #1 is mandantory. Check this first
        If LX_1.Text = Nothing Or LY_1.Text = Nothing Or EX_1.Text = Nothing Or EY_1.Text = Nothing Then
            ' Comparing a String with Nothing in VB treats Nothing as the empty string, so an
            ' empty box counts as missing. A box holding only spaces passes this presence test.
            ' LX_1 and LY_1 then fail the conversion below, but EX_1 and EY_1 are never converted.
            Windows.Forms.MessageBox.Show("You need to enter at least ONE complete pair of Load AND Evaluation locations.")
            bol_CheckDataEntryCorrect = False
            Exit Function
        Else
            ' Both coordinates share one Try, so the message names the location without saying
            ' whether X or Y was wrong.
            Try
                dbl_LX1 = Convert.ToDouble(LX_1.Text)
                dbl_LY1 = Convert.ToDouble(LY_1.Text)
            Catch ex As Exception
                Windows.Forms.MessageBox.Show("Load location #1 is not entered correctly.")
                bol_CheckDataEntryCorrect = False
                Exit Function
            End Try

            'check location #2 if it is entered
            If LX_2.Text <> Nothing Then
                ' Positions 2 to 6 are optional and keyed on the X box alone. If LX_n holds text,
                ' LY_n must also be numeric, so an empty LY_n beside a filled LX_n is reported. If
                ' LX_n is empty, this pair is skipped even when LY_n holds text.
                Try
                    dbl_LX2 = Convert.ToDouble(LX_2.Text)
                    dbl_LY2 = Convert.ToDouble(LY_2.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Load location #2 is not entered correctly.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If

            'check location #3 if it is entered
            If LX_3.Text <> Nothing Then
                Try
                    dbl_LX3 = Convert.ToDouble(LX_3.Text)
                    dbl_LY3 = Convert.ToDouble(LY_3.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Load location #3 is not entered correctly.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If

            'check location #4 if it is entered
            If LX_4.Text <> Nothing Then
                Try
                    dbl_LX4 = Convert.ToDouble(LX_4.Text)
                    dbl_LY4 = Convert.ToDouble(LY_4.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Load location #4 is not entered correctly.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If

            'check location #5 if it is entered
            If LX_5.Text <> Nothing Then
                Try
                    dbl_LX5 = Convert.ToDouble(LX_5.Text)
                    dbl_LY5 = Convert.ToDouble(LY_5.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Load location #5 is not entered correctly.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If

            'check location #6 if it is entered
            If LX_6.Text <> Nothing Then
                Try
                    dbl_LX6 = Convert.ToDouble(LX_6.Text)
                    dbl_LY6 = Convert.ToDouble(LY_6.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Load location #6 is not entered correctly.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If

            '==============================================================
            If LY_3.Text <> Nothing Then
                ' LY_3 to LY_6 are converted again here whenever they hold text, whatever their LX
                ' box holds. A Y value typed without its X, for positions 3 to 6, therefore still
                ' has to be numeric and is reported as a load-location error.
                Try
                    dbl_EX2 = Convert.ToDouble(LY_3.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Load location #3 is not entered correctly.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If

            If LY_4.Text <> Nothing Then
                Try
                    dbl_EX3 = Convert.ToDouble(LY_4.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Load location #4 is not entered correctly.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If

            If LY_5.Text <> Nothing Then
                Try
                    dbl_EX4 = Convert.ToDouble(LY_5.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Load location #5 is not entered correctly.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If

            If LY_6.Text <> Nothing Then
                Try
                    dbl_EX5 = Convert.ToDouble(LY_6.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Load location #6 is not entered correctly.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If

            '==========================================================================


            '=========
            'Evaluation depth #2 if it is entered (evaluation depth #1 is supposed to be 0)
            If EX_2.Text <> Nothing Then
                ' Each evaluation X value from 2 to 6 is optional and checked on its own. Nothing
                ' ties an evaluation position to the load position with the same number, so
                ' evaluation 4 may be filled while evaluation 3 is empty.
                Try
                    dbl_EX2 = Convert.ToDouble(EX_2.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Evaluation location #2 is not entered correctly.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If

            'evaluation depth #3 if it is entered
            If EX_3.Text <> Nothing Then
                Try
                    dbl_EX3 = Convert.ToDouble(EX_3.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Evaluation location #3 is not entered correctly.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If

            'evaluation depth #4 if it is entered
            If EX_4.Text <> Nothing Then
                Try
                    dbl_EX4 = Convert.ToDouble(EX_4.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Evaluation location #4 is not entered correctly.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If

            'evaluation depth #5 if it is entered
            If EX_5.Text <> Nothing Then
                Try
                    dbl_EX5 = Convert.ToDouble(EX_5.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Evaluation location #5 is not entered correctly.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If

            'evaluation depth #6 if it is entered
            If EX_6.Text <> Nothing Then
                Try
                    dbl_EX6 = Convert.ToDouble(EX_6.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Evaluation location #6 is not entered correctly.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If

            '=========================================================================================

            'evaluation depth #2 if it is entered (evaluation depth #1 is supposed to be 0)
            If EY_2.Text <> Nothing Then
                ' Evaluation Y values follow the same rule and are independent of the X values, so
                ' EY_n may be filled without EX_n and the other way round. The X and Y messages
                ' share the same text, so the user is not told which coordinate failed.
                Try
                    dbl_EY2 = Convert.ToDouble(EY_2.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Evaluation location #2 is not entered correctly.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If

            'evaluation depth #3 if it is entered
            If EY_3.Text <> Nothing Then
                Try
                    dbl_EY3 = Convert.ToDouble(EY_3.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Evaluation location #3 is not entered correctly.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If

            'evaluation depth #4 if it is entered
            If EY_4.Text <> Nothing Then
                Try
                    dbl_EY4 = Convert.ToDouble(EY_4.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Evaluation location #4 is not entered correctly.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If

            'evaluation depth #5 if it is entered
            If EY_5.Text <> Nothing Then
                Try
                    dbl_EY5 = Convert.ToDouble(EY_5.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Evaluation location #5 is not entered correctly.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If

            'evaluation depth #6 if it is entered
            If EY_6.Text <> Nothing Then
                Try
                    dbl_EY6 = Convert.ToDouble(EY_6.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Evaluation location #6 is not entered correctly.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If

            '=============================================================================
            'Fill the last raw and column of the layer thickness table (5 x 6 table)
            Dim int_LayerNumberTemp As Integer = 0
            ' Later assignments overwrite earlier ones, so the result is the highest-numbered
            ' named layer, not how many layers are named. For example, names in layers 1 and 3
            ' only give 3.
            If L1NameTxt.Text <> Nothing Then int_LayerNumberTemp = 1
            If L2NameTxt.Text <> Nothing Then int_LayerNumberTemp = 2
            If L3NameTxt.Text <> Nothing Then int_LayerNumberTemp = 3
            If L4NameTxt.Text <> Nothing Then int_LayerNumberTemp = 4
            If L5NameTxt.Text <> Nothing Then int_LayerNumberTemp = 5

            ' The top named layer's thickness box gets the Integer 0, which becomes the text "0"
            ' and replaces anything typed there. For example, naming layers 1 to 4 puts 0 in
            ' L4ThickTxt. This must happen before the checks below, which require or parse a
            ' thickness for that layer. Layers 1 to 3 must all be named for the check to pass, so
            ' on a passing run the zeroed box is L3, L4 or L5.
            Select Case int_LayerNumberTemp
                Case 1
                    L1ThickTxt.Text = 0
                Case 2
                    L2ThickTxt.Text = 0
                Case 3
                    L3ThickTxt.Text = 0
                Case 4
                    L4ThickTxt.Text = 0
                ' A count of 0 writes nothing. When no layer is named at all, layer #1 then stops
                ' the check for a missing name.
                Case 5
                    L5ThickTxt.Text = 0
            End Select

            '==============================================================================
            'check layer properties and reliability, etc.
            'check layer #1 
            If L1NameTxt.Text = Nothing Or L1ThickTxt.Text = Nothing Then
                ' Layers 1 to 3 each need a name and a thickness. Because of the step above, a
                ' three-layer section passes with L3ThickTxt blank on entry. With only layers 1
                ' and 2 named, the check stops at layer 3, and L2ThickTxt has already been set to
                ' 0 on the form.
                Windows.Forms.MessageBox.Show("The name and thickness for Layer #1 need to be entered.")
                bol_CheckDataEntryCorrect = False
                Exit Function
            Else
                Dim dbl_L1Thick, dbl_L1MSpring, dbl_L1PSpring, _
                dbl_L1MSummer, dbl_L1PSummer, _
                dbl_L1MFall, dbl_L1PFall, _
                dbl_L1MWinter, dbl_L1PWinter As Double

                Try
                    ' Thickness only has to be numeric, so the 0 written above passes, and so
                    ' would a negative value.
                    dbl_L1Thick = Convert.ToDouble(L1ThickTxt.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Thickness of Layer #1 is not entered correctly.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try

                'check modulus and possion ratio
                If PSpringCheckBox.Checked Then
                    ' Modulus and Poisson ratio are read only for checked seasons, and both share
                    ' one Try, so either bad box gives the same message. No range is checked, so a
                    ' Poisson ratio of 2 passes.
                    Try
                        dbl_L1MSpring = Convert.ToDouble(L1SprMTxt.Text)
                        dbl_L1PSpring = Convert.ToDouble(L1SprPTxt.Text)
                    Catch ex As Exception
                        Windows.Forms.MessageBox.Show("The modulus or Poisson ratio of Layer #1 for spring is not entered correctly.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                End If

                If PSummerCheckBox.Checked Then
                    Try
                        dbl_L1MSummer = Convert.ToDouble(L1SumMTxt.Text)
                        dbl_L1PSummer = Convert.ToDouble(L1SumPTxt.Text)
                    Catch ex As Exception
                        Windows.Forms.MessageBox.Show("The modulus or Poisson ratio of Layer #1 for Summer is not entered correctly.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                End If

                If PFallCheckBox.Checked Then
                    Try
                        dbl_L1MFall = Convert.ToDouble(L1FallMTxt.Text)
                        dbl_L1PFall = Convert.ToDouble(L1FallPTxt.Text)
                    Catch ex As Exception
                        Windows.Forms.MessageBox.Show("The modulus or Poisson ratio of Layer #1 for fall is not entered correctly.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                End If

                If PWinterCheckBox.Checked Then
                    Try
                        dbl_L1MWinter = Convert.ToDouble(L1WinMTxt.Text)
                        dbl_L1PWinter = Convert.ToDouble(L1WinPTxt.Text)
                    Catch ex As Exception
                        Windows.Forms.MessageBox.Show("The modulus or Poisson ratio of Layer #1 for winter is not entered correctly.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                End If

            End If


            'check layer #2 
            If L2NameTxt.Text = Nothing Or L2ThickTxt.Text = Nothing Then
                Windows.Forms.MessageBox.Show("The name and thickness for Layer #2 need to be entered.")
                bol_CheckDataEntryCorrect = False
                Exit Function
            Else
                Dim dbl_L2Thick, dbl_L2MSpring, dbl_L2PSpring, _
                dbl_L2MSummer, dbl_L2PSummer, _
                dbl_L2MFall, dbl_L2PFall, _
                dbl_L2MWinter, dbl_L2PWinter As Double

                ' The layer 2 block repeats layer 1's tests with its own boxes. When layer 2 is
                ' the top named layer, its thickness is the 0 written above, but layer 3's missing
                ' name stops the check next.
                Try
                    dbl_L2Thick = Convert.ToDouble(L2ThickTxt.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Thickness of Layer #2 is not entered correctly.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try

                'check modulus and possion ratio
                If PSpringCheckBox.Checked Then
                    Try
                        dbl_L2MSpring = Convert.ToDouble(L2SprMTxt.Text)
                        dbl_L2PSpring = Convert.ToDouble(L2SprPTxt.Text)
                    Catch ex As Exception
                        Windows.Forms.MessageBox.Show("The modulus or Poisson ratio of Layer #2 for spring is not entered correctly.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                End If

                If PSummerCheckBox.Checked Then
                    Try
                        dbl_L2MSummer = Convert.ToDouble(L2SumMTxt.Text)
                        dbl_L2PSummer = Convert.ToDouble(L2SumPTxt.Text)
                    Catch ex As Exception
                        Windows.Forms.MessageBox.Show("The modulus or Poisson ratio of Layer #2 for Summer is not entered correctly.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                End If

                If PFallCheckBox.Checked Then
                    Try
                        dbl_L2MFall = Convert.ToDouble(L2FallMTxt.Text)
                        dbl_L2PFall = Convert.ToDouble(L2FallPTxt.Text)
                    Catch ex As Exception
                        Windows.Forms.MessageBox.Show("The modulus or Poisson ratio of Layer #2 for fall is not entered correctly.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                End If

                If PWinterCheckBox.Checked Then
                    Try
                        dbl_L2MWinter = Convert.ToDouble(L2WinMTxt.Text)
                        dbl_L2PWinter = Convert.ToDouble(L2WinPTxt.Text)
                    Catch ex As Exception
                        Windows.Forms.MessageBox.Show("The modulus or Poisson ratio of Layer #2 for winter is not entered correctly.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                End If

            End If

            'check layer #3
            If L3NameTxt.Text = Nothing Or L3ThickTxt.Text = Nothing Then
                Windows.Forms.MessageBox.Show("The name and thickness for Layer #3 need to be entered.")
                bol_CheckDataEntryCorrect = False
                Exit Function
            Else
                Dim dbl_L3Thick, dbl_L3MSpring, dbl_L3PSpring, _
                dbl_L3MSummer, dbl_L3PSummer, _
                dbl_L3MFall, dbl_L3PFall, _
                dbl_L3MWinter, dbl_L3PWinter As Double

                ' The layer 3 block follows the same rules. When layer 3 is the highest named
                ' layer, this parse reads the 0 written above rather than the user's entry.
                Try
                    dbl_L3Thick = Convert.ToDouble(L3ThickTxt.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Thickness of Layer #3 is not entered correctly.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try

                'check modulus and possion ratio
                If PSpringCheckBox.Checked Then
                    Try
                        dbl_L3MSpring = Convert.ToDouble(L3SprMTxt.Text)
                        dbl_L3PSpring = Convert.ToDouble(L3SprPTxt.Text)
                    Catch ex As Exception
                        Windows.Forms.MessageBox.Show("The modulus or Poisson ratio of Layer #3 for spring is not entered correctly.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                End If

                If PSummerCheckBox.Checked Then
                    Try
                        dbl_L3MSummer = Convert.ToDouble(L3SumMTxt.Text)
                        dbl_L3PSummer = Convert.ToDouble(L3SumPTxt.Text)
                    Catch ex As Exception
                        Windows.Forms.MessageBox.Show("The modulus or Poisson ratio of Layer #3 for Summer is not entered correctly.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                End If

                If PFallCheckBox.Checked Then
                    Try
                        dbl_L3MFall = Convert.ToDouble(L3FallMTxt.Text)
                        dbl_L3PFall = Convert.ToDouble(L3FallPTxt.Text)
                    Catch ex As Exception
                        Windows.Forms.MessageBox.Show("The modulus or Poisson ratio of Layer #3 for fall is not entered correctly.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                End If

                If PWinterCheckBox.Checked Then
                    Try
                        dbl_L3MWinter = Convert.ToDouble(L3WinMTxt.Text)
                        dbl_L3PWinter = Convert.ToDouble(L3WinPTxt.Text)
                    Catch ex As Exception
                        Windows.Forms.MessageBox.Show("The modulus or Poisson ratio of Layer #3 for winter is not entered correctly.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                End If
            End If

            'check layer #4
            If L4NameTxt.Text <> Nothing Or L4ThickTxt.Text <> Nothing Or L4SprMTxt.Text <> Nothing Or L4SprPTxt.Text <> Nothing Or _
             L4SumMTxt.Text <> Nothing Or L4SumPTxt.Text <> Nothing Or L4FallMTxt.Text <> Nothing Or L4FallPTxt.Text <> Nothing Or _
              L4WinMTxt.Text <> Nothing Or L4WinPTxt.Text <> Nothing Then


                ' Layers 4 and 5 are optional. The block runs if any of the layer's ten boxes
                ' holds text, and then the name becomes required. One stray value, such as a
                ' summer modulus with everything else blank, forces the whole layer to be
                ' completed or cleared. Every failure in the block shows a second message telling
                ' the user to do one or the other.
                If L4NameTxt.Text = Nothing Then
                    Windows.Forms.MessageBox.Show("Enter the name of layer #4.")
                    Windows.Forms.MessageBox.Show("If you want to include layer #4 in your analysis, enter everything correctly. Otherwise, delete all data fields of this layer.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End If

                Dim dbl_L4Thick, dbl_L4MSpring, dbl_L4PSpring, _
                dbl_L4MSummer, dbl_L4PSummer, _
                dbl_L4MFall, dbl_L4PFall, _
                dbl_L4MWinter, dbl_L4PWinter As Double

                ' Thickness has no presence test first, so an empty box throws FormatException
                ' here. When layer 4 is the top named layer, the box already holds 0 and passes.
                ' When layer 5 is also named, the user's own layer 4 thickness must convert.
                Try
                    dbl_L4Thick = Convert.ToDouble(L4ThickTxt.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Thickness of Layer #4 is not entered correctly.")
                    Windows.Forms.MessageBox.Show("If you want to include layer #4 in your analysis, enter everything correctly. Otherwise, delete all data fields of this layer.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try

                'check modulus and possion ratio
                If PSpringCheckBox.Checked Then
                    ' Season reads follow layer 1's rules. A filled box for an unchecked season is
                    ' never parsed, even though that box alone was enough to enter this block.
                    Try
                        dbl_L4MSpring = Convert.ToDouble(L4SprMTxt.Text)
                        dbl_L4PSpring = Convert.ToDouble(L4SprPTxt.Text)
                    Catch ex As Exception
                        Windows.Forms.MessageBox.Show("The modulus or Poisson ratio of Layer #4 for spring is not entered correctly.")
                        Windows.Forms.MessageBox.Show("If you want to include layer #4 in your analysis, enter everything correctly. Otherwise, delete all data fields of this layer.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                End If

                If PSummerCheckBox.Checked Then
                    Try
                        dbl_L4MSummer = Convert.ToDouble(L4SumMTxt.Text)
                        dbl_L4PSummer = Convert.ToDouble(L4SumPTxt.Text)
                    Catch ex As Exception
                        Windows.Forms.MessageBox.Show("The modulus or Poisson ratio of Layer #4 for Summer is not entered correctly.")
                        Windows.Forms.MessageBox.Show("If you want to include layer #4 in your analysis, enter everything correctly. Otherwise, delete all data fields of this layer.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                End If

                If PFallCheckBox.Checked Then
                    Try
                        dbl_L4MFall = Convert.ToDouble(L4FallMTxt.Text)
                        dbl_L4PFall = Convert.ToDouble(L4FallPTxt.Text)
                    Catch ex As Exception
                        Windows.Forms.MessageBox.Show("The modulus or Poisson ratio of Layer #4 for fall is not entered correctly.")
                        Windows.Forms.MessageBox.Show("If you want to include layer #4 in your analysis, enter everything correctly. Otherwise, delete all data fields of this layer.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                End If

                If PWinterCheckBox.Checked Then
                    Try
                        dbl_L4MWinter = Convert.ToDouble(L4WinMTxt.Text)
                        dbl_L4PWinter = Convert.ToDouble(L4WinPTxt.Text)
                    Catch ex As Exception
                        Windows.Forms.MessageBox.Show("The modulus or Poisson ratio of Layer #4 for winter is not entered correctly.")
                        Windows.Forms.MessageBox.Show("If you want to include layer #4 in your analysis, enter everything correctly. Otherwise, delete all data fields of this layer.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                End If
            End If

            'check layer #5
            If L5NameTxt.Text <> Nothing Or L5ThickTxt.Text <> Nothing Or L5SprMTxt.Text <> Nothing Or L5SprPTxt.Text <> Nothing Or _
             L5SumMTxt.Text <> Nothing Or L5SumPTxt.Text <> Nothing Or L5FallMTxt.Text <> Nothing Or L5FallPTxt.Text <> Nothing Or _
              L5WinMTxt.Text <> Nothing Or L5WinPTxt.Text <> Nothing Then


                ' Layer 5 is checked independently of layer 4, so layer 5 may be filled while
                ' layer 4 is completely blank. The count step then treats layer 5 as the top
                ' layer.
                If L5NameTxt.Text = Nothing Then
                    Windows.Forms.MessageBox.Show("Enter the name of layer #5.")
                    Windows.Forms.MessageBox.Show("If you want to include layer #5 in your analysis, enter everything correctly. Otherwise, delete all data fields of this layer.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End If

                Dim dbl_L5Thick, dbl_L5MSpring, dbl_L5PSpring, _
                dbl_L5MSummer, dbl_L5PSummer, _
                dbl_L5MFall, dbl_L5PFall, _
                dbl_L5MWinter, dbl_L5PWinter As Double

                Try
                    ' This block is reached only with L5NameTxt filled, which made layer 5 the top
                    ' layer, so by now the box holds 0. Any thickness the user typed for layer 5
                    ' has already been replaced.
                    dbl_L5Thick = Convert.ToDouble(L5ThickTxt.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Thickness of Layer #5 is not entered correctly.")
                    Windows.Forms.MessageBox.Show("If you want to include layer #5 in your analysis, enter everything correctly. Otherwise, delete all data fields of this layer.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try

                'check modulus and possion ratio
                If PSpringCheckBox.Checked Then
                    Try
                        dbl_L5MSpring = Convert.ToDouble(L5SprMTxt.Text)
                        dbl_L5PSpring = Convert.ToDouble(L5SprPTxt.Text)
                    Catch ex As Exception
                        Windows.Forms.MessageBox.Show("The modulus or Poisson ratio of Layer #5 for spring is not entered correctly.")
                        Windows.Forms.MessageBox.Show("If you want to include layer #5 in your analysis, enter everything correctly. Otherwise, delete all data fields of this layer.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                End If

                If PSummerCheckBox.Checked Then
                    Try
                        dbl_L5MSummer = Convert.ToDouble(L5SumMTxt.Text)
                        dbl_L5PSummer = Convert.ToDouble(L5SumPTxt.Text)
                    Catch ex As Exception
                        Windows.Forms.MessageBox.Show("The modulus or Poisson ratio of Layer #5 for Summer is not entered correctly.")
                        Windows.Forms.MessageBox.Show("If you want to include layer #5 in your analysis, enter everything correctly. Otherwise, delete all data fields of this layer.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                End If

                If PFallCheckBox.Checked Then
                    Try
                        dbl_L5MFall = Convert.ToDouble(L5FallMTxt.Text)
                        dbl_L5PFall = Convert.ToDouble(L5FallPTxt.Text)
                    Catch ex As Exception
                        Windows.Forms.MessageBox.Show("The modulus or Poisson ratio of Layer #5 for fall is not entered correctly.")
                        Windows.Forms.MessageBox.Show("If you want to include layer #5 in your analysis, enter everything correctly. Otherwise, delete all data fields of this layer.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                End If

                If PWinterCheckBox.Checked Then
                    Try
                        dbl_L5MWinter = Convert.ToDouble(L5WinMTxt.Text)
                        dbl_L5PWinter = Convert.ToDouble(L5WinPTxt.Text)
                    Catch ex As Exception
                        Windows.Forms.MessageBox.Show("The modulus or Poisson ratio of Layer #5 for winter is not entered correctly.")
                        Windows.Forms.MessageBox.Show("If you want to include layer #5 in your analysis, enter everything correctly. Otherwise, delete all data fields of this layer.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                End If
            End If

            'check asphalt #1's properties
            'preliminary range check
            If TAI1CkBx.Checked Then
                ' The asphalt checks are gated only by the TAI checkboxes, not by how many layers
                ' are named, so a ticked asphalt #4 is checked even in a three-layer section. All
                ' three values share one Try, so any empty or non-numeric box gives the combined
                ' message that lists every valid range.
                Dim dblA1Air, dblA1Asp, dblA1Dens As Double
                Try
                    dblA1Air = Convert.ToDouble(A1AirTxt.Text)
                    dblA1Asp = Convert.ToDouble(A1AspTxt.Text)
                    dblA1Dens = Convert.ToDouble(A1DenTxt.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Some asphalt properties for asphalt layer #1 are not entered correctly. %Air valid range is 2 - 8, %Asphalt is 4 - 7, and density is 130-155 pcf or 2082 - 2483 Kg/m3. ")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try

                'Check %air
                If dblA1Air < 2 Or dblA1Air > 8 Then
                    ' The limits are inclusive because only values strictly outside them fail: 2
                    ' and 8 pass, 1.9 and 8.5 fail. The check stops at the first bad property, so
                    ' a bad asphalt content is reported only after %Air is fixed.
                    Windows.Forms.MessageBox.Show("%Air for asphalt layer #1 is not entered correctly. %Air valid range is 2 - 8.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End If

                'Check Asphalt content
                If dblA1Asp < 4 Or dblA1Asp > 7 Then
                    ' The same inclusive rule applies here: 4 and 7 pass, 3.9 and 7.2 fail.
                    Windows.Forms.MessageBox.Show("%Asphalt for asphalt layer #1 is not entered correctly. %Asphalt valid range is 4 - 7.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End If

                'Check Density
                If UnitType0.Checked = True Then
                    ' UnitType0 selects the density range: when it is checked the limits are 130
                    ' to 155, which the combined message calls pcf, and otherwise 2082 to 2483
                    ' kg/m3. The entered value is not converted between units. For example, 145
                    ' passes while UnitType0 is checked but fails once the option changes, unless
                    ' the density is re-entered.
                    If dblA1Dens < 130 Or dblA1Dens > 155 Then
                        Windows.Forms.MessageBox.Show("Density for asphalt layer #1 is not entered correctly. Density valid range is 130 - 155.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End If
                Else
                    If dblA1Dens < 2082 Or dblA1Dens > 2483 Then
                        Windows.Forms.MessageBox.Show("Density for asphalt layer #1 is not entered correctly. Density valid range is 2082 - 2483 kg/m3.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End If
                End If
            End If

            'check asphalt #2's properties
            'preliminary range check
            If TAI2CkBx.Checked Then
                ' Asphalt #2 repeats #1's steps with its own boxes. Each asphalt block is
                ' independent, so #3 may be ticked while #2 is not.
                Dim dblA2Air, dblA2Asp, dblA2Dens As Double
                Try
                    dblA2Air = Convert.ToDouble(A2AirTxt.Text)
                    dblA2Asp = Convert.ToDouble(A2AspTxt.Text)
                    dblA2Dens = Convert.ToDouble(A2DenTxt.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Some asphalt properties for asphalt layer #2 are not entered correctly. %Air valid range is 2 - 8, %Asphalt is 4 - 7, and density is 130-155 pcf or 2082 - 2483 Kg/m3. ")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try

                'Check %air
                If dblA2Air < 2 Or dblA2Air > 8 Then
                    Windows.Forms.MessageBox.Show("%Air for asphalt layer #2 is not entered correctly. %Air valid range is 2 - 8.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End If

                'Check Asphalt content
                If dblA2Asp < 4 Or dblA2Asp > 7 Then
                    Windows.Forms.MessageBox.Show("%Asphalt for asphalt layer #2 is not entered correctly. %Asphalt valid range is 4 - 7.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End If

                'Check Density
                If UnitType0.Checked = True Then
                    If dblA2Dens < 130 Or dblA2Dens > 155 Then
                        Windows.Forms.MessageBox.Show("Density for asphalt layer #2 is not entered correctly. Density valid range is 130 - 155.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End If
                Else
                    If dblA2Dens < 2082 Or dblA2Dens > 2483 Then
                        Windows.Forms.MessageBox.Show("Density for asphalt layer #2 is not entered correctly. Density valid range is 2082 - 2483 kg/m3.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End If
                End If
            End If

            'check asphalt #3's properties
            'preliminary range check
            If TAI3CkBx.Checked Then
                ' Asphalt #3 uses the same ranges and the same unit switch as the blocks above.
                Dim dblA3Air, dblA3Asp, dblA3Dens As Double
                Try
                    dblA3Air = Convert.ToDouble(A3AirTxt.Text)
                    dblA3Asp = Convert.ToDouble(A3AspTxt.Text)
                    dblA3Dens = Convert.ToDouble(A3DenTxt.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Some asphalt properties for asphalt layer #3 are not entered correctly. %Air valid range is 2 - 8, %Asphalt is 4 - 7, and density is 130-155 pcf or 2082 - 2483 Kg/m3. ")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try

                'Check %air
                If dblA3Air < 2 Or dblA3Air > 8 Then
                    Windows.Forms.MessageBox.Show("%Air for asphalt layer #3 is not entered correctly. %Air valid range is 2 - 8.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End If

                'Check Asphalt content
                If dblA3Asp < 4 Or dblA3Asp > 7 Then
                    Windows.Forms.MessageBox.Show("%Asphalt for asphalt layer #3 is not entered correctly. %Asphalt valid range is 4 - 7.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End If

                'Check Density
                If UnitType0.Checked = True Then
                    If dblA3Dens < 130 Or dblA3Dens > 155 Then
                        Windows.Forms.MessageBox.Show("Density for asphalt layer #3 is not entered correctly. Density valid range is 130 - 155.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End If
                Else
                    If dblA3Dens < 2082 Or dblA3Dens > 2483 Then
                        Windows.Forms.MessageBox.Show("Density for asphalt layer #3 is not entered correctly. Density valid range is 2082 - 2483 kg/m3.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End If
                End If
            End If

            'check asphalt #4's properties
            'preliminary range check
            If TAI4CkBx.Checked Then
                ' This is the last asphalt block. Passing it leaves only the final assignment,
                ' which means no check so far has exited early.
                Dim dblA4Air, dblA4Asp, dblA4Dens As Double
                Try
                    dblA4Air = Convert.ToDouble(A4AirTxt.Text)
                    dblA4Asp = Convert.ToDouble(A4AspTxt.Text)
                    dblA4Dens = Convert.ToDouble(A4DenTxt.Text)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Some asphalt properties for asphalt layer #4 are not entered correctly. %Air valid range is 2 - 8, %Asphalt is 4 - 7, and density is 130-155 pcf or 2082 - 2483 Kg/m3. ")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End Try

                'Check %air
                If dblA4Air < 2 Or dblA4Air > 8 Then
                    Windows.Forms.MessageBox.Show("%Air for asphalt layer #4 is not entered correctly. %Air valid range is 2 - 8.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End If

                'Check Asphalt content
                If dblA4Asp < 4 Or dblA4Asp > 7 Then
                    Windows.Forms.MessageBox.Show("%Asphalt for asphalt layer #4 is not entered correctly. %Asphalt valid range is 4 - 7.")
                    bol_CheckDataEntryCorrect = False
                    Exit Function
                End If

                'Check Density
                If UnitType0.Checked = True Then
                    If dblA4Dens < 130 Or dblA4Dens > 155 Then
                        Windows.Forms.MessageBox.Show("Density for asphalt layer #4 is not entered correctly. Density valid range is 130 - 155.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End If
                Else
                    If dblA4Dens < 2082 Or dblA4Dens > 2483 Then
                        Windows.Forms.MessageBox.Show("Density for asphalt layer #4 is not entered correctly. Density valid range is 2082 - 2483 kg/m3.")
                        bol_CheckDataEntryCorrect = False
                        Exit Function
                    End If
                End If
            End If

            ' This is the only assignment to the return value, and it sits inside the Else of the
            ' location #1 test that every path reaching here has taken. Reaching it means nothing
            ' exited early. The flag may still be False from the past ESAL or season total checks,
            ' which clear it without leaving.
            CheckDataEntryCorrect = bol_CheckDataEntryCorrect

        End If

    End Function

End Class
