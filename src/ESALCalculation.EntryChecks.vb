Partial Public Class ESALCalculation
    Inherits System.Windows.Forms.Form

#Region "Data Entry Is Verified"
    ''' <summary>
    ''' Each failing branch sets the function name to False and leaves with Exit Function. Control
    ''' reaches the final True assignment only when every check above it has passed. Because the
    ''' checks run top to bottom, an earlier field's message always wins. For example, if both the
    ''' design year and lane 1 are blank, only the design year message appears.
    ''' </summary>
    Public Function CheckDataEntryCorrect() As Boolean

        ' These are declared at function scope, so each starts at 0. A blank historic axle box
        ' therefore adds nothing to the historic axle sum near the end of the function.
        Dim PerHist2Axl, PerHist3Axl, PerHist4Axl, PerHist5Axl, PerHist6Axl As Double
        ' These also start at 0 at function scope, so a blank base axle box adds nothing to the
        ' base axle sum.
        Dim PerBase2Axl, PerBase3Axl, PerBase4Axl, PerBase5Axl, PerBase6Axl As Double
        'Create the variables
        Dim GrowthRate As Double
        ' Parsed below but never range-checked on its own; it is only used in the design-year
        ' comparison.
        Dim BaseAADT As Double
        ' Parsed as a Double, so a value such as 2015.5 passes; the year comparison below is also
        ' done in Double.
        Dim BaseYear As Double


        'do numerical data entry check but this does not check that the right combos  are telling the program to do
        Dim DesignPeriod, DesignYr As Double
        Try
            DesignPeriod = Convert.ToDouble(DesignPeriodTxt.Text)
        Catch ex As Exception
            MessageBox.Show("Design period is not entered correctly.")
            CheckDataEntryCorrect = False
            Exit Function
        End Try

        Try
            ' Design year is required in the same way; a blank or non-numeric entry stops
            ' validation here, before the base year is looked at.
            DesignYr = Convert.ToDouble(DesignYearTxt.Text)
        Catch ex As Exception
            MessageBox.Show("Design year is not entered correctly.")
            CheckDataEntryCorrect = False
            Exit Function
        End Try
        Try
            ' Base year is also required. It must be parsed before the comparison below, which
            ' needs both years.
            BaseYear = Convert.ToDouble(BaseYearTxt.Text)
        Catch ex As Exception
            MessageBox.Show("Base year is not entered correctly")
            CheckDataEntryCorrect = False
            Exit Function
        End Try

        'check that they enter things correctly design yr >= base yr
        Try
            ' Equal years are allowed. With base 2015, design 2035 and 2015 pass, while 2010 fails
            ' with the message below.
            If DesignYr < BaseYear Then
                MessageBox.Show("The value of design year needs to be larger than or equal to the base year.")
                CheckDataEntryCorrect = False
                Exit Function
            End If
        Catch ex As Exception
            MessageBox.Show("Either the Design year or Base year is not entered correctly")
            CheckDataEntryCorrect = False
            Exit Function
        End Try

        Try
            ' Only whether the text converts is tested here; no range is applied to the base AADT.
            BaseAADT = Convert.ToDouble(BaseAADTTxt.Text)
        Catch ex As Exception
            MessageBox.Show("Base year AADT is not entered correctly")
            CheckDataEntryCorrect = False
            Exit Function
        End Try

        Try
            ' If the growth rate text fails to convert, validation stops with the message below.
            ' The number itself plays no part in the result of this block.
            GrowthRate = Convert.ToDouble(GrowRateTxt.Text)
            If GrowthRate > 100 Or GrowthRate < 0 Then
            End If
        Catch ex As Exception
            MessageBox.Show("AADT Growth Rate is not entered correctly")
            CheckDataEntryCorrect = False
            Exit Function
        End Try

        ' Lanes 2 to 6 get an explicit 0 in each Else branch, so the lane sum below always uses a
        ' defined value for every lane.
        Dim PCTBaseLane1, PCTBaseLane2, PCTBaseLane3, PCTBaseLane4, PCTBaseLane5, PCTBaseLane6, BaseTotalPCTxAADT As Double
        Try
            ' Lane 1 has no blank check, so an empty lane 1 box throws and shows the "not entered
            ' correctly" message instead of defaulting to 0.
            PCTBaseLane1 = Convert.ToDouble(BaseLane1PTxt.Text)
            ' The range is inclusive: 0 and 100 pass, while 100.5 or -1 fail before the lane sum
            ' is ever computed.
            If PCTBaseLane1 > 100 Or PCTBaseLane1 < 0 Then
                MessageBox.Show("Percentage base year AADT by lane has to be between 0 and 100.")
                CheckDataEntryCorrect = False
                Exit Function
            End If
        Catch ex As Exception
            MessageBox.Show("Lane 1 % base year AADT is not entered correctly")
            CheckDataEntryCorrect = False
            Exit Function
        End Try
        If BaseLane2PTxt.Text <> vbNullString Then
            'Check first that there is a number, then that the number is within range
            Try
                PCTBaseLane2 = Convert.ToDouble(BaseLane2PTxt.Text)
                If PCTBaseLane2 > 100 Or PCTBaseLane2 < 0 Then
                    MessageBox.Show("Percentage base year AADT by lane has to be between 0 and 100.")
                    CheckDataEntryCorrect = False
                    Exit Function
                End If
            Catch ex As Exception
                MessageBox.Show("Lane 2 % base year AADT is not entered correctly")
                CheckDataEntryCorrect = False
                Exit Function
            End Try
        Else : PCTBaseLane2 = 0
        End If
        ' Same optional-lane pattern as lane 2: blank means 0, anything typed must convert and lie
        ' in 0 to 100.
        If BaseLane3PTxt.Text <> vbNullString Then
            'Check first that there is a number, then that the number is within range
            Try
                PCTBaseLane3 = Convert.ToDouble(BaseLane3PTxt.Text)
                If PCTBaseLane3 > 100 Or PCTBaseLane3 < 0 Then
                    MessageBox.Show("Percentage base year AADT by a lane has to be between 0 and 100.")
                    CheckDataEntryCorrect = False
                    Exit Function
                End If
            Catch ex As Exception
                MessageBox.Show("Lane 3 % base year AADT is not entered correctly")
                CheckDataEntryCorrect = False
                Exit Function
            End Try
        Else : PCTBaseLane3 = 0
        End If
        ' Same optional-lane pattern for lane 4.
        If BaseLane4PTxt.Text <> vbNullString Then
            'Check first that there is a number, then that the number is within range
            Try
                PCTBaseLane4 = Convert.ToDouble(BaseLane4PTxt.Text)
                If PCTBaseLane4 > 100 Or PCTBaseLane4 < 0 Then
                    MessageBox.Show("Percentage base year AADT by a lane has to be between 0 and 100.")
                    CheckDataEntryCorrect = False
                    Exit Function
                End If
            Catch ex As Exception
                MessageBox.Show("Lane 4 % base year AADT is not entered correctly")
                CheckDataEntryCorrect = False
                Exit Function
            End Try
        Else : PCTBaseLane4 = 0
        End If
        ' Same optional-lane pattern for lane 5.
        If BaseLane5pTxt.Text <> vbNullString Then
            'Check first that there is a number, then that the number is within range
            Try
                PCTBaseLane5 = Convert.ToDouble(BaseLane5pTxt.Text)
                If PCTBaseLane5 > 100 Or PCTBaseLane5 < 0 Then
                    MessageBox.Show("Percentage base year AADT by a lane has to be between 0 and 100.")
                    CheckDataEntryCorrect = False
                    Exit Function
                End If
            Catch ex As Exception
                MessageBox.Show("Lane 5 % base year AADT is not entered correctly")
                CheckDataEntryCorrect = False
                Exit Function
            End Try
        Else : PCTBaseLane5 = 0
        End If
        ' Same optional-lane pattern for lane 6.
        If BaseLane6PTxt.Text <> vbNullString Then
            'Check first that there is a number, then that the number is within range
            Try
                PCTBaseLane6 = Convert.ToDouble(BaseLane6PTxt.Text)
                If PCTBaseLane6 > 100 Or PCTBaseLane6 < 0 Then
                    MessageBox.Show("Percentage base year AADT by a lane has to be between 0 and 100.")
                    CheckDataEntryCorrect = False
                    Exit Function
                End If
            Catch ex As Exception
                MessageBox.Show("Lane 6 % base year AADT is not entered correctly")
                CheckDataEntryCorrect = False
                Exit Function
            End Try
        Else : PCTBaseLane6 = 0
        End If

        Try
            ' Lane 1 is required and blank lanes 2 to 6 count as 0, so the lane shares must add up
            ' to 100, e.g. 55 + 45 for a two-lane road. Fractional shares are compared as a Double
            ' sum with a tiny tolerance for rounding.
            BaseTotalPCTxAADT = PCTBaseLane1 + PCTBaseLane2 + PCTBaseLane3 + PCTBaseLane4 + PCTBaseLane5 + PCTBaseLane6
            ' Trace: lanes 60, 30 and 5 with the rest blank give 95. Then |95 - 100| = 5, which is
            ' above the tolerance, so the sum message shows. Lanes 50 and 50 give exactly 100 and
            ' pass.
            If Math.Abs(BaseTotalPCTxAADT - 100) > 0.000000001 Then
                MessageBox.Show("The sum of percentage base year AADT of all lanes must be 100.")
                CheckDataEntryCorrect = False
                Exit Function
            End If
        Catch ex As Exception
            MessageBox.Show("Check the percentages base year AADT by lanes.")
            CheckDataEntryCorrect = False
            Exit Function
        End Try

        ' Load factor boxes are optional. A blank one is skipped, and a filled one must only
        ' convert to a number; no range is applied.
        If Base2AxlLF.Text <> vbNullString Then
            Try
                ' Declared inside the Try block, so the name is visible only there; the converted
                ' value matters only for whether the conversion throws.
                Dim BaseLF2 As Double
                BaseLF2 = Convert.ToDouble(Base2AxlLF.Text)
            Catch ex As Exception
                MessageBox.Show("Base load factor for 2 axle category is not entered correctly.")
                CheckDataEntryCorrect = False
                Exit Function
            End Try
        End If

        ' Same optional convert-only check for the 3 axle load factor.
        If Base3AxlLF.Text <> vbNullString Then
            Try
                Dim BaseLF3 As Double
                BaseLF3 = Convert.ToDouble(Base3AxlLF.Text)
            Catch ex As Exception
                MessageBox.Show("Base load factor for 3 axle category is not entered correctly.")
                CheckDataEntryCorrect = False
                Exit Function
            End Try
        End If
        ' Same optional convert-only check for the 4 axle load factor.
        If Base4AxlLF.Text <> vbNullString Then
            Try
                Dim BaseLF4 As Double
                BaseLF4 = Convert.ToDouble(Base4AxlLF.Text)
            Catch ex As Exception
                MessageBox.Show("Base load factor for 4 axle category is not entered correctly.")
                CheckDataEntryCorrect = False
                Exit Function
            End Try
        End If
        ' Same optional convert-only check for the 5 axle load factor.
        If Base5AxlLF.Text <> vbNullString Then
            Try
                Dim BaseLF5 As Double ''incorrectly named BaseLF4... -corrected 09/29/2015
                BaseLF5 = Convert.ToDouble(Base5AxlLF.Text)
            Catch ex As Exception
                MessageBox.Show("Base load factor for 5 axle category is not entered correctly.")
                CheckDataEntryCorrect = False
                Exit Function
            End Try
        End If
        ' Same optional convert-only check for the 6 axle load factor.
        If Base6AxlLF.Text <> vbNullString Then
            Try

                Dim BaseLF6 As Double
                BaseLF6 = Convert.ToDouble(Base6AxlLF.Text)
            Catch ex As Exception
                MessageBox.Show("Base load factor for 6 axle category is not entered correctly.")
                CheckDataEntryCorrect = False
                Exit Function
            End Try
        End If

        ' Axle category percentages are optional. A blank box leaves the function-scope variable
        ' at 0, and a filled one must convert and lie in 0 to 100 inclusive.
        If Base2AxlAADT.Text <> vbNullString Then
            Try
                PerBase2Axl = Convert.ToDouble(Base2AxlAADT.Text)
                If PerBase2Axl > 100 Or PerBase2Axl < 0 Then
                    MessageBox.Show("Percentage base AADT in an axle category must be between 0 and 100.")
                    CheckDataEntryCorrect = False
                    Exit Function
                End If

            Catch ex As Exception
                MessageBox.Show("Percentage base AADT in 2 axle category is not entered correctly.")
                CheckDataEntryCorrect = False
                Exit Function
            End Try
        End If


        ' Same optional 0 to 100 check for the 3 axle percentage.
        If Base3AxlAADT.Text <> vbNullString Then
            Try
                PerBase3Axl = Convert.ToDouble(Base3AxlAADT.Text)
                If PerBase3Axl > 100 Or PerBase3Axl < 0 Then
                    MessageBox.Show("Percentage base AADT in an axle category must be between 0 and 100.")
                    CheckDataEntryCorrect = False
                    Exit Function
                End If
            Catch ex As Exception
                MessageBox.Show("Percentage base AADT in 3 axle catergory is not entered correctly.")
                CheckDataEntryCorrect = False
                Exit Function
            End Try
        End If

        ' Same optional 0 to 100 check for the 4 axle percentage.
        If Base4AxlAADT.Text <> vbNullString Then
            Try
                PerBase4Axl = Convert.ToDouble(Base4AxlAADT.Text)
                If PerBase4Axl > 100 Or PerBase4Axl < 0 Then
                    MessageBox.Show("Percentage Base AADT in an axle category must be between 0 and 100.")
                    CheckDataEntryCorrect = False
                    Exit Function
                End If
            Catch ex As Exception
                MessageBox.Show("Percentage base AADT in 4 axle catergory is not entered correctly.")
                CheckDataEntryCorrect = False
                Exit Function
            End Try
        End If

        ' Same optional 0 to 100 check for the 5 axle percentage.
        If Base5AxlAADT.Text <> vbNullString Then
            Try
                PerBase5Axl = Convert.ToDouble(Base5AxlAADT.Text)
                If PerBase5Axl > 100 Or PerBase5Axl < 0 Then
                    MessageBox.Show("Percentage base AADT in an axle category must be between 0 and 100.")
                    CheckDataEntryCorrect = False
                    Exit Function
                End If

            Catch ex As Exception
                MessageBox.Show("Percentage base AADT in 5 axle catergory is not entered correctly.")
                CheckDataEntryCorrect = False
                Exit Function
            End Try
        End If
        ' Same optional 0 to 100 check for the 6 axle percentage.
        If Base6AxlAADT.Text <> vbNullString Then
            Try
                PerBase6Axl = Convert.ToDouble(Base6AxlAADT.Text)
                If PerBase6Axl > 100 Or PerBase6Axl < 0 Then
                    MessageBox.Show("Percentage base AADT in an axle category must be between 0 and 100.")
                    CheckDataEntryCorrect = False
                    Exit Function
                End If

            Catch ex As Exception
                MessageBox.Show("Percentage base AADT in 6 axle category is not entered correctly.")
                CheckDataEntryCorrect = False
                Exit Function
            End Try
        End If

        ' Unlike the lane shares, the axle shares need not reach 100; the sum must be above 0 and
        ' at most 100.
        Try
            Dim totalpercent As Double
            totalpercent = PerBase2Axl + PerBase3Axl + PerBase4Axl + PerBase5Axl + PerBase6Axl
            ' Trace: 10, 5 and 3 with the rest blank give 18, which passes. 60 and 50 give 110 and
            ' fail. If all five boxes are blank or zero the sum is 0 and fails, so at least one
            ' positive axle percentage is required.
            If totalpercent > 100 Or totalpercent <= 0 Then
                MessageBox.Show("The sum of percentage base year AADT in axle category must be less or equal 100 and higher than 0.")
                CheckDataEntryCorrect = False
                Exit Function
            End If
        Catch ex As Exception
            MessageBox.Show("Check the percentages base year AADT by axle category.")
            CheckDataEntryCorrect = False
            Exit Function
        End Try ''checks percentage of AADT by axle as-received 09/29/2015
        'Next Check if Historic numbers entered correctly

        If DoHistoricESALCheckBox.Checked = True Then
            'checking that back form data is entered right
            'For purpose of historic esal calc if you are only doing historics from form they need to enter a base year
            Dim PerHist3B, HistoricYear, PerBack2 As Double
            ' Sum of the historic lane shares, checked against 100 with the same tolerance as the
            ' base lanes.
            Dim HTotalPCTxAADT As Double
            Try
                ' Once the historic check box is ticked, the historic year becomes required. It is
                ' only converted here and not compared with the base or design year.
                HistoricYear = Convert.ToDouble(HistoricYearTxt.Text)
            Catch ex As Exception
                MessageBox.Show("Historic Year is not entered correctly")
                CheckDataEntryCorrect = False
                Exit Function
            End Try
            Dim PCTBackCast2B, PCTHistLane4B, PCTHistLane5B, PCTHistLane6B As Double
            Try
                ' A backcast value that fails to convert stops validation with the message below.
                ' The number itself plays no part in the result of this block.
                PCTBackCast2B = Convert.ToDouble(BackCastTxt.Text)
                If PCTBackCast2B > 100 Or PCTBackCast2B < 0 Then
                End If
            Catch ex As Exception
                MessageBox.Show("Backcast % per year is not entered correctly.")
                CheckDataEntryCorrect = False
                Exit Function
            End Try
            Dim PerBack0 As Double
            Try
                ' Historic lane 1 is required like base lane 1: a blank box throws and shows the
                ' lane 1 message.
                PerBack0 = Convert.ToDouble(HistLane1PTxt.Text)
                ' Inclusive range as for the base lanes: 0 and 100 pass, and values outside fail
                ' before the historic lane sum is checked.
                If PerBack0 > 100 Or PerBack0 < 0 Then
                    MessageBox.Show("Percentage historic year AADT by a lane must be between 0 and 100.")
                    CheckDataEntryCorrect = False
                    Exit Function
                End If
            Catch ex As Exception
                MessageBox.Show("Lane 1 % historic year AADT by lane is not entered correctly.")
                CheckDataEntryCorrect = False
                Exit Function
            End Try
            ' Historic lanes 2 to 6 follow the base-lane rule: blank becomes 0 through the Else
            ' branch, and typed text must convert and lie in 0 to 100.
            If HistLane2PTxt.Text <> vbNullString Then
                Try
                    PerBack2 = Convert.ToDouble(HistLane2PTxt.Text)
                    If PerBack2 > 100 Or PerBack2 < 0 Then
                        MessageBox.Show("Percentage historic year AADT by a lane must be between 0 and 100.")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End If
                Catch ex As Exception
                    MessageBox.Show("Lane 2 % historic year AADT by lane is not entered correctly.")
                    CheckDataEntryCorrect = False
                    Exit Function
                End Try
            Else : PerBack2 = 0
            End If
            ' Same optional historic-lane check for lane 3.
            If HistLane3PTxt.Text <> vbNullString Then
                Try
                    PerHist3B = Convert.ToDouble(HistLane3PTxt.Text)
                    If PerHist3B > 100 Or PerHist3B < 0 Then
                        MessageBox.Show("Percentage historic year AADT by a lane must be between 0 and 100.")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End If
                Catch ex As Exception
                    MessageBox.Show("Lane 3 % historic year AADT by lane is not entered correctly.")
                    CheckDataEntryCorrect = False
                    Exit Function
                End Try
            Else : PerHist3B = 0
            End If
            ' Same optional historic-lane check for lane 4.
            If HistLane4PTxt.Text <> vbNullString Then
                Try
                    PCTHistLane4B = Convert.ToDouble(HistLane4PTxt.Text)
                    If PCTHistLane4B > 100 Or PCTHistLane4B < 0 Then
                        MessageBox.Show("Percentage historic year AADT by a lane must be between 0 and 100.")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End If
                Catch ex As Exception
                    MessageBox.Show("Lane 4 % historic year AADT by lane is not entered correctly.")
                    CheckDataEntryCorrect = False
                    Exit Function
                End Try
            Else : PCTHistLane4B = 0
            End If
            ' Same optional historic-lane check for lane 5.
            If HistLane5PTxt.Text <> vbNullString Then
                Try
                    PCTHistLane5B = Convert.ToDouble(HistLane5PTxt.Text)
                    If PCTHistLane5B > 100 Or PCTHistLane5B < 0 Then
                        MessageBox.Show("Percentage historic year AADT by a lane must be between 0 and 100.")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End If
                Catch ex As Exception
                    MessageBox.Show("Lane 5 % historic year AADT by lane is not entered correctly.")
                    CheckDataEntryCorrect = False
                    Exit Function
                End Try
            Else : PCTHistLane5B = 0
            End If
            ' Same optional historic-lane check for lane 6.
            If HistLane6PTxt.Text <> vbNullString Then
                Try
                    PCTHistLane6B = Convert.ToDouble(HistLane6PTxt.Text)
                    If PCTHistLane6B > 100 Or PCTHistLane6B < 0 Then
                        MessageBox.Show("Percentage historic year AADT by a lane must be between 0 and 100.")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End If
                Catch ex As Exception
                    MessageBox.Show("Lane 6 % historic year AADT by lane is not entered correctly.")
                    CheckDataEntryCorrect = False
                    Exit Function
                End Try
            Else : PCTHistLane6B = 0
            End If
            Try
                ' Same rule as the base lanes: the historic lane shares must add up to 100, e.g.
                ' 70 + 30.
                HTotalPCTxAADT = PerBack0 + PerBack2 + PerHist3B + PCTHistLane4B + PCTHistLane5B + PCTHistLane6B
                ' Trace: historic lanes 70 and 25 give 95, which differs from 100 by 5, so the
                ' message below shows. 70 and 30 give 100 and pass.
                If Math.Abs(HTotalPCTxAADT - 100) > 0.000000001 Then
                    MessageBox.Show("The sum of % historic year AADT by all lanes must be 100.")
                    CheckDataEntryCorrect = False
                    Exit Function
                End If
            Catch ex As Exception
                MessageBox.Show("Check the numbers of the percentage historic year AADT by lanes. ")
                CheckDataEntryCorrect = False
                Exit Function
            End Try
            ' Historic load factors follow the base rule: a blank box is skipped, and a filled one
            ' must only convert, with no range check.
            If Hist2AxlLF.Text <> vbNullString Then
                Try
                    Dim HistLF2 As Double
                    HistLF2 = Convert.ToDouble(Hist2AxlLF.Text)
                Catch ex As Exception
                    MessageBox.Show("Historic Load factor for 2 axle category is not entered correctly")
                    CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If

            ' Same optional convert-only check for the historic 3 axle load factor.
            If Hist3AxlLF.Text <> vbNullString Then
                Try

                    Dim HistLF3 As Double
                    HistLF3 = Convert.ToDouble(Hist3AxlLF.Text)
                Catch ex As Exception
                    MessageBox.Show("Historic Load factor for 3 axle category is not entered correctly")
                    CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If
            ' Same optional convert-only check for the historic 4 axle load factor.
            If Hist4AxlLF.Text <> vbNullString Then
                Try

                    Dim HistLF4 As Double
                    HistLF4 = Convert.ToDouble(Hist4AxlLF.Text)
                Catch ex As Exception
                    MessageBox.Show("Historic Load factor for 4 axle category is not entered correctly")
                    CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If
            ' Same optional convert-only check for the historic 5 axle load factor.
            If Hist5AxlLF.Text <> vbNullString Then
                Try

                    Dim HistLF5 As Double
                    HistLF5 = Convert.ToDouble(Hist5AxlLF.Text)
                Catch ex As Exception
                    MessageBox.Show("Historic Load factor for 5 axle category is not entered correctly")
                    CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If
            ' Same optional convert-only check for the historic 6 axle load factor.
            If Hist6AxlLF.Text <> vbNullString Then
                Try

                    Dim HistLF6 As Double
                    HistLF6 = Convert.ToDouble(Hist6AxlLF.Text)
                Catch ex As Exception
                    MessageBox.Show("Historic Load factor for 6 axle category is not entered correctly")
                    CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If
            ' Historic axle percentages are optional. A blank box leaves its function-scope
            ' variable at 0, and a filled one must lie in 0 to 100 inclusive.
            If Hist2AxlAADT.Text <> vbNullString Then
                Try
                    PerHist2Axl = Convert.ToDouble(Hist2AxlAADT.Text)
                    If PerHist2Axl > 100 Or PerHist2Axl < 0 Then
                        MessageBox.Show("Percentage Historic AADT in an axle category must be between 0 and 100.")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End If

                Catch ex As Exception
                    MessageBox.Show("Percentage Historic AADT in 2 axle category is not entered correctly.")
                    CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If

            ' Same optional 0 to 100 check for the historic 3 axle percentage.
            If Hist3AxlAADT.Text <> vbNullString Then
                Try
                    PerHist3Axl = Convert.ToDouble(Hist3AxlAADT.Text)
                    If PerHist3Axl > 100 Or PerHist3Axl < 0 Then
                        MessageBox.Show("Percentage Historic AADT in an axle category must be between 0 and 100.")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End If
                Catch ex As Exception
                    MessageBox.Show("Percentage Historic AADT in 3 axle category is not entered correctly.")
                    CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If

            ' Same optional 0 to 100 check for the historic 4 axle percentage.
            If Hist4AxlAADT.Text <> vbNullString Then
                Try
                    PerHist4Axl = Convert.ToDouble(Hist4AxlAADT.Text)
                    If PerHist4Axl > 100 Or PerHist4Axl < 0 Then
                        MessageBox.Show("Percentage Historic AADT in an axle category must be between 0 and 100.")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End If
                Catch ex As Exception
                    MessageBox.Show("Percentage Historic AADT in 4 axle category is not entered correctly.")
                    CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If

            ' Same optional 0 to 100 check for the historic 5 axle percentage.
            If Hist5AxlAADT.Text <> vbNullString Then
                Try
                    PerHist5Axl = Convert.ToDouble(Hist5AxlAADT.Text)
                    If PerHist5Axl > 100 Or PerHist5Axl < 0 Then
                        MessageBox.Show("Percentage Historic AADT in an axle category must be between 0 and 100.")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End If
                Catch ex As Exception
                    MessageBox.Show("Percentage Historic AADT in 5 axle category is not entered correctly.")
                    CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If
            ' Same optional 0 to 100 check for the historic 6 axle percentage.
            If Hist6AxlAADT.Text <> vbNullString Then
                Try
                    PerHist6Axl = Convert.ToDouble(Hist6AxlAADT.Text)
                    If PerHist6Axl > 100 Or PerHist6Axl < 0 Then
                        MessageBox.Show("Percentage Historic AADT in an axle category must be between 0 and 100.")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End If

                Catch ex As Exception
                    MessageBox.Show("Percentage Historic AADT in 6 axle category is not entered correctly.")
                    CheckDataEntryCorrect = False
                    Exit Function
                End Try
            End If

            Try
                ' This name is also used by the base axle sum above. Each Try block has its own
                ' scope, so the two declarations do not clash.
                Dim totalpercent As Double
                totalpercent = PerHist2Axl + PerHist3Axl + PerHist4Axl + PerHist5Axl + PerHist6Axl
                ' Same rule as the base axle sum: above 0 and at most 100. With every historic
                ' axle box blank the sum is 0, so validation fails here even if all historic lane
                ' shares passed.
                If totalpercent > 100 Or totalpercent <= 0 Then
                    MessageBox.Show("The sum of percentage historic base year AADT in axle category must be less or equal 100 and higher than 0.")
                    CheckDataEntryCorrect = False
                    Exit Function
                End If
            Catch ex As Exception
                MessageBox.Show("Check the percentages historic base year AADT by axle category.")

                CheckDataEntryCorrect = False
                Exit Function
            End Try
        End If 'end of the do hIstoric check box check function
        ' Reached only after every check passed, including the historic ones when the box is
        ' ticked. Without this assignment the function would return the default value of Boolean,
        ' which is False.
        CheckDataEntryCorrect = True
    End Function
#End Region


End Class
