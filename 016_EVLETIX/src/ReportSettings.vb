' Report-printing options saved and reloaded through UserSettingsBase, whose generic Restore the
' two shared Restore overloads call to return a typed ReportSettings. The chart type and the
' printed elements are kept as separate Boolean fields but exposed as flag enums, so the Grafico
' and StampaElementi properties pack and unpack them. Both constructors route those values through
' the same properties. Printer settings are excluded from XML serialization and are recreated with
' defaults on demand.
Imports Landador.Configurazione
Imports System.Xml.Serialization

Public Class ReportSettings
    Inherits UserSettingsBase

    Private mLogo As Image
    Private mNomeAzienda As String
    Private mListaPenne As List(Of String)
    Private mDataIniziale As DateTime
    Private mDataFinale As DateTime
    Private mLineaContinua As Boolean
    Private mIstogramma As Boolean
    Private mStampaGrafico As Boolean
    Private mStampaTabella As Boolean
    Private mStampaAllarmi As Boolean
    Private mSettingsStampante As System.Drawing.Printing.PrinterSettings

    Public Property LogoAzienda() As Image
        Get
            Return mLogo
        End Get
        Set(ByVal value As Image)
            mLogo = value
        End Set
    End Property
    Public Property NomeAzienda() As String
        Get
            Return mNomeAzienda
        End Get
        Set(ByVal value As String)
            mNomeAzienda = value
        End Set
    End Property
    Public Property ListaPenne() As List(Of String)
        Get
            Return mListaPenne
        End Get
        Set(ByVal value As List(Of String))
            mListaPenne = value
        End Set
    End Property
    Public Property DataIniziale() As DateTime
        Get
            Return mDataIniziale
        End Get
        Set(ByVal value As DateTime)
            mDataIniziale = value
        End Set
    End Property
    Public Property DataFinale() As DateTime
        Get
            Return mDataFinale
        End Get
        Set(ByVal value As DateTime)
            mDataFinale = value
        End Set
    End Property
    ''' <summary>
    ''' Packs the two Boolean fields into flags: both true gives LineaContinua Or Istogramma = 3,
    ''' both false gives Nessuno (0).
    ''' </summary>
    Public Property Grafico() As TipoGrafico
        Get
            Dim grafici As TipoGrafico = Nothing
            If Me.mLineaContinua Then grafici = grafici Or TipoGrafico.LineaContinua
            If Me.mIstogramma Then grafici = grafici Or TipoGrafico.Istogramma
            Return grafici
        End Get
        Set(ByVal value As TipoGrafico)
            ' Each bit is tested on its own, so 3 turns both on, 0 turns both off, and bits
            ' outside the enum are ignored.
            Me.mLineaContinua = ((value And TipoGrafico.LineaContinua) <> Nothing)
            Me.mIstogramma = ((value And TipoGrafico.Istogramma) <> Nothing)
        End Set
    End Property
    ''' <summary>
    ''' Same packing as Grafico, with Grafico, Tabella and Allarmi on bits 1, 2 and 4, so all three
    ''' selected gives 7.
    ''' </summary>
    Public Property StampaElementi() As Elementi
        Get
            Dim sel As Elementi = Nothing
            If Me.mStampaGrafico Then sel = sel Or Elementi.Grafico
            If Me.mStampaTabella Then sel = sel Or Elementi.Tabella
            If Me.mStampaAllarmi Then sel = sel Or Elementi.Allarmi
            Return sel
        End Get
        Set(ByVal value As Elementi)
            ' Setting Niente clears all three print flags.
            Me.mStampaGrafico = ((value And Elementi.Grafico) <> Nothing)
            Me.mStampaTabella = ((value And Elementi.Tabella) <> Nothing)
            Me.mStampaAllarmi = ((value And Elementi.Allarmi) <> Nothing)
        End Set
    End Property
    ''' <summary>
    ''' Skipped by XML serialization. The getter creates default PrinterSettings whenever the field
    ''' is Nothing, so callers never receive Nothing.
    ''' </summary>
    <XmlIgnore()> _
    Public Property SettingsStampante() As Printing.PrinterSettings
        Get
            If mSettingsStampante Is Nothing Then mSettingsStampante = New Printing.PrinterSettings
            Return mSettingsStampante
        End Get
        Set(ByVal value As Printing.PrinterSettings)
            mSettingsStampante = value
        End Set
    End Property

    Private mListaColorePenne As List(Of Drawing.Color)
    Public Property ListaColorePenne() As List(Of Drawing.Color)
        Get
            Return mListaColorePenne
        End Get
        Set(ByVal value As List(Of Drawing.Color))
            mListaColorePenne = value
        End Set
    End Property

    <Flags()> _
    Public Enum Elementi
        ''' <summary>
        ''' Nothing converts to 0 here, the empty flag set.
        ''' </summary>
        Niente = Nothing
        Grafico = 1
        Tabella = 2
        Allarmi = 4
    End Enum
    <Flags()> _
    Public Enum TipoGrafico
        Nessuno = Nothing
        LineaContinua = 1
        Istogramma = 2
    End Enum

#Region " New "
    ''' <summary>
    ''' Defaults are empty lists, the widest possible date range, a continuous-line chart only, and
    ''' all three elements printed.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.mLogo = Nothing
        Me.mNomeAzienda = String.Empty
        Me.mListaPenne = New List(Of String)
        Me.mListaColorePenne = New List(Of Drawing.Color)
        Me.mDataIniziale = DateTime.MinValue
        Me.mDataFinale = DateTime.MaxValue
        ' Assigned through the property so the Boolean fields are set from the flags.
        Me.Grafico = TipoGrafico.LineaContinua
        Me.StampaElementi = Elementi.Grafico Or Elementi.Tabella Or Elementi.Allarmi
        Me.mSettingsStampante = New Printing.PrinterSettings
    End Sub
    ''' <summary>
    ''' Lists and printer settings are stored as the caller's own references. The colour list always
    ''' starts empty. A Nothing printer argument is replaced lazily by the SettingsStampante getter.
    ''' </summary>
    Public Sub New(ByVal logo As Image, ByVal azienda As String, ByVal penne As List(Of String), ByVal dataInizio As DateTime, ByVal dataFine As DateTime, ByVal grafici As TipoGrafico, ByVal elementiStampa As Elementi, ByVal impStampante As Printing.PrinterSettings)
        MyBase.New()
        Me.mLogo = logo
        Me.mNomeAzienda = azienda
        Me.mListaPenne = penne
        Me.mListaColorePenne = New List(Of Drawing.Color)
        Me.mDataIniziale = dataInizio
        Me.mDataFinale = dataFine
        Me.Grafico = grafici
        Me.StampaElementi = elementiStampa
        Me.mSettingsStampante = impStampante
    End Sub
#End Region

    ''' <summary>
    ''' Shadows hides the base method so callers get ReportSettings directly without a cast.
    ''' </summary>
    Public Shared Shadows Function Restore(ByVal file As String) As ReportSettings
        Return UserSettingsBase.Restore(Of ReportSettings)(file)
    End Function
    Public Shared Shadows Function Restore() As ReportSettings
        Return UserSettingsBase.Restore(Of ReportSettings)()
    End Function
End Class
