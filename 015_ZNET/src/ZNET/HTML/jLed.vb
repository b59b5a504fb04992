' Describes an LED indicator tied to a variable bit and writes it as applet PARAM lines. GetHTML
' reuses the LABELPANEL_ parameter set of jLabelPanel. It fills the text, link and font slots with
' fixed values, sets WITHLED to True and adds the on and off colours. Those colours are persisted
' as strings through tON_Color and tOFF_Color, because the Color properties are XmlIgnore'd. As in
' jLabelPanel, the Variabile getter never returns Nothing.
Namespace ZNET.HTML
    <Serializable()> _
    Public Class jLed
        Inherits ObjectBase

        Private mVariabile As Variabile
        ''' <summary>
        ''' Defaults sent as ONCOLOR and OFFCOLOR.
        ''' </summary>
        Private mONColor As Color = Color.Green
        Private mOFFColor As Color = Color.Red

        ''' <summary>
        ''' Same LABELPANEL_&lt;name&gt; format as jLabelPanel, with the value written unchanged.
        ''' </summary>
        Private Function Parameter2HTML(ByVal name As String, ByVal value As String) As String
            Return "<PARAM NAME=""LABELPANEL_" & name & """ VALUE=""" & value & """>" & vbCrLf
        End Function

        ''' <summary>
        ''' Emits seventeen lines. The first fifteen are the names a label panel sends, here with
        ''' empty texts, no link, Arial 12 and colour FFFFFF; ONCOLOR and OFFCOLOR follow. For i = 0
        ''' the flag goes out as LABELPANEL_WITHLED0 with value True.
        ''' </summary>
        Public Function GetHTML(ByVal i As Integer) As String
            Dim strHTML As New Text.StringBuilder
            strHTML.Append(Parameter2HTML("X" & i, Left.ToString))
            strHTML.Append(Parameter2HTML("Y" & i, Top.ToString))
            strHTML.Append(Parameter2HTML("W" & i, Width.ToString))
            strHTML.Append(Parameter2HTML("H" & i, Height.ToString))

            strHTML.Append(Parameter2HTML("IS_LINK" & i, False.ToString))
            strHTML.Append(Parameter2HTML("LINK" & i, ""))

            strHTML.Append(Parameter2HTML("LABEL" & i, ""))
            strHTML.Append(Parameter2HTML("STR_ON" & i, ""))
            strHTML.Append(Parameter2HTML("STR_OFF" & i, ""))
            ' An LED with no variable assigned sends the label and bit of a fresh Variabile.
            strHTML.Append(Parameter2HTML("VAR" & i, Variabile.VarLabel))
            strHTML.Append(Parameter2HTML("BIT" & i, Variabile.Bit.ToString))
            strHTML.Append(Parameter2HTML("WITHLED" & i, True.ToString))
            strHTML.Append(Parameter2HTML("FONTSIZE" & i, "12"))
            strHTML.Append(Parameter2HTML("FONTNAME" & i, "Arial"))
            strHTML.Append(Parameter2HTML("FONTCOLOR" & i, "FFFFFF"))
            ' Until edited the colours are those of a toggle button: green on, red off.
            strHTML.Append(Parameter2HTML("ONCOLOR" & i, GetHexColor(ON_Color)))
            strHTML.Append(Parameter2HTML("OFFCOLOR" & i, GetHexColor(OFF_Color)))
            Return strHTML.ToString
        End Function

        Public Sub New()
            Tipo = tipoApplet.Led
            Width = 26
            Height = 26
        End Sub

        <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie")> _
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property ON_Color() As Color
            Get
                Return mONColor
            End Get
            Set(ByVal Value As Color)
                mONColor = Value
            End Set
        End Property
        <System.ComponentModel.Browsable(False)> _
            Public Property tON_Color() As String
            Get
                ' Colour to text through Metodi; this is the XML form of ON_Color.
                Return Metodi.Color2String(mONColor)
            End Get
            Set(ByVal Value As String)
                mONColor = Metodi.String2Color(Value)
            End Set
        End Property

        <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie")> _
        <System.Xml.Serialization.XmlIgnore()> _
            Public Property OFF_Color() As Color
            Get
                Return mOFFColor
            End Get
            Set(ByVal Value As Color)
                mOFFColor = Value
            End Set
        End Property
        <System.ComponentModel.Browsable(False)> _
            Public Property tOFF_Color() As String
            Get
                ' Colour to text through Metodi; this is the XML form of OFF_Color.
                Return Metodi.Color2String(mOFFColor)
            End Get
            Set(ByVal Value As String)
                mOFFColor = Metodi.String2Color(Value)
            End Set
        End Property
 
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
                ' When no variable is assigned, each read returns a new instance that is not
                ' stored.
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

    End Class
End Namespace
