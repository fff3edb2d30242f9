' Adds to the MDI parent form the routine that opens the Excess Fine Design child window and fills
' it from the open workbook. The workbook is found among the MDI children by its caption. Its
' FpSpread1 sheets named "Project Info", "ESAL" and "Excess Fine" supply every value copied into
' the new form's text boxes, option buttons and labels. Nothing is written back to the workbook
' here; the new form receives its unit settings, traffic values, Marshall stability, layer and
' thickness inputs before it is shown. A workbook child must already be open, and only one Excess
' Fine child is allowed at a time.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when the MDI parent already has children; with none open it returns at once
    ''' without touching the cursor. The checks run in a fixed order: first a duplicate Excess
    ''' child, then the workbook lookup, then building and filling the form. Every early exit
    ''' therefore happens before the new form is created.
    ''' </summary>
    Public Sub OpenExcFinesForm()

        If Me.MdiChildren.Count = 0 Then
            'Do Nothing - MDI Form is float
        Else

            'prevent opening Excess Fine 2 times
            For i = 0 To Me.MdiChildren.Count - 1
                ' Any child whose caption begins with "Excess" counts as an open Excess Fine form,
                ' so a second call just returns. Captions shorter than six characters come back
                ' whole from Mid$ and cannot match. The wait cursor has not been set yet, so this
                ' exit needs no cursor reset.
                If Mid$(Me.MdiChildren(i).Text, 1, 6) = "Excess" Then
                    Exit Sub
                End If
            Next

            'avoid a long wait
            Cursor = Cursors.WaitCursor

            Dim gTotalResults As TotalResults
            ' The loop does not stop at the first match, so when several children have captions
            ' beginning "Workbook", the last one in MdiChildren is used. The assignment relies on
            ' late-bound conversion and expects such a child to be a TotalResults form.
            For i = 0 To Me.MdiChildren.Count - 1
                If Mid$(Me.MdiChildren(i).Text, 1, 8) = "Workbook" Then
                    gTotalResults = Me.MdiChildren(i)
                End If
            Next
            ' Without a workbook child there is no data to copy, so the wait cursor set above is
            ' restored before leaving; dropping this reset would leave the busy cursor showing.
            If gTotalResults Is Nothing Then
                Cursor = Cursors.Default
                Exit Sub
            End If

            ' The form is created and parented here but shown only at the end, so every control is
            ' populated before the user sees it.
            Dim frmExcessFines As New ExcessFineDesign
            frmExcessFines.MdiParent = Me
            ' The flag is raised before any control text is assigned below, so it already reads
            ' True when those assignments reach any change handlers the form has.
            frmExcessFines.LoadedAlready = True

            ' The caption combines the value in cell (0,1) of "Project Info" with the global
            ' gFileName. It also begins with "Excess", which is the prefix the duplicate check
            ' above matches on, so changing that wording would allow a second copy to open.
            frmExcessFines.Text = "Excess Fine Design - Project: " & gTotalResults.FpSpread1.Sheets("Project Info").Cells(0, 1).Value & " (Filename: " & gFileName & ")"

            '02.13.12 - Part of Infrastructure fix, if ESALs are update in ESALs, then they need to be brought into EF
            'need to make sure projects that don't have this stay the same.
            If gESALs2ExcFines = True Then
                ' With gESALs2ExcFines set, both traffic boxes take values from the ESAL sheet
                ' unless that sheet's cell (25,4) reads "Manual Input". In that case neither
                ' traffic box is assigned, and both keep whatever the new form starts with.
                ' Without the flag, the values come from the Excess Fine sheet instead.
                If gTotalResults.FpSpread1.Sheets("ESAL").Cells(25, 4).Value <> "Manual Input" Then 'Since ESAL sheet is format with retrievableESAL or userInput, only alter the procedure if it isn't a manual input
                    ' The "#,###" format adds thousands separators, so a cell value of 1234567
                    ' appears as 1,234,567. Box 0 takes row 25 and box 1 takes row 5, both from
                    ' column 2.
                    frmExcessFines._traffictxt_0.Text = Format(gTotalResults.FpSpread1.Sheets("ESAL").Cells(25, 2).Value, "#,###")
                    frmExcessFines._traffictxt_1.Text = Format(gTotalResults.FpSpread1.Sheets("ESAL").Cells(5, 2).Value, "#,###")
                End If
            Else
                ' These copy the raw cell values of rows 8 and 9, column 1, with no thousands
                ' formatting, unlike the ESAL path.
                frmExcessFines._traffictxt_0.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(8, 1).Value
                frmExcessFines._traffictxt_1.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(9, 1).Value
            End If

            ' Cell (2,5) must read exactly "Metrics" to select metric units; any other value,
            ' including an empty cell, selects inches. Both branches set Units to 25 and unit_base
            ' to 12.5. Only the option button, unitsText, the captions and unitsFlag differ, with
            ' unitsFlag False for metric and True for inches.
            If gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(2, 5).Value = "Metrics" Then
                frmExcessFines._unitsOption_0.Checked = True
                frmExcessFines.Units = 25
                frmExcessFines.unitsText = "mm"
                frmExcessFines.unit_base = 12.5
                frmExcessFines.thicklbl.Text = "Thickness (mm)"
                frmExcessFines.Fines.Text = "P0.075(%)"
                frmExcessFines.depthlbl.Text = "Depth Interval (mm)"
                frmExcessFines.Marshall.Text = "Marshall Stability (kg)"
                frmExcessFines.unitsFlag = False
            Else
                frmExcessFines._unitsOption_1.Checked = True
                frmExcessFines.Units = 25
                frmExcessFines.unitsText = "in"
                frmExcessFines.unit_base = 12.5
                frmExcessFines.thicklbl.Text = "Thickness (in)"
                frmExcessFines.Fines.Text = "P200(%)"
                frmExcessFines.depthlbl.Text = "Depth Interval (in)"
                frmExcessFines.Marshall.Text = "Marshall Stability (lbs)"
                frmExcessFines.unitsFlag = True
            End If

            ' Non-empty display text in cell (11,4) means a Marshall stability is stored, and the
            ' value itself is read from the neighbouring cell (11,5). Otherwise a default is
            ' supplied by unit system: 363 when cell (2,5) reads "Metrics" and 800 otherwise,
            ' matching the kg and lbs captions set above. GroupBox7 is made visible on both paths.
            If gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(11, 4).Text <> "" Then
                frmExcessFines.Marshall_Stab.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(11, 5).Value
                frmExcessFines.GroupBox7.Visible = True
            Else
                If gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(2, 5).Value = "Metrics" Then
                    frmExcessFines.Marshall_Stab.Text = "363"
                Else
                    frmExcessFines.Marshall_Stab.Text = "800"
                End If
                frmExcessFines.GroupBox7.Visible = True
            End If
            ' The layer choice, deflection and overall thickness all come from column 5 of the
            ' Excess Fine sheet, in rows 3, 7 and 8.
            frmExcessFines.LayerCombo.SelectedItem = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(3, 5).Value
            frmExcessFines.DeflectionText.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(7, 5).Value
            frmExcessFines.Thickness.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(8, 5).Value
            ' Rows 15 to 21 hold seven layer rows. Column 1 feeds the _thick_ boxes and column 2
            ' the _p200_ boxes, so _thick_0 pairs with _p200_0 on row 15 and _thick_6 with _p200_6
            ' on row 21.
            frmExcessFines._thick_0.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(15, 1).Value
            frmExcessFines._thick_1.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(16, 1).Value
            frmExcessFines._thick_2.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(17, 1).Value
            frmExcessFines._thick_3.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(18, 1).Value
            frmExcessFines._thick_4.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(19, 1).Value
            frmExcessFines._thick_5.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(20, 1).Value
            frmExcessFines._thick_6.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(21, 1).Value
            frmExcessFines._p200_0.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(15, 2).Value
            frmExcessFines._p200_1.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(16, 2).Value
            frmExcessFines._p200_2.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(17, 2).Value
            frmExcessFines._p200_3.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(18, 2).Value
            frmExcessFines._p200_4.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(19, 2).Value
            frmExcessFines._p200_5.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(20, 2).Value
            frmExcessFines._p200_6.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(21, 2).Value
            ' Rows 15 to 26 hold up to twelve designs. Column 4 feeds _PaveThick_0 to
            ' _PaveThick_11 and column 5 feeds the matching _BaseThick_ boxes, so design n sits on
            ' row 15 + n; for example, _PaveThick_11 reads row 26.
            frmExcessFines._PaveThick_0.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(15, 4).Value
            frmExcessFines._PaveThick_1.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(16, 4).Value
            frmExcessFines._PaveThick_2.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(17, 4).Value
            frmExcessFines._PaveThick_3.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(18, 4).Value
            frmExcessFines._PaveThick_4.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(19, 4).Value
            frmExcessFines._PaveThick_5.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(20, 4).Value
            frmExcessFines._PaveThick_6.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(21, 4).Value
            frmExcessFines._PaveThick_7.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(22, 4).Value
            frmExcessFines._PaveThick_8.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(23, 4).Value
            frmExcessFines._PaveThick_9.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(24, 4).Value
            frmExcessFines._PaveThick_10.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(25, 4).Value
            frmExcessFines._PaveThick_11.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(26, 4).Value
            frmExcessFines._BaseThick_0.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(15, 5).Value
            frmExcessFines._BaseThick_1.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(16, 5).Value
            frmExcessFines._BaseThick_2.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(17, 5).Value
            frmExcessFines._BaseThick_3.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(18, 5).Value
            frmExcessFines._BaseThick_4.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(19, 5).Value
            frmExcessFines._BaseThick_5.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(20, 5).Value
            frmExcessFines._BaseThick_6.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(21, 5).Value
            frmExcessFines._BaseThick_7.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(22, 5).Value
            frmExcessFines._BaseThick_8.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(23, 5).Value
            frmExcessFines._BaseThick_9.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(24, 5).Value
            frmExcessFines._BaseThick_10.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(25, 5).Value
            frmExcessFines._BaseThick_11.Text = gTotalResults.FpSpread1.Sheets("Excess Fine").Cells(26, 5).Value


            ' Each pass i handles design slot i - 1, and only the pavement box decides whether the
            ' slot shows. A filled _PaveThick_ box shows its label and both thickness boxes, even
            ' when the base box is empty; an empty one hides all three. Each filled slot
            ' overwrites lblNDesigns, so it ends at the highest filled slot's number rather than a
            ' count: with slots 0 and 3 filled it reads 4. If no slot is filled, lblNDesigns keeps
            ' the text the form already had.
            For i = 1 To 12
                Select Case i
                    Case Is = 1
                        If frmExcessFines._PaveThick_0.Text <> "" Then
                            frmExcessFines.lblDesign0.Visible = True
                            frmExcessFines._PaveThick_0.Visible = True
                            frmExcessFines._BaseThick_0.Visible = True
                            frmExcessFines.lblNDesigns.Text = 1
                        Else
                            frmExcessFines.lblDesign0.Visible = False
                            frmExcessFines._PaveThick_0.Visible = False
                            frmExcessFines._BaseThick_0.Visible = False
                        End If
                    Case Is = 2
                        If frmExcessFines._PaveThick_1.Text <> "" Then
                            frmExcessFines.lblDesign1.Visible = True
                            frmExcessFines._PaveThick_1.Visible = True
                            frmExcessFines._BaseThick_1.Visible = True
                            frmExcessFines.lblNDesigns.Text = 2
                        Else
                            frmExcessFines.lblDesign1.Visible = False
                            frmExcessFines._PaveThick_1.Visible = False
                            frmExcessFines._BaseThick_1.Visible = False
                        End If
                    Case Is = 3
                        If frmExcessFines._PaveThick_2.Text <> "" Then
                            frmExcessFines.lblDesign2.Visible = True
                            frmExcessFines._PaveThick_2.Visible = True
                            frmExcessFines._BaseThick_2.Visible = True
                            frmExcessFines.lblNDesigns.Text = 3
                        Else
                            frmExcessFines.lblDesign2.Visible = False
                            frmExcessFines._PaveThick_2.Visible = False
                            frmExcessFines._BaseThick_2.Visible = False
                        End If
                    Case Is = 4
                        If frmExcessFines._PaveThick_3.Text <> "" Then
                            frmExcessFines.lblDesign3.Visible = True
                            frmExcessFines._PaveThick_3.Visible = True
                            frmExcessFines._BaseThick_3.Visible = True
                            frmExcessFines.lblNDesigns.Text = 4
                        Else
                            frmExcessFines.lblDesign3.Visible = False
                            frmExcessFines._PaveThick_3.Visible = False
                            frmExcessFines._BaseThick_3.Visible = False
                        End If
                    Case Is = 5
                        If frmExcessFines._PaveThick_4.Text <> "" Then
                            frmExcessFines.lblDesign4.Visible = True
                            frmExcessFines._PaveThick_4.Visible = True
                            frmExcessFines._BaseThick_4.Visible = True
                            frmExcessFines.lblNDesigns.Text = 5
                        Else
                            frmExcessFines.lblDesign4.Visible = False
                            frmExcessFines._PaveThick_4.Visible = False
                            frmExcessFines._BaseThick_4.Visible = False
                        End If
                    Case Is = 6
                        If frmExcessFines._PaveThick_5.Text <> "" Then
                            frmExcessFines.lblDesign5.Visible = True
                            frmExcessFines._PaveThick_5.Visible = True
                            frmExcessFines._BaseThick_5.Visible = True
                            frmExcessFines.lblNDesigns.Text = 6
                        Else
                            frmExcessFines.lblDesign5.Visible = False
                            frmExcessFines._PaveThick_5.Visible = False
                            frmExcessFines._BaseThick_5.Visible = False
                        End If
                    Case Is = 7
                        If frmExcessFines._PaveThick_6.Text <> "" Then
                            frmExcessFines.lblDesign6.Visible = True
                            frmExcessFines._PaveThick_6.Visible = True
                            frmExcessFines._BaseThick_6.Visible = True
                            frmExcessFines.lblNDesigns.Text = 7
                        Else
                            frmExcessFines.lblDesign6.Visible = False
                            frmExcessFines._PaveThick_6.Visible = False
                            frmExcessFines._BaseThick_6.Visible = False
                        End If
                    Case Is = 8
                        If frmExcessFines._PaveThick_7.Text <> "" Then
                            frmExcessFines.lblDesign7.Visible = True
                            frmExcessFines._PaveThick_7.Visible = True
                            frmExcessFines._BaseThick_7.Visible = True
                            frmExcessFines.lblNDesigns.Text = 8
                        Else
                            frmExcessFines.lblDesign7.Visible = False
                            frmExcessFines._PaveThick_7.Visible = False
                            frmExcessFines._BaseThick_7.Visible = False
                        End If
                    Case Is = 9
                        If frmExcessFines._PaveThick_8.Text <> "" Then
                            frmExcessFines.lblDesign8.Visible = True
                            frmExcessFines._PaveThick_8.Visible = True
                            frmExcessFines._BaseThick_8.Visible = True
                            frmExcessFines.lblNDesigns.Text = 9
                        Else
                            frmExcessFines.lblDesign8.Visible = False
                            frmExcessFines._PaveThick_8.Visible = False
                            frmExcessFines._BaseThick_8.Visible = False
                        End If
                    Case Is = 10
                        If frmExcessFines._PaveThick_9.Text <> "" Then
                            frmExcessFines.lblDesign9.Visible = True
                            frmExcessFines._PaveThick_9.Visible = True
                            frmExcessFines._BaseThick_9.Visible = True
                            frmExcessFines.lblNDesigns.Text = 10
                        Else
                            frmExcessFines.lblDesign9.Visible = False
                            frmExcessFines._PaveThick_9.Visible = False
                            frmExcessFines._BaseThick_9.Visible = False
                        End If
                    Case Is = 11
                        If frmExcessFines._PaveThick_10.Text <> "" Then
                            frmExcessFines.lblDesign10.Visible = True
                            frmExcessFines._PaveThick_10.Visible = True
                            frmExcessFines._BaseThick_10.Visible = True
                            frmExcessFines.lblNDesigns.Text = 11
                        Else
                            frmExcessFines.lblDesign10.Visible = False
                            frmExcessFines._PaveThick_10.Visible = False
                            frmExcessFines._BaseThick_10.Visible = False
                        End If
                    ' Case Else is reached only when i is 12, so it handles the last slot,
                    ' _PaveThick_11.
                    Case Else
                        If frmExcessFines._PaveThick_11.Text <> "" Then
                            frmExcessFines.lblDesign11.Visible = True
                            frmExcessFines._PaveThick_11.Visible = True
                            frmExcessFines._BaseThick_11.Visible = True
                            frmExcessFines.lblNDesigns.Text = 12
                        Else
                            frmExcessFines.lblDesign11.Visible = False
                            frmExcessFines._PaveThick_11.Visible = False
                            frmExcessFines._BaseThick_11.Visible = False
                        End If
                End Select
            Next
            ' The form is shown only after all fields and visibility are set, and BringToFront
            ' places the new child ahead of the workbook window it was filled from.
            frmExcessFines.Show()
            frmExcessFines.BringToFront()

            'refresh the cursor
            Cursor = Cursors.Default
        End If
    End Sub

End Class
