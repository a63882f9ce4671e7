Imports PELDETEC.Wcl.NewPanel

Public Class ControlTests

    ''' <summary>
    ''' A new combo is filled with ColorItem entries, and none of them is a system colour.
    ''' </summary>
    <Fact>
    Public Sub ColorCombo_ListsNamedColoursWithSwatches_AndSelectsByColour()
        Dim combo As New ColorCombo
        Dim items As List(Of ColorItem) = combo.Items.Cast(Of ColorItem).ToList()
        Assert.Contains(items, Function(c) c.ItemColor = Color.Red)
        Assert.DoesNotContain(items, Function(c) c.ItemColor.IsSystemColor)

        ' Draws the Lime entry into a 100 by 18 bitmap; the centre pixel, (50, 9), must be pure
        ' Lime, so the swatch covers the middle of the item.
        Dim index As Integer = items.FindIndex(Function(c) c.ItemColor = Color.Lime)
        Using swatch As New Bitmap(100, 18), g As Graphics = Graphics.FromImage(swatch)
            Raise(combo, "OnDrawItem", New DrawItemEventArgs(g, combo.Font, New Rectangle(0, 0, 100, 18), index, DrawItemState.None))
            Assert.Equal(Color.Lime.ToArgb(), swatch.GetPixel(50, 9).ToArgb())
        End Using

        combo.CurrentColor = Color.Red
        Assert.Equal(Color.Red, combo.CurrentColor)
        ' Color.FromArgb gives an unnamed colour, which Color equality treats as different from
        ' the named Blue even with the same ARGB; no entry matches, so the combo keeps Red.
        combo.CurrentColor = Color.FromArgb(Color.Blue.ToArgb())
        Assert.Equal(Color.Red, combo.CurrentColor)
    End Sub

    <Fact>
    Public Sub ExpandableGroupbox_CollapsesToItsHeader_AndComesBack_RaisingExpand()
        Dim box As New ExpandableGroupbox With {.Size = New Size(240, 120), .Caption = "Options"}
        Dim raised As Integer = 0
        AddHandler box.Expand, Sub() raised += 1
        ' The box holds exactly one Button, the toggle; Single throws if there are none or
        ' several.
        Dim button As Button = AllControls(box).OfType(Of Button).Single()

        ' Collapsing leaves only the 16-pixel header; Expand is raised on collapse and on
        ' expansion alike, hence 2 after two clicks.
        button.PerformClick()
        Assert.Equal(16, box.Height)
        Assert.False(box.Expanded)
        button.PerformClick()
        Assert.Equal(New Size(240, 120), box.Size)
        Assert.Equal(2, raised)

        Dim caption As Label = AllControls(box).OfType(Of Label).Single()
        Assert.Equal("Options", caption.Text)
        ' While HeaderClickExpand is on, a caption click toggles like the button and raises Expand
        ' a third time.
        Raise(caption, "OnClick", EventArgs.Empty)
        Assert.Equal(16, box.Height)
        box.HeaderClickExpand = False
        ' With HeaderClickExpand off, the click changes nothing, so the height and the count stay
        ' the same.
        Raise(caption, "OnClick", EventArgs.Empty)
        Assert.Equal(16, box.Height)
        Assert.Equal(3, raised)
        ' The property is serialised once it is set to False, so True is its default.
        Assert.True(ComponentModel.TypeDescriptor.GetProperties(box)("HeaderClickExpand").ShouldSerializeValue(box))

        ' Setting Expanded directly restores the remembered 240 by 120 size and also raises
        ' Expand.
        box.Expanded = True
        Assert.Equal(New Size(240, 120), box.Size)
        Assert.Equal(4, raised)
    End Sub

    <Fact>
    Public Sub AdvPanel_PaintsItsGradientItsFlatBorderAndItsShadow()
        Dim panel As New AdvPanel With {.Size = New Size(100, 60), .StartColor = Color.Red, .EndColor = Color.Blue,
                                        .BackgroundGradientMode = AdvPanel.PanelGradientMode.Horizontal,
                                        .Style = AdvPanel.BevelStyle.Flat, .EdgeWidth = 2, .FlatBorderColor = Color.Lime}
        Using picture As New Bitmap(100, 60), g As Graphics = Graphics.FromImage(picture)
            ' With a horizontal gradient, x 10 comes out near Red and x 88 near Blue; the 2-pixel
            ' flat border paints the edges Lime, as at x 0 and y 59.
            Raise(panel, "OnPaint", New PaintEventArgs(g, New Rectangle(0, 0, 100, 60)))
            Dim left As Color = picture.GetPixel(10, 30)
            Dim right As Color = picture.GetPixel(88, 30)
            Assert.True(left.R > 200 AndAlso left.B < 60, left.ToString())
            Assert.True(right.B > 200 AndAlso right.R < 60, right.ToString())
            Assert.Equal(Color.Lime.ToArgb(), picture.GetPixel(0, 30).ToArgb())
            Assert.Equal(Color.Lime.ToArgb(), picture.GetPixel(50, 59).ToArgb())

            panel.ShadowShift = 3
            panel.ShadowColor = Color.Black
            ' With a 3-pixel shadow, x 96 is Black while x 88 still shows the blue end of the
            ' gradient.
            Raise(panel, "OnPaint", New PaintEventArgs(g, New Rectangle(0, 0, 100, 60)))
            Assert.Equal(Color.Black.ToArgb(), picture.GetPixel(96, 30).ToArgb())
            Assert.True(picture.GetPixel(88, 30).B > 200)
        End Using
    End Sub

    <Fact>
    Public Sub MonitorChartCartesian_ShowsItsTexts_RaisesItsEvents_AndHovers()
        ' The tile is placed in a shown form so that its child controls are created and laid out.
        Dim tile As New MonitorChartCartesian With {.Title = "Pressure", .Label_Value = "42 bar"}
        Dim host As New Form With {.Size = New Size(500, 500)}
        host.Controls.Add(tile)
        host.Show()
        ' Exactly one label carries the title text, and another child shows the value text.
        Dim title As Label = AllControls(tile).OfType(Of Label).Single(Function(l) l.Text = "Pressure")
        Assert.Contains(AllControls(tile), Function(c) c.Text = "42 bar")

        tile.MoreButton_Enabled = False
        Assert.False(tile.MoreButton_Enabled)
        tile.MoreButton_Enabled = True
        ' Clicking the more button must not throw once it is enabled again.
        AllControls(tile).OfType(Of Button).Single().PerformClick()

        Dim events As New List(Of String)
        AddHandler tile.Title_MouseDown, Sub(s, e, l) events.Add("down " & l.Text)
        AddHandler tile.Title_MouseUp, Sub(s, e, l) events.Add("up " & l.Text)
        ' Pressing the title turns it Gold and releasing turns it Transparent; each raises an
        ' event that carries the title label.
        Raise(title, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.Equal(Color.Gold, title.BackColor)
        Raise(title, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.Equal(Color.Transparent, title.BackColor)
        tile.Title_Backcolor = Color.Navy
        Assert.Equal(Color.Navy, title.BackColor)
        ' The third entry shows that setting Title_Backcolor also raises Title_MouseUp.
        Assert.Equal({"down Pressure", "up Pressure", "up Pressure"}, events)

        Raise(tile, "OnMouseEnter", EventArgs.Empty)
        ' Hovering tints the tile grey with alpha 25.
        Assert.Equal(Color.FromArgb(25, 161, 161, 161), tile.BackColor)
        ' The pointer is moved to the host's far corner, outside the tile, before the leave is
        ' raised.
        Cursor.Position = host.PointToScreen(New Point(490, 490))
        Raise(tile, "OnMouseLeave", EventArgs.Empty)
        Assert.Equal(Color.Transparent, tile.BackColor)

        Dim dropped As String = Nothing
        AddHandler tile.DragDropDone, Sub(s, data, l) dropped = data.GetData(DataFormats.Text) & " on " & l.Text
        Dim drag As New DragEventArgs(New DataObject(DataFormats.Text, "Temperature"), 0, 10, 10, DragDropEffects.Copy, DragDropEffects.None)
        Raise(title, "OnDragEnter", drag)
        ' Text data dragged onto the title is accepted as Copy, and the title allows dropping.
        Assert.Equal(DragDropEffects.Copy, drag.Effect)
        Assert.True(title.AllowDrop)
        ' The drop passes the data and the title label to DragDropDone.
        Raise(title, "OnDragDrop", drag)
        Assert.Equal("Temperature on Pressure", dropped)
        host.Close()
    End Sub
End Class
