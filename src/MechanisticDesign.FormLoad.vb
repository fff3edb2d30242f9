' On load, the form attaches itself as an MDI child of the application's default Main form.
Option Explicit On

Imports EvroVel.ModulesMechanistic

Partial Public Class MechanisticDesign
    Inherits System.Windows.Forms.Form

    Private Sub MechanisticDesign_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Main must be an MDI container, or Windows Forms throws when MdiParent is set.
        Me.MdiParent = My.Forms.Main

    End Sub

End Class
