' Describes a text label placed on a page and turns it into applet PARAM lines. Position and size
' come from the ObjectBase members Left, Top, Width and Height. Text, font, colour and an optional
' link are held here. GetHTML is called with the control's index and appends it to every parameter
' name, which keeps the parameters of different labels apart. FontColor and LabelFont are
' XmlIgnore'd, so their string twins tFontColor and tFont carry the colour and font name through
' XML.
Namespace ZNET.HTML
    <Serializable()> _
    Public Class jLabel
        Inherits ObjectBase
        Private mLabel As String = "Testo"
        Private mLabelLink As String = ""
        ''' <summary>
        ''' Size 12 is what FontSize reports until it is changed; tFont and FontSize each rebuild
        ''' the font while keeping the other half of this name/size pair.
        ''' </summary>
        Private mFont As New Font("Arial", 12)
        Private mFontColor As Color = Color.Black

        ''' <summary>
        ''' Created once in the constructor and never replaced, because the Variabile setter below
        ''' discards its value.
        ''' </summary>
        Private mVariabile As Variabile

        ''' <summary>
        ''' Builds one LABEL_&lt;name&gt; line with the value HTML-escaped. The ampersand is
        ''' replaced first, so the entities added by the later replacements are not escaped a second
        ''' time: a&lt;b&amp;c becomes a&amp;lt;b&amp;amp;c.
        ''' </summary>
        Private Function Parameter2HTML(ByVal name As String, ByVal value As String) As String
            Return "<PARAM NAME=""LABEL_" & name & """ VALUE=""" & value.Replace("&", "&amp;").Replace("""", "&quot;").Replace("<", "&lt;").Replace(">", "&gt;") & """>" & vbCrLf
        End Function

        ''' <summary>
        ''' Emits ten PARAM lines in a fixed order, each name carrying the index i, so for i = 2 the
        ''' position goes out as LABEL_X2, LABEL_Y2, LABEL_W2 and LABEL_H2. IS_LINK is the Boolean
        ''' text True or False, derived from LabelLink.
        ''' </summary>
        Public Function GetHTML(ByVal i As Integer) As String
            Dim strHTML As New Text.StringBuilder
            strHTML.Append(Parameter2HTML("X" & i, Left.ToString))
            strHTML.Append(Parameter2HTML("Y" & i, Top.ToString))
            strHTML.Append(Parameter2HTML("W" & i, Width.ToString))
            strHTML.Append(Parameter2HTML("H" & i, Height.ToString))

            strHTML.Append(Parameter2HTML("IS_LINK" & i, IsLink.ToString))
            strHTML.Append(Parameter2HTML("LINK" & i, LabelLink))

            strHTML.Append(Parameter2HTML("TEXT" & i, Label.ToString))
            strHTML.Append(Parameter2HTML("FONTSIZE" & i, FontSize.ToString))
            strHTML.Append(Parameter2HTML("FONTNAME" & i, LabelFont.Name))
            strHTML.Append(Parameter2HTML("FONTCOLOR" & i, GetHexColor(FontColor)))
            Return strHTML.ToString
        End Function

        Public Sub New()
            Tipo = tipoApplet.Label
            Width = 70
            Height = 20
            mVariabile = New Variabile
            ' A label binds to no real variable; this fixed name is what the Variabile getter
            ' exposes.
            mVariabile.VarName = "$VAR_DUMMY$"
        End Sub

        <System.Xml.Serialization.XmlIgnore()> _
        <System.ComponentModel.Browsable(False)> _
        Public Overrides Property Variabili() As VariableCollection
            Get
                ' Labels expose no variable collection, and both accessors are hidden from the
                ' property grid and from XML.
                Return Nothing
            End Get
            Set(ByVal Value As VariableCollection)
            End Set
        End Property

        <System.ComponentModel.Browsable(False)> _
        <System.Xml.Serialization.XmlIgnore()> _
            Public Overrides Property Variabile() As Variabile
            Get
                Return mVariabile
            End Get
            Set(ByVal Value As Variabile)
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
        ''' <summary>
        ''' String form of FontColor through Metodi; because FontColor is XmlIgnore'd, this is the
        ''' member that carries the colour through XML serialization.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public Property tFontColor() As String
            Get
                Return Metodi.Color2String(mFontColor)
            End Get
            Set(ByVal Value As String)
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
                ' New Font(name, size) creates a regular style, so a bold or italic font chosen
                ' through LabelFont becomes plain at the same size.
                mFont = New Font(Value, mFont.Size)
            End Set
        End Property
        <System.ComponentModel.Browsable(False)> _
        Public Property FontSize() As Integer
            Get
                ' Font.Size is a Single and is converted implicitly to Integer, rounding half to
                ' even: 12.5 reads back as 12.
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
            ' A link exists as soon as LabelLink holds any characters.
            Return mLabelLink.Length > 0
        End Function



    End Class
End Namespace
