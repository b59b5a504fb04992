' Describes a trend chart widget and turns its settings into a block of applet PARAM tags. The
' layout comes from ObjectBase, the plotted variables from the Variabili collection, and the
' title, Y range, sampling and colors from this class's own fields. GetHTML reads all of these in
' one pass, and Parameter2HTML formats and escapes each tag. The Color properties are skipped by
' XML serialization, so they are carried by the string properties tTrendForeColor and
' tTrendBackColor, which convert through Metodi.
Imports System.Text
Namespace EVLETIX.HTML
    <Serializable()> Public Class jTrendGraph
        Inherits ObjectBase

        ''' <summary>
        ''' Starts at 100 and is capped at 120 by the MaxSamples setter; there is no lower bound.
        ''' </summary>
        Private mMaxSamples As Integer = 100 'Numero massimo di campioni
        Private mSampleTime As Integer = 100 'Tempo di campionamento in saecondi
        ''' <summary>
        ''' Created in the constructor. It becomes Nothing only if a caller assigns Nothing to
        ''' Variabili, and the getter then hands back a fresh empty collection.
        ''' </summary>
        Private mTrendVar As VariableCollection 'Variabile da graficare
        Private mTrendTitle As String = ""
        Private mTrendTitleX As Integer = 10
        Private mTrendTitleY As Integer = 10
        Private mTrendMaxY As Integer = 100
        Private mTrendMinY As Integer = 0
        Private mTrendBackColor As Color = Color.White
        Private mTrendForeColor As Color = Color.Black

        ''' <summary>
        ''' Builds one PARAM tag followed by a newline. Ampersands are escaped before quotes so that
        ''' the ampersand each &amp;quot; introduces is not turned into &amp;amp; again; for example
        ''' a"b&amp;c becomes a&amp;quot;b&amp;amp;c. The name is not escaped, and value must not be
        ''' Nothing because Replace is called on it.
        ''' </summary>
        Private Function Parameter2HTML(ByVal name As String, ByVal value As String) As String
            Return "<PARAM NAME=""" & name & """ VALUE=""" & value.Replace("&", "&amp;").Replace("""", "&quot;") & """>" & vbNewLine
        End Function

        ''' <summary>
        ''' This is declared Shadows, so a call made through an ObjectBase reference returns the
        ''' empty base string. Widget-level names end with i so several widgets on one page stay
        ''' apart, e.g. i = 2 gives "GRAPHTYPE2"; per-variable names add the variable's index,
        ''' e.g. "TRENDVAR2-0".
        ''' </summary>
        Public Shadows Function GetHTML(ByVal i As Integer) As String

            ' The inner trend area is placed at 0,0 inside the panel and given the panel's own
            ' Width and Height, so both rectangles always get the same size.
            Dim sB As New StringBuilder
            'GraphType
            sB.Append(Parameter2HTML("GRAPHTYPE" & i, "TREND"))
            'MaxSamples
            sB.Append(Parameter2HTML("MAX_TRENDSAMPLES" & i, Me.MaxSamples.ToString))
            'SampleTime
            sB.Append(Parameter2HTML("TRENDSAMPLETIME" & i, Me.SampleTime.ToString))
            'X_TRENDPANEL
            sB.Append(Parameter2HTML("X_TRENDPANEL" & i, Me.Left.ToString))
            'Y_TRENDPANEL
            sB.Append(Parameter2HTML("Y_TRENDPANEL" & i, Me.Top.ToString))
            'W_TRENDPANEL
            sB.Append(Parameter2HTML("W_TRENDPANEL" & i, Me.Width.ToString))
            'H_TRENDPANEL
            sB.Append(Parameter2HTML("H_TRENDPANEL" & i, Me.Height.ToString))
            'X_TREND
            sB.Append(Parameter2HTML("X_TREND" & i, "0"))
            'Y_TREND
            sB.Append(Parameter2HTML("Y_TREND" & i, "0"))
            'W_TREND
            sB.Append(Parameter2HTML("W_TREND" & i, Me.Width.ToString))
            'H_TREND
            sB.Append(Parameter2HTML("H_TREND" & i, Me.Height.ToString))
            'Numero di variabili nel grafico
            sB.Append(Parameter2HTML("N_TRENDVARS" & i, Me.Variabili.Count.ToString))
            ' j counts variables from 0 in enumeration order. With i = 1 and two variables, the
            ' tags are TRENDVAR1-0 and TRENDVAR1-1, matching N_TRENDVARS1 = 2; an empty collection
            ' gives N_TRENDVARS 0 and no per-variable tags.
            Dim j As Integer = 0
            'Dichiarazioni variabili del grafico
            For Each v As Variabile In Me.Variabili
                sB.Append(Parameter2HTML("TRENDVAR" & i & "-" & j, v.VarName))
                ' The label is also the variable name, so TRENDVAR and TRENDLABEL carry the same
                ' text.
                sB.Append(Parameter2HTML("TRENDLABEL" & i & "-" & j, v.VarName))
                ' Each variable's pen color goes through Metodi.GetHexColor, as do the chart's
                ' fore and back colors further down.
                sB.Append(Parameter2HTML("TRENDCOLOR" & i & "-" & j, Metodi.GetHexColor(v.PenColor)))
                j += 1
            Next
            'Titolo del grafico
            sB.Append(Parameter2HTML("TRENDTITLE" & i, TrendTitle))
            'X_TRENDTITLE 
            sB.Append(Parameter2HTML("TRENDXTITLE" & i, TrendTitleX.ToString))
            'Y_TRENDTITLE 
            sB.Append(Parameter2HTML("TRENDYTITLE" & i, TrendTitleY.ToString))
            'TREND_Y_MAX
            sB.Append(Parameter2HTML("TREND_Y_MAX" & i, TrendMaxY.ToString))
            'TREND_Y_MIN
            sB.Append(Parameter2HTML("TREND_Y_MIN" & i, TrendMinY.ToString))
            'TREND_FORECOLOR
            sB.Append(Parameter2HTML("TREND_FORECOLOR" & i, Metodi.GetHexColor(Me.TrendForeColor)))
            'TREND_BACKCOLOR
            sB.Append(Parameter2HTML("TREND_BACKCOLOR" & i, Metodi.GetHexColor(Me.TrendBackColor)))
            ' The title, Y range and colors are written after the variable list; an empty title
            ' still produces a TRENDTITLE tag with an empty value.
            Return sB.ToString
        End Function

        ''' <summary>
        ''' Sets the kind to TrendPanel and a default size of 200 by 150; Left and Top stay at zero.
        ''' </summary>
        Public Sub New()
            'Inizializzo
            Tipo = tipoApplet.TrendPanel
            ' Created here so that Variabili normally returns this stored collection and edits
            ' made through it are kept.
            mTrendVar = New VariableCollection
            'Posizione e dimensione iniziale
            Width = 200
            Height = 150
        End Sub

        ''' <summary>
        ''' Always returns Nothing and discards assignments, because this widget binds variables
        ''' only through Variabili; XmlIgnore keeps it out of XML.
        ''' </summary>
        <System.ComponentModel.Browsable(False), System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Overrides Property Variabile() As Variabile
            Get
                Return Nothing
            End Get
            Set(ByVal Value As Variabile)

            End Set
        End Property

        ''' <summary>
        ''' Excluded from XML; tTrendForeColor carries the same value as a string.
        ''' </summary>
        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie"), _
        System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TrendForeColor() As Color
            Get
                Return Me.mTrendForeColor
            End Get
            Set(ByVal Value As Color)
                Me.mTrendForeColor = Value
            End Set
        End Property

        ''' <summary>
        ''' Hidden from the grid. XML serialization reads and writes the fore color here through
        ''' Metodi.Color2String and Metodi.String2Color, and setting it replaces the Color that
        ''' TrendForeColor returns.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public Property tTrendForeColor() As String
            Get
                Return Metodi.Color2String(Me.mTrendForeColor)
            End Get
            Set(ByVal Value As String)
                Me.mTrendForeColor = Metodi.String2Color(Value)
            End Set
        End Property

        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie"), _
       System.Xml.Serialization.XmlIgnoreAttribute()> _
       Public Property TrendBackColor() As Color
            Get
                Return Me.mTrendBackColor
            End Get
            Set(ByVal Value As Color)
                Me.mTrendBackColor = Value
            End Set
        End Property

        ''' <summary>
        ''' String form of TrendBackColor for XML, handled the same way as tTrendForeColor.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public Property tTrendBackColor() As String
            Get
                Return Metodi.Color2String(Me.mTrendBackColor)
            End Get
            Set(ByVal Value As String)
                Me.mTrendBackColor = Metodi.String2Color(Value)
            End Set
        End Property

        ''' <summary>
        ''' No check ties this value to TrendMaxY; both are written unchanged to TREND_Y_MIN and
        ''' TREND_Y_MAX.
        ''' </summary>
        <GlobalizedCategoryAttribute("Comportamento", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property TrendMinY() As Integer
            Get
                Return Me.mTrendMinY
            End Get
            Set(ByVal Value As Integer)
                Me.mTrendMinY = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Comportamento", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property TrendMaxY() As Integer
            Get
                Return Me.mTrendMaxY
            End Get
            Set(ByVal Value As Integer)
                Me.mTrendMaxY = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property TrendTitleY() As Integer
            Get
                Return Me.mTrendTitleY
            End Get
            Set(ByVal Value As Integer)
                Me.mTrendTitleY = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property TrendTitleX() As Integer
            Get
                Return Me.mTrendTitleX
            End Get
            Set(ByVal Value As Integer)
                Me.mTrendTitleX = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property TrendTitle() As String
            Get
                Return Me.mTrendTitle
            End Get
            Set(ByVal Value As String)
                Me.mTrendTitle = Value
            End Set
        End Property

        ''' <summary>
        ''' Edited in the grid with EditorVariabili. When the field is Nothing, the getter returns a
        ''' new empty collection, so GetHTML never receives Nothing, but items added to that
        ''' temporary collection are not stored.
        ''' </summary>
        <GlobalizedCategoryAttribute("Progettazione", TableName:="EVLETIX.HTML.PropGridCategorie"), _
        System.ComponentModel.Editor(GetType(EditorVariabili), GetType(System.Drawing.Design.UITypeEditor))> _
        Public Overrides Property Variabili() As VariableCollection
            Get
                If Me.mTrendVar Is Nothing Then
                    Return New VariableCollection
                Else
                    Return Me.mTrendVar
                End If
            End Get
            Set(ByVal Value As VariableCollection)
                Me.mTrendVar = Value
            End Set
        End Property

        ''' <summary>
        ''' Written unchanged to TRENDSAMPLETIME; no range is enforced here.
        ''' </summary>
        <GlobalizedCategoryAttribute("Comportamento", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property SampleTime() As Integer
            Get
                Return Me.mSampleTime
            End Get
            Set(ByVal Value As Integer)
                Me.mSampleTime = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Comportamento", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property MaxSamples() As Integer
            Get
                Return Me.mMaxSamples
            End Get
            Set(ByVal Value As Integer)
                Me.mMaxSamples = Value
                ' The cap is applied after storing, so setting 500 leaves 120, while 0 or a
                ' negative value is kept as given.
                If Me.mMaxSamples > 120 Then Me.mMaxSamples = 120
            End Set
        End Property
    End Class
End Namespace
