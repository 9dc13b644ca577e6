Imports System.Diagnostics.Debug

''' <summary>
''' Eine Taste der virtuellen Tastatur
''' </summary>
<System.ComponentModel.TypeConverter(GetType(InputButtonConverter))> _
Public Class InputButton
    Inherits System.Windows.Forms.GlobalizedPropertyGrid.GlobalizedObject
    ''' <summary>
    ''' Marks a placeholder button. ToString then returns the localized "RemovedButton" text instead
    ''' of the ID and value.
    ''' </summary>
    Private m_Dummy As Boolean

    ''' <summary>
    ''' Shared by all instances and public, so any code can read or reset the counter that GetID
    ''' advances.
    ''' </summary>
    Public Shared m_IDCNT As Integer = 0

    ''' <summary>
    ''' A new key with the next ID and the values named by the DefaultValue attributes.
    ''' </summary>
    Public Sub New()
        m_ID = GetID()
        m_Size = New Size(24, 24)
        m_AlphaBlend = 100
        m_RenderText = True
        m_Touchable = True
        m_Navigatable = True
        m_Type = InputButtonType.CharKey
        m_ValueSystemKey = SystemKey.VK_RETURN
        m_NextButton = -1
        m_PrevButton = -1
        m_UpButton = -1
        m_DownButton = -1
        m_Value = ""
        m_ValueOnShift = ""
        m_Text = ""
        m_TextOnShift = ""
    End Sub
    Public Sub New(ByVal dummy As Boolean)
        m_Dummy = True
    End Sub

    ''' <summary>
    ''' Resourcemanager für lokalisierte Strings
    ''' </summary>
    Private Shared rm As New System.Resources.ResourceManager(GetType(InputButton))

    ''' <summary>
    ''' Gibt das Taste als String zurück.
    ''' </summary>
    Public Overrides Function ToString() As String
        ' Checked first so that a placeholder never formats its unset fields.
        If (m_Dummy) Then
            Return (rm.GetString("RemovedButton"))
        End If
        ' Char keys show their typed string. System keys show the enum member name instead, e.g.
        ' "VK_RETURN" rather than 13. The resource format gets the ID as argument 0 and that text
        ' as argument 1.
        If m_Type = InputButtonType.CharKey Then
            Return String.Format(rm.GetString("ButtonToString"), m_ID.ToString, m_Value)
        Else
            Return String.Format(rm.GetString("ButtonToString"), m_ID.ToString, m_ValueSystemKey.ToString)
        End If
    End Function

#Region "Membervariablen"
    ''' <summary>
    ''' Every field below is written by ToArray under a fixed property ID from 0 to 19. A new field
    ''' needs a new ID so that data written earlier still loads.
    ''' </summary>
    Private m_ID As Integer
    Private m_Position As Point
    Private m_Type As InputButtonType
    Private m_Value As String
    Private m_ValueOnShift As String
    Private m_ValueSystemKey As SystemKey
    Private m_Size As Size

    Private m_Touchable As Boolean
    Private m_Navigatable As Boolean
    Private m_NextButton As Integer
    Private m_PrevButton As Integer
    Private m_UpButton As Integer
    Private m_DownButton As Integer
    Private m_AlphaBlend As Integer
    Private m_Virtual As Boolean
    Private m_RenderText As Boolean
    Private m_Text As String
    Private m_TextOnShift As String


#End Region


