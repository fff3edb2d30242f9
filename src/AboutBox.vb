''' <summary>
''' Help > About: the program's name and version beside the about photo.
''' </summary>
Public Class AboutBox
    Inherits System.Windows.Forms.Form

    Friend WithEvents PhotoBox As System.Windows.Forms.PictureBox
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents OKButton As System.Windows.Forms.Button

    ''' <summary>
    ''' Builds and places all three controls in code: each is created first, then given its position
    ''' and content, then added to the form before the window's own size and border are set.
    ''' </summary>
    Public Sub New()
        Me.PhotoBox = New System.Windows.Forms.PictureBox
        Me.VersionLabel = New System.Windows.Forms.Label
        Me.OKButton = New System.Windows.Forms.Button
        Me.PhotoBox.Location = New System.Drawing.Point(12, 12)
        Me.PhotoBox.Size = New System.Drawing.Size(160, 160)
        ' The resource image is stretched to fill the 160 by 160 box, so a photo of another shape
        ' is distorted rather than cropped.
        Me.PhotoBox.Image = My.Resources.AKFPD_About_Photo_50P
        Me.PhotoBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.VersionLabel.Location = New System.Drawing.Point(185, 12)
        Me.VersionLabel.Size = New System.Drawing.Size(280, 120)
        ' gSoftwareVersion is read here and again for the title only when the box is built, so a
        ' later change does not show in an open box.
        Me.VersionLabel.Text = gSoftwareVersion & vbCrLf & vbCrLf & "Flexible pavement design: project data, ESAL, mechanistic design, excess fines and life cycle cost analysis."
        Me.OKButton.Location = New System.Drawing.Point(390, 145)
        Me.OKButton.Text = "OK"
        Me.Controls.Add(Me.PhotoBox)
        Me.Controls.Add(Me.VersionLabel)
        Me.Controls.Add(Me.OKButton)
        ' 480 by 185 fits the photo from x 12 to 172, the label from 185 to 465 and the button at
        ' the lower right.
        Me.ClientSize = New System.Drawing.Size(480, 185)
        ' A fixed dialog border with no maximise or minimise box keeps this fixed layout from
        ' being resized.
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutBox"
        Me.Text = "About " & gSoftwareVersion
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
