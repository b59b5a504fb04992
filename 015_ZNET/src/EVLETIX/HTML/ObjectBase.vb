' Holds the position, size and widget kind that the HTML widget classes share, and leaves the
' variable binding to subclasses through two abstract properties, Variabile for one variable and
' Variabili for a collection. The ExpandableObjectConverter lets a PropertyGrid expand an instance
' into its properties. Left, Top, Width and Height are grouped under the Layout category there.
' All four start at zero unless a subclass constructor sets them.
Namespace EVLETIX.HTML
    <System.ComponentModel.TypeConverter(GetType(System.ComponentModel.ExpandableObjectConverter)), Serializable()> Public MustInherit Class ObjectBase
        Inherits GlobalizedObject

        Private mLeft As Integer
        Private mTop As Integer
        Private mWidth As Integer
        Private mHeight As Integer
        Private mTipo As tipoApplet

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Lets a subclass fix its widget kind when it is built; the parameterless constructor
        ''' leaves Tipo at the enum's zero value.
        ''' </summary>
        Public Sub New(ByVal t As tipoApplet)
            mTipo = t
        End Sub

        ''' <summary>
        ''' Hidden from the PropertyGrid, so the kind can only be changed in code.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public Property Tipo() As tipoApplet
            Get
                Return Me.mTipo
            End Get
            Set(ByVal Value As tipoApplet)
                Me.mTipo = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Layout", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property Height() As Integer
            Get
                Return Me.mHeight
            End Get
            Set(ByVal Value As Integer)
                Me.mHeight = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Layout", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property Width() As Integer
            Get
                Return Me.mWidth
            End Get
            Set(ByVal Value As Integer)
                Me.mWidth = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Layout", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property Left() As Integer
            Get
                Return Me.mLeft
            End Get
            Set(ByVal Value As Integer)
                Me.mLeft = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Layout", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property Top() As Integer
            Get
                Return Me.mTop
            End Get
            Set(ByVal Value As Integer)
                Me.mTop = Value
            End Set
        End Property

        ''' <summary>
        ''' Subclasses that bind several variables return a collection here and Nothing from
        ''' Variabile, or the reverse, or Nothing from both.
        ''' </summary>
        Public MustOverride Property Variabili() As VariableCollection
        Public MustOverride Property Variabile() As Variabile

        Public Function GetHTML() As String
            'Nessuna implementazione
            Return ""
        End Function

    End Class

End Namespace
