''' <summary>
''' The splash that Main shows for a second at start: the opening photo and the program's name.
''' </summary>
Public Class WelcomeForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents PhotoBox As System.Windows.Forms.PictureBox
    Friend WithEvents VersionLabel As System.Windows.Forms.Label

    Public Sub New()
        Me.PhotoBox = New System.Windows.Forms.PictureBox
        Me.VersionLabel = New System.Windows.Forms.Label
        Me.PhotoBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PhotoBox.Image = My.Resources.AKFPD_Opening_Photo_2019_DOT_PF_Blue_LowerCaps
        Me.PhotoBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.VersionLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.VersionLabel.Height = 40
        Me.VersionLabel.Text = gSoftwareVersion
        Me.VersionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Controls.Add(Me.PhotoBox)
        Me.Controls.Add(Me.VersionLabel)
        Me.ClientSize = New System.Drawing.Size(500, 340)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ShowInTaskbar = False
        Me.Name = "WelcomeForm"
    End Sub

    ' Drawn at once, since Main blocks its thread while the splash is up.
    Private Sub WelcomeForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Refresh()
    End Sub

End Class
