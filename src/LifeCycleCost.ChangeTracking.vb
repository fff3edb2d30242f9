' Sets the form-level LCCADataChanged flag to True when the user works with an input for any of
' the five alternatives or the general project settings. Each handler is tied by Handles to one
' control. All but one handler do nothing except set that flag, and nothing in this file resets it
' to False. Combo boxes and radio buttons set the flag on a mouse click and text boxes on a key
' press. Order does not matter: the first such action sets the flag and later ones leave it True.
' The one exception is the Alternative 5 Activity 5 traffic control cost box, which parses and
' reformats its value first and sets the flag only when that succeeds.
Option Strict Off
Option Explicit On
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports FarPoint.Win.Chart
Imports System.ComponentModel
Partial Public Class LifeCycleCost
    Inherits System.Windows.Forms.Form

#Region "Alternative 5"

    ''' <summary>
    ''' Runs when focus is leaving the Alternative 5 Activity 5 traffic control cost box. It parses
    ''' the text, writes it back in display form, and only then sets the flag, so the text box
    ''' always ends up showing a formatted number whenever the data is marked changed.
    ''' </summary>
    Private Sub A5M5TrafficTxt_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles A5M5TrafficTxt.Validating
        Try
            Dim dtempx As Double = Convert.ToDouble(A5M5TrafficTxt.Text)
            ' The pattern rounds to a whole number and inserts group separators. For example,
            ' 12345.6 is shown as 12,346 under a culture that groups with commas, and a later
            ' re-parse sees 12346, not the original fraction.
            A5M5TrafficTxt.Text = Format(dtempx, "#,0.")
        Catch ex As Exception
            ' On bad input the typed text stays as the user left it. Because e.Cancel is never
            ' set, focus still moves on once the message is dismissed.
            MessageBox.Show("Alternative 5 Activity 5 traffic control cost is not entered correctly")
            ' Leaving here skips the assignment below, so a rejected entry does not mark the data
            ' as changed.
            Exit Sub
        End Try
        ' Reached only after a successful parse and reformat, even when the number equals what was
        ' there before.
        LCCADataChanged = True
    End Sub


#End Region

#Region "Miscellaneous"
    ''' <summary>
    ''' Only a mouse click on the combo sets the flag. Choosing an item with the keyboard raises no
    ''' MouseClick, and a click that leaves the selection as it was still sets the flag.
    ''' </summary>
    Private Sub LanesCombo_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LanesCombo.MouseClick
        LCCADataChanged = True
    End Sub

    Private Sub AADTGrowthCombo_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AADTGrowthCombo.MouseClick
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' The rural and urban buttons each set the flag on click, even when the user clicks the one
    ''' that is already checked and nothing switches.
    ''' </summary>
    Private Sub RuralButton_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RuralButton.MouseClick
        LCCADataChanged = True
    End Sub

    Private Sub UrbanButton_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UrbanButton.MouseClick
        LCCADataChanged = True
    End Sub


    Private Sub DiscountCombo_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DiscountCombo.MouseClick
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' The Yes and No radio buttons have separate handlers, so a click on either one marks the data
    ''' changed.
    ''' </summary>
    Private Sub YesNCRadio1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles YesNCRadio1.MouseClick
        LCCADataChanged = True
    End Sub

    Private Sub NoNCRadio1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NoNCRadio1.MouseClick
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' KeyDown is raised for every key, including arrows and other keys that leave the text as it
    ''' is. Moving the caret in the description is therefore enough to mark the data changed.
    ''' </summary>
    Private Sub NCDescTxt1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NCDescTxt1.KeyDown
        LCCADataChanged = True
    End Sub

#End Region

#Region "Alternative 1"

    ''' <summary>
    ''' The maintenance-method count combo for Alternative 1 follows the same mouse-click rule as
    ''' the general combos above.
    ''' </summary>
    Private Sub A1NumMaintMethodCombo_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles A1NumMaintMethodCombo.MouseClick
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Each of the five activities of Alternative 1 has a work-days box and a description box.
    ''' Every one sets the flag on any key press, and none checks or reformats its value here.
    ''' </summary>
    Private Sub A1M1NumWorkDaysTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A1M1NumWorkDaysTxt.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A1M1Desc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A1M1Desc.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A1M2NumWorkDaysTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A1M2NumWorkDaysTxt.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A1M2Desc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A1M2Desc.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A1M3NumWorkDaysTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A1M3NumWorkDaysTxt.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A1M3Desc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A1M3Desc.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A1M4NumWorkDaysTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A1M4NumWorkDaysTxt.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A1M4Desc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A1M4Desc.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A1M5NumWorkDaysTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A1M5NumWorkDaysTxt.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A1M5Desc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A1M5Desc.KeyDown
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' SavageTxt1 is handled exactly like the activity boxes: any key press sets the flag, with no
    ''' parsing.
    ''' </summary>
    Private Sub SavageTxt1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SavageTxt1.KeyDown
        LCCADataChanged = True
    End Sub


#End Region

#Region "Alternative 2"

    ''' <summary>
    ''' Alternative 2 repeats the Alternative 1 wiring control for control. A control added to any
    ''' alternative needs a handler like these, or edits to it will not set the flag.
    ''' </summary>
    Private Sub A2NumMaintMethodCombo_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles A2NumMaintMethodCombo.MouseClick
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Work days are tracked by key press only. Text placed in the box another way, such as a mouse
    ''' paste, does not set the flag through this handler.
    ''' </summary>
    Private Sub A2M1NumWorkDaysTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A2M1NumWorkDaysTxt.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A2M1Desc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A2M1Desc.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A2M2NumWorkDaysTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A2M2NumWorkDaysTxt.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A2M2Desc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A2M2Desc.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A2M3NumWorkDaysTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A2M3NumWorkDaysTxt.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A2M3Desc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A2M3Desc.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A2M4NumWorkDaysTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A2M4NumWorkDaysTxt.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A2M4Desc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A2M4Desc.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A2M5NumWorkDaysTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A2M5NumWorkDaysTxt.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A2M5Desc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A2M5Desc.KeyDown
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' SavageTxt2 closes the Alternative 2 group with the same any-key rule.
    ''' </summary>
    Private Sub SavageTxt2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SavageTxt2.KeyDown
        LCCADataChanged = True
    End Sub


