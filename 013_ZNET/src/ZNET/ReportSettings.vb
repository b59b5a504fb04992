' Holds the options for printing a report: logo, company name, pen names and colors, date range,
' chart style, which elements to print, and printer. It derives from UserSettingsBase, and its
' typed Restore overloads hand loading to that base. Members marked XmlIgnore stay out of XML
' serialization. The logo is instead exposed as a byte array, and the printer settings are rebuilt
' on demand. Chart style and printed elements are kept as separate booleans but read and written
' as flag enums, so callers combine them with Or.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Design
Imports System.Drawing.Printing
Imports System.IO
Imports Landador.Configurazione
Imports System.Xml.Serialization

Namespace ZNET
Public Class ReportSettings
    Inherits UserSettingsBase


#Region "FIELDS"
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
    Private mSettingsStampante As PrinterSettings
#End Region

#Region "ENUMS"
    ''' <summary>
    ''' Flag values come from powers of two, so LineaContinua is 1 and Istogramma is 2. Both
    ''' together are 3, and Nessuno (0) means no chart type.
    ''' </summary>
    <FlagsAttribute()> _
    Public Enum TipoGrafico
        Nessuno = 0
        LineaContinua = 2 ^ 0
        Istogramma = 2 ^ 1
    End Enum
    ''' <summary>
    ''' Grafico is 1, Tabella 2 and Allarmi 4, so any mix of the three fits in one value from 0 to
    ''' 7.
    ''' </summary>
    <FlagsAttribute()> _
    Public Enum Elementi
        Niente = 0
        Grafico = 2 ^ 0
        Tabella = 2 ^ 1
        Allarmi = 2 ^ 2
    End Enum
#End Region


#Region "PROPERTIES"
    <XmlIgnore()> _
        Public Property LogoAzienda As Image
        Get
            Return mLogo
        End Get
        Set(value As Image)
            mLogo = value
        End Set
    End Property
    ''' <summary>
    ''' Serializable form of the logo. The getter asks the image type's TypeDescriptor converter for
    ''' a Byte() encoding. The setter decodes bytes back into a Bitmap through a MemoryStream.
    ''' Nothing maps to Nothing in both directions, so an absent logo round-trips as absent.
    ''' </summary>
    Public Property LogoAziendaByteArray() As Byte()
        Get
            If mLogo IsNot Nothing Then
                Return DirectCast(TypeDescriptor.GetConverter(mLogo.GetType).ConvertTo(mLogo, GetType(Byte())), Byte())
            Else
                Return Nothing
            End If
        End Get
        Set(value As Byte())
            If value IsNot Nothing Then
                mLogo = New Bitmap(New MemoryStream(value))
            Else
                mLogo = Nothing
            End If
        End Set
    End Property
    Public Property NomeAzienda() As String
        Get
            Return mNomeAzienda
        End Get
        Set(value As String)
            mNomeAzienda = value
        End Set
    End Property
    Public Property ListaPenne() As List(Of String)
        Get
            Return mListaPenne
        End Get
        Set(value As List(Of String))
            mListaPenne = value
        End Set
    End Property
    Public Property DataIniziale() As DateTime
        Get
            Return mDataIniziale
        End Get
        Set(value As DateTime)
            mDataIniziale = value
        End Set
    End Property
    Public Property DataFinale() As DateTime
        Get
            Return mDataFinale
        End Get
        Set(value As DateTime)
            mDataFinale = value
        End Set
    End Property
    ''' <summary>
    ''' The getter rebuilds the flags from the two booleans, so both set gives 3. The setter tests
    ''' each bit: for value 2, 2 And 1 is 0, so mLineaContinua becomes False, and 2 And 2 is
    ''' nonzero, so mIstogramma becomes True.
    ''' </summary>
    Public Property Grafico() As TipoGrafico
        Get
            Dim flags As TipoGrafico = Nothing
            If mLineaContinua Then flags = flags Or TipoGrafico.LineaContinua
            If mIstogramma Then flags = flags Or TipoGrafico.Istogramma
            Return flags
        End Get
        Set(value As TipoGrafico)
            mLineaContinua = value And TipoGrafico.LineaContinua
            mIstogramma = value And TipoGrafico.Istogramma
        End Set
    End Property
    ''' <summary>
    ''' Same bit-to-boolean scheme over three flags. For value 5 (Grafico Or Allarmi), 5 And 2 is 0,
    ''' so the table is off, while the chart and alarms are on.
    ''' </summary>
    Public Property StampaElementi() As Elementi
        Get
            Dim flags As Elementi = Nothing
            If mStampaGrafico Then flags = flags Or Elementi.Grafico
            If mStampaTabella Then flags = flags Or Elementi.Tabella
            If mStampaAllarmi Then flags = flags Or Elementi.Allarmi
            Return flags
        End Get
        Set(value As Elementi)
            mStampaGrafico = value And Elementi.Grafico
            mStampaTabella = value And Elementi.Tabella
            mStampaAllarmi = value And Elementi.Allarmi
        End Set
    End Property
    ''' <summary>'''La stampante da utilizzare per stampare il report.'''</summary>
    <XmlIgnore()> _
    Public Property SettingsStampante() As PrinterSettings
        Get
            ' Lazy creation means the getter never returns Nothing, even after the property has
            ' been set to Nothing. In that case a fresh default PrinterSettings is made on the
            ' next read.
            If mSettingsStampante Is Nothing Then mSettingsStampante = New PrinterSettings
            Return mSettingsStampante
        End Get
        Set(ByVal value As PrinterSettings)
            mSettingsStampante = value
        End Set
    End Property
    ''' <summary>
    ''' Neither constructor fills this list; both start it empty.
    ''' </summary>
    Public Property ListaColorePenne() As List(Of Color)
        Get
            Return mListaColorePenne
        End Get
        Set(value As List(Of Color))
            mListaColorePenne = value
        End Set
    End Property
    ''' <summary>
    ''' Backing field for ListaColorePenne, declared after its property but initialized in both
    ''' constructors.
    ''' </summary>
    Private mListaColorePenne As List(Of Color)
