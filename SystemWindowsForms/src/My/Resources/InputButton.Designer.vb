Option Strict On
Option Explicit On

Namespace My.Resources
    
    '''<summary>
    '''  一个强类型的资源类，用于查找本地化的字符串等。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class InputButton
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        Friend Sub New()
            MyBase.New()
        End Sub
        
        '''<summary>
        '''  返回此类使用的缓存的 ResourceManager 实例。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("System.Windows.Forms.InputButton", GetType(InputButton).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  使用此强类型资源类，为所有资源查找
        '''  重写当前线程的 CurrentUICulture 属性。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property AlphaBlend() As String
            Get
                Return ResourceManager.GetString("AlphaBlend", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property AlphaBlendCategory() As String
            Get
                Return ResourceManager.GetString("AlphaBlendCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property AlphaBlendDescription() As String
            Get
                Return ResourceManager.GetString("AlphaBlendDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property ButtonToString() As String
            Get
                Return ResourceManager.GetString("ButtonToString", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property DownButton() As String
            Get
                Return ResourceManager.GetString("DownButton", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property DownButtonCategory() As String
            Get
                Return ResourceManager.GetString("DownButtonCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property DownButtonDescription() As String
            Get
                Return ResourceManager.GetString("DownButtonDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property ID() As String
            Get
                Return ResourceManager.GetString("ID", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property IDCategory() As String
            Get
                Return ResourceManager.GetString("IDCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property IDDescription() As String
            Get
                Return ResourceManager.GetString("IDDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Navigatable() As String
            Get
                Return ResourceManager.GetString("Navigatable", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property NavigatableCategory() As String
            Get
                Return ResourceManager.GetString("NavigatableCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property NavigatableDescription() As String
            Get
                Return ResourceManager.GetString("NavigatableDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property NextButton() As String
            Get
                Return ResourceManager.GetString("NextButton", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property NextButtonCategory() As String
            Get
                Return ResourceManager.GetString("NextButtonCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property NextButtonDescription() As String
            Get
                Return ResourceManager.GetString("NextButtonDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Position() As String
            Get
                Return ResourceManager.GetString("Position", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property PositionCategory() As String
            Get
                Return ResourceManager.GetString("PositionCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property PositionDescription() As String
            Get
                Return ResourceManager.GetString("PositionDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property PrevButton() As String
            Get
                Return ResourceManager.GetString("PrevButton", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property PrevButtonCategory() As String
            Get
                Return ResourceManager.GetString("PrevButtonCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property PrevButtonDescription() As String
            Get
                Return ResourceManager.GetString("PrevButtonDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property RemovedButton() As String
            Get
                Return ResourceManager.GetString("RemovedButton", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property RenderText() As String
            Get
                Return ResourceManager.GetString("RenderText", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property RenderTextCategory() As String
            Get
                Return ResourceManager.GetString("RenderTextCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property RenderTextDescription() As String
            Get
                Return ResourceManager.GetString("RenderTextDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Size() As String
            Get
                Return ResourceManager.GetString("Size", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property SizeCategory() As String
            Get
                Return ResourceManager.GetString("SizeCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property SizeDescription() As String
            Get
                Return ResourceManager.GetString("SizeDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Text() As String
            Get
                Return ResourceManager.GetString("Text", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property TextCategory() As String
            Get
                Return ResourceManager.GetString("TextCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property TextDescription() As String
            Get
                Return ResourceManager.GetString("TextDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property TextOnShift() As String
            Get
                Return ResourceManager.GetString("TextOnShift", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property TextOnShiftCategory() As String
            Get
                Return ResourceManager.GetString("TextOnShiftCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property TextOnShiftDescription() As String
            Get
                Return ResourceManager.GetString("TextOnShiftDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Touchable() As String
            Get
                Return ResourceManager.GetString("Touchable", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property TouchableCategory() As String
            Get
                Return ResourceManager.GetString("TouchableCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property TouchableDescription() As String
            Get
                Return ResourceManager.GetString("TouchableDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Type() As String
            Get
                Return ResourceManager.GetString("Type", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property TypeCategory() As String
            Get
                Return ResourceManager.GetString("TypeCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property TypeDescription() As String
            Get
                Return ResourceManager.GetString("TypeDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property UpButton() As String
            Get
                Return ResourceManager.GetString("UpButton", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property UpButtonCategory() As String
            Get
                Return ResourceManager.GetString("UpButtonCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property UpButtonDescription() As String
            Get
                Return ResourceManager.GetString("UpButtonDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Value() As String
            Get
                Return ResourceManager.GetString("Value", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property ValueCategory() As String
            Get
                Return ResourceManager.GetString("ValueCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property ValueDescription() As String
            Get
                Return ResourceManager.GetString("ValueDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property ValueOnShift() As String
            Get
                Return ResourceManager.GetString("ValueOnShift", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property ValueOnShiftCategory() As String
            Get
                Return ResourceManager.GetString("ValueOnShiftCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property ValueOnShiftDescription() As String
            Get
                Return ResourceManager.GetString("ValueOnShiftDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property ValueSystemKey() As String
            Get
                Return ResourceManager.GetString("ValueSystemKey", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property ValueSystemKeyCategory() As String
            Get
                Return ResourceManager.GetString("ValueSystemKeyCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property ValueSystemKeyDescription() As String
            Get
                Return ResourceManager.GetString("ValueSystemKeyDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Virtual() As String
            Get
                Return ResourceManager.GetString("Virtual", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property VirtualCategory() As String
            Get
                Return ResourceManager.GetString("VirtualCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.String 类型的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property VirtualDescription() As String
            Get
                Return ResourceManager.GetString("VirtualDescription", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
