Imports System.ComponentModel

Namespace GlobalizedPropertyGrid

''' <summary>
''' Base class of objects shown in a PropertyGrid. Each of the object's own properties is wrapped
''' in a GlobalizedPropertyDescriptor, so the grid shows the name, category and description from
''' the type's resource table. Passing True makes TypeDescriptor skip this class's own
''' ICustomTypeDescriptor members, which avoids recursing back into them.
''' </summary>
Public Class GlobalizedObject
    Implements ICustomTypeDescriptor

    Public Function GetAttributes() As AttributeCollection Implements ICustomTypeDescriptor.GetAttributes
        Return TypeDescriptor.GetAttributes(Me, True)
    End Function
    Public Function GetClassName() As String Implements ICustomTypeDescriptor.GetClassName
        Return TypeDescriptor.GetClassName(Me, True)
    End Function
    Public Function GetComponentName() As String Implements ICustomTypeDescriptor.GetComponentName
        Return TypeDescriptor.GetComponentName(Me, True)
    End Function
    Public Function GetConverter() As TypeConverter Implements ICustomTypeDescriptor.GetConverter
        Return TypeDescriptor.GetConverter(Me, True)
    End Function
    Public Function GetDefaultEvent() As EventDescriptor Implements ICustomTypeDescriptor.GetDefaultEvent
        Return TypeDescriptor.GetDefaultEvent(Me, True)
    End Function
    Public Function GetDefaultProperty() As PropertyDescriptor Implements ICustomTypeDescriptor.GetDefaultProperty
        Return TypeDescriptor.GetDefaultProperty(Me, True)
    End Function
    Public Function GetEditor(ByVal editorBaseType As System.Type) As Object Implements ICustomTypeDescriptor.GetEditor
        Return TypeDescriptor.GetEditor(Me, editorBaseType, True)
    End Function
    Public Function GetEvents() As EventDescriptorCollection Implements ICustomTypeDescriptor.GetEvents
        Return TypeDescriptor.GetEvents(Me, True)
    End Function
    Public Function GetEvents(ByVal attributes() As System.Attribute) As EventDescriptorCollection Implements ICustomTypeDescriptor.GetEvents
        Return TypeDescriptor.GetEvents(Me, attributes, True)
    End Function
    Public Function GetProperties() As PropertyDescriptorCollection Implements ICustomTypeDescriptor.GetProperties
        Return GetProperties(Nothing)
    End Function
    ''' <summary>
    ''' The attributes filter the wrapped properties as TypeDescriptor does, e.g. the grid's
    ''' Browsable(True) leaves out AlphaBlend.
    ''' </summary>
    Public Function GetProperties(ByVal attributes() As System.Attribute) As PropertyDescriptorCollection Implements ICustomTypeDescriptor.GetProperties
        Dim globalizedProps As New PropertyDescriptorCollection(Nothing)
        For Each baseProp As PropertyDescriptor In TypeDescriptor.GetProperties(Me, attributes, True)
            globalizedProps.Add(New GlobalizedPropertyDescriptor(baseProp))
        Next
        Return globalizedProps
    End Function
    Public Function GetPropertyOwner(ByVal pd As PropertyDescriptor) As Object Implements ICustomTypeDescriptor.GetPropertyOwner
        Return Me
    End Function

End Class

End Namespace
