' Writes the same three-row block of column captions into the top of one FpSpread1 sheet, picked
' by index, covering columns 0 to 11. The built-in headers are switched off, so the captions sit
' in the sheet's ordinary cells, and the labels read from general in row 0 to detailed in row 2.
Partial Class LifeCycleCost
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' numAlt has no declared type and is used directly as the sheet index, so it must name an
    ''' existing sheet in FpSpread1.Sheets.
    ''' </summary>
    Private Sub SetHeader(ByVal numAlt)
        ' With both header counts at zero, rows 0 to 2 below are ordinary cells that act as the
        ' header.
        FpSpread1.Sheets(numAlt).ColumnHeaderRowCount = 0
        FpSpread1.Sheets(numAlt).RowHeaderColumnCount = 0

        FpSpread1.Sheets(numAlt).Cells(0, 0).Text = "Year"
        FpSpread1.Sheets(numAlt).Cells(0, 1).Text = "Treatment"
        FpSpread1.Sheets(numAlt).Cells(0, 2).Text = "Work Zone Setting"
        FpSpread1.Sheets(numAlt).Cells(0, 3).Text = ""
        ' Agency Cost in column 4 heads the row-1 subtitles in columns 4 to 6, so columns 5 to 7
        ' stay blank in row 0.
        FpSpread1.Sheets(numAlt).Cells(0, 4).Text = "Agency Cost"
        FpSpread1.Sheets(numAlt).Cells(0, 5).Text = ""
        FpSpread1.Sheets(numAlt).Cells(0, 6).Text = ""
        FpSpread1.Sheets(numAlt).Cells(0, 7).Text = ""
        FpSpread1.Sheets(numAlt).Cells(0, 8).Text = "Total Agency" & vbCrLf & "Cost($)"
        FpSpread1.Sheets(numAlt).Cells(0, 9).Text = "User Cost($)"
        FpSpread1.Sheets(numAlt).Cells(0, 10).Text = "Total Cost($)"
        FpSpread1.Sheets(numAlt).Cells(0, 11).Text = "Net Present" & vbCrLf & " Value(NPV$)"

        ' Blank strings overwrite any earlier text when the sheet is set up again.
        FpSpread1.Sheets(numAlt).Cells(1, 0).Text = ""
        FpSpread1.Sheets(numAlt).Cells(1, 1).Text = ""
        FpSpread1.Sheets(numAlt).Cells(1, 2).Text = "Day/Night"
        FpSpread1.Sheets(numAlt).Cells(1, 3).Text = "No. of Days"
        FpSpread1.Sheets(numAlt).Cells(1, 4).Text = "Contract &" & vbCrLf & "Admin ($)"
        FpSpread1.Sheets(numAlt).Cells(1, 5).Text = "Traffic" & vbCrLf & "Control ($)"
        FpSpread1.Sheets(numAlt).Cells(1, 6).Text = "Construction"
        FpSpread1.Sheets(numAlt).Cells(1, 7).Text = ""
        FpSpread1.Sheets(numAlt).Cells(1, 8).Text = ""
        FpSpread1.Sheets(numAlt).Cells(1, 9).Text = ""
        FpSpread1.Sheets(numAlt).Cells(1, 10).Text = ""

        FpSpread1.Sheets(numAlt).Cells(2, 0).Text = ""
        FpSpread1.Sheets(numAlt).Cells(2, 1).Text = ""
        FpSpread1.Sheets(numAlt).Cells(2, 2).Text = ""
        FpSpread1.Sheets(numAlt).Cells(2, 3).Text = ""
        FpSpread1.Sheets(numAlt).Cells(2, 4).Text = ""
        FpSpread1.Sheets(numAlt).Cells(2, 5).Text = ""
        ' Row 2 splits Construction from column 6 into Unit Cost in column 6 and Cost in column 7.
        FpSpread1.Sheets(numAlt).Cells(2, 6).Text = "Unit Cost" & vbCrLf & "($/yd2)"
        FpSpread1.Sheets(numAlt).Cells(2, 7).Text = "Cost ($)"
        FpSpread1.Sheets(numAlt).Cells(2, 8).Text = ""
        FpSpread1.Sheets(numAlt).Cells(2, 9).Text = ""
        FpSpread1.Sheets(numAlt).Cells(2, 10).Text = ""

    End Sub

End Class
