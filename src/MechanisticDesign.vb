Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MechanisticDesign
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form dispose even if a component throws while it is
        ' being disposed.
        Try
            ' disposing is False when this is called from the finalizer. Other managed objects may
            ' already be gone then, so components is only disposed on an explicit Dispose.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'declare an array of pts called their own type called Locationxy
    Public TireLocal() As Locationxy 'local coordinates of tire corners
    ''' <summary>
    ''' Like TireLocal, this array is Nothing until ReDim gives it a size.
    ''' </summary>
    Public EvalPoints() As Locationxy 'Points at which responses were calculated


    'global variables
    Public str_ProjectName As String 'Name of project being run

    ''' <summary>
    ''' These result arrays also start as Nothing and must be sized before any element is read.
    ''' </summary>
    Public StressStrain() As StressesAndStrains 'Stress/strain results
    Public CalcResponses() As WesleaResp 'ESAlSs etc
    ''' <summary>
    ''' Both flags start False when the form is created.
    ''' </summary>
    Public bol_CheckDataEntryCorrect As Boolean
    Public bol_CheckExcelFileError As Boolean   ' does excel file exist

    Public RawOutput As String
    'variable used to print entire Weslea output file
    Public AUsedSeason As Integer 'This is necessary to carry the season # for Weslea output to the next form
    Public TheTopIndex As Integer

    'OverlayEval variables
    Public ComputingOverlay As Boolean
    ''' <summary>
    ''' These overlay flags start False for each new form instance.
    ''' </summary>
    Public OverlayRecommended As Boolean
    Public ACDamageOver100 As Boolean

    ' The layered-elastic routine WES5FRONT (stubs/EVERSERS) takes the arrays themselves, indexed
    ' from 1, and writes only RESP(1, 1..18).


    ''' <summary>
    ''' These counts are Integer, the same 32-bit type as the count arguments of WES5FRONT.
    ''' </summary>
    Public NumberLOADS As Integer
    Public NumberEvalPoints As Integer
    Public NumberLayers As Integer
    Public NumberSeasons As Integer

    ''' <summary>
    ''' These are Single, the same type WES5FRONT takes for its Single arguments, so they can be
    ''' passed without conversion.
    ''' </summary>
    Public TirePressure As Single
    Public TireLoad As Single

    Public Const MaxAllowablePercentAsphaltLifeUsed As Short = 80
    'following are DIVIDERS so that the respective
    ' value can be multiplied instead of divided
    Public Const UllitzRegionalConstant As Double = 2.75
    ''' <summary>
    ''' Each reciprocal below is computed from its base value, so changing a base value keeps both
    ''' directions of the pair consistent.
    ''' </summary>
    Public Const InchesToMillimeters As Double = 25.4
    ''' <summary>
    ''' This is kept as a reciprocal so that code multiplies. For example, 254 mm *
    ''' MillimetersToInches = 10 in, and 10 in * InchesToMillimeters = 254 mm.
    ''' </summary>
    Public Const MillimetersToInches As Double = (1 / InchesToMillimeters)
    ''' <summary>
    ''' 100 ksi * KsiToMegaPascal = 689.48 MPa. Multiply by MegaPascalToKsi to convert back.
    ''' </summary>
    Public Const KsiToMegaPascal As Double = 6.89475789
    Public Const MegaPascalToKsi As Double = (1 / KsiToMegaPascal)
    ''' <summary>
    ''' A 9000 lb load * PoundsToNewtons = 40,034 N.
    ''' </summary>
    Public Const PoundsToNewtons As Double = 4.448222
    Public Const NewtonsToPounds As Double = (1 / PoundsToNewtons)
    ''' <summary>
    ''' 145 lb/ft3 * LbsPerCuFoottoKgPerCuMeter = 2,322.7 kg/m3.
    ''' </summary>
    Public Const LbsPerCuFoottoKgPerCuMeter As Double = 16.01846
    Public Const KgperCuMeterToLbsPerCuFoot As Double = 1 / LbsPerCuFoottoKgPerCuMeter

End Class
