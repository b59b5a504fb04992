' Describes a panel that shows one bound variable next to a label, and turns its settings into
' applet PARAM tags. GetHTML reads the outer layout from ObjectBase, takes the label and value
' rectangles, fonts, colors and flags from this class, and derives a linear scale from the four
' Scala properties. X_LABEL is emitted 5 units right of LabelX (LabelX 10 gives 15), colors are
' emitted as signed ARGB integers (Color.White gives -1), and booleans are emitted as True or
' False. Color and Font properties are skipped by XML serialization and travel as string and
' integer twins: tForeColor and tBackColor through Metodi, and each font as a name plus a whole
' point size.
Imports System.Text

Namespace EVLETIX.HTML
    'Oggetto: VARPANEL
    <Serializable()> Public Class jVarPanel
        Inherits ObjectBase

        'Formato delle variabili
        Enum varFormat As Integer
            INT = 0
            FLOAT = 1
        End Enum

        'Proprietà private
        Private mBackColor As Color = Color.White
        Private mForeColor As Color = Color.Black
        ''' <summary>
        ''' Written as DECDIGITS with no range check.
        ''' </summary>
        Private mDecDigit As Integer = 2
        Private mRead_Only As Boolean = False
        Private mTrasparent As Boolean = False
        ''' <summary>
        ''' The size and name setters below rebuild these Font objects, and each setter keeps the
        ''' other half of the name and size pair.
        ''' </summary>
        Private mFontVariabile As New Font("Arial", 12)
        Private mOnlyLabelAndButton As Boolean = False
        Private mLabel As String = ""
        Private mFontLabel As New Font("Arial", 12)
        Private mLabelX As Integer = 10
        Private mLabelY As Integer = 10
        Private mLabelW As Integer = 50
        Private mLabelH As Integer = 20
        Private mVarX As Integer = 10
        Private mVarY As Integer = 30
        Private mVarW As Integer = 30
        Private mVarH As Integer = 20
        ''' <summary>
        ''' Stays Nothing until assigned; until then the Variabile getter supplies a new Variabile.
        ''' </summary>
        Private mVariabile As Variabile
        ''' <summary>
        ''' With the default ranges, 0..10000 maps onto 0..10000, which yields FACTOR 1 and
        ''' FACTORSUM 0.
        ''' </summary>
        Private mScale_Ix As Double = 0
        Private mScale_Fx As Double = 10000
        Private mScale_Iy As Double = 0
        Private mScale_Fy As Double = 10000

        'Agginge un parametro alla stringa HTML
        Private Function Parameter2HTML(ByVal name As String, ByVal value As String) As String
            ' Uses the same escaping as jTrendGraph: ampersands first, then quotes. The value must
            ' not be Nothing.
            Return "<PARAM NAME=""" & name & """ VALUE=""" & value.Replace("&", "&amp;").Replace("""", "&quot;") & """>" & vbNewLine
        End Function

        'Genera l'HTML associato all'oggetto
        Public Shadows Function GetHTML(ByVal i As Integer) As String
            'Dichiarazione variabili
            Dim sB As New StringBuilder
            'VARPANEL_X
            sB.Append(Parameter2HTML("VARPANEL_X" & i, Me.Left.ToString))
            'VARPANEL_Y
            sB.Append(Parameter2HTML("VARPANEL_Y" & i, Me.Top.ToString))
            'VARPANEL_W
            sB.Append(Parameter2HTML("VARPANEL_W" & i, Me.Width.ToString))
            'VARPANEL_H
            sB.Append(Parameter2HTML("VARPANEL_H" & i, Me.Height.ToString))
            'X_LABEL
            sB.Append(Parameter2HTML("X_LABEL" & i, (Me.LabelX + 5).ToString))
            'Y_LABEL
            sB.Append(Parameter2HTML("Y_LABEL" & i, Me.LabelY.ToString))
            'W_LABEL
            sB.Append(Parameter2HTML("W_LABEL" & i, Me.LabelWidth.ToString))
            'H_LABEL
            sB.Append(Parameter2HTML("H_LABEL" & i, Me.LabelHeight.ToString))
            'X_VAR
            sB.Append(Parameter2HTML("X_VAR" & i, Me.VarX.ToString))
            'Y_VAR
            sB.Append(Parameter2HTML("Y_VAR" & i, Me.VarY.ToString))
            'W_VAR
            sB.Append(Parameter2HTML("W_VAR" & i, Me.VarWidth.ToString))
            'H_VAR
            sB.Append(Parameter2HTML("H_VAR" & i, Me.VarHeight.ToString))

            'ONLYWITHLEDANDBUTTON
            sB.Append(Parameter2HTML("ONLYWITHLEDANDBUTTON" & i, Me.OnlyLabelAndButton.ToString))
            'VARNAME
            sB.Append(Parameter2HTML("VARNAME" & i, Me.Variabile.VarLabel))
            'VARLABEL
            sB.Append(Parameter2HTML("VARLABEL" & i, Me.Label))
            'FORMATO VARIABILE DA VISUALIZZARE
            sB.Append(Parameter2HTML("VARFORMAT" & i, Me.Variabile.Tipo))
            'DECDIGITS
            sB.Append(Parameter2HTML("DECDIGITS" & i, Me.DecDigit.ToString))
            'VARPANEL_BACKCOLOR
            sB.Append(Parameter2HTML("VARPANEL_BACKCOLOR" & i, Me.BackColor.ToArgb.ToString))
            'VARPANEL_FORECOLOR
            sB.Append(Parameter2HTML("VARPANEL_FORECOLOR" & i, Me.ForeColor.ToArgb.ToString))
            'READONLY
            sB.Append(Parameter2HTML("READONLY" & i, Me.Read_Only.ToString))
            'TRANSPARENT
            sB.Append(Parameter2HTML("TRANSPARENT" & i, Me.Trasparent.ToString))
            'FONTVAR
            sB.Append(Parameter2HTML("FONTVAR" & i, Me.FontVariabile.Name))
            'FONTVAR_SIZE
            sB.Append(Parameter2HTML("FONTVAR_SIZE" & i, Me.FontSizeVariabile.ToString))
            'FONTTEXT
            sB.Append(Parameter2HTML("FONTTEXT" & i, Me.FontLabel.Name))
            'FONTTEXT_SIZE
            sB.Append(Parameter2HTML("FONTTEXT_SIZE" & i, Me.FontSizeLabel.ToString))
            'Fattore di scala
            Dim _factor As Double = 1
            ' The scale is the line through (Scala_Ix, Scala_Iy) and (Scala_Fx, Scala_Fy), written
            ' as y = FACTOR * x + FACTORSUM. For Ix 4, Fx 20, Iy 0 and Fy 100, FACTOR is 100/16 =
            ' 6.25 and FACTORSUM is (0*20 - 100*4)/16 = -25, so 4 maps to 0 and 20 maps to 100.
            Dim _factorsum As Double = 0
            ' Both ranges must strictly increase. Otherwise, including equal ends that would
            ' divide by zero, the identity values FACTOR 1 and FACTORSUM 0 are sent.
            If mScale_Fy > mScale_Iy AndAlso mScale_Fx > mScale_Ix Then
                _factor = (mScale_Fy - mScale_Iy) / (mScale_Fx - mScale_Ix)
                _factorsum = (mScale_Iy * mScale_Fx - mScale_Fy * mScale_Ix) / (mScale_Fx - mScale_Ix)
            End If
            'FACTOR
            sB.Append(Parameter2HTML("FACTOR" & i, _factor.ToString.Replace(",", ".")))
            'FACTORSUM
            sB.Append(Parameter2HTML("FACTORSUM" & i, _factorsum.ToString.Replace(",", ".")))
            ' The FACTOR and FACTORSUM values above use the current culture's ToString, and
            ' replacing commas with dots sends 6.25 rather than 6,25 under a culture with decimal
            ' commas.
            Return sB.ToString
        End Function

        'Costruttore
        Public Sub New()
            'Inizializzo
            Tipo = tipoApplet.VarPanel
            'Posizione e dimensione iniziale
            Width = 150
            ' Sets the kind to VarPanel and a default size of 150 by 70. The label box starts at
            ' 10,10 with size 50 by 20, and the value box at 10,30 with size 30 by 20.
            Height = 70
        End Sub


        ''' <summary>
        ''' Start of the input range; it must be below Scala_Fx for the scale to apply.
        ''' </summary>
        <GlobalizedCategoryAttribute("Progettazione", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property Scala_Ix() As Double
            Get
                Return Me.mScale_Ix
            End Get
            Set(ByVal Value As Double)
                Me.mScale_Ix = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Progettazione", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property Scala_Fx() As Double
            Get
                Return Me.mScale_Fx
            End Get
            Set(ByVal Value As Double)
                Me.mScale_Fx = Value
            End Set
        End Property

        ''' <summary>
        ''' Start of the output range, onto which Scala_Ix is mapped; it must be below Scala_Fy for
        ''' the scale to apply.
        ''' </summary>
        <GlobalizedCategoryAttribute("Progettazione", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property Scala_Iy() As Double
            Get
                Return Me.mScale_Iy
            End Get
            Set(ByVal Value As Double)
                Me.mScale_Iy = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Progettazione", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property Scala_Fy() As Double
            Get
                Return Me.mScale_Fy
            End Get
            Set(ByVal Value As Double)
                Me.mScale_Fy = Value
            End Set
        End Property

        ''' <summary>
        ''' Always returns Nothing and ignores assignments, because this panel binds one variable
        ''' through Variabile.
        ''' </summary>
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
        ''' Edited with EditorVariabile. When no variable is assigned, the getter returns a fresh
        ''' Variabile, so GetHTML can read VarLabel and Tipo without a null check, but changes made
        ''' to that fresh instance are lost because it is not stored.
        ''' </summary>
        <GlobalizedCategoryAttribute("Progettazione", TableName:="EVLETIX.HTML.PropGridCategorie"), _
        System.ComponentModel.Editor(GetType(EditorVariabile), GetType(System.Drawing.Design.UITypeEditor))> _
        Public Overrides Property Variabile() As Variabile
            Get
                If Me.mVariabile Is Nothing Then
                    Return New Variabile
                Else
                    Return Me.mVariabile
                End If
            End Get
            Set(ByVal Value As Variabile)
                Me.mVariabile = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property VarHeight() As Integer
            Get
                Return mVarH
            End Get
            Set(ByVal Value As Integer)
                mVarH = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property VarWidth() As Integer
            Get
                Return mVarW
            End Get
            Set(ByVal Value As Integer)
                mVarW = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property VarY() As Integer
            Get
                Return mVarY
            End Get
            Set(ByVal Value As Integer)
                mVarY = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property VarX() As Integer
            Get
                Return mVarX
            End Get
            Set(ByVal Value As Integer)
                mVarX = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property LabelHeight() As Integer
            Get
                Return mLabelH
            End Get
            Set(ByVal Value As Integer)
                mLabelH = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property LabelWidth() As Integer
            Get
                Return mLabelW
            End Get
            Set(ByVal Value As Integer)
                mLabelW = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property LabelY() As Integer
            Get
                Return mLabelY
            End Get
            Set(ByVal Value As Integer)
                mLabelY = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property LabelX() As Integer
            Get
                Return mLabelX
            End Get
            Set(ByVal Value As Integer)
                mLabelX = Value
            End Set
        End Property
        ''' <summary>
        ''' Hidden from the grid and serialized in place of FontLabel's size. The getter rounds the
        ''' Single size with CInt, so 10.5 becomes 10. The setter rebuilds the font with the current
        ''' name, and Font(name, size) gives regular style.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public Property FontSizeLabel() As Integer
            Get
                Return CInt(mFontLabel.Size)
            End Get
            Set(ByVal Value As Integer)
                mFontLabel = New Font(mFontLabel.Name, Value)
            End Set
        End Property

        ''' <summary>
        ''' Excluded from XML; its name and size travel through tFontLabel and FontSizeLabel.
        ''' </summary>
        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie"), _
        System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FontLabel() As Font
            Get
                Return mFontLabel
            End Get
            Set(ByVal Value As Font)
                Me.mFontLabel = Value
            End Set
        End Property

        ''' <summary>
        ''' Rebuilds the font from the new name and the current rounded size, so deserializing the
        ''' name and the size in either order ends with both applied.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public Property tFontLabel() As String
            Get
                Return mFontLabel.Name
            End Get
            Set(ByVal Value As String)
                mFontLabel = New Font(Value, Me.FontSizeLabel)
            End Set
        End Property

        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property Label() As String
            Get
                Return mLabel
            End Get
            Set(ByVal Value As String)
                mLabel = Value
            End Set
        End Property

        ''' <summary>
        ''' Written as ONLYWITHLEDANDBUTTON using Boolean.ToString, that is, True or False.
        ''' </summary>
        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property OnlyLabelAndButton() As Boolean
            Get
                Return mOnlyLabelAndButton
            End Get
            Set(ByVal Value As Boolean)
                mOnlyLabelAndButton = Value
            End Set
        End Property

        ''' <summary>
        ''' Uses the same rounding and rebuild as FontSizeLabel, applied to the value font.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public Property FontSizeVariabile() As Integer
            Get
                Return CInt(mFontVariabile.Size)
            End Get
            Set(ByVal Value As Integer)
                mFontVariabile = New Font(mFontVariabile.Name, Value)
            End Set
        End Property

        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie"), _
        System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FontVariabile() As Font
            Get
                Return mFontVariabile
            End Get
            Set(ByVal Value As Font)
                mFontVariabile = Value
            End Set
        End Property

        ''' <summary>
        ''' Counterpart of tFontLabel for the value font, rebuilt with the current
        ''' FontSizeVariabile.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public Property tFontVariabile() As String
            Get
                Return mFontVariabile.Name
            End Get
            Set(ByVal Value As String)
                mFontVariabile = New Font(Value, Me.FontSizeVariabile)
            End Set
        End Property

        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property Trasparent() As Boolean
            Get
                Return mTrasparent
            End Get
            Set(ByVal Value As Boolean)
                mTrasparent = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Comportamento", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property Read_Only() As Boolean
            Get
                Return mRead_Only
            End Get
            Set(ByVal Value As Boolean)
                mRead_Only = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie")> _
        Public Property DecDigit() As Integer
            Get
                Return mDecDigit
            End Get
            Set(ByVal Value As Integer)
                mDecDigit = Value
            End Set
        End Property

        ''' <summary>
        ''' Excluded from XML, where tForeColor carries it as a string. GetHTML sends ToArgb as a
        ''' signed integer instead; for example, Color.Black gives -16777216.
        ''' </summary>
        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie"), _
        System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ForeColor() As Color
            Get
                Return Me.mForeColor
            End Get
            Set(ByVal Value As Color)
                Me.mForeColor = Value
            End Set
        End Property

        ''' <summary>
        ''' XML form of ForeColor, converted through Metodi.Color2String and Metodi.String2Color.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public Property tForeColor() As String
            Get
                Return Metodi.Color2String(Me.mForeColor)
            End Get
            Set(ByVal Value As String)
                Me.mForeColor = Metodi.String2Color(Value)
            End Set
        End Property

        <GlobalizedCategoryAttribute("Aspetto", TableName:="EVLETIX.HTML.PropGridCategorie"), _
        System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property BackColor() As Color
            Get
                Return Me.mBackColor
            End Get
            Set(ByVal Value As Color)
                Me.mBackColor = Value
            End Set
        End Property

        ''' <summary>
        ''' XML form of BackColor, converted the same way as tForeColor.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public Property tBackColor() As String
            Get
                Return Metodi.Color2String(Me.mBackColor)
            End Get
            Set(ByVal Value As String)
                Me.mBackColor = Metodi.String2Color(Value)
            End Set
        End Property
    End Class
End Namespace
