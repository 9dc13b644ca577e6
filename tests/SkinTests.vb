Imports System.ComponentModel
Imports System.IO

''' <summary>
''' The skin model, its record format and the property grid's view of it.
''' </summary>
Public Class SkinTests

    <Fact>
    Public Sub SkinSurvivesToArrayThenFromArray()
        ' Every skin field gets a non-default value, so a field that ToArray or FromArray drops
        ' shows up as a mismatch. SkinVersion is never set and must read "1.0", and SelectionImage
        ' stays Nothing.
        Dim skin As New InputSkin With {.SkinName = "Dark", .Author = "Ann", .Description = "Night keys",
            .BackgroundColor = Color.Navy, .ButtonColor = Color.Gray, .TextColor = Color.Yellow,
            .ButtonImageTransparent = Color.Magenta, .TextSize = 11, .InitiallyFocusedItem = 2}
        ' Two pixels of different colours show that the image comes back with its pixel order
        ' intact.
        Dim img As New Bitmap(2, 1)
        img.SetPixel(0, 0, Color.Red)
        img.SetPixel(1, 0, Color.Blue)
        skin.Background = img
        Dim charKey As New InputButton With {.Value = "a", .Position = New Point(5, 6)}
        Dim sysKey As New InputButton With {.Type = InputButton.InputButtonType.SystemKey,
            .ValueSystemKey = InputButton.SystemKey.VK_TAB, .Text = "Tab"}
        skin.Buttons.Add(charKey)
        skin.Buttons.Add(sysKey)

        Dim copy As New InputSkin
        copy.FromArray(skin.ToArray)

        Assert.Equal("Dark", copy.SkinName)
        Assert.Equal("Ann", copy.Author)
        Assert.Equal("Night keys", copy.Description)
        Assert.Equal("1.0", copy.SkinVersion)
        Assert.Equal(Color.Navy.ToArgb, copy.BackgroundColor.ToArgb)
        Assert.Equal(Color.Gray.ToArgb, copy.ButtonColor.ToArgb)
        Assert.Equal(Color.Yellow.ToArgb, copy.TextColor.ToArgb)
        Assert.Equal(Color.Magenta.ToArgb, copy.ButtonImageTransparent.ToArgb)
        Assert.Equal(11, copy.TextSize)
        Assert.Equal(2, copy.InitiallyFocusedItem)
        Assert.Equal(Color.Red.ToArgb, copy.Background.GetPixel(0, 0).ToArgb)
        Assert.Equal(Color.Blue.ToArgb, copy.Background.GetPixel(1, 0).ToArgb)
        Assert.Null(copy.SelectionImage)
        Assert.Equal(2, copy.Buttons.Count)
        ' Keys are compared by their serialized bytes, which covers all twenty of their fields, ID
        ' included, in one check.
        Assert.Equal(charKey.ToArray, copy.Buttons(0).ToArray)
        Assert.Equal(sysKey.ToArray, copy.Buttons(1).ToArray)
        Assert.Equal(skin.ToArray.Length, copy.ToArray.Length)
    End Sub

    <Fact>
    Public Sub KeySurvivesToArrayThenFromArray()
        ' AlphaBlend 40 is under the clamp at 100 and the neighbour IDs are above -1, so the
        ' setters store every value as given.
        Dim key As New InputButton With {.Value = "q", .ValueOnShift = "Q", .Text = "q!", .TextOnShift = "Q!",
            .Position = New Point(7, 8), .Size = New Size(30, 20), .AlphaBlend = 40, .Virtual = True,
            .RenderText = False, .Touchable = False, .Navigatable = False,
            .NextButton = 3, .PrevButton = 4, .UpButton = 5, .DownButton = 6}
        ' The copy first takes the next ID from the counter. Record 0 then overwrites it, so the
        ' IDs match only if FromArray reads that record.
        Dim copy As New InputButton
        copy.FromArray(key.ToArray)

        Assert.Equal(key.ID, copy.ID)
        Assert.Equal("q", copy.Value)
        Assert.Equal("Q", copy.ValueOnShift)
        Assert.Equal("q!", copy.Text)
        Assert.Equal("Q!", copy.TextOnShift)
        Assert.Equal(New Point(7, 8), copy.Position)
        Assert.Equal(New Size(30, 20), copy.Size)
        Assert.Equal(40, copy.AlphaBlend)
        Assert.True(copy.Virtual)
        Assert.False(copy.RenderText)
        Assert.False(copy.Touchable)
        Assert.False(copy.Navigatable)
        Assert.Equal({3, 4, 5, 6}, {copy.NextButton, copy.PrevButton, copy.UpButton, copy.DownButton})
    End Sub

    <Fact>
    Public Sub KeyToStringShowsValueSystemKeyOrPlaceholder()
        Dim key As New InputButton With {.Value = "x"}
        ' The resource format puts the ID first and the text after it, giving for example "Key 5:
        ' x". A system key shows its enum name instead.
        Assert.Equal("Key " & key.ID & ": x", key.ToString)
        key.Type = InputButton.InputButtonType.SystemKey
        key.ValueSystemKey = InputButton.SystemKey.VK_BACK
        Assert.Equal("Key " & key.ID & ": VK_BACK", key.ToString)
        ' The True constructor builds a placeholder whose text comes from the RemovedButton
        ' resource.
        Assert.Equal("(removed key)", New InputButton(True).ToString)
    End Sub

    <Fact>
    Public Sub NewKeysTakeNextIDAndTheirDefaultValues()
        Dim first As New InputButton
        ' IDs come from the shared counter, so two keys made one after the other differ by one.
        Assert.Equal(first.ID + 1, New InputButton().ID)
        For Each prop As PropertyDescriptor In TypeDescriptor.GetProperties(first)
            ' Each property with a DefaultValue attribute must hold that value on a new key, and
            ' ID has none, so it is skipped. Object.Equals compares the boxed Point, Size and enum
            ' values by value.
            Dim def As DefaultValueAttribute = prop.Attributes(GetType(DefaultValueAttribute))
            If def IsNot Nothing Then Assert.True(Object.Equals(def.Value, prop.GetValue(first)), prop.Name)
        Next
        ' Reset starts the count again, for every skin.
        Dim skin As New InputSkin
        Assert.Equal(1, New InputButton().ID)
    End Sub

    <Fact>
    Public Sub RecordFormatWritesTypeIdValueAndRejectsBadData()
        Dim ms As New MemoryStream
        Dim wr As New BinaryWriter(ms)
        ' The record is a type byte (1 here), then the property ID 16, then 15 as a little-endian
        ' Int32.
        SkinIOHelper.WriteProperty(16, 15, wr)
        Assert.Equal(New Byte() {1, 16, 15, 0, 0, 0}, ms.ToArray)
        ' Assert.Throws checks the exact type, so a string value must raise System.Exception
        ' itself.
        Assert.Throws(Of Exception)(Sub() SkinIOHelper.WriteProperty(1, "text", wr))

        ' A byte array record whose length runs past the data's end.
        Dim rd As New BinaryReader(New MemoryStream(New Byte() {2, 10, 9, 0, 0, 0, 65, 0}))
        ' The bytes read as type 2, ID 10 and length 9, but only 65 and 0 follow, so the reader
        ' hits the end before nine bytes.
        Assert.Throws(Of EndOfStreamException)(Sub() SkinIOHelper.ReadProperty(0, Nothing, rd))
        Dim skin As New InputSkin
        ' FromArray lets the same error out rather than stopping at the short record.
        Assert.Throws(Of EndOfStreamException)(Sub() skin.FromArray(New Byte() {2, 10, 9, 0, 0, 0, 65, 0}))
    End Sub

    <Fact>
    Public Sub GridTakesNamesCategoriesAndDescriptionsFromResources()
        Dim skinName As PropertyDescriptor = TypeDescriptor.GetProperties(New InputSkin)("SkinName")
        ' DisplayName, Category and Description come from the resource table through the
        ' globalized descriptors, not from the property names.
        Assert.Equal("Skinname", skinName.DisplayName)
        Assert.Equal("General", skinName.Category)
        Assert.Equal("The name of the current Skin", skinName.Description)
        Dim nextButton As PropertyDescriptor = TypeDescriptor.GetProperties(New InputButton)("NextButton")
        Assert.Equal("Next key", nextButton.DisplayName)
        Assert.Equal("Navigation", nextButton.Category)
        ' The grid asks for browsable properties only.
        Dim shown = TypeDescriptor.GetProperties(New InputButton, {BrowsableAttribute.Yes})
        ' AlphaBlend is marked Browsable(False) and drops out of the filtered set. Value has no
        ' such mark and stays.
        Assert.Null(shown("AlphaBlend"))
        Assert.NotNull(shown("Value"))
    End Sub

    <Fact>
    Public Sub ButtonsGiveOneRowPerKeyThroughTheConverters()
        Dim skin As New InputSkin
        Dim first As New InputButton With {.Value = "a"}
        Dim second As New InputButton With {.Value = "b"}
        skin.Buttons.Add(first)
        skin.Buttons.Add(second)
        Dim buttons As PropertyDescriptor = TypeDescriptor.GetProperties(skin)("Buttons")
        ' The collection's converter shows the fixed text "(Keys)" rather than listing the keys.
        Assert.Equal("(Keys)", buttons.Converter.ConvertToString(skin.Buttons))

        Dim rows As PropertyDescriptorCollection = buttons.Converter.GetProperties(skin.Buttons)
        Assert.Equal(2, rows.Count)
        Assert.Same(second, rows(1).GetValue(skin.Buttons))
        ' The row's converter shows the key through its ToString and reports that it can expand,
        ' so the grid lists the key's own properties under it.
        Assert.Equal(second.ToString, rows(1).Converter.ConvertToString(rows(1).GetValue(skin.Buttons)))
        Assert.True(rows(1).Converter.GetPropertiesSupported)

        ' A row left over for a removed key shows the placeholder.
        skin.Buttons.Remove(second)
        ' Index 1 now lies past the end of the one-key collection.
        Assert.Equal("(removed key)", rows(1).Converter.ConvertToString(rows(1).GetValue(skin.Buttons)))
    End Sub

End Class
