' Groups a header's settings into one object: its text, alignment, colour strings, height, and
' flags for the hider, activation button, auto-collapse, activation menu and anti-aliased text.
' The property grid shows that object as an expandable entry through HeaderDetailConverter. Most
' setters raise HeaderDetailsChanged after storing the value, so a subscriber can react to the
' change; the ActivationMenu, UseActivationMenu and AutoCollapse setters raise nothing. The
' converter copies a header property by property in ConvertFrom and keeps the last header it
' handled in a private field.
Imports System.ComponentModel.TypeConverter
Imports System.ComponentModel
<TypeConverter(GetType(HeaderDetailConverter))> _
    Public Class HeaderDetailClass
#Region " Members "


    ''' <summary>
    ''' The defaults are kept as comma-separated text rather than Color values. Each one is both the
    ''' DefaultValue of its property and the fallback its setter uses when given an empty string.
    ''' </summary>
    Private Const DEFAULT_BACKGROUND_COLOR As String = "219, 216, 209"
    Private Const DEFAULT_MOUSEOVER_COLOR As String = "219, 216, 209"
    Private Const DEFAULT_FOREGROUND_COLOR As String = "0, 0, 0"

    Public Enum HeaderAlignmentType
        Left
        Center
        Right
    End Enum

    ''' <summary>
    ''' Text has no initializer and no DefaultValue, so a new header starts with Text as Nothing.
    ''' </summary>
    Private _hdText As String
    ''' <summary>
    ''' Left is the enum's first member, so this field starts as Left without an initializer, which
    ''' matches the DefaultValue "Left" declared on TextAlignment.
    ''' </summary>
    Private _hdAlignment As HeaderAlignmentType
    Private _hdBGColor As String = DEFAULT_BACKGROUND_COLOR
    Private _hdBGMOColor As String = DEFAULT_MOUSEOVER_COLOR
    Private _hdFGColor As String = DEFAULT_FOREGROUND_COLOR
    Private _hdHeight As Integer = 20
    Private _hdShowHider As Boolean = False
    Private _hdShowActivation As Boolean = False
    Private _hdAutoCollapse As Boolean = True
    ''' <summary>
    ''' Each header creates its own empty ContextMenuStrip; the ActivationMenu setter replaces it
    ''' with whatever is assigned, including Nothing.
    ''' </summary>
    Private _hdActivationMenu As New System.Windows.Forms.ContextMenuStrip
    Private _hdUseActivationMenu As Boolean = True
    Private _hdAntiAliasText As Boolean = False

#End Region

#Region " Properties "

#Region "   Activation Menu "
    ''' <summary>
    ''' Content visibility makes the designer serialize the menu's contents rather than only a
    ''' reference to it. The setter raises no HeaderDetailsChanged, so swapping menus does not
    ''' notify subscribers.
    ''' </summary>
    <Description("Context Menu Strip that can be displayed when the user clicks the Activation Button"), _
        System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public Property ActivationMenu() As System.Windows.Forms.ContextMenuStrip
        Get
            Return Me._hdActivationMenu
        End Get
        Set(ByVal Value As System.Windows.Forms.ContextMenuStrip)
            Me._hdActivationMenu = Value
        End Set
    End Property

    ''' <summary>
    ''' This setter stores the flag without raising HeaderDetailsChanged.
    ''' </summary>
    <Description("If True, the control will display the ActivationMenu when the user clicks the Activation Button"), _
        RefreshProperties(RefreshProperties.All), _
        DefaultValue(GetType(Boolean), "True"), NotifyParentProperty(True)> _
    Public Property UseActivationMenu() As Boolean
        Get
            Return Me._hdUseActivationMenu
        End Get
        Set(ByVal Value As Boolean)
            Me._hdUseActivationMenu = Value
        End Set
    End Property
#End Region

#Region "   Anti-Alias Text "
    <RefreshProperties(RefreshProperties.All), _
        NotifyParentProperty(True), _
        DefaultValue(GetType(Boolean), "False"), _
        Description("If True, the Header Text will be anti-aliased")> _
    Public Property AntiAliasText() As Boolean
        Get
            Return Me._hdAntiAliasText
        End Get
        Set(ByVal value As Boolean)
            Me._hdAntiAliasText = value
            RaiseEvent HeaderDetailsChanged()
        End Set
    End Property
#End Region

#Region "   Auto Collapse "
    ''' <summary>
    ''' Like UseActivationMenu, this setter raises no HeaderDetailsChanged, so changing it triggers
    ''' no redraw through this class.
    ''' </summary>
    <RefreshProperties(RefreshProperties.All), _
        NotifyParentProperty(True), _
        Description("If True, the Border Control will collapse when the Header is Double-Clicked"), _
        DefaultValue(GetType(Boolean), "True")> _
    Public Property AutoCollapse() As Boolean
        Get
            Return Me._hdAutoCollapse
        End Get
        Set(ByVal value As Boolean)
            Me._hdAutoCollapse = value
        End Set
    End Property
#End Region

#Region "   Text "
    <RefreshProperties(RefreshProperties.All), _
        NotifyParentProperty(True), _
        Description("The text displayed in the Header")> _
    Public Property Text() As String
        Get
            Return Me._hdText
        End Get
        Set(ByVal Value As String)
            Me._hdText = Value
            RaiseEvent HeaderDetailsChanged()
        End Set
    End Property
#End Region

#Region "   Alignment "
    <RefreshProperties(RefreshProperties.All), _
        NotifyParentProperty(True), _
        DefaultValue(GetType(HeaderAlignmentType), "Left"), _
        Description("The horizontal alignment of the text displayed in the Header")> _
    Public Property TextAlignment() As HeaderAlignmentType
        Get
            Return Me._hdAlignment
        End Get
        Set(ByVal Value As HeaderAlignmentType)
            Me._hdAlignment = Value
            RaiseEvent HeaderDetailsChanged()
        End Set
    End Property
#End Region

#Region "   Background Color "
    <RefreshProperties(RefreshProperties.All), _
        Editor(GetType(ColorEditor), GetType(System.Drawing.Design.UITypeEditor)), _
        NotifyParentProperty(True), _
        Description("Background color of the Header"), _
        DefaultValue(GetType(String), DEFAULT_BACKGROUND_COLOR)> _
    Public Property BackgroundColor() As String
        Get
            Return Me._hdBGColor
        End Get
        Set(ByVal Value As String)
            ' VB string comparison treats Nothing as equal to "", so both Nothing and "" store
            ' DEFAULT_BACKGROUND_COLOR. Any other text, such as "10, 20, 30", is stored as given,
            ' without being parsed or checked.
            If Value <> "" Then
                Me._hdBGColor = Value
            Else
                Me._hdBGColor = DEFAULT_BACKGROUND_COLOR
            End If
            RaiseEvent HeaderDetailsChanged()
        End Set
    End Property
#End Region

#Region "   MouseOver Color "
    <RefreshProperties(RefreshProperties.All), _
        Editor(GetType(ColorEditor), GetType(System.Drawing.Design.UITypeEditor)), _
        NotifyParentProperty(True), _
        Description("Background color of the Header while the mouse is over it"), _
        DefaultValue(GetType(String), DEFAULT_MOUSEOVER_COLOR)> _
    Public Property MouseOverColor() As String
        Get
            Return Me._hdBGMOColor
        End Get
        Set(ByVal Value As String)
            ' Same fallback rule as BackgroundColor: Nothing or "" restores
            ' DEFAULT_MOUSEOVER_COLOR, and other text is stored unchecked.
            If Value <> "" Then
                Me._hdBGMOColor = Value
            Else
                Me._hdBGMOColor = DEFAULT_MOUSEOVER_COLOR
            End If
            RaiseEvent HeaderDetailsChanged()
        End Set
    End Property
#End Region

#Region "   Foreground Color "
    <RefreshProperties(RefreshProperties.All), _
        Editor(GetType(ColorEditor), GetType(System.Drawing.Design.UITypeEditor)), _
        NotifyParentProperty(True), _
        Description("The foreground color of the Header - this will change the color of the Text"), _
        DefaultValue(GetType(String), DEFAULT_FOREGROUND_COLOR)> _
    Public Property ForegroundColor() As String
        Get
            Return Me._hdFGColor
        End Get
        Set(ByVal Value As String)
            ' Nothing or "" restores DEFAULT_FOREGROUND_COLOR; any other text is stored as given.
            If Value <> "" Then
                Me._hdFGColor = Value
            Else
                Me._hdFGColor = DEFAULT_FOREGROUND_COLOR
            End If
            RaiseEvent HeaderDetailsChanged()
        End Set
    End Property
#End Region

#Region "   Height of Header "
    <RefreshProperties(RefreshProperties.All), _
        NotifyParentProperty(True), _
        Description("Height (in pixels) of the Header"), _
        DefaultValue(GetType(Integer), "20")> _
    Public Property Height() As Integer
        Get
            Return Me._hdHeight
        End Get
        Set(ByVal Value As Integer)
            ' No range check is made, so zero or negative heights are stored and announced like
            ' any other value.
            Me._hdHeight = Value
            RaiseEvent HeaderDetailsChanged()
        End Set
    End Property
#End Region

#Region "   Show Hider "
    <RefreshProperties(RefreshProperties.All), _
        NotifyParentProperty(True), _
        Description("You cannot show the Hider if the control is Dock.Filled"), _
        DefaultValue(GetType(Boolean), "False")> _
    Public Property ShowHider() As Boolean
        Get
            Return Me._hdShowHider
        End Get
        Set(ByVal Value As Boolean)
            Me._hdShowHider = Value
            RaiseEvent HeaderDetailsChanged()
        End Set
    End Property
#End Region

#Region "   Show Activation "
    <RefreshProperties(RefreshProperties.All), _
        NotifyParentProperty(True), _
        Description("If True, an activation icon will be displayed"), _
        DefaultValue(GetType(Boolean), "False")> _
    Public Property ShowActivation() As Boolean
        Get
            Return Me._hdShowActivation
        End Get
        Set(ByVal Value As Boolean)
            Me._hdShowActivation = Value
            RaiseEvent HeaderDetailsChanged()
        End Set
    End Property
#End Region

#End Region

#Region "Events"
    ''' <summary>
    ''' The event carries no arguments, so a subscriber has to read the changed values from the
    ''' header instance it holds.
    ''' </summary>
    Public Event HeaderDetailsChanged()
#End Region

End Class

#Region " Header Detail Type Conversion Class "
''' <summary>
''' Lets the property grid show a HeaderDetailClass as an expandable node, inheriting the
''' sub-property listing from ExpandableObjectConverter, and copies a header when it is converted
''' from another header.
''' </summary>
Friend Class HeaderDetailConverter
    Inherits ExpandableObjectConverter

    ''' <summary>
    ''' Holds the header seen by the most recent ConvertFrom or string ConvertTo call on this
    ''' converter instance; each call overwrites it and reads it back only within that same call.
    ''' </summary>
    Private _myHeader As HeaderDetailClass

    Public Overloads Overrides Function CanConvertTo(ByVal context As ITypeDescriptorContext, ByVal destinationType As Type) As Boolean
        ' ConvertTo meets this case by returning the header unchanged.
        If destinationType Is GetType(HeaderDetailClass) Then
            Return True
        End If
        Return MyBase.CanConvertTo(context, destinationType)
    End Function

    Public Overloads Overrides Function CanConvertFrom(ByVal context As ITypeDescriptorContext, ByVal sourceType As Type) As Boolean
        ' Other source types defer to ExpandableObjectConverter.
        If sourceType Is GetType(String) Then
            Return True
        End If
        Return MyBase.CanConvertFrom(context, sourceType)
    End Function

    ''' <summary>
    ''' Only a HeaderDetailClass value is handled here. Its fields are copied from value, kept
    ''' first as the last header seen. Other values, strings included, go to the base converter.
    ''' </summary>
    Public Overloads Overrides Function ConvertFrom(ByVal context As ITypeDescriptorContext, ByVal culture As System.Globalization.CultureInfo, ByVal value As Object) As Object
        If TypeOf value Is HeaderDetailClass Then
            Try
                Me._myHeader = DirectCast(value, HeaderDetailClass)
                ' The copy goes through the public setters, so empty colour strings fall back to
                ' their defaults and HeaderDetailsChanged fires on h, which has no subscribers
                ' yet. ActivationMenu is not copied, so h keeps its own new, empty menu.
                Dim h As New HeaderDetailClass
                h.Text = Me._myHeader.Text
                h.TextAlignment = Me._myHeader.TextAlignment
                h.BackgroundColor = Me._myHeader.BackgroundColor
                h.MouseOverColor = Me._myHeader.MouseOverColor
                h.ForegroundColor = Me._myHeader.ForegroundColor
                h.Height = Me._myHeader.Height
                h.ShowHider = Me._myHeader.ShowHider
                h.ShowActivation = Me._myHeader.ShowActivation
                h.AutoCollapse = Me._myHeader.AutoCollapse
                h.UseActivationMenu = Me._myHeader.UseActivationMenu
                h.AntiAliasText = Me._myHeader.AntiAliasText
                Return h
            Catch ex As Exception
                ' Any exception raised while copying is replaced by this ArgumentException; the
                ' original exception is not attached as its inner exception.
                Throw New ArgumentException("CANNOT convert '" & value.ToString() & "' to type myPropertyClass")
            End Try
        End If
        Return MyBase.ConvertFrom(context, culture, value)
    End Function

    Public Overloads Overrides Function ConvertTo(ByVal context As ITypeDescriptorContext, ByVal culture As System.Globalization.CultureInfo, ByVal value As Object, ByVal destinationType As System.Type) As Object
        ' Only a HeaderDetailClass asked for as a String takes this branch; the text comes from
        ' the header's ToString.
        If destinationType Is GetType(String) AndAlso TypeOf value Is HeaderDetailClass Then
            ' Keeps the header and returns the grid's text of it.
            Me._myHeader = DirectCast(value, HeaderDetailClass)
            Return Me._myHeader.ToString()
        End If
        ' The same instance is returned rather than a copy, so any edits the caller makes to the
        ' result reach the original header.
        If destinationType Is GetType(HeaderDetailClass) AndAlso TypeOf value Is HeaderDetailClass Then Return value
        Return MyBase.ConvertTo(context, culture, value, destinationType)
    End Function

    'override the Base IsValid
    Public Overloads Overrides Function IsValid(ByVal context As ITypeDescriptorContext, ByVal value As Object) As Boolean
        ' Every value counts as valid here, Nothing and objects of other types included.
        Return True
    End Function
End Class
#End Region
