Imports System.ComponentModel
Imports System.Drawing.Design
Imports System.Xml.Serialization
Imports Landador.Configurazione

Namespace ZNET.HTML

#Region "Enumerazioni"
''' <summary>
''' Tipo di pagina del progetto web: sceglie il modello HTML che GeneraHTML scrive.
''' </summary>
Public Enum TipoPagina
    Vuota
    ConGrafico
    <XmlIgnore()> Grafico = ConGrafico
    Webcam
    GraficoTotalizzatori
    Immagine
    Report
    ReportPivot
End Enum

''' <summary>
''' Tipo di elemento (applet) di una pagina. Le due generazioni del codice danno più nomi allo stesso
''' elemento (il modello scrive Image, l'editor sceglie il controllo da Immagine, GeneraHTML raggruppa per
''' Immagini): i nomi in più sono sinonimi con lo stesso valore, esclusi dall'XML. I faceplate dei moduli Z
''' usano il nome del modulo, che GeneraHTML scrive come classe dell'applet.
''' </summary>
Public Enum tipoApplet
    Label
    <XmlIgnore()> Labels = Label
    Image
    <XmlIgnore()> Immagine = Image
    <XmlIgnore()> Immagini = Image
    BarGraph
    LabelPanel
    PlotPanel
    <XmlIgnore()> PlotGraph = PlotPanel
    TrendPanel
    <XmlIgnore()> TrendGraph = TrendPanel
    VarPanel
    Led
    ButtonToggle
    <XmlIgnore()> ButtonToggleVar = ButtonToggle
    MultiImage
    <XmlIgnore()> MultiImages = MultiImage
    WebcamImages
    <XmlIgnore()> WebcamImage = WebcamImages
    GraficoTotalizzatori
    ACPIsimulator
    <XmlIgnore()> ACPMsimulator = ACPIsimulator
    ZDIN
    ZDOUT
    ZDAQ
    ZPID
    Z10DIN
    Z10DOUT
    Z4RTD
    Z4TC
    Z8AI
    Z3AO
    Z4AI
    Z3RTD
    ZDIO
    PotFlow
    EtoB
    ProcessBar
    MIXAbit
    SHDM
    AxB
    FIlter
    XTicker
    PSM_DigIngr_Par
    PSM_DigIngr_SCons_Alarm
    ConfAuto_SHDM
End Enum

''' <summary>
''' Sistema operativo del dispositivo (TWS_SO nelle pagine generate, scritto come numero).
''' </summary>
Public Enum ModelloSO
    Isagraf
End Enum
#End Region

''' <summary>
''' Pagina del progetto web: dimensioni, sfondo, elementi. Salvata come &lt;Nome&gt;.zPAG e riletta con
''' UserSettingsBase.Restore(Of Page).
''' </summary>
<Serializable(), _
 XmlInclude(GetType(jLabel)), XmlInclude(GetType(jImage)), XmlInclude(GetType(jBarGraph)), XmlInclude(GetType(jLabelPanel)), _
 XmlInclude(GetType(jPlotGraph)), XmlInclude(GetType(jTrendGraph)), XmlInclude(GetType(jVarPanel)), XmlInclude(GetType(jLed)), _
 XmlInclude(GetType(jButtonToggle)), XmlInclude(GetType(jMultiImage)), XmlInclude(GetType(jWebcamImages)), _
 XmlInclude(GetType(jGraficoTotalizzatori)), XmlInclude(GetType(jModulo)), XmlInclude(GetType(jACPMsimulator))> _
Public Class Page
    Inherits UserSettingsBase

#Region "Campi"
    Private mNome As String = ""
    Private mTipo As TipoPagina = TipoPagina.Vuota
    Private mIsHome As Boolean
    Private mIsOpen As Boolean
    Private mOggetti As New ObjectBaseCollection
    Private mImage As String = ""
    Private mBackColor As Color = Color.White
    Private mWidth As Integer = 800
    Private mHeight As Integer = 600
    Private mDescrizione As String = ""
    Private mSamplingTime As Integer = 1000
#End Region

#Region "Costruttori"
    ''' <summary>Per la deserializzazione XML.</summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>Le pagine grafico, webcam e totalizzatori nascono con il loro unico oggetto; il grafico è alto 40 px meno della pagina.</summary>
    Public Sub New(ByVal tipo As TipoPagina)
        MyBase.New()
        mTipo = tipo
        Select Case tipo
            Case TipoPagina.ConGrafico
                mOggetti.Add(New jPlotGraph() With {.Width = mWidth, .Height = mHeight - 40})
            Case TipoPagina.Webcam
                mOggetti.Add(New jWebcamImages())
            Case TipoPagina.GraficoTotalizzatori
                mOggetti.Add(New jGraficoTotalizzatori())
        End Select
    End Sub
#End Region

#Region "Proprieta"
    <GlobalizedCategoryAttribute("Pagina", TableName:="ZNET.HTML.PropGridCategorie")> _
    Public Property Nome() As String
        Get
            Return mNome
        End Get
        Set(ByVal value As String)
            mNome = value
        End Set
    End Property

    <GlobalizedCategoryAttribute("Pagina", TableName:="ZNET.HTML.PropGridCategorie")> _
    Public Property Descrizione() As String
        Get
            Return mDescrizione
        End Get
        Set(ByVal value As String)
            mDescrizione = value
        End Set
    End Property

    <Browsable(False)> _
    Public Property Tipo() As TipoPagina
        Get
            Return mTipo
        End Get
        Set(ByVal value As TipoPagina)
            mTipo = value
        End Set
    End Property

    ''' <summary>La pagina iniziale diventa index.html.</summary>
    <GlobalizedCategoryAttribute("Pagina", TableName:="ZNET.HTML.PropGridCategorie")> _
    Public Property IsHome() As Boolean
        Get
            Return mIsHome
        End Get
        Set(ByVal value As Boolean)
            mIsHome = value
        End Set
    End Property

    ''' <summary>True mentre la pagina è aperta in una scheda dell'editor; non salvato.</summary>
    <XmlIgnore(), Browsable(False)> _
    Public Property IsOpen() As Boolean
        Get
            Return mIsOpen
        End Get
        Set(ByVal value As Boolean)
            mIsOpen = value
        End Set
    End Property

    ''' <summary>Nome del file di sfondo nella cartella Images del progetto ("" = nessuno).</summary>
    <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie"), Editor(GetType(PageImageEditor), GetType(UITypeEditor))> _
    Public Property Image() As String
        Get
            Return mImage
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = ""
            ' Come jImage.Image: il file scelto è copiato in Images (se non ce n'è già uno con quel nome)
            ' e se ne tiene il nome.
            If value.Length > 0 AndAlso Progetto IsNot Nothing Then
                Dim immagini As String = IO.Path.Combine(Progetto.Cartella, "Images")
                If Not IO.File.Exists(IO.Path.Combine(immagini, IO.Path.GetFileName(value))) Then
                    IO.Directory.CreateDirectory(immagini)
                    IO.File.Copy(value, IO.Path.Combine(immagini, IO.Path.GetFileName(value)))
                End If
                value = IO.Path.GetFileName(value)
            End If
            mImage = value
        End Set
    End Property

    <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie"), XmlIgnore()> _
    Public Property BackColor() As Color
        Get
            Return mBackColor
        End Get
        Set(ByVal value As Color)
            mBackColor = value
        End Set
    End Property

    ''' <summary>BackColor è XmlIgnore: nel file viaggia questa stringa.</summary>
    <Browsable(False)> _
    Public Property tBackColor() As String
        Get
            Return Metodi.Color2String(mBackColor)
        End Get
        Set(ByVal value As String)
            mBackColor = Metodi.String2Color(value)
        End Set
    End Property

    <GlobalizedCategoryAttribute("Layout", TableName:="ZNET.HTML.PropGridCategorie")> _
    Public Property Width() As Integer
        Get
            Return mWidth
        End Get
        Set(ByVal value As Integer)
            mWidth = value
        End Set
    End Property

    <GlobalizedCategoryAttribute("Layout", TableName:="ZNET.HTML.PropGridCategorie")> _
    Public Property Height() As Integer
        Get
            Return mHeight
        End Get
        Set(ByVal value As Integer)
            mHeight = value
        End Set
    End Property

    ''' <summary>Periodo di lettura delle variabili dell'applet (READ_SAMPLING_TIME, ms).</summary>
    <GlobalizedCategoryAttribute("Pagina", TableName:="ZNET.HTML.PropGridCategorie")> _
    Public Property SamplingTime() As Integer
        Get
            Return mSamplingTime
        End Get
        Set(ByVal value As Integer)
            mSamplingTime = value
        End Set
    End Property

    <Browsable(False)> _
    Public ReadOnly Property Oggetti() As ObjectBaseCollection
        Get
            Return mOggetti
        End Get
    End Property
