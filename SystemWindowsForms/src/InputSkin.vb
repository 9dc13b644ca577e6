' Holds one input skin (images, colours, text settings, descriptive strings and a collection of
' buttons) and converts it to and from a flat byte array. ToArray writes each setting as a tagged
' record through SkinIOHelper.WriteProperty. FromArray first calls Reset, then reads records with
' SkinIOHelper.ReadProperty until the stream ends and dispatches on each record id. Because
' FromArray assigns by id, record order matters only for buttons, which are appended in the order
' they are read. Reset is the one place that sets defaults, and both the constructor and FromArray
' depend on it.
Option Explicit On

Imports System.IO
Imports System.Text
Imports System.ComponentModel
Imports System.Resources


Public Class InputSkin
    Inherits GlobalizedPropertyGrid.GlobalizedObject
    ''' <summary>
    ''' Shared resource lookup for this type; FromArray uses it only for the message shown when a
    ''' record id is unknown.
    ''' </summary>
    Private Shared rm As New ResourceManager(GetType(InputSkin))


    Dim m_SkinName As String
    Dim m_Author As String
    Dim m_Description As String
    Dim m_Background As Bitmap
    Dim m_SelectionImage As Bitmap
    Dim m_ButtonImage As Bitmap
    Dim m_ClickedImage As Bitmap
    Dim m_ButtonImageTransparent As Color
    Dim m_SelectionImageTransparent As Color
    Dim m_ClickedImageTransparent As Color
    Dim m_BackgroundColor As Color
    Dim m_ButtonColor As Color
    Dim m_TextColor As Color
    ''' <summary>
    ''' Created once in the constructor and never replaced; Reset and FromArray clear and refill
    ''' this same instance, so the read-only Buttons property keeps returning it.
    ''' </summary>
    Dim m_InputButtons As InputButtonCollection
    ''' <summary>
    ''' Reset does not touch this field, so after construction it changes only through record 13 in
    ''' FromArray.
    ''' </summary>
    Dim m_SkinVersion As String = "1.0"
    Dim m_InitiallyFocusedItem As Int32 = -1
    Dim m_TextSize As Int32

    ''' <summary>
    ''' The Nothing default lets a property grid treat a missing image as the unchanged state.
    ''' </summary>
    <DefaultValue(GetType(Object), Nothing)> _
    Public Property SelectionImage() As Bitmap
        Get
            Return m_SelectionImage
        End Get
        Set(ByVal Value As Bitmap)
            m_SelectionImage = Value
        End Set
    End Property

    <TypeConverter(GetType(InputButtonCollectionConverter))> _
    Public ReadOnly Property Buttons() As InputButtonCollection
        Get
            Return m_InputButtons
        End Get
    End Property


    <DefaultValue(GetType(Object), Nothing)> _
    Public Property ButtonImage() As Bitmap
        Get
            Return m_ButtonImage
        End Get
        Set(ByVal Value As Bitmap)
            m_ButtonImage = Value
        End Set
    End Property

    <DefaultValue(GetType(Object), Nothing)> _
    Public Property ClickedImage() As Bitmap
        Get
            Return m_ClickedImage
        End Get
        Set(ByVal Value As Bitmap)
            m_ClickedImage = Value
        End Set
    End Property


    <DefaultValue(GetType(Object), Nothing)> _
    Public Property Background() As Bitmap
        Get
            Return m_Background
        End Get
        Set(ByVal Value As Bitmap)
            m_Background = Value
        End Set
    End Property

    <DefaultValue(GetType(Object), Nothing)> _
    Public Property ButtonImageTransparent() As Color
        Get
            Return m_ButtonImageTransparent
        End Get
        Set(ByVal Value As Color)
            m_ButtonImageTransparent = Value
        End Set
    End Property


    <DefaultValue(GetType(Object), Nothing)> _
    Public Property SelectionImageTransparent() As Color
        Get
            Return m_SelectionImageTransparent
        End Get
        Set(ByVal Value As Color)
            m_SelectionImageTransparent = Value
        End Set
    End Property


    <DefaultValue(GetType(Object), Nothing)> _
    Public Property ClickedImageTransparent() As Color
        Get
            Return m_ClickedImageTransparent
        End Get
        Set(ByVal Value As Color)
            m_ClickedImageTransparent = Value
        End Set
    End Property


    ''' <summary>
    ''' The string "Tomato" is converted to a Color by the attribute and matches what Reset assigns,
    ''' so a freshly reset skin shows as unchanged in a property grid; the other colour defaults
    ''' below follow the same pattern.
    ''' </summary>
    <DefaultValue(GetType(Color), "Tomato")> _
    Public Property BackgroundColor() As Color
        Get
            Return m_BackgroundColor
        End Get
        Set(ByVal Value As Color)
            m_BackgroundColor = Value
        End Set
    End Property


    <DefaultValue(GetType(Color), "Orange")> _
    Public Property ButtonColor() As Color
        Get
            Return m_ButtonColor
        End Get
        Set(ByVal Value As Color)
            m_ButtonColor = Value
        End Set
    End Property


    <DefaultValue(GetType(Color), "White")> _
    Public Property TextColor() As Color
        Get
            Return m_TextColor
        End Get
        Set(ByVal Value As Color)
            m_TextColor = Value
        End Set
    End Property

    <DefaultValue(15)> _
    Public Property TextSize() As Int32
        Get
            Return m_TextSize
        End Get
        Set(ByVal value As Int32)
            m_TextSize = value
        End Set
    End Property

    <DefaultValue("")> _
    Public Property SkinName() As String
        Get
            Return m_SkinName
        End Get
        Set(ByVal Value As String)
            m_SkinName = Value
        End Set
    End Property

    <DefaultValue("")> _
    Public Property Author() As String
        Get
            Return m_Author
        End Get
        Set(ByVal Value As String)
            m_Author = Value
        End Set
    End Property


    <DefaultValue("")> _
    Public Property Description() As String
        Get
            Return m_Description
        End Get
        Set(ByVal Value As String)
            m_Description = Value
        End Set
    End Property

    ''' <summary>
    ''' The attribute value 1 is the value Reset assigns; the field initializer's -1 is overwritten
    ''' by the Reset call in the constructor before any caller can read it.
    ''' </summary>
    <DefaultValue(1)> _
    Public Property InitiallyFocusedItem() As Int32
        Get
            Return m_InitiallyFocusedItem
        End Get
        Set(ByVal value As Int32)
            m_InitiallyFocusedItem = value
        End Set
    End Property

    Public ReadOnly Property SkinVersion() As String
        Get
            Return m_SkinVersion
        End Get
    End Property

    ''' <summary>
    ''' The collection must exist before Reset runs, because Reset calls Clear on it.
    ''' </summary>
    Public Sub New()
        m_InputButtons = New InputButtonCollection()
        Reset()
    End Sub


    ''' <summary>
    ''' Restores every setting except SkinVersion to its default and empties the button list; the
    ''' image fields become Nothing and the transparency keys become the empty Color.
    ''' </summary>
    Public Sub Reset()
        m_Background = Nothing
        m_SelectionImage = Nothing
        m_ButtonImage = Nothing
        m_ClickedImage = Nothing
        m_ButtonImageTransparent = New Color()
        m_SelectionImageTransparent = New Color()
        m_ClickedImageTransparent = New Color()

        m_InputButtons.Clear()
        m_BackgroundColor = Drawing.Color.Tomato
        m_ButtonColor = Drawing.Color.Orange
        m_TextColor = Drawing.Color.White
        m_SkinName = ""
        m_Author = ""
        m_Description = ""
        m_InitiallyFocusedItem = 1
        m_TextSize = 15
        ' Sets the shared InputButton.m_IDCNT back to 0 on every reset, including the reset
        ' FromArray performs before it creates buttons.
        InputButton.m_IDCNT = 0
    End Sub

    ''' <summary>
    ''' Builds the serialized form in a MemoryStream. Each record is a type byte, an id byte, then
    ''' the payload. Strings (UTF-16 via StringToArray) and images (BMP) are written as a 4-byte
    ''' length plus the raw bytes, and colours and numbers as a 4-byte Int32. For example, SkinName
    ''' "Ab" becomes 02 0A 04 00 00 00 41 00 62 00, which is ten bytes.
    ''' </summary>
    Public Function ToArray() As Byte()
        Dim MS As New MemoryStream
        Dim BW As New BinaryWriter(MS, System.Text.Encoding.Unicode)


        SkinIOHelper.WriteProperty(13, SkinIOHelper.StringToArray(m_SkinVersion), BW)

        SkinIOHelper.WriteProperty(10, SkinIOHelper.StringToArray(m_SkinName), BW)
        SkinIOHelper.WriteProperty(11, SkinIOHelper.StringToArray(m_Author), BW)
        SkinIOHelper.WriteProperty(12, SkinIOHelper.StringToArray(m_Description), BW)


        ' Null images are skipped entirely, so on load their fields keep the Nothing that Reset
        ' set.
        If m_Background Is Nothing = False Then SkinIOHelper.WriteProperty(0, SkinIOHelper.ImageToArray(m_Background), BW)

        If m_SelectionImage Is Nothing = False Then SkinIOHelper.WriteProperty(1, SkinIOHelper.ImageToArray(m_SelectionImage), BW)

        If m_ButtonImage Is Nothing = False Then SkinIOHelper.WriteProperty(2, SkinIOHelper.ImageToArray(m_ButtonImage), BW)

        If m_ClickedImage Is Nothing = False Then SkinIOHelper.WriteProperty(3, SkinIOHelper.ImageToArray(m_ClickedImage), BW)

        ' Colours are stored as ARGB Int32 values; an empty transparency key is written as 0.
        SkinIOHelper.WriteProperty(4, m_ButtonImageTransparent.ToArgb, BW)
        SkinIOHelper.WriteProperty(5, m_SelectionImageTransparent.ToArgb, BW)
        SkinIOHelper.WriteProperty(6, m_ClickedImageTransparent.ToArgb, BW)

        SkinIOHelper.WriteProperty(7, m_BackgroundColor.ToArgb, BW)
        SkinIOHelper.WriteProperty(8, m_TextColor.ToArgb, BW)
        SkinIOHelper.WriteProperty(14, m_ButtonColor.ToArgb, BW)

        SkinIOHelper.WriteProperty(15, m_InitiallyFocusedItem, BW)
        SkinIOHelper.WriteProperty(16, m_TextSize, BW)


        ' Writes one id-9 record per button, each holding that button's own ToArray bytes; buttons
        ' come last and are read back in the same order.
        For Each Item As InputButton In m_InputButtons
            SkinIOHelper.WriteProperty(9, Item.ToArray, BW)
        Next

        ' Closing the writer flushes it, and MemoryStream.ToArray still works after the stream is
        ' closed.
        BW.Close()
        Return MS.ToArray
    End Function

    ''' <summary>
    ''' Resets first, so any setting missing from the data keeps its default and the button list
    ''' starts empty. The bytes are copied into a fresh MemoryStream and read with the same Unicode
    ''' encoding that ToArray used.
    ''' </summary>
    Public Sub FromArray(ByVal arr() As Byte)
        Dim id As Byte
        Dim MS As New MemoryStream
        Dim BR As BinaryReader
        Dim val As Object = Nothing
        Reset()
        MS.Write(arr, 0, arr.Length)
        MS.Seek(0, SeekOrigin.Begin)
        BR = New BinaryReader(MS, System.Text.Encoding.Unicode)

        ' Each pass consumes exactly one record. A record cut short makes ReadProperty or the
        ' BinaryReader throw, and the fields assigned before that point keep their new values.
        Do While MS.Position < MS.Length
            SkinIOHelper.ReadProperty(id, val, BR)

            Select Case id
                Case 0
                    m_Background = SkinIOHelper.ImageFromArray(val)
                Case 1
                    m_SelectionImage = SkinIOHelper.ImageFromArray(val)

                Case 2
                    m_ButtonImage = SkinIOHelper.ImageFromArray(val)

                Case 3
                    m_ClickedImage = SkinIOHelper.ImageFromArray(val)


                Case 4
                    ' CInt applies because ToArray wrote these as Int32 records, so val holds a
                    ' boxed Integer.
                    m_ButtonImageTransparent = Color.FromArgb(CInt(val))
                Case 5
                    m_SelectionImageTransparent = Color.FromArgb(CInt(val))
                Case 6
                    m_ClickedImageTransparent = Color.FromArgb(CInt(val))

                Case 7
                    m_BackgroundColor = Color.FromArgb(CInt(val))
                Case 8
                    m_TextColor = Color.FromArgb(CInt(val))

                Case 9
                    ' val holds the button's own byte block, which InputButton.FromArray decodes.
                    Dim ButtonValue As New InputButton
                    ButtonValue.FromArray(val)
                    m_InputButtons.Add(ButtonValue)
                Case 10
                    m_SkinName = SkinIOHelper.StringFromArray(val)
                Case 11
                    m_Author = SkinIOHelper.StringFromArray(val)
                Case 12
                    m_Description = SkinIOHelper.StringFromArray(val)
                Case 13
                    m_SkinVersion = SkinIOHelper.StringFromArray(val)
                Case 14
                    m_ButtonColor = Color.FromArgb(CInt(val))
                Case 15
                    m_InitiallyFocusedItem = CInt(val)
                Case 16
                    m_TextSize = CInt(val)
                ' An unknown id shows a warning box, discards the value already read, and the loop
                ' continues with the next record.
                Case Else
                    MsgBox(rm.GetString("UnsupportedDataType"), vbExclamation)
            End Select

        Loop
        BR.Close()

    End Sub
End Class