#End Region

#Region "Alternative 3"

    ''' <summary>
    ''' Alternative 3 uses the same combo-click and key-press pattern as the earlier alternatives.
    ''' </summary>
    Private Sub A3NumMaintMethodCombo_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles A3NumMaintMethodCombo.MouseClick
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' Setting the flag is idempotent, so repeated key presses across these boxes have no effect
    ''' beyond the first.
    ''' </summary>
    Private Sub A3M1NumWorkDaysTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A3M1NumWorkDaysTxt.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A3M1Desc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A3M1Desc.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A3M2NumWorkDaysTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A3M2NumWorkDaysTxt.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A3M2Desc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A3M2Desc.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A3M3NumWorkDaysTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A3M3NumWorkDaysTxt.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A3M3Desc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A3M3Desc.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A3M4NumWorkDaysTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A3M4NumWorkDaysTxt.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A3M4Desc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A3M4Desc.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A3M5NumWorkDaysTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A3M5NumWorkDaysTxt.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A3M5Desc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A3M5Desc.KeyDown
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' SavageTxt3 sets the flag on any key, like its counterparts in the other alternatives.
    ''' </summary>
    Private Sub SavageTxt3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SavageTxt3.KeyDown
        LCCADataChanged = True
    End Sub


#End Region

#Region "Alternative 4"

    ''' <summary>
    ''' Alternative 4 keeps the same one-handler-per-control layout, so each control's behavior can
    ''' be changed without touching the others.
    ''' </summary>
    Private Sub A4NumMaintMethodCombo_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles A4NumMaintMethodCombo.MouseClick
        LCCADataChanged = True
    End Sub

    Private Sub A4M1NumWorkDaysTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A4M1NumWorkDaysTxt.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A4M1Desc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A4M1Desc.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A4M2NumWorkDaysTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A4M2NumWorkDaysTxt.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A4M2Desc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A4M2Desc.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A4M3NumWorkDaysTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A4M3NumWorkDaysTxt.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A4M3Desc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A4M3Desc.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A4M4NumWorkDaysTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A4M4NumWorkDaysTxt.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A4M4Desc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A4M4Desc.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A4M5NumWorkDaysTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A4M5NumWorkDaysTxt.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A4M5Desc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A4M5Desc.KeyDown
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' SavageTxt4 follows the same rule as the other SavageTxt boxes.
    ''' </summary>
    Private Sub SavageTxt4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SavageTxt4.KeyDown
        LCCADataChanged = True
    End Sub


#End Region

#Region "Alternative 5"

    ''' <summary>
    ''' Alternative 5's combo and activity boxes set the flag on a click or any key. This differs
    ''' from its traffic control cost box above, which sets the flag only after its value parses.
    ''' </summary>
    Private Sub A5NumMaintMethodCombo_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles A5NumMaintMethodCombo.MouseClick
        LCCADataChanged = True
    End Sub

    Private Sub A5M1NumWorkDaysTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A5M1NumWorkDaysTxt.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A5M1Desc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A5M1Desc.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A5M2NumWorkDaysTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A5M2NumWorkDaysTxt.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A5M2Desc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A5M2Desc.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A5M3NumWorkDaysTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A5M3NumWorkDaysTxt.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A5M3Desc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A5M3Desc.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A5M4NumWorkDaysTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A5M4NumWorkDaysTxt.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A5M4Desc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A5M4Desc.KeyDown
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' The Activity 5 work-days box sets the flag on any key press, whether or not the traffic
    ''' control cost box later validates.
    ''' </summary>
    Private Sub A5M5NumWorkDaysTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A5M5NumWorkDaysTxt.KeyDown
        LCCADataChanged = True
    End Sub

    Private Sub A5M5Desc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles A5M5Desc.KeyDown
        LCCADataChanged = True
    End Sub

    ''' <summary>
    ''' SavageTxt5 is the last handler in the file and sets the flag on any key press, as the other
    ''' boxes do.
    ''' </summary>
    Private Sub SavageTxt5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SavageTxt5.KeyDown
        LCCADataChanged = True
    End Sub


#End Region


End Class
