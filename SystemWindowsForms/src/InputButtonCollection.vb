''' <summary>
''' Eine Liste von Tastendefintionen
''' </summary>
Public Class InputButtonCollection
    Inherits System.Collections.CollectionBase
    Implements System.ComponentModel.ICustomTypeDescriptor

    ''' <summary>
    ''' Fügt der Liste einen Button hinzu
    ''' </summary>
    ''' <param name="btn">Das hinzuzufügende Element</param>
    Public Sub Add(ByVal btn As InputButton)
        ' Appends at the end through CollectionBase's list, so a button keeps the index it gets
        ' here until an earlier item is removed; adding the same button twice is not checked.
        MyBase.List.Add(btn)
    End Sub

    ''' <summary>
    ''' Entfernt ein Element aus der Liste
    ''' </summary>
    ''' <param name="btn">Zu entfernendes Element</param>
    Public Sub Remove(ByVal btn As InputButton)
        ' Removing shifts every later button down one index, so an index held from before now
        ' points at a different button or past the end.
        MyBase.List.Remove(btn)
    End Sub

    ''' <summary>
    ''' Gibt ein Element an Stelle index zurück.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As InputButton
        Get
            ' An index at or past Count does not throw: with three buttons, index 3 returns a
            ' placeholder whose ToString gives the "RemovedButton" text; a negative index is not
            ' caught here.
            If (index >= List.Count) Then
                ' The placeholder is never added to the list, and its dummy constructor skips
                ' GetID, so the shared ID counter does not advance.
                Return New InputButton(True)
            End If
            Return DirectCast(MyBase.List.Item(index), InputButton)
        End Get
    End Property
#Region "ICustomTypeDescriptor-Implementierung"
    ''' <summary>
    ''' Passing True to TypeDescriptor here and in the members below reports the class's ordinary
    ''' metadata without calling back into this ICustomTypeDescriptor, which would otherwise
    ''' recurse.
    ''' </summary>
    Public Function GetAttributes() As System.ComponentModel.AttributeCollection Implements System.ComponentModel.ICustomTypeDescriptor.GetAttributes
        Return System.ComponentModel.TypeDescriptor.GetAttributes(Me, True)
    End Function
    Public Function GetClassName() As String Implements System.ComponentModel.ICustomTypeDescriptor.GetClassName
        Return System.ComponentModel.TypeDescriptor.GetClassName(Me, True)
    End Function
    Public Function GetComponentName() As String Implements System.ComponentModel.ICustomTypeDescriptor.GetComponentName
        Return System.ComponentModel.TypeDescriptor.GetComponentName(Me, True)
    End Function
    Public Function GetConverter() As System.ComponentModel.TypeConverter Implements System.ComponentModel.ICustomTypeDescriptor.GetConverter
        Return System.ComponentModel.TypeDescriptor.GetConverter(Me, True)
    End Function
    Public Function GetDefaultEvent() As System.ComponentModel.EventDescriptor Implements System.ComponentModel.ICustomTypeDescriptor.GetDefaultEvent
        Return System.ComponentModel.TypeDescriptor.GetDefaultEvent(Me, True)
    End Function
    Public Function GetDefaultProperty() As System.ComponentModel.PropertyDescriptor Implements System.ComponentModel.ICustomTypeDescriptor.GetDefaultProperty
        Return System.ComponentModel.TypeDescriptor.GetDefaultProperty(Me, True)
    End Function
    Public Function GetEditor(ByVal editorBaseType As System.Type) As Object Implements System.ComponentModel.ICustomTypeDescriptor.GetEditor
        Return System.ComponentModel.TypeDescriptor.GetEditor(Me, editorBaseType, True)
    End Function
    Public Function GetEvents() As System.ComponentModel.EventDescriptorCollection Implements System.ComponentModel.ICustomTypeDescriptor.GetEvents
        Return System.ComponentModel.TypeDescriptor.GetEvents(Me, True)
    End Function
    Public Function GetEvents(ByVal attributes() As System.Attribute) As System.ComponentModel.EventDescriptorCollection Implements System.ComponentModel.ICustomTypeDescriptor.GetEvents
        Return System.ComponentModel.TypeDescriptor.GetEvents(Me, attributes, True)
    End Function
    Public Function GetProperties() As System.ComponentModel.PropertyDescriptorCollection Implements System.ComponentModel.ICustomTypeDescriptor.GetProperties
        ' The attribute filter plays no part, so both overloads return the same per-button list.
        Return GetProperties(Nothing)
    End Function
    Public Function GetProperties(ByVal attributes() As System.Attribute) As System.ComponentModel.PropertyDescriptorCollection Implements System.ComponentModel.ICustomTypeDescriptor.GetProperties
        ' The class's own properties are left out; a property grid sees only the entries built
        ' below.
        Dim pdc As New System.ComponentModel.PropertyDescriptorCollection(Nothing)
        Dim i As Integer = 0

        ' One descriptor per button, keyed by its index at the time of the call, so an empty list
        ' yields an empty collection and the set is rebuilt on each call.
        For i = 0 To List.Count - 1
            Dim cpd As New InputButtonCollectionPropertyDescriptor(Me, i)
            pdc.Add(cpd)
        Next

        Return pdc
    End Function
    ''' <summary>
    ''' Every descriptor reads through this collection, so the collection itself is the owner for
    ''' all of them.
    ''' </summary>
    Public Function GetPropertyOwner(ByVal pd As System.ComponentModel.PropertyDescriptor) As Object Implements System.ComponentModel.ICustomTypeDescriptor.GetPropertyOwner
        Return Me
    End Function
#End Region
End Class
