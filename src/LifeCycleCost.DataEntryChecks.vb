Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread.CellType
Partial Public Class LifeCycleCost
    Inherits System.Windows.Forms.Form
#Region "Routine to check if LCC screen data is entered correctly"
    ''' <summary>
    ''' Checks the shared inputs and then the inputs of one design alternative, stopping at the
    ''' first bad field. nalt is the zero-based alternative index: 0 is Alternative 1 and 4 is
    ''' Alternative 5. Returns True only if every field that applies converts to a number. Each
    ''' failure shows exactly one message box and returns False.
    ''' </summary>
    Function CheckDataEntryCorrect(ByVal nalt As Object) As Boolean
        ' These locals only hold the parsed numbers for the moment. Only whether a conversion
        ' succeeds matters, so no value is range-checked: zero and negative numbers pass.
        Dim AADT As Double
        ' Each of these locals is a Double, so fractional input passes every shared check. A total
        ' treatment area of 0.75 or a project mileage of 12.5 is accepted as readily as a whole
        ' number.
        Dim TotTreatArea As Double
        ' The shared fields are checked in a fixed order: AADT, total treatment area, project
        ' mileage, lanes, growth rate, discount rate. When several are wrong, only the first in
        ' that order is reported. For example, a blank area and a blank mileage give only the area
        ' message until the area is corrected.
        Dim ProjectMile As Double
        ' Lanes is held as a Double although it comes from a combo box. A selected item of "2" or
        ' 2 becomes 2.0, and a fractional item would pass as well.
        Dim Lanes As Double

        'check Aadt
        Try
            AADT = Convert.ToDouble(LCAADTTxt.Text)
        Catch excep As Exception
            ' Catching Exception also covers OverflowException, so a number too large for a Double
            ' is reported as not entered correctly.
            MessageBox.Show("AADT is not entered correctly")
            ' Setting the function name and then using Exit Function returns False at once, so
            ' later fields are never checked and the user sees one message at a time.
            CheckDataEntryCorrect = False
            Exit Function
        End Try

        'check total treatment area
        Try
            ' Same rule as AADT: any text that will not convert, including empty text, stops the
            ' check here.
            TotTreatArea = Convert.ToDouble(TotTreatAreaTxt.Text)
        Catch excep As Exception
            ' MessageBox.Show is modal, so the False below is returned only after the user closes
            ' the box. The caller gets the result after the message has been dismissed.
            MessageBox.Show("Total Treatment Area is not entered correctly")
            ' The implicit return variable of a Boolean function starts as False, so an exit that
            ' never assigns True already yields False. This assignment states that value on the
            ' failure path just before Exit Function.
            CheckDataEntryCorrect = False
            Exit Function
        End Try

        'check project mileage
        Try
            ' Same rule as AADT: any text that will not convert, including empty text, stops the
            ' check here.
            ProjectMile = Convert.ToDouble(ProjMileTxt.Text)
        Catch excep As Exception
            ' A value written with its unit, such as "3.4 mi", fails here because the letters are
            ' not part of a number, while "3.4" passes. Every text field in this function is
            ' parsed the same way.
            MessageBox.Show("Project Mile is not entered correctly")
            CheckDataEntryCorrect = False
            Exit Function
        End Try

        'check lanes
        If LanesCombo.SelectedItem Is Nothing Then
            ' This test uses Is Nothing, a reference check, whereas the rate and activity-count
            ' combos are compared with = Nothing. Here only a missing selection reaches this
            ' branch. A selected item whose value is 0 or an empty string goes on to the
            ' conversion below.
            MessageBox.Show("Number of lanes is not selected correctly")
            ' The missing-selection branch and the failed-conversion branch below show the same
            ' text. The message alone does not tell which of the two cases occurred.
            CheckDataEntryCorrect = False
            Exit Function
        End If
        Try
            ' The selected combo item is converted rather than typed text, so the item's own type
            ' decides whether it converts.
            Lanes = Convert.ToDouble(LanesCombo.SelectedItem)
        Catch excep As Exception
            ' Reaching this Catch means a selection exists but its value is not numeric.
            ' Processing stops before the growth and discount combos are looked at.
            MessageBox.Show("Number of lanes is not selected correctly")
            CheckDataEntryCorrect = False
            Exit Function
        End Try

        'check aadt growth and discount rate
        If AADTGrowthCombo.SelectedItem = Nothing Then
            ' This branch and the discount branch below have no Exit Function. They still return
            ' False because the final True assignment is inside the Else. If that assignment is
            ' moved out of the Else, a missing rate would be reported and then overwritten with
            ' True.
            MessageBox.Show("AADT Growth Rate is not selected")
            ' The growth combo is compared with = Nothing under Option Strict Off, so a selected
            ' item equal to its type's default, such as an empty string, counts as not selected.
            ' Only the selection is tested. The item is never converted to a number here, so any
            ' other selected item passes this step.
            CheckDataEntryCorrect = False
        ElseIf DiscountCombo.SelectedItem = Nothing Then
            ' The discount rate is only looked at once a growth rate is selected, so both missing
            ' still gives a single message about the growth rate.
            MessageBox.Show("Discount Rate is not selected")
            ' Like the growth rate, the discount combo is only tested for a selection, and its
            ' item is not parsed. This branch is reached only when a growth rate is present, so
            ' this message never appears together with the growth-rate message.
            CheckDataEntryCorrect = False
        Else
            'check for each alternative
            '''' Alternative 1
            If nalt = 0 Then
                'Check New construction
                If YesNCRadio1.Checked = True Then
                    ' The new construction fields are checked only when YesNCRadio1 is checked. If
                    ' it is not, any text in these boxes is ignored, even text that would not
                    ' convert.
                    Dim NCTrafficD As Double
                    ' These four locals are declared inside the If, so they exist only while the
                    ' new construction block runs. That is why the branches for the other
                    ' alternatives can declare locals with the same names without a clash.
                    Dim NCAdminD As Double
                    Dim NCUnitCostD As Double
                    Dim NumWorkDaysD As Double
                    ' The four new construction fields are tried in this order: unit cost, eng &
                    ' admin cost, traffic control cost, number of work days. That is not the order
                    ' of the Dim lines above. With a blank unit cost and a traffic cost of "abc",
                    ' only the unit cost message appears. Once the unit cost is corrected, the
                    ' next call reports the traffic cost.
                    Try
                        ' A cost typed with a currency symbol, such as "$250", fails because this
                        ' string parse does not allow a currency symbol. "250" and "2.5E2" both
                        ' pass and give 250.
                        NCUnitCostD = Convert.ToDouble(NCUnitCostTxt1.Text)
                    Catch excep As Exception
                        MessageBox.Show("Alternative 1 new construction unit cost is not entered correctly")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                    Try
                        ' A negative value such as "-40" passes, because the parse accepts a
                        ' leading sign and nothing here compares the value with zero.
                        NCAdminD = Convert.ToDouble(NCAdminTxt1.Text)
                    Catch excep As Exception
                        MessageBox.Show("Alternative 1 new construction eng & admin cost is not entered correctly")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                    Try
                        ' An empty traffic control box fails like any other empty box. A field
                        ' left blank while YesNCRadio1 is checked is not treated as zero.
                        NCTrafficD = Convert.ToDouble(NCTrafficTxt1.Text)
                    Catch excep As Exception
                        MessageBox.Show("Alternative 1 new construction traffic control cost is not entered correctly")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                    Try
                        ' The work-day count is parsed as a Double, so "12.5" passes without being
                        ' rounded or tested for a whole number. "12 days" fails with this message.
                        NumWorkDaysD = Convert.ToDouble(NCWorkDayTxt1.Text)
                    Catch excep As Exception
                        MessageBox.Show("Alternative 1 new construction number of work days is not entered correctly")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                End If

                ' icount is declared inside each alternative's branch, so every alternative reads
                ' its own activity-count combo.
                Dim icount As Integer
                ' With Option Strict Off, comparing with = Nothing is a late-bound value
                ' comparison, not a reference test. An item equal to its type's default value is
                ' treated the same as no selection.
                If A1NumMaintMethodCombo.SelectedItem = Nothing Then
                    ' This branch is reached when the count combo has no selection or its item
                    ' equals its type's default. Exit Function here also skips the SavageTxt1
                    ' check, so a blank SavageTxt1 is not reported until a count is chosen.
                    MessageBox.Show("Alternative 1 number of R/R activities is not selected")
                    CheckDataEntryCorrect = False
                    Exit Function
                Else
                    ' CInt is outside any Try. An item that cannot convert raises an exception to
                    ' the caller instead of showing a message.
                    icount = CInt(A1NumMaintMethodCombo.SelectedItem)
                    ' The activity blocks are cumulative: activity k is checked when icount is k
                    ' or more. For example, icount = 3 checks activities 1, 2 and 3 and skips 4
                    ' and 5. An icount outside 1 to 5 checks no activity, and the check moves on
                    ' to the salvage cost.
                    If icount = 1 Or icount = 2 Or icount = 3 Or icount = 4 Or icount = 5 Then
                        'R&R activity 1
                        Dim A1M1UnitCostD As Double, A1M1TrafficD As Double, A1M1AdminD As Double, A1M1NumWorkDaysD As Double
                        ' icount comes from CInt, which rounds to the nearest integer and sends
                        ' halves to the even neighbour. A Double item of 2.5 gives 2, so only
                        ' activities 1 and 2 are checked. A text item of "0" is not equal to
                        ' Nothing, so it gives 0 and skips all five activity blocks.
                        Try
                            ' For icount = 1, this is the only activity block that runs for
                            ' Alternative 1. The four blocks that follow all need a higher count,
                            ' so control passes straight on to SavageTxt1.
                            A1M1UnitCostD = Convert.ToDouble(A1M1UnitCostTxt.Text)
                        Catch excep As Exception
                            ' The message names both the alternative and the activity, because the
                            ' same four field labels repeat in every block.
                            MessageBox.Show("Alternative 1 R/R activity 1 unit cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            ' Within each activity the fields go unit cost, eng & admin cost,
                            ' traffic control cost, number of work days, the same order as the new
                            ' construction fields. Within any one group, the messages appear in
                            ' that field order.
                            A1M1AdminD = Convert.ToDouble(A1M1AdminTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 1 R/R activity 1 eng & admin cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            ' Each activity reads its own text boxes, named by alternative and
                            ' activity number. The A1M1 boxes here are not read for any other
                            ' activity or alternative.
                            A1M1TrafficD = Convert.ToDouble(A1M1TrafficTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 1 R/R activity 1 traffic control cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            ' Activity 1's work days are the last field of the first block. A
                            ' failure here ends the call with activities 2 to 5 and SavageTxt1
                            ' still unchecked.
                            A1M1NumWorkDaysD = Convert.ToDouble(A1M1NumWorkDaysTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 1 R/R activity 1 number of work days is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                    End If

                    ' Activity 2 is required only when two or more activities are selected.
                    If icount = 2 Or icount = 3 Or icount = 4 Or icount = 5 Then
                        ' The If conditions use Or, which evaluates every comparison instead of
                        ' stopping at the first true one. The comparisons have no side effects, so
                        ' the result equals a plain range test, here icount from 2 to 5 inclusive.
                        Dim A1M2UnitCostD As Double, A1M2TrafficD As Double, A1M2AdminD As Double, A1M2NumWorkDaysD As Double
                        Try
                            ' With icount = 2, activities 1 and 2 are checked and activities 3 to
                            ' 5 are skipped. Text left in A1M3UnitCostTxt, even text that will not
                            ' convert, does not affect the result.
                            A1M2UnitCostD = Convert.ToDouble(A1M2UnitCostTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 1 R/R activity 2 unit cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A1M2AdminD = Convert.ToDouble(A1M2AdminTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 1 R/R activity 2 eng & admin cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A1M2TrafficD = Convert.ToDouble(A1M2TrafficTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 1 R/R activity 2 traffic control cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A1M2NumWorkDaysD = Convert.ToDouble(A1M2NumWorkDaysTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 1 R/R activity 2 number of work days  is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                    End If

                    ' Activity 3 is required only when three or more activities are selected.
                    If icount = 3 Or icount = 4 Or icount = 5 Then
                        ' With icount = 3, this is the last activity block run for Alternative 1.
                        ' Blocks 4 and 5 are skipped even if their boxes hold text.
                        Dim A1M3UnitCostD As Double, A1M3TrafficD As Double, A1M3AdminD As Double, A1M3NumWorkDaysD As Double
                        Try
                            A1M3UnitCostD = Convert.ToDouble(A1M3UnitCostTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 1 R/R activity 3 unit cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A1M3AdminD = Convert.ToDouble(A1M3AdminTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 1 R/R activity 3 eng & admin cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A1M3TrafficD = Convert.ToDouble(A1M3TrafficTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 1 R/R activity 3 traffic control cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A1M3NumWorkDaysD = Convert.ToDouble(A1M3NumWorkDaysTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 1 R/R activity 3 number of work days  is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                    End If

                    ' Activity 4 is required only when four or more activities are selected.
                    If icount = 4 Or icount = 5 Then
                        ' Activity 4 needs a count of 4 or 5. With icount = 4, all of activities 1
                        ' to 4 must convert before SavageTxt1 is reached, which is sixteen
                        ' activity fields in total.
                        Dim A1M4UnitCostD As Double, A1M4TrafficD As Double, A1M4AdminD As Double, A1M4NumWorkDaysD As Double
                        Try
                            A1M4UnitCostD = Convert.ToDouble(A1M4UnitCostTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 1 R/R activity 4 unit cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A1M4AdminD = Convert.ToDouble(A1M4AdminTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 1 R/R activity 4 eng & admin cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A1M4TrafficD = Convert.ToDouble(A1M4TrafficTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 1 R/R activity 4 traffic control cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A1M4NumWorkDaysD = Convert.ToDouble(A1M4NumWorkDaysTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 1 R/R activity 4 number of work days  is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                    End If

                    ' Activity 5 is checked only when the count is exactly 5, the largest count
                    ' these blocks handle.
                    If icount = 5 Then
                        ' With icount = 5, all twenty activity fields for Alternative 1 must
                        ' convert. Add SavageTxt1 and, when YesNCRadio1 is checked, the four new
                        ' construction fields, and this alternative has up to twenty-five text
                        ' fields.
                        Dim A1M5UnitCostD As Double, A1M5TrafficD As Double, A1M5AdminD As Double, A1M5NumWorkDaysD As Double
                        Try
                            A1M5UnitCostD = Convert.ToDouble(A1M5UnitCostTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 1 R/R activity 5 unit cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A1M5AdminD = Convert.ToDouble(A1M5AdminTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 1 R/R activity 5 eng & admin cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A1M5TrafficD = Convert.ToDouble(A1M5TrafficTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 1 R/R activity 5 traffic control cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A1M5NumWorkDaysD = Convert.ToDouble(A1M5NumWorkDaysTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 1 R/R activity 5 number of work days  is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                    End If

                End If
                'Savage cost
                Dim A1SavageD As Double
                ' The salvage cost is checked whatever the activity count and whether or not new
                ' construction is selected.
                Try
                    ' SavageTxt1 is the last field checked for Alternative 1. If it passes and
                    ' every earlier field was valid, execution falls through to the End If of the
                    ' alternative branches and then to the True assignment.
                    A1SavageD = Convert.ToDouble(SavageTxt1.Text)
                Catch excep As Exception
                    MessageBox.Show("Alternative 1 savage cost is not entered correctly")
                    CheckDataEntryCorrect = False
                    Exit Function
                End Try
            ElseIf nalt = 1 Then
                '''' Alternative 2
                'New construction
                If YesNCRadio2.Checked = True Then
                    ' Same as Alternative 1: these fields are checked only when YesNCRadio2 is
                    ' checked.
                    Dim NCTrafficD As Double
                    ' Alternative 2 repeats the Alternative 1 sequence with controls ending in 2
                    ' or prefixed A2. It checks the new construction fields when YesNCRadio2 is
                    ' checked, then the count combo, then the cumulative activity blocks, then
                    ' SavageTxt2.
                    Dim NCAdminD As Double
                    Dim NCUnitCostD As Double
                    Dim NumWorkDaysD As Double
                    Try
                        ' Only Alternative 2 controls are read in this branch. When nalt is 1, a
                        ' bad value in NCUnitCostTxt1 or any other Alternative 1 box is not seen,
                        ' so a call with nalt = 1 says nothing about the other alternatives.
                        NCUnitCostD = Convert.ToDouble(NCUnitCostTxt2.Text)
                    Catch excep As Exception
                        MessageBox.Show("Alternative 2 new construction unit cost is not entered correctly")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                    Try
                        NCAdminD = Convert.ToDouble(NCAdminTxt2.Text)
                    Catch excep As Exception
                        MessageBox.Show("Alternative 2 new construction eng & admin cost is not entered correctly")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                    Try
                        NCTrafficD = Convert.ToDouble(NCTrafficTxt2.Text)
                    Catch excep As Exception
                        MessageBox.Show("Alternative 2 new construction traffic control cost is not entered correctly")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                    Try
                        NumWorkDaysD = Convert.ToDouble(NCWorkDayTxt2.Text)
                    Catch excep As Exception
                        MessageBox.Show("Alternative 2 new construction number of work days is not entered correctly")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                End If

                ' Alternative 2 reads A2NumMaintMethodCombo. The activity fields it checks all
                ' carry the A2 prefix.
                Dim icount As Integer
                ' The same late-bound = Nothing comparison as in Alternative 1 applies here.
                If A2NumMaintMethodCombo.SelectedItem = Nothing Then
                    ' As in Alternative 1, this exit comes before SavageTxt2 is examined. A
                    ' missing count is reported even when the salvage box is also blank.
                    MessageBox.Show("Alternative 2 number of R/R activities is not selected")
                    CheckDataEntryCorrect = False
                    Exit Function
                Else
                    ' CInt is outside any Try here as well, so an item that cannot convert is not
                    ' turned into a message.
                    icount = CInt(A2NumMaintMethodCombo.SelectedItem)
                    ' Cumulative as in Alternative 1: activity k is checked when icount is k or
                    ' more, and a count outside 1 to 5 checks none.
                    If icount = 1 Or icount = 2 Or icount = 3 Or icount = 4 Or icount = 5 Then
                        'R&R activity 1
                        Dim A2M1UnitCostD As Double, A2M1TrafficD As Double, A2M1AdminD As Double, A2M1NumWorkDaysD As Double
                        ' With an A2NumMaintMethodCombo item of 1, this is the only Alternative 2
                        ' activity block that runs, and the A2M2 to A2M5 boxes are not read.
                        Try
                            A2M1UnitCostD = Convert.ToDouble(A2M1UnitCostTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 2 R/R activity 1 unit cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A2M1AdminD = Convert.ToDouble(A2M1AdminTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 2 R/R activity 1 eng & admin cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A2M1TrafficD = Convert.ToDouble(A2M1TrafficTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 2 R/R activity 1 traffic control cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A2M1NumWorkDaysD = Convert.ToDouble(A2M1NumWorkDaysTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 2 R/R activity 1 number of work days is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                    End If

                    ' Activity 2 is required only for a count of two or more.
                    If icount = 2 Or icount = 3 Or icount = 4 Or icount = 5 Then
                        ' Take icount = 2 for Alternative 2, with valid A2M1 fields, a valid
                        ' A2M2UnitCostTxt and a bad A2M2AdminTxt. The checks run in field order,
                        ' so the activity 2 eng & admin message is shown.
                        Dim A2M2UnitCostD As Double, A2M2TrafficD As Double, A2M2AdminD As Double, A2M2NumWorkDaysD As Double
                        Try
                            A2M2UnitCostD = Convert.ToDouble(A2M2UnitCostTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 2 R/R activity 2 unit cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A2M2AdminD = Convert.ToDouble(A2M2AdminTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 2 R/R activity 2 eng & admin cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A2M2TrafficD = Convert.ToDouble(A2M2TrafficTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 2 R/R activity 2 traffic control cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A2M2NumWorkDaysD = Convert.ToDouble(A2M2NumWorkDaysTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 2 R/R activity 2 number of work days  is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                    End If


                    ' Activity 3 is required only for a count of three or more.
                    If icount = 3 Or icount = 4 Or icount = 5 Then
                        ' Activity 3 for Alternative 2 applies to counts 3, 4 and 5. An
                        ' out-of-range count such as 6 fails every one of these tests, so no
                        ' activity is checked and control goes to SavageTxt2.
                        Dim A2M3UnitCostD As Double, A2M3TrafficD As Double, A2M3AdminD As Double, A2M3NumWorkDaysD As Double
                        Try
                            A2M3UnitCostD = Convert.ToDouble(A2M3UnitCostTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 2 R/R activity 3 unit cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A2M3AdminD = Convert.ToDouble(A2M3AdminTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 2 R/R activity 3 eng & admin cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A2M3TrafficD = Convert.ToDouble(A2M3TrafficTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 2 R/R activity 3 traffic control cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A2M3NumWorkDaysD = Convert.ToDouble(A2M3NumWorkDaysTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 2 R/R activity 3 number of work days  is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                    End If

                    ' Activity 4 is required only for a count of four or more.
                    If icount = 4 Or icount = 5 Then
                        ' The first failing field ends the whole function. With icount = 4 and a
                        ' bad A2M4TrafficTxt, the user sees that message only after activities 1
                        ' to 3 and the first two activity 4 fields have all converted.
                        Dim A2M4UnitCostD As Double, A2M4TrafficD As Double, A2M4AdminD As Double, A2M4NumWorkDaysD As Double
                        Try
                            A2M4UnitCostD = Convert.ToDouble(A2M4UnitCostTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 2 R/R activity 4 unit cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A2M4AdminD = Convert.ToDouble(A2M4AdminTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 2 R/R activity 4 eng & admin cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A2M4TrafficD = Convert.ToDouble(A2M4TrafficTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 2 R/R activity 4 traffic control cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A2M4NumWorkDaysD = Convert.ToDouble(A2M4NumWorkDaysTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 2 R/R activity 4 number of work days  is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                    End If

                    ' Activity 5 is checked only for a count of exactly 5.
                    If icount = 5 Then
                        ' Activity 5 closes the count-driven checks for Alternative 2. After it
                        ' the Else of the count test ends, and SavageTxt2 is checked outside it.
                        Dim A2M5UnitCostD As Double, A2M5TrafficD As Double, A2M5AdminD As Double, A2M5NumWorkDaysD As Double
                        Try
                            A2M5UnitCostD = Convert.ToDouble(A2M5UnitCostTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 2 R/R activity 5 unit cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A2M5AdminD = Convert.ToDouble(A2M5AdminTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 2 R/R activity 5 eng & admin cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A2M5TrafficD = Convert.ToDouble(A2M5TrafficTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 2 R/R activity 5 traffic control cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A2M5NumWorkDaysD = Convert.ToDouble(A2M5NumWorkDaysTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 2 R/R activity 5 number of work days  is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                    End If

                End If
                'Savage cost
                Dim SavageD As Double
                ' The salvage cost is checked for Alternative 2 whatever the activity count.
                Try
                    ' SavageTxt2 is parsed like every other text field. A blank box fails here
                    ' even when no activity or new construction field applied.
                    SavageD = Convert.ToDouble(SavageTxt2.Text)
                Catch excep As Exception
                    MessageBox.Show("Alternative 2 savage cost is not entered correctly")
                    CheckDataEntryCorrect = False
                    Exit Function
                End Try
            ElseIf nalt = 2 Then
                '''' Alternative 3
                'New construction
                If YesNCRadio3.Checked = True Then
                    ' The new construction fields of Alternative 3 are checked only when
                    ' YesNCRadio3 is checked.
                    Dim NCTrafficD As Double
                    ' The new construction locals are declared again for Alternative 3 because
                    ' those of the earlier branches are out of scope here. Each ElseIf is a
                    ' separate block.
                    Dim NCAdminD As Double
                    Dim NCUnitCostD As Double
                    Dim NumWorkDaysD As Double
                    Try
                        ' With YesNCRadio3 unchecked, the first Alternative 3 field examined is
                        ' A3NumMaintMethodCombo. With it checked, the first is NCUnitCostTxt3.
                        ' There, an entry with group separators such as "1,250" passes under a
                        ' culture that uses commas for groups.
                        NCUnitCostD = Convert.ToDouble(NCUnitCostTxt3.Text)
                    Catch excep As Exception
                        MessageBox.Show("Alternative 3 new construction unit cost is not entered correctly")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                    Try
                        NCAdminD = Convert.ToDouble(NCAdminTxt3.Text)
                    Catch excep As Exception
                        MessageBox.Show("Alternative 3 new construction eng & admin cost is not entered correctly")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                    Try
                        NCTrafficD = Convert.ToDouble(NCTrafficTxt3.Text)
                    Catch excep As Exception
                        MessageBox.Show("Alternative 3 new construction traffic control cost is not entered correctly")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                    Try
                        NumWorkDaysD = Convert.ToDouble(NCWorkDayTxt3.Text)
                    Catch excep As Exception
                        MessageBox.Show("Alternative 3 new construction number of work days is not entered correctly")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                End If

                ' Alternative 3 reads A3NumMaintMethodCombo and the fields with the A3 prefix.
                Dim icount As Integer
                ' For Alternative 3 this comparison runs whether or not the new construction block
                ' was run. The count combo is required whatever YesNCRadio3 shows.
                If A3NumMaintMethodCombo.SelectedItem = Nothing Then
                    MessageBox.Show("Alternative 3 number of R/R activities is not selected")
                    CheckDataEntryCorrect = False
                    Exit Function
                Else
                    ' CInt is outside any Try, as in the other alternatives.
                    icount = CInt(A3NumMaintMethodCombo.SelectedItem)
                    ' Cumulative as in Alternative 1: activity k is checked when icount is k or
                    ' more.
                    If icount = 1 Or icount = 2 Or icount = 3 Or icount = 4 Or icount = 5 Then
                        'R&R activity 1
                        Dim A3M1UnitCostD As Double, A3M1TrafficD As Double, A3M1AdminD As Double, A3M1NumWorkDaysD As Double
                        ' A count of 1 runs only this block for Alternative 3. With item 1 and
                        ' valid A3M1 fields, the next field read is SavageTxt3.
                        Try
                            A3M1UnitCostD = Convert.ToDouble(A3M1UnitCostTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 3 R/R activity 1 unit cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A3M1AdminD = Convert.ToDouble(A3M1AdminTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 3 R/R activity 1 eng & admin cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A3M1TrafficD = Convert.ToDouble(A3M1TrafficTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 3 R/R activity 1 traffic control cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A3M1NumWorkDaysD = Convert.ToDouble(A3M1NumWorkDaysTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 3 R/R activity 1 number of work days is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                    End If

                    ' Activity 2 is required only for a count of two or more.
                    If icount = 2 Or icount = 3 Or icount = 4 Or icount = 5 Then
                        ' Counts 2 to 5 reach this block. The tests are separate Ifs, not ElseIf,
                        ' and that makes the checks cumulative: every block whose threshold the
                        ' count meets runs in turn.
                        Dim A3M2UnitCostD As Double, A3M2TrafficD As Double, A3M2AdminD As Double, A3M2NumWorkDaysD As Double
                        Try
                            A3M2UnitCostD = Convert.ToDouble(A3M2UnitCostTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 3 R/R activity 2 unit cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A3M2AdminD = Convert.ToDouble(A3M2AdminTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 3 R/R activity 2 eng & admin cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A3M2TrafficD = Convert.ToDouble(A3M2TrafficTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 3 R/R activity 2 traffic control cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A3M2NumWorkDaysD = Convert.ToDouble(A3M2NumWorkDaysTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 3 R/R activity 2 number of work days  is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                    End If

                    ' Activity 3 is required only for a count of three or more.
                    If icount = 3 Or icount = 4 Or icount = 5 Then
                        ' With a count of 3 for Alternative 3, twelve activity fields are checked
                        ' before SavageTxt3: A3M1 to A3M3, four each.
                        Dim A3M3UnitCostD As Double, A3M3TrafficD As Double, A3M3AdminD As Double, A3M3NumWorkDaysD As Double
                        Try
                            A3M3UnitCostD = Convert.ToDouble(A3M3UnitCostTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 3 R/R activity 3 unit cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A3M3AdminD = Convert.ToDouble(A3M3AdminTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 3 R/R activity 3 eng & admin cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A3M3TrafficD = Convert.ToDouble(A3M3TrafficTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 3 R/R activity 3 traffic control cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A3M3NumWorkDaysD = Convert.ToDouble(A3M3NumWorkDaysTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 3 R/R activity 3 number of work days  is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                    End If

                    ' Activity 4 is required only for a count of four or more.
                    If icount = 4 Or icount = 5 Then
                        ' A count of 4 adds these four Alternative 3 fields to the twelve from
                        ' activities 1 to 3.
                        Dim A3M4UnitCostD As Double, A3M4TrafficD As Double, A3M4AdminD As Double, A3M4NumWorkDaysD As Double
                        Try
                            A3M4UnitCostD = Convert.ToDouble(A3M4UnitCostTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 3 R/R activity 4 unit cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A3M4AdminD = Convert.ToDouble(A3M4AdminTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 3 R/R activity 4 eng & admin cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A3M4TrafficD = Convert.ToDouble(A3M4TrafficTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 3 R/R activity 4 traffic control cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A3M4NumWorkDaysD = Convert.ToDouble(A3M4NumWorkDaysTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 3 R/R activity 4 number of work days  is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                    End If

                    ' Activity 5 is checked only for a count of exactly 5.
                    If icount = 5 Then
                        ' Only a count of exactly 5 reaches this block. A count above 5 matches
                        ' none of the five tests, so it checks no activity at all rather than all
                        ' five.
                        Dim A3M5UnitCostD As Double, A3M5TrafficD As Double, A3M5AdminD As Double, A3M5NumWorkDaysD As Double
                        Try
                            A3M5UnitCostD = Convert.ToDouble(A3M5UnitCostTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 3 R/R activity 5 unit cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A3M5AdminD = Convert.ToDouble(A3M5AdminTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 3 R/R activity 5 eng & admin cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A3M5TrafficD = Convert.ToDouble(A3M5TrafficTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 3 R/R activity 5 traffic control cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A3M5NumWorkDaysD = Convert.ToDouble(A3M5NumWorkDaysTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 3 R/R activity 5 number of work days  is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                    End If

                End If
                'Savage cost
                Dim SavageD As Double
                ' The salvage cost is checked for Alternative 3 whatever the activity count.
                Try
                    ' SavageTxt3 is checked after the count-driven blocks, whatever the count, and
                    ' is the last field examined for Alternative 3.
                    SavageD = Convert.ToDouble(SavageTxt3.Text)
                Catch excep As Exception
                    MessageBox.Show("Alternative 3 savage cost is not entered correctly")
                    CheckDataEntryCorrect = False
                    Exit Function
                End Try
            ElseIf nalt = 3 Then
                '''' ALternative 4
                'New construction
                If YesNCRadio4.Checked = True Then
                    ' The new construction fields of Alternative 4 are checked only when
                    ' YesNCRadio4 is checked.
                    Dim NCTrafficD As Double
                    ' The ElseIf chain on nalt is late-bound because nalt is typed Object, and
                    ' each test compares it at run time with an integer. Only the first matching
                    ' branch runs, so at most one alternative's fields are examined per call.
                    Dim NCAdminD As Double
                    Dim NCUnitCostD As Double
                    Dim NumWorkDaysD As Double
                    Try
                        ' With YesNCRadio4 checked, "7E2" passes here and gives 700, while text
                        ' with letters outside a number fails with this message.
                        NCUnitCostD = Convert.ToDouble(NCUnitCostTxt4.Text)
                    Catch excep As Exception
                        MessageBox.Show("Alternative 4 new construction unit cost is not entered correctly")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                    Try
                        NCAdminD = Convert.ToDouble(NCAdminTxt4.Text)
                    Catch excep As Exception
                        MessageBox.Show("Alternative 4 new construction eng & admin cost is not entered correctly")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                    Try
                        NCTrafficD = Convert.ToDouble(NCTrafficTxt4.Text)
                    Catch excep As Exception
                        MessageBox.Show("Alternative 4 new construction traffic control cost is not entered correctly")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                    Try
                        NumWorkDaysD = Convert.ToDouble(NCWorkDayTxt4.Text)
                    Catch excep As Exception
                        MessageBox.Show("Alternative 4 new construction number of work days is not entered correctly")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                End If

                ' Alternative 4 reads A4NumMaintMethodCombo and the fields with the A4 prefix.
                Dim icount As Integer
                ' This is reached whether or not the Alternative 4 new construction fields were
                ' checked. A missing selection in A4NumMaintMethodCombo ends the call before any
                ' A4 activity field or SavageTxt4 is read.
                If A4NumMaintMethodCombo.SelectedItem = Nothing Then
                    MessageBox.Show("Alternative 4 number of R/R activities is not selected")
                    CheckDataEntryCorrect = False
                    Exit Function
                Else
                    ' CInt is outside any Try, as in the other alternatives.
                    icount = CInt(A4NumMaintMethodCombo.SelectedItem)
                    ' Cumulative as in Alternative 1: activity k is checked when icount is k or
                    ' more.
                    If icount = 1 Or icount = 2 Or icount = 3 Or icount = 4 Or icount = 5 Then
                        'R&R activity 1
                        Dim A4M1UnitCostD As Double, A4M1TrafficD As Double, A4M1AdminD As Double, A4M1NumWorkDaysD As Double
                        ' Alternative 4 activity fields use the A4M prefix followed by the
                        ' activity number. This block reads the A4M1 fields for any count from 1
                        ' to 5.
                        Try
                            A4M1UnitCostD = Convert.ToDouble(A4M1UnitCostTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 4 R/R activity 1 unit cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A4M1AdminD = Convert.ToDouble(A4M1AdminTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 4 R/R activity 1 eng & admin cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A4M1TrafficD = Convert.ToDouble(A4M1TrafficTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 4 R/R activity 1 traffic control cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A4M1NumWorkDaysD = Convert.ToDouble(A4M1NumWorkDaysTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 4 R/R activity 1 number of work days is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                    End If

                    ' Activity 2 is required only for a count of two or more.
                    If icount = 2 Or icount = 3 Or icount = 4 Or icount = 5 Then
                        ' With a count of 2, Alternative 4 checks A4M1 and then A4M2 in full, then
                        ' SavageTxt4, and skips A4M3 to A4M5.
                        Dim A4M2UnitCostD As Double, A4M2TrafficD As Double, A4M2AdminD As Double, A4M2NumWorkDaysD As Double
                        Try
                            A4M2UnitCostD = Convert.ToDouble(A4M2UnitCostTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 4 R/R activity 2 unit cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A4M2AdminD = Convert.ToDouble(A4M2AdminTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 4 R/R activity 2 eng & admin cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A4M2TrafficD = Convert.ToDouble(A4M2TrafficTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 4 R/R activity 2 traffic control cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A4M2NumWorkDaysD = Convert.ToDouble(A4M2NumWorkDaysTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 4 R/R activity 2 number of work days  is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                    End If

                    ' Activity 3 is required only for a count of three or more.
                    If icount = 3 Or icount = 4 Or icount = 5 Then
                        ' Activity 3 of Alternative 4 is skipped for counts 1 and 2. A blank
                        ' A4M3UnitCostTxt matters only for counts 3 to 5.
                        Dim A4M3UnitCostD As Double, A4M3TrafficD As Double, A4M3AdminD As Double, A4M3NumWorkDaysD As Double
                        Try
                            A4M3UnitCostD = Convert.ToDouble(A4M3UnitCostTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 4 R/R activity 3 unit cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A4M3AdminD = Convert.ToDouble(A4M3AdminTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 4 R/R activity 3 eng & admin cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A4M3TrafficD = Convert.ToDouble(A4M3TrafficTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 4 R/R activity 3 traffic control cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A4M3NumWorkDaysD = Convert.ToDouble(A4M3NumWorkDaysTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 4 R/R activity 3 number of work days  is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                    End If

                    ' Activity 4 is required only for a count of four or more.
                    If icount = 4 Or icount = 5 Then
                        ' Alternative 4 activity 4 is checked for counts 4 and 5. With a count of
                        ' 4 it is the last activity block before SavageTxt4.
                        Dim A4M4UnitCostD As Double, A4M4TrafficD As Double, A4M4AdminD As Double, A4M4NumWorkDaysD As Double
                        Try
                            A4M4UnitCostD = Convert.ToDouble(A4M4UnitCostTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 4 R/R activity 4 unit cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A4M4AdminD = Convert.ToDouble(A4M4AdminTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 4 R/R activity 4 eng & admin cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A4M4TrafficD = Convert.ToDouble(A4M4TrafficTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 4 R/R activity 4 traffic control cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A4M4NumWorkDaysD = Convert.ToDouble(A4M4NumWorkDaysTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 4 R/R activity 4 number of work days  is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                    End If

                    ' Activity 5 is checked only for a count of exactly 5.
                    If icount = 5 Then
                        ' With a count of 5, every A4M block runs for Alternative 4. The first
                        ' failing field among the twenty ends the call with its own message.
                        Dim A4M5UnitCostD As Double, A4M5TrafficD As Double, A4M5AdminD As Double, A4M5NumWorkDaysD As Double
                        Try
                            A4M5UnitCostD = Convert.ToDouble(A4M5UnitCostTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 4 R/R activity 5 unit cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A4M5AdminD = Convert.ToDouble(A4M5AdminTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 4 R/R activity 5 eng & admin cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A4M5TrafficD = Convert.ToDouble(A4M5TrafficTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 4 R/R activity 5 traffic control cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A4M5NumWorkDaysD = Convert.ToDouble(A4M5NumWorkDaysTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 4 R/R activity 5 number of work days  is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                    End If

                End If
                'Savage cost
                Dim SavageD As Double
                ' The salvage cost is checked for Alternative 4 whatever the activity count.
                Try
                    ' SavageTxt4 sits outside the count If, as in Alternatives 1 to 3. It is read
                    ' after the activity blocks for any count, including a count outside 1 to 5.
                    SavageD = Convert.ToDouble(SavageTxt4.Text)
                Catch excep As Exception
                    MessageBox.Show("Alternative 4 savage cost is not entered correctly")
                    CheckDataEntryCorrect = False
                    Exit Function
                End Try
            ElseIf nalt = 4 Then
                '''' Alternative 5
                'New construction
                If YesNCRadio5.Checked = True Then
                    ' The new construction fields of Alternative 5 are checked only when
                    ' YesNCRadio5 is checked.
                    Dim NCTrafficD As Double
                    ' Alternative 5 follows the same pattern with controls ending in 5 or prefixed
                    ' A5. nalt must be 4 to reach this branch, since the alternatives are numbered
                    ' from zero.
                    Dim NCAdminD As Double
                    Dim NCUnitCostD As Double
                    Dim NumWorkDaysD As Double
                    Try
                        ' NCUnitCostTxt5 is parsed under the current culture. Where the decimal
                        ' separator is a comma, "2,5" means two and a half, while a culture using
                        ' commas for groups reads it as 25. The same text can therefore pass under
                        ' both cultures with different values.
                        NCUnitCostD = Convert.ToDouble(NCUnitCostTxt5.Text)
                    Catch excep As Exception
                        MessageBox.Show("Alternative 5 new construction unit cost is not entered correctly")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                    Try
                        NCAdminD = Convert.ToDouble(NCAdminTxt5.Text)
                    Catch excep As Exception
                        MessageBox.Show("Alternative 5 new construction eng & admin cost is not entered correctly")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                    Try
                        NCTrafficD = Convert.ToDouble(NCTrafficTxt5.Text)
                    Catch excep As Exception
                        MessageBox.Show("Alternative 5 new construction traffic control cost is not entered correctly")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                    Try
                        NumWorkDaysD = Convert.ToDouble(NCWorkDayTxt5.Text)
                    Catch excep As Exception
                        MessageBox.Show("Alternative 5 new construction number of work days is not entered correctly")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End Try
                End If

                ' Alternative 5 reads A5NumMaintMethodCombo and the fields with the A5 prefix.
                Dim icount As Integer
                ' Because the Alternative 5 salvage check sits inside the Else of this test, this
                ' Exit Function is what keeps a missing count from reaching the True assignment.
                ' Without it, a missing count would skip both the activities and SavageTxt5 and
                ' then return True after the message.
                If A5NumMaintMethodCombo.SelectedItem = Nothing Then
                    MessageBox.Show("Alternative 5 number of R/R activities is not selected")
                    CheckDataEntryCorrect = False
                    Exit Function
                Else
                    ' CInt is outside any Try, as in the other alternatives.
                    icount = CInt(A5NumMaintMethodCombo.SelectedItem)
                    ' Cumulative as in Alternative 1: activity k is checked when icount is k or
                    ' more.
                    If icount = 1 Or icount = 2 Or icount = 3 Or icount = 4 Or icount = 5 Then
                        'R&R activity 1
                        Dim A5M1UnitCostD As Double, A5M1TrafficD As Double, A5M1AdminD As Double, A5M1NumWorkDaysD As Double
                        ' With a count of 1 for Alternative 5, only the A5M1 fields are checked
                        ' before SavageTxt5.
                        Try
                            A5M1UnitCostD = Convert.ToDouble(A5M1UnitCostTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 5 R/R activity 1 unit cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A5M1AdminD = Convert.ToDouble(A5M1AdminTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 5 R/R activity 1 eng & admin cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A5M1TrafficD = Convert.ToDouble(A5M1TrafficTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 5 R/R activity 1 traffic control cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A5M1NumWorkDaysD = Convert.ToDouble(A5M1NumWorkDaysTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 5 R/R activity 1 number of work days is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                    End If

                    ' Activity 2 is required only for a count of two or more.
                    If icount = 2 Or icount = 3 Or icount = 4 Or icount = 5 Then
                        ' Counts 2 to 5 require activity 2 of Alternative 5. With a count of 3,
                        ' A5M1, A5M2 and A5M3 are each checked in full, twelve fields in all.
                        Dim A5M2UnitCostD As Double, A5M2TrafficD As Double, A5M2AdminD As Double, A5M2NumWorkDaysD As Double
                        Try
                            A5M2UnitCostD = Convert.ToDouble(A5M2UnitCostTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 5 R/R activity 2 unit cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A5M2AdminD = Convert.ToDouble(A5M2AdminTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 5 R/R activity 2 eng & admin cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A5M2TrafficD = Convert.ToDouble(A5M2TrafficTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 5 R/R activity 2 traffic control cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A5M2NumWorkDaysD = Convert.ToDouble(A5M2NumWorkDaysTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 5 R/R activity 2 number of work days  is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                    End If

                    ' Activity 3 is required only for a count of three or more.
                    If icount = 3 Or icount = 4 Or icount = 5 Then
                        ' For a count of 2, this activity 3 block of Alternative 5 and the two
                        ' after it are skipped.
                        Dim A5M3UnitCostD As Double, A5M3TrafficD As Double, A5M3AdminD As Double, A5M3NumWorkDaysD As Double
                        Try
                            A5M3UnitCostD = Convert.ToDouble(A5M3UnitCostTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 5 R/R activity 3 unit cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A5M3AdminD = Convert.ToDouble(A5M3AdminTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 5 R/R activity 3 eng & admin cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A5M3TrafficD = Convert.ToDouble(A5M3TrafficTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 5 R/R activity 3 traffic control cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A5M3NumWorkDaysD = Convert.ToDouble(A5M3NumWorkDaysTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 5 R/R activity 3 number of work days  is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                    End If

                    ' Activity 4 is required only for a count of four or more.
                    If icount = 4 Or icount = 5 Then
                        ' For Alternative 5, a count of 4 checks sixteen activity fields, the A5M1
                        ' to A5M4 blocks, and skips A5M5.
                        Dim A5M4UnitCostD As Double, A5M4TrafficD As Double, A5M4AdminD As Double, A5M4NumWorkDaysD As Double
                        Try
                            A5M4UnitCostD = Convert.ToDouble(A5M4UnitCostTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 5 R/R activity 4 unit cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A5M4AdminD = Convert.ToDouble(A5M4AdminTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 5 R/R activity 4 eng & admin cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A5M4TrafficD = Convert.ToDouble(A5M4TrafficTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 5 R/R activity 4 traffic control cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A5M4NumWorkDaysD = Convert.ToDouble(A5M4NumWorkDaysTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 5 R/R activity 4 number of work days  is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                    End If

                    ' Activity 5 is checked only for a count of exactly 5.
                    If icount = 5 Then
                        ' This is the last activity block. With a count of 5 and all A5M fields
                        ' valid, SavageTxt5 is the only field left before the True assignment.
                        Dim A5M5UnitCostD As Double, A5M5TrafficD As Double, A5M5AdminD As Double, A5M5NumWorkDaysD As Double
                        Try
                            A5M5UnitCostD = Convert.ToDouble(A5M5UnitCostTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 5 R/R activity 5 unit cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A5M5AdminD = Convert.ToDouble(A5M5AdminTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 5 R/R activity 5 eng & admin cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A5M5TrafficD = Convert.ToDouble(A5M5TrafficTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 5 R/R activity 5 traffic control cost is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                        Try
                            A5M5NumWorkDaysD = Convert.ToDouble(A5M5NumWorkDaysTxt.Text)
                        Catch excep As Exception
                            MessageBox.Show("Alternative 5 R/R activity 5 number of work days  is not entered correctly")
                            CheckDataEntryCorrect = False
                            Exit Function
                        End Try
                    End If
                    'Savage cost
                    Dim SavageD As Double
                    ' Unlike the other alternatives, this salvage check sits inside the Else of
                    ' the activity-count test. It is still reached on the same inputs, because the
                    ' no-selection branch always exits first.
                    Try
                        ' A failure here returns False after every applicable Alternative 5
                        ' activity field has passed. Success lets control leave both End Ifs and
                        ' reach the True assignment.
                        SavageD = Convert.ToDouble(SavageTxt5.Text)
                    Catch excep As Exception
                        MessageBox.Show("Alternative 5 savage cost is not entered correctly")
                        CheckDataEntryCorrect = False
                        Exit Function
                    End Try

                End If
            End If

            ' This is reached only after the rates are selected and every applicable field has
            ' converted. It is also reached when nalt is outside 0 to 4, in which case only the
            ' shared fields were checked.
            CheckDataEntryCorrect = True
        End If

    End Function
#End Region

End Class