#End Region


#Region "CONSTRUCTOR"
    ''' <summary>
    ''' Defaults cover every date from MinValue to MaxValue. They select the continuous-line chart
    ''' and print the chart plus alarms (flags 5) but not the table. Going through the Grafico and
    ''' StampaElementi setters splits those flags into the boolean fields.
    ''' </summary>
    Public Sub New()
        mLogo = Nothing
        mNomeAzienda = String.Empty
        mListaPenne = New List(Of String)
        mListaColorePenne = New List(Of Color)
        mDataIniziale = DateTime.MinValue
        mDataFinale = DateTime.MaxValue
        Me.Grafico = TipoGrafico.LineaContinua
        Me.StampaElementi = Elementi.Grafico Or Elementi.Allarmi
        mSettingsStampante = New PrinterSettings
    End Sub
    ''' <summary>
    ''' The lists and printer settings are kept by reference as passed, and penne or impStampante
    ''' may be Nothing. The pen color list is always created empty here.
    ''' </summary>
    Public Sub New(ByVal logo As Image, ByVal azienda As String, ByVal penne As List(Of String), ByVal dataInizio As DateTime, ByVal dataFine As DateTime, _
                   ByVal grafici As TipoGrafico, ByVal elementiStampa As Elementi, ByVal impStampante As PrinterSettings)
        mLogo = logo
        mNomeAzienda = azienda
        mListaPenne = penne
        mListaColorePenne = New List(Of Color)
        mDataIniziale = dataInizio
        mDataFinale = dataFine
        Me.Grafico = grafici
        Me.StampaElementi = elementiStampa
        mSettingsStampante = impStampante
    End Sub

#End Region

#Region "METHODS"
    ''' <summary>
    ''' Shadows hides the base Restore so callers receive a ReportSettings without casting. The
    ''' generic base call is given this type as its argument.
    ''' </summary>
    Public Shared Shadows Function Restore(ByVal file As String) As ReportSettings
        Return UserSettingsBase.Restore(Of ReportSettings)(file)
    End Function
    Public Shared Shadows Function Restore() As ReportSettings
        Return UserSettingsBase.Restore(Of ReportSettings)()
    End Function

#End Region

End Class
End Namespace
