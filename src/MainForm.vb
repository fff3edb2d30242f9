' Acts as the MDI host window: on load it briefly shows a welcome form, opens the Opening child
' window and takes its title from gSoftwareVersion. The new and open handlers each set
' gblProjectStatusNew before calling the matching project routine, and a toolbar button reuses the
' print menu handler.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Threading

Imports XMLCommand

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'SYNOFEN Splash Screen
        Dim frmWelcome As New WelcomeForm
        frmWelcome.Show()
        Thread.Sleep(1000)
        frmWelcome.Close()

        ' This must come before MdiParent is set below, because only an MDI container can own
        ' child forms.
        Me.IsMdiContainer = True
        Dim OpeningForm As Opening = New Opening()
        OpeningForm.MdiParent = Me
        Me.Text = gSoftwareVersion

        OpeningForm.Show()
        OpeningForm.BringToFront()

    End Sub

    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        gblProjectStatusNew = True
        CreateNewProject()
    End Sub
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click

        gblProjectStatusNew = False

        ' The popup closes itself after the timeout argument, so the open routine then runs even
        ' if the user never clicks.
        CreateObject("WScript.Shell").Popup("Any modification made to this project will be automatically saved.", 2.5, "Information", vbInformation)

        OpenExistingProject()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        PrintToolStripMenuItem_Click(Me, e)
    End Sub

End Class
