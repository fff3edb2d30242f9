' Collects basic project details (name, number, designer, date and whether the job is a new
' structure or an overlay) and writes them into the spreadsheet of the workbook child window
' inside Main, then saves that spreadsheet to a file. SaveData is the core path: it finds an open
' child whose caption starts with "Workbook", or creates one and asks for a file name. It copies
' the form values into the Project Info, Mechanistic and LCCA sheets and writes the file. The
' design buttons preset gNewProjectValid, call SaveData and open the next form only if the flag is
' still True. ProjectInfoDataChanged is set by input events and checked when the form closes.
' Switching between new structure and overlay shifts or clears blocks of Mechanistic rows in an
' open workbook after the user confirms.
Option Explicit On
''' <summary>
''' Form shown as an MDI child of Main; it edits the project fields that head all three sheets of
''' the workbook.
''' </summary>
Public Class BasicProjectData
    ''' <summary>
    ''' Dirty flag. Key and mouse events on the inputs set it. Successful saves, Button2 and a No
    ''' answer in the close prompt clear it. FormClosing asks to save only while it is True.
    ''' </summary>
    Public ProjectInfoDataChanged As Boolean
    Public ProjectInfoDataChangedfromMain As Boolean 'Passed from main, to see if data was changed from Excess Fines Design form to main form. Data is not 'linked', as in it is written to the main TotalResults sheet.

    ''' <summary>
    ''' SaveData closes this form itself once the file is written. This button is disabled for a new
    ''' project, so a first save goes through one of the design buttons.
    ''' </summary>
    Private Sub cmdSaveClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveClose.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Prompts only when both flags are True. Yes saves through Main and lets the close go ahead.
    ''' Cancel keeps the form open. No clears the dirty flag and lets it close. SaveData clears the
    ''' dirty flag before it calls Me.Close, so its own closes never reach the prompt.
    ''' </summary>
    Private Sub BasicProjectData_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim result As Object
        If ProjectInfoDataChanged = True And ProjectInfoDataChangedfromMain = True Then
            result = MessageBox.Show("Project Info data changed. Save changes?", "Project Info Save Data", MessageBoxButtons.YesNoCancel)
            If (result = DialogResult.Yes) Then
                ' The save is handed to Main with this form passed in. Exit Sub leaves e.Cancel
                ' False, so the form still closes.
                Main.SaveProjectInfo(Me)
                ProjectInfoDataChanged = False
                Exit Sub
            ElseIf (result = DialogResult.Cancel) Then
                ' The dirty flag stays True here, so the next close attempt prompts again.
                e.Cancel = True
            Else
                If (result = DialogResult.No) Then
                    ProjectInfoDataChanged = False
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Starts each showing clean, with the close prompt armed.
    ''' </summary>
    Private Sub BasicProjectData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Making Main the MDI parent adds this form to Main.MdiChildren.
        Me.MdiParent = Main
        ' Any programmatic setup of the inputs before this point would not count as a change,
        ' because the flag is reset here.
        ProjectInfoDataChanged = False
        ProjectInfoDataChangedfromMain = True
        ' A new project has no workbook file yet. Saving must then go through cmdDesign, cmdLCCA
        ' or cmdExcFines, which also open the next form.
        If gblProjectStatusNew = True Then
            cmdSaveClose.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Discard button. The flag is cleared before Close so FormClosing does not ask to save.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ProjectInfoDataChanged = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs whenever OverlayRadio's Checked value flips, in either direction. Checked True is
    ''' handled as a switch to overlay, and Checked False as a switch back to new structure. With a
    ''' workbook open, the sheet is changed only when Project Info cell (8,1) still holds the other
    ''' design type.
    ''' </summary>
    Private Sub OverlayRadio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OverlayRadio.CheckedChanged
        Dim TotalChild As TotalResults = Nothing
        Dim Msg, MsgTitle As String
        Dim Result As DialogResult
        Dim Buttons As MessageBoxButtons
        ' i and j are reused as loop counters. The search loop and the clearing loops below share
        ' i.
        Dim i, j As Integer

        'Find the Main Form Child
        For i = 0 To Main.MdiChildren.Count - 1
            ' Matches the "Workbook: " caption that SaveData gives the child. If more than one
            ' child matches, the last one in MdiChildren wins.
            If Mid(Main.MdiChildren(i).Text, 1, 8) = "Workbook" Then
                TotalChild = Main.MdiChildren(i)
            End If
        Next
        ' With no workbook there is no sheet data to move, so only the Excess Fines controls
        ' change.
        If TotalChild Is Nothing Then
            '0 Forms are open
            If OverlayRadio.Checked = True Then
                ' With no workbook open, only the Excess Fines button and menu are toggled.
                cmdExcFines.Enabled = False
                Main.ExcessFinesDesignToolStripMenuItem.Enabled = False 'Disable Fines menu
            Else
                'New Structure
                cmdExcFines.Enabled = True
                Main.ExcessFinesDesignToolStripMenuItem.Enabled = True 'Enable Fines menu
            End If
        Else
            If OverlayRadio.Checked = True Then
                ' Excess Fines design is offered only for new structures. It is disabled here and
                ' re-enabled in the False branch below.
                cmdExcFines.Enabled = False
                Main.ExcessFinesDesignToolStripMenuItem.Enabled = False 'Disable Fines menu

                'Changing from New to Overlay or vice versa
                If TotalChild.FpSpread1.Sheets("Project Info").Cells(8, 1).Value = "New Design" Then

                    ' Reached only when the sheet is still marked New Design. If it already reads
                    ' Overlay Design, the controls change but the data is left alone.
                    Msg = "You are about to erase existing New Structure analysis data. Click Yes to proceed and No to cancel."   ' Define message.
                    MsgTitle = "Erase New Structure Data?"   ' Define title.
                    Buttons = MessageBoxButtons.YesNo

                    Result = MessageBox.Show(Msg, MsgTitle, Buttons)
                    ' Yes marks both sheets as Overlay Design, so a later toggle back to overlay
                    ' will not prompt again.
                    If Result = DialogResult.Yes Then   ' User chose Yes.
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(1, 1).Value = "Overlay Design"
                        TotalChild.FpSpread1.Sheets("Project Info").Cells(8, 1).Value = "Overlay Design"

                        'Modify the Mechanistic sheet
                        'OVERLAY
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(13, 0).Value = "Overlay"
                        ' The Mechanistic sheet holds five 5-row blocks starting at rows 13, 18,
                        ' 23, 28 and 33. Each block is moved down one block, starting from the
                        ' bottom, so every source is read before it is overwritten. For example,
                        ' old (29,1) goes to (34,1) first, and only then is (29,1) refilled from
                        ' (24,1). Old data in the 33 block is dropped. Row 13 column 0 was set to
                        ' "Overlay" just above.
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(34, 1).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(29, 1).Value
                        ' Column 2 of each block's first data row is cleared rather than copied.
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(34, 2).Value = ""
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(35, 1).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(30, 1).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(36, 1).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(31, 1).Value

                        ' Column 4 uses block rows +0 to +2 (33–35), while column 1 uses +1 to +3
                        ' (34–36), and columns 6 and 7 use +0 to +3.
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(33, 4).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(28, 4).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(34, 4).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(29, 4).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(35, 4).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(30, 4).Value

                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(33, 6).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(28, 6).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(33, 7).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(28, 7).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(34, 6).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(29, 6).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(34, 7).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(29, 7).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(35, 6).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(30, 6).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(35, 7).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(30, 7).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(36, 6).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(31, 6).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(36, 7).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(31, 7).Value


                        'OVERLAY
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(29, 1).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(24, 1).Value
                        ' Second move, the 23 block into the 28 block. It must follow the move
                        ' above, or the old 28 block values would be lost before reaching rows
                        ' 33–36.
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(29, 2).Value = ""
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(30, 1).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(25, 1).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(31, 1).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(26, 1).Value

                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(28, 4).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(23, 4).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(29, 4).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(24, 4).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(30, 4).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(25, 4).Value

                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(28, 6).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(23, 6).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(28, 7).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(23, 7).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(29, 6).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(24, 6).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(29, 7).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(24, 7).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(30, 6).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(25, 6).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(30, 7).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(25, 7).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(31, 6).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(26, 6).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(31, 7).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(26, 7).Value

                        'OVERLAY
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(24, 1).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(19, 1).Value
                        ' Third move, the 18 block into the 23 block. The old 23 block has already
                        ' been copied into rows 28–31.
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(24, 2).Value = ""
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(25, 1).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(20, 1).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(26, 1).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(21, 1).Value

                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(23, 4).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(18, 4).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(24, 4).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(19, 4).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(25, 4).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(20, 4).Value

                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(23, 6).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(18, 6).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(23, 7).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(18, 7).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(24, 6).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(19, 6).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(24, 7).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(19, 7).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(25, 6).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(20, 6).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(25, 7).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(20, 7).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(26, 6).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(21, 6).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(26, 7).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(21, 7).Value

                        'OVERLAY
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(19, 1).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(14, 1).Value
                        ' Last move, the 13 block into the 18 block. After this the 13 block's
                        ' values exist only in rows 18–21.
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(19, 2).Value = ""
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(20, 1).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(15, 1).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(21, 1).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(16, 1).Value

                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(18, 4).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(13, 4).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(19, 4).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(14, 4).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(20, 4).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(15, 4).Value


                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(18, 6).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(13, 6).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(18, 7).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(13, 7).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(19, 6).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(14, 6).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(19, 7).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(14, 7).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(20, 6).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(15, 6).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(20, 7).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(15, 7).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(21, 6).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(16, 6).Value
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(21, 7).Value = TotalChild.FpSpread1.Sheets("Mechanistic").Cells(16, 7).Value

                        'NEW DESIGN
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(14, 1).Value = ""
                        ' Empties the top block's input cells in columns 1, 2, 4, 6 and 7, so the
                        ' first block starts blank after the shift.
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(14, 2).Value = ""
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(15, 1).Value = ""
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(16, 1).Value = ""
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(13, 4).Value = ""
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(14, 4).Value = ""
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(15, 4).Value = ""
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(13, 6).Value = ""
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(13, 7).Value = ""
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(14, 6).Value = ""
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(14, 7).Value = ""
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(15, 6).Value = ""
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(15, 7).Value = ""
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(16, 6).Value = ""
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(16, 7).Value = ""
                        ' Columns 8 to 13 of all five blocks are blanked rather than shifted, so
                        ' no block keeps figures from before the change.
                        For i = 13 To 16
                            For j = 8 To 13
                                TotalChild.FpSpread1.Sheets("Mechanistic").Cells(i, j).Value = ""
                            Next j
                        Next i
                        For i = 18 To 21
                            For j = 8 To 13
                                TotalChild.FpSpread1.Sheets("Mechanistic").Cells(i, j).Value = ""
                            Next j
                        Next i
                        For i = 23 To 26
                            For j = 8 To 13
                                TotalChild.FpSpread1.Sheets("Mechanistic").Cells(i, j).Value = ""
                            Next j
                        Next i
                        For i = 28 To 31
                            For j = 8 To 13
                                TotalChild.FpSpread1.Sheets("Mechanistic").Cells(i, j).Value = ""
                            Next j
                        Next i
                        For i = 33 To 36
                            For j = 8 To 13
                                TotalChild.FpSpread1.Sheets("Mechanistic").Cells(i, j).Value = ""
                            Next j
                        Next i

                        'clear out all cumulative ESAL data
                        For j = 11 To 13
                            ' Rows 17, 22, 27, 32 and 37 are the rows just below each block. Only
                            ' columns 11 to 13 of them are cleared.
                            TotalChild.FpSpread1.Sheets("Mechanistic").Cells(17, j).Value = ""
                        Next j
                        For j = 11 To 13
                            TotalChild.FpSpread1.Sheets("Mechanistic").Cells(22, j).Value = ""
                        Next j
                        For j = 11 To 13
                            TotalChild.FpSpread1.Sheets("Mechanistic").Cells(27, j).Value = ""
                        Next j
                        For j = 11 To 13
                            TotalChild.FpSpread1.Sheets("Mechanistic").Cells(32, j).Value = ""
                        Next j
                        For j = 11 To 13
                            TotalChild.FpSpread1.Sheets("Mechanistic").Cells(37, j).Value = ""
                        Next j
                    Else  'Go back to New Structure
                        ' Checking NewDesignRadio clears OverlayRadio when the two share a
                        ' container. That raises this handler again with Checked False, which
                        ' re-enables Excess Fines and shows no prompt, because Project Info (8,1)
                        ' still reads New Design.
                        NewDesignRadio.Checked = True
                    End If
                End If
            Else
                'New Structure
                cmdExcFines.Enabled = True
                ' Re-enabled for new structures, whether or not a workbook is open.
                Main.ExcessFinesDesignToolStripMenuItem.Enabled = True 'Enable Fines menu

                ' Prompts only when the sheet is currently marked Overlay Design. Otherwise
                ' nothing on the sheet changes.
                If TotalChild.FpSpread1.Sheets("Project Info").Cells(8, 1).Value = "Overlay Design" Then   ' Check value.
                    Msg = "You are about to erase existing Overlay Design analysis data. Click Yes to proceed and No to cancel."   ' Define message.
                    MsgTitle = "Erase Overlay Design Data?"   ' Define title.
                    Buttons = MessageBoxButtons.YesNo

                    Result = MessageBox.Show(Msg, MsgTitle, Buttons)
                    If Result = DialogResult.Yes Then   ' User chose Yes.
                        ' No rows are shifted back on this path. Only the labels, columns 8 to 13,
                        ' the rows below each block and column 2 are cleared. Columns 1, 4, 6 and
                        ' 7 keep their current values.
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(1, 1).Value = "New Design"
                        'NEW DESIGN
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(13, 0).Value = ""
                        For i = 13 To 16
                            For j = 8 To 13
                                TotalChild.FpSpread1.Sheets("Mechanistic").Cells(i, j).Value = ""
                            Next j
                        Next i
                        For i = 18 To 21
                            For j = 8 To 13
                                TotalChild.FpSpread1.Sheets("Mechanistic").Cells(i, j).Value = ""
                            Next j
                        Next i
                        For i = 23 To 26
                            For j = 8 To 13
                                TotalChild.FpSpread1.Sheets("Mechanistic").Cells(i, j).Value = ""
                            Next j
                        Next i
                        For i = 28 To 31
                            For j = 8 To 13
                                TotalChild.FpSpread1.Sheets("Mechanistic").Cells(i, j).Value = ""
                            Next j
                        Next i
                        For i = 33 To 36
                            For j = 8 To 13
                                TotalChild.FpSpread1.Sheets("Mechanistic").Cells(i, j).Value = ""
                            Next j
                        Next i

                        'clear out all cumulative ESAL data
                        For j = 11 To 13
                            TotalChild.FpSpread1.Sheets("Mechanistic").Cells(17, j).Value = ""
                        Next j
                        For j = 11 To 13
                            TotalChild.FpSpread1.Sheets("Mechanistic").Cells(22, j).Value = ""
                        Next j
                        For j = 11 To 13
                            TotalChild.FpSpread1.Sheets("Mechanistic").Cells(27, j).Value = ""
                        Next j
                        For j = 11 To 13
                            TotalChild.FpSpread1.Sheets("Mechanistic").Cells(32, j).Value = ""
                        Next j
                        For j = 11 To 13
                            TotalChild.FpSpread1.Sheets("Mechanistic").Cells(37, j).Value = ""
                        Next j

                        'Overlay project information clear out
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(14, 2).Value = ""
                        ' Clears column 2 of the first data row of each block (14, 19, 24, 29,
                        ' 34), the cells left blank by the forward shift.
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(19, 2).Value = ""
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(24, 2).Value = ""
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(29, 2).Value = ""
                        TotalChild.FpSpread1.Sheets("Mechanistic").Cells(34, 2).Value = ""

                    Else  'Go back to Overlay
                        ' Re-checking OverlayRadio raises this handler with Checked True. Since
                        ' the sheet still reads Overlay Design, there is no prompt and Excess
                        ' Fines is disabled again.
                        OverlayRadio.Checked = True
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Any key down counts as a change, including keys that leave the text as it was, such as
    ''' arrows or Tab.
    ''' </summary>
    Private Sub ProjectNameTxt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ProjectNameTxt.KeyDown
        ProjectInfoDataChanged = True
    End Sub

    Private Sub ProjectNumberTxt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ProjectNumberTxt.KeyDown
        ProjectInfoDataChanged = True
    End Sub

    Private Sub DesignerTxt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DesignerTxt.KeyDown
        ProjectInfoDataChanged = True
    End Sub


    ''' <summary>
    ''' Only a mouse click on the combo box sets the flag. Choosing a value with the keyboard does
    ''' not.
    ''' </summary>
    Private Sub LanesComboBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LanesComboBox.MouseClick
        ProjectInfoDataChanged = True
    End Sub

    ''' <summary>
    ''' Only mouse down on the picker sets the flag. Keyboard edits of the date do not.
    ''' </summary>
    Private Sub DesignDatePicker_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DesignDatePicker.MouseDown
        ProjectInfoDataChanged = True
    End Sub

    ''' <summary>
    ''' Saves, then opens the ESAL form in design mode. gDesign True here, and False in cmdExcFines,
    ''' tells that shared form which mode it is in.
    ''' </summary>
    Private Sub cmdDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDesign.Click
        ' This is preset True because SaveData clears it only when the save dialog is cancelled or
        ' the new file can't be written. Saving into an already open workbook leaves it True.
        gNewProjectValid = True
        SaveData()
        'Check to see if it was successfully created
        If gNewProjectValid = True Then
            ' gblProjectStatusNew is cleared only after a save that left gNewProjectValid True.
            ' Until then, Load keeps cmdSaveClose disabled.
            Main.OpenESALForm()
            gblProjectStatusNew = False
            gDesign = True 'Sets design vs fines design
        End If
        ' Runs whatever the outcome. SaveData has already closed the form on its success paths.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the form into three sheets at different cells. The name goes to (0,1) on each sheet.
    ''' The number goes to Project Info (1,1), Mechanistic (0,6) and LCCA (0,5). The designer goes
    ''' to (2,1), (1,6) and (2,1). The date goes to (3,1), (0,10) and (0,9). The design type goes to
    ''' (8,1), (1,1) and (1,1). Without an open workbook it creates one, asks for a path and saves
    ''' there. With one open, it overwrites the path stored in Project Info (10,1).
    ''' </summary>
    Public Sub SaveData()
        Dim i As Integer
        Dim TotalChild As TotalResults = Nothing
        Dim bolTotalChildFOund As Boolean = False

        ' Same caption search as the overlay handler. If several children match, the last one is
        ' used.
        For i = 0 To Main.MdiChildren.Count - 1
            If Mid(Main.MdiChildren(i).Text, 1, 8) = "Workbook" Then
                bolTotalChildFOund = True
                TotalChild = Main.MdiChildren(i)
            End If
        Next

        ' Each exit path below resets the cursor to Default before returning.
        Me.Cursor = Cursors.WaitCursor

        If bolTotalChildFOund = False Then
            'Open new form
            TotalChild = New TotalResults
            ' The new child is parented now but shown only after a successful save. On cancel or
            ' failure it is closed without ever appearing.
            TotalChild.MdiParent = Main
            TotalChild.FpSpread1.Sheets("Project Info").Cells(0, 1).Text = ProjectNameTxt.Text
            TotalChild.FpSpread1.Sheets("Mechanistic").Cells(0, 1).Text = ProjectNameTxt.Text
            TotalChild.FpSpread1.Sheets("LCCA").Cells(0, 1).Text = ProjectNameTxt.Text
            TotalChild.FpSpread1.Sheets("Project Info").Cells(1, 1).Text = ProjectNumberTxt.Text
            TotalChild.FpSpread1.Sheets("Mechanistic").Cells(0, 6).Text = ProjectNumberTxt.Text
            TotalChild.FpSpread1.Sheets("LCCA").Cells(0, 5).Text = ProjectNumberTxt.Text
            TotalChild.FpSpread1.Sheets("Project Info").Cells(2, 1).Text = DesignerTxt.Text
            TotalChild.FpSpread1.Sheets("Mechanistic").Cells(1, 6).Text = DesignerTxt.Text
            TotalChild.FpSpread1.Sheets("LCCA").Cells(2, 1).Text = DesignerTxt.Text
            ' The picker's Date value is converted implicitly to text, so these cells hold its
            ' string form, not a date value.
            TotalChild.FpSpread1.Sheets("Project Info").Cells(3, 1).Text = DesignDatePicker.Value
            TotalChild.FpSpread1.Sheets("Mechanistic").Cells(0, 10).Text = DesignDatePicker.Value
            TotalChild.FpSpread1.Sheets("LCCA").Cells(0, 9).Text = DesignDatePicker.Value

            If NewDesignRadio.Checked = True Then
                TotalChild.FpSpread1.Sheets("Project Info").Cells(8, 1).Text = "New Design"
                TotalChild.FpSpread1.Sheets("Mechanistic").Cells(1, 1).Text = "New Design"
                TotalChild.FpSpread1.Sheets("LCCA").Cells(1, 1).Text = "New Design"
            Else
                TotalChild.FpSpread1.Sheets("Project Info").Cells(8, 1).Text = "Overlay Design"
                TotalChild.FpSpread1.Sheets("Mechanistic").Cells(1, 1).Text = "Overlay Design"
                TotalChild.FpSpread1.Sheets("LCCA").Cells(1, 1).Text = "Overlay Design"
            End If
            ' The "Workbook" prefix is what both search loops match on. Changing it would stop
            ' this form and the overlay handler from finding the child.
            TotalChild.Text = "Workbook: " + ProjectNameTxt.Text

            Dim myStream As System.IO.Stream = Nothing
            Dim saveFileDialog1 As New SaveFileDialog()
            saveFileDialog1.Filter = "XML files (*.xml)|*.xml"
            saveFileDialog1.FilterIndex = 2
            saveFileDialog1.RestoreDirectory = True
            saveFileDialog1.InitialDirectory = Application.StartupPath + "\My FPD Projects\"
            ' Suggests the project name as the file name. The dialog adds the .xml extension by
            ' default.
            saveFileDialog1.FileName = ProjectNameTxt.Text
            If saveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Try
                    ' File.Create replaces any existing file of that name. The dialog's default
                    ' overwrite prompt is the only warning.
                    myStream = System.IO.File.Create(saveFileDialog1.FileName)
                    If (myStream IsNot Nothing) Then
                        ' Code to write the stream goes here.
                        TotalChild.FpSpread1.Sheets("Project Info").Cells(10, 1).Text = saveFileDialog1.FileName()
                        TotalChild.FpSpread1.Sheets("Project Info").Cells(10, 1).ForeColor = Color.Black
                        ' Writes the spreadsheet as XML to the open stream.
                        TotalChild.FpSpread1.Save(myStream, False) 'Not saving settings, so False is right
                        ProjectInfoDataChanged = False
                        gNewProjectValid = True
                    End If
                    gNewProjectValid = True
                Catch Ex As Exception
                    ' On failure the new workbook is discarded and the method returns without
                    ' closing this form. From cmdSaveClose the user can retry; the other buttons
                    ' close the form afterwards.
                    MessageBox.Show("Cannot save file to the location. " & _
                    "Original error: " & Ex.Message)
                    TotalChild.Close()
                    Me.Cursor = Cursors.Default
                    gNewProjectValid = False
                    Exit Sub
                Finally
                    ' Check this again, since we need to make sure we didn't throw an exception on open.
                    If (myStream IsNot Nothing) Then
                        ' Finally also runs after the Exit Sub in Catch, so the stream is closed
                        ' on every path once it has been opened.
                        myStream.Close()
                    End If
                End Try
            Else
                ' Cancelling the dialog discards the new workbook and clears gNewProjectValid, as a
                ' failed save does, so the calling button skips opening the next form.
                TotalChild.Close()
                ProjectInfoDataChanged = False
                Me.Cursor = Cursors.Default
                gNewProjectValid = False
                Exit Sub
            End If
            'Figure out the file name
            Dim Filename As String = saveFileDialog1.FileName()
            ' MyFilePath example: C:\Temp\MyFile.txt
            Dim i1 As Integer = 0 ' Set index to start.
            ' Keep incrementing the starting index until no more 
            ' back slashes are found.
            Do Until InStr(i1 + 1, Filename, "\") = 0
                ' Leaves i1 at the position of the last backslash. For "C:\P\Job.xml" the searches
                ' find 3, then 5, then 0, so i1 is 5 and Right takes 12 − 5 = 7 characters, giving
                ' "Job.xml". A path with no backslash keeps i1 at 0 and the whole string.
                i1 = InStr(i1 + 1, Filename, "\")
            Loop
            ' Obtain the file name.
            gFileName = Strings.Right(Filename, Len(Filename) - i1)

            Me.Cursor = Cursors.Default
            TotalChild.Show()
            TotalChild.BringToFront()
            TotalChild.WindowState = FormWindowState.Normal
            ' The window title combines gSoftwareVersion, the project name read back from Project
            ' Info (0,1), and the bare file name.
            Main.Text = gSoftwareVersion & " - Project: " & TotalChild.FpSpread1.Sheets("Project Info").Cells(0, 1).Value & " (Filename: " & gFileName & ")"
            'Save the main filename in the cell
            TotalChild.FpSpread1.Sheets("Mechanistic").Cells(38, 0).Value = saveFileDialog1.FileName()
            ' The dirty flag was cleared after the write, so this close does not trigger the save
            ' prompt. Mechanistic (38,0) now also holds the full path.
            Me.Close()
        Else
            ' Existing workbook: the same cell writes as the new-workbook branch, followed by a
            ' save to the stored path.
            TotalChild.FpSpread1.Sheets("Project Info").Cells(0, 1).Text = ProjectNameTxt.Text
            TotalChild.FpSpread1.Sheets("Mechanistic").Cells(0, 1).Text = ProjectNameTxt.Text
            TotalChild.FpSpread1.Sheets("LCCA").Cells(0, 1).Text = ProjectNameTxt.Text
            TotalChild.FpSpread1.Sheets("Project Info").Cells(1, 1).Text = ProjectNumberTxt.Text
            TotalChild.FpSpread1.Sheets("Mechanistic").Cells(0, 6).Text = ProjectNumberTxt.Text
            TotalChild.FpSpread1.Sheets("LCCA").Cells(0, 5).Text = ProjectNumberTxt.Text
            TotalChild.FpSpread1.Sheets("Project Info").Cells(2, 1).Text = DesignerTxt.Text
            TotalChild.FpSpread1.Sheets("Mechanistic").Cells(1, 6).Text = DesignerTxt.Text
            TotalChild.FpSpread1.Sheets("LCCA").Cells(2, 1).Text = DesignerTxt.Text
            TotalChild.FpSpread1.Sheets("Project Info").Cells(3, 1).Text = DesignDatePicker.Value
            TotalChild.FpSpread1.Sheets("Mechanistic").Cells(0, 10).Text = DesignDatePicker.Value
            TotalChild.FpSpread1.Sheets("LCCA").Cells(0, 9).Text = DesignDatePicker.Value

            If NewDesignRadio.Checked = True Then
                TotalChild.FpSpread1.Sheets("Project Info").Cells(8, 1).Text = "New Design"
                TotalChild.FpSpread1.Sheets("Mechanistic").Cells(1, 1).Text = "New Design"
                TotalChild.FpSpread1.Sheets("LCCA").Cells(1, 1).Text = "New Design"
            Else
                TotalChild.FpSpread1.Sheets("Project Info").Cells(8, 1).Text = "Overlay Design"
                TotalChild.FpSpread1.Sheets("Mechanistic").Cells(1, 1).Text = "Overlay Design"
                TotalChild.FpSpread1.Sheets("LCCA").Cells(1, 1).Text = "Overlay Design"
            End If
            TotalChild.Text = "Workbook: " + ProjectNameTxt.Text

            ' The target path comes from Project Info (10,1), set by the first save. gFileName is
            ' not recomputed here, so the title below uses whatever value it already holds.
            Dim Filename As String
            'Open new file
            Filename = TotalChild.FpSpread1.Sheets("Project Info").Cells(10, 1).Text
            Dim NewFile As System.IO.Stream = Nothing
            Try
                ' The second argument of File.Create is the buffer size in bytes. The file at the
                ' stored path is replaced.
                NewFile = System.IO.File.Create(Filename, 2)
                If NewFile IsNot Nothing Then
                    ' Code to write the stream goes here.
                    TotalChild.FpSpread1.Save(NewFile, False)
                End If
            Catch Ex As Exception
                ' The dirty flag stays True and this form stays open from SaveData's side, so a
                ' later close still offers to save.
                MessageBox.Show("Cannot save file to disk. " & "Try Again. Original error: " & Ex.Message)
                Me.Cursor = Cursors.Default
                If NewFile IsNot Nothing Then
                    NewFile.Close()
                End If
                Exit Sub
            Finally
                If NewFile IsNot Nothing Then
                    NewFile.Close()
                End If
            End Try

            Me.Cursor = Cursors.Default
            ' Cleared before Close so FormClosing does not prompt after a successful write.
            ProjectInfoDataChanged = False
            TotalChild.Show()
            TotalChild.BringToFront()
            Main.Text = gSoftwareVersion & " - Project: " & TotalChild.FpSpread1.Sheets("Project Info").Cells(0, 1).Value & " (Filename: " & gFileName & ")"
            Me.Close()

        End If
    End Sub

    ''' <summary>
    ''' Same save-then-open pattern as cmdDesign, but opens the LCCA form and leaves gDesign
    ''' unchanged.
    ''' </summary>
    Private Sub cmdLCCA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLCCA.Click
        gNewProjectValid = True
        SaveData()
        'Check to see if it was successfully created
        If gNewProjectValid = True Then
            Main.OpenLCCAForm()
            gblProjectStatusNew = False
        End If
        Me.Close()
    End Sub



    ''' <summary>
    ''' Opens the same ESAL form as cmdDesign, with gDesign False. The button is disabled while
    ''' OverlayRadio is checked.
    ''' </summary>
    Private Sub cmdExcFines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcFines.Click
        gNewProjectValid = True
        SaveData()
        'Check to see if it was successfully created
        If gNewProjectValid = True Then
            Main.OpenESALForm()
            gblProjectStatusNew = False
            gDesign = False 'Sets design vs fines design
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Left empty. The switch to new structure is handled in OverlayRadio_CheckedChanged, when
    ''' OverlayRadio becomes unchecked.
    ''' </summary>
    Private Sub NewDesignRadio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewDesignRadio.CheckedChanged

    End Sub
End Class
