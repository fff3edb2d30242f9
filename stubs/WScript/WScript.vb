' Stand-in for the scripting host's shell object that MainForm and Opening create through
' CreateObject("WScript.Shell"). Only Popup is called: it shows the message and closes it by
' itself after the given number of seconds, returning -1 then, as the host does.
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Namespace WScript

    <ProgId("WScript.Shell")>
    Public Class Shell

        Public Function Popup(ByVal Text As String, Optional ByVal SecondsToWait As Object = 0, Optional ByVal Title As String = "", Optional ByVal Type As Object = 0) As Integer
            Dim box As New Form With {.Text = Title, .FormBorderStyle = FormBorderStyle.FixedDialog, .StartPosition = FormStartPosition.CenterScreen,
                                      .MinimizeBox = False, .MaximizeBox = False, .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink}
            Dim message As New Label With {.Text = Text, .AutoSize = True, .Margin = New Padding(20)}
            Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
            Dim layout As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .AutoSize = True, .Padding = New Padding(10)}
            layout.Controls.Add(message)
            layout.Controls.Add(ok)
            box.Controls.Add(layout)
            box.AcceptButton = ok
            Dim timedOut As Boolean = False
            Dim timer As New Timer
            If CDbl(SecondsToWait) > 0 Then
                timer.Interval = CInt(CDbl(SecondsToWait) * 1000)
                AddHandler timer.Tick, Sub()
                                           timedOut = True
                                           timer.Stop()
                                           box.Close()
                                       End Sub
                timer.Start()
            End If
            box.ShowDialog()
            timer.Dispose()
            box.Dispose()
            Return If(timedOut, -1, 1)
        End Function

    End Class

End Namespace
