Partial Public Class ESALCalculation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the check and the calculation only. Nothing is saved and the form stays open, so the
    ''' changed flag set below makes closing ask to save.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Calculate button

        Dim bolOkayData As Boolean

        bolOkayData = CheckDataEntryCorrect()

        If bolOkayData Then
            CalculateESAL()
            ' Set only after a good calculation. FormClosing uses it to decide whether to offer a
            ' save.
            ESALDataChanged = True
        Else
            'Error found in input data.  bolOkayData is already set to fALSE
        End If

        ' This runs after CalculateESAL and whether or not the check passed. An unchecked box
        ' always ends with a blank historic total, whatever the calculation left there.
        If Me.DoHistoricESALCheckBox.Checked = False Then
            Me.HistoricESALTxt.Text = Nothing
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Close button pressed
        ESALDataChanged = False
        ' Clearing the flag first means FormClosing never prompts on this path, so unsaved edits
        ' are dropped without a question.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same check and calculate as Button1, followed by save and close.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'Save button pressed

        Dim bolOkayData As Boolean

        bolOkayData = CheckDataEntryCorrect()

        If bolOkayData Then
            CalculateESAL()
            ESALDataChanged = True
        Else
            'Error found in input data.  BolOkayData is already set to fALSE
        End If

        If Me.DoHistoricESALCheckBox.Checked = False Then
            Me.HistoricESALTxt.Text = Nothing
        End If

        ' Saving and closing happen whether or not CheckDataEntryCorrect passed. A failed check
        ' only skips CalculateESAL.
        Main.SaveDataAllModules()
        ' Cleared after the save and before Close, so FormClosing does not ask a second time about
        ' data just saved.
        ESALDataChanged = False
        Me.Close()

    End Sub

    ''' <summary>
    ''' Validating never sets e.Cancel, so focus leaves the box even when the text is not a number.
    ''' The user only gets the message.
    ''' </summary>
    Private Sub BaseAADTTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles BaseAADTTxt.Validating
        'Update base AADT in this form and the scratch pad area at the right
        Dim sBaseAADT As Double

        Try
            ' An empty box throws here and goes to the message. Parsing follows the current
            ' culture.
            sBaseAADT = Convert.ToDouble(Me.BaseAADTTxt.Text)
            Me.BaseAADTTxt.Text = Format(sBaseAADT, "#,0.")
        Catch ex As Exception
            MessageBox.Show("Base year AADT is not entered correctly")
        End Try

    End Sub

    ''' <summary>
    ''' Asks about saving only when both flags are True. Every path in this form that saves or
    ''' discards clears ESALDataChanged before calling Close, so those paths pass without a prompt.
    ''' </summary>
    Private Sub ESALCalculation_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim bolContinue As Boolean
        Dim DialogReturn As Object

        '5/14/09:  I added the ESALDataChangedfromMain global variable.  Before, if the ESAL spreadsheet
        'was saved, the program automatically asked the question of whether the ESAL data changed had
        'not been saved.  Now, the Main process checks to see if the spreadsheet is open.  If yes,
        'ESALDataChangedfromMain is set to true.  Otherwise the variable is set to false so the program
        'won't ask the question when closing this form since there is nothing to save.

        bolContinue = ESALDataChanged = True And ESALDataChangedfromMain = True
        ' In the assignment above, the first = assigns and the others compare, so bolContinue is
        ' simply "both flags True".
        If bolContinue Then
            DialogReturn = MessageBox.Show("ESAL data changed. Save changes?", "ESAL Save Data", MessageBoxButtons.YesNoCancel)
            If DialogReturn = System.Windows.Forms.DialogResult.Yes Then
                Main.SaveESALEntry(Me)
            ElseIf DialogReturn = System.Windows.Forms.DialogResult.Cancel Then
                ' Cancel keeps the form open with its data as it was. No leaves without saving.
                e.Cancel = True
            ElseIf DialogReturn = System.Windows.Forms.DialogResult.No Then
                'Just continue closing without saving
            End If
        Else
            'When was the last time they explicitly saved the ESAL form.  No question on leaving
        End If

    End Sub

    ''' <summary>
    ''' Decides manual or computed mode from the results workbook, then enables the controls that
    ''' fit that mode and the historic check box.
    ''' </summary>
    Private Sub ESALCalculation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim TotalResultsWorksheet As TotalResults
        Dim i As Integer

        ' A fresh form starts clean. ESALDataChangedfromMain is forced True, so within this form
        ' the prompt depends only on ESALDataChanged.
        ESALDataChanged = False
        ESALDataChangedfromMain = True

        '4/27/10.  Added the following to carry the check for a Manual ESAL form from the Main form.
        'The ESAL form behaves like the Manual ESAL form if Gblmanualesal = True.
        'Weird things happen if one does the calculations and then select manual ESAL.  In particular you get no data in the ESAL worksheet.

        'Loop through the child documents to find a TotalResults document.
        For i = 0 To Main.MdiChildren.Count - 1
            ' Any MDI child whose title starts with "Workbook" is taken as the results workbook
            ' and must be a TotalResults. If there are several, the last one decides the mode.
            If Mid(Main.MdiChildren(i).Text, 1, 8) = "Workbook" Then
                TotalResultsWorksheet = Main.MdiChildren(i)
                TotalResultsWorksheet.MdiParent = Main
                ' This marker text is written by the manual branch of cmdNextStep. Both strings
                ' must stay identical to the ones written there, or reopening the form picks the
                ' wrong mode.
                If TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(25, 1).Text = "Manual Design ESALs:" Then
                    'Kluge to find which version of ESAL you need to make.  Becase I already made the sheet, look for that text in the
                    'ESAL worksheet.
                    gblManualESAL = True
                End If
                ' If cell (25,1) holds neither marker, or no workbook is open, gblManualESAL keeps
                ' whatever value it already had.
                If TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(25, 1).Text = "Computed Design ESALs:" Then
                    'Kluge to find which version of ESAL you need to make.  Becase I already made the sheet, look for that text in the
                    'ESAL worksheet.
                    gblManualESAL = False
                End If
            End If
        Next

        'End 4/27/10


        If gblManualESAL = True Then
            ' Manual mode: the calculate button and every traffic-count input are disabled, so
            ' only the typed totals can change.
            cmdManualESAL.Text = "Computed ESALs"
            Label21.Text = "Manual Design ESALs"
            Label22.Text = "Manual Historical ESALs"


            Button1.Enabled = False
            PercentTruckTxt.Enabled = False
            GrowRateTxt.Enabled = False
            BaseLane1PTxt.Enabled = False
            BaseLane2PTxt.Enabled = False
            BaseLane3PTxt.Enabled = False
            BaseLane4PTxt.Enabled = False
            BaseLane5pTxt.Enabled = False
            BaseLane6PTxt.Enabled = False
            Base2AxlAADT.Enabled = False
            Base3AxlAADT.Enabled = False
            Base4AxlAADT.Enabled = False
            Base5AxlAADT.Enabled = False
            Base6AxlAADT.Enabled = False

            ' In manual mode the two historic branches differ only in HistoricESALTxt. The
            ' historic total can be typed only when the box is checked.
            If DoHistoricESALCheckBox.Checked = True Then
                'User wants to enter historical ESALS
                HistoricYearTxt.Enabled = False
                BackCastTxt.Enabled = False
                HistLane1PTxt.Enabled = False
                HistLane2PTxt.Enabled = False
                HistLane3PTxt.Enabled = False
                HistLane4PTxt.Enabled = False
                HistLane5PTxt.Enabled = False
                HistLane6PTxt.Enabled = False
                Hist2AxlAADT.Enabled = False
                Hist3AxlAADT.Enabled = False
                Hist4AxlAADT.Enabled = False
                Hist5AxlAADT.Enabled = False
                Hist6AxlAADT.Enabled = False
                HistoricESALTxt.Enabled = True
            Else
                'User does not want to enter historical ESALS
                HistoricYearTxt.Enabled = False
                BackCastTxt.Enabled = False
                HistLane1PTxt.Enabled = False
                HistLane2PTxt.Enabled = False
                HistLane3PTxt.Enabled = False
                HistLane4PTxt.Enabled = False
                HistLane5PTxt.Enabled = False
                HistLane6PTxt.Enabled = False
                Hist2AxlAADT.Enabled = False
                Hist3AxlAADT.Enabled = False
                Hist4AxlAADT.Enabled = False
                Hist5AxlAADT.Enabled = False
                Hist6AxlAADT.Enabled = False
                HistoricESALTxt.Enabled = False

            End If

        Else
            'Had to add this part to get the button to enable if Manual ESALs is not pressed
            cmdManualESAL.Text = "Manual ESALs"
            Label21.Text = "Computed Design ESALs"
            Label22.Text = "Computed Historical ESALs"
            'End 4/28/2010 
            Button1.Enabled = True
            PercentTruckTxt.Enabled = True
            GrowRateTxt.Enabled = True
            BaseLane1PTxt.Enabled = True
            BaseLane2PTxt.Enabled = True
            BaseLane3PTxt.Enabled = True
            BaseLane4PTxt.Enabled = True
            BaseLane5pTxt.Enabled = True
            BaseLane6PTxt.Enabled = True
            Base2AxlAADT.Enabled = True
            Base3AxlAADT.Enabled = True
            Base4AxlAADT.Enabled = True
            Base5AxlAADT.Enabled = True
            Base6AxlAADT.Enabled = True

            ' These enable rules must match HistoricESAL(), so toggling the box leaves the same
            ' state as reopening the form.
            If DoHistoricESALCheckBox.Checked = True Then
                'User wants to enter historical ESALS
                HistoricYearTxt.Enabled = True
                BackCastTxt.Enabled = True
                HistLane1PTxt.Enabled = True
                HistLane2PTxt.Enabled = True
                HistLane3PTxt.Enabled = True
                HistLane4PTxt.Enabled = True
                HistLane5PTxt.Enabled = True
                HistLane6PTxt.Enabled = True
                Hist2AxlAADT.Enabled = True
                Hist3AxlAADT.Enabled = True
                Hist4AxlAADT.Enabled = True
                Hist5AxlAADT.Enabled = True
                Hist6AxlAADT.Enabled = True
                HistoricESALTxt.Enabled = True
            Else
                'User does not want to enter historical ESALS
                '4/28/2010. Had to add the histocic years to avoid errors when you press the Computed historical ESALs box.
                HistoricYearTxt.Enabled = False
                BackCastTxt.Enabled = False
                HistLane1PTxt.Enabled = False
                HistLane2PTxt.Enabled = False
                HistLane3PTxt.Enabled = False
                HistLane4PTxt.Enabled = False
                HistLane5PTxt.Enabled = False
                HistLane6PTxt.Enabled = False
                Hist2AxlAADT.Enabled = False
                Hist3AxlAADT.Enabled = False
                Hist4AxlAADT.Enabled = False
                Hist5AxlAADT.Enabled = False
                Hist6AxlAADT.Enabled = False
                HistoricESALTxt.Enabled = False
                ' 4/28/2010 end
            End If


        End If


    End Sub


#Region "KeyDown Events"

    ''' <summary>
    ''' Any key, including Tab or an arrow key, marks the data changed. The same holds for every
    ''' handler in this region.
    ''' </summary>
    Private Sub BaseYearTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BaseYearTxt.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub DesignYearTxt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DesignYearTxt.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub BaseAADTTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BaseAADTTxt.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub GrowRateTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrowRateTxt.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub BaseLane1PTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BaseLane1PTxt.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub BaseLane2PTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BaseLane2PTxt.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub BaseLane3PTxt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BaseLane3PTxt.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub BaseLane4PTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BaseLane4PTxt.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub BaseLane5PTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BaseLane5pTxt.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub BaseLane6PTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BaseLane6PTxt.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub Base2AxlLF_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Base2AxlLF.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub Base3AxlLF_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Base3AxlLF.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub Base4AxlLF_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Base4AxlLF.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub Base5AxlLF_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Base5AxlLF.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub Base6AxlLF_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Base6AxlLF.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub Base2AxlAADT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Base2AxlAADT.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub Base3AxlAADT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Base3AxlAADT.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub Base4AxlAADT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Base4AxlAADT.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub Base5AxlAADT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Base5AxlAADT.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub Base6AxlAADT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Base6AxlAADT.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub HistoricYearTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles HistoricYearTxt.KeyDown
        ESALDataChanged = True
    End Sub

    ''' <summary>
    ''' The flag is raised on mouse press, before the box has actually toggled.
    ''' </summary>
    Private Sub DoHistoricESALCheckBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DoHistoricESALCheckBox.MouseDown
        ESALDataChanged = True
    End Sub

    Private Sub HistLane1PTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles HistLane1PTxt.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub HistLane2PTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles HistLane2PTxt.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub HistLane3PTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles HistLane3PTxt.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub HistLane4PTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles HistLane4PTxt.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub HistLane5PTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles HistLane5PTxt.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub HistLane6PTxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles HistLane6PTxt.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub Hist2AxlLF_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Hist2AxlLF.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub Hist3AxlLF_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Hist3AxlLF.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub Hist4AxlLF_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Hist4AxlLF.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub Hist5AxlLF_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Hist5AxlLF.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub Hist6AxlLF_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Hist6AxlLF.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub Hist2AxlAADT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Hist2AxlAADT.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub Hist3AxlAADT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Hist3AxlAADT.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub Hist4AxlAADT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Hist4AxlAADT.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub Hist5AxlAADT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Hist5AxlAADT.KeyDown
        ESALDataChanged = True
    End Sub

    Private Sub Hist6AxlAADT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Hist6AxlAADT.KeyDown
        ESALDataChanged = True
    End Sub

