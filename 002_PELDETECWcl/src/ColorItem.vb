''' <summary>
''' One entry of a ColorCombo: the colour its swatch shows.
''' </summary>
Public Class ColorItem
    Public Property ItemColor As Color

    Public Sub New(ByVal ItemColor As Color)
        Me.ItemColor = ItemColor
    End Sub
End Class
