' Holds four resource strings for one property: the keys for its display name, description and
' category, and the resource table base name. GlobalizedPropertyDescriptor reads these strings to
' look up localized text. The constructor sets only Name. Because of the AttributeUsage settings,
' a property carries at most one instance, and derived classes inherit it from overridden
' properties.
Option Strict On

Namespace GlobalizedPropertyGrid

''' <summary>
''' 指定组件类属性的显示名称、说明和类别。
''' </summary>
<AttributeUsageAttribute(AttributeTargets.Property, AllowMultiple:=False, Inherited:=True)> _
Public Class GlobalizedPropertyAttribute
    Inherits Attribute

    ''' <summary>
    ''' 初始化属性的名称。
    ''' </summary>
    ''' <param name="name">新属性的名称。</param>
    Public Sub New(ByVal name As String)
        ' The constructor argument is a resource key, not the text shown to the user.
        resourceName = name
    End Sub

    ''' <summary>
    ''' 设置该属性的名称。
    ''' </summary>
    ''' <value>设置新属性值的名称。</value>
    Public Property Name() As String
        Get
            Return resourceName
        End Get
        Set(ByVal value As String)
            resourceName = value
        End Set
    End Property

    ''' <summary>
    ''' An empty key makes the descriptor fall back to the property's base display name.
    ''' </summary>
    Private resourceName As String = ""

    ''' <summary>
    ''' 设置该属性的描述。
    ''' </summary>
    ''' <value>新属性值的描述。</value>
    Public Property Description() As String
        Get
            Return resourceDescription
        End Get
        Set(ByVal value As String)
            resourceDescription = value
        End Set

    End Property

    Private resourceDescription As String = ""

    ''' <summary>
    ''' 设置该属性的类别。
    ''' </summary>
    ''' <value>新属性值的类别。</value>
    Public Property Category() As String
        Get
            Return resourceCategory
        End Get
        Set(ByVal value As String)
            resourceCategory = value
        End Set
    End Property

    Private resourceCategory As String = ""

    ' PropertyGrid资源表名
    Public Property Table() As String
        Get
            Return resourceTable
        End Get
        Set(ByVal value As String)
            resourceTable = value
        End Set
    End Property
    ''' <summary>
    ''' When this is left empty, the descriptor uses the component type's namespace plus "." plus
    ''' its type name as the resource base name.
    ''' </summary>
    Private resourceTable As String = ""

End Class

End Namespace
