Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class InputSkin
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        Friend Sub New()
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("System.Windows.Forms.InputSkin", GetType(InputSkin).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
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
        '''  Looks up a localized string similar to Author.
        '''</summary>
        Friend Shared ReadOnly Property Author() As String
            Get
                Return ResourceManager.GetString("Author", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to General.
        '''</summary>
        Friend Shared ReadOnly Property AuthorCategory() As String
            Get
                Return ResourceManager.GetString("AuthorCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The author of the current skinfile..
        '''</summary>
        Friend Shared ReadOnly Property AuthorDescription() As String
            Get
                Return ResourceManager.GetString("AuthorDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Background.
        '''</summary>
        Friend Shared ReadOnly Property Background() As String
            Get
                Return ResourceManager.GetString("Background", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Background.
        '''</summary>
        Friend Shared ReadOnly Property BackgroundCategory() As String
            Get
                Return ResourceManager.GetString("BackgroundCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Background color.
        '''</summary>
        Friend Shared ReadOnly Property BackgroundColor() As String
            Get
                Return ResourceManager.GetString("BackgroundColor", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Background.
        '''</summary>
        Friend Shared ReadOnly Property BackgroundColorCategory() As String
            Get
                Return ResourceManager.GetString("BackgroundColorCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The color of the inputpanels background..
        '''</summary>
        Friend Shared ReadOnly Property BackgroundColorDescription() As String
            Get
                Return ResourceManager.GetString("BackgroundColorDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The background of the inputpanel, stretched to the controls bounds..
        '''</summary>
        Friend Shared ReadOnly Property BackgroundDescription() As String
            Get
                Return ResourceManager.GetString("BackgroundDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Button color.
        '''</summary>
        Friend Shared ReadOnly Property ButtonColor() As String
            Get
                Return ResourceManager.GetString("ButtonColor", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Background.
        '''</summary>
        Friend Shared ReadOnly Property ButtonColorCategory() As String
            Get
                Return ResourceManager.GetString("ButtonColorCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The color of non-themed buttons..
        '''</summary>
        Friend Shared ReadOnly Property ButtonColorDescription() As String
            Get
                Return ResourceManager.GetString("ButtonColorDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Button image.
        '''</summary>
        Friend Shared ReadOnly Property ButtonImage() As String
            Get
                Return ResourceManager.GetString("ButtonImage", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Buttons.
        '''</summary>
        Friend Shared ReadOnly Property ButtonImageCategory() As String
            Get
                Return ResourceManager.GetString("ButtonImageCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The image beneath all keys of the input panel without own image definitions..
        '''</summary>
        Friend Shared ReadOnly Property ButtonImageDescription() As String
            Get
                Return ResourceManager.GetString("ButtonImageDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Button image is transparent.
        '''</summary>
        Friend Shared ReadOnly Property ButtonImageTransparent() As String
            Get
                Return ResourceManager.GetString("ButtonImageTransparent", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Buttons.
        '''</summary>
        Friend Shared ReadOnly Property ButtonImageTransparentCategory() As String
            Get
                Return ResourceManager.GetString("ButtonImageTransparentCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Determines wether Buttonimt is transparent or the Buttoncolor shines through..
        '''</summary>
        Friend Shared ReadOnly Property ButtonImageTransparentDecription() As String
            Get
                Return ResourceManager.GetString("ButtonImageTransparentDecription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Buttons.
        '''</summary>
        Friend Shared ReadOnly Property Buttons() As String
            Get
                Return ResourceManager.GetString("Buttons", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Buttons.
        '''</summary>
        Friend Shared ReadOnly Property ButtonsCategory() As String
            Get
                Return ResourceManager.GetString("ButtonsCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Definition of keys.
        '''</summary>
        Friend Shared ReadOnly Property ButtonsDescription() As String
            Get
                Return ResourceManager.GetString("ButtonsDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Hot button image.
        '''</summary>
        Friend Shared ReadOnly Property ClickedImage() As String
            Get
                Return ResourceManager.GetString("ClickedImage", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Buttons.
        '''</summary>
        Friend Shared ReadOnly Property ClickedImageCategory() As String
            Get
                Return ResourceManager.GetString("ClickedImageCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The image beneath button currently clicked without own hot image defined..
        '''</summary>
        Friend Shared ReadOnly Property ClickedImageDescription() As String
            Get
                Return ResourceManager.GetString("ClickedImageDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Hot button image is transparent.
        '''</summary>
        Friend Shared ReadOnly Property ClickedImageTransparent() As String
            Get
                Return ResourceManager.GetString("ClickedImageTransparent", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Buttons.
        '''</summary>
        Friend Shared ReadOnly Property ClickedImageTransparentCategory() As String
            Get
                Return ResourceManager.GetString("ClickedImageTransparentCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Determines wether hot image is transparent or the button color shines through..
        '''</summary>
        Friend Shared ReadOnly Property ClickedImageTransparentDescription() As String
            Get
                Return ResourceManager.GetString("ClickedImageTransparentDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Description.
        '''</summary>
        Friend Shared ReadOnly Property Description() As String
            Get
                Return ResourceManager.GetString("Description", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to General.
        '''</summary>
        Friend Shared ReadOnly Property DescriptionCategory() As String
            Get
                Return ResourceManager.GetString("DescriptionCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to A short description of the inputskin..
        '''</summary>
        Friend Shared ReadOnly Property DescriptionDescription() As String
            Get
                Return ResourceManager.GetString("DescriptionDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Active.
        '''</summary>
        Friend Shared ReadOnly Property InitiallyFocusedItem() As String
            Get
                Return ResourceManager.GetString("InitiallyFocusedItem", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Default.
        '''</summary>
        Friend Shared ReadOnly Property InitiallyFocusedItemCategory() As String
            Get
                Return ResourceManager.GetString("InitiallyFocusedItemCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The ID of the button that is active after the inputpanel gets shown in this Skin..
        '''</summary>
        Friend Shared ReadOnly Property InitiallyFocusedItemDescription() As String
            Get
                Return ResourceManager.GetString("InitiallyFocusedItemDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Selection image.
        '''</summary>
        Friend Shared ReadOnly Property SelectionImage() As String
            Get
                Return ResourceManager.GetString("SelectionImage", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Buttons.
        '''</summary>
        Friend Shared ReadOnly Property SelectionImageCategory() As String
            Get
                Return ResourceManager.GetString("SelectionImageCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The image beneath the button that currently has focus without own focus image definition..
        '''</summary>
        Friend Shared ReadOnly Property SelectionImageDescription() As String
            Get
                Return ResourceManager.GetString("SelectionImageDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Selection image is transparent.
        '''</summary>
        Friend Shared ReadOnly Property SelectionImageTransparent() As String
            Get
                Return ResourceManager.GetString("SelectionImageTransparent", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Buttons.
        '''</summary>
        Friend Shared ReadOnly Property SelectionImageTransparentCategory() As String
            Get
                Return ResourceManager.GetString("SelectionImageTransparentCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Determines wether selection image is transparent or the buttoncolor shines through..
        '''</summary>
        Friend Shared ReadOnly Property SelectionImageTransparentDescription() As String
            Get
                Return ResourceManager.GetString("SelectionImageTransparentDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Skinname.
        '''</summary>
        Friend Shared ReadOnly Property SkinName() As String
            Get
                Return ResourceManager.GetString("SkinName", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to General.
        '''</summary>
        Friend Shared ReadOnly Property SkinNameCategory() As String
            Get
                Return ResourceManager.GetString("SkinNameCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The name of the current Skin.
        '''</summary>
        Friend Shared ReadOnly Property SkinNameDescription() As String
            Get
                Return ResourceManager.GetString("SkinNameDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Version.
        '''</summary>
        Friend Shared ReadOnly Property SkinVersion() As String
            Get
                Return ResourceManager.GetString("SkinVersion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to General.
        '''</summary>
        Friend Shared ReadOnly Property SkinVersionCategory() As String
            Get
                Return ResourceManager.GetString("SkinVersionCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The version of the current skinfile..
        '''</summary>
        Friend Shared ReadOnly Property SkinVersionDescription() As String
            Get
                Return ResourceManager.GetString("SkinVersionDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Text color.
        '''</summary>
        Friend Shared ReadOnly Property TextColor() As String
            Get
                Return ResourceManager.GetString("TextColor", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Background.
        '''</summary>
        Friend Shared ReadOnly Property TextColorCategory() As String
            Get
                Return ResourceManager.GetString("TextColorCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The color of the buttons text in non-hot mode..
        '''</summary>
        Friend Shared ReadOnly Property TextColorDescription() As String
            Get
                Return ResourceManager.GetString("TextColorDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Text size.
        '''</summary>
        Friend Shared ReadOnly Property TextSize() As String
            Get
                Return ResourceManager.GetString("TextSize", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Background.
        '''</summary>
        Friend Shared ReadOnly Property TextSizeCategory() As String
            Get
                Return ResourceManager.GetString("TextSizeCategory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The textsize of the buttons.
        '''</summary>
        Friend Shared ReadOnly Property TextSizeDescription() As String
            Get
                Return ResourceManager.GetString("TextSizeDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to [unsupported data].
        '''</summary>
        Friend Shared ReadOnly Property UnsupportedDataType() As String
            Get
                Return ResourceManager.GetString("UnsupportedDataType", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
