' Builds and rebuilds the sheets in FpSpread1 for a life-cycle cost analysis: one sheet per
' alternative, then a Cash Flow sheet and an LCCA Summary sheet. ClearEverything resets the first
' sheet and deletes every other one. SetNewAlternativeSheets then builds the workbook from scratch
' by copying the first sheet for each extra alternative. AddMoreAlternatives grows an existing
' workbook when the count chosen in NumAltCombo rises above PublicNumberAlternatives. Each added
' alternative sheet is copied from sheet 0, and the setup helpers take a zero-based alternative
' index that matches the sheet's position.
Imports FarPoint.Win.Spread
Imports FarPoint.Excel
Imports FarPoint.CalcEngine
Imports Microsoft.Office.Interop.Excel
Imports System.Security.Permissions
Imports FarPoint.Win
Imports FarPoint.Win.Chart
Partial Public Class LifeCycleCost
    Inherits System.Windows.Forms.Form

#Region "Form Subs"
    Private Sub ClearEverything()

        'this sub clears everything on the speread sheet so they can be populated with data for a new alternatve

        'clear sheet 1
        Me.FpSpread1.Sheets(0).ClearRange(0, 0, 100, 100, True)
        'clear maintenance options
        Me.FpSpread1.Sheets(0).ClearRange(3, 1, 60, 1, False)
        ' The first clear passes True, which limits it to data. These two calls pass False, so the
        ' maintenance option cells in columns 1 and 2 from row 3 also lose their formatting.
        Me.FpSpread1.Sheets(0).ClearRange(3, 2, 60, 1, False)

        'remove all other sheets
        Dim SheetCount As Integer
        SheetCount = Me.FpSpread1.Sheets.Count
        Dim increm As Integer

        If SheetCount = 1 Then 'no other sheets so just exit
            Exit Sub
        End If

        Dim i As Integer
        ' Sheets are removed from the last index down so each RemoveAt index is still valid. With
        ' four sheets the loop removes indices 3, 2 and then 1, leaving only sheet 0.
        For i = 1 To (SheetCount - 1)
            increm = SheetCount - i
            Me.FpSpread1.Sheets.RemoveAt(increm)
        Next i

    End Sub
    Private Sub SetNewAlternativeSheets(ByVal nalt)

        Me.FpSpread1.Sheets(0).SheetName = "Alternative 1"

        ' The header and options are set on sheet 0 before any copies are taken from it, so every
        ' later alternative sheet starts from the same header.
        SetHeader(0)
        SetMaintenanceOptions(0)
        'add other alternatives
        If nalt > 1 Then
            Dim astart As Integer
            astart = 1
            Dim asheet As SheetView
            Dim m As Integer
            For m = astart To (nalt - 1)
                asheet = CopySheet(Me.FpSpread1.Sheets(0))
                asheet.SheetName = "Alternative " & (m + 1)
                Me.FpSpread1.Sheets.Add(asheet)
                ' Alternative sheet m sits at index m at this point, so the zero-based index
                ' passed here matches the sheet just added.
                SetMaintenanceOptions(m)
            Next
        End If

        'add the final two sheets - cash flow and summary
        Dim sheet2 As New SheetView
        ' Cash Flow and LCCA Summary are appended after all alternatives, at indices nalt and
        ' nalt+1. AddMoreAlternatives relies on this layout when it reorders sheets.
        sheet2.SheetName = "Cash Flow"
        Me.FpSpread1.Sheets.Add(sheet2)

        Dim sheet3 As New SheetView
        sheet3.SheetName = "LCCA Summary"
        Me.FpSpread1.Sheets.Add(sheet3)

    End Sub


    Private Sub AddMoreAlternatives()

        'this sub is run when more alternatives are added after the first
        'initial population
        Dim croombool2 As Boolean

        Dim numalt As Integer
        numalt = NumAltCombo.SelectedItem  'from the LCCA combo box

        Dim diff As Integer

        ' The first = is an assignment and the second is a comparison, so croombool2 holds whether
        ' the chosen count is unchanged.
        croombool2 = numalt = PublicNumberAlternatives
        If croombool2 = True Then Exit Sub

        croombool2 = numalt > PublicNumberAlternatives

        If croombool2 = True Then
            diff = numalt - PublicNumberAlternatives
            'add sheets
            'copy an existing alternative sheet

            'copy first alternative template
            Dim n As Integer

            ' New sheets are appended after Cash Flow and LCCA Summary. For example, with
            ' PublicNumberAlternatives 2 and n 1, the sheet is named Alternative 3 and is set up
            ' with index 2.
            For n = 1 To diff
                Dim asheet As SheetView
                asheet = CopySheet(Me.FpSpread1.Sheets(0))
                asheet.SheetName = "Alternative " & (n + PublicNumberAlternatives)
                Me.FpSpread1.Sheets.Add(asheet)
                SetMaintenanceOptions(n + PublicNumberAlternatives - 1)
                SetDayNightOption(n + PublicNumberAlternatives - 1)
                FillM0DataCells(n + PublicNumberAlternatives - 1)

            Next

            ' move Lcca summary and cash flow sheetsheet

            croombool2 = numalt = 1
            If croombool2 = True Then Exit Sub

            ' Each case moves every appended sheet back two places, ahead of Cash Flow and LCCA
            ' Summary. For example, numalt 3 with diff 2 starts as Alt1, Cash Flow, Summary, Alt2,
            ' Alt3. Move(3,1) and then Move(4,2) give Alt1, Alt2, Alt3, Cash Flow, Summary.
            croombool2 = numalt = 2
            If croombool2 = True Then
                Me.FpSpread1.Sheets.Move(3, 1)
            Else

                ' Comparisons bind tighter than And, so this tests the numalt and diff conditions
                ' together.
                croombool2 = numalt = 3 And diff = 1
                If croombool2 = True Then
                    Me.FpSpread1.Sheets.Move(4, 2)
                Else

                    croombool2 = numalt = 3 And diff = 2
                    If croombool2 = True Then
                        Me.FpSpread1.Sheets.Move(3, 1)
                        Me.FpSpread1.Sheets.Move(4, 2)
                    Else

                        croombool2 = numalt = 4 And diff = 1
                        If croombool2 = True Then
                            Me.FpSpread1.Sheets.Move(5, 3)
                        Else
                            croombool2 = numalt = 4 And diff = 2
                            If croombool2 = True Then
                                Me.FpSpread1.Sheets.Move(4, 2)
                                Me.FpSpread1.Sheets.Move(5, 3)

                            Else
                                croombool2 = numalt = 4 And diff = 3
                                If croombool2 = True Then
                                    Me.FpSpread1.Sheets.Move(3, 1)
                                    Me.FpSpread1.Sheets.Move(4, 2)
                                    Me.FpSpread1.Sheets.Move(5, 3)
                                Else
                                    croombool2 = numalt = 5 And diff = 1
                                    If croombool2 = True Then
                                        Me.FpSpread1.Sheets.Move(6, 4)
                                    Else
                                        croombool2 = numalt = 5 And diff = 2
                                        If croombool2 = True Then
                                            Me.FpSpread1.Sheets.Move(5, 3)
                                            Me.FpSpread1.Sheets.Move(6, 4)
                                        Else
                                            croombool2 = numalt = 5 And diff = 3
                                            If croombool2 = True Then
                                                Me.FpSpread1.Sheets.Move(4, 2)
                                                Me.FpSpread1.Sheets.Move(5, 3)
                                                Me.FpSpread1.Sheets.Move(6, 4)
                                            Else
                                                croombool2 = numalt = 5 And diff = 4
                                                If croombool2 = True Then
                                                    Me.FpSpread1.Sheets.Move(3, 1)
                                                    Me.FpSpread1.Sheets.Move(4, 2)
                                                    Me.FpSpread1.Sheets.Move(5, 3)
                                                    Me.FpSpread1.Sheets.Move(6, 4)
                                                End If
                                            End If
                                        End If
                                    End If

                                End If

                            End If

                        End If

                    End If

                End If

            End If

        Else

            ' A lower count leaves the sheets as they are in this sub.
            croombool2 = numalt < PublicNumberAlternatives
            If croombool2 = True Then Exit Sub

        End If


    End Sub

#End Region

End Class
