''' <summary>
''' Holds a title, a show flag and a number, with attributes that tell a property grid how to group,
''' describe and reset each one. Number and Denemeee share the single field _Number, so setting
''' either changes what the other reads. A new instance reads Number as 0 and Denemeee as the value
''' 0, which match their declared defaults.
''' </summary>
<System.ComponentModel.DefaultProperty("Title")> _
<System.ComponentModel.Description("Appliation Properties")> _
Public Class CButtonProperties

    Private _Title As String
    Private _Show As Boolean
    ''' <summary>
    ''' Shared storage for Number and Denemeee: setting Denemeee to Deneme.b stores 2, after which
    ''' Number reads 2.
    ''' </summary>
    Private _Number As Short

    Enum Deneme
        a = 1
        b = 2
    End Enum

    <System.ComponentModel.Category("Application"), _
    System.ComponentModel.Bindable(False), _
    System.ComponentModel.DefaultValue(""), _
    System.ComponentModel.Browsable(True), _
    System.ComponentModel.DesignOnly(False), _
    System.ComponentModel.ReadOnly(False), _
    System.ComponentModel.Description("Enter Title for the application")> _
    Public Property Title() As String
        Get
            Return _Title
        End Get
        Set(ByVal value As String)
            _Title = value
        End Set
    End Property

    <System.ComponentModel.Category("Application"), _
    System.ComponentModel.Bindable(False), _
    System.ComponentModel.DefaultValue(False), _
    System.ComponentModel.Browsable(True), _
    System.ComponentModel.DesignOnly(False), _
    System.ComponentModel.ReadOnly(False), _
    System.ComponentModel.Description("Show option")> _
    Public Property Show() As Boolean
        Get
            Return _Show
        End Get
        Set(ByVal value As Boolean)
            _Show = value
        End Set
    End Property

    <System.ComponentModel.Category("Application"), _
    System.ComponentModel.Bindable(False), _
    System.ComponentModel.DefaultValue(CShort(0)), _
    System.ComponentModel.Browsable(True), _
    System.ComponentModel.DesignOnly(False), _
    System.ComponentModel.ReadOnly(False), _
    System.ComponentModel.Description("Enter a number")> _
    Public Property Number() As Short
        Get
            Return _Number
        End Get
        Set(ByVal value As Short)
            _Number = value
        End Set
    End Property

    <System.ComponentModel.Category("Application"), _
    System.ComponentModel.Bindable(False), _
    System.ComponentModel.DefaultValue(GetType(Deneme), "0"), _
    System.ComponentModel.Browsable(True), _
    System.ComponentModel.DesignOnly(False), _
    System.ComponentModel.ReadOnly(False), _
    System.ComponentModel.Description("denemedir")> _
    Public Property Denemeee() As Deneme
        Get
            ' The cast does not check for a named member, so after Number = 5 this returns 5
            ' rather than a or b.
            Return CType(_Number, Deneme)
        End Get
        Set(ByVal value As Deneme)
            ' An enum value outside the Short range makes CShort throw an OverflowException, so
            ' _Number stays unchanged.
            _Number = CShort(value)
        End Set
    End Property

End Class
