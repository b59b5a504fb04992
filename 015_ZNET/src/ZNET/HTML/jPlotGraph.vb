Namespace ZNET.HTML
    ''' <summary>
    ''' Trend chart for several variables. Its parameter names carry no prefix and no element index.
    ''' </summary>
    <Serializable()> _
    Public Class jPlotGraph
        Inherits ObjectBase
        ''' <summary>
        ''' Holds the collection behind Variabili. The constructor fills it, and it becomes Nothing
        ''' only if Nothing is assigned through the Variabili setter.
        ''' </summary>
        Private mPlotVariable As VariableCollection
        ''' <summary>
        ''' Default for PlotReadInterval. GetHTML writes it as the READ_INTERVAL parameter.
        ''' </summary>
        Private mPlotReadInterval As Integer = 2000
        ''' <summary>
        ''' Default for PlotNumeroCampioni. GetHTML writes it as the NUM_CAMPIONI parameter.
        ''' </summary>
        Private mPlotNumeroCampioni As Integer = 50

        ''' <summary>
        ''' Builds one PARAM tag per call and ends it with CR LF. For example, name "W" and value
        ''' "200" give &lt;PARAM NAME="W" VALUE="200"&gt;. Name and value are inserted as given.
        ''' </summary>
        Private Function Parameter2HTML(ByVal name As String, ByVal value As String) As String
            Return "<PARAM NAME=""" & name & """ VALUE=""" & value & """>" & vbCrLf
        End Function

        ''' <summary>
        ''' Returns only PARAM tags, in a fixed order: five header parameters, then four per
        ''' variable. With two variables that is 5 + 8 = 13 tags.
        ''' </summary>
        Public Function GetHTML() As String
            Dim strHTML As New System.Text.StringBuilder
            ' N_VARS always equals the number of VAR_ groups written below. With three variables
            ' they are numbered 0 to 2.
            strHTML.Append(Parameter2HTML("N_VARS", Variabili.Count.ToString))
            strHTML.Append(Parameter2HTML("READ_INTERVAL", PlotReadInterval.ToString))
            ' Neither value is range-checked; whatever was entered is written.
            strHTML.Append(Parameter2HTML("NUM_CAMPIONI", PlotNumeroCampioni.ToString))
            strHTML.Append(Parameter2HTML("W", Width.ToString))
            strHTML.Append(Parameter2HTML("H", Height.ToString))
            ' Starts at 0 and is incremented after each variable's four tags, so every suffix
            ' matches the variable's position in the collection.
            Dim cont As Integer = 0

            Dim vel As Variabile
            ' For Each reads Variabili once. If the field is Nothing, the loop runs over a fresh
            ' empty collection and writes no VAR_ tags.
            For Each vel In Variabili
                strHTML.Append(Parameter2HTML("VAR_ADDR_" & cont, vel.VarLabel))
                strHTML.Append(Parameter2HTML("VAR_NAME_" & cont, vel.VarName))
                ' Tipo is converted to a string implicitly.
                strHTML.Append(Parameter2HTML("VAR_TYPE_" & cont, vel.Tipo))
                strHTML.Append(Parameter2HTML("VAR_COLOR_" & cont, GetHexColor(vel.PenColor)))

                cont += 1
            Next


            Return strHTML.ToString
        End Function

        ''' <summary>
        ''' Width and Height go through the shadowed properties into the base values, so a new chart
        ''' is 200 by 150.
        ''' </summary>
        Public Sub New()
            Tipo = tipoApplet.PlotPanel
            mPlotVariable = New VariableCollection
            Width = 200
            Height = 150
        End Sub

        ''' <summary>
        ''' Always reads as Nothing, and assignments are discarded. XmlIgnore keeps it out of XML
        ''' serialization, and Browsable(False) hides it from the grid. The plotted variables come
        ''' from Variabili instead.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        <System.ComponentModel.Browsable(False)> _
        Public Overrides Property Variabile() As Variabile
            Get
                Return Nothing
            End Get
            Set(ByVal Value As Variabile)
            End Set
        End Property

        ''' <summary>
        ''' The value is stored without validation and shown under the "Comportamento" category of
        ''' the property grid.
        ''' </summary>
        <GlobalizedCategoryAttribute("Comportamento", TableName:="ZNET.HTML.PropGridCategorie")> _
        Public Property PlotNumeroCampioni() As Integer
            Get
                Return mPlotNumeroCampioni
            End Get
            Set(ByVal Value As Integer)
                mPlotNumeroCampioni = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Comportamento", TableName:="ZNET.HTML.PropGridCategorie")> _
        Public Property PlotReadInterval() As Integer
            Get
                Return mPlotReadInterval
            End Get
            Set(ByVal Value As Integer)
                mPlotReadInterval = Value
            End Set
        End Property

        ''' <summary>
        ''' Edited in the property grid through EditorVariabili.
        ''' </summary>
        <GlobalizedCategoryAttribute("Progettazione", TableName:="ZNET.HTML.PropGridCategorie")> _
            <System.ComponentModel.Editor(GetType(EditorVariabili), GetType(System.Drawing.Design.UITypeEditor))> _
            Public Overrides Property Variabili() As VariableCollection
            Get
                ' When Nothing has been assigned, a new empty collection is returned, so GetHTML
                ' writes N_VARS 0 instead of failing.
                If mPlotVariable IsNot Nothing Then
                    Return mPlotVariable
                Else
                    ' This collection is not stored in mPlotVariable. Items added to it are lost,
                    ' and each read returns a different empty collection.
                    Return New VariableCollection()
                End If
            End Get
            Set(ByVal Value As VariableCollection)
                ' Nothing is accepted here; the getter then covers for it.
                mPlotVariable = Value
            End Set
        End Property

        ''' <summary>
        ''' The geometry is hidden from the property grid. Only Width and Height reach the HTML; Top
        ''' and Left are not written by GetHTML.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public Shadows Property Height() As Integer
            Get
                Return MyBase.Height
            End Get
            Set(ByVal Value As Integer)
                MyBase.Height = Value
            End Set
        End Property
        ''' <summary>
        ''' Like Height, this only forwards to MyBase. A jPlotGraph reference and an ObjectBase
        ''' reference therefore see the same value; only grid visibility differs.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
            Public Shadows Property Width() As Integer
            Get
                Return MyBase.Width
            End Get
            Set(ByVal Value As Integer)
                MyBase.Width = Value
            End Set
        End Property


        <System.ComponentModel.Browsable(False)> _
            Public Shadows Property Top() As Integer
            Get
                Return MyBase.Top
            End Get
            Set(ByVal Value As Integer)
                MyBase.Top = Value
            End Set
        End Property
        ''' <summary>
        ''' Forwards to the base value, which GetHTML does not write, as with Top.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
            Public Shadows Property Left() As Integer
            Get
                Return MyBase.Left
            End Get
            Set(ByVal Value As Integer)
                MyBase.Left = Value
            End Set
        End Property

    End Class
End Namespace
