' Designer-generated part of a Windows Forms form: the constructor builds controls through
' InitializeComponent, Dispose frees the component container, then the base form, and public
' fields hold two flags and two numbers for other code.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ESALCalculation
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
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
            ' Runs in Finally so the base form is still disposed even if disposing components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These public fields start as False and 0 until other code assigns them.
    ''' </summary>
    Public ESALDataChanged As Boolean
    Public ESALDataChangedfromMain As Boolean
    Public dbl_PastEsal_public As Double
    Public dbl_NewEsal_public As Double

End Class
