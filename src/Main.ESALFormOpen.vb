' Opens an input form as an MDI child and fills it from the spreadsheet of the open child form
' whose title starts with "Workbook". Cells on its "ESAL" sheet are copied into text boxes: column
' 2 feeds the base controls and column 7 the historic ones, with fixed fallback text for empty
' load factor cells. The "Project Info" sheet supplies the title and decides whether the historic
' controls start enabled. The wait cursor is set before the copy and reset on every normal exit.
Imports FarPoint.Win.Spread

Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Partial Public Class Main
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Does nothing when no child forms are open, when an "ESAL" form is already open, or when no
    ''' "Workbook" form is found; otherwise it shows exactly one new form.
    ''' </summary>
    Sub OpenESALForm()
        'Opens the ESAL Input Form when "ESAL Calculation" from the Input Menu is checked

        If MdiChildren.Count = 0 Then
            Exit Sub
        End If

        'Check if active form is already open, then exit if it is
        For i As Integer = 0 To MdiChildren.Count - 1
            If Mid(MdiChildren(i).Text, 1, 4) = "ESAL" Then
                Exit Sub
            End If
        Next i

        ' The cursor must be reset on each later exit path; both the early exit below and the end
        ' of the method do this.
        Me.Cursor = Cursors.WaitCursor

        Dim Frm As TotalResults
        ' The loop does not stop at the first match, so with several "Workbook" forms open the
        ' last one in MdiChildren order is used.
        For i As Integer = 0 To MdiChildren.Count - 1
            If Mid(MdiChildren(i).Text, 1, 8) = "Workbook" Then
                Frm = MdiChildren(i)
            End If
        Next i
        ' Frm is still Nothing when no title matched, and the cell reads below would fail on it.
        If Frm Is Nothing Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim FillForm As New ESALCalculation
        FillForm.MdiParent = Me
        ' Cell indices are zero-based, so Cells(0, 1) is the first row, second column of "Project
        ' Info".
        FillForm.Text = "ESAL Calculation - Project: " & Frm.FpSpread1.Sheets("Project Info").Cells(0, 1).Value & " (Filename: " & gFileName & ")"

        With FillForm
            ' Design year and design period are read from rows 2 and 3 in reverse of the order
            ' they are assigned; the row, not the statement order, decides which box gets which
            ' value.
            .DesignPeriodTxt.Text = Frm.FpSpread1.Sheets("ESAL").Cells(3, 2).Text
            .DesignYearTxt.Text = Frm.FpSpread1.Sheets("ESAL").Cells(2, 2).Text
            .BaseYearTxt.Text = Frm.FpSpread1.Sheets("ESAL").Cells(4, 2).Text
            .BaseAADTTxt.Text = Frm.FpSpread1.Sheets("ESAL").Cells(5, 2).Text


            .GrowRateTxt.Text = Frm.FpSpread1.Sheets("ESAL").Cells(6, 2).Text
            ' Unlike the other base values, this one comes from column 5, beside the base count in
            ' row 5.
            .PercentTruckTxt.Text = Frm.FpSpread1.Sheets("ESAL").Cells(5, 5).Text


            ' Rows 10 to 15 hold one value per lane box, 1 through 6.
            .BaseLane1PTxt.Text = Frm.FpSpread1.Sheets("ESAL").Cells(10, 2).Text
            .BaseLane2PTxt.Text = Frm.FpSpread1.Sheets("ESAL").Cells(11, 2).Text
            .BaseLane3PTxt.Text = Frm.FpSpread1.Sheets("ESAL").Cells(12, 2).Text
            .BaseLane4PTxt.Text = Frm.FpSpread1.Sheets("ESAL").Cells(13, 2).Text
            .BaseLane5pTxt.Text = Frm.FpSpread1.Sheets("ESAL").Cells(14, 2).Text
            .BaseLane6PTxt.Text = Frm.FpSpread1.Sheets("ESAL").Cells(15, 2).Text


            ' Rows 18 to 22 map to the 2- through 6-axle boxes; an empty cell shows a fixed
            ' default, so "" in row 19 gives "0.85", while a cell holding "0.9" keeps "0.9".
            If Frm.FpSpread1.Sheets("ESAL").Cells(18, 2).Text = "" Then
                .Base2AxlLF.Text = "0.5"
            Else
                .Base2AxlLF.Text = Frm.FpSpread1.Sheets("ESAL").Cells(18, 2).Text
            End If
            If Frm.FpSpread1.Sheets("ESAL").Cells(19, 2).Text = "" Then
                .Base3AxlLF.Text = "0.85"
            Else
                .Base3AxlLF.Text = Frm.FpSpread1.Sheets("ESAL").Cells(19, 2).Text
            End If
            If Frm.FpSpread1.Sheets("ESAL").Cells(20, 2).Text = "" Then
                .Base4AxlLF.Text = "1.2"
            Else
                .Base4AxlLF.Text = Frm.FpSpread1.Sheets("ESAL").Cells(20, 2).Text
            End If
            If Frm.FpSpread1.Sheets("ESAL").Cells(21, 2).Text = "" Then
                .Base5AxlLF.Text = "1.55"
            Else
                .Base5AxlLF.Text = Frm.FpSpread1.Sheets("ESAL").Cells(21, 2).Text
            End If
            If Frm.FpSpread1.Sheets("ESAL").Cells(22, 2).Text = "" Then
                .Base6AxlLF.Text = "2.24"
            Else
                .Base6AxlLF.Text = Frm.FpSpread1.Sheets("ESAL").Cells(22, 2).Text
            End If


            ' These come from column 3 with no fallback, so an empty cell leaves the box blank.
            .Base2AxlAADT.Text = Frm.FpSpread1.Sheets("ESAL").Cells(18, 3).Text
            .Base3AxlAADT.Text = Frm.FpSpread1.Sheets("ESAL").Cells(19, 3).Text
            .Base4AxlAADT.Text = Frm.FpSpread1.Sheets("ESAL").Cells(20, 3).Text
            .Base5AxlAADT.Text = Frm.FpSpread1.Sheets("ESAL").Cells(21, 3).Text
            .Base6AxlAADT.Text = Frm.FpSpread1.Sheets("ESAL").Cells(22, 3).Text


            ' Row 25 holds the computed base result, shown as-is.
            .DesignESALTxt.Text = Frm.FpSpread1.Sheets("ESAL").Cells(25, 2).Text


            ' Historic values mirror the base layout five columns to the right: column 7 instead
            ' of 2, and column 8 instead of 3.
            .HistoricYearTxt.Text = Frm.FpSpread1.Sheets("ESAL").Cells(2, 7).Text
            .BackCastTxt.Text = Frm.FpSpread1.Sheets("ESAL").Cells(4, 7).Text


            .HistLane1PTxt.Text = Frm.FpSpread1.Sheets("ESAL").Cells(10, 7).Text
            .HistLane2PTxt.Text = Frm.FpSpread1.Sheets("ESAL").Cells(11, 7).Text
            .HistLane3PTxt.Text = Frm.FpSpread1.Sheets("ESAL").Cells(12, 7).Text
            .HistLane4PTxt.Text = Frm.FpSpread1.Sheets("ESAL").Cells(13, 7).Text
            .HistLane5PTxt.Text = Frm.FpSpread1.Sheets("ESAL").Cells(14, 7).Text
            .HistLane6PTxt.Text = Frm.FpSpread1.Sheets("ESAL").Cells(15, 7).Text


            ' Uses the same fallback values as the base load factors above.
            If Frm.FpSpread1.Sheets("ESAL").Cells(18, 7).Text = "" Then
                .Hist2AxlLF.Text = "0.5"
            Else
                .Hist2AxlLF.Text = Frm.FpSpread1.Sheets("ESAL").Cells(18, 7).Text
            End If
            If Frm.FpSpread1.Sheets("ESAL").Cells(19, 7).Text = "" Then
                .Hist3AxlLF.Text = "0.85"
            Else
                .Hist3AxlLF.Text = Frm.FpSpread1.Sheets("ESAL").Cells(19, 7).Text
            End If
            If Frm.FpSpread1.Sheets("ESAL").Cells(20, 7).Text = "" Then
                .Hist4AxlLF.Text = "1.2"
            Else
                .Hist4AxlLF.Text = Frm.FpSpread1.Sheets("ESAL").Cells(20, 7).Text
            End If
            If Frm.FpSpread1.Sheets("ESAL").Cells(21, 7).Text = "" Then
                .Hist5AxlLF.Text = "1.55"
            Else
                .Hist5AxlLF.Text = Frm.FpSpread1.Sheets("ESAL").Cells(21, 7).Text
            End If
            If Frm.FpSpread1.Sheets("ESAL").Cells(22, 7).Text = "" Then
                .Hist6AxlLF.Text = "2.24"
            Else
                .Hist6AxlLF.Text = Frm.FpSpread1.Sheets("ESAL").Cells(22, 7).Text
            End If


            .Hist2AxlAADT.Text = Frm.FpSpread1.Sheets("ESAL").Cells(18, 8).Text
            .Hist3AxlAADT.Text = Frm.FpSpread1.Sheets("ESAL").Cells(19, 8).Text
            .Hist4AxlAADT.Text = Frm.FpSpread1.Sheets("ESAL").Cells(20, 8).Text
            .Hist5AxlAADT.Text = Frm.FpSpread1.Sheets("ESAL").Cells(21, 8).Text
            .Hist6AxlAADT.Text = Frm.FpSpread1.Sheets("ESAL").Cells(22, 8).Text


            .HistoricESALTxt.Text = Frm.FpSpread1.Sheets("ESAL").Cells(25, 7).Text

            ' Only the exact text "New Design" turns the historic section off; any other text,
            ' including an empty cell, turns it on.
            If Frm.FpSpread1.Sheets("Project Info").Cells(8, 1).Text = "New Design" Then
                .DoHistoricESALCheckBox.Checked = False
                .DoHistoricESALCheckBox.Enabled = False
                .HistoricESALTxt.Text = Nothing
                .HistoricYearTxt.Enabled = False
                .BackCastTxt.Enabled = False
                .HistLane1PTxt.Enabled = False
                .HistLane2PTxt.Enabled = False
                .HistLane3PTxt.Enabled = False
                .HistLane4PTxt.Enabled = False
                .HistLane5PTxt.Enabled = False
                .HistLane6PTxt.Enabled = False
                .Hist2AxlAADT.Enabled = False
                .Hist3AxlAADT.Enabled = False
                .Hist4AxlAADT.Enabled = False
                .Hist5AxlAADT.Enabled = False
                .Hist6AxlAADT.Enabled = False
                .HistoricESALTxt.Enabled = False
            Else
                ' Every control changed in the other branch is set explicitly here too, so the
                ' form's starting state depends only on the project type.
                .DoHistoricESALCheckBox.Checked = True
                .DoHistoricESALCheckBox.Enabled = True
                .HistoricYearTxt.Enabled = True
                .BackCastTxt.Enabled = True
                .HistLane1PTxt.Enabled = True
                .HistLane2PTxt.Enabled = True
                .HistLane3PTxt.Enabled = True
                .HistLane4PTxt.Enabled = True
                .HistLane5PTxt.Enabled = True
                .HistLane6PTxt.Enabled = True
                .Hist2AxlAADT.Enabled = True
                .Hist3AxlAADT.Enabled = True
                .Hist4AxlAADT.Enabled = True
                .Hist5AxlAADT.Enabled = True
                .Hist6AxlAADT.Enabled = True
                .HistoricESALTxt.Enabled = True
            End If
            ' Show makes the child visible inside the parent; BringToFront puts it above any other
            ' open children.
            .Show()
            .BringToFront()

        End With

        ' Restores the cursor only on normal completion.
        Me.Cursor = Cursors.Default

    End Sub

End Class
