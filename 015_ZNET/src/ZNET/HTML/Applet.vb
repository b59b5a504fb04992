' Classes in this namespace describe page elements derived from ObjectBase: an image, a totalizer
' graph, a toggle button, a bar graph and a simulator. Each constructor sets Tipo and a default
' size, and grid-visible properties carry category attributes. The GetHTML methods turn an
' element's state into <PARAM> lines, mostly with an index i appended to each name so several
' elements of one kind can share a page. Color and Font properties are excluded from XML, and
' their string twins carry them instead. jImage copies files under the project folder
' (Progetto.Cartella), and InitFileEditor supplies the dialog behind jACPMsimulator.InitFile.
Imports System.Drawing
Imports System.Text
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.Drawing.Design
Imports Landador.Utility

Namespace ZNET.HTML
''' <summary>
''' Image element: the Image setter copies a chosen file into the project's Images folder, and
''' GetHTML later writes a resized copy into the HTML folder and emits position, size and file
''' parameters.
''' </summary>
<Serializable()> Public Class jImage
    Inherits ObjectBase

#Region "Costanti"
    ''' <summary>
    ''' Holds only a file name relative to Progetto.Cartella\Images, never the full source path.
    ''' </summary>
    Private mImage As String = ""
    Private mImageLink As String = ""
    ''' <summary>
    ''' Created in the constructor and never replaced, because the Variabile setter discards what it
    ''' receives.
    ''' </summary>
    Private mVariabile As Variabile
#End Region

#Region "Proprieta"
    ''' <summary>
    ''' Hidden from the grid and from XML; the getter yields Nothing and assignments are dropped.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute(), Browsable(False)> Public Overrides Property Variabili() As VariableCollection
        Get
            Return Nothing : End Get
        Set(ByVal Value As VariableCollection)
        End Set
    End Property

    ''' <summary>
    ''' Always returns the dummy instance from the constructor, so callers of this type never get
    ''' Nothing here.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute(), Browsable(False)> Public Overrides Property Variabile() As Variabile
        Get
            Return mVariabile
        End Get
        Set(ByVal Value As Variabile)

        End Set
    End Property

    ''' <summary>
    ''' Progetto must already be set when this is assigned, otherwise the stored name becomes empty.
    ''' </summary>
    <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie"), Editor(GetType(jImageImageEditor), GetType(UITypeEditor))> Property Image() As String
        Get
            Return mImage
        End Get
        Set(ByVal Value As String)
            If Value.Length > 0 Then
                If Not Progetto Is Nothing Then
                    ' Example: with Cartella "D:\proj" and Value "C:\pics\logo.png", the file goes
                    ' to D:\proj\Images\logo.png and "logo.png" is stored.
                    Dim AppletPath As String = Progetto.Cartella & "\Images\"
                    Dim FileName As String = System.IO.Path.GetFileName(Value)
                    ' A file already present under that name is kept, not overwritten, so a
                    ' different picture with the same name is not copied. A bare name that is
                    ' already in Images, such as one restored from XML, also causes no copy.
                    If Not System.IO.File.Exists(AppletPath & FileName) Then
                        If Not System.IO.Directory.Exists(AppletPath) Then
                            System.IO.Directory.CreateDirectory(AppletPath)
                        End If
                        System.IO.File.Copy(Value, AppletPath & FileName)
                    End If
                    mImage = FileName
                Else
                    mImage = ""
                End If
            Else
                mImage = ""
            End If
        End Set
    End Property

    <GlobalizedCategoryAttribute("Comportamento", TableName:="ZNET.HTML.PropGridCategorie")> Property ImageLink() As String
        Get
            Return mImageLink
        End Get
        Set(ByVal Value As String)
            mImageLink = Value
        End Set
    End Property

    ''' <summary>
    ''' True whenever ImageLink holds any text.
    ''' </summary>
    <Browsable(False)> Public Function IsLink() As Boolean
        Return mImageLink.Length > 0
    End Function
#End Region

#Region "Costruttore"
    Sub New()
        Tipo = tipoApplet.Image
        Width = 200
        Height = 100

        ' Gives the otherwise unused Variabile property a fixed, recognisable placeholder.
        mVariabile = New Variabile
        mVariabile.VarName = "$VAR_DUMMY$"

    End Sub
#End Region

#Region "Metodi Pubblici"

    ''' <summary>
    ''' i numbers this element among its siblings, and nome goes into the output file name, so
    ''' images on different pages or slots don't collide. Needs Progetto whenever Image is not
    ''' empty.
    ''' </summary>
    Public Function GetHTML(ByVal i As Integer, ByVal nome As String) As String

        Dim html As New StringBuilder

        ' The names become IMAGE_X<i>, IMAGE_Y<i> and so on through Parameter2HTML.
        html.Append(Parameter2HTML("X" & i, Left.ToString))
        html.Append(Parameter2HTML("Y" & i, Top.ToString))
        html.Append(Parameter2HTML("W" & i, Width.ToString))
        html.Append(Parameter2HTML("H" & i, Height.ToString))
        ' Example: Image "logo.png", nome "page1", i 2 gives "logo_page1_2.png". With no image the
        ' parameter is still written, as "_page1_2".
        html.Append(Parameter2HTML("FILE" & i, System.IO.Path.GetFileNameWithoutExtension(Image) & "_" & nome & "_" & i & System.IO.Path.GetExtension(Image)))

        ' copio l'immagine e la ridimensiono
        If Image.Length > 0 Then
            ' Reads the copy stored by the Image setter, not the original path the user picked.
            Dim ImgSrc As System.Drawing.Image = System.Drawing.Image.FromFile(IO.Path.Combine(Progetto.Cartella, "Images", Image))
            ' The Bitmap constructor scales the source to the element's current Width and Height,
            ' so resizing the element changes the generated file.
            Dim ImgRes As System.Drawing.Bitmap = New Bitmap(ImgSrc, Width, Height)
            ' Saved under the same name that the FILE parameter announces, so the two must stay in
            ' step if either is changed.
            ImgRes.Save(IO.Path.Combine(Progetto.Cartella, "HTML", System.IO.Path.GetFileNameWithoutExtension(Image) & "_" & nome & "_" & i & System.IO.Path.GetExtension(Image)))
        End If


        Return html.ToString

    End Function

