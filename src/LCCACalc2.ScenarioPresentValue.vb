Partial Public Class LCCACalc2
    Inherits System.Windows.Forms.Form

    '-----------------------------------------------
    ' List of Global Variables associated with this form
    ' supporting the LCCA & Detailed Plans Comparison

    Private Sub LCCACalc2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Validation.AssignValidation(txtProjLength, Validation.ValidationType.Only_Numbers)
        Validation.AssignValidation(txtAnaPer, Validation.ValidationType.Only_Numbers)
        Validation.AssignValidation(txtDR, Validation.ValidationType.Only_Numbers)
        Validation.AssignValidation(txtNoLanes, Validation.ValidationType.Only_Numbers)
        Validation.AssignValidation(txtStartYear, Validation.ValidationType.Only_Numbers)
        Validation.AssignValidation(txtProjArea, Validation.ValidationType.Only_Numbers)
        Validation.AssignValidation(txtAADT, Validation.ValidationType.Only_Numbers)
        Validation.AssignValidation(txtTrafficGrowth, Validation.ValidationType.Only_Numbers)

        Retrieve_Scenarios()
        ' With no scenarios the combo box stays empty and nothing is selected.
        If gNoScenarios = 0 Then Exit Sub

        For i = 1 To gNoScenarios
            ' The combo items are the scenario numbers 1 to gNoScenarios, so index i - 1 holds
            ' scenario i.
            CBScenario.Items.Insert(i - 1, i)
        Next
        CBScenario.SelectedIndex = 0
        Dim curScenario As Integer = CBScenario.SelectedItem()
    End Sub


    ''' <summary>
    ''' This rebuilds the grid from the stored steps of one scenario and totals their present
    ''' values.
    ''' </summary>
    Private Sub PopulateDataGrid(ByVal intSelectedScenario As Integer)
        Dim intEndRow As Integer
        Dim gsngRemainLife As Single

        '////////////////////////////////////////////////////////////////////////////
        'this portion of the sub clears the data grid view if it has previously been populated 
        DataGridView1.Rows.Clear()
        '////////////////////////////////////////////////////////////////////////////
        'count how many records there are for the selected scenario
        'and store that number in intEndRow
        Dim i As Integer = 1
        Do
            ' A PV of exactly 0 marks the end of a scenario's steps. A computed step worth 0 would
            ' cut the list off there. Only slots 1 to 50 are scanned, and if none is 0 the count
            ' stays 0.
            If lccaDetailedPlans(intSelectedScenario, i).PV = 0 Then
                intEndRow = i - 1
                i = 50
            End If
            i = i + 1
        Loop While i <= 50

        '////////////////////////////////////////////////////////////////////////////
        'this portion of code traverses that portion of the 
        'global LCCA data array referencing the current scenario 
        'populating each cell in the data grid table accordingly.  For the
        'last line of data (remaining life) it will also set the text property
        'for the txtbox on the form
        Dim sngPVperScenario As Double = 0


        For i = 1 To intEndRow
            DataGridView1.Rows.Add()
            DataGridView1.Rows(i - 1).Cells(0).Value = lccaDetailedPlans(intSelectedScenario, i).Description
            DataGridView1.Rows(i - 1).Cells(1).Value = lccaDetailedPlans(intSelectedScenario, i).Year
            DataGridView1.Rows(i - 1).Cells(2).Value = lccaDetailedPlans(intSelectedScenario, i).EstServLife
            DataGridView1.Rows(i - 1).Cells(3).Value = lccaDetailedPlans(intSelectedScenario, i).AgCosts
            DataGridView1.Rows(i - 1).Cells(4).Value = lccaDetailedPlans(intSelectedScenario, i).AADT
            DataGridView1.Rows(i - 1).Cells(5).Value = lccaDetailedPlans(intSelectedScenario, i).WorkPeriod
            DataGridView1.Rows(i - 1).Cells(6).Value = lccaDetailedPlans(intSelectedScenario, i).LaneMile
            DataGridView1.Rows(i - 1).Cells(7).Value = lccaDetailedPlans(intSelectedScenario, i).ConstrDays
            DataGridView1.Rows(i - 1).Cells(8).Value = lccaDetailedPlans(intSelectedScenario, i).UserCosts
            DataGridView1.Rows(i - 1).Cells(9).Value = lccaDetailedPlans(intSelectedScenario, i).AnnualMaint
            DataGridView1.Rows(i - 1).Cells(10).Value = lccaDetailedPlans(intSelectedScenario, i).PV
            sngPVperScenario = sngPVperScenario + lccaDetailedPlans(intSelectedScenario, i).PV
            ' The remaining life shown is that of the last step, which is the salvage step once a
            ' calculation has run.
            gsngRemainLife = lccaDetailedPlans(intSelectedScenario, i).EstServLife
        Next

        txtScenarioPV.Text = sngPVperScenario
        ' The total is shown without decimals, with digit grouping.
        txtScenarioPV.Text = FormatNumber(txtScenarioPV.Text, 0, , , True)
        txtRemainLife.Text = gsngRemainLife

    End Sub

    '<SUPERCEDED>
    Private Sub Calculate_Scenario_PV_Old(ByVal intSelected_Scenario As Integer)
        'for the selected scenario identified by the incoming argument
        'calculate the present value of each step in the scenario
        Dim sngProjLength As Single
        Dim sngNoLanes As Single

        Dim sngStartYear As Single
        Dim sngAADT As Single
        Dim sngTrafficGrowth As Single
        Dim sngDiscountRate As Single
        Dim intEndRow As Integer
        Dim sngConstrDays As Single
        Dim sngRemainLife As Single

        sngProjLength = txtProjLength.Text
        sngNoLanes = txtNoLanes.Text
        sngStartYear = txtStartYear.Text
        sngAADT = txtAADT.Text
        sngTrafficGrowth = txtTrafficGrowth.Text
        sngDiscountRate = txtDR.Text

        'register lane miles and annual maintenace costs with
        'code that feeds the grid display, which will be populated
        'at the close of this routine.
        'note that annual maintenance costs are IN ADDITION to lane mile totals
        Dim strProjSetting As String
        Dim sngAnnualNewLandMiles As Single
        Dim sngNewAnnualMaint As Single
        Dim sngNewEstUserCosts As Single
        Dim sngNewPV As Single
        Dim sngAgencyCosts As Single
        Dim sngNewYear As Single
        Dim sngNewAADT As Single

        '////////////////////////////////////////////////////////////////////////////
        'count how many records there are for the selected scenario
        'and store that number in intEndRow
        Dim i As Integer = 1
        Do
            If lccaDetailedPlans(intSelected_Scenario, i).PV = 0 Then
                intEndRow = i - 1
                i = 50
            End If
            i = i + 1
        Loop While i <= 50
        '////////////////////////////////////////////////////////////////////////////
        'this portion of code traverses that portion of the 
        'global LCCA data array referencing the current scenario
        'incrementing many of the cell values according to compouned growth from
        'the initial values established in the base pavement structure 
        'development.
        For i = 1 To intEndRow
            'start our year progression from the year in the textbox
            If i = 1 Then
                sngNewYear = txtStartYear.Text
            Else
                sngNewYear = lccaDetailedPlans(intSelected_Scenario, i - 1).Year + _
                                lccaDetailedPlans(intSelected_Scenario, i - 1).EstServLife
            End If
            lccaDetailedPlans(intSelected_Scenario, i).Year = sngNewYear

            sngRemainLife = lccaDetailedPlans(intSelected_Scenario, i).EstServLife
            sngAgencyCosts = lccaDetailedPlans(intSelected_Scenario, i).AgCosts

            If i = 1 Then
                sngNewAADT = sngAADT
            Else
                sngNewAADT = sngAADT * (1 + sngTrafficGrowth) ^ (sngNewYear - sngStartYear)
            End If
            strProjSetting = ProjectSetting()
            sngAnnualNewLandMiles = sngProjLength * sngNoLanes
            sngConstrDays = lccaDetailedPlans(intSelected_Scenario, i).ConstrDays
            sngNewEstUserCosts = EstUserCosts(sngNewAADT, sngProjLength, sngAnnualNewLandMiles, sngConstrDays)
            '            sngNewYear are sngRemainLife years out, so time-shift the annual maintenance costs
            sngNewPV = (sngAgencyCosts * sngAnnualNewLandMiles + sngNewEstUserCosts) / (1 + sngDiscountRate) ^ (sngNewYear - sngStartYear) + _
                        (sngNewAnnualMaint * sngAnnualNewLandMiles * (1 - (1 + sngDiscountRate) ^ (-(sngNewYear + sngRemainLife - sngStartYear))) / sngDiscountRate - _
                        sngNewAnnualMaint * sngAnnualNewLandMiles * (1 - (1 + sngDiscountRate) ^ (-(sngNewYear - sngStartYear))) / sngDiscountRate)
        Next

        '////////////////////////////////////////////////////////////////////////////

    End Sub

    ''' <summary>
    ''' This recomputes every step from the text boxes and the grid, then writes the grid back to
    ''' the scenario. The text boxes must hold numbers, because they are turned into Single values
    ''' directly.
    ''' </summary>
    Public Sub Calculate_Scenario_PV(ByVal intSelectedScenario As Integer)
        'for the selected scenario identified by the incoming argument
        'calculate the present value of each step in the scenario
        Dim sngProjLength As Single
        Dim sngNoLanes As Single
        Dim sngStartYear As Single
        Dim sngAnaPer As Single
        Dim sngAADT As Single
        Dim sngTrafficGrowth As Single
        Dim sngDiscountRate As Single
        Dim intEndRow As Integer
        Dim sngConstr9Days As Single

        Dim sngRemainLife As Single
        Dim sngLastRemainLife As Single

        'register lane miles and annual maintenace costs with
        'code that feeds the grid display, which will be populated
        'at the close of this routine.
        'note that annual maintenance costs are IN ADDITION to lane mile totals
        Dim strProjSetting As String
        Dim sngAnnualNewLandMiles As Single
        Dim sngNewAnnualMaint As Single
        Dim sngNewEstUserCosts As Single
        Dim sngNewPV As Single
        Dim sngMaintPV As Single
        Dim sngAgencyCosts As Single
        Dim sngNewYear As Single
        Dim sngNewAADT As Single

        Dim sngPVperScenario As Single
        Dim boolSalvageOld As Boolean
        Dim BB_NRow As Integer

        Dim i As Integer = 1

        '////////////////////////////////////////////////////////////////////////////
        'this portion of code traverses the rows of the grid
        'referencing the current scenario,
        'incrementing many of the cell values according to compouned growth from
        'the initial values established in the base pavement structure
        'development.
        sngProjLength = txtProjLength.Text
        sngNoLanes = txtNoLanes.Text
        sngStartYear = txtStartYear.Text
        sngAnaPer = txtAnaPer.Text
        sngAADT = txtAADT.Text
        ' Growth and discount rates are typed as percentages and used here as fractions.
        sngTrafficGrowth = txtTrafficGrowth.Text / 100
        sngDiscountRate = txtDR.Text / 100


        ' The last grid row is not counted as a step. The steps are rows 0 to BB_NRow.
        intEndRow = DataGridView1.Rows.Count - 1
        BB_NRow = intEndRow - 1
        '--------------------------------------------------------------------------------------------------------
        ' Make sure Salvage rehab is always included.
        '--------------------------------------------------------------------------------------------------------
        boolSalvageOld = False
        ' Salvage is looked for in every step row, not only the last one. It is added only when
        ' absent and when at least one step exists.
        For i = 0 To BB_NRow                           'check if it's there. It must be the last one
            If DataGridView1.Rows(i).Cells(0).Value = "Salvage" Then
                boolSalvageOld = True
            End If
        Next
        If Not (boolSalvageOld) And intEndRow > 0 Then
            DataGridView1.Rows().Add()
            ' The added row is reached through intEndRow, the row count before the add minus one.
            DataGridView1.Rows(intEndRow).Cells(0).Value = "Salvage"
        End If

        intEndRow = DataGridView1.Rows.Count - 1
        BB_NRow = intEndRow - 1                         'Salvage is the last one, rows start with 0
        sngPVperScenario = 0.0#
        For i = 0 To BB_NRow
            'How many years
            If i = 0 Then
                sngNewYear = txtStartYear.Text
            Else
                ' Each step starts when the previous one's service life runs out. For example,
                ' 2020 + 15 gives 2035.
                sngNewYear = CSng(DataGridView1.Rows(i - 1).Cells(1).Value) + CSng(DataGridView1.Rows(i - 1).Cells(2).Value)
            End If
            ' No step may fall after the end of the analysis period. Salvage always sits exactly
            ' at that end.
            If (sngNewYear > sngStartYear + sngAnaPer) Then
                sngNewYear = sngStartYear + sngAnaPer
            ElseIf DataGridView1.Rows(i).Cells(0).Value = "Salvage" Then
                'Year of salvage must be sngAnaPer years out
                sngNewYear = sngStartYear + sngAnaPer
            End If
            ' The year is written without digit grouping so that the next row and the salvage step
            ' can turn the cell text back into a number.
            DataGridView1.Rows(i).Cells(1).Value = FormatNumber(sngNewYear, 0, , , TriState.False)

            'Service Period
            If (DataGridView1.Rows(i).Cells(0).Value = "Salvage") Then
                ' Salvage has no life of its own: it keeps what is left of the previous step's
                ' life at the end of the analysis period. For example, a previous step in 2040
                ' with 15 years, salvaged in 2050, leaves 15 - (2050 - 2040) = 5. Salvage must not
                ' be row 0, because it reads row i - 1.
                sngRemainLife = DataGridView1.Rows(i - 1).Cells(2).Value - (DataGridView1.Rows(i).Cells(1).Value - DataGridView1.Rows(i - 1).Cells(1).Value)
                If sngRemainLife < 0 Then sngRemainLife = 0
            Else
                sngRemainLife = DataGridView1.Rows(i).Cells(2).Value
            End If
            DataGridView1.Rows(i).Cells(2).Value = FormatNumber(sngRemainLife, 0, , , TriState.UseDefault)
            'Agency cost, Salvage rate
            If (DataGridView1.Rows(i).Cells(0).Value = "Salvage") Then
                sngAgencyCosts = -DataGridView1.Rows(i - 1).Cells(3).Value * (DataGridView1.Rows(i).Cells(2).Value / DataGridView1.Rows(i - 1).Cells(2).Value)
            Else
                sngAgencyCosts = DataGridView1.Rows(i).Cells(3).Value
            End If

            DataGridView1.Rows(i).Cells(3).Value = sngAgencyCosts

            'How many year out, AADT
            If (i = 0) Then
                sngNewAADT = sngAADT
            Else
                ' The traffic grows by compounding from the start year. For example, 10000 at 2%
                ' over 15 years gives 10000 * 1.3459 = 13459. Row 0 keeps the base AADT.
                sngNewAADT = sngAADT * (1 + sngTrafficGrowth) ^ (sngNewYear - sngStartYear)
            End If
            DataGridView1.Rows(i).Cells(4).Value = FormatNumber(sngNewAADT, 0, , , TriState.True)
            '5. rehab column 5, do nothing
            '6. Lane mile column 6
            strProjSetting = ProjectSetting()
            ' The lane miles are the same for every step: length times the number of lanes.
            sngAnnualNewLandMiles = sngProjLength * sngNoLanes
            DataGridView1.Rows(i).Cells(6).Value = sngAnnualNewLandMiles
            sngConstr9Days = DataGridView1.Rows(i).Cells(7).Value
            ' Do calculation here.  Added 8.24.06
            ' The user cost is calculated the same way from both duration and frequency models.
            ' see EstUserCosts function in this program for the calculation.

            sngNewEstUserCosts = EstUserCosts(sngNewAADT, sngProjLength, sngAnnualNewLandMiles, sngConstr9Days)
            DataGridView1.Rows(i).Cells(8).Value = sngNewEstUserCosts

            'annual maintenance Column 9, time-shift the annual maintenance costs
            sngNewAnnualMaint = DataGridView1.Rows(i).Cells(9).Value
            'Column 10: present value
            sngNewPV = (sngAgencyCosts * sngAnnualNewLandMiles + sngNewEstUserCosts) / (1 + sngDiscountRate) ^ (sngNewYear - sngStartYear)
            If (sngDiscountRate <> 0) Then
                ' This is the gap between two annuity factors: the present value of yearly
                ' maintenance paid from year (NewYear - StartYear + 1) to (NewYear + RemainLife -
                ' StartYear).
                sngMaintPV = sngNewAnnualMaint * sngAnnualNewLandMiles * (1 - (1 + sngDiscountRate) ^ (-(sngNewYear + sngRemainLife - sngStartYear))) / sngDiscountRate - _
                    sngNewAnnualMaint * sngAnnualNewLandMiles * (1 - (1 + sngDiscountRate) ^ (-(sngNewYear - sngStartYear))) / sngDiscountRate
            Else
                ' With a zero rate the annuity formula would divide by zero, so the maintenance is
                ' summed without discounting.
                sngMaintPV = sngNewAnnualMaint * sngAnnualNewLandMiles * sngRemainLife
            End If
            sngNewPV = sngNewPV + sngMaintPV
            DataGridView1.Rows(i).Cells(10).Value = sngNewPV
            sngPVperScenario = sngPVperScenario + sngNewPV
            sngLastRemainLife = sngRemainLife
        Next i

        ' This is the sum of every step's present value, salvage included.
        txtScenarioPV.Text = FormatNumber(sngPVperScenario, 0, , , True)

        txtRemainLife.Text = sngLastRemainLife

        'Now populating gLCCAScenario
        'Output form can identify what Scenario the User wants
        Call Populate_gLCCAScenario(intSelectedScenario)
        intSelectedScenario = intSelectedScenario
    End Sub
    ''' <summary>
    ''' Slots up to the first zero PV are blanked first. This keeps a shorter grid from leaving old
    ''' steps behind it, which would still be read as part of the scenario.
    ''' </summary>
    Private Sub Populate_gLCCAScenario(ByVal intSelectedScenario As Integer)
        '////////////////////////////////////////////////////////////////////////////
        'this portion of the sub changes all of the cell values in the 
        'global LCCA data array referencing the current scenario to null
        'it effectively clears the global variable of previous values

        Dim i As Integer = 1
        Dim PVendrow As Integer
        Dim strProjSetting As String
        Do
            If lccaDetailedPlans(intSelectedScenario, i).PV = 0 Then
                PVendrow = i - 1
                i = 50
            End If
            i = i + 1
        Loop While i <= 50
        For i = 1 To PVendrow
            lccaDetailedPlans(intSelectedScenario, i).Sequence = 0
            lccaDetailedPlans(intSelectedScenario, i).Description = Nothing
            lccaDetailedPlans(intSelectedScenario, i).Year = 0
            lccaDetailedPlans(intSelectedScenario, i).EstServLife = 0
            lccaDetailedPlans(intSelectedScenario, i).AgCosts = 0
            lccaDetailedPlans(intSelectedScenario, i).AADT = 0
            lccaDetailedPlans(intSelectedScenario, i).WorkPeriod = Nothing
            lccaDetailedPlans(intSelectedScenario, i).LaneMile = 0
            lccaDetailedPlans(intSelectedScenario, i).ConstrDays = 0
            lccaDetailedPlans(intSelectedScenario, i).UserCosts = 0
            lccaDetailedPlans(intSelectedScenario, i).AnnualMaint = 0
            lccaDetailedPlans(intSelectedScenario, i).PV = 0
        Next
        '////////////////////////////////////////////////////////////////////////////
        'this portion of the sub re-populates the global LCCA data array
        'referencing the current scenario with the values now in the datagrid
        strProjSetting = ProjectSetting()

        Dim intEndRow As Integer = DataGridView1.Rows.Count - 1
        For i = 0 To intEndRow - 1
            ' Grid row i is stored in slot i + 1, because slots start at 1.
            lccaDetailedPlans(intSelectedScenario, i + 1).Sequence = i + 1
            lccaDetailedPlans(intSelectedScenario, i + 1).Description = DataGridView1.Rows(i).Cells(0).Value
            lccaDetailedPlans(intSelectedScenario, i + 1).Year = DataGridView1.Rows(i).Cells(1).Value
            lccaDetailedPlans(intSelectedScenario, i + 1).EstServLife = DataGridView1.Rows(i).Cells(2).Value
            lccaDetailedPlans(intSelectedScenario, i + 1).AgCosts = DataGridView1.Rows(i).Cells(3).Value
            lccaDetailedPlans(intSelectedScenario, i + 1).AADT = DataGridView1.Rows(i).Cells(4).Value
            ' WorkPeriod takes the current radio button setting, not grid column 5.
            lccaDetailedPlans(intSelectedScenario, i + 1).WorkPeriod = strProjSetting
            lccaDetailedPlans(intSelectedScenario, i + 1).LaneMile = DataGridView1.Rows(i).Cells(6).Value
            lccaDetailedPlans(intSelectedScenario, i + 1).ConstrDays = DataGridView1.Rows(i).Cells(7).Value
            lccaDetailedPlans(intSelectedScenario, i + 1).UserCosts = DataGridView1.Rows(i).Cells(8).Value
            lccaDetailedPlans(intSelectedScenario, i + 1).AnnualMaint = DataGridView1.Rows(i).Cells(9).Value
            lccaDetailedPlans(intSelectedScenario, i + 1).PV = DataGridView1.Rows(i).Cells(10).Value
        Next
    End Sub

    ''' <summary>
    ''' The delay cost is Coef * ProjLength^Power * (AADT / 1000) * LaneMile * (ConstrDays *
    ''' LaneMile), so lane miles count twice. For example, Urban/Day with length 2, AADT 10000, 4
    ''' lane miles and 10 days gives 646.09 * 0.6965 * 10 * 4 * 40 = about 720000.
    ''' </summary>
    Private Function EstUserCosts(ByVal sngAADT As Single, _
                                    ByVal sngProjLength As Single, _
                                    ByVal sngLaneMile As Single, _
                                    ByVal sngConstrDays As Single) As Single
        Dim sngCoef As Single
        Dim sngPower As Single
        Dim sngNewEstUserCosts As Single
        Dim strTimeOfDay As String
        If rbUrban.Checked = True Then
            strTimeOfDay = "Urban/"
        Else
            strTimeOfDay = "Rural/"
        End If
        If rbDay.Checked = True Then
            strTimeOfDay = strTimeOfDay & "Day"
        ElseIf rbNight.Checked = True Then
            strTimeOfDay = strTimeOfDay & "Night"
        ElseIf rb24h.Checked = True Then
            strTimeOfDay = strTimeOfDay & "24h"
        Else
            strTimeOfDay = strTimeOfDay & "Road closed"
        End If
        ' The keys must match the strings built above exactly. Rural with a closed road falls to
        ' Case Else.
        Select Case strTimeOfDay
            Case "Urban/Day"
                sngCoef = 646.09
                sngPower = -0.522
                sngConstrDays = sngConstrDays
            Case "Urban/Night"
                sngCoef = 259.31
                sngPower = -0.741
                sngConstrDays = sngConstrDays
            Case "Rural/Day"
                sngCoef = 378.9
                sngPower = -0.692
                sngConstrDays = sngConstrDays
            Case "Rural/Night"
                sngCoef = 142.07
                sngPower = -0.686
                sngConstrDays = sngConstrDays
            Case "Urban/24h"
                sngCoef = 895.54
                sngPower = -0.569
                sngConstrDays = sngConstrDays
            Case "Rural/24h"
                sngCoef = 521.05
                sngPower = -0.691
                sngConstrDays = sngConstrDays
            Case "Urban/Road closed"
                sngCoef = 850.77
                sngPower = -0.569
                sngConstrDays = sngConstrDays
            Case Else
                sngCoef = 495
                sngPower = -0.691
                sngConstrDays = sngConstrDays
        End Select

        'delay cost is estimated at $1,000 per 1,000 vehicle per day
        '$1 per vehicle per minute, incremental AADT per day and delay time in min/day
        sngNewEstUserCosts = sngCoef * sngProjLength ^ sngPower * (sngAADT / 1000) * sngLaneMile * (sngConstrDays * sngLaneMile)
        sngCoef = 1
        Return sngNewEstUserCosts
    End Function

    ''' <summary>
    ''' This builds the same strings as EstUserCosts. Both must change together, or the stored
    ''' WorkPeriod will not match the cost that was used.
    ''' </summary>
    Private Function ProjectSetting() As String
        'describes the project setting (urban or rural) and the work period
        Dim strProjSetting As String
        If rbUrban.Checked = True Then
            strProjSetting = "Urban/"
        Else
            strProjSetting = "Rural/"
        End If
        If rbDay.Checked = True Then
            strProjSetting = strProjSetting & "Day"
        ElseIf rbNight.Checked = True Then
            strProjSetting = strProjSetting & "Night"
        ElseIf rb24h.Checked = True Then
            strProjSetting = strProjSetting & "24h"
        Else
            strProjSetting = strProjSetting & "Road closed"
        End If
        Return strProjSetting
    End Function

End Class
