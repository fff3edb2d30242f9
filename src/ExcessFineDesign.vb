' Declares one part of a Windows Forms dialog class: the controls it exposes, the public values
' other code reads and writes, a block of fixed numeric coefficients, and the constructor. The
' constructor calls InitializeComponent, so the WithEvents control fields are ready for use only
' once construction has finished. Dispose releases the designer component container and then hands
' off to the base Form. The public fields hold unit choices, layer thickness arrays, message text
' and state flags that the form's members share.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ExcessFineDesign
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure MyBase.Dispose runs even if releasing the container throws,
        ' so the Form's own handle and child controls are still freed.
        Try
            ' Only the disposing path touches managed components, because a call with disposing
            ' set to False must not use other managed objects. components can be Nothing when no
            ' designer component was ever added.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls through Handles clauses, and assigning a
    ''' new control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents _p200_1 As System.Windows.Forms.TextBox
    Friend WithEvents _thick_1 As System.Windows.Forms.TextBox
    Friend WithEvents _Depth_1 As System.Windows.Forms.TextBox
    Friend WithEvents _unitsOption_0 As System.Windows.Forms.RadioButton
    Friend WithEvents _unitsOption_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDesign7 As System.Windows.Forms.Label
    Friend WithEvents lblDesign8 As System.Windows.Forms.Label
    Friend WithEvents lblDesign9 As System.Windows.Forms.Label
    Friend WithEvents lblDesign10 As System.Windows.Forms.Label
    Friend WithEvents lblDesign11 As System.Windows.Forms.Label
    Friend WithEvents lblDesign6 As System.Windows.Forms.Label
    Friend WithEvents lblDesign5 As System.Windows.Forms.Label
    Friend WithEvents lblDesign4 As System.Windows.Forms.Label
    Friend WithEvents lblDesign3 As System.Windows.Forms.Label
    Friend WithEvents lblDesign2 As System.Windows.Forms.Label
    Friend WithEvents lblDesign1 As System.Windows.Forms.Label
    Friend WithEvents lblDesign0 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents thick2lbl As System.Windows.Forms.Label
    Friend WithEvents cmdBackTraffic As System.Windows.Forms.Button
    Friend WithEvents lblNLayers As System.Windows.Forms.Label
    Friend WithEvents lblNDesigns As System.Windows.Forms.Label

    Public Units As Double 'Units of measure for the layers (in or mm)
    Public unit_base As Double ' show either in or mm for layer depths, constants
    Public unitsText As String 'Message Box indicating reminder to verify units of measure
    Public msgStr As String 'Message window indicating limitations of subgrade design factor

    ''' <summary>
    ''' Visual Basic array declarations give the upper index, so this array holds seven elements,
    ''' indexes 0 through 6.
    ''' </summary>
    Public thicknesValues(6) As Double
    ''' <summary>
    ''' Thirteen elements, indexes 0 through 12.
    ''' </summary>
    Public basethickness(12) As Double
    Public unitsFlag As Boolean
    Public marshallvalue As Double

    'Flags
    Public computeFlag As Boolean
    Public controlFlag As Boolean
    ''' <summary>
    ''' Because this is declared As Object, any value stored here is boxed, and using it is
    ''' late-bound unless the caller casts it first.
    ''' </summary>
    Public intMsgVal As Object
    Public disclaimerText As String
    'Loading flag
    Public FormLoaded As Boolean
    Public LoadedAlready As Boolean

    '*****************************************************************************************
    '******** LIMIT PAVEMENT DESIGN VARIBLES ********
    Private Const a1 As Double = 0.000000000000208104936142264
    Private Const a2 As Double = 4.01347150826577
    Private Const a3 As Double = 167.808973556821
    Private Const a4 As Double = 1.13933976093369
    Private Const a5 As Double = 763.136992837832
    Private Const a6 As Double = 59.1858739485324
    Private Const a7 As Double = 7.84595166525
    Private Const a8 As Double = 13.4521878513038
    Private Const a9 As Double = 369609.993504551
    Private Const a10 As Double = 10145.0733948191
    Private Const a11 As Double = 685.699524383007
    Private Const a12 As Double = 510.725456866354
    Private Const b1 As Double = 2850.03447552826
    Private Const b2 As Double = 56.322496028337
    Private Const b3 As Double = 0.0200263370217216
    Private Const b4 As Double = 2725.50822324199
    Private Const b5 As Double = 0.00583394669696977
    Private Const b6 As Double = 1087.12814546566
    Private Const b7 As Double = 4971.83579552704
    Private Const b8 As Double = 344.764970922101
    Private Const b9 As Double = 101.913546911648
    Private Const b10 As Double = 6.70800728914917
    Private Const b11 As Double = 4128.64398788202
    Private Const b12 As Double = 9768.72848093294
    Private Const c1 As Double = 0.0211128035638078
    Private Const c2 As Double = 3658.97432709143
    Private Const c3 As Double = 1.28
    Private Const c4 As Double = 3408.2498609951
    Private Const c5 As Double = 357.200025199238
    Private Const c6 As Double = 118.457776358076
    Private Const c7 As Double = 419.876337146227
    Private Const c8 As Double = 2650.12917499884
    Private Const c9 As Double = 71.0090590475692
    Private Const c10 As Double = 1319.64318576506
    Private Const c11 As Double = 5664.36314321346
    '****************************************************************

    Private Const Pi As Double = 3.141592654

    ''' <summary>
    ''' InitializeComponent must run here before any other code reads the control fields, because
    ''' until then they are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
