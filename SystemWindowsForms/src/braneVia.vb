' A PictureBox that paints an InputSkin and lets the user pick and drag its buttons with the
' mouse. Render draws the background, then each button in collection order with its fill or image,
' its text and, for the selected one, a highlight; OnPaint and SaveAsBitmap both use it. Mouse
' down hit-tests with FindButton and starts a drag, mouse move repositions the selected button
' through RelocateSelection and repaints, and mouse up ends the drag. m_SelectedButton and m_Drag
' carry the state between these handlers.
Option Explicit On

Imports System.Drawing.Imaging

Partial Public Class braneVia
    Inherits PictureBox

    Private m_InputSkin As InputSkin
    Private m_SelectedButton As InputButton
    Private m_Drag As Boolean
    Private m_MoveOffset As Point

    Public Sub New()
        m_InputSkin = New InputSkin
        Reset()
    End Sub

    ''' <summary>
    ''' Assigning a new skin does not repaint the control by itself.
    ''' </summary>
    Public Property InputSystem() As InputSkin
        Get
            Return m_InputSkin
        End Get
        Set(ByVal value As InputSkin)
            m_InputSkin = value
        End Set
    End Property
    ''' <summary>
    ''' Later buttons are drawn over earlier ones, which is why FindButton searches from the end.
    ''' </summary>
    Private Sub Render(ByVal Graph As Graphics, ByVal ToBitmap As Boolean)
        ' A background image is stretched to the control's size; without one, the solid colour
        ' fills it.
        If m_InputSkin.Background Is Nothing Then
            Dim BackgroundBrush As New SolidBrush(m_InputSkin.BackgroundColor)
            Graph.FillRectangle(BackgroundBrush, 0, 0, Width, Height)
            BackgroundBrush.Dispose()
        Else
            Graph.DrawImage(m_InputSkin.Background, 0, 0, Width, Height)
        End If

        For Each ButtonObj As InputButton In m_InputSkin.Buttons
            Dim BtnRect As New Rectangle(ButtonObj.Position, ButtonObj.Size)

            If ButtonObj.Virtual Then
                Dim ActualRect As New Rectangle(BtnRect.Location, BtnRect.Size)
                ' DrawRectangle draws one pixel past Width and Height, so shrinking by one keeps
                ' the outline inside the button's area.
                ActualRect.Width -= 1
                ActualRect.Height -= 1
                Graph.DrawRectangle(Pens.BlanchedAlmond, ActualRect)
            Else
                If m_InputSkin.ButtonImage Is Nothing Then
                    ' AlphaBlend is a percentage mapped to 0-255; a value of 50 gives 127.5, which
                    ' CType rounds to 128.
                    Dim Alpha As Integer = CType((ButtonObj.AlphaBlend / 100) * 255, Integer)
                    Dim ArgbColor As Color = Color.FromArgb(Alpha, m_InputSkin.ButtonColor)
                    Dim InputBrush As New SolidBrush(ArgbColor)
                    Graph.FillRectangle(InputBrush, BtnRect)
                    InputBrush.Dispose()
                Else


                    ' An identity matrix except the alpha row, which scales each pixel's alpha by
                    ' AlphaBlend/100.
                    Dim MatrixItems As Single()() = New Single()() {New Single() {1, 0, 0, 0, 0}, New Single() {0, 1, 0, 0, 0}, New Single() {0, 0, 1, 0, 0}, New Single() {0, 0, 0, ButtonObj.AlphaBlend / 100, 0}, New Single() {0, 0, 0, 0, 1}}
                    Dim MatrixClass As New ColorMatrix(MatrixItems)
                    Dim AlphaAttributes As New ImageAttributes
                    Dim imgTemp As Bitmap
                    ' The image is cloned so that MakeTransparent does not alter the skin's own
                    ' bitmap; the source rectangle covers the whole image, which is stretched into
                    ' the button.
                    imgTemp = m_InputSkin.ButtonImage.Clone
                    AlphaAttributes.SetColorMatrix(MatrixClass, ColorMatrixFlag.Default, ColorAdjustType.Bitmap)
                    imgTemp.MakeTransparent(m_InputSkin.ButtonImageTransparent)
                    Graph.DrawImage(imgTemp,
                                    BtnRect,
                                    0, 0, m_InputSkin.ButtonImage.Width, m_InputSkin.ButtonImage.Height,
                                    GraphicsUnit.Pixel,
                                    AlphaAttributes)
                    imgTemp.Dispose()
                    AlphaAttributes.Dispose()

                End If
            End If
            If ButtonObj.RenderText = True Then


                ' Uses Verdana at TextSize points; the text is centred both ways and neither
                ' wrapped nor clipped, so long text can extend past the button.
                Dim InputFont As New Font("Verdana", m_InputSkin.TextSize, FontStyle.Regular, GraphicsUnit.Point)
                Dim InputStringFmt As New StringFormat
                Dim InputBrush As New SolidBrush(m_InputSkin.TextColor)
                InputStringFmt.Alignment = StringAlignment.Center
                InputStringFmt.LineAlignment = StringAlignment.Center
                InputStringFmt.FormatFlags = StringFormatFlags.NoWrap Or StringFormatFlags.NoClip
                Graph.DrawString(ButtonObj.Text, InputFont, InputBrush, BtnRect, InputStringFmt)
                InputFont.Dispose()
                InputStringFmt.Dispose()
                InputBrush.Dispose()
            End If
            If ButtonObj Is m_SelectedButton Then
                If m_InputSkin.SelectionImage Is Nothing Then
                    ' Without a selection image, the selected button gets a blue overlay with
                    ' alpha 100 out of 255.
                    Dim TransparentBlueBrush As New SolidBrush(Color.FromArgb(100, 0, 0, 255))
                    Graph.FillRectangle(TransparentBlueBrush, BtnRect)
                    TransparentBlueBrush.Dispose()
                Else
                    Dim imgTemp As Bitmap
                    Dim destPoint As New Point(0, 0)
                    Dim srcRect As Rectangle
                    imgTemp = m_InputSkin.SelectionImage.Clone
                    srcRect = New Rectangle(destPoint, m_InputSkin.SelectionImage.Size)
                    imgTemp.MakeTransparent(m_InputSkin.SelectionImageTransparent)

                    Graph.DrawImage(imgTemp,
                                   BtnRect,
                                   srcRect,
                                   GraphicsUnit.Pixel)
                    imgTemp.Dispose()
                End If
            End If

        Next
    End Sub
    Public Event ItemSelected(ByVal Item As Object)
    Public Event ItemDeselected(ByVal Item As Object)

    Protected Overloads Overrides Sub OnPaint(ByVal pe As PaintEventArgs)
        Render(pe.Graphics, False)
    End Sub
    Protected Overloads Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)


        ' Selecting a button records the grab offset between the cursor and the button's top-left
        ' corner: a button at (10,20) clicked at (15,28) gives (5,8).
        Dim FoundButton As InputButton = CType(FindButton(e.X, e.Y), InputButton)
        If FoundButton Is Nothing = False Then
            m_SelectedButton = FoundButton
            m_Drag = True
            m_MoveOffset = e.Location - CType(FoundButton.Position, Size)
            RaiseEvent ItemSelected(m_SelectedButton)
        Else
            ' ItemDeselected receives the previous selection, which may be Nothing, before it is
            ' cleared.
            RaiseEvent ItemDeselected(m_SelectedButton)
            m_SelectedButton = Nothing
            m_Drag = False
        End If
    End Sub
    Protected Overloads Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        If m_Drag Then
            ' Keeps the grab point under the cursor. The offset is then recomputed from the
            ' clamped position, so when clamping moves the button, the grab point shifts with it.
            Dim NewPos As Point = e.Location - CType(m_MoveOffset, Size)
            RelocateSelection(NewPos)
            m_MoveOffset = e.Location - CType(m_SelectedButton.Position, Size)
            Invalidate()
        End If
    End Sub
    Protected Overloads Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        m_Drag = False
        ' Refresh repaints immediately instead of waiting as Invalidate does.
        Refresh()
    End Sub
    ''' <summary>
    ''' Clamps the new position so the button stays inside the control. The right and bottom checks
    ''' run last, so a button wider than the control ends at a negative X: a control width of 50 and
    ''' a button width of 80 give X = -30.
    ''' </summary>
    Private Sub RelocateSelection(ByVal newPos As Point)
        If newPos.X <= 0 Then
            newPos.X = 0
        End If
        If newPos.Y <= 0 Then
            newPos.Y = 0
        End If
        If (newPos.X + (m_SelectedButton.Size.Width)) > Width Then
            newPos.X = Width - m_SelectedButton.Size.Width
        End If
        If (newPos.Y + (m_SelectedButton.Size.Height)) > Height Then
            newPos.Y = Height - m_SelectedButton.Size.Height
        End If
        m_SelectedButton.Position = newPos

    End Sub
    ''' <summary>
    ''' Searches from the last button so that the topmost drawn one wins. Bounds are inclusive on
    ''' Right and Bottom, so a click at X + Width still counts as a hit.
    ''' </summary>
    Private Function FindButton(ByVal x As Int32, ByVal y As Int32) As Object
        For index As Int32 = m_InputSkin.Buttons.Count - 1 To 0 Step -1
            Dim ButtonObj As InputButton = m_InputSkin.Buttons(index)
            Dim BtnRect As New Rectangle(ButtonObj.Position, ButtonObj.Size)
            If x >= BtnRect.X And x <= BtnRect.Right AndAlso y >= BtnRect.Y And y <= BtnRect.Bottom Then
                Return ButtonObj
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Clears the selection without repainting or raising ItemDeselected.
    ''' </summary>
    Public Sub ClearSelection()
        m_SelectedButton = Nothing
    End Sub

    ''' <summary>
    ''' Renders into a 24-bit bitmap the size of the control, so any alpha is flattened; the current
    ''' selection highlight is included in the output.
    ''' </summary>
    Public Sub SaveAsBitmap(ByVal FileName As String)
        Dim Bmp As New Bitmap(Width,
                              Height,
                              PixelFormat.Format24bppRgb)
        Dim Graph As Graphics = Graphics.FromImage(Bmp)
        Render(Graph, True)
        Bmp.Save(FileName, ImageFormat.Bmp)
        Bmp.Dispose()
        Graph.Dispose()
    End Sub

End Class
