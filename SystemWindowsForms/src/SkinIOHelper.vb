' Static helpers that encode skin values as bytes and read or write them as self-describing
' records. Each record is a type byte (0 Byte, 1 Int32, 2 byte array), an id byte, then the value,
' and byte arrays are prefixed by their Int32 length. WriteProperty and ReadProperty must keep
' this field order identical.
Option Explicit On

Imports System.IO
Imports System.Text
Imports System.Drawing.Imaging

Public Class SkinIOHelper

    ''' <summary>
    ''' Re-encodes the bitmap as BMP, whatever format it was loaded from.
    ''' </summary>
    Public Shared Function ImageToArray(ByVal Image As Bitmap) As Byte()
        Dim MS As New MemoryStream
        Image.Save(MS, ImageFormat.Bmp)
        Return MS.ToArray
    End Function
    ''' <summary>
    ''' The stream is rewound and left open, because a Bitmap built from a stream reads from that
    ''' stream.
    ''' </summary>
    Public Shared Function ImageFromArray(ByVal arr() As Byte) As System.Drawing.Image
        Dim MS As New MemoryStream
        Dim DecImg As Bitmap

        MS.Write(arr, 0, arr.Length)


        MS.Seek(0, SeekOrigin.Begin)
        DecImg = New Bitmap(MS)
        Return DecImg
    End Function
    Public Shared Function StringToArray(ByVal str As String) As Byte()
        Return System.Text.Encoding.Unicode.GetBytes(str)
    End Function

    Public Shared Function StringFromArray(ByVal arr() As Byte) As String
        Return System.Text.Encoding.Unicode.GetString(arr)
    End Function

    ''' <summary>
    ''' The type byte comes from the runtime type of VALUE, and any other type, such as Int16 or
    ''' String, throws before anything is written. VALUE.length and Write(VALUE) are late-bound, so
    ''' Write picks the overload that matches the runtime type.
    ''' </summary>
    Public Shared Sub WriteProperty(ByVal ID As Byte, ByVal VALUE As Object, ByRef wStream As BinaryWriter)
        Dim ValueTypeID As Byte
        If VALUE.GetType.Equals(GetType(Byte)) Then
            ValueTypeID = 0
        ElseIf VALUE.GetType.Equals(GetType(Int32)) Then
            ValueTypeID = 1
        ElseIf VALUE.GetType.Equals(GetType(Byte())) Then
            ValueTypeID = 2
        Else
            Throw New Exception("Unsupported data type")
        End If
        wStream.Write(ValueTypeID)
        wStream.Write(ID)
        Select Case ValueTypeID
            Case 2
                wStream.Write(Convert.ToInt32(VALUE.length))
                wStream.Write(VALUE)
            Case Else
                wStream.Write(VALUE)
        End Select
    End Sub

    ''' <summary>
    ''' Clears both outputs, then reads the type byte and the id in the order WriteProperty wrote
    ''' them. An unknown type byte returns with VALUE as Nothing and consumes no payload.
    ''' </summary>
    Public Shared Sub ReadProperty(ByRef ID As Byte, ByRef VALUE As Object, ByRef rStream As BinaryReader)
        VALUE = Nothing
        ID = 0
        Dim ValueTypeID As Byte
        Dim Len As Int32
        ValueTypeID = rStream.ReadByte
        ID = rStream.ReadByte
        Select Case ValueTypeID

            Case 0
                VALUE = rStream.ReadByte
            Case 1
                VALUE = rStream.ReadInt32
            Case 2
                Len = rStream.ReadInt32
                ' Rejects a negative length, or one larger than the bytes left, before allocating
                ' anything; a length of 0 gives an empty array through Arr(-1).
                If Len < 0 OrElse (rStream.BaseStream.CanSeek AndAlso Len > rStream.BaseStream.Length - rStream.BaseStream.Position) Then
                    Throw New EndOfStreamException()
                End If
                Dim Arr(Len - 1) As Byte
                rStream.Read(Arr, 0, Len)
                VALUE = Arr
        End Select
    End Sub
End Class
