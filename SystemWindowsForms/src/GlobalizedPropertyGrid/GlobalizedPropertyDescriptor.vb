' Wraps an existing PropertyDescriptor and forwards every value and metadata member to it, except
' DisplayName, Description and Category. Those three are replaced with strings from a
' ResourceManager. Each of the three getters scans the wrapped descriptor's attributes for a
' GlobalizedPropertyAttribute to get the table and key. Missing parts fall back to a table named
' after the component type and to a key built from the base display name. The lookup is redone on
' every read, and the result is stored in a per-property field before it is returned.
Imports System.ComponentModel

Namespace GlobalizedPropertyGrid

Public Class GlobalizedPropertyDescriptor
    Inherits System.ComponentModel.PropertyDescriptor

    ''' <summary>
    ''' Holds the wrapped descriptor that every forwarded member and every fallback uses.
    ''' </summary>
    Private basePropertyDescriptor As PropertyDescriptor
    Public Sub New(ByVal basePropertyDescriptor As PropertyDescriptor)
        ' Passing the base descriptor to MyBase.New gives this wrapper the same name and attribute
        ' set.
        MyBase.New(basePropertyDescriptor)
        Me.basePropertyDescriptor = basePropertyDescriptor
    End Sub

    Public Overrides Function CanResetValue(ByVal component As Object) As Boolean
        Return basePropertyDescriptor.CanResetValue(component)
    End Function

    Public Overrides ReadOnly Property ComponentType() As System.Type
        Get
            Return basePropertyDescriptor.ComponentType
        End Get
    End Property

    ''' <summary>
    ''' Holds the most recent DisplayName result, overwritten on each read.
    ''' </summary>
    Private localizedName As String = ""

    ''' <summary>
    ''' Gets the name that can be displayed in a window like a Properties window.
    ''' </summary>
    Public Overrides ReadOnly Property DisplayName() As String
        Get
            Dim attributeTable As String = ""
            Dim attributeName As String = ""
            For Each currentAttribute As Attribute In basePropertyDescriptor.Attributes
                ' The match is on the exact type, so an attribute class derived from
                ' GlobalizedPropertyAttribute would not be picked up here.
                If currentAttribute.GetType().Equals(GetType(GlobalizedPropertyAttribute)) Then
                    attributeName = (CType(currentAttribute, GlobalizedPropertyAttribute)).Name
                    attributeTable = (CType(currentAttribute, GlobalizedPropertyAttribute)).Table
                End If
            Next
            If (attributeTable.Length = 0) Then
                ' For example, a component type MyApp.Settings gives the base name
                ' "MyApp.Settings", which is resolved in that type's assembly.
                attributeTable = basePropertyDescriptor.ComponentType.Namespace + _
                                 "." + basePropertyDescriptor.ComponentType.Name
            End If
            If (attributeName.Length = 0) Then
                attributeName = basePropertyDescriptor.DisplayName
            End If
            ' A Static local in an instance member exists once per descriptor instance. It is
            ' created with the table computed on the first read and reused on all later reads.
            Static resourceManager As System.Resources.ResourceManager = _
                   New System.Resources.ResourceManager(attributeTable, _
                                          basePropertyDescriptor.ComponentType.Assembly)
            ' If no resource set exists for the table, ResourceManager.GetString throws
            ' MissingManifestResourceException instead of returning Nothing.
            Dim localizedName As String = resourceManager.GetString(attributeName)
            If Not (localizedName Is Nothing) Then
                Me.localizedName = localizedName
            Else
                ' If the key is missing, the unlocalized base display name is shown, so the grid
                ' never shows a blank name.
                Me.localizedName = basePropertyDescriptor.DisplayName
            End If
            Return Me.localizedName
        End Get
    End Property

    Private localizedDescription As String = ""
    Public Overrides ReadOnly Property Description() As String
        Get
            Dim attributeTable As String = ""
            Dim attributeDescription As String = ""
            For Each currentAttribute As Attribute In basePropertyDescriptor.Attributes
                If currentAttribute.GetType.Equals(GetType(GlobalizedPropertyAttribute)) Then
                    attributeDescription = (CType(currentAttribute, GlobalizedPropertyAttribute)).Description
                    attributeTable = (CType(currentAttribute, GlobalizedPropertyAttribute)).Table
                End If
            Next
            If (attributeTable.Length = 0) Then
                attributeTable = basePropertyDescriptor.ComponentType.Namespace + _
                                 "." + basePropertyDescriptor.ComponentType.Name
            End If
            If (attributeDescription.Length = 0) Then
                ' If no key is given, it is derived from the base display name. For example, a
                ' property shown as "Width" is looked up under "WidthDescription".
                attributeDescription = basePropertyDescriptor.DisplayName + "Description"
            End If
            ' This manager is a separate Static from the one in DisplayName, so each getter builds
            ' its own ResourceManager on first use.
            Static resourceManager As System.Resources.ResourceManager = _
                   New System.Resources.ResourceManager(attributeTable, _
                                          basePropertyDescriptor.ComponentType.Assembly)
            Dim localizedDescription As String = resourceManager.GetString(attributeDescription)
            If Not (localizedDescription Is Nothing) Then
                Me.localizedDescription = localizedDescription
            Else
                ' Unlike DisplayName, a missing description becomes an empty string rather than
                ' the base descriptor's description.
                Me.localizedDescription = ""
            End If
            Return Me.localizedDescription
        End Get
    End Property

    Private localizedCategory As String = ""
    Public Overrides ReadOnly Property Category() As String
        Get
            Dim attributeTable As String = ""
            Dim attributeCategory As String = ""
            For Each currentAttribute As Attribute In basePropertyDescriptor.Attributes
                If currentAttribute.GetType.Equals(GetType(GlobalizedPropertyAttribute)) Then
                    attributeCategory = (CType(currentAttribute, GlobalizedPropertyAttribute)).Category
                    attributeTable = (CType(currentAttribute, GlobalizedPropertyAttribute)).Table
                End If
            Next
            If (attributeTable.Length = 0) Then
                attributeTable = basePropertyDescriptor.ComponentType.Namespace + _
                                 "." + basePropertyDescriptor.ComponentType.Name
            End If
            If (attributeCategory.Length = 0) Then
                ' For example, "Width" is looked up under the key "WidthCategory".
                attributeCategory = basePropertyDescriptor.DisplayName + "Category"
            End If
            Static resourceManager As System.Resources.ResourceManager = _
                   New System.Resources.ResourceManager(attributeTable, _
                                          basePropertyDescriptor.ComponentType.Assembly)
            Dim localizedCategory As String = resourceManager.GetString(attributeCategory)
            If Not (localizedCategory Is Nothing) Then
                Me.localizedCategory = localizedCategory
            Else
                ' A missing category likewise becomes an empty string rather than the base
                ' category.
                Me.localizedCategory = ""
            End If
            Return Me.localizedCategory
        End Get
    End Property

    ''' <summary>
    ''' Reads and writes go straight to the wrapped descriptor, so localization changes only the
    ''' labels the grid shows, never the values.
    ''' </summary>
    Public Overrides Function GetValue(ByVal component As Object) As Object
        Return basePropertyDescriptor.GetValue(component)
    End Function

    Public Overrides ReadOnly Property IsReadOnly() As Boolean
        Get
            Return basePropertyDescriptor.IsReadOnly
        End Get
    End Property

    ''' <summary>
    ''' Gets the name that can be used programmatically to refer to this PropertyDescriptor.
    ''' </summary>
    Public Overrides ReadOnly Property Name() As String
        Get
            Return basePropertyDescriptor.Name
        End Get
    End Property

    ''' <summary>
    ''' Gets the type of the property value.
    ''' </summary>
    Public Overrides ReadOnly Property PropertyType() As Type
        Get
            Return basePropertyDescriptor.PropertyType
        End Get
    End Property

    ''' <summary>
    ''' Resets the property value on the object specified.
    ''' </summary>
    Public Overrides Sub ResetValue(ByVal component As Object)
        basePropertyDescriptor.ResetValue(component)
    End Sub

    ''' <summary>
    ''' Serialization decisions are also delegated, so designers treat the wrapped property exactly
    ''' as before.
    ''' </summary>
    Public Overrides Function ShouldSerializeValue(ByVal component As Object) As Boolean
        Return basePropertyDescriptor.ShouldSerializeValue(component)
    End Function

    Public Overrides Sub SetValue(ByVal component As Object, ByVal value As Object)
        basePropertyDescriptor.SetValue(component, value)
    End Sub

End Class

End Namespace
