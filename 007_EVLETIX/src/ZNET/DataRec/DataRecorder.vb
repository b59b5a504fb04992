' Holds a data recorder's settings and saves them through UserSettingsBase, together with a
' DataRecDS dataset of channels and related tables. The settings cover serial or TCP connection
' parameters, recording and saving intervals, scheduling slots, report options and company
' branding. The dataset is left out of the settings serialization and written to its own file,
' which is the settings path with its extension changed to "xml". Both constructors seed the
' dataset from an embedded template. Restore first lets the base class load the settings, then
' ReadDS replaces the dataset with the saved file and merges the template back in. GetChannelsView
' and GetAlarmsView flatten channel rows into separate view tables.
Imports System.ComponentModel
Imports Landador.Configurazione
Imports System.Drawing
Imports System.Xml.Serialization

Namespace ZNET.DataRec
Public Class DataRecorder
  Inherits UserSettingsBase


#Region " PARAMETRI "

#Region " Dichiarazione variabili "

  Private mSamplingTime As Integer = 1
  Private mSavingTime As Integer = 30     'minuti
  Private mGraphDuration As Integer = 1000 'minuti
  Private mOrientamento As Orientations
  Private mProtocollo As ConnectionType
  Private mCOMPort As Integer = 1
  Private mBaudrate As Integer = -1
  Private mParity As Integer = 0
  Private mStopBits As Integer = 1
  Private mDataBits As Integer = 8
  Private mTimeout As Integer = 1000
  Private mRetry As Integer = 3
  Private mTCPAddress As String = "192.168.90.0"
  ''' <summary>
  ''' 502 is the standard Modbus TCP port.
  ''' </summary>
  Private mTCPPort As Integer = 502
  Private mServerModbus As Integer = 1
  Private mCartellaDownload As String = String.Empty
  Private mNomeFileRec As String = "Recording"
  Private mDS As DataRecDS

  'Pianificatore
  Private mVersioneApplicazione As String = Landador.Configurazione.App.Versione
  Private mDemoMode As Boolean = False
  Private mIsScheduler As Boolean

  ''' <summary>
  ''' The date part of these DateTime fields stays at 1 January 2000 and the time part holds the
  ''' value, which here is one hour. Parsing with the invariant format info keeps the month/day
  ''' order independent of the machine's regional settings.
  ''' </summary>
  Private mDurataRec As DateTime = DateTime.Parse("01/01/2000 1:00", System.Globalization.DateTimeFormatInfo.InvariantInfo)
  Private mConnettiSeDisconnesso As Boolean = False
  Private mOrarioPeriodicoAbilitato As Boolean = False
  Private mOrarioFissoEnabled As Boolean = False
  ''' <summary>
  ''' Defaults to midnight on the same fixed date.
  ''' </summary>
  Private mOra As DateTime = DateTime.Parse("01/01/2000", System.Globalization.DateTimeFormatInfo.InvariantInfo)
  Private mPeriodo As Integer = 4
  ''' <summary>
  ''' Eight default times three hours apart, running from 00:00 to 21:00 on the fixed date.
  ''' </summary>
  Private mOra2() As DateTime = {DateTime.Parse("01/01/2000", System.Globalization.DateTimeFormatInfo.InvariantInfo), _
                                 DateTime.Parse("01/01/2000 3:00", System.Globalization.DateTimeFormatInfo.InvariantInfo), _
                                 DateTime.Parse("01/01/2000 6:00", System.Globalization.DateTimeFormatInfo.InvariantInfo), _
                                 DateTime.Parse("01/01/2000 9:00", System.Globalization.DateTimeFormatInfo.InvariantInfo), _
                                 DateTime.Parse("01/01/2000 12:00", System.Globalization.DateTimeFormatInfo.InvariantInfo), _
                                 DateTime.Parse("01/01/2000 15:00", System.Globalization.DateTimeFormatInfo.InvariantInfo), _
                                 DateTime.Parse("01/01/2000 18:00", System.Globalization.DateTimeFormatInfo.InvariantInfo), _
                                 DateTime.Parse("01/01/2000 21:00", System.Globalization.DateTimeFormatInfo.InvariantInfo)}
  ''' <summary>
  ''' Upper bound 7 gives eight entries, all False by default. While none is set,
  ''' OrarioFissoAbilitato returns False.
  ''' </summary>
  Private mOra2Abilitato(7) As Boolean
  ''' <summary>
  ''' Eight entries, all True by default.
  ''' </summary>
  Private mGiorno2() As Boolean = {True, True, True, True, True, True, True, True}

  Private mRecDIAbilitato As Boolean = False
  Private mRecDIChannel As String = String.Empty

  Private mPrinterName As String = String.Empty
  Private mIsAutomaticReport As Boolean
  Private mIsReportGraph As Boolean
  Private mIsReportTable As Boolean
  Private mIsReportAlarm As Boolean
  Private mCompanyName As String = String.Empty
  Private mCompanyLogo As System.Drawing.Bitmap

  Private mFileModificato As Boolean = False
  Private mSavingFile As Boolean = False

  Private mDurataCalibrazione As Integer = 1        'minuti

#End Region

#Region " Proprietà "

  '******************************************************************************
  '*************               Proprieta'                   *********************
  '******************************************************************************
  Public Property CartellaDownload() As String
    Get
      ' Null or empty is replaced by DefaultDownloadFolder, and that path is stored in the field.
      ' Later reads therefore return the same path even if the settings file location changes
      ' afterwards.
      If String.IsNullOrEmpty(mCartellaDownload) Then mCartellaDownload = DefaultDownloadFolder
      Return mCartellaDownload
    End Get
    Set(ByVal Value As String)
      mCartellaDownload = Value
    End Set
  End Property

  Public ReadOnly Property DefaultDownloadFolder() As String
    Get
      ' Builds a "Download" folder next to the settings file; for example, "C:\cfg\rec1.cfg" gives
      ' "C:\cfg\Download".
      Return System.IO.Path.GetDirectoryName(MyBase.File) & System.IO.Path.DirectorySeparatorChar & "Download"
    End Get
  End Property

  Public Property NomeFileRec() As String
    Get
      ' VB string equality treats Nothing as equal to String.Empty, so both a null and an empty
      ' name fall back to "Recording" and are stored.
      If mNomeFileRec = String.Empty Then mNomeFileRec = "Recording"
      Return mNomeFileRec
    End Get
    Set(ByVal Value As String)
      mNomeFileRec = Value
    End Set
  End Property

  Public ReadOnly Property NomeFile() As String
    Get
      ' Gives the settings file's name without its folder or extension; for example,
      ' "C:\cfg\rec1.cfg" gives "rec1".
      Return System.IO.Path.GetFileNameWithoutExtension(MyBase.File)
    End Get
  End Property

  Public Property VersioneApplicazione() As String
    Get
      Return mVersioneApplicazione
    End Get
    Set(ByVal Value As String)
      mVersioneApplicazione = Value
    End Set
  End Property

  ''' <summary>
  ''' The dataset is excluded from the settings serialization. Save writes it separately and ReadDS
  ''' reloads it.
  ''' </summary>
  <XmlIgnore()> _
  Public Property Tabelle() As DataRecDS
    Get
      Return mDS
    End Get
    Set(ByVal Value As DataRecDS)
      mDS = Value
    End Set
  End Property

  Public Property TCPPort() As Integer
    Get
      Return mTCPPort
    End Get
    Set(ByVal Value As Integer)
      mTCPPort = Value
    End Set
  End Property

  ''' <summary>
  ''' Which of the TWS's three Modbus TCP servers (1 to 3) the recorder reads; TCPPort is its port.
  ''' </summary>
  Public Property ServerModbus() As Integer
    Get
      Return mServerModbus
    End Get
    Set(ByVal Value As Integer)
      mServerModbus = Value
    End Set
  End Property

  Public Property TCPAddress() As String
    Get
      Return mTCPAddress
    End Get
    Set(ByVal Value As String)
      mTCPAddress = Value
    End Set
  End Property

  Public Property Retry() As Integer
    Get
      Return mRetry
    End Get
    Set(ByVal Value As Integer)
      mRetry = Value
    End Set
  End Property

  Public Property Timeout() As Integer
    Get
      Return mTimeout
    End Get
    Set(ByVal Value As Integer)
      mTimeout = Value
    End Set
  End Property

  Public Property DataBits() As Integer
    Get
      Return mDataBits
    End Get
    Set(ByVal Value As Integer)
      mDataBits = Value
    End Set
  End Property

  Public Property StopBits() As Integer
    Get
      Return mStopBits
    End Get
    Set(ByVal Value As Integer)
      mStopBits = Value
    End Set
  End Property

  Public Property Parity() As Integer
    Get
      Return mParity
    End Get
    Set(ByVal Value As Integer)
      mParity = Value
    End Set
  End Property

  Public Property Protocollo() As ConnectionType
    Get
      Return mProtocollo
    End Get
    Set(ByVal Value As ConnectionType)
      mProtocollo = Value
    End Set
  End Property

  Public Property Baudrate() As Integer
    Get
      Return mBaudrate
    End Get
    Set(ByVal Value As Integer)
      mBaudrate = Value
    End Set
  End Property

  Public Property COMPort() As Integer
    Get
      ' Zero or negative port numbers are corrected to 1 and written back before being returned.
      If mCOMPort < 1 Then mCOMPort = 1
      Return mCOMPort
    End Get
    Set(ByVal Value As Integer)
      mCOMPort = Value
    End Set
  End Property


  Public Property SamplingTime() As Integer
    Get
      Return 1
    End Get
    Set(ByVal Value As Integer)
      mSamplingTime = Value
    End Set
  End Property

  Public Property SavingTime() As Integer
    Get
      Return mSavingTime
    End Get
    Set(ByVal Value As Integer)
      mSavingTime = Value
    End Set
  End Property

  Public Property GraphDuration() As Integer
    Get
      Return mGraphDuration
    End Get
    Set(ByVal Value As Integer)
      mGraphDuration = Value
    End Set
  End Property

  Public Property Orientamento() As Orientations
    Get
      Return mOrientamento
    End Get
    Set(ByVal Value As Orientations)
      mOrientamento = Value
    End Set
  End Property

  Public Property DemoMode() As Boolean
    Get
      Return mDemoMode
    End Get
    Set(ByVal Value As Boolean)
      mDemoMode = Value
    End Set
  End Property

  Public Property PrinterName() As String
    Get
      Return mPrinterName
    End Get
    Set(ByVal value As String)
      mPrinterName = value
    End Set
  End Property

  Public Property IsAutomaticReport() As Boolean
    Get
      Return mIsAutomaticReport
    End Get
    Set(ByVal Value As Boolean)
      mIsAutomaticReport = Value
    End Set
  End Property

  Public Property IsReportGraph() As Boolean
    Get
      Return mIsReportGraph
    End Get
    Set(ByVal Value As Boolean)
      mIsReportGraph = Value
    End Set
  End Property


  Public Property IsReportTable() As Boolean
    Get
      Return mIsReportTable
    End Get
    Set(ByVal Value As Boolean)
      mIsReportTable = Value
    End Set
  End Property

  Public Property IsReportAlarm() As Boolean
    Get
      Return mIsReportAlarm
    End Get
    Set(ByVal Value As Boolean)
      mIsReportAlarm = Value
    End Set
  End Property

  <XmlIgnore()> _
  Public Property CompanyName() As String
    Get
      Return mCompanyName
    End Get
    Set(ByVal Value As String)
      mCompanyName = Value
    End Set
  End Property

  <XmlElement("CompanyName")> _
  Public Property CompanyNameXML() As String
    Get
      ' Line breaks are stored as "||" so the serialized element holds a single line. "Line1" &
      ' vbCrLf & "Line2" becomes "Line1||Line2", and the setter reverses it. Any text that already
      ' contains "||" comes back with a line break in its place.
      Return mCompanyName.Replace(vbCrLf, "||")
    End Get
    Set(ByVal Value As String)
      mCompanyName = Value.Replace("||", vbCrLf)
    End Set
  End Property

  <XmlIgnore()> _
  Public Property CompanyLogo() As System.Drawing.Bitmap
    Get
      Return mCompanyLogo
    End Get
    Set(ByVal Value As System.Drawing.Bitmap)
      mCompanyLogo = Value
    End Set
  End Property

  ''' <summary>
  ''' Stands in for CompanyLogo during serialization, because the byte array can be written as XML
  ''' while the Bitmap cannot.
  ''' </summary>
  <XmlElement("CompanyLogo")> _
  Public Property CompanyLogoByteArray() As Byte()
    Get
      If mCompanyLogo IsNot Nothing Then
        Dim c As System.ComponentModel.TypeConverter
        ' The converter registered for Bitmap turns the image into its encoded bytes, and the
        ' setter reads those bytes back.
        c = TypeDescriptor.GetConverter(mCompanyLogo.GetType())
        Return DirectCast(c.ConvertTo(mCompanyLogo, GetType(Byte())), Byte())
      Else
        Return Nothing
      End If
    End Get
    Set(ByVal value As Byte())
      If value IsNot Nothing Then
        ' The MemoryStream stays attached to the new Bitmap, which GDI+ needs for as long as the
        ' image is used.
        mCompanyLogo = New Bitmap(New System.IO.MemoryStream(value))
      Else
        ' An absent element or null array clears the logo, so a null logo round-trips as null.
        mCompanyLogo = Nothing
      End If
    End Set
  End Property

  Public Property IsScheduler() As Boolean
    Get
      Return mIsScheduler
    End Get
    Set(ByVal Value As Boolean)
      mIsScheduler = Value
    End Set
  End Property

  Public Property ConnettiSeDisconnesso() As Boolean
    Get
      Return mConnettiSeDisconnesso
    End Get
    Set(ByVal Value As Boolean)
      mConnettiSeDisconnesso = Value
    End Set
  End Property

  Public Property DurataRec() As DateTime
    Get
      Return mDurataRec
    End Get
    Set(ByVal Value As DateTime)
      mDurataRec = Value
    End Set
  End Property

  ''' <summary>
  ''' Returns True only when at least one entry of Ora2Abilitato is set and OrarioFissoEnabled is
  ''' also True. With all eight entries False, it returns False whatever the flag says. Because it
  ''' is read-only, the XML serializer does not write it.
  ''' </summary>
  Public ReadOnly Property OrarioFissoAbilitato() As Boolean
    Get
      Dim i As Integer
      For i = 0 To Ora2Abilitato.Length - 1
        If Ora2Abilitato(i) Then
          Return mOrarioFissoEnabled
        End If
      Next
      Return False
    End Get
  End Property

  Public Property OrarioFissoEnabled() As Boolean
    Get
      Return mOrarioFissoEnabled
    End Get
    Set(ByVal Value As Boolean)
      mOrarioFissoEnabled = Value
    End Set
  End Property

  Public Property OrarioPeriodicoAbilitato() As Boolean
    Get
      Return mOrarioPeriodicoAbilitato
    End Get
    Set(ByVal Value As Boolean)
      mOrarioPeriodicoAbilitato = Value
    End Set
  End Property

  Public Property Periodo() As Integer
    Get
      Return mPeriodo
    End Get
    Set(ByVal Value As Integer)
      mPeriodo = Value
    End Set
  End Property


  Public Property Ora() As DateTime
    Get
      Return mOra
    End Get
    Set(ByVal Value As DateTime)
      mOra = Value
    End Set
  End Property


  Public Property Ora2() As DateTime()
    Get
      Return mOra2
    End Get
    Set(ByVal Value As DateTime())
      mOra2 = Value
    End Set
  End Property

  Public Property Ora2Abilitato() As Boolean()
    Get
      Return mOra2Abilitato
    End Get
    Set(ByVal Value As Boolean())
      mOra2Abilitato = Value
    End Set
  End Property

  Public Property Giorno2() As Boolean()
    Get
      Return mGiorno2
    End Get
    Set(ByVal Value As Boolean())
      mGiorno2 = Value
    End Set
  End Property

  Public Property RecDIAbilitato() As Boolean
    Get
      Return mRecDIAbilitato
    End Get
    Set(ByVal Value As Boolean)
      mRecDIAbilitato = Value
    End Set
  End Property

  Public Property RecDIChannel() As String
    Get
      Return mRecDIChannel
    End Get
    Set(ByVal Value As String)
      mRecDIChannel = Value
    End Set
  End Property

  Public Property DurataCalibrazione() As Integer
    Get
      Return mDurataCalibrazione
    End Get
    Set(ByVal Value As Integer)
      ' Clamps the value to the range 1 to 86400: 0 is stored as 1, and 100000 is stored as 86400.
      If Value < 1 Then Value = 1
      If Value > 86400 Then Value = 86400
      mDurataCalibrazione = Value
    End Set
  End Property

  ''' <summary>
  ''' Runtime-only state, excluded from serialization.
  ''' </summary>
  <XmlIgnore()> _
  Public Property FileModificato() As Boolean
    Get
      Return mFileModificato
    End Get
    Set(ByVal Value As Boolean)
      mFileModificato = Value
    End Set
  End Property

  ''' <summary>
  ''' Runtime-only state, excluded from serialization.
  ''' </summary>
  <XmlIgnore()> _
  Public Property SavingFile() As Boolean
    Get
      Return mSavingFile
    End Get
    Set(ByVal Value As Boolean)
      mSavingFile = Value
    End Set
  End Property

#End Region

#End Region

  Public Sub New()
    MyBase.New()
    ' A new recorder starts with the rows of the embedded template rather than an empty dataset.
    ' ReadDS later clears these rows when a saved dataset file exists.
    mDS = New DataRecDS
    mDS.ReadXml(getResourceStream("DatiVuoto.xml"))
  End Sub

  Public Sub New(ByVal File As String)
    MyBase.New(File)
    mDS = New DataRecDS
    mDS.ReadXml(getResourceStream("DatiVuoto.xml"))
  End Sub

  Overloads Sub Save()
    ' Stamps the running application's version before the base class writes the settings, so the
    ' saved file carries it.
    mVersioneApplicazione = Landador.Configurazione.App.Versione
    MyBase.Save()
    ' The dataset goes to the settings path with its extension replaced by "xml", which is the
    ' same path ReadDS reads from.
    mDS.WriteXml(System.IO.Path.ChangeExtension(MyBase.File, "xml"))
  End Sub

  ''' <summary>
  ''' Like Save, except that both the settings and the dataset go to the given path rather than
  ''' MyBase.File.
  ''' </summary>
  Overloads Sub Save(ByVal File As String)
    mVersioneApplicazione = Landador.Configurazione.App.Versione
    MyBase.Save(File)
    mDS.WriteXml(System.IO.Path.ChangeExtension(File, "xml"))
  End Sub

  ''' <summary>
  ''' Needs MyBase.File to be set, which is why the Restore overloads call it only after the base
  ''' restore. If no dataset file exists, the dataset keeps whatever it already holds.
  ''' </summary>
  Friend Sub ReadDS()
    Dim XMLFile As String = System.IO.Path.ChangeExtension(MyBase.File, "xml")
    If System.IO.File.Exists(XMLFile) Then
      Me.mDS.Clear()
      Me.mDS.ReadXml(XMLFile)
      Dim t As New DataRecDS
      t.ReadXml(getResourceStream("DatiVuoto.xml"))
      ' The file's rows are loaded first, and the template is then merged with preserveChanges
      ' True. For tables with primary keys, rows loaded from the file keep their values. Template
      ' rows missing from the file are added, so entries added to the template appear in older
      ' saved files.
      mDS.Merge(t, True)
    End If
  End Sub

  Overloads Shared Function Restore(ByVal file As String) As DataRecorder
    Dim dr As DataRecorder
    ' The base class loads the settings, and ReadDS then fills the dataset from that file's
    ' sibling with the "xml" extension.
    dr = UserSettingsBase.Restore(Of DataRecorder)(file)
    dr.ReadDS()
    Return dr
  End Function

  Overloads Shared Function Restore() As DataRecorder
    Dim dr As DataRecorder
    ' Same as the overload that takes a path, but the base class decides which file it loads.
    dr = UserSettingsBase.Restore(Of DataRecorder)()
    dr.ReadDS()
    Return dr
  End Function

  Private Function getResourceStream(ByVal nome As String) As System.IO.Stream
    Dim asm As System.Reflection.Assembly
    asm = System.Reflection.Assembly.GetExecutingAssembly
    ' The resource name is the first namespace segment, a dot, then the name. For ZNET.DataRec
    ' and "DatiVuoto.xml" that gives "ZNET.DatiVuoto.xml". Nothing comes back if no resource
    ' has that name.
    Dim space As String = MyBase.GetType().Namespace
    ' MyBase.GetType() still returns the runtime type, so a subclass in another namespace would
    ' look the resource up under its own first segment. If the namespace contains no dot, IndexOf
    ' returns -1 and Substring throws.
    space = space.Substring(0, space.IndexOf("."c))
    Dim s As System.IO.Stream
    s = asm.GetManifestResourceStream(space & "." & nome)
    Return s
  End Function

  ''' <summary>
  ''' Returns the channels whose ISFormula flag equals the argument, so the formula and non-formula
  ''' channels can be listed in separate tables.
  ''' </summary>
  Public Function GetChannelsView(ByVal formula As Boolean) As ViewDS.ChannelsViewDataTable
    Dim t As New ViewDS.ChannelsViewDataTable
    For Each channel As DataRecDS.ChannelsRow In Me.mDS.Channels.Rows
      If channel.ISFormula = formula Then
        Dim r As ViewDS.ChannelsViewRow = t.NewChannelsViewRow
        ' Copies the first 26 columns by position. The ChannelsView columns 0 to 25 must therefore
        ' stay in the same order and types as the matching Channels columns.
        For i As Integer = 0 To 25
          r(i) = channel(i)
        Next
        ' The unit and data type names are looked up through the parent rows. A null foreign key
        ' gives an empty name instead of a missing parent row.
        If channel.IsIDUdMNull Then
          r.UdMName = String.Empty
        Else
          r.UdMName = channel.UdMRow.Name
        End If
        If channel.IsIDDataTypeNull Then
          r.DataTypeName = String.Empty
        Else
          r.DataTypeName = channel.DataTypeRow.Name
        End If
        t.Rows.Add(r)
      End If
    Next
    Return t
  End Function

  ''' <summary>
  ''' Builds one row for each channel with AlarmEnabled set.
  ''' </summary>
  Public Function GetAlarmsView() As ViewDS.AlarmsViewDataTable
    Dim t As New ViewDS.AlarmsViewDataTable
    For Each channel As DataRecDS.ChannelsRow In Me.mDS.Channels.Rows
      If channel.AlarmEnabled Then
        Dim r As ViewDS.AlarmsViewRow = t.NewAlarmsViewRow
        With r
          .IDChannel = channel.IDChannel
          .ChannelName = channel.Name
          .Inverted = channel.Inverted
          ' The four thresholds are stored as text and filled only for channels that are not
          ' digital. For digital channels these cells stay unset.
          If channel.DataTypeRow.IDDataType <> DataRecDS.DataTypeEnum.digitale Then
            .Low = channel.Low.ToString
            .LowLow = channel.LowLow.ToString
            .High = channel.High.ToString
            .HighHigh = channel.HighHigh.ToString
          Else
            .Inverted = channel.Inverted
          End If
          .OutputEnable = channel.OutputEnable
          ' Output details are filled only when the output is enabled. The alarm type name, found
          ' by ID in Configuration.TipiAllarme, is added only for channels that are not digital.
          If channel.OutputEnable Then
            .OutputChannel = channel.OutputChannel
            .OutputDelay = channel.OutputDelay.ToString
            .OutputRetain = channel.OutputRetain
            If channel.DataTypeRow.IDDataType <> DataRecDS.DataTypeEnum.digitale Then
              .OutputAlarmType = Configuration.TipiAllarme.FindByID(channel.OutputAlarmType).Nome
            End If
          End If
        End With
        t.Rows.Add(r)
      End If
    Next
    Return t
  End Function

  ''' <summary>
  ''' Scans the channels in table order and returns the first row whose Name equals the argument. If
  ''' no row matches, it returns Nothing; if several rows share the name, the later ones are never
  ''' reached.
  ''' </summary>
  Function FindChannelByName(ByVal name As String) As DataRecDS.ChannelsRow
    For Each ch As DataRecDS.ChannelsRow In Me.Tabelle.Channels
      If ch.Name = name Then Return ch
    Next
    Return Nothing
  End Function

End Class
End Namespace