#End Region

#Region "Implementazione degli MT"

    ''' <summary>
    ''' Example: name "X3" and value "10" give &lt;PARAM NAME="IMAGE_X3" VALUE="10"&gt;. The value
    ''' is inserted without escaping.
    ''' </summary>
    Private Function Parameter2HTML(ByVal name As String, ByVal value As String) As String
        Return "<PARAM NAME=""IMAGE_" & name & """ VALUE=""" + value + """>" & vbCrLf
    End Function

#End Region

End Class 'jImage


''' <summary>
''' Totalizer graph element: it exposes plot sizes, legend columns, data file, graph type and
''' refresh settings, and hides the inherited position, size and variable properties from the grid.
''' </summary>
<Serializable()> Public Class jGraficoTotalizzatori
    Inherits ObjectBase

#Region "Costanti"
    ''' <summary>
    ''' The plot sizes are independent of the element's Width and Height, which the constructor sets
    ''' separately.
    ''' </summary>
    Private mMainPlotWidth As Integer = 700
    Private mMainPlotHeight As Integer = 600
    Private mOverviewPlotWidth As Integer = 300
    Private mOverviewPlotHeight As Integer = 200
    Private mLegendColumns As Integer = 1
    Private mDataFile As String = String.Empty
    Private mGraphType As GraphTypeEnum = GraphTypeEnum.Bars
    Private mAutoRefresh As Integer = 3600
    Public Enum GraphTypeEnum
        Bars
        Lines
    End Enum

#End Region

#Region "Costruttore"
    Sub New()
        Tipo = tipoApplet.GraficoTotalizzatori
        Width = 1024
        Height = 768
    End Sub
#End Region


    <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie")> Property MainPlotWidth() As Integer
        Get
            Return mMainPlotWidth
        End Get
        Set(ByVal Value As Integer)
            ' Zero or negative input is ignored and the previous value stays; the same rule holds
            ' for the other size and column setters below.
            If Value > 0 Then
                mMainPlotWidth = Value
            End If
        End Set
    End Property


    <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie")> Property MainPlotHeight() As Integer
        Get
            Return mMainPlotHeight
        End Get
        Set(ByVal Value As Integer)
            If Value > 0 Then
                mMainPlotHeight = Value
            End If
        End Set
    End Property

    <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie")> Property OverviewPlotWidth() As Integer
        Get
            Return mOverviewPlotWidth
        End Get
        Set(ByVal Value As Integer)
            If Value > 0 Then
                mOverviewPlotWidth = Value
            End If
        End Set
    End Property

    <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie")> Property OverviewPlotHeight() As Integer
        Get
            Return mOverviewPlotHeight
        End Get
        Set(ByVal Value As Integer)
            If Value > 0 Then
                mOverviewPlotHeight = Value
            End If
        End Set
    End Property

    <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie")> Property LegendColumns() As Integer
        Get
            Return mLegendColumns
        End Get
        Set(ByVal Value As Integer)
            If Value > 0 Then
                mLegendColumns = Value
            End If
        End Set
    End Property

    <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie")> Property DataFile() As String
        Get
            Return mDataFile
        End Get
        Set(ByVal Value As String)
            mDataFile = Value
        End Set
    End Property

    <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie")> Property GraphType() As GraphTypeEnum
        Get
            Return mGraphType
        End Get
        Set(ByVal Value As GraphTypeEnum)
            mGraphType = Value
        End Set
    End Property

    <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie")> Property AutoRefresh() As Integer
        Get
            Return mAutoRefresh
        End Get
        Set(ByVal Value As Integer)
            ' Clamped to 0..86400; for example -5 is stored as 0 and 100000 as 86400.
            If Value < 0 Then
                Value = 0
            End If
            If Value > 86400 Then
                Value = 86400
            End If
            mAutoRefresh = Value
        End Set
    End Property

#Region "Metodi Pubblici"

    ''' <summary>
    ''' Produces no parameters for this element.
    ''' </summary>
    Public Function GetHTML(ByVal i As Integer) As String

        Return ""

    End Function

#End Region

#Region "Implementazione degli MT"
    ''' <summary>
    ''' Variabile and Variabili are hidden from the grid and from XML; getters yield Nothing and
    ''' setters discard input.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore(), Browsable(False)> Public Overrides Property Variabile() As Variabile
        Get
            Return Nothing : End Get
        Set(ByVal Value As Variabile)
        End Set
    End Property


    <System.Xml.Serialization.XmlIgnoreAttribute(), Browsable(False)> Public Overrides Property Variabili() As VariableCollection
        Get
            Return Nothing : End Get
        Set(ByVal Value As VariableCollection)
        End Set
    End Property

    Private Function Parameter2HTML(ByVal name As String, ByVal value As String) As String
        Return ""
    End Function

#End Region

#Region "Proprieta oscurate"

    ''' <summary>
    ''' These shadowing properties only forward to the base class; they exist so Browsable(False)
    ''' removes position and size from the property grid for this type.
    ''' </summary>
    <Browsable(False)> Public Shadows Property Height() As Integer
        Get
            Return MyBase.Height
        End Get
        Set(ByVal Value As Integer)
            MyBase.Height = Value
        End Set
    End Property

    <Browsable(False)> Public Shadows Property Width() As Integer
        Get
            Return MyBase.Width
        End Get
        Set(ByVal Value As Integer)
            MyBase.Width = Value
        End Set
    End Property

    <Browsable(False)> Public Shadows Property Top() As Integer
        Get
            Return MyBase.Top
        End Get
        Set(ByVal Value As Integer)
            MyBase.Top = Value
        End Set
    End Property

    <Browsable(False)> Public Shadows Property Left() As Integer
        Get
            Return MyBase.Left
        End Get
        Set(ByVal Value As Integer)
            MyBase.Left = Value
        End Set
    End Property

#End Region

End Class 'GraficoTotalizzatori

''' <summary>
''' Two-state button bound to one Variabile: each state has its own label, back color, text color
''' and the value that GetHTML passes on as a parameter.
''' </summary>
<Serializable()> Public Class jButtonToggle
    Inherits ObjectBase

#Region "Costanti"
    Private _strON As String = "ON"
    Private _strOFF As String = "OFF"
    Private _colorON As Color = Color.Green
    Private _colorOFF As Color = Color.Red

    Private _textColorON As Color = Color.Black
    Private _textColorOFF As Color = Color.Black

    ''' <summary>
    ''' ValoreON and ValoreOFF are emitted through Double.ToString, so their text follows the
    ''' current culture's number format.
    ''' </summary>
    Private _valoreON As Double = 255
    Private _valoreOFF As Double = 0
    Private _isToggle As Boolean = False

    ''' <summary>
    ''' The font is persisted through FontSize and tTextFont, because TextFont itself is excluded
    ''' from XML.
    ''' </summary>
    Private _font As Font = New System.Drawing.Font("Tahoma", 12)
    Private _variabile As Variabile
#End Region

#Region "Costruttore"
    Sub New()
        Tipo = tipoApplet.ButtonToggle
        Width = 100
        Height = 30
    End Sub
#End Region

#Region "Proprieta"

    ''' <summary>
    ''' The getter falls back to a fresh, unstored instance when none is assigned, so changes made
    ''' to that fallback are lost on the next read. It lets GetHTML read VarLabel without a Nothing
    ''' check.
    ''' </summary>
    <GlobalizedCategoryAttribute("Progettazione", TableName:="ZNET.HTML.PropGridCategorie"), Editor(GetType(EditorVariabile), GetType(UITypeEditor))> _
    Public Overrides Property Variabile() As Variabile
        Get
            If _variabile Is Nothing Then
                Return New Variabile
            Else
                Return _variabile
            End If

        End Get
        Set(ByVal Value As Variabile)
            _variabile = Value
        End Set
    End Property

    <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie")> Property TextON() As String
        Get
            Return _strON : End Get
        Set(ByVal Value As String)
            _strON = Value
        End Set
    End Property

    <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie")> Property TextOFF() As String
        Get
            Return _strOFF : End Get
        Set(ByVal Value As String)
            _strOFF = Value
        End Set
    End Property

    ''' <summary>
    ''' Font.Size is a Single converted to Integer on read, so 12.5 reads back as 12. Setting it
    ''' builds a new Font that keeps the current name.
    ''' </summary>
    <Browsable(False)> Property FontSize() As Integer
        Get
            Return _font.Size
        End Get
        Set(ByVal Value As Integer)
            _font = New System.Drawing.Font(_font.Name, Value)
        End Set
    End Property

    <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie"), System.Xml.Serialization.XmlIgnoreAttribute()> Property TextFont() As Font
        Get
            Return _font : End Get
        Set(ByVal Value As Font)
            _font = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter keeps the current size through FontSize, and FontSize keeps the current name, so
    ''' restoring the two in either order gives the same font.
    ''' </summary>
    <Browsable(False)> Property tTextFont() As String
        Get
            Return _font.Name : End Get
        Set(ByVal Value As String)
            _font = New System.Drawing.Font(Value, FontSize)
        End Set
    End Property


    ''' <summary>
    ''' Each Color property here is XmlIgnore'd and paired with a hidden string property
    ''' (tTextColorON and so on) that XmlSerializer does write. Color2String and String2Color
    ''' convert between the two forms.
    ''' </summary>
    <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie"), System.Xml.Serialization.XmlIgnoreAttribute()> Property TextColorON() As System.Drawing.Color
        Get
            Return _textColorON : End Get
        Set(ByVal Value As System.Drawing.Color)
            _textColorON = Value
        End Set
    End Property

    <Browsable(False)> Property tTextColorON() As String
        Get
            Return Color2String(_textColorON) : End Get
        Set(ByVal Value As String)
            _textColorON = String2Color(Value)
        End Set
    End Property

    <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie"), System.Xml.Serialization.XmlIgnoreAttribute()> Property TextColorOFF() As System.Drawing.Color
        Get
            Return _textColorOFF : End Get
        Set(ByVal Value As System.Drawing.Color)
            _textColorOFF = Value
        End Set
    End Property

    <Browsable(False)> Property tTextColorOFF() As String
        Get
            Return Color2String(_textColorOFF) : End Get
        Set(ByVal Value As String)
            _textColorOFF = String2Color(Value)
        End Set
    End Property


    <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie"), System.Xml.Serialization.XmlIgnoreAttribute()> Property BackColorON() As System.Drawing.Color
        Get
            Return _colorON : End Get
        Set(ByVal Value As System.Drawing.Color)
            _colorON = Value
        End Set
    End Property

    <Browsable(False)> Property tBackColorON() As String
        Get
            Return Color2String(_colorON) : End Get
        Set(ByVal Value As String)
            _colorON = String2Color(Value)
        End Set
    End Property

    <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie"), System.Xml.Serialization.XmlIgnoreAttribute()> Property BackColorOFF() As System.Drawing.Color
        Get
            Return _colorOFF : End Get
        Set(ByVal Value As System.Drawing.Color)
            _colorOFF = Value
        End Set
    End Property

    <Browsable(False)> Property tBackColorOFF() As String
        Get
            Return Color2String(_colorOFF) : End Get
        Set(ByVal Value As String)
            _colorOFF = String2Color(Value)
        End Set
    End Property

    <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie")> Property IsToggle() As Boolean
        Get
            Return _isToggle
        End Get
        Set(ByVal Value As Boolean)
            _isToggle = Value
        End Set
    End Property

    <GlobalizedCategoryAttribute("Progettazione", TableName:="ZNET.HTML.PropGridCategorie")> Property ValoreON() As Double
        Get
            Return _valoreON
        End Get
        Set(ByVal Value As Double)
            _valoreON = Value
        End Set
    End Property

    <GlobalizedCategoryAttribute("Progettazione", TableName:="ZNET.HTML.PropGridCategorie")> Property ValoreOFF() As Double
        Get
            Return _valoreOFF
        End Get
        Set(ByVal Value As Double)
            _valoreOFF = Value
        End Set
    End Property

#End Region

#Region "Implementazione degli MT"
    ''' <summary>
    ''' Only the single Variabile is used by this type, so the collection is hidden and inert.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute(), Browsable(False)> Public Overrides Property Variabili() As VariableCollection
        Get
            Return Nothing : End Get
        Set(ByVal Value As VariableCollection)
        End Set
    End Property

    Private Function Parameter2HTML(ByVal name As String, ByVal value As String) As String
        ' "&" is replaced before the quote so the ampersand in "&quot;" is not escaped again. For
        ' example, a"b&c becomes a&quot;b&amp;c, which keeps labels with quotes from ending the
        ' VALUE attribute.
        Return "<PARAM NAME=""" & name & """ VALUE=""" + value.Replace("&", "&amp;").Replace("""", "&quot;") + """>" & vbCrLf
    End Function

#End Region

#Region "Metodi Pubblici"

    ''' <summary>
    ''' Emits sixteen BUTTON_* parameters suffixed with i. Unlike the other elements' names, these
    ''' carry no prefix added by Parameter2HTML.
    ''' </summary>
    Public Function GetHTML(ByVal i As Integer) As String

        Dim html As New StringBuilder

        ' Goes through the Variabile property, so an unassigned variable gives the label of a new
        ' instance.
        html.Append(Parameter2HTML("BUTTON_VARNAME" & i, Variabile.VarLabel))
        html.Append(Parameter2HTML("BUTTON_LABELON" & i, TextON))
        html.Append(Parameter2HTML("BUTTON_LABELOFF" & i, TextOFF))
        html.Append(Parameter2HTML("BUTTON_COLORON" & i, GetHexColor(BackColorON)))
        html.Append(Parameter2HTML("BUTTON_COLOROFF" & i, GetHexColor(BackColorOFF)))
        html.Append(Parameter2HTML("BUTTON_TEXTCOLORON" & i, GetHexColor(TextColorON)))
        html.Append(Parameter2HTML("BUTTON_TEXTCOLOROFF" & i, GetHexColor(TextColorOFF)))
        html.Append(Parameter2HTML("BUTTON_VALOREON" & i, ValoreON.ToString))
        html.Append(Parameter2HTML("BUTTON_VALOREOFF" & i, ValoreOFF.ToString))
        html.Append(Parameter2HTML("BUTTON_FONT" & i, TextFont.Name))
        ' Uses the rounded integer size, not the Single stored in the font.
        html.Append(Parameter2HTML("BUTTON_FONT_SIZE" & i, FontSize.ToString))
        ' Boolean.ToString writes "True" or "False".
        html.Append(Parameter2HTML("BUTTON_TOGGLE" & i, IsToggle.ToString))
        html.Append(Parameter2HTML("BUTTON_X" & i, Left.ToString))
        html.Append(Parameter2HTML("BUTTON_Y" & i, Top.ToString))
        html.Append(Parameter2HTML("BUTTON_W" & i, Width.ToString))
        html.Append(Parameter2HTML("BUTTON_H" & i, Height.ToString))

        Return html.ToString

    End Function

#End Region

#Region "Proprieta oscurate"

    <Browsable(False)> Public Shadows Property Height() As Integer
        Get
            Return MyBase.Height
        End Get
        Set(ByVal Value As Integer)
            MyBase.Height = Value
        End Set
    End Property

    <Browsable(False)> Public Shadows Property Width() As Integer
        Get
            Return MyBase.Width
        End Get
        Set(ByVal Value As Integer)
            MyBase.Width = Value
        End Set
    End Property

    <Browsable(False)> Public Shadows Property Top() As Integer
        Get
            Return MyBase.Top
        End Get
        Set(ByVal Value As Integer)
            MyBase.Top = Value
        End Set
    End Property

    <Browsable(False)> Public Shadows Property Left() As Integer
        Get
            Return MyBase.Left
        End Get
        Set(ByVal Value As Integer)
            MyBase.Left = Value
        End Set
    End Property

#End Region

End Class

'//////////////////////////////////////////////////////////////////////////////////////////////////

<Serializable()> Public Class jBarGraph
    Inherits ObjectBase


#Region "Proprieta Occultate"

    ''' <summary>
    ''' Only the single Variabile property is used by the bar graph; the collection is hidden from
    ''' grid and XML.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute(), Browsable(False)> Public Overrides Property Variabili() As VariableCollection
        Get
            Return Nothing : End Get
        Set(ByVal Value As VariableCollection)
        End Set
    End Property

#End Region

#Region "Costanti"
    Private mWithString As Boolean = True
    Private mWithBorder As Boolean = True
    Private mTransparent As Boolean = False
    Private mOrientation As BarOrientation = BarOrientation.HORIZONTAL
    Private mValoreMax As Integer = 100
    Private mValoreMin As Integer = 0
    Private mBarColor As Color = Color.Blue
    Private mVariabile As Variabile

#End Region

    ''' <summary>
    ''' Prefixes each name with PROGRESS_; for example "MAX0" becomes PROGRESS_MAX0. Values are not
    ''' escaped.
    ''' </summary>
    Private Function Parameter2HTML(ByVal name As String, ByVal value As String) As String
        Return "<PARAM NAME=""PROGRESS_" & name & """ VALUE=""" + value + """>" & vbCrLf
    End Function

#Region "Metodi Pubblici"

    ''' <summary>
    ''' Writes thirteen parameters: position and size first, then display flags, the variable label,
    ''' limits, color and format.
    ''' </summary>
    Public Function GetHTML(ByVal i As Integer) As String

        Dim html As New StringBuilder

        ' Restituisco la stringa
        html.Append(Parameter2HTML("X" & i, Left.ToString))
        html.Append(Parameter2HTML("Y" & i, Top.ToString))
        html.Append(Parameter2HTML("W" & i, Width.ToString))
        html.Append(Parameter2HTML("H" & i, Height.ToString))

        ' The flags are written as "True" or "False", and the orientation as the enum name,
        ' "HORIZONTAL" or "VERTICAL".
        html.Append(Parameter2HTML("WITH_STRING" & i, mWithString.ToString))
        html.Append(Parameter2HTML("WITH_BORDER" & i, mWithBorder.ToString))
        html.Append(Parameter2HTML("TRANSPARENT" & i, mTransparent.ToString))
        html.Append(Parameter2HTML("ORIENTATION" & i, mOrientation.ToString))
        ' Reads the field directly rather than the Variabile property, so it gets no fallback
        ' instance.
        html.Append(Parameter2HTML("VAR" & i, mVariabile.VarLabel))
        html.Append(Parameter2HTML("MAX" & i, mValoreMax.ToString))
        html.Append(Parameter2HTML("MIN" & i, mValoreMin.ToString))
        html.Append(Parameter2HTML("COLOR" & i, GetHexColor(mBarColor)))
        ' The format comes from the Tipo of the linked Variabile, converted to text.
        html.Append(Parameter2HTML("FORMAT" & i, mVariabile.Tipo))

        Return html.ToString

    End Function

#End Region

#Region "Costruttore"
    Sub New()
        Tipo = tipoApplet.BarGraph
        Width = 200
        Height = 100
    End Sub
#End Region

#Region "Proprieta"

    <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie"), System.Xml.Serialization.XmlIgnoreAttribute()> Property BarColor() As System.Drawing.Color
        Get
            Return mBarColor : End Get
        Set(ByVal Value As System.Drawing.Color)
            mBarColor = Value
        End Set
    End Property

    ''' <summary>
    ''' This string form is what reaches XML, since BarColor is XmlIgnore'd.
    ''' </summary>
    <Browsable(False)> Property tBarColor() As String
        Get
            Return Color2String(mBarColor) : End Get
        Set(ByVal Value As String)
            mBarColor = String2Color(Value)
        End Set
    End Property

    <GlobalizedCategoryAttribute("Comportamento", TableName:="ZNET.HTML.PropGridCategorie")> Property ValoreMin() As Integer
        Get
            Return mValoreMin : End Get
        Set(ByVal Value As Integer)
            mValoreMin = Value
        End Set
    End Property
    <GlobalizedCategoryAttribute("Comportamento", TableName:="ZNET.HTML.PropGridCategorie")> Property ValoreMax() As Integer
        Get
            Return mValoreMax : End Get
        Set(ByVal Value As Integer)
            mValoreMax = Value
        End Set
    End Property

    ''' <summary>
    ''' Same fallback as jButtonToggle: a new, unstored instance is returned while the field is
    ''' Nothing.
    ''' </summary>
    <GlobalizedCategoryAttribute("Progettazione", TableName:="ZNET.HTML.PropGridCategorie"), System.ComponentModel.Editor(GetType(EditorVariabile), GetType(UITypeEditor))> Overrides Property Variabile() As Variabile
        Get
            If Not mVariabile Is Nothing Then
                Return mVariabile
            Else
                Return New Variabile
            End If

        End Get
        Set(ByVal Value As Variabile)
            mVariabile = Value
        End Set
    End Property

    <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie")> Property Orientamento() As BarOrientation
        Get
            Return mOrientation
        End Get
        Set(ByVal Value As BarOrientation)
            mOrientation = Value
        End Set
    End Property

    <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie")> Property Transparent() As Boolean
        Get
            Return mTransparent
        End Get
        Set(ByVal Value As Boolean)
            mTransparent = Value
        End Set
    End Property

    <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie")> Property WithBorder() As Boolean
        Get
            Return mWithBorder
        End Get
        Set(ByVal Value As Boolean)
            mWithBorder = Value
        End Set
    End Property

    <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie")> Property WithString() As Boolean
        Get
            Return mWithString
        End Get
        Set(ByVal Value As Boolean)
            mWithString = Value
        End Set
    End Property

#End Region

    Public Enum BarOrientation
        VERTICAL
        HORIZONTAL
    End Enum


End Class 'BarGraph  


''' <summary>
''' Simulator element: GetHTML emits a complete positioned DIV and APPLET block rather than bare
''' parameters, and InitFile is chosen through InitFileEditor.
''' </summary>
Public Class jACPMsimulator
    Inherits ObjectBase

    Private mInitFile As String = ""

    Sub New()
        Tipo = tipoApplet.ACPIsimulator
        Width = 400
        Height = 300
    End Sub

    <Editor(GetType(InitFileEditor), GetType(UITypeEditor))> _
    Public Property InitFile() As String
        Get
            Return mInitFile
        End Get
        Set(ByVal Value As String)
            mInitFile = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute(), Browsable(False)> Public Overrides Property Variabile() As Variabile
        Get
            Return Nothing : End Get
        Set(ByVal Value As Variabile)
        End Set
    End Property


    <System.Xml.Serialization.XmlIgnoreAttribute(), Browsable(False)> Public Overrides Property Variabili() As VariableCollection
        Get
            Return Nothing : End Get
        Set(ByVal Value As VariableCollection)
        End Set
    End Property

    Public Function GetHTML() As String
        Dim html As New StringBuilder

        ' The element's Top and Left are shifted by 80 and 125 pixels; for example Top 10 and Left
        ' 20 give top: 90px and left: 145px.
        html.Append("<DIV style=""position: absolute; width: 100px; height: 100px; top: " & Top + 80 & "px; left: " & Left + 125 & "px"">" + vbCrLf)
        ' Height and Width come from the element, while the class and archive names are fixed.
        html.Append("<APPLET code=ACPMSimulator.class height=""" & Height & """width=""" & Width & """ archive=""APPLET.JAR"">" + vbCrLf)
        ' The file chosen with the InitFile editor; viewsettings.ini while none is chosen.
        html.Append("<PARAM NAME=""initfile"" VALUE=""" & If(String.IsNullOrEmpty(InitFile), "viewsettings.ini", InitFile) & """>" + vbCrLf)
        ' The remaining parameters are constant for every instance; only initfile depends on the
        ' element's state.
        html.Append("<PARAM NAME=""writevariablecgi"" VALUE=""goform/writevariable"">" + vbCrLf)
        html.Append("<PARAM NAME=""readvaraiblecgi"" VALUE=""goform/readvariable"">" + vbCrLf)
        html.Append("<PARAM NAME=""debugfile"" VALUE=""debug.properties"">" + vbCrLf)
        html.Append("<PARAM NAME=""device"" VALUE=""goform/getdata"">" + vbCrLf)
        html.Append("</APPLET>" + vbCrLf)
        html.Append("</DIV>" + vbCrLf)
        Return html.ToString
    End Function


End Class

''' <summary>
''' Property-grid editor for jACPMsimulator.InitFile that opens the frmInitFile dialog.
''' </summary>
Public Class InitFileEditor
    Inherits System.Drawing.Design.UITypeEditor

    ''' <summary>
    ''' Modal style makes the grid show a "..." button that calls EditValue.
    ''' </summary>
    Public Overloads Overrides Function GetEditStyle(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.Drawing.Design.UITypeEditorEditStyle
        Return System.Drawing.Design.UITypeEditorEditStyle.Modal
    End Function

    ''' <summary>
    ''' The current file is read from the edited object, not from the value argument, so this works
    ''' only when context.Instance is a jACPMsimulator; the CType fails otherwise.
    ''' </summary>
    Public Overloads Overrides Function EditValue(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal provider As System.IServiceProvider, ByVal value As Object) As Object
        Dim Value_ As String = CType(context.Instance, jACPMsimulator).InitFile
        Dim editor As New frmInitFile(Value_)
        If editor.ShowDialog = DialogResult.OK Then
            ' Only the file name is kept, and the folder chosen in the dialog is dropped.
            ' Cancelling returns the previous name unchanged.
            Return IO.Path.GetFileName(editor.File)
        Else
            Return Value_
        End If
    End Function
End Class

End Namespace
