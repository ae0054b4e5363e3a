' Holds the border and header settings of BorderContainer as an object the property grid can
' expand, and reports changes so the container repaints. BorderDetailClass keeps a colour as "R,
' G, B" text, a header flag, five show flags and a HeaderDetailClass. Every setter except
' HeaderDetails raises BorderDetailsChanged, which BorderContainer handles with Invalidate.
' ShowAll is kept in step with the four sides and the header separator: setting it True turns all
' five on, and turning any one off clears it. BorderDetailConverter derives from
' ExpandableObjectConverter so the grid shows the members as child rows, and it copies or passes
' through BorderDetailClass instances.
Imports System.ComponentModel
Imports System.Drawing.Design

<TypeConverter(GetType(BorderDetailConverter))> _
Public Class BorderDetailClass
    ''' <summary>
    ''' Text in the "R, G, B" form that ColorEditor.ToColor splits on commas and ColorEditor.ToText
    ''' writes. It is both the starting colour and the DefaultValue text of BorderColor.
    ''' </summary>
    Const DEFAULT_BORDER_COLOR As String = "169, 169, 169"

    Private _bdBorderColor As String : Private _bdDisplayHeader As Boolean : Private _bdShowAll As Boolean
    Private _bdShowTop As Boolean : Private _bdShowRight As Boolean : Private _bdShowBottom As Boolean
    Private _bdShowLeft As Boolean : Private _bdShowHeaderSep As Boolean
    ''' <summary>
    ''' Created in the constructor, so it is non-null until a caller assigns Nothing through
    ''' HeaderDetails.
    ''' </summary>
    Private _HeaderDetails As HeaderDetailClass

    ''' <summary>
    ''' A new instance starts with the header displayed, every border shown and ShowAll True,
    ''' matching each DefaultValue attribute below.
    ''' </summary>
    Sub New()
        _bdBorderColor = DEFAULT_BORDER_COLOR : _bdDisplayHeader = True : _bdShowAll = True
        _bdShowTop = True : _bdShowRight = True : _bdShowBottom = True : _bdShowLeft = True
        _bdShowHeaderSep = True : _HeaderDetails = New HeaderDetailClass
    End Sub
    ''' <summary>
    ''' Raised after the value is stored, even when the new value equals the old one.
    ''' BorderContainer handles it by calling Invalidate.
    ''' </summary>
    Public Event BorderDetailsChanged()

    ''' <summary>
    ''' Content visibility makes the designer serialize the members of the HeaderDetailClass instead
    ''' of the object itself. Replacing the object here raises no BorderDetailsChanged.
    ''' </summary>
    <Description("Expand to display all of the Header-Specific detail properties"), DesignerSerializationVisibility(DesignerSerializationVisibility.Content), TypeConverter(GetType(HeaderDetailConverter))> _
    Public Property HeaderDetails() As HeaderDetailClass
        Get
            Return _HeaderDetails
        End Get
        Set(ByVal Value As HeaderDetailClass)
            _HeaderDetails = Value
        End Set
    End Property

    ''' <summary>
    ''' The editor is this program's ColorEditor, which turns the text into a Color for the picker
    ''' and turns the picked colour back into "R, G, B" text.
    ''' </summary>
    <NotifyParentProperty(True), RefreshProperties(RefreshProperties.All), Editor(GetType(ColorEditor), GetType(UITypeEditor))> _
    <Description("Draws the border at the top of the control if true."), DefaultValue(GetType(String), DEFAULT_BORDER_COLOR)> _
    Public Property BorderColor() As String
        Get
            Return _bdBorderColor
        End Get

        Set(ByVal Value As String)
            ' An empty string, or Nothing (which VB compares equal to ""), resets the colour to
            ' the default text instead of being stored. Any other text is stored as given, with no
            ' check that it holds three numbers.
            If Value <> "" Then _bdBorderColor = Value Else _bdBorderColor = DEFAULT_BORDER_COLOR
            RaiseEvent BorderDetailsChanged()
        End Set
    End Property

    <NotifyParentProperty(True), RefreshProperties(RefreshProperties.All)> _
    <Description("Displays the Header if True"), DefaultValue(GetType(Boolean), "True")> _
    Public Property DisplayHeader() As Boolean
        Get
            Return _bdDisplayHeader
        End Get

        Set(ByVal Value As Boolean)
            _bdDisplayHeader = Value
            RaiseEvent BorderDetailsChanged()
        End Set
    End Property

    <NotifyParentProperty(True), RefreshProperties(RefreshProperties.All)> _
    <Description("By setting this value to 'True' you will set ALL 'Show' Borders to 'True'"), DefaultValue(GetType(Boolean), "True")> _
    Public Property ShowAll() As Boolean
        Get
            Return _bdShowAll
        End Get

        Set(ByVal Value As Boolean)
            ' True forces all five show flags on at once and raises a single event.
            If Value Then
                _bdShowAll = True : _bdShowTop = True : _bdShowRight = True : _bdShowBottom = True
                _bdShowLeft = True : _bdShowHeaderSep = True
            Else
                ' False only recomputes ShowAll from the five flags, so it never turns a border
                ' off. With all five True, setting ShowAll to False leaves it True; after ShowTop
                ' was set False, the AND gives False.
                _bdShowAll = _bdShowTop And _bdShowRight And _bdShowBottom And _bdShowLeft And _bdShowHeaderSep
            End If
            RaiseEvent BorderDetailsChanged()
        End Set
    End Property
    <NotifyParentProperty(True), RefreshProperties(RefreshProperties.All)> _
    <Description("Draws the border between the Header and the Container if True"), DefaultValue(GetType(Boolean), "True")> _
    Public Property ShowHeaderSep() As Boolean
        Get
            Return _bdShowHeaderSep
        End Get

        Set(ByVal Value As Boolean)
            _bdShowHeaderSep = Value
            ' Turning a border off clears ShowAll, but turning it back on does not set ShowAll
            ' again. For example, after ShowTop is set False and then True, ShowAll stays False
            ' until ShowAll itself is assigned. Assigning either True or False then yields True
            ' once all five flags are on.
            If Value = False Then _bdShowAll = False
            RaiseEvent BorderDetailsChanged()
        End Set
    End Property


    <NotifyParentProperty(True), RefreshProperties(RefreshProperties.All)> _
    <Description("Draws the border at the top of the control if true."), DefaultValue(GetType(Boolean), "True")> _
    Public Property ShowTop() As Boolean
        Get
            Return _bdShowTop
        End Get

        Set(ByVal Value As Boolean)
            _bdShowTop = Value
            If Value = False Then _bdShowAll = False
            RaiseEvent BorderDetailsChanged()
        End Set
    End Property
    <NotifyParentProperty(True), RefreshProperties(RefreshProperties.All)> _
    <Description("Draws the border at the right of the control if true."), DefaultValue(GetType(Boolean), "True")> _
    Public Property ShowRight() As Boolean
        Get
            Return _bdShowRight
        End Get

        Set(ByVal Value As Boolean)
            _bdShowRight = Value
            If Value = False Then _bdShowAll = False
            RaiseEvent BorderDetailsChanged()
        End Set
    End Property
    <NotifyParentProperty(True), RefreshProperties(RefreshProperties.All)> _
    <Description("Draws the border at the bottom of the control if true."), DefaultValue(GetType(Boolean), "True")> _
    Public Property ShowBottom() As Boolean
        Get
            Return _bdShowBottom
        End Get

        Set(ByVal Value As Boolean)
            _bdShowBottom = Value
            If Value = False Then _bdShowAll = False
            RaiseEvent BorderDetailsChanged()
        End Set
    End Property
    <NotifyParentProperty(True), RefreshProperties(RefreshProperties.All)> _
    <Description("Draws the border at the left of the control if true."), DefaultValue(GetType(Boolean), "True")> _
    Public Property ShowLeft() As Boolean
        Get
            Return _bdShowLeft
        End Get

        Set(ByVal Value As Boolean)
            _bdShowLeft = Value
            If Value = False Then _bdShowAll = False
            RaiseEvent BorderDetailsChanged()
        End Set
    End Property

