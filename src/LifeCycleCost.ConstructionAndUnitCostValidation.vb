' Checks and reformats the cost entries typed into the life-cycle cost form's text boxes. Each box
' has its own Validating handler, and each handler follows the same steps. It parses the text as a
' Double and writes it back in a fixed display format: whole units for admin, traffic and salvage
' amounts, and two decimals for activity unit costs. After a successful parse it sets the shared
' LCCADataChanged flag. A few boxes also set that flag from KeyDown as soon as a key is pressed.
' Only the message text and the format string differ from one handler to the next.
Imports System.Math
Imports FarPoint.Win.Spread
Partial Public Class LifeCycleCost
    Inherits Form

    ''' <summary>
    ''' Runs when focus leaves the alternative 2 new construction admin cost box. Typing 1234.56 and
    ''' tabbing away leaves "1,235" in the box. Typing "abc" shows a message, and the box keeps
    ''' "abc".
    ''' </summary>
    Private Sub NCAdminTxt2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NCAdminTxt2.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(NCAdminTxt2.Text)
            ' The "#,0." format drops the fraction by rounding and adds thousands grouping. For
            ' example, 1234.56 becomes "1,235" and 999.4 becomes "999". Anything that reads the
            ' box later sees the rounded whole number, not what was typed.
            NCAdminTxt2.Text = Format(num1, "#,0.")
        Catch ex As Exception
            ' The handler does not set e.Cancel in this branch. Focus still moves to the next
            ' control after the message box closes, and the bad text stays in the box as typed.
            MessageBox.Show("Alternative 2 new construction engineering & constract admin cost is not entered correctly")
            ' Leaving here skips the flag assignment below, so a failed parse by itself never
            ' marks the data as changed.
            Exit Sub
        End Try
        ' This line runs on every successful parse, even when the number is the same as before.
        ' Tabbing through an already formatted "1,235" still sets LCCADataChanged to True.
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Uses the same parse, round and flag steps as NCAdminTxt2_Validating, applied to the
    ''' alternative 3 admin cost box.
    ''' </summary>
    Private Sub NCAdminTxt3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NCAdminTxt3.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(NCAdminTxt3.Text)
            NCAdminTxt3.Text = Format(num1, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 3 new construction engineering & constract admin cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True

    End Sub

    ''' <summary>
    ''' Alternative 4 admin cost box, handled with the same whole-unit format and the same rule that
    ''' the flag is set only on success.
    ''' </summary>
    Private Sub NCAdminTxt4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NCAdminTxt4.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(NCAdminTxt4.Text)
            NCAdminTxt4.Text = Format(num1, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 4 new construction engineering & constract admin cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Alternative 5 admin cost box. An invalid entry such as "12a" shows its own message and
    ''' leaves LCCADataChanged as it was.
    ''' </summary>
    Private Sub NCAdminTxt5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NCAdminTxt5.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(NCAdminTxt5.Text)
            NCAdminTxt5.Text = Format(num1, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 5 new construction engineering & constract admin cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Traffic control cost boxes for each alternative follow the admin cost pattern. Each value is
    ''' rounded to whole units with grouping, so 25000.5 becomes "25,001".
    ''' </summary>
    Private Sub NCTrafficTxt1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NCTrafficTxt1.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(NCTrafficTxt1.Text)
            ' Format replaces the typed text, so a value keyed as "25000" is shown back as
            ' "25,000" once focus leaves.
            NCTrafficTxt1.Text = Format(num1, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 1 new construction traffic control cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Alternative 2 traffic control cost box, handled with the same steps.
    ''' </summary>
    Private Sub NCTrafficTxt2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NCTrafficTxt2.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(NCTrafficTxt2.Text)
            NCTrafficTxt2.Text = Format(num1, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 2 new construction traffic control cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Alternative 3 traffic control cost box, handled with the same steps.
    ''' </summary>
    Private Sub NCTrafficTxt3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NCTrafficTxt3.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(NCTrafficTxt3.Text)
            NCTrafficTxt3.Text = Format(num1, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 3 new construction traffic control cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Alternative 4 traffic control cost box, handled with the same steps.
    ''' </summary>
    Private Sub NCTrafficTxt4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NCTrafficTxt4.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(NCTrafficTxt4.Text)
            NCTrafficTxt4.Text = Format(num1, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 4 new construction traffic control cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Alternative 5 traffic control cost box. A failure here does not cancel the focus change.
    ''' </summary>
    Private Sub NCTrafficTxt5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NCTrafficTxt5.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(NCTrafficTxt5.Text)
            NCTrafficTxt5.Text = Format(num1, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 5 new construction traffic control cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub SavageTxt1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SavageTxt1.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(SavageTxt1.Text)
            ' Because the value is rounded in the text itself, any fractional salvage amount is
            ' lost from the box at this point.
            SavageTxt1.Text = Format(num1, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 1 salvage cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Alternative 2 salvage box, handled with the same steps.
    ''' </summary>
    Private Sub SavageTxt2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SavageTxt2.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(SavageTxt2.Text)
            SavageTxt2.Text = Format(num1, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 2 salvage cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Alternative 3 salvage box, handled with the same steps.
    ''' </summary>
    Private Sub SavageTxt3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SavageTxt3.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(SavageTxt3.Text)
            SavageTxt3.Text = Format(num1, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 3 salvage cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Alternative 4 salvage box, handled with the same steps.
    ''' </summary>
    Private Sub SavageTxt4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SavageTxt4.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(SavageTxt4.Text)
            SavageTxt4.Text = Format(num1, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 4 salvage cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Alternative 5 salvage box, handled with the same steps.
    ''' </summary>
    Private Sub SavageTxt5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SavageTxt5.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(SavageTxt5.Text)
            SavageTxt5.Text = Format(num1, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 5 salvage cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Marks the data as changed on any key press in this box, including keys that do not alter the
    ''' text, such as arrow keys. The flag is set before Validating checks the value, so an entry
    ''' that later fails to parse still leaves LCCADataChanged True.
    ''' </summary>
    Private Sub A1M1UnitCostTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A1M1UnitCostTxt.KeyDown
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Unit cost boxes keep two decimals instead of rounding to whole units. Entering 1234.5 shows
    ''' "1,234.50", and entering 7 shows "7.00".
    ''' </summary>
    Private Sub A1M1UnitCostTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A1M1UnitCostTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A1M1UnitCostTxt.Text)
            ' In "##,##0.00" the extra # placeholders do not change the grouping, which still
            ' falls every three digits. 1234567.891 becomes "1,234,567.89". A number rounded to
            ' two places here parses back unchanged the next time the handler runs.
            A1M1UnitCostTxt.Text = Format(num1, "##,##0.00")
        Catch ex As Exception
            ' The message names the alternative and activity, taken from the A and M numbers in
            ' the control name, so the user can find which box failed.
            MessageBox.Show("Alternative 1 Activity 1 unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Same key-press flagging as A1M1UnitCostTxt_KeyDown, for the alternative 1 activity 2 unit
    ''' cost box.
    ''' </summary>
    Private Sub A1M2UnitCostTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A1M2UnitCostTxt.KeyDown
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Alternative 1 activity 2 unit cost box. Through KeyDown the flag may already be True before
    ''' this runs, whatever the outcome of the parse.
    ''' </summary>
    Private Sub A1M2UnitCostTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A1M2UnitCostTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A1M2UnitCostTxt.Text)
            A1M2UnitCostTxt.Text = Format(num1, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 1 Activity 2 unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' This box has no KeyDown handler in this file. Here LCCADataChanged is set only when the
    ''' parse below succeeds.
    ''' </summary>
    Private Sub A1M3UnitCostTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A1M3UnitCostTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A1M3UnitCostTxt.Text)
            A1M3UnitCostTxt.Text = Format(num1, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 1 Activity 3 unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True

    End Sub


    ''' <summary>
    ''' Alternative 1 activity 4 unit cost box, using the same two-decimal format.
    ''' </summary>
    Private Sub A1M4UnitCostTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A1M4UnitCostTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A1M4UnitCostTxt.Text)
            A1M4UnitCostTxt.Text = Format(num1, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 1 Activity 4 unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True

    End Sub

    ''' <summary>
    ''' Alternative 1 activity 5 unit cost box, using the same two-decimal format.
    ''' </summary>
    Private Sub A1M5UnitCostTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A1M5UnitCostTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A1M5UnitCostTxt.Text)
            A1M5UnitCostTxt.Text = Format(num1, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 1 Activity 5 unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True

    End Sub

    ''' <summary>
    ''' Alternative 2 unit cost boxes for activities 1 to 5 follow. Each uses the two-decimal format
    ''' and its own message naming alternative 2.
    ''' </summary>
    Private Sub A2M1UnitCostTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A2M1UnitCostTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A2M1UnitCostTxt.Text)
            A2M1UnitCostTxt.Text = Format(num1, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 2 Activity 1 unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True

    End Sub

    ''' <summary>
    ''' Alternative 2 activity 2 unit cost box, handled with the same steps.
    ''' </summary>
    Private Sub A2M2UnitCostTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A2M2UnitCostTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A2M2UnitCostTxt.Text)
            A2M2UnitCostTxt.Text = Format(num1, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 2 Activity 2 unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True

    End Sub

    ''' <summary>
    ''' Alternative 2 activity 3 unit cost box, handled with the same steps.
    ''' </summary>
    Private Sub A2M3UnitCostTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A2M3UnitCostTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A2M3UnitCostTxt.Text)
            A2M3UnitCostTxt.Text = Format(num1, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 2 Activity 3 unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True

    End Sub

    ''' <summary>
    ''' Alternative 2 activity 4 unit cost box, handled with the same steps.
    ''' </summary>
    Private Sub A2M4UnitCostTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A2M4UnitCostTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A2M4UnitCostTxt.Text)
            A2M4UnitCostTxt.Text = Format(num1, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 2 Activity 4 unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True

    End Sub

    ''' <summary>
    ''' Alternative 2 activity 5 unit cost box, handled with the same steps.
    ''' </summary>
    Private Sub A2M5UnitCostTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A2M5UnitCostTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A2M5UnitCostTxt.Text)
            A2M5UnitCostTxt.Text = Format(num1, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 2 Activity 5 unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True

    End Sub

    ''' <summary>
    ''' Alternative 3 unit cost boxes for activities 1 to 5 follow, with identical parse and format
    ''' steps.
    ''' </summary>
    Private Sub A3M1UnitCostTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A3M1UnitCostTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A3M1UnitCostTxt.Text)
            A3M1UnitCostTxt.Text = Format(num1, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 3 Activity 1 unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True

    End Sub

    ''' <summary>
    ''' Alternative 3 activity 2 unit cost box, handled with the same steps.
    ''' </summary>
    Private Sub A3M2UnitCostTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A3M2UnitCostTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A3M2UnitCostTxt.Text)
            A3M2UnitCostTxt.Text = Format(num1, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 3 Activity 2 unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True

    End Sub

    ''' <summary>
    ''' Alternative 3 activity 3 unit cost box, handled with the same steps.
    ''' </summary>
    Private Sub A3M3UnitCostTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A3M3UnitCostTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A3M3UnitCostTxt.Text)
            A3M3UnitCostTxt.Text = Format(num1, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 3 Activity 3 unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True

    End Sub

    ''' <summary>
    ''' Alternative 3 activity 4 unit cost box, handled with the same steps.
    ''' </summary>
    Private Sub A3M4UnitCostTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A3M4UnitCostTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A3M4UnitCostTxt.Text)
            A3M4UnitCostTxt.Text = Format(num1, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 3 Activity 4 unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True

    End Sub

    ''' <summary>
    ''' Alternative 3 activity 5 unit cost box, handled with the same steps.
    ''' </summary>
    Private Sub A3M5UnitCostTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A3M5UnitCostTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A3M5UnitCostTxt.Text)
            A3M5UnitCostTxt.Text = Format(num1, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 3 Activity 5 unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True

    End Sub

    ''' <summary>
    ''' Alternative 4 unit cost boxes for activities 1 to 5 follow, with identical parse and format
    ''' steps.
    ''' </summary>
    Private Sub A4M1UnitCostTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A4M1UnitCostTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A4M1UnitCostTxt.Text)
            A4M1UnitCostTxt.Text = Format(num1, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 4 Activity 1 unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True

    End Sub

    ''' <summary>
    ''' Alternative 4 activity 2 unit cost box, handled with the same steps.
    ''' </summary>
    Private Sub A4M2UnitCostTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A4M2UnitCostTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A4M2UnitCostTxt.Text)
            A4M2UnitCostTxt.Text = Format(num1, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 4 Activity 2 unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True

    End Sub

    ''' <summary>
    ''' Alternative 4 activity 3 unit cost box, handled with the same steps.
    ''' </summary>
    Private Sub A4M3UnitCostTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A4M3UnitCostTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A4M3UnitCostTxt.Text)
            A4M3UnitCostTxt.Text = Format(num1, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 4 Activity 3 unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True

    End Sub

    ''' <summary>
    ''' Alternative 4 activity 4 unit cost box, handled with the same steps.
    ''' </summary>
    Private Sub A4M4UnitCostTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A4M4UnitCostTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A4M4UnitCostTxt.Text)
            A4M4UnitCostTxt.Text = Format(num1, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 4 Activity 4 unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True

    End Sub

    ''' <summary>
    ''' Alternative 4 activity 5 unit cost box, handled with the same steps.
    ''' </summary>
    Private Sub A4M5UnitCostTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A4M5UnitCostTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A4M5UnitCostTxt.Text)
            A4M5UnitCostTxt.Text = Format(num1, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 4 Activity 5 unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True

    End Sub

    ''' <summary>
    ''' Alternative 5 unit cost boxes for activities 1 to 5 follow. This group ends the unit cost
    ''' handlers.
    ''' </summary>
    Private Sub A5M1UnitCostTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A5M1UnitCostTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A5M1UnitCostTxt.Text)
            A5M1UnitCostTxt.Text = Format(num1, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 5 Activity 1 unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Alternative 5 activity 2 unit cost box, handled with the same steps.
    ''' </summary>
    Private Sub A5M2UnitCostTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A5M2UnitCostTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A5M2UnitCostTxt.Text)
            A5M2UnitCostTxt.Text = Format(num1, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 5 Activity 2 unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True

    End Sub

    ''' <summary>
    ''' Alternative 5 activity 3 unit cost box, handled with the same steps.
    ''' </summary>
    Private Sub A5M3UnitCostTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A5M3UnitCostTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A5M3UnitCostTxt.Text)
            A5M3UnitCostTxt.Text = Format(num1, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 5 Activity 3 unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True

    End Sub

    ''' <summary>
    ''' Alternative 5 activity 4 unit cost box, handled with the same steps.
    ''' </summary>
    Private Sub A5M4UnitCostTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A5M4UnitCostTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A5M4UnitCostTxt.Text)
            A5M4UnitCostTxt.Text = Format(num1, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 5 Activity 4 unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True

    End Sub

    ''' <summary>
    ''' Alternative 5 activity 5 unit cost box, handled with the same steps.
    ''' </summary>
    Private Sub A5M5UnitCostTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A5M5UnitCostTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A5M5UnitCostTxt.Text)
            A5M5UnitCostTxt.Text = Format(num1, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 5 Activity 5 unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True

    End Sub

    ''' <summary>
    ''' Marks the data as changed on any key press in the alternative 1 activity 1 engineering and
    ''' admin box. This happens before the value is checked.
    ''' </summary>
    Private Sub A1M1AdminTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A1M1AdminTxt.KeyDown
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Engineering and admin amounts per activity use the whole-unit "#,0." format, not the
    ''' two-decimal unit cost format. Entering 850.75 shows "851".
    ''' </summary>
    Private Sub A1M1AdminTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A1M1AdminTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A1M1AdminTxt.Text)
            ' Rounding here means a value typed with cents, such as 100.49, is stored back in the
            ' box as "100".
            A1M1AdminTxt.Text = Format(num1, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 1 Activity 1 engr & admin cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Same key-press flagging for the alternative 1 activity 2 engineering and admin box.
    ''' </summary>
    Private Sub A1M2AdminTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A1M2AdminTxt.KeyDown
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Alternative 1 activity 2 engineering and admin box. It rounds to whole units and sets the
    ''' flag only on a successful parse.
    ''' </summary>
    Private Sub A1M2AdminTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A1M2AdminTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A1M2AdminTxt.Text)
            A1M2AdminTxt.Text = Format(num1, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 1 Activity 2 engr & admin cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' This box has no KeyDown handler in this file, so only a successful parse here sets
    ''' LCCADataChanged.
    ''' </summary>
    Private Sub A1M3AdminTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A1M3AdminTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A1M3AdminTxt.Text)
            A1M3AdminTxt.Text = Format(num1, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 1 Activity 3 engr & admin cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True

    End Sub

    ''' <summary>
    ''' Alternative 1 activity 4 engineering and admin box, handled with the same whole-unit steps.
    ''' </summary>
    Private Sub A1M4AdminTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A1M4AdminTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A1M4AdminTxt.Text)
            A1M4AdminTxt.Text = Format(num1, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 1 Activity 4 engr & admin cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True

    End Sub

    ''' <summary>
    ''' Alternative 1 activity 5 engineering and admin box, the last handler in this file. An empty
    ''' box here shows the message and leaves the flag unchanged.
    ''' </summary>
    Private Sub A1M5AdminTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A1M5AdminTxt.Validating
        Try
            Dim num1 As Double = Convert.ToDouble(A1M5AdminTxt.Text)
            A1M5AdminTxt.Text = Format(num1, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 1 Activity 5 engr & admin cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True

    End Sub

End Class
