Imports System.Drawing.Design
Imports System.Windows.Forms.Design
Imports System.ComponentModel.Design
Imports System.ComponentModel

''' <summary>
''' Konvertiert eine Buttonliste von/zu einem String.
''' </summary>
Friend Class InputButtonCollectionConverter
    Inherits System.ComponentModel.ExpandableObjectConverter

    ''' <summary>
    ''' Resourcemanager für lokalisierte Strings
    ''' </summary>
    Private Shared rm As New System.Resources.ResourceManager(GetType(InputButtonCollectionConverter))

    ''' <summary>
    ''' Konvertiert eine SkinTastendefinitionskollektion in einen String-Wert
    ''' </summary>
    Public Overrides Function ConvertTo(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal culture As System.Globalization.CultureInfo, ByVal value As Object, ByVal destType As System.Type) As Object
        ' A collection displays as one fixed localized label rather than a list of its keys. The
        ' individual keys are shown when the row is expanded. Only the exact type matches;
        ' subclasses fall through to the base converter.
        If destType.Equals(GetType(String)) AndAlso value.GetType.Equals(GetType(InputButtonCollection)) Then
            Return rm.GetString("ButtonDataString")
        Else
            Return MyBase.ConvertTo(context, culture, value, destType)
        End If
    End Function


End Class