End Class

''' <summary>
''' Used through the TypeConverter attribute on BorderDetailClass. The expandable base lists the
''' object's properties as child rows in the grid.
''' </summary>
Friend Class BorderDetailConverter
    Inherits ExpandableObjectConverter

    ''' <summary>
    ''' Remembers the last value passed through ConvertTo or ConvertFrom. ConvertFrom copies from
    ''' this field once it holds its argument.
    ''' </summary>
    Private _myBorder As BorderDetailClass

    Public Overloads Overrides Function CanConvertTo(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal destinationType As System.Type) As Boolean
        ' Conversion to BorderDetailClass is accepted whatever the value is. ConvertTo returns the
        ' value itself when it already is one, and otherwise leaves the conversion to the base.
        If destinationType Is GetType(BorderDetailClass) Then
            Return True
        End If
        ' Always call base, in case of standard types
        Return MyBase.CanConvertTo(context, destinationType)
    End Function

    ' Overrides the CanConvertFrom method of TypeConverter.
    ' The ITypeDescriptorContext interface provides the context for the
    ' conversion. Typically, this interface is used at design time to 
    ' provide information about the design-time container.
    Public Overloads Overrides Function CanConvertFrom(ByVal context As System.ComponentModel.ITypeDescriptorContext, _
    ByVal sourceType As System.Type) As Boolean

        If sourceType Is GetType(String) Then
            Return True
        End If
        Return MyBase.CanConvertFrom(context, sourceType)
    End Function

    ' Overrides the ConvertFrom method of TypeConverter.
    Public Overloads Overrides Function ConvertFrom(ByVal context As System.ComponentModel.ITypeDescriptorContext, _
    ByVal culture As System.Globalization.CultureInfo, ByVal value As Object) As Object

        If TypeOf value Is BorderDetailClass Then
            Try
                ' ShowAll and HeaderDetails are not copied. The new instance starts with
                ' everything True and a fresh HeaderDetailClass, and any copied side set to False
                ' clears ShowAll. The values are those of the argument.
                _myBorder = CType(value, BorderDetailClass)
                ' Each copy goes through the public setters, so every assignment raises
                ' BorderDetailsChanged on the new instance, which has no handlers yet.
                Dim myBorder As New BorderDetailClass
                myBorder.BorderColor = _myBorder.BorderColor
                myBorder.DisplayHeader = _myBorder.DisplayHeader
                myBorder.ShowBottom = _myBorder.ShowBottom
                myBorder.ShowLeft = _myBorder.ShowLeft
                myBorder.ShowRight = _myBorder.ShowRight
                myBorder.ShowTop = _myBorder.ShowTop
                myBorder.ShowHeaderSep = _myBorder.ShowHeaderSep
                Return myBorder
            Catch Ex As Exception
                ' Any exception from the copy is replaced by an ArgumentException built from the
                ' value's text. The caught exception is not passed on as the inner exception.
                Throw New ArgumentException("CANNOT convert '" & value.ToString() & "' to type myPropertyClass")
            End Try
        End If
        ' Any value that is not a BorderDetailClass, strings included, goes to the base converter.
        Return MyBase.ConvertFrom(context, culture, value)
    End Function

    ' Overrides the ConvertTo method of TypeConverter.
    Public Overloads Overrides Function ConvertTo(ByVal context As System.ComponentModel.ITypeDescriptorContext, _
    ByVal culture As System.Globalization.CultureInfo, ByVal value As Object, _
    ByVal destinationType As System.Type) As Object

        ' The grid's text of the object is returned, and the object is stored.
        If destinationType Is GetType(String) AndAlso TypeOf value Is BorderDetailClass Then
            ' Keeps a reference to the instance itself, not a copy.
            _myBorder = CType(value, BorderDetailClass)
            Return _myBorder.ToString()
        End If
        ' Returns the same instance with no copy, unlike ConvertFrom, which builds a new one.
        If destinationType Is GetType(BorderDetailClass) AndAlso TypeOf value Is BorderDetailClass Then Return value
        Return MyBase.ConvertTo(context, culture, value, destinationType)
    End Function

    ' Overrides the IsValid method of TypeConverter.
    Public Overloads Overrides Function IsValid(ByVal context As System.ComponentModel.ITypeDescriptorContext, _
    ByVal value As Object) As Boolean

        ' Every value is reported valid, of any type and including Nothing, without consulting the
        ' base converter.
        Return True
    End Function
End Class
