' Switches the ESAL form between manual ESAL entry and computed ESALs, and formats the two ESAL
' totals as whole numbers when the user leaves them. The toggle button flips the shared flag
' gblManualESAL, relabels itself and the two result captions, and then enables or disables the
' traffic inputs to match the new mode. DoHistoricESALCheckBox decides whether the historical
' inputs take part. That checkbox is read only at the moment of the toggle. The two Leave handlers
' run on their own, so whatever either box holds is tidied before other code reads it.
Partial Public Class ESALCalculation
    Inherits System.Windows.Forms.Form

    Private Sub cmdManualESAL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdManualESAL.Click
        ' The button caption names the mode a click switches to, not the current one. So in manual
        ' mode it reads "Computed ESALs".
        If gblManualESAL = False Then
            gblManualESAL = True
            cmdManualESAL.Text = "Computed ESALs"
            Label21.Text = "Manual Design ESALs"
            Label22.Text = "Manual Historical ESALs"
        Else
            gblManualESAL = False
            cmdManualESAL.Text = "Manual ESALs"
            Label21.Text = "Computed Design ESALs"
            Label22.Text = "Computed Historical ESALs"
        End If

        ' Branches on the flag just set, so every enable state below follows the new mode.
        If gblManualESAL = True Then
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
            ' In manual mode the historical traffic inputs are disabled either way. The checkbox
            ' only decides whether HistoricESALTxt stays open for a typed historical ESAL value.
            If DoHistoricESALCheckBox.Checked = True Then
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

        Else 'manual esals is unchecked
            ' In computed mode the base-year inputs and Button1 come back, so the design ESAL can
            ' be computed again.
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

            ' Historical inputs, including HistoricESALTxt, are usable only when historical ESALs
            ' are requested. Otherwise they stay disabled.
            If DoHistoricESALCheckBox.Checked = True Then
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
                HistoricESALTxt.Enabled = False
            End If
        End If

    End Sub

    Private Sub DesignESALTxt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesignESALTxt.Leave
        ' An empty box is left untouched, so clearing the field does not raise an error.
        If DesignESALTxt.Text <> vbNullString Then
            Try
                ' Rewrites the text with no decimal places and with digit grouping (the last
                ' argument). For example, 1234567 becomes 1,234,567 under a culture that groups
                ' with commas.
                DesignESALTxt.Text = FormatNumber(DesignESALTxt.Text, 0, TriState.UseDefault, TriState.UseDefault, TriState.True)
            Catch ex As Exception
                ' Text that FormatNumber cannot read as a number throws here. The text is then
                ' left exactly as typed.
                Exit Sub
            End Try
        End If
    End Sub

    Private Sub HistoricESALTxt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HistoricESALTxt.Leave
        If HistoricESALTxt.Text <> vbNullString Then
            Try
                ' Uses the same whole-number, digit-grouped formatting as the design ESAL box, so
                ' both totals display alike. Non-numeric text is caught below and kept unchanged.
                HistoricESALTxt.Text = FormatNumber(HistoricESALTxt.Text, 0, TriState.UseDefault, TriState.UseDefault, TriState.True)
            Catch ex As Exception
                Exit Sub
            End Try
        End If
    End Sub
End Class