#Region "Eigenschaften"

    ''' <summary>
    ''' Die eindeutige Identifikationsnummer des Tastendefinition innerhalb der Skindefinitionsdatei
    ''' </summary>
    Public ReadOnly Property [ID]() As Integer
        Get
            Return m_ID
        End Get
    End Property

    ''' <summary>
    ''' Gibt die Position der Taste an
    ''' </summary>
    <System.ComponentModel.DefaultValue(GetType(Point), "0,0")> _
    Public Property Position() As Point
        Get
            Return m_Position
        End Get
        Set(ByVal Value As Point)
            m_Position = Value
        End Set
    End Property

    ''' <summary>
    ''' Gibt die Größe der Taste an
    ''' </summary>
    <System.ComponentModel.DefaultValue(GetType(Size), "24,24")> _
    Public Property Size() As Size
        Get
            Return m_Size
        End Get
        Set(ByVal Value As Size)
            m_Size = Value
        End Set
    End Property


    ''' <summary>
    ''' Hidden from the property grid, but still saved and loaded as property 15.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.DefaultValue(100)> _
    Public Property [AlphaBlend]() As Integer
        Get
            Return m_AlphaBlend
        End Get
        Set(ByVal Value As Integer)
            ' Only the upper bound is clamped. Values below 0 are stored as given.
            If Value > 100 Then Value = 100
            m_AlphaBlend = Value
        End Set
    End Property

    ''' <summary>
    ''' Gibt an, ob der Text gerendert werden soll.
    ''' </summary>
    <System.ComponentModel.DefaultValue(True)> _
    Public Property [RenderText]() As Boolean
        Get
            Return m_RenderText
        End Get
        Set(ByVal Value As Boolean)
            m_RenderText = Value
        End Set
    End Property

    ''' <summary>
    ''' Gibt den anzuzeigenden Text an. Wenn leer, so wird der Text in der Value-Eigenschaft angezeigt und bei KeyUp gesendet.
    ''' </summary>
    <System.ComponentModel.DefaultValue("")> _
    Public Property [Text]() As String
        Get
            Return m_Text
        End Get
        Set(ByVal Value As String)
            m_Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Gibt den anzuzeigenden Text an, wenn Shift gedrückt wird. Wenn leer, so wird der Text in der ValueOnShift-Eigenschaft angezeigt und bei KeyUp gesendet.
    ''' </summary>
    <System.ComponentModel.DefaultValue("")> _
    Public Property [TextOnShift]() As String
        Get
            Return m_TextOnShift
        End Get
        Set(ByVal Value As String)
            m_TextOnShift = Value
        End Set
    End Property

    ''' <summary>
    ''' Gibt an, ob die Taste zur Texteingabe verwendet wird.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Property [Virtual]() As Boolean
        Get
            Return m_Virtual
        End Get
        Set(ByVal Value As Boolean)
            m_Virtual = Value
        End Set
    End Property

    ''' <summary>
    ''' Gibt an, ob die Taste durch Joystick/Pfeiltasten ausgelöst werden kann/fokussiert werden kann.
    ''' </summary>
    <System.ComponentModel.DefaultValue(True)> _
    Public Property [Touchable]() As Boolean
        Get
            Return m_Touchable
        End Get
        Set(ByVal Value As Boolean)
            m_Touchable = Value
        End Set
    End Property

    ''' <summary>
    ''' Gibt an, ob bei Pfeiltasten die Taste auch fokussiert werden kann.
    ''' </summary>
    <System.ComponentModel.DefaultValue(True)> _
    Public Property [Navigatable]() As Boolean
        Get
            Return m_Navigatable
        End Get
        Set(ByVal Value As Boolean)
            m_Navigatable = Value
        End Set
    End Property


    ''' <summary>
    ''' Der Typ der Tastendefinition.
    ''' </summary>
    <System.ComponentModel.DefaultValue(GetType(InputButtonType), "CharKey")> _
    Public Property [Type]() As InputButtonType
        Get
            Return m_Type
        End Get
        Set(ByVal Value As InputButtonType)
            m_Type = Value
        End Set
    End Property

    ''' <summary>
    ''' Der Wert der Tastendefinition.
    ''' </summary>
    <System.ComponentModel.DefaultValue("")> _
    Public Property [Value]() As String
        Get
            Return m_Value
        End Get
        Set(ByVal Value As String)
            m_Value = Value
        End Set
    End Property

    ''' <summary>
    ''' Der Wert der Tastendefinition bei gehaltener Shift-Taste.
    ''' </summary>
    <System.ComponentModel.DefaultValue("")> _
    Public Property [ValueOnShift]() As String
        Get
            Return m_ValueOnShift
        End Get
        Set(ByVal Value As String)
            m_ValueOnShift = Value
        End Set
    End Property


    ''' <summary>
    ''' Der Sonderzeichenwert der Tastendefinition.
    ''' </summary>
    <System.ComponentModel.DefaultValue(GetType(SystemKey), "VK_RETURN")> _
    Public Property [ValueSystemKey]() As SystemKey
        Get
            Return m_ValueSystemKey
        End Get
        Set(ByVal Value As SystemKey)
            m_ValueSystemKey = Value
        End Set
    End Property


    ''' <summary>
    ''' Die Tasten-ID des Nachfolgers in Browsermode
    ''' </summary>
    <System.ComponentModel.DefaultValue(-1)> _
    Public Property [NextButton]() As Integer
        Get
            Return m_NextButton
        End Get
        Set(ByVal Value As Integer)
            ' -1 means "no neighbour". Anything lower is normalised to -1, so the sentinel has
            ' exactly one value. Values of 0 or more are taken as given and are not checked
            ' against existing button IDs.
            If Value < -1 Then Value = -1
            m_NextButton = Value
        End Set
    End Property


    ''' <summary>
    ''' Die Tasten-ID des Vorgängers in Browsermode
    ''' </summary>
    <System.ComponentModel.DefaultValue(-1)> _
    Public Property [PrevButton]() As Integer
        Get
            Return m_PrevButton
        End Get
        Set(ByVal Value As Integer)
            If Value < -1 Then Value = -1
            m_PrevButton = Value
        End Set
    End Property


    ''' <summary>
    ''' Die Tasten-ID der oberen Taste in Browsermode
    ''' </summary>
    <System.ComponentModel.DefaultValue(-1)> _
    Public Property [UpButton]() As Integer
        Get
            Return m_UpButton
        End Get
        Set(ByVal Value As Integer)
            If Value < -1 Then Value = -1
            m_UpButton = Value
        End Set
    End Property


    ''' <summary>
    ''' Die Tasten-ID der unteren Taste in Browsermode
    ''' </summary>
    <System.ComponentModel.DefaultValue(-1)> _
    Public Property [DownButton]() As Integer
        Get
            Return m_DownButton
        End Get
        Set(ByVal Value As Integer)
            If Value < -1 Then Value = -1
            m_DownButton = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Gibt einen individuellen ID-Wert zurück.
    ''' </summary>
    Private Shared Function GetID() As Integer
        ' Because the counter is shared, the first call returns 1 and later calls return 2, 3, …
        ' across all instances.
        m_IDCNT = m_IDCNT + 1
        Return m_IDCNT
    End Function


    ''' <summary>
    ''' Gibt die Bytes eines TastenObjekts zurück.
    ''' </summary>
    Public Function ToArray() As Byte()
        ' Unicode must match the encoding FromArray uses for its reader.
        Dim ms As New System.IO.MemoryStream
        Dim wr As New System.IO.BinaryWriter(ms, System.Text.Encoding.Unicode)

        ' Each record is a property ID followed by its value. These IDs are the contract with
        ' FromArray, so renumbering one breaks loading of stored keys. Booleans and the type are
        ' written as one byte, and the system key as an Int32.
        SkinIOHelper.WriteProperty(0, m_ID, wr)
        SkinIOHelper.WriteProperty(1, m_Position.X, wr)
        SkinIOHelper.WriteProperty(2, m_Position.Y, wr)
        SkinIOHelper.WriteProperty(3, Convert.ToByte(m_Type), wr)
        SkinIOHelper.WriteProperty(4, SkinIOHelper.StringToArray(m_Value), wr)
        SkinIOHelper.WriteProperty(5, SkinIOHelper.StringToArray(m_ValueOnShift), wr)
        SkinIOHelper.WriteProperty(6, Convert.ToInt32(m_ValueSystemKey), wr)
        SkinIOHelper.WriteProperty(7, m_Size.Width, wr)
        SkinIOHelper.WriteProperty(8, m_Size.Height, wr)
        SkinIOHelper.WriteProperty(9, Convert.ToByte(m_Touchable), wr)
        SkinIOHelper.WriteProperty(10, Convert.ToByte(m_Navigatable), wr)
        SkinIOHelper.WriteProperty(11, m_NextButton, wr)
        SkinIOHelper.WriteProperty(12, m_PrevButton, wr)
        SkinIOHelper.WriteProperty(13, m_UpButton, wr)
        SkinIOHelper.WriteProperty(14, m_DownButton, wr)
        SkinIOHelper.WriteProperty(15, m_AlphaBlend, wr)
        SkinIOHelper.WriteProperty(16, Convert.ToByte(m_Virtual), wr)
        SkinIOHelper.WriteProperty(17, Convert.ToByte(m_RenderText), wr)
        SkinIOHelper.WriteProperty(18, SkinIOHelper.StringToArray(m_Text), wr)
        SkinIOHelper.WriteProperty(19, SkinIOHelper.StringToArray(m_TextOnShift), wr)
        ' Closing the writer flushes it. MemoryStream.ToArray still returns the contents after the
        ' stream is closed.
        wr.Close()
        Return ms.ToArray
    End Function

    ''' <summary>
    ''' Füllt das TastenObjekt basierend auf einem Bytearray.
    ''' </summary>
    ''' <param name="arr">Das Bytearray</param>
    Public Sub FromArray(ByVal arr() As Byte)
        Dim propID As Byte
        Dim val As Object = Nothing
        Dim ms As New System.IO.MemoryStream
        ms.Write(arr, 0, arr.Length)
        ms.Seek(0, System.IO.SeekOrigin.Begin)
        Dim rd As New System.IO.BinaryReader(ms, System.Text.Encoding.Unicode)
        ' Records are read until the stream is exhausted. An ID with no matching Case is skipped.
        ' A field whose ID is missing keeps its current value, because the object is not reset
        ' first.
        Do Until ms.Position >= ms.Length
            SkinIOHelper.ReadProperty(propID, val, rd)
            Select Case propID
                Case 0
                    ' val is an Object and is implicitly converted to each field's type, which
                    ' relies on Option Strict being off.
                    m_ID = val
                Case 1
                    m_Position.X = val
                Case 2
                    m_Position.Y = val
                Case 3
                    m_Type = val
                Case 4
                    ' Strings arrive as byte arrays and are decoded with StringFromArray, the
                    ' counterpart of StringToArray in ToArray.
                    m_Value = SkinIOHelper.StringFromArray(val)
                Case 5
                    m_ValueOnShift = SkinIOHelper.StringFromArray(val)
                Case 6
                    m_ValueSystemKey = val
                Case 7
                    m_Size.Width = val
                Case 8
                    m_Size.Height = val
                Case 9
                    m_Touchable = val
                Case 10
                    m_Navigatable = val
                Case 11
                    m_NextButton = val
                Case 12
                    m_PrevButton = val
                Case 13
                    m_UpButton = val
                Case 14
                    m_DownButton = val
                Case 15
                    m_AlphaBlend = val
                Case 16
                    m_Virtual = val
                Case 17
                    m_RenderText = val
                Case 18
                    m_Text = SkinIOHelper.StringFromArray(val)
                Case 19
                    m_TextOnShift = SkinIOHelper.StringFromArray(val)
            End Select
        Loop
        ' Closing the reader also closes the underlying memory stream.
        rd.Close()
    End Sub


    ''' <summary>
    ''' Geräteunabhängige Tasten. Ist auch ein Art Modifikator (Shift, Ctrl, etc.)
    ''' </summary>
    Public Enum InputButtonType
        ''' <summary>
        ''' Eine "Geräte-Taste". Diese kann eine Texteingabetaste sein, muss es aber nicht.
        ''' </summary>
        SystemKey = 0

        ''' <summary>
        ''' Eine Standard-Textverarbeitungs-Preset. Diese Tasten dienen ausschließlich zur Texteingabe in einer Textbox.
        ''' </summary>
        CharKey = 1
    End Enum

    ''' <summary>
    ''' Sonderzeichentasten. Entsprechen jeweils einer virtuellen Taste des allgemeinen Virtual Key Codings von WinAPI
    ''' </summary>
    Public Enum SystemKey
        ''' <summary>
        ''' ToArray stores these values as Int32. Changing a value changes which key previously
        ''' saved data loads as.
        ''' </summary>
        VK_CAPITAL = 20 ' caps-lock
        VK_RETURN = 13 ' return
        VK_DELETE = 46 ' delete
        VK_TAB = 9 ' tab
        VK_UP = 38 ' cursor up
        VK_SHIFT = &H10 ' shift
        VK_BACK = 8 ' backspace
        VK_LEFT = &H25 ' cursor left
        VK_DOWN = &H28 ' cursor down
        VK_RIGHT = &H27 ' cursor right
        VK_CHANGELOCKSTATE = &H99 'Changes Lockstate.
    End Enum

End Class
