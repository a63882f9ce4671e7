Partial Public Class ColorCombo


    ''' <summary>
    ''' Owner drawing is what paints the swatches, and DropDownList keeps the user from typing a
    ''' color that is not in the list.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        ' Make sure the ComboBox has the correct style
        Me.DrawMode = Windows.Forms.DrawMode.OwnerDrawVariable
        Me.DropDownStyle = Windows.Forms.ComboBoxStyle.DropDownList

        ' Bracketing the bulk add with BeginUpdate/EndUpdate stops the list from redrawing once
        ' per added item.
        MyBase.BeginUpdate()
        InitializeControl()
        MyBase.EndUpdate()
    End Sub

    Public Property CurrentColor() As Color
        Get
            ' Every item must be a ColorItem or this cast throws; with nothing selected the getter
            ' returns Transparent.
            Dim ci As ColorItem = CType(MyBase.SelectedItem, ColorItem)

            If ci Is Nothing Then
                Return Color.Transparent
            End If
            Return ci.ItemColor
        End Get
        Set(ByVal value As Color)
            ' The first equal item is selected. With no match the current selection is kept.
            ' Color.Equals also compares how a color was created, so an ARGB value never matches a
            ' named entry with the same channels.
            For Each item As Object In MyBase.Items
                Dim c As ColorItem = CType(item, ColorItem)
                If c.ItemColor.Equals(value) Then
                    MyBase.SelectedItem = c
                    Exit For
                End If
            Next
        End Set
    End Property

    Public Sub InitializeControl()
        Dim colorList As System.Collections.ArrayList = GetColors()
        For Each c As ColorItem In colorList
            MyBase.Items.Add(c)
        Next
    End Sub

    ''' <summary>
    ''' One ColorItem for each named colour of System.Drawing's known colours, system colours left out.
    ''' </summary>
    Private Function GetColors() As System.Collections.ArrayList
        Dim colorList As New System.Collections.ArrayList
        For Each known As KnownColor In [Enum].GetValues(GetType(KnownColor))
            Dim c As Color = Color.FromKnownColor(known)
            If Not c.IsSystemColor Then colorList.Add(New ColorItem(c))
        Next
        Return colorList
    End Function


    Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
        ' Called each time an item needs to be drawn.

        ' Get reference to current item 
        Dim currentItem As ColorItem = Nothing

        Dim brush As Brush

        ' Draw the default background
        e.DrawBackground()

        ' Make sure the item is in the valid range 
        If e.Index > -1 AndAlso e.Index < Items.Count Then
            ' Grab the rectangle defining this item bounds 
            Dim rc As Rectangle = e.Bounds
            ' Indent of the color line
            Dim indent As Integer = 4

            ' Grab a reference to the current ColorItem object
            currentItem = CType(Items(e.Index), ColorItem)

            ' Create a brush object from the item color
            brush = New SolidBrush(currentItem.ItemColor)

            ' Create color line
            rc.Offset(indent, 2)
            ' The swatch is inset by 4 pixels on each side and 2 pixels top and bottom, so bounds
            ' of 100x18 give a 92x14 swatch.
            rc.Width = rc.Width - indent * 2
            rc.Height = rc.Height - 4
            e.Graphics.FillRectangle(brush, rc)
            brush.Dispose()

            ' Draw selection rectangle if in edit mode
            e.DrawFocusRectangle()
        End If
    End Sub

End Class