#End Region

    Public Overrides Function ToString() As String
        Return mNome
    End Function

End Class

''' <summary>
''' Pagine del progetto, nell'ordine dell'albero.
''' </summary>
<Serializable()> Public Class PageCollection
    Inherits System.Collections.CollectionBase

    Public Function Add(ByVal value As Page) As Integer
        Return List.Add(value)
    End Function

    Public Sub Insert(ByVal index As Integer, ByVal value As Page)
        List.Insert(index, value)
    End Sub

    Public Function IndexOf(ByVal value As Page) As Integer
        Return List.IndexOf(value)
    End Function

    Public Sub Remove(ByVal value As Page)
        List.Remove(value)
    End Sub

    Default Public Property Item(ByVal index As Integer) As Page
        Get
            Return CType(List.Item(index), Page)
        End Get
        Set(ByVal value As Page)
            List.Item(index) = value
        End Set
    End Property
End Class

''' <summary>
''' Elementi di una pagina; l'ordine è l'ordine Z (indice 0 in primo piano, vedi Metodi.zOrder).
''' </summary>
<Serializable()> Public Class ObjectBaseCollection
    Inherits System.Collections.CollectionBase

    Public Function Add(ByVal value As ObjectBase) As Integer
        Return List.Add(value)
    End Function

    Public Sub Insert(ByVal index As Integer, ByVal value As ObjectBase)
        List.Insert(index, value)
    End Sub

    Public Function IndexOf(ByVal value As ObjectBase) As Integer
        Return List.IndexOf(value)
    End Function

    ''' <summary>Un oggetto che non è nella collezione viene ignorato.</summary>
    Public Sub Remove(ByVal value As ObjectBase)
        If List.Contains(value) Then List.Remove(value)
    End Sub

    Default Public Property Item(ByVal index As Integer) As ObjectBase
        Get
            Return CType(List.Item(index), ObjectBase)
        End Get
        Set(ByVal value As ObjectBase)
            List.Item(index) = value
        End Set
    End Property
End Class

''' <summary>
''' Variabile del dispositivo legata a un elemento: nome, indirizzo (VarLabel), tipo, bit e colore
''' della penna nei grafici.
''' </summary>
<Serializable()> Public Class Variabile

#Region "Campi"
    Private mVarName As String = ""
    Private mVarLabel As String = ""
    Private mDescrizione As String = ""
    Private mTipo As String = ""
    Private mBit As Integer = -1
    Private mPenColor As Color = Color.Black
#End Region

    Public Sub New()
    End Sub

#Region "Proprieta"
    Public Property VarName() As String
        Get
            Return mVarName
        End Get
        Set(ByVal value As String)
            mVarName = value
        End Set
    End Property

    ''' <summary>Indirizzo della variabile (VarAddress della lista del progetto).</summary>
    Public Property VarLabel() As String
        Get
            Return mVarLabel
        End Get
        Set(ByVal value As String)
            mVarLabel = value
        End Set
    End Property

    Public Property Descrizione() As String
        Get
            Return mDescrizione
        End Get
        Set(ByVal value As String)
            mDescrizione = value
        End Set
    End Property

    ''' <summary>Tipo della variabile (VarType), scritto nei parametri di formato dell'applet.</summary>
    Public Property Tipo() As String
        Get
            Return mTipo
        End Get
        Set(ByVal value As String)
            mTipo = value
        End Set
    End Property

    Public Property Bit() As Integer
        Get
            Return mBit
        End Get
        Set(ByVal value As Integer)
            mBit = value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property PenColor() As Color
        Get
            Return mPenColor
        End Get
        Set(ByVal value As Color)
            mPenColor = value
        End Set
    End Property

    ''' <summary>PenColor è XmlIgnore: nel file viaggia questa stringa.</summary>
    <Browsable(False)> _
    Public Property tPenColor() As String
        Get
            Return Metodi.Color2String(mPenColor)
        End Get
        Set(ByVal value As String)
            mPenColor = Metodi.String2Color(value)
        End Set
    End Property
#End Region

    Public Overrides Function ToString() As String
        Return mVarName
    End Function

End Class

''' <summary>
''' Variabili di un elemento (grafici, pannelli).
''' </summary>
<Serializable()> Public Class VariableCollection
    Inherits System.Collections.CollectionBase

    Public Function Add(ByVal value As Variabile) As Integer
        Return List.Add(value)
    End Function

    Public Sub Remove(ByVal value As Variabile)
        If List.Contains(value) Then List.Remove(value)
    End Sub

    Default Public Property Item(ByVal index As Integer) As Variabile
        Get
            Return CType(List.Item(index), Variabile)
        End Get
        Set(ByVal value As Variabile)
            List.Item(index) = value
        End Set
    End Property
End Class

End Namespace
