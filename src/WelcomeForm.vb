''' <summary>
''' The splash that Main shows for a second at start: the opening photo and the program's name.
''' </summary>
Public Class WelcomeForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.ClientSize = New System.Drawing.Size(500, 340)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.Name = "WelcomeForm"
        Me.Text = gSoftwareVersion
    End Sub

    Private Sub DrawSplash(ByVal g As Graphics)
        g.DrawImage(My.Resources.AKFPD_Opening_Photo_2019_DOT_PF_Blue_LowerCaps, 0, 0, ClientSize.Width, ClientSize.Height - 40)
        TextRenderer.DrawText(g, gSoftwareVersion, Font, New Rectangle(0, ClientSize.Height - 40, ClientSize.Width, 40), ForeColor,
                              TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
    End Sub

    Private Sub WelcomeForm_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        DrawSplash(e.Graphics)
    End Sub

    ' Drawn at once once it is on screen, since Main blocks its thread while the splash is up.
    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
        MyBase.SetVisibleCore(value)
        If Not value Then Exit Sub
        For i As Integer = 1 To 5
            Application.DoEvents()
            System.Threading.Thread.Sleep(20)
        Next
        Using g As Graphics = Me.CreateGraphics()
            DrawSplash(g)
        End Using
        Application.DoEvents()
    End Sub

End Class
