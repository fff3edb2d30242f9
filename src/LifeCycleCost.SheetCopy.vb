' Copies a Spread sheet by serializing it to XML and loading that XML back as a new SheetView
' object.
Imports FarPoint.Win.Spread

Partial Public Class LifeCycleCost
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies a sheet for saving and loading purposes
    ''' </summary>
    Public Function CopySheet(ByVal sheet As SheetView) As SheetView

        Dim xsheet As SheetView = Nothing
        ' A null sheet skips serialization, so the function returns Nothing.
        If Not IsNothing(sheet) Then
            xsheet = CType(FarPoint.Win.Serializer.LoadObjectXml(GetType(SheetView), FarPoint.Win.Serializer.GetObjectXml(sheet, "CopySheet"), "CopySheet"), SheetView)
        End If
        Return xsheet
    End Function

End Class
