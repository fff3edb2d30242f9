''' <summary>
''' Module members have one copy shared by all code in the program.
''' </summary>
Public Module Global_Variables

    Public gSoftwareVersion As String = "Alaska Flexible Pavement Design Software, Version 2.0"

    Public gblProjectStatusNew As Boolean
    Public gNewProjectValid As Boolean
    Public gFileName As String
    Public gDesign As Boolean
    Public gLoadDescription As String
    Public gtirePressure As Double
    Public gtireLoad As Double

    ''' <summary>
    ''' These six values, like the EXi and EYi series below, are held as strings and must be parsed
    ''' before any arithmetic.
    ''' </summary>
    Public gLXi1 As String
    Public gLXi2 As String
    Public gLXi3 As String
    Public gLXi4 As String
    Public gLXi5 As String
    Public gLXi6 As String

    Public gLYi1 As String
    Public gLYi2 As String
    Public gLYi3 As String
    Public gLYi4 As String
    Public gLYi5 As String
    Public gLYi6 As String

    'Seed Modulii Values
    Public gEXi1 As String
    Public gEXi2 As String
    Public gEXi3 As String
    Public gEXi4 As String
    Public gEXi5 As String
    Public gEXi6 As String

    Public gEYi1 As String
    Public gEYi2 As String
    Public gEYi3 As String
    Public gEYi4 As String
    Public gEYi5 As String
    Public gEYi6 As String

    Public Const FirstOverlayDepth As Double = 1.5   'in, first AC overlay over FDR
    ''' <summary>
    ''' Depths step up from FirstOverlayDepth by this amount: one step gives 2.0 in, two steps give
    ''' 1.5 + 2 × 0.5 = 2.5 in.
    ''' </summary>
    Public Const OverlayIncrement As Double = 0.5   'in, after first AC overlay over FDR
    Public Const MinOverlay As Double = 1.5   'in, minimum thickness of AC overlay required to isolate FDR from traffic

    Public gblManualESAL As Boolean = False

    Public gESALs2ExcFines As Boolean

    Public gCopyTo As Boolean

End Module
