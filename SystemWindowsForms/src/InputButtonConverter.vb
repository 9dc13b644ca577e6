Imports System
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Globalization
Imports Microsoft.VisualBasic
''' <summary>
''' Konvertiert eine Tastendefinition in einen String.
''' </summary>
Class InputButtonConverter
    Inherits ExpandableObjectConverter


    ''' <summary>
    ''' Resourcemanager für lokalisierte Strings
    ''' </summary>
    Private Shared rm As New System.Resources.ResourceManager(GetType(InputButtonConverter))

    ''' <summary>
    ''' Konvertiert eine Tastendefinition in einen String.
    ''' </summary>
    Public Overrides Function ConvertTo(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal culture As System.Globalization.CultureInfo, ByVal value As Object, ByVal destType As System.Type) As Object
        ' Reuses InputButton.ToString, so grid text matches it, including the removed-button label
        ' for placeholders. The exact type check sends subclasses to the base converter.
        If destType.Equals(GetType(String)) AndAlso value.GetType.Equals(GetType(InputButton)) Then
            Return value.ToString
        Else
            Return MyBase.ConvertTo(context, culture, value, destType)
        End If
    End Function

End Class
