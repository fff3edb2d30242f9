' Runs the pavement damage analysis and, when an overlay is requested, first checks the existing
' structure and then sizes an asphalt overlay by raising its thickness until every layer's damage
' is acceptable. Each run builds the input, calls WesleaCalcRLC, then ProcessResponses, and the
' results are read from the shared StructuralSection array, indexed by season 1 to 4 and by layer.
' Form fields such as TheTopIndex, ComputingOverlay and ACDamageOver100 are set before each run
' and carry state between these calls. Every run stops the analysis early if
' bol_CheckExcelFileError is set.
Imports Microsoft.Office.Interop
Imports System.Math
Imports System.IO
Partial Public Class MechanisticDesign
    Inherits System.Windows.Forms.Form

#Region "Analysis - Finding Damage To Asphalt Over 100% Functions"
    Private Sub AnalyzeProject()

        Dim j As Integer
        Dim SeasonChecked As Boolean() = {PSpringCheckBox.Checked, PSummerCheckBox.Checked, _
        PFallCheckBox.Checked, PWinterCheckBox.Checked}
        Dim FailedAsLayer As String = ""
        Dim FailingPercentage As String = ""
        Dim path As String
        Dim strFileName As String
        Dim k As Integer

        RawOutput = strEmpty 'Clear this

        ' The True branch first evaluates the existing pavement, then designs the overlay if any
        ' layer's damage is over 100.
        Select Case chkOverlay.Checked
            Case True
                TheTopIndex = 1
                ComputingOverlay = False
                Call MakeOverlayTempIn()
                Call WesleaCalcRLC()
                If bol_CheckExcelFileError = True Then Exit Sub

                ' This flag is cleared before ProcessResponses, because it is checked later to
                ' decide whether the thickness loop may run at all.
                ACDamageOver100 = False
                Call ProcessResponses()

                ' A bound layer whose past damage, summed over the four seasons, reaches 80 makes
                ' the overlay not recommended, but the overlay design below still runs.
                If AsphaltLayerFailed(FailedAsLayer, FailingPercentage) = True Then
                    MsgBox("The existing " & FailedAsLayer & " layer has exceeded its service life. Overlay not recommended." & vbCrLf & vbCrLf & vbCrLf & vbCrLf, MsgBoxStyle.Critical Or MsgBoxStyle.SystemModal, "Warning")
                    OverlayRecommended = False
                Else
                    OverlayRecommended = True
                End If

                If AllLayersAreAdequate() Then
                    MsgBox("The existing pavement structure is sufficient" & vbCrLf & "to handle the future load repetitions." & vbCrLf & vbCrLf, MsgBoxStyle.Information Or MsgBoxStyle.SystemModal, "Overlay is Not Required")
                Else
                    ' Adds one layer index for the overlay and moves each layer's past damage down
                    ' one index. The loop runs from the bottom up, so index k-1 is read before it
                    ' is overwritten; for example, a bound layer 1 with past damage 45 becomes
                    ' layer 2 with 45. Unbound layers start again at 0.
                    ReDim Preserve StructuralSection(4, NumberLayers + 1)
                    For k = NumberLayers + 1 To 1 Step -1
                        For j = 1 To 4
                            StructuralSection(j, k).MaxStrain = 0
                            StructuralSection(j, k).MaxStress = 0

                            If StructuralSection(j, k - 1).BoundLayer = True Then
                                StructuralSection(j, k).PastDamage = StructuralSection(j, k - 1).PastDamage
                            Else
                                StructuralSection(j, k).PastDamage = 0
                            End If
                        Next j
                    Next k

                    TheTopIndex = 0
                    ComputingOverlay = True

                    ' ProcessResponses put metric entries back into the form, and the analysis reads
                    ' US customary ones.
                    If UnitType1.Checked = True Then MetricsToUSCustomary()

                    ' The overlay starts at 1.5 in US customary units.
                    L1ThickTxt.Text = CStr(1.5)

                    ' Results from the previous run are cleared so they do not build up;
                    ' PastDamage is kept.
                    For k = 1 To NumberLayers
                        For j = 1 To 4
                            StructuralSection(j, k).MaxStrain = 0
                            StructuralSection(j, k).MaxStress = 0
                            StructuralSection(j, k).CyclesToFailure = 0
                            StructuralSection(j, k).FutureDamage = 0
                            StructuralSection(j, k).SeasonalDamage = 0
                        Next j
                    Next k

                    Call MakeTempIn()
                    Call WesleaCalcRLC()
                    If bol_CheckExcelFileError = True Then Exit Sub

                    Call ProcessResponses()

                    If ACDamageOver100 = False Then
                        ' Each pass adds 0.5 (1.5, 2.0, 2.5, ...) and reruns the analysis. Max
                        ' keeps the value at 1.5 or more. The loop ends only when all layers are
                        ' adequate or the error flag causes an exit.
                        While (AllLayersAreAdequate() = False)
                            If UnitType1.Checked = True Then MetricsToUSCustomary()
                            L1ThickTxt.Text = CStr(Max(CDbl(L1ThickTxt.Text) + 0.5, 1.5))

                            For k = 1 To NumberLayers
                                For j = 1 To 4
                                    StructuralSection(j, k).MaxStrain = 0
                                    StructuralSection(j, k).MaxStress = 0
                                    StructuralSection(j, k).CyclesToFailure = 0
                                    StructuralSection(j, k).FutureDamage = 0
                                    StructuralSection(j, k).SeasonalDamage = 0
                                Next j
                            Next k

                            Call MakeTempIn()
                            Call WesleaCalcRLC()
                            If bol_CheckExcelFileError = True Then Exit Sub

                            Call ProcessResponses()
                        End While
                    End If
                End If
            ' Without an overlay, the entered structure is analysed once.
            Case False
                TheTopIndex = 0
                ComputingOverlay = False
                Call MakeTempIn()
                Call WesleaCalcRLC()
                If bol_CheckExcelFileError = True Then Exit Sub

                ACDamageOver100 = False
                Call ProcessResponses()

                If AllLayersAreAdequate() = False Then
                End If
        End Select

        path = Application.StartupPath
        strFileName = path & "\Projects\"

        ' Closing the form ends every path that does not leave through the error check.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds SeasonalDamage over seasons 1 to 4 for each layer and returns False at the first layer
    ''' over 100. A total of exactly 100 still passes; 30+25+20+26=101 fails. With no layers it
    ''' returns True.
    ''' </summary>
    Public Function AllLayersAreAdequate() As Boolean

        Dim TheCalcDamage As Double
        Dim SeasonCount As Integer
        Dim k As Integer
        Dim TheStructure(,) As LayerResults

        ReDim TheStructure(4, NumberLayers)

        TheStructure = StructuralSection

        For k = 1 To NumberLayers
            TheCalcDamage = 0

            For SeasonCount = 1 To 4
                TheCalcDamage = TheCalcDamage + TheStructure(SeasonCount, k).SeasonalDamage
            Next SeasonCount

            If TheCalcDamage > 100 Then
                Return False
            End If
        Next k

        Return True
    End Function

    ''' <summary>
    ''' Returns the first layer, from the top, that is bound in season AUsedSeason and has at least
    ''' 80 past damage, and passes out its description and its damage formatted as "##.##" (80.456
    ''' gives "80.46"). When it returns False, both outputs are left unchanged.
    ''' </summary>
    Public Function AsphaltLayerFailed(ByRef FailedLayer As String, ByRef FailingPercent As String) As Boolean

        Dim PastDamage As Double
        Dim j As Integer
        Dim k As Integer

        For k = 1 To NumberLayers
            PastDamage = 0

            For j = 1 To 4
                PastDamage = PastDamage + StructuralSection(j, k).PastDamage
            Next j

            If StructuralSection(AUsedSeason, k).BoundLayer And PastDamage >= 80 Then
                FailedLayer = StructuralSection(AUsedSeason, k).Description
                FailingPercent = Format(PastDamage, "##.##")
                Return True
            End If
        Next k

        Return False

    End Function
#End Region
End Class
