' Describes a label panel that carries two alternative texts, ON and OFF by default, together with
' a variable label and bit number, and writes them as applet PARAM lines prefixed LABELPANEL_.
' GetHTML reads position and size from ObjectBase, and the texts, link and font from this class.
' It takes the variable's label and bit through the Variabile property, whose getter hands back a
' fresh object when none has been assigned, so an unbound panel can still be written. Colour and
' font name travel through XML as the strings tFontColor and tFont, because their typed forms are
' XmlIgnore'd.
Namespace ZNET.HTML
    <Serializable()> _
    Public Class jLabelPanel
        Inherits ObjectBase
        Private mLabel As String = "Testo"
        ''' <summary>
        ''' Defaults for the two alternative texts sent as STR_ON and STR_OFF.
        ''' </summary>
        Private mStringaON As String = "ON"
        Private mStringaOFF As String = "OFF"
        Private mLabelLink As String = ""
        Private mFont As New Font("Arial", 12)
        Private mFontColor As Color = Color.Black

        ''' <summary>
        ''' The constructor leaves this Nothing until a value is assigned through Variabile.
        ''' </summary>
        Private mVariabile As Variabile

        ''' <summary>
        ''' Each line is named LABELPANEL_&lt;name&gt;. jLed writes the same prefix and names, so
        ''' both controls fill one shared parameter set.
        ''' </summary>
        Private Function Parameter2HTML(ByVal name As String, ByVal value As String) As String
            Return "<PARAM NAME=""LABELPANEL_" & name & """ VALUE=""" & EscapeAttr(value) & """>" & vbCrLf
        End Function

        ''' <summary>
        ''' Nothing becomes an empty string. Otherwise &amp; is replaced before the other
        ''' characters, so the entities it inserts are not doubled: Tom &amp; "Jerry" becomes Tom
        ''' &amp;amp; &amp;quot;Jerry&amp;quot;.
        ''' </summary>
        Private Shared Function EscapeAttr(ByVal value As String) As String
            If value Is Nothing Then Return ""
            Return value.Replace("&", "&amp;").Replace("""", "&quot;").Replace("<", "&lt;").Replace(">", "&gt;")
        End Function

        ''' <summary>
        ''' Writes fifteen PARAM lines with i appended to each name, for example LABELPANEL_VAR3 and
        ''' LABELPANEL_BIT3 when i = 3. WITHLED is always False here; jLed sends the same set with
        ''' True.
        ''' </summary>
        Public Function GetHTML(ByVal i As Integer) As String
            Dim strHTML As New Text.StringBuilder
            strHTML.Append(Parameter2HTML("X" & i, Left.ToString))
            strHTML.Append(Parameter2HTML("Y" & i, Top.ToString))
            strHTML.Append(Parameter2HTML("W" & i, Width.ToString))
            strHTML.Append(Parameter2HTML("H" & i, Height.ToString))

            strHTML.Append(Parameter2HTML("IS_LINK" & i, IsLink.ToString))
            strHTML.Append(Parameter2HTML("LINK" & i, LabelLink))

            strHTML.Append(Parameter2HTML("LABEL" & i, Label.ToString))
            strHTML.Append(Parameter2HTML("STR_ON" & i, StringaON.ToString))
            strHTML.Append(Parameter2HTML("STR_OFF" & i, StringaOFF.ToString))
            ' Variabile never returns Nothing, so an unbound panel sends the label and bit of a
            ' newly constructed Variabile.
            strHTML.Append(Parameter2HTML("VAR" & i, Variabile.VarLabel))
            strHTML.Append(Parameter2HTML("BIT" & i, Variabile.Bit.ToString))
            strHTML.Append(Parameter2HTML("WITHLED" & i, False.ToString))
            strHTML.Append(Parameter2HTML("FONTSIZE" & i, FontSize.ToString))
            strHTML.Append(Parameter2HTML("FONTNAME" & i, LabelFont.Name))
            strHTML.Append(Parameter2HTML("FONTCOLOR" & i, GetHexColor(FontColor)))
            Return strHTML.ToString
        End Function
        Public Sub New()
            Tipo = tipoApplet.LabelPanel

            Width = 80
            Height = 30
        End Sub

        <System.Xml.Serialization.XmlIgnore()> _
        <System.ComponentModel.Browsable(False)> _
        Public Overrides Property Variabili() As VariableCollection
            Get
                Return Nothing
            End Get
            Set(ByVal Value As VariableCollection)
            End Set
        End Property

        <GlobalizedCategoryAttribute("Progettazione", TableName:="ZNET.HTML.PropGridCategorie")> _
            <System.ComponentModel.Editor(GetType(EditorVariabile), GetType(System.Drawing.Design.UITypeEditor))> _
            Public Overrides Property Variabile() As Variabile
            Get
                ' When no variable is set, each read builds a new one and does not store it, so
                ' changes made to that returned object are lost; only assigning through the setter
                ' keeps a variable.
                If mVariabile IsNot Nothing Then
                    Return mVariabile
                Else
                    Return New Variabile
                End If
            End Get
            Set(ByVal Value As Variabile)
                mVariabile = Value
            End Set
        End Property

        'Font del Label'
        <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie")> _
        <System.Xml.Serialization.XmlIgnore()> _
            Public Property FontColor() As Color
            Get
                Return mFontColor
            End Get
            Set(ByVal Value As Color)
                mFontColor = Value
            End Set
        End Property
        <System.ComponentModel.Browsable(False)> _
            Public Property tFontColor() As String
            Get
                Return Metodi.Color2String(mFontColor)
            End Get
            Set(ByVal Value As String)
                ' Parses back the text written by the getter; since FontColor is XmlIgnore'd, this
                ' pair is how the colour is persisted.
                mFontColor = Metodi.String2Color(Value)
            End Set
        End Property
        <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie")> _
         <System.Xml.Serialization.XmlIgnore()> _
            Public Property LabelFont() As Font
            Get
                Return mFont
            End Get
            Set(ByVal Value As Font)
                mFont = Value
            End Set
        End Property
        <System.ComponentModel.Browsable(False)> _
            Public Property tFont() As String
            Get
                Return mFont.Name
            End Get
            Set(ByVal Value As String)
                ' Rebuilds the font with the new name and the current size; the style falls back
                ' to regular.
                mFont = New Font(Value, mFont.Size)
            End Set
        End Property
        <System.ComponentModel.Browsable(False)> _
            Public Property FontSize() As Integer
            Get
                ' Single to Integer rounds half to even: 10.5 reads as 10 and 11.5 as 12.
                Return mFont.Size
            End Get
            Set(ByVal Value As Integer)
                mFont = New Font(mFont.Name, Value)
            End Set
        End Property

        <GlobalizedCategoryAttribute("Comportamento", TableName:="ZNET.HTML.PropGridCategorie")> _
        Public Property LabelLink() As String
            Get
                Return mLabelLink
            End Get
            Set(ByVal Value As String)
                mLabelLink = Value
            End Set
        End Property
        <GlobalizedCategoryAttribute("Comportamento", TableName:="ZNET.HTML.PropGridCategorie")> _
        Public Property StringaOFF() As String
            Get
                Return mStringaOFF
            End Get
            Set(ByVal Value As String)
                mStringaOFF = Value
            End Set
        End Property
        <GlobalizedCategoryAttribute("Comportamento", TableName:="ZNET.HTML.PropGridCategorie")> _
        Public Property StringaON() As String
            Get
                Return mStringaON
            End Get
            Set(ByVal Value As String)
                mStringaON = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie")> _
        Public Property Label() As String
            Get
                Return mLabel
            End Get
            Set(ByVal Value As String)
                mLabel = Value
            End Set
        End Property

        <System.ComponentModel.Browsable(False)> _
        Public Function IsLink() As Boolean
            ' True whenever LabelLink has any characters; the result is sent as IS_LINK.
            Return mLabelLink.Length > 0
        End Function

    End Class
End Namespace
