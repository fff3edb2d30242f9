''' <summary>
''' Form whose load event sets the public Teste flag to True, so any code that reads Teste after the
''' form has loaded finds it set.
''' </summary>
Public Class LCCACalc

    Public Teste As Boolean

    Private Sub LCCACalc_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Teste = True

    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

    End Sub

    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs)

    End Sub

End Class
