' Checks the numeric inputs on an excess-fines entry form and returns True only when every box it
' needs converts to a Double. The traffic values are checked first, then the layer count chosen in
' LayerCombo, then one thickness box and one P200 box for each layer, in layer order. Each check
' is a CDbl conversion in its own Try block, so the first bad entry shows a message box naming
' that field and the method returns False. The converted numbers live only in locals, so callers
' get back only the Boolean and must read the controls again themselves.
Imports System.Data.OleDb
Imports System.Math
Partial Public Class ExcessFineDesign
    Inherits Form

    ''' <summary>
    ''' The only test is whether the text converts: zero, negative and very large numbers pass,
    ''' while empty or non-numeric text makes CDbl throw and fails the check. One call shows at most
    ''' one message, for the earliest failing field in this order: ESAL, AADT, layer count, layer 1
    ''' thickness, layer 1 P200, layer 2 thickness, and so on. A caller that gets False should take
    ''' it that the user has already been told, and show no second message.
    ''' </summary>
    Public Function CheckExcessFineData() As Boolean

        ' ESAL is converted only to prove it is numeric; this method does not read the local
        ' again.
        Dim ESAL As Double
        Try
            ' CDbl uses the current culture's number format, so which decimal and group separators
            ' are accepted depends on the machine's regional settings.
            ESAL = CDbl(_traffictxt_0.Text)
        Catch ex As Exception
            ' The message box is modal, so the method returns False only after the user dismisses
            ' it.
            MessageBox.Show("ESAL number is not entered correctly")
            Return False
        End Try
        ' AADT is checked only after ESAL has passed, so a form with both boxes wrong reports ESAL
        ' alone.
        Dim AADT As Double
        Try
            AADT = CDbl(_traffictxt_1.Text)
        Catch ex As Exception
            MessageBox.Show("AADT number is not entered correctly")
            Return False
        End Try

        ' SelectedItem is an Object, so this comparison is resolved at run time against the item's
        ' value. A selection equal to 0 gets the same message as an item that fails the conversion
        ' below.
        If LayerCombo.SelectedItem = 0 Then
            MessageBox.Show("The number of layers is not selected correctly")
            Return False
        End If

        ' Layers comes from the same selection that the branches test. The branches compare
        ' SelectedItem directly, not this local.
        Dim Layers As Double
        Try
            ' CDbl converts the item's value, so a string item such as "3" becomes 3.0. A failure
            ' is caught here and reported with the layer-count message.
            Layers = CDbl(LayerCombo.SelectedItem)
        Catch ex As Exception
            MessageBox.Show("The number of layers is not selected correctly")
            Return False
        End Try

        ' At most one of the seven branches below runs, chosen by the selected count. Branch n
        ' reads the thickness boxes _thick_0 to _thick_(n-1) and the P200 boxes _p200_0 to
        ' _p200_(n-1). The box suffixes start at zero while the messages count layers from one, so
        ' _thick_2 is reported as the 3rd layer. A numeric selection outside 1 to 7 matches no
        ' branch, and the method returns True after checking only the traffic values.
        If LayerCombo.SelectedItem = 1 Then


            ' With one layer, only the first thickness and P200 boxes are read. The boxes for
            ' layers 2 to 7 are ignored whatever they hold, so leftover text there cannot fail the
            ' check.
            Dim Thick_1 As Double
            Try
                Thick_1 = CDbl(_thick_0.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 1st layer is not entered correctly")
                Return False
            End Try
            ' P200 is checked only as a number, so a percentage above 100 or below 0 still passes.
            Dim P200_1 As Double
            Try
                P200_1 = CDbl(_p200_0.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 1st layer is not entered correctly")
                Return False
            End Try
          
        ElseIf LayerCombo.SelectedItem = 2 Then


            ' With two layers, the thickness and P200 of layer 1 are checked, then the same pair
            ' for layer 2. If _thick_1 holds "abc", the message names the 2nd layer's thickness
            ' and _p200_1 is never read.
            Dim Thick_1 As Double
            Try
                Thick_1 = CDbl(_thick_0.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 1st layer is not entered correctly")
                Return False
            End Try
            Dim P200_1 As Double
            Try
                P200_1 = CDbl(_p200_0.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 1st layer is not entered correctly")
                Return False
            End Try
            Dim Thick_2 As Double
            Try
                Thick_2 = CDbl(_thick_1.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 2nd layer is not entered correctly")
                Return False
            End Try
            Dim P200_2 As Double
            Try
                P200_2 = CDbl(_p200_1.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 2nd layer is not entered correctly")
                Return False
            End Try
          
        ElseIf LayerCombo.SelectedItem = 3 Then

            ' A trace with three layers: if _thick_0 = "120", _p200_0 = "8", _thick_1 = "200" and
            ' _p200_1 = "x", the first three conversions succeed and the fourth throws. The
            ' 2nd-layer P200 message is shown and False is returned before _thick_2 and _p200_2
            ' are looked at.
            Dim Thick_1 As Double
            Try
                Thick_1 = CDbl(_thick_0.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 1st layer is not entered correctly")
                Return False
            End Try
            Dim P200_1 As Double
            Try
                P200_1 = CDbl(_p200_0.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 1st layer is not entered correctly")
                Return False
            End Try
            Dim Thick_2 As Double
            Try
                Thick_2 = CDbl(_thick_1.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 2nd layer is not entered correctly")
                Return False
            End Try
            Dim P200_2 As Double
            Try
                P200_2 = CDbl(_p200_1.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 2nd layer is not entered correctly")
                Return False
            End Try
            Dim Thick_3 As Double
            Try
                Thick_3 = CDbl(_thick_2.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 3rd layer is not entered correctly")
                Return False
            End Try
            Dim P200_3 As Double
            Try
                P200_3 = CDbl(_p200_2.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 3rd layer is not entered correctly")
                Return False
            End Try
          
        ElseIf LayerCombo.SelectedItem = 4 Then

            ' Four layers repeat the three-layer checks and add _thick_3 and _p200_3 as the 4th
            ' layer. Each branch repeats every earlier layer's blocks rather than sharing them, so
            ' a change to one layer's check must be made in every branch that includes that layer.
            Dim Thick_1 As Double
            Try
                Thick_1 = CDbl(_thick_0.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 1st layer is not entered correctly")
                Return False
            End Try
            Dim P200_1 As Double
            Try
                P200_1 = CDbl(_p200_0.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 1st layer is not entered correctly")
                Return False
            End Try
            Dim Thick_2 As Double
            Try
                Thick_2 = CDbl(_thick_1.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 2nd layer is not entered correctly")
                Return False
            End Try
            Dim P200_2 As Double
            Try
                P200_2 = CDbl(_p200_1.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 2nd layer is not entered correctly")
                Return False
            End Try
            Dim Thick_3 As Double
            Try
                Thick_3 = CDbl(_thick_2.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 3rd layer is not entered correctly")
                Return False
            End Try
            Dim P200_3 As Double
            Try
                P200_3 = CDbl(_p200_2.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 3rd layer is not entered correctly")
                Return False
            End Try
            Dim Thick_4 As Double
            Try
                Thick_4 = CDbl(_thick_3.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 4th layer is not entered correctly")
                Return False
            End Try
            Dim P200_4 As Double
            Try
                P200_4 = CDbl(_p200_3.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 4th layer is not entered correctly")
                Return False
            End Try
           
        ElseIf LayerCombo.SelectedItem = 5 Then

            ' With five layers, the pairs for layers 1 to 4 are checked exactly as in the
            ' four-layer branch, then _thick_4 and _p200_4 as the 5th layer.
            Dim Thick_1 As Double
            Try
                Thick_1 = CDbl(_thick_0.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 1st layer is not entered correctly")
                Return False
            End Try
            Dim P200_1 As Double
            Try
                P200_1 = CDbl(_p200_0.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 1st layer is not entered correctly")
                Return False
            End Try
            Dim Thick_2 As Double
            Try
                Thick_2 = CDbl(_thick_1.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 2nd layer is not entered correctly")
                Return False
            End Try
            Dim P200_2 As Double
            Try
                P200_2 = CDbl(_p200_1.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 2nd layer is not entered correctly")
                Return False
            End Try
            Dim Thick_3 As Double
            Try
                Thick_3 = CDbl(_thick_2.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 3rd layer is not entered correctly")
                Return False
            End Try
            Dim P200_3 As Double
            Try
                P200_3 = CDbl(_p200_2.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 3rd layer is not entered correctly")
                Return False
            End Try
            Dim Thick_4 As Double
            Try
                Thick_4 = CDbl(_thick_3.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 4th layer is not entered correctly")
                Return False
            End Try
            Dim P200_4 As Double
            Try
                P200_4 = CDbl(_p200_3.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 4th layer is not entered correctly")
                Return False
            End Try
            Dim Thick_5 As Double
            Try
                Thick_5 = CDbl(_thick_4.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 5th layer is not entered correctly")
                Return False
            End Try
            Dim P200_5 As Double
            Try
                P200_5 = CDbl(_p200_4.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 5th layer is not entered correctly")
                Return False
            End Try
          
        ElseIf LayerCombo.SelectedItem = 6 Then

            ' Six layers add _thick_5 and _p200_5 after the five-layer sequence; the boxes for
            ' layer 7 are not read here.
            Dim Thick_1 As Double
            Try
                Thick_1 = CDbl(_thick_0.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 1st layer is not entered correctly")
                Return False
            End Try
            Dim P200_1 As Double
            Try
                P200_1 = CDbl(_p200_0.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 1st layer is not entered correctly")
                Return False
            End Try
            Dim Thick_2 As Double
            Try
                Thick_2 = CDbl(_thick_1.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 2nd layer is not entered correctly")
                Return False
            End Try
            Dim P200_2 As Double
            Try
                P200_2 = CDbl(_p200_1.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 2nd layer is not entered correctly")
                Return False
            End Try
            Dim Thick_3 As Double
            Try
                Thick_3 = CDbl(_thick_2.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 3rd layer is not entered correctly")
                Return False
            End Try
            Dim P200_3 As Double
            Try
                P200_3 = CDbl(_p200_2.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 3rd layer is not entered correctly")
                Return False
            End Try
            Dim Thick_4 As Double
            Try
                Thick_4 = CDbl(_thick_3.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 4th layer is not entered correctly")
                Return False
            End Try
            Dim P200_4 As Double
            Try
                P200_4 = CDbl(_p200_3.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 4th layer is not entered correctly")
                Return False
            End Try
            Dim Thick_5 As Double
            Try
                Thick_5 = CDbl(_thick_4.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 5th layer is not entered correctly")
                Return False
            End Try
            Dim P200_5 As Double
            Try
                P200_5 = CDbl(_p200_4.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 5th layer is not entered correctly")
                Return False
            End Try
            Dim Thick_6 As Double
            Try
                Thick_6 = CDbl(_thick_5.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 6th layer is not entered correctly")
                Return False
            End Try
            Dim P200_6 As Double
            Try
                P200_6 = CDbl(_p200_5.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 6th layer is not entered correctly")
                Return False
            End Try
         
        ElseIf LayerCombo.SelectedItem = 7 Then

            ' Seven layers, the largest count handled, read all fourteen boxes from _thick_0 and
            ' _p200_0 to _thick_6 and _p200_6. Within each layer, thickness is checked before
            ' P200.
            Dim Thick_1 As Double
            Try
                Thick_1 = CDbl(_thick_0.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 1st layer is not entered correctly")
                Return False
            End Try
            Dim P200_1 As Double
            Try
                P200_1 = CDbl(_p200_0.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 1st layer is not entered correctly")
                Return False
            End Try
            Dim Thick_2 As Double
            Try
                Thick_2 = CDbl(_thick_1.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 2nd layer is not entered correctly")
                Return False
            End Try
            Dim P200_2 As Double
            Try
                P200_2 = CDbl(_p200_1.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 2nd layer is not entered correctly")
                Return False
            End Try
            Dim Thick_3 As Double
            Try
                Thick_3 = CDbl(_thick_2.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 3rd layer is not entered correctly")
                Return False
            End Try
            Dim P200_3 As Double
            Try
                P200_3 = CDbl(_p200_2.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 3rd layer is not entered correctly")
                Return False
            End Try
            Dim Thick_4 As Double
            Try
                Thick_4 = CDbl(_thick_3.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 4th layer is not entered correctly")
                Return False
            End Try
            Dim P200_4 As Double
            Try
                P200_4 = CDbl(_p200_3.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 4th layer is not entered correctly")
                Return False
            End Try
            Dim Thick_5 As Double
            Try
                Thick_5 = CDbl(_thick_4.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 5th layer is not entered correctly")
                Return False
            End Try
            Dim P200_5 As Double
            Try
                P200_5 = CDbl(_p200_4.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 5th layer is not entered correctly")
                Return False
            End Try
            Dim Thick_6 As Double
            Try
                Thick_6 = CDbl(_thick_5.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 6th layer is not entered correctly")
                Return False
            End Try
            Dim P200_6 As Double
            Try
                P200_6 = CDbl(_p200_5.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 6th layer is not entered correctly")
                Return False
            End Try
            Dim Thick_7 As Double
            Try
                Thick_7 = CDbl(_thick_6.Text)
            Catch ex As Exception
                MessageBox.Show("Thickness of the 7th layer is not entered correctly")
                Return False
            End Try
            Dim P200_7 As Double
            Try
                P200_7 = CDbl(_p200_6.Text)
            Catch ex As Exception
                MessageBox.Show("P200% of the 7th layer is not entered correctly")
                Return False
            End Try

        End If

        ' This line is reached only when every conversion for the selected layer count succeeded,
        ' or when the count matched none of the branches. Either way, no control on the form has
        ' been changed and no message has been shown.
        Return True

    End Function

End Class
