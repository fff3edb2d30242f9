' Checks and tidies the cost figures typed into the form's engineering-and-administration and
' traffic-control text boxes, with one Validating handler per box, each named in its message by
' alternative and activity number. Every handler follows the same path: when focus leaves its box,
' it parses the text as a Double, writes it back rounded to a whole number with group separators,
' and then raises the form-level LCCADataChanged flag. A bad entry shows a message naming the box
' and returns before the flag is set, leaving the typed text in place. The handlers share no state
' besides that flag and their own boxes, and none of them depends on another running first.
Imports System.Data.OleDb
Imports FarPoint.Win.Chart
Partial Public Class LifeCycleCost
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs each time focus leaves the box, whether or not the text was edited, so tabbing through
    ''' a valid box still repeats the parse, rewrite and flag steps; sender and e are not read.
    ''' </summary>
    Private Sub A2M1AdminTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A2M1AdminTxt.Validating
        Try
            Dim adminCost As Double = Convert.ToDouble(A2M1AdminTxt.Text)
            ' The pattern rounds to a whole number and adds group separators, so 1234567.6 is
            ' written back as 1,234,568, and the fraction is gone from the box from then on.
            A2M1AdminTxt.Text = Format(adminCost, "#,0.")
        Catch ex As Exception
            ' The Catch takes any exception from the parse or the rewrite; e.Cancel is left unset,
            ' so focus still moves on after the message and the box keeps the text as typed.
            MessageBox.Show("Alternative 2 Activity 1 engr & admin cost is not entered correctly")
            ' Leaving here skips the flag below, so a rejected entry never marks the data as
            ' changed.
            Exit Sub
        End Try
        ' Set after every successful parse, even when the figure equals the one already there,
        ' because nothing compares the new value with the old.
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Same steps as the Activity 1 handler, bound to the Activity 2 box through its Handles
    ''' clause; a change to one handler's format or message does not carry over to the others.
    ''' </summary>
    Private Sub A2M2AdminTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A2M2AdminTxt.Validating
        Try
            ' Text already rewritten by an earlier pass, such as "12,500", parses again because
            ' group separators are accepted, so leaving the box a second time keeps 12500
            ' unchanged.
            Dim adminCost As Double = Convert.ToDouble(A2M2AdminTxt.Text)
            ' Negative figures pass with no range check: "-1500" comes back as "-1,500" and still
            ' sets the flag.
            A2M2AdminTxt.Text = Format(adminCost, "#,0.")
        Catch ex As Exception
            ' The message text is the only sign of which box failed, since every handler has the
            ' same Catch shape.
            MessageBox.Show("Alternative 2 Activity 2 engr & admin cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Reads and writes only its own control, so the order in which the boxes lose focus does not
    ''' affect the result.
    ''' </summary>
    Private Sub A2M3AdminTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A2M3AdminTxt.Validating
        Try
            ' An exponent form is accepted as well: "1.5e3" parses to 1500 and is shown as
            ' "1,500".
            Dim adminCost As Double = Convert.ToDouble(A2M3AdminTxt.Text)
            ' Writing Text from inside Validating does not raise Validating again, so there is no
            ' loop; it can raise TextChanged for whatever handles that event.
            A2M3AdminTxt.Text = Format(adminCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 2 Activity 3 engr & admin cost is not entered correctly")
            Exit Sub
        End Try
        ' Reached only when both the parse and the rewrite succeed.
        LCCADataChanged = True
    End Sub

    Private Sub A2M4AdminTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A2M4AdminTxt.Validating
        Try
            ' A value below one half rounds away: "0.4" is shown as "0", yet the flag is still set
            ' because the parse itself succeeded.
            Dim adminCost As Double = Convert.ToDouble(A2M4AdminTxt.Text)
            A2M4AdminTxt.Text = Format(adminCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 2 Activity 4 engr & admin cost is not entered correctly")
            ' Returning here leaves LCCADataChanged as it was, which may already be True from an
            ' earlier valid edit.
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A2M5AdminTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A2M5AdminTxt.Validating
        Try
            ' Spaces around the number are allowed, so " 750 " is accepted and rewritten as "750"
            ' without them.
            Dim adminCost As Double = Convert.ToDouble(A2M5AdminTxt.Text)
            A2M5AdminTxt.Text = Format(adminCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 2 Activity 5 engr & admin cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Alternative 3 handlers begin here; they differ from the Alternative 2 ones only in the
    ''' control after Handles and in the message wording.
    ''' </summary>
    Private Sub A3M1AdminTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A3M1AdminTxt.Validating
        Try
            ' The decimal and group separators come from the current culture, so the same typed
            ' text can parse to a different value, or fail, under another regional setting.
            Dim adminCost As Double = Convert.ToDouble(A3M1AdminTxt.Text)
            A3M1AdminTxt.Text = Format(adminCost, "#,0.")
        Catch ex As Exception
            ' The exception's own details are discarded; only this fixed text reaches the user.
            MessageBox.Show("Alternative 3 Activity 1 engr & admin cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub


    Private Sub A3M2AdminTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A3M2AdminTxt.Validating
        Try
            ' Parentheses are not read as a negative sign here, so "(500)" fails and shows the
            ' message instead of becoming -500.
            Dim adminCost As Double = Convert.ToDouble(A3M2AdminTxt.Text)
            A3M2AdminTxt.Text = Format(adminCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 3 Activity 2 engr & admin cost is not entered correctly")
            Exit Sub
        End Try
        ' The flag is the only effect outside the box itself; no total or chart is recalculated in
        ' this handler.
        LCCADataChanged = True
    End Sub

    Private Sub A3M3AdminTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A3M3AdminTxt.Validating
        Try
            ' The parsed value lives only in this local; what persists is the reformatted text, so
            ' later readers of the box see the rounded figure.
            Dim adminCost As Double = Convert.ToDouble(A3M3AdminTxt.Text)
            A3M3AdminTxt.Text = Format(adminCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 3 Activity 3 engr & admin cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A3M4AdminTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A3M4AdminTxt.Validating
        Try
            ' A grouped entry with an exponent, such as "2,000e1", is still read as 20000 because
            ' both group separators and exponents are allowed.
            Dim adminCost As Double = Convert.ToDouble(A3M4AdminTxt.Text)
            A3M4AdminTxt.Text = Format(adminCost, "#,0.")
        Catch ex As Exception
            ' Raised after the box has already lost focus, so the user must return to the box to
            ' correct it.
            MessageBox.Show("Alternative 3 Activity 4 engr & admin cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A3M5AdminTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A3M5AdminTxt.Validating
        Try
            Dim adminCost As Double = Convert.ToDouble(A3M5AdminTxt.Text)
            A3M5AdminTxt.Text = Format(adminCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 3 Activity 5 engr & admin cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A4M1AdminTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A4M1AdminTxt.Validating
        Try
            Dim adminCost As Double = Convert.ToDouble(A4M1AdminTxt.Text)
            ' Already whole numbers keep their value and gain only grouping: "45000" becomes
            ' "45,000".
            A4M1AdminTxt.Text = Format(adminCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 4 Activity 1 engr & admin cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A4M2AdminTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A4M2AdminTxt.Validating
        Try
            Dim adminCost As Double = Convert.ToDouble(A4M2AdminTxt.Text)
            A4M2AdminTxt.Text = Format(adminCost, "#,0.")
        Catch ex As Exception
            ' The wording names the alternative and the activity so the user can find the box,
            ' since focus is not sent back to it.
            MessageBox.Show("Alternative 4 Activity 2 engr & admin cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A4M3AdminTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A4M3AdminTxt.Validating
        Try
            Dim adminCost As Double = Convert.ToDouble(A4M3AdminTxt.Text)
            ' Once rounded, the figure cannot be recovered from the box: 999.5 and 1000.2 both
            ' show as "1,000".
            A4M3AdminTxt.Text = Format(adminCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 4 Activity 3 engr & admin cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A4M4AdminTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A4M4AdminTxt.Validating
        Try
            Dim adminCost As Double = Convert.ToDouble(A4M4AdminTxt.Text)
            A4M4AdminTxt.Text = Format(adminCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 4 Activity 4 engr & admin cost is not entered correctly")
            Exit Sub
        End Try
        ' Nothing distinguishes a real edit from a re-validation of unchanged text; both raise the
        ' flag.
        LCCADataChanged = True
    End Sub

    Private Sub A4M5AdminTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A4M5AdminTxt.Validating
        Try
            ' A value with only a leading decimal point, such as ".75", parses to 0.75 and is then
            ' shown as "1".
            Dim adminCost As Double = Convert.ToDouble(A4M5AdminTxt.Text)
            A4M5AdminTxt.Text = Format(adminCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 4 Activity 5 engr & admin cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A5M1AdminTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A5M1AdminTxt.Validating
        Try
            Dim adminCost As Double = Convert.ToDouble(A5M1AdminTxt.Text)
            ' Uses the same culture-dependent parse as every other box, so these figures match the
            ' earlier alternatives in format.
            A5M1AdminTxt.Text = Format(adminCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 5 Activity 1 engr & admin cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A5M2AdminTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A5M2AdminTxt.Validating
        Try
            Dim adminCost As Double = Convert.ToDouble(A5M2AdminTxt.Text)
            A5M2AdminTxt.Text = Format(adminCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 5 Activity 2 engr & admin cost is not entered correctly")
            Exit Sub
        End Try
        ' The flag is never cleared by any handler here; clearing it has to happen elsewhere on
        ' the form.
        LCCADataChanged = True
    End Sub

    Private Sub A5M3AdminTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A5M3AdminTxt.Validating
        Try
            Dim adminCost As Double = Convert.ToDouble(A5M3AdminTxt.Text)
            A5M3AdminTxt.Text = Format(adminCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 5 Activity 3 engr & admin cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A5M4AdminTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A5M4AdminTxt.Validating
        Try
            Dim adminCost As Double = Convert.ToDouble(A5M4AdminTxt.Text)
            ' Very large values within Double's range still parse and are written with grouping;
            ' no upper limit is applied.
            A5M4AdminTxt.Text = Format(adminCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 5 Activity 4 engr & admin cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A5M5AdminTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A5M5AdminTxt.Validating
        Try
            Dim adminCost As Double = Convert.ToDouble(A5M5AdminTxt.Text)
            ' After this rewrite, later passes over the same box produce the same text, because
            ' "#,0." output parses back to the same whole number.
            A5M5AdminTxt.Text = Format(adminCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 5 Activity 5 engr & admin cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Traffic-control handlers start here and use the same parse, round, flag sequence as the
    ''' admin ones, with trafficCost in place of adminCost.
    ''' </summary>
    Private Sub A1M1TrafficTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A1M1TrafficTxt.Validating
        Try
            ' Same parse rules as the admin boxes: group separators, sign, exponent and
            ' surrounding spaces are allowed, a currency symbol is not.
            Dim trafficCost As Double = Convert.ToDouble(A1M1TrafficTxt.Text)
            ' Rounds to a whole number with grouping, so 8250.5 becomes a whole-number figure near
            ' 8,250 and any cents are dropped from the box.
            A1M1TrafficTxt.Text = Format(trafficCost, "#,0.")
        Catch ex As Exception
            ' Focus is not held on failure; the message is the only feedback, and the bad text
            ' stays in the box.
            MessageBox.Show("Alternative 1 Activity 1 traffic control cost is not entered correctly")
            Exit Sub
        End Try
        ' Raised only for a parsed value, so a failed traffic entry leaves the form's changed
        ' state as it was.
        LCCADataChanged = True
    End Sub

    Private Sub A1M2TrafficTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A1M2TrafficTxt.Validating
        Try
            Dim trafficCost As Double = Convert.ToDouble(A1M2TrafficTxt.Text)
            A1M2TrafficTxt.Text = Format(trafficCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 1 Activity 2 traffic control cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A1M3TrafficTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A1M3TrafficTxt.Validating
        Try
            ' An entry such as "3 000" with a space as a separator fails unless the current
            ' culture's group separator is a space.
            Dim trafficCost As Double = Convert.ToDouble(A1M3TrafficTxt.Text)
            A1M3TrafficTxt.Text = Format(trafficCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 1 Activity 3 traffic control cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub
    Private Sub A1M4TrafficTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A1M4TrafficTxt.Validating
        Try
            Dim trafficCost As Double = Convert.ToDouble(A1M4TrafficTxt.Text)
            ' Zero is a valid entry: "0" parses and is shown as "0", and it still marks the data
            ' as changed.
            A1M4TrafficTxt.Text = Format(trafficCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 1 Activity 4 traffic control cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub
    Private Sub A1M5TrafficTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A1M5TrafficTxt.Validating
        Try
            Dim trafficCost As Double = Convert.ToDouble(A1M5TrafficTxt.Text)
            A1M5TrafficTxt.Text = Format(trafficCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 1 Activity 5 traffic control cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub
    Private Sub A2M1TrafficTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A2M1TrafficTxt.Validating
        Try
            ' Alternative 2 traffic box, Activity 1; the parsed value is discarded once the
            ' rewrite is done, so only the box text carries it forward.
            Dim trafficCost As Double = Convert.ToDouble(A2M1TrafficTxt.Text)
            A2M1TrafficTxt.Text = Format(trafficCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 2 Activity 1 traffic control cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A2M2TrafficTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A2M2TrafficTxt.Validating
        Try
            Dim trafficCost As Double = Convert.ToDouble(A2M2TrafficTxt.Text)
            ' Tabbing straight past a box that already holds "1,200" parses to 1200 and writes
            ' "1,200" back, a no-op on the text.
            A2M2TrafficTxt.Text = Format(trafficCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 2 Activity 2 traffic control cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A2M3TrafficTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A2M3TrafficTxt.Validating
        Try
            Dim trafficCost As Double = Convert.ToDouble(A2M3TrafficTxt.Text)
            A2M3TrafficTxt.Text = Format(trafficCost, "#,0.")
        Catch ex As Exception
            ' The Catch makes no distinction between a format error and any other failure; every
            ' exception ends in this same message.
            MessageBox.Show("Alternative 2 Activity 3 traffic control cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A2M4TrafficTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A2M4TrafficTxt.Validating
        Try
            Dim trafficCost As Double = Convert.ToDouble(A2M4TrafficTxt.Text)
            A2M4TrafficTxt.Text = Format(trafficCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 2 Activity 4 traffic control cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A2M5TrafficTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A2M5TrafficTxt.Validating
        Try
            Dim trafficCost As Double = Convert.ToDouble(A2M5TrafficTxt.Text)
            A2M5TrafficTxt.Text = Format(trafficCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 2 Activity 5 traffic control cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A3M1TrafficTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A3M1TrafficTxt.Validating
        Try
            ' Alternative 3 traffic box, Activity 1; the steps are independent of the other
            ' traffic boxes for the same alternative.
            Dim trafficCost As Double = Convert.ToDouble(A3M1TrafficTxt.Text)
            A3M1TrafficTxt.Text = Format(trafficCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 3 Activity 1 traffic control cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A3M2TrafficTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A3M2TrafficTxt.Validating
        Try
            Dim trafficCost As Double = Convert.ToDouble(A3M2TrafficTxt.Text)
            A3M2TrafficTxt.Text = Format(trafficCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 3 Activity 2 traffic control cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A3M3TrafficTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A3M3TrafficTxt.Validating
        Try
            Dim trafficCost As Double = Convert.ToDouble(A3M3TrafficTxt.Text)
            ' A negative result after rounding keeps its sign: "-0.6" is shown as "-1".
            A3M3TrafficTxt.Text = Format(trafficCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 3 Activity 3 traffic control cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A3M4TrafficTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A3M4TrafficTxt.Validating
        Try
            Dim trafficCost As Double = Convert.ToDouble(A3M4TrafficTxt.Text)
            A3M4TrafficTxt.Text = Format(trafficCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 3 Activity 4 traffic control cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A3M5TrafficTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A3M5TrafficTxt.Validating
        Try
            Dim trafficCost As Double = Convert.ToDouble(A3M5TrafficTxt.Text)
            A3M5TrafficTxt.Text = Format(trafficCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 3 Activity 5 traffic control cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A4M1TrafficTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A4M1TrafficTxt.Validating
        Try
            ' Alternative 4 traffic box, Activity 1; its parse uses the same current-culture rules
            ' as every other box.
            Dim trafficCost As Double = Convert.ToDouble(A4M1TrafficTxt.Text)
            A4M1TrafficTxt.Text = Format(trafficCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 4 Activity 1 traffic control cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A4M2TrafficTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A4M2TrafficTxt.Validating
        Try
            Dim trafficCost As Double = Convert.ToDouble(A4M2TrafficTxt.Text)
            A4M2TrafficTxt.Text = Format(trafficCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 4 Activity 2 traffic control cost is not entered correctly")
            Exit Sub
        End Try
        ' Set on every successful leave, so the flag says a box was validated, not that its value
        ' differs.
        LCCADataChanged = True
    End Sub

    Private Sub A4M3TrafficTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A4M3TrafficTxt.Validating
        Try
            Dim trafficCost As Double = Convert.ToDouble(A4M3TrafficTxt.Text)
            A4M3TrafficTxt.Text = Format(trafficCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 4 Activity 3 traffic control cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A4M4TrafficTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A4M4TrafficTxt.Validating
        Try
            Dim trafficCost As Double = Convert.ToDouble(A4M4TrafficTxt.Text)
            A4M4TrafficTxt.Text = Format(trafficCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 4 Activity 4 traffic control cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A4M5TrafficTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A4M5TrafficTxt.Validating
        Try
            Dim trafficCost As Double = Convert.ToDouble(A4M5TrafficTxt.Text)
            A4M5TrafficTxt.Text = Format(trafficCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 4 Activity 5 traffic control cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A5M1TrafficTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A5M1TrafficTxt.Validating
        Try
            ' Alternative 5 traffic box, Activity 1; a plain integer such as "60000" round-trips
            ' to "60,000" and reparses to 60000 on the next pass.
            Dim trafficCost As Double = Convert.ToDouble(A5M1TrafficTxt.Text)
            A5M1TrafficTxt.Text = Format(trafficCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 5 Activity 1 traffic control cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A5M2TrafficTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A5M2TrafficTxt.Validating
        Try
            Dim trafficCost As Double = Convert.ToDouble(A5M2TrafficTxt.Text)
            A5M2TrafficTxt.Text = Format(trafficCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 5 Activity 2 traffic control cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A5M3TrafficTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A5M3TrafficTxt.Validating
        Try
            Dim trafficCost As Double = Convert.ToDouble(A5M3TrafficTxt.Text)
            ' The text assignment happens inside the Try, so a failure there would show the same
            ' message and skip the flag.
            A5M3TrafficTxt.Text = Format(trafficCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 5 Activity 3 traffic control cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub

    Private Sub A5M4TrafficTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A5M4TrafficTxt.Validating
        Try
            Dim trafficCost As Double = Convert.ToDouble(A5M4TrafficTxt.Text)
            ' Same sequence as every handler here: parse, rewrite with grouping and no decimals,
            ' then flag.
            A5M4TrafficTxt.Text = Format(trafficCost, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 5 Activity 4 traffic control cost is not entered correctly")
            Exit Sub
        End Try
        ' The last statement of each handler, reached only after the value has been parsed and
        ' written back.
        LCCADataChanged = True
    End Sub

End Class
