''' <summary>
''' Describes the key at one index of an InputButtonCollection, so a PropertyGrid shows each key
''' as a row of its own, displayed and expanded through InputButtonConverter.
''' </summary>
Public Class InputButtonCollectionPropertyDescriptor
    Inherits System.ComponentModel.PropertyDescriptor

    Private m_Collection As InputButtonCollection
    Private m_Index As Integer

    Public Sub New(ByVal coll As InputButtonCollection, ByVal idx As Integer)
        MyBase.New("#" & idx.ToString, Nothing)
        m_Collection = coll
        m_Index = idx
    End Sub

    ''' <summary>
    ''' Read through the collection's Item, so a row left over for a removed key shows the
    ''' placeholder.
    ''' </summary>
    Public Overrides Function GetValue(ByVal component As Object) As Object
        Return m_Collection(m_Index)
    End Function

    Public Overrides Sub SetValue(ByVal component As Object, ByVal value As Object)
    End Sub

    Public Overrides Function CanResetValue(ByVal component As Object) As Boolean
        Return False
    End Function

    Public Overrides Sub ResetValue(ByVal component As Object)
    End Sub

    Public Overrides Function ShouldSerializeValue(ByVal component As Object) As Boolean
        Return True
    End Function

    Public Overrides ReadOnly Property ComponentType() As System.Type
        Get
            Return m_Collection.GetType
        End Get
    End Property

    ''' <summary>
    ''' The key itself is not replaced from the grid; its own properties are edited when the row
    ''' is expanded.
    ''' </summary>
    Public Overrides ReadOnly Property IsReadOnly() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property PropertyType() As System.Type
        Get
            Return GetType(InputButton)
        End Get
    End Property

End Class
