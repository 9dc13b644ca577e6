Imports System.IO

''' <summary>
''' The canvas: what it draws, and a user's press and drag on it.
''' </summary>
Public Class BraneViaTests

    ''' <summary>
    ''' Hands a press, move or release to the control's own mouse handlers.
    ''' </summary>
    Private Class Canvas
        Inherits braneVia
        ''' <summary>
        ''' Canvas derives from braneVia, so it can call the protected mouse handlers. Each event is
        ''' a left click at (x, y), and an action name other than down, move or up sends nothing.
        ''' </summary>
        Public Sub Mouse(ByVal action As String, ByVal x As Integer, ByVal y As Integer)
            Dim e As New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
            Select Case action
                Case "down" : OnMouseDown(e)
                Case "move" : OnMouseMove(e)
                Case "up" : OnMouseUp(e)
            End Select
        End Sub
    End Class

    ''' <summary>
    ''' A 100 by 60 canvas with one 24 by 24 key at (10,10).
    ''' </summary>
    Private Function NewCanvas(ByRef key As InputButton) As Canvas
        ' ByRef hands back the very key the canvas holds. With its text turned off, the pixel
        ' checks see only the key's face.
        Dim c As New Canvas With {.Size = New Size(100, 60)}
        key = New InputButton With {.Position = New Point(10, 10), .RenderText = False}
        c.InputSystem.Buttons.Add(key)
        Return c
    End Function

    <Fact>
    Public Sub SaveAsBitmapDrawsBackgroundKeyAndSelection()
        Dim key As InputButton = Nothing
        Dim c As Canvas = NewCanvas(key)
        c.InputSystem.Buttons.Add(New InputButton With {.Position = New Point(50, 10), .RenderText = False})
        ' The press at (55,15) lies inside the second key, which covers 50 to 74 by 10 to 34, so
        ' that key is selected. The pixel at (90,50) lies outside both keys.
        c.Mouse("down", 55, 15)
        Dim file As String = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString & ".bmp")
        c.SaveAsBitmap(file)
        ' The bitmap is disposed before the file is deleted, because GDI+ keeps the file open
        ' while a Bitmap loaded from it exists.
        Using bmp As New Bitmap(file)
            Assert.Equal(New Size(100, 60), bmp.Size)
            Assert.Equal(Color.Tomato.ToArgb, bmp.GetPixel(90, 50).ToArgb)
            Assert.Equal(Color.Orange.ToArgb, bmp.GetPixel(20, 20).ToArgb)
            ' Translucent blue over orange.
            Dim selected As Color = bmp.GetPixel(60, 20)
            ' These ranges fit blue at an alpha of about 100 over orange (255,165,0): red
            ' 255×155/255 = 155, green 165×155/255 ≈ 100, blue 255×100/255 = 100.
            Assert.InRange(selected.R, 153, 157)
            Assert.InRange(selected.G, 98, 102)
            Assert.InRange(selected.B, 98, 102)
        End Using
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub PressSelectsKeyAndDragKeepsItInside()
        Dim key As InputButton = Nothing
        Dim c As Canvas = NewCanvas(key)
        Dim selected As Object = Nothing
        AddHandler c.ItemSelected, Sub(item) selected = item
        c.Mouse("down", 15, 15)
        Assert.Same(key, selected)
        ' Moving from (15,15) to (25,20) is an offset of (10,5), which takes the key from (10,10)
        ' to (20,15).
        c.Mouse("move", 25, 20)
        Assert.Equal(New Point(20, 15), key.Position)
        ' The key is held inside the 100 by 60 canvas, so x stops at 100 − 24 = 76 and y stops at
        ' 0.
        c.Mouse("move", 500, -40)
        Assert.Equal(New Point(76, 0), key.Position)
        c.Mouse("up", 500, -40)
        c.Mouse("move", 0, 0)
        Assert.Equal(New Point(76, 0), key.Position)
    End Sub

    <Fact>
    Public Sub PressOnEmptySpaceDeselects()
        Dim key As InputButton = Nothing
        Dim c As Canvas = NewCanvas(key)
        Dim deselected As Object = Nothing
        AddHandler c.ItemDeselected, Sub(item) deselected = item
        c.Mouse("down", 15, 15)
        ' The second press hits no key, so the key selected by the first press is reported as
        ' deselected.
        c.Mouse("down", 90, 50)
        Assert.Same(key, deselected)
    End Sub

End Class