#End Region

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        'Button used just to transfer historical and new ESALs from the ESAL calculation form
        'to the mechanistic calculation form
        dbl_PastEsal_public = Convert.ToDouble(HistoricESALTxt.Text)
        dbl_NewEsal_public = Convert.ToDouble(DesignESALTxt.Text)
        MessageBox.Show("Hello")
    End Sub

    ''' <summary>
    ''' Re-applies the enable rules each time the box changes, using the mode chosen in Load.
    ''' </summary>
    Private Sub DoHistoricESALCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoHistoricESALCheckBox.CheckedChanged
        HistoricESAL()
    End Sub

    ''' <summary>
    ''' Keeps the same enable table as Load. The historic inputs are enabled only in computed mode
    ''' with the box checked, and HistoricESALTxt follows the box alone.
    ''' </summary>
    Private Sub HistoricESAL()

        If DoHistoricESALCheckBox.Checked = True Then
            'User wants to enter historical ESALS
            If gblManualESAL = False Then
                HistoricYearTxt.Enabled = True
                BackCastTxt.Enabled = True
                HistLane1PTxt.Enabled = True
                HistLane2PTxt.Enabled = True
                HistLane3PTxt.Enabled = True
                HistLane4PTxt.Enabled = True
                HistLane5PTxt.Enabled = True
                HistLane6PTxt.Enabled = True
                Hist2AxlAADT.Enabled = True
                Hist3AxlAADT.Enabled = True
                Hist4AxlAADT.Enabled = True
                Hist5AxlAADT.Enabled = True
                Hist6AxlAADT.Enabled = True
                HistoricESALTxt.Enabled = True
            Else
                HistoricYearTxt.Enabled = False
                BackCastTxt.Enabled = False
                HistLane1PTxt.Enabled = False
                HistLane2PTxt.Enabled = False
                HistLane3PTxt.Enabled = False
                HistLane4PTxt.Enabled = False
                HistLane5PTxt.Enabled = False
                HistLane6PTxt.Enabled = False
                Hist2AxlAADT.Enabled = False
                Hist3AxlAADT.Enabled = False
                Hist4AxlAADT.Enabled = False
                Hist5AxlAADT.Enabled = False
                Hist6AxlAADT.Enabled = False
                ' In manual mode, only the typed historic total stays editable.
                HistoricESALTxt.Enabled = True

            End If
        Else
            'User does not want to enter historical ESALS
            HistoricYearTxt.Enabled = False
            BackCastTxt.Enabled = False
            HistLane1PTxt.Enabled = False
            HistLane2PTxt.Enabled = False
            HistLane3PTxt.Enabled = False
            HistLane4PTxt.Enabled = False
            HistLane5PTxt.Enabled = False
            HistLane6PTxt.Enabled = False
            Hist2AxlAADT.Enabled = False
            Hist3AxlAADT.Enabled = False
            Hist4AxlAADT.Enabled = False
            Hist5AxlAADT.Enabled = False
            Hist6AxlAADT.Enabled = False
            HistoricESALTxt.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Saves first, then clears the flag so Close does not prompt, then opens the basic project
    ''' form after this one has closed.
    ''' </summary>
    Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.Click
        'Need to make sure data saved before form closes
        Main.SaveDataAllModules()
        ESALDataChanged = False
        Me.Close()
        Main.OpenBasicProjectData()
    End Sub

    ''' <summary>
    ''' Both branches end the same way: save, clear the flag, close, then open the next form. Every
    ''' failed check exits before anything is written or closed.
    ''' </summary>
    Private Sub cmdNextStep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNextStep.Click
        'This subroutine takes you to the next step form in the program so you can do fines.
        'This routine saves your inputs and returns them if the input is incorrect.
        'Added a manual ESAL option 3/26/2010
        Dim bolOkayData As Boolean
        Dim dblBaseAADT As Double
        Dim dblBaseYear As Double
        Dim dblCurrentESAL As Double
        Dim dblDesignYear As Double
        Dim TotalResultsWorksheet As TotalResults
        Dim dblDesignPeriod As Double
        Dim ex1 As System.Exception
        Dim ex2 As System.Exception
        Dim ex3 As System.Exception
        Dim ex4 As System.Exception
        Dim ex5 As System.Exception
        Dim ex6 As System.Exception
        Dim dblHistoricESAL As Double
        Dim exesal1 As System.Exception
        Dim i As Integer

        ' Computed mode. Bad input leaves the form open and unsaved.
        If gblManualESAL = False Then
            'This is the original code.  Does not check manual ESALs values.
            bolOkayData = CheckDataEntryCorrect()

            If bolOkayData Then
                CalculateESAL()
                ESALDataChanged = True
            Else
                'Error found in input data.  bolOkayData is already set to fALSE
                Exit Sub
            End If

            ' Blanked after CalculateESAL, so an unchecked box saves no historic total.
            If Me.DoHistoricESALCheckBox.Checked = False Then
                Me.HistoricESALTxt.Text = Nothing
            End If

            ' Nothing is written to the workbook in this branch before the save.
            Main.SaveDataAllModules()
            ESALDataChanged = False
            Me.Close()
            ' gDesign picks the next step: the mechanistic form, or the excess-fines form.
            If gDesign = True Then  'gDesign is a global variable in global_variables.vb and is initialized on the mainmdi.vb form
                Main.OpenMechanisticForm()
            Else
                'Do map excess fines
                gESALs2ExcFines = True
                ' gESALs2ExcFines is set before the excess-fines form is opened.
                Main.OpenExcFinesForm()
            End If
        Else
            'Added 3/26/2010.  Force the manual ESAL entry and do the appropriate checks.
            'You'll need to add some more for the historic ESALs.
            '1.  Check whether values all entered correctly.
            '2.  Set the design period to 20 years.
            '3.  Really need this project file to call the correct ESAL form.
            '4/28/2010 to trace carefully the design period.  See below.

            'Same variables as in Field_RSA but need new variables to do the check

            'Check the variable list for all variables like Design Life, Year, ESALs (both actual and design), etc.
            'Make sure all are entered with appropriate numbers.  If yes, send that data to the appropriate worksheet.
            '1.  Get the input data in the right format.
            Try
                ' Manual mode. The checks run in screen order and each failure shows one message
                ' and stops. The design period only has to parse as a number.
                dblDesignPeriod = Convert.ToDouble(Me.DesignPeriodTxt.Text)
            Catch ex1
                MessageBox.Show("Design period is not entered correctly.")
                Exit Sub
            End Try

            Try
                dblDesignYear = Convert.ToDouble(Me.DesignYearTxt.Text)
            Catch ex2
                MessageBox.Show("Design year is not entered correctly.")
                Exit Sub
            End Try

            Try
                dblBaseYear = Convert.ToDouble(BaseYearTxt.Text)
            Catch ex3
                MessageBox.Show("Base year is not entered correctly.")
                Exit Sub
            End Try

            Try
                ' A grouped value such as 12,346 from BaseAADTTxt_Validating parses here.
                dblBaseAADT = Convert.ToDouble(Me.BaseAADTTxt.Text)
            Catch ex4
                MessageBox.Show("Base AADT is not entered correctly.")
                Exit Sub
            End Try

            'Check to ensure that design year is after base year.
            Try
                ' Equal years are accepted. Both values are already parsed doubles at this point.
                If dblDesignYear < dblBaseYear Then
                    MessageBox.Show("The value of design year needs to be larger than or equal the base year.")
                    Exit Sub
                End If
            Catch ex5
                MessageBox.Show("Either the Design year or Base year is not entered correctly.")
                Exit Sub
            End Try

            Try
                ' The typed design total is required in manual mode.
                dblCurrentESAL = Convert.ToDouble(DesignESALTxt.Text)
            Catch ex6
                MessageBox.Show("Manual ESALs is not entered correctly.")
                Exit Sub
            End Try

            ' Only an exact 0 is rejected here.
            If dblCurrentESAL = 0 Then
                MessageBox.Show("Manual ESALs must be higher than 0.")
                Exit Sub
            End If

            'If you want past ESAL calculated 
            If DoHistoricESALCheckBox.Checked = True Then
                ' The historic total is checked only when the box is checked. Otherwise
                ' HistoricESALTxt is not read at all.
                Try
                    dblHistoricESAL = Convert.ToDouble(HistoricESALTxt.Text)
                Catch exesal1
                    MessageBox.Show("Manual Historic ESALs is not entered correctly.")
                    Exit Sub
                End Try

                'We know we want historic ESALs and that they are entered correctly (for ESALs)

                If dblHistoricESAL = 0 Then
                    MessageBox.Show("Manual Historic ESALs must be higher than 0.")
                    Exit Sub
                End If
            End If

            '2.  Delete all the data that we don't need to keep.
            PercentTruckTxt.Text = Nothing
            ' Together with PercentTruckTxt above, every traffic-count input for both periods is
            ' blanked, so none of them stays on the form beside the manual totals. The LF boxes
            ' are left as they are.
            GrowRateTxt.Text = Nothing
            BaseLane1PTxt.Text = Nothing
            BaseLane2PTxt.Text = Nothing
            BaseLane3PTxt.Text = Nothing
            BaseLane4PTxt.Text = Nothing
            BaseLane5pTxt.Text = Nothing
            BaseLane6PTxt.Text = Nothing
            Base2AxlAADT.Text = Nothing
            Base3AxlAADT.Text = Nothing
            Base4AxlAADT.Text = Nothing
            Base5AxlAADT.Text = Nothing
            Base6AxlAADT.Text = Nothing
            HistoricYearTxt.Text = Nothing
            BackCastTxt.Text = Nothing
            HistLane1PTxt.Text = Nothing
            HistLane2PTxt.Text = Nothing
            HistLane3PTxt.Text = Nothing
            HistLane4PTxt.Text = Nothing
            HistLane5PTxt.Text = Nothing
            HistLane6PTxt.Text = Nothing
            Hist2AxlAADT.Text = Nothing
            Hist3AxlAADT.Text = Nothing
            Hist4AxlAADT.Text = Nothing
            Hist5AxlAADT.Text = Nothing
            Hist6AxlAADT.Text = Nothing

            'Loop through the child documents to find a TotalResults document.
            For i = 0 To Main.MdiChildren.Count - 1
                ' If no workbook child is open, nothing is written, but the save, close and next
                ' step still run below.
                If Mid(Main.MdiChildren(i).Text, 1, 8) = "Workbook" Then
                    TotalResultsWorksheet = Main.MdiChildren(i)
                    TotalResultsWorksheet.MdiParent = Main

                    'Change the right data in the right worksheet(s).
                    'The calculation of the design period is done automatically and you see the results in the Basic_Project_Data form.

                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(2, 2).Text = DesignYearTxt.Text
                    ' Design year, base year and base AADT go to column 2 of the ESAL sheet. Base
                    ' AADT is also written again to (24,2).
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(4, 2).Text = BaseYearTxt.Text
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(5, 2).Text = BaseAADTTxt.Text

                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(24, 2).Text = BaseAADTTxt.Text
                    ' This marker is what Load reads back from (25,1) to reopen the form in manual
                    ' mode.
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(25, 1).Text = "Manual Design ESALs:"
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(25, 2).Text = DesignESALTxt.Text

                    'If there are historic ESALs
                    If DoHistoricESALCheckBox.Checked = True Then
                        ' With the box unchecked, (25,6) and (25,7) are not touched and keep
                        ' whatever they held before.
                        TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(25, 6).Text = "Manual Historical ESALs:"
                        TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(25, 7).Text = HistoricESALTxt.Text
                    End If

                    'Need to clean up the worksheet
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(29, 1).Text = ""
                    ' Blanks the computed-result block, rows 29 to 33 in columns 1 to 4 and 6 to
                    ' 9, plus (34,4). Column 5 is not touched.
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(30, 1).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(31, 1).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(32, 1).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(33, 1).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(29, 2).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(30, 2).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(31, 2).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(32, 2).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(33, 2).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(29, 3).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(30, 3).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(31, 3).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(32, 3).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(33, 3).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(29, 4).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(30, 4).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(31, 4).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(32, 4).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(33, 4).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(34, 4).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(29, 6).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(30, 6).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(31, 6).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(32, 6).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(33, 6).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(29, 7).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(30, 7).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(31, 7).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(32, 7).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(33, 7).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(29, 8).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(30, 8).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(31, 8).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(32, 8).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(33, 8).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(29, 9).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(30, 9).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(31, 9).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(32, 9).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(33, 9).Text = ""

                    ' Also blanks (24,7) and (34,9).
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(24, 7).Text = ""
                    TotalResultsWorksheet.FpSpread1.Sheets("ESAL").Cells(34, 9).Text = ""

                End If
            Next

            ' The workbook is written before the save, so the save sees the manual values.
            Main.SaveDataAllModules()
            ESALDataChanged = False
            Me.Close()
            If gDesign = True Then  'gDesign is a global variable in global_variables.vb and is initialized on the mainmdi.vb form
                Main.OpenMechanisticForm()
            Else
                'Do map excess fines
                gESALs2ExcFines = True
                Main.OpenExcFinesForm()
            End If

        End If

    End Sub

    Private Sub cmdUnlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUnlock.Click
        'Enable the last five buttons that let the user change the historical loss factors.

        Base2AxlLF.Enabled = True
        ' Enables all ten LF boxes, the base and the historic ones. Nothing in this form disables
        ' them again until it is reopened.
        Base3AxlLF.Enabled = True
        Base4AxlLF.Enabled = True
        Base5AxlLF.Enabled = True
        Base6AxlLF.Enabled = True
        Hist2AxlLF.Enabled = True
        Hist3AxlLF.Enabled = True
        Hist4AxlLF.Enabled = True
        Hist5AxlLF.Enabled = True
        Hist6AxlLF.Enabled = True

    End Sub

End Class
