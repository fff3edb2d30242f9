' Event handlers for the life cycle cost form do three jobs: they keep each alternative's
' maintenance tab control in line with its number-of-activities combo, they ask about saving when
' the form closes, and they reformat numeric text boxes when focus leaves them. For each
' alternative A2 to A5, the combo's TextChanged handler retitles tabs 1 to 4, and the tab
' control's SelectedIndexChanged handler sends the user back when they pick a tab beyond the
' chosen count. Alternative A1 has the same tab check here, and its TextChanged handler is called
' on load with the others. The handlers share the LCCADataChanged and LCCADataChangedForMain
' flags. Load applies the tab titles and then clears LCCADataChanged, so FormClosing prompts only
' for edits made after that point.
Imports System
Imports System.Math
Imports System.Drawing
Imports System.Diagnostics
Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.Chart
Imports FarPoint.Win
Imports Microsoft.Office.Interop

Partial Public Class LifeCycleCost
    Inherits System.Windows.Forms.Form

#Region "LifeCycleCost form"
    ''' <summary>
    ''' The combo value is compared to the numbers 1 to 5. Any other value, including no selection,
    ''' matches no branch, so any tab stays selected. For a count n, only the first n tab pages are
    ''' allowed. A pick past them shows a message and moves to TabPageR-n, the last allowed page.
    ''' For example, with 3 chosen, clicking TabPageR5 shows "You selected 3 activities." and lands
    ''' on TabPageR3.
    ''' </summary>
    Private Sub A1MaintTabControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A1MaintTabControl.SelectedIndexChanged

        If A1NumMaintMethodCombo.SelectedItem = 1 Then
            If A1MaintTabControl.SelectedTab Is TabPageR1 Then
                'continue
            Else
                MessageBox.Show("You selected only 1 activity.")
                ' Setting SelectedTab raises SelectedIndexChanged again. This time the tab is in
                ' the allowed set, so the second call takes the 'continue branch and the message
                ' does not loop.
                A1MaintTabControl.SelectedTab = TabPageR1
            End If
        ElseIf A1NumMaintMethodCombo.SelectedItem = 2 Then
            ' The Or operands are evaluated in full rather than short-circuited, which is harmless
            ' here because each one is a plain reference comparison.
            If A1MaintTabControl.SelectedTab Is TabPageR1 Or A1MaintTabControl.SelectedTab Is TabPageR2 Then
                'continue
            Else
                MessageBox.Show("You selected 2 activities.")
                A1MaintTabControl.SelectedTab = TabPageR2
            End If
        ElseIf A1NumMaintMethodCombo.SelectedItem = 3 Then
            If A1MaintTabControl.SelectedTab Is TabPageR1 Or A1MaintTabControl.SelectedTab Is TabPageR2 Or A1MaintTabControl.SelectedTab Is TabPageR3 Then
                'continue
            Else
                MessageBox.Show("You selected 3 activities.")
                A1MaintTabControl.SelectedTab = TabPageR3
            End If
        ElseIf A1NumMaintMethodCombo.SelectedItem = 4 Then
            If A1MaintTabControl.SelectedTab Is TabPageR1 Or A1MaintTabControl.SelectedTab Is TabPageR2 Or A1MaintTabControl.SelectedTab Is TabPageR3 Or A1MaintTabControl.SelectedTab Is TabPageR4 Then
                'continue
            Else
                MessageBox.Show("You selected 4 activities.")
                A1MaintTabControl.SelectedTab = TabPageR4
            End If
        ElseIf A1NumMaintMethodCombo.SelectedItem = 5 Then
            ' 5 Activities selected. Show tabs for all activities.
        End If
    End Sub
    ''' <summary>
    ''' This is the same guard as alternative 1, applied to A2MaintTabControl and pages TabPageR21
    ''' to TabPageR25 and driven by A2NumMaintMethodCombo. With 2 chosen, picking TabPageR24 returns
    ''' the user to TabPageR22 after the message. With 5 chosen, every page is allowed and nothing
    ''' is checked.
    ''' </summary>
    Private Sub A2MaintTabControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A2MaintTabControl.SelectedIndexChanged
        ' Make sure selected activities are shown
        If A2NumMaintMethodCombo.SelectedItem = 1 Then
            If A2MaintTabControl.SelectedTab Is TabPageR21 Then
                'continue
            Else
                MessageBox.Show("You selected only 1 activity.")
                ' Re-entering this handler through this assignment ends quietly, because
                ' TabPageR21 passes the count-1 test.
                A2MaintTabControl.SelectedTab = TabPageR21
            End If
        ElseIf A2NumMaintMethodCombo.SelectedItem = 2 Then
            If A2MaintTabControl.SelectedTab Is TabPageR21 Or A2MaintTabControl.SelectedTab Is TabPageR22 Then
                'continue
            Else
                MessageBox.Show("You selected 2 activities.")
                A2MaintTabControl.SelectedTab = TabPageR22
            End If
        ElseIf A2NumMaintMethodCombo.SelectedItem = 3 Then
            If A2MaintTabControl.SelectedTab Is TabPageR21 Or A2MaintTabControl.SelectedTab Is TabPageR22 Or A2MaintTabControl.SelectedTab Is TabPageR23 Then
                'continue
            Else
                MessageBox.Show("You selected 3 activities.")
                A2MaintTabControl.SelectedTab = TabPageR23
            End If
        ElseIf A2NumMaintMethodCombo.SelectedItem = 4 Then
            If A2MaintTabControl.SelectedTab Is TabPageR21 Or A2MaintTabControl.SelectedTab Is TabPageR22 Or A2MaintTabControl.SelectedTab Is TabPageR23 Or A2MaintTabControl.SelectedTab Is TabPageR24 Then
                'continue
            Else
                MessageBox.Show("You selected 4 activities.")
                A2MaintTabControl.SelectedTab = TabPageR24
            End If
        ElseIf A2NumMaintMethodCombo.SelectedItem = 5 Then
            ' 5 Activities selected. Show tabs for all activities.
        End If
    End Sub
    ''' <summary>
    ''' Unused tabs are hidden only by blanking their header text: the pages stay in the collection
    ''' and can still be clicked, which is why the matching SelectedIndexChanged handler guards the
    ''' selection. TabPages(0) is never retitled, and the tab control needs at least five pages or
    ''' TabPages(4) fails. For example, choosing 3 titles pages 1 and 2 "R2" and "R3" and blanks
    ''' pages 3 and 4.
    ''' </summary>
    Private Sub A2NumMaintMethodCombo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A2NumMaintMethodCombo.TextChanged
        If A2NumMaintMethodCombo.SelectedItem = 1 Then
            ' A count of 1 leaves only the first page titled, so all four later headers are
            ' cleared.
            A2MaintTabControl.TabPages(1).Text = Nothing
            A2MaintTabControl.TabPages(2).Text = Nothing
            A2MaintTabControl.TabPages(3).Text = Nothing
            A2MaintTabControl.TabPages(4).Text = Nothing
        ElseIf A2NumMaintMethodCombo.SelectedItem = 2 Then
            A2MaintTabControl.TabPages(1).Text = "R2"
            A2MaintTabControl.TabPages(2).Text = Nothing
            A2MaintTabControl.TabPages(3).Text = Nothing
            A2MaintTabControl.TabPages(4).Text = Nothing
        ElseIf A2NumMaintMethodCombo.SelectedItem = 3 Then
            A2MaintTabControl.TabPages(1).Text = "R2"
            A2MaintTabControl.TabPages(2).Text = "R3"
            A2MaintTabControl.TabPages(3).Text = Nothing
            A2MaintTabControl.TabPages(4).Text = Nothing
        ElseIf A2NumMaintMethodCombo.SelectedItem = 4 Then
            A2MaintTabControl.TabPages(1).Text = "R2"
            A2MaintTabControl.TabPages(2).Text = "R3"
            A2MaintTabControl.TabPages(3).Text = "R4"
            A2MaintTabControl.TabPages(4).Text = Nothing
        ElseIf A2NumMaintMethodCombo.SelectedItem = 5 Then
            ' A count of 5 titles every later page, and unlike the lower counts, no header is
            ' blanked.
            A2MaintTabControl.TabPages(1).Text = "R2"
            A2MaintTabControl.TabPages(2).Text = "R3"
            A2MaintTabControl.TabPages(3).Text = "R4"
            A2MaintTabControl.TabPages(4).Text = "R5"
        End If
    End Sub
    ''' <summary>
    ''' This is the same retitling as alternative 2, applied to A3MaintTabControl by position, with
    ''' indices 1 to 4 getting "R2" to "R5" up to the chosen count and blank text beyond it. Combo
    ''' values outside 1 to 5 change no titles, so the previous titles stay.
    ''' </summary>
    Private Sub A3NumMaintMethodCombo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A3NumMaintMethodCombo.TextChanged
        If A3NumMaintMethodCombo.SelectedItem = 1 Then
            A3MaintTabControl.TabPages(1).Text = Nothing
            A3MaintTabControl.TabPages(2).Text = Nothing
            A3MaintTabControl.TabPages(3).Text = Nothing
            A3MaintTabControl.TabPages(4).Text = Nothing
        ElseIf A3NumMaintMethodCombo.SelectedItem = 2 Then
            A3MaintTabControl.TabPages(1).Text = "R2"
            A3MaintTabControl.TabPages(2).Text = Nothing
            A3MaintTabControl.TabPages(3).Text = Nothing
            A3MaintTabControl.TabPages(4).Text = Nothing
        ElseIf A3NumMaintMethodCombo.SelectedItem = 3 Then
            A3MaintTabControl.TabPages(1).Text = "R2"
            A3MaintTabControl.TabPages(2).Text = "R3"
            A3MaintTabControl.TabPages(3).Text = Nothing
            A3MaintTabControl.TabPages(4).Text = Nothing
        ElseIf A3NumMaintMethodCombo.SelectedItem = 4 Then
            A3MaintTabControl.TabPages(1).Text = "R2"
            A3MaintTabControl.TabPages(2).Text = "R3"
            A3MaintTabControl.TabPages(3).Text = "R4"
            A3MaintTabControl.TabPages(4).Text = Nothing
        ElseIf A3NumMaintMethodCombo.SelectedItem = 5 Then
            A3MaintTabControl.TabPages(1).Text = "R2"
            A3MaintTabControl.TabPages(2).Text = "R3"
            A3MaintTabControl.TabPages(3).Text = "R4"
            A3MaintTabControl.TabPages(4).Text = "R5"
        End If
    End Sub
    ''' <summary>
    ''' This guard for alternative 3 checks TabPageR31 to TabPageR34 against A3NumMaintMethodCombo.
    ''' For example, with 4 chosen, only a click on TabPageR35 is refused, and the user is moved to
    ''' TabPageR34.
    ''' </summary>
    Private Sub A3MaintTabControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A3MaintTabControl.SelectedIndexChanged
        ' Make sure selected activities are shown
        If A3NumMaintMethodCombo.SelectedItem = 1 Then
            If A3MaintTabControl.SelectedTab Is TabPageR31 Then
                'continue
            Else
                MessageBox.Show("You selected only 1 activity.")
                A3MaintTabControl.SelectedTab = TabPageR31
            End If
        ElseIf A3NumMaintMethodCombo.SelectedItem = 2 Then
            If A3MaintTabControl.SelectedTab Is TabPageR31 Or A3MaintTabControl.SelectedTab Is TabPageR32 Then
                'continue
            Else
                MessageBox.Show("You selected 2 activities.")
                A3MaintTabControl.SelectedTab = TabPageR32
            End If
        ElseIf A3NumMaintMethodCombo.SelectedItem = 3 Then
            If A3MaintTabControl.SelectedTab Is TabPageR31 Or A3MaintTabControl.SelectedTab Is TabPageR32 Or A3MaintTabControl.SelectedTab Is TabPageR33 Then
                'continue
            Else
                MessageBox.Show("You selected 3 activities.")
                A3MaintTabControl.SelectedTab = TabPageR33
            End If
        ElseIf A3NumMaintMethodCombo.SelectedItem = 4 Then
            If A3MaintTabControl.SelectedTab Is TabPageR31 Or A3MaintTabControl.SelectedTab Is TabPageR32 Or A3MaintTabControl.SelectedTab Is TabPageR33 Or A3MaintTabControl.SelectedTab Is TabPageR34 Then
                'continue
            Else
                MessageBox.Show("You selected 4 activities.")
                A3MaintTabControl.SelectedTab = TabPageR34
            End If
        ElseIf A3NumMaintMethodCombo.SelectedItem = 5 Then
            ' 5 Activities selected. Show tabs for all activities.
        End If
    End Sub
    ''' <summary>
    ''' This retitling for alternative 4 works on A4MaintTabControl. It runs on every text change of
    ''' the combo, and it also runs once from LifeCycleCost_Load, so the headers match a combo value
    ''' set before the form is shown.
    ''' </summary>
    Private Sub A4NumMaintMethodCombo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A4NumMaintMethodCombo.TextChanged
        If A4NumMaintMethodCombo.SelectedItem = 1 Then
            A4MaintTabControl.TabPages(1).Text = Nothing
            A4MaintTabControl.TabPages(2).Text = Nothing
            A4MaintTabControl.TabPages(3).Text = Nothing
            A4MaintTabControl.TabPages(4).Text = Nothing
        ElseIf A4NumMaintMethodCombo.SelectedItem = 2 Then
            A4MaintTabControl.TabPages(1).Text = "R2"
            A4MaintTabControl.TabPages(2).Text = Nothing
            A4MaintTabControl.TabPages(3).Text = Nothing
            A4MaintTabControl.TabPages(4).Text = Nothing
        ElseIf A4NumMaintMethodCombo.SelectedItem = 3 Then
            A4MaintTabControl.TabPages(1).Text = "R2"
            A4MaintTabControl.TabPages(2).Text = "R3"
            A4MaintTabControl.TabPages(3).Text = Nothing
            A4MaintTabControl.TabPages(4).Text = Nothing
        ElseIf A4NumMaintMethodCombo.SelectedItem = 4 Then
            A4MaintTabControl.TabPages(1).Text = "R2"
            A4MaintTabControl.TabPages(2).Text = "R3"
            A4MaintTabControl.TabPages(3).Text = "R4"
            A4MaintTabControl.TabPages(4).Text = Nothing
        ElseIf A4NumMaintMethodCombo.SelectedItem = 5 Then
            A4MaintTabControl.TabPages(1).Text = "R2"
            A4MaintTabControl.TabPages(2).Text = "R3"
            A4MaintTabControl.TabPages(3).Text = "R4"
            A4MaintTabControl.TabPages(4).Text = "R5"
        End If
    End Sub
    ''' <summary>
    ''' This guard for alternative 4 redirects to the highest allowed page among TabPageR41 to
    ''' TabPageR44 whenever the picked page lies beyond A4NumMaintMethodCombo's count.
    ''' </summary>
    Private Sub A4MaintTabControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A4MaintTabControl.SelectedIndexChanged
        ' Make sure selected activities are shown
        If A4NumMaintMethodCombo.SelectedItem = 1 Then
            If A4MaintTabControl.SelectedTab Is TabPageR41 Then
                'continue
            Else
                MessageBox.Show("You selected only 1 activity.")
                A4MaintTabControl.SelectedTab = TabPageR41
            End If
        ElseIf A4NumMaintMethodCombo.SelectedItem = 2 Then
            If A4MaintTabControl.SelectedTab Is TabPageR41 Or A4MaintTabControl.SelectedTab Is TabPageR42 Then
                'continue
            Else
                MessageBox.Show("You selected 2 activities.")
                A4MaintTabControl.SelectedTab = TabPageR42
            End If
        ElseIf A4NumMaintMethodCombo.SelectedItem = 3 Then
            If A4MaintTabControl.SelectedTab Is TabPageR41 Or A4MaintTabControl.SelectedTab Is TabPageR42 Or A4MaintTabControl.SelectedTab Is TabPageR43 Then
                'continue
            Else
                MessageBox.Show("You selected 3 activities.")
                A4MaintTabControl.SelectedTab = TabPageR43
            End If
        ElseIf A4NumMaintMethodCombo.SelectedItem = 4 Then
            If A4MaintTabControl.SelectedTab Is TabPageR41 Or A4MaintTabControl.SelectedTab Is TabPageR42 Or A4MaintTabControl.SelectedTab Is TabPageR43 Or A4MaintTabControl.SelectedTab Is TabPageR44 Then
                'continue
            Else
                MessageBox.Show("You selected 4 activities.")
                A4MaintTabControl.SelectedTab = TabPageR44
            End If
        ElseIf A4NumMaintMethodCombo.SelectedItem = 5 Then
            ' 5 Activities selected. Show tabs for all activities.
        End If
    End Sub
    ''' <summary>
    ''' This retitling for alternative 5 works on A5MaintTabControl. It follows the same table:
    ''' count n gives pages 1 to n-1 the titles "R2" onward and blanks the rest of indices 1 to 4.
    ''' </summary>
    Private Sub A5NumMaintMethodCombo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A5NumMaintMethodCombo.TextChanged
        If A5NumMaintMethodCombo.SelectedItem = 1 Then
            A5MaintTabControl.TabPages(1).Text = Nothing
            A5MaintTabControl.TabPages(2).Text = Nothing
            A5MaintTabControl.TabPages(3).Text = Nothing
            A5MaintTabControl.TabPages(4).Text = Nothing
        ElseIf A5NumMaintMethodCombo.SelectedItem = 2 Then
            A5MaintTabControl.TabPages(1).Text = "R2"
            A5MaintTabControl.TabPages(2).Text = Nothing
            A5MaintTabControl.TabPages(3).Text = Nothing
            A5MaintTabControl.TabPages(4).Text = Nothing
        ElseIf A5NumMaintMethodCombo.SelectedItem = 3 Then
            A5MaintTabControl.TabPages(1).Text = "R2"
            A5MaintTabControl.TabPages(2).Text = "R3"
            A5MaintTabControl.TabPages(3).Text = Nothing
            A5MaintTabControl.TabPages(4).Text = Nothing
        ElseIf A5NumMaintMethodCombo.SelectedItem = 4 Then
            A5MaintTabControl.TabPages(1).Text = "R2"
            A5MaintTabControl.TabPages(2).Text = "R3"
            A5MaintTabControl.TabPages(3).Text = "R4"
            A5MaintTabControl.TabPages(4).Text = Nothing
        ElseIf A5NumMaintMethodCombo.SelectedItem = 5 Then
            A5MaintTabControl.TabPages(1).Text = "R2"
            A5MaintTabControl.TabPages(2).Text = "R3"
            A5MaintTabControl.TabPages(3).Text = "R4"
            A5MaintTabControl.TabPages(4).Text = "R5"
        End If
    End Sub
    ''' <summary>
    ''' This guard for alternative 5 pairs with the retitling above: the retitling blanks the unused
    ''' headers, and this handler stops those blank pages from being opened while the count is below
    ''' 5.
    ''' </summary>
    Private Sub A5MaintTabControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A5MaintTabControl.SelectedIndexChanged
        ' Make sure selected activities are shown
        If A5NumMaintMethodCombo.SelectedItem = 1 Then
            If A5MaintTabControl.SelectedTab Is TabPageR51 Then
                'continue
            Else
                MessageBox.Show("You selected only 1 activity.")
                A5MaintTabControl.SelectedTab = TabPageR51
            End If
        ElseIf A5NumMaintMethodCombo.SelectedItem = 2 Then
            If A5MaintTabControl.SelectedTab Is TabPageR51 Or A5MaintTabControl.SelectedTab Is TabPageR52 Then
                'continue
            Else
                MessageBox.Show("You selected 2 activities.")
                A5MaintTabControl.SelectedTab = TabPageR52
            End If
        ElseIf A5NumMaintMethodCombo.SelectedItem = 3 Then
            If A5MaintTabControl.SelectedTab Is TabPageR51 Or A5MaintTabControl.SelectedTab Is TabPageR52 Or A5MaintTabControl.SelectedTab Is TabPageR53 Then
                'continue
            Else
                MessageBox.Show("You selected 3 activities.")
                A5MaintTabControl.SelectedTab = TabPageR53
            End If
        ElseIf A5NumMaintMethodCombo.SelectedItem = 4 Then
            If A5MaintTabControl.SelectedTab Is TabPageR51 Or A5MaintTabControl.SelectedTab Is TabPageR52 Or A5MaintTabControl.SelectedTab Is TabPageR53 Or A5MaintTabControl.SelectedTab Is TabPageR54 Then
                'continue
            Else
                MessageBox.Show("You selected 4 activities.")
                A5MaintTabControl.SelectedTab = TabPageR54
            End If
        ElseIf A5NumMaintMethodCombo.SelectedItem = 5 Then
            ' 5 Activities selected. Show tabs for all activities.
        End If
    End Sub
    ''' <summary>
    ''' The user is asked only when both flags are true. Because Load sets LCCADataChangedForMain to
    ''' True, after loading the prompt depends on LCCADataChanged alone. The wait cursor is reset at
    ''' the end on every path, including Cancel.
    ''' </summary>
    Private Sub LifeCycleCost_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        ' The variable is declared as Object and holds the DialogResult returned by
        ' MessageBox.Show, which is then compared to the DialogResult values.
        Dim saveData As Object
        Me.Cursor = Cursors.WaitCursor
        ' save to close without saving... ask if user wants to save data
        If LCCADataChanged = True And LCCADataChangedForMain = True Then
            ' This is a three-way choice. Yes saves and closes, No closes without saving, and
            ' Cancel keeps the form open.
            saveData = MessageBox.Show("LCCA data changed. Save changes?", _
                         "LCCA Save Data", MessageBoxButtons.YesNoCancel)
            If saveData = System.Windows.Forms.DialogResult.Yes Then
                ' Save changes
                Me.FpSpread1.Focus() ' To force Lost focus
                ' The save runs through Button1_Click_1, with the form as sender and the closing
                ' event's arguments passed on as its EventArgs. The flags are cleared only after
                ' that call returns.
                Button1_Click_1(Me, e)
                LCCADataChanged = False
                LCCADataChangedForMain = False
            ElseIf saveData = System.Windows.Forms.DialogResult.Cancel Then
                ' return back to layer thickness calc or distress grid
                e.Cancel = True
            ElseIf saveData = System.Windows.Forms.DialogResult.No Then
                ' Continue closing without saving
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' The handlers are called directly, with the form as sender, so the tab layout matches the
    ''' combo values already in place when the form opens. The order matters: the flags are set
    ''' last, so whatever the earlier calls do, the form starts as unchanged for the closing prompt.
    ''' </summary>
    Private Sub LifeCycleCost_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This runs before the per-alternative handlers, so the number-of-alternatives setting is
        ' applied first.
        NumAltCombo_TextChanged(Me, e)

        ' Check to see if tabs are displayed correctly.
        A1NumMaintMethodCombo_TextChanged(Me, e)
        A2NumMaintMethodCombo_TextChanged(Me, e)
        A3NumMaintMethodCombo_TextChanged(Me, e)
        A4NumMaintMethodCombo_TextChanged(Me, e)
        A5NumMaintMethodCombo_TextChanged(Me, e)
        ' Clearing this flag after the handler calls means any change made while the form is set
        ' up does not trigger the save prompt on close.
        LCCADataChanged = False
        LCCADataChangedForMain = True ' when form is load data is saved to the memory with data is imported. it is set to true, not to ask for saving when the form is closed (without data is changed).
    End Sub
    Private Sub ProjMileTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ProjMileTxt.Validating
        Try
            Dim T As Double = Convert.ToDouble(ProjMileTxt.Text)
            ProjMileTxt.Text = Format(T, "##,##0.00")
        Catch ex As Exception
            Exit Sub
        End Try
        ' This is reached on every successful parse, even if the value was not edited, so tabbing
        ' through the field marks the data as changed.
        LCCADataChanged = True
    End Sub
    ''' <summary>
    ''' Any key press marks the data as changed, including keys that do not alter the text, such as
    ''' arrows or Tab.
    ''' </summary>
    Private Sub ProjMileTxt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ProjMileTxt.KeyDown
        LCCADataChanged = True
    End Sub
    ''' <summary>
    ''' The format has no decimal digits, so AADT is rounded to whole units with group separators.
    ''' For example, 12345.6 is shown as 12,346. Unlike the project miles box, bad input shows a
    ''' message, but the text is left as typed and focus still moves on.
    ''' </summary>
    Private Sub LCAADTTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles LCAADTTxt.Validating
        Try
            Dim T As Double = Convert.ToDouble(LCAADTTxt.Text)
            LCAADTTxt.Text = Format(T, "#,0.")
        Catch ex As Exception
            MessageBox.Show("AADT is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub
    ''' <summary>
    ''' Total treatment area is reformatted to whole units, the same way as AADT. A parse failure
    ''' shows a message and leaves LCCADataChanged untouched.
    ''' </summary>
    Private Sub TotTreatAreaTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TotTreatAreaTxt.Validating
        Try
            Dim T As Double = Convert.ToDouble(TotTreatAreaTxt.Text)
            TotTreatAreaTxt.Text = Format(T, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Total Treatment Area is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub
    ''' <summary>
    ''' Each new construction unit cost box follows this pattern: parse, reformat to two decimals,
    ''' then set LCCADataChanged. If the parse fails, a message naming the alternative is shown and
    ''' the flag is not set.
    ''' </summary>
    Private Sub NCUnitCostTxt1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NCUnitCostTxt1.Validating
        Try
            Dim T As Double = Convert.ToDouble(NCUnitCostTxt1.Text)
            NCUnitCostTxt1.Text = Format(T, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 1 new construction unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub
    ''' <summary>
    ''' This is the same two-decimal check for alternative 2. For example, an entry of 85 becomes
    ''' "85.00".
    ''' </summary>
    Private Sub NCUnitCostTxt2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NCUnitCostTxt2.Validating
        Try
            Dim T As Double = Convert.ToDouble(NCUnitCostTxt2.Text)
            NCUnitCostTxt2.Text = Format(T, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 2 new construction unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub
    ''' <summary>
    ''' This is the same two-decimal check for alternative 3, and only a successful parse marks the
    ''' data as changed.
    ''' </summary>
    Private Sub NCUnitCostTxt3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NCUnitCostTxt3.Validating
        Try
            Dim T As Double = Convert.ToDouble(NCUnitCostTxt3.Text)
            NCUnitCostTxt3.Text = Format(T, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 3 new construction unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub
    ''' <summary>
    ''' This is the same two-decimal check for alternative 4, whose error message names alternative
    ''' 4.
    ''' </summary>
    Private Sub NCUnitCostTxt4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NCUnitCostTxt4.Validating
        Try
            Dim T As Double = Convert.ToDouble(NCUnitCostTxt4.Text)
            NCUnitCostTxt4.Text = Format(T, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 4 new construction unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub
    ''' <summary>
    ''' This is the same two-decimal check for alternative 5, the last of the unit cost boxes.
    ''' </summary>
    Private Sub NCUnitCostTxt5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NCUnitCostTxt5.Validating
        Try
            Dim T As Double = Convert.ToDouble(NCUnitCostTxt5.Text)
            NCUnitCostTxt5.Text = Format(T, "##,##0.00")
        Catch ex As Exception
            MessageBox.Show("Alternative 5 new construction unit cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub
    ''' <summary>
    ''' Unlike the unit cost boxes, this admin cost box uses the whole-unit format "#,0.", so 2500.4
    ''' is shown as 2,500. The flag is set only when parsing succeeds.
    ''' </summary>
    Private Sub NCAdminTxt1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NCAdminTxt1.Validating
        Try
            Dim T As Double = Convert.ToDouble(NCAdminTxt1.Text)
            NCAdminTxt1.Text = Format(T, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Alternative 1 new construction engineering & constract admin cost is not entered correctly")
            Exit Sub
        End Try
        LCCADataChanged = True
    End Sub
#End Region
End Class
