' Windows form that exposes LCCA_Scenario and LCCA_Project data in public arrays for other code to
' fill; construction runs the designer setup, and disposal frees the designer components before
' the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class LCCACalc2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Visual Basic bounds are upper indexes, so this is 51 by 51, indexed 0 to 50 in each
    ''' dimension.
    ''' </summary>
    Public lccaDetailedPlans(50, 50) As LCCA_Scenario
    ''' <summary>
    ''' Holds two elements, at indexes 0 and 1.
    ''' </summary>
    Public lccaSummary(1) As LCCA_Project
    Public gNoScenarios As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is still disposed if freeing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
