''' <summary>
''' Restricts what a text box takes. Only_Numbers lets through digits, one decimal point, a
''' leading minus sign and editing keys.
''' </summary>
Public Class Validation

    Public Enum ValidationType
        Only_Numbers
    End Enum

    Public Shared Sub AssignValidation(ByVal box As TextBox, ByVal type As ValidationType)
        If type = ValidationType.Only_Numbers Then AddHandler box.KeyPress, AddressOf NumberKeyPress
    End Sub

    Private Shared Sub NumberKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Dim box As TextBox = sender
        If Char.IsControl(e.KeyChar) OrElse Char.IsDigit(e.KeyChar) Then Exit Sub
        If e.KeyChar = "."c AndAlso Not box.Text.Contains(".") Then Exit Sub
        If e.KeyChar = "-"c AndAlso box.SelectionStart = 0 AndAlso Not box.Text.Contains("-") Then Exit Sub
        e.Handled = True
    End Sub

End Class
