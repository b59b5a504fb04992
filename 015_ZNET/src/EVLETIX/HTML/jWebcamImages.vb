' Describes a widget that holds four image paths, their descriptions and a refresh interval, on
' top of the ObjectBase layout. The constructor seeds every path, every description and the
' interval. The path setters replace an empty string with a fixed default file name, and
' TimeRefresh clamps its input into 1..10000. No variables are bound: Variabile and Variabili
' always return Nothing. The layout properties are re-declared with Shadows to hide them from the
' PropertyGrid, and they read and write the base storage, so a base reference and a derived
' reference see the same values.
Namespace EVLETIX.HTML
    <Serializable()> _
    Public Class jWebcamImages
        Inherits ObjectBase

        Private _image1Path As String
        Private _image2Path As String
        Private _image3Path As String
        Private _image4Path As String
        Private _image1Desc As String
        Private _image2Desc As String
        Private _image3Desc As String
        Private _image4Desc As String
        Private _timeRefresh As Integer
        ''' <summary>
        ''' Bounds that the TimeRefresh setter clamps into.
        ''' </summary>
        Private Const MIN_REFRESH_TIME As Integer = 1
        Private Const MAX_REFRESH_TIME As Integer = 10000

        'Agginge un parametro alla stringa HTML
        Private Function Parameter2HTML(ByVal name As String, ByVal value As String) As String
            Return ""
        End Function

        'Genera l'HTML associato all'oggetto
        Public Shadows Function GetHTML(ByVal i As Integer) As String
            Return ""
        End Function

        'Costruttore
        Public Sub New()
            'Inizializzo
            Tipo = tipoApplet.WebcamImages

            'Posizione e dimensione iniziale
            Width = 200
            Height = 100
            'Inizializza il tempo di refresh a 10 sec
            _timeRefresh = 10
            ' The constructor assigns the fields directly, so these initial paths do not pass
            ' through the setters' empty-string rule.
            _image1Path = "_default.jpg"
            _image2Path = "_default.jpg"
            _image3Path = "_default.jpg"
            _image4Path = "_default.jpg"
            _image1Desc = ""
            _image2Desc = ""
            _image3Desc = ""
            _image4Desc = ""
        End Sub

        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property Image1Path() As String
            Get
                Return _image1Path
            End Get
            Set(ByVal Value As String)
                ' Only the empty string is replaced. Nothing throws when Length is read, and any
                ' other text, including spaces, is stored as given.
                If Value.Length = 0 Then
                    Value = "webcam_default.jpg"
                End If
                _image1Path = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property Image2Path() As String
            Get
                Return _image2Path
            End Get
            Set(ByVal Value As String)
                ' Same rule as Image1Path.
                If Value.Length = 0 Then
                    Value = "webcam_default.jpg"
                End If
                _image2Path = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie")> _
         Public Property Image3Path() As String
            Get
                Return _image3Path
            End Get
            Set(ByVal Value As String)
                ' Same rule as Image1Path.
                If Value.Length = 0 Then
                    Value = "webcam_default.jpg"
                End If
                _image3Path = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property Image4Path() As String
            Get
                Return _image4Path
            End Get
            Set(ByVal Value As String)
                ' Same rule as Image1Path.
                If Value.Length = 0 Then
                    Value = "webcam_default.jpg"
                End If
                _image4Path = Value
            End Set
        End Property

        ''' <summary>
        ''' Descriptions are stored as given, with no default substitution; the constructor starts
        ''' them empty.
        ''' </summary>
        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property Image1Desc() As String
            Get
                Return _image1Desc
            End Get
            Set(ByVal Value As String)
                _image1Desc = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property Image2Desc() As String
            Get
                Return _image2Desc
            End Get
            Set(ByVal Value As String)
                _image2Desc = Value
            End Set
        End Property

         <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie")> _
         Public Property Image3Desc() As String
            Get
                Return _image3Desc
            End Get
            Set(ByVal Value As String)
                _image3Desc = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie")> _
         Public Property Image4Desc() As String
            Get
                Return _image4Desc
            End Get
            Set(ByVal Value As String)
                _image4Desc = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Comportamento", TableName:="EVLETIX.HTML.PropGridCategorie")> _
          Public Property TimeRefresh() As Integer
            Get
                Return _timeRefresh
            End Get
            Set(ByVal Value As Integer)
                ' Value is an Integer, so IsNumeric is true and the clamp always runs: 0 becomes 1
                ' and 20000 becomes 10000.
                If IsNumeric(Value) Then
                    If Value < MIN_REFRESH_TIME Then Value = MIN_REFRESH_TIME
                    If Value > MAX_REFRESH_TIME Then Value = MAX_REFRESH_TIME
                    _timeRefresh = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Always returns Nothing and drops assignments; XmlIgnore keeps it out of XML.
        ''' </summary>
        <System.ComponentModel.Browsable(False), System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Overrides Property Variabile() As Variabile
            Get
                Return Nothing
            End Get
            Set(ByVal Value As Variabile)
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute(), System.ComponentModel.Browsable(False)> _
        Public Overrides Property Variabili() As VariableCollection
            Get
                'Non permetto impostazione nè lettura
                Return Nothing
            End Get
            Set(ByVal Value As VariableCollection)
            End Set
        End Property

        ''' <summary>
        ''' Shadows with Browsable(False) hides Height from the grid while still storing it in
        ''' MyBase.Height. Width, Top and Left below follow the same pattern.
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
