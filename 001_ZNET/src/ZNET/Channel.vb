' Models one acquisition channel bound to a ChannelsRow of the project dataset, plus a keyed
' collection of such channels. Each Channel holds the latest value, validity and timestamp;
' ScaledValue maps the value linearly through the row's ranges, while formula channels get their
' value from the parent project in UpdateValue. Callers read AlarmWrite after each update: it
' sorts the value into alarm bands, builds an INSERT statement exposed through AlarmQuery, and may
' drive a digital output channel at once or through a one-shot delay timer. The sampling methods
' accumulate sum, min and max between SamplingReset calls.
Imports ZNET.DataRec
Imports ZNET.Modbus
Imports System.Globalization

Namespace ZNET

    ''' <summary>
    ''' Configuration is read from the wrapped row, while live state (value, validity, alarm band,
    ''' sampling totals) lives in fields. The row is changed only by the defaults that Decimals and
    ''' PenColor fill in and by OutputEnable clearing the output name.
    ''' </summary>
    Public Class Channel
        Private mParent As Project
        Private mChannel As DataRecDS.ChannelsRow
        ''' <summary>
        ''' Validity of mValue, set through Valido or by UpdateValue for formula channels;
        ''' AlarmWrite and SamplingSample do not use the value while this is false.
        ''' </summary>
        Private mValido As Boolean
        Private mValue As Object
        Private mRegisterValue As UInt16
        Private mTimeStamp As Date

        Public DataPoints As New List(Of Single)

        '*** Variabili per la scrittura ***
        Protected mScrivi As Boolean
        ''' <summary>
        ''' Used when this channel is the output of another channel's alarm: ValoreDaScrivere holds
        ''' the target and Scrivi is raised either at once or from that channel's delay timer.
        ''' </summary>
        Protected mInScrittura As Boolean
        Protected mValoreDaScrivere As Object

        '*** Variabili per il campionamento interno ***
        Private mSamplingIsValid As Boolean
        ''' <summary>
        ''' Running totals between SamplingReset calls; no sample count is kept, so an average needs
        ''' the caller's own count.
        ''' </summary>
        Private mSamplingSum As Double
        Private mSamplingMin As Double
        Private mSamplingMax As Double

#Region " Gestione degli allarmi "
        '*** allarme ***
        Private mAlarmType As AlarmTypes = AlarmTypes.None
        ''' <summary>
        ''' mAlarmType holds the current analog band and mAlarmState the current digital alarm;
        ''' AlarmWrite compares each new reading against these to detect transitions.
        ''' </summary>
        Private mAlarmState As Boolean = False
        Private mAlarmWrite As Boolean
        Private mAlarmQuery As String

        '*** impulsi ***
        Private WithEvents mTimerDelay As System.Timers.Timer
        ''' <summary>
        ''' True while a delayed write is pending; it is guarded by mTimerLock so that an Elapsed
        ''' event arriving after stopTimerDelay does not raise the write.
        ''' </summary>
        Private mTimerArmed As Boolean
        Private ReadOnly mTimerLock As New Object
        ''' <summary>
        ''' Resolved lazily from the row's output channel name by OutputEnable and stays Nothing
        ''' until that property runs.
        ''' </summary>
        Private mOutputChannel As Channel = Nothing


#End Region

        Public Sub New(ByVal parent As Project, ByVal row As DataRecDS.ChannelsRow)
            MyBase.New()
            mParent = parent
            mChannel = row
        End Sub

        '*** Valore ***
        Public Property Value() As Object
            Get
                Return mValue
            End Get
            Set(ByVal value As Object)
                Me.mValue = value
            End Set
        End Property

        '*** Valore grezzo letto dal registro modbus ***
        Public Property RegisterValue() As UInt16
            Get
                Return mRegisterValue
            End Get
            Set(ByVal value As UInt16)
                mRegisterValue = value
            End Set
        End Property

        '*** Timestamp ***
        Public Property TimeStamp() As Date
            Get
                If ISFormula Then
                    ' Formula channels are computed on demand, so their timestamp is the current
                    ' time and MsTrascorsi stays near zero.
                    Return Now
                Else
                    Return mTimeStamp
                End If
            End Get
            Set(ByVal value As Date)
                mTimeStamp = value
            End Set
        End Property

        '*** Aggiorna il valore del canale (calcolato con formula) ****
        Public Sub UpdateValue()

            If ISFormula Then
                Dim valFin As Double
                Try
                    ' Any exception from evaluating the formula leaves the channel invalid with
                    ' value 0 instead of propagating.
                    valFin = mParent.ValoreCanaleCalcolato(ChannelRow.Formula)
                    mValido = True
                Catch ex As Exception
                    '*** errore! ***
                    valFin = 0
                    mValido = False
                End Try

                'Gestione Inf e NaN
                If Double.IsInfinity(valFin) OrElse Double.IsNaN(valFin) Then
                    ' Infinite or NaN results are still stored in mValue but flagged invalid, so
                    ' alarms and sampling skip them.
                    mValido = False
                End If
                If DataType = TipoDiDati.eDIGIT Then
                    ' Digital formula channels become Boolean: any nonzero result, for example
                    ' 0.5, is True.
                    mValue = valFin <> 0
                Else
                    mValue = valFin
                End If
            End If
        End Sub

        '*** Stato del canale ***
        Public Property Valido() As Boolean
            Get
                Return mValido
            End Get
            Set(ByVal value As Boolean)
                mValido = value
            End Set
        End Property

        '*** Millisecondi trascorsi dall'ultimo aggiornamento del valore *** 
        Public ReadOnly Property MsTrascorsi() As Integer
            Get
                Dim ts As TimeSpan = Date.Now.Subtract(TimeStamp)

                '*** evita l'overflow in int32 in caso di canali non aggiornati (lo forza a 1 ora) ***
                If ts.Ticks > TimeSpan.TicksPerHour Then
                    ' Capped at one hour (3,600,000 ms), so a channel that was never updated,
                    ' whose timestamp is far in the past, cannot overflow Integer.
                    Return 3600000
                Else
                    ' Example: 1.5 s elapsed is 15,000,000 ticks; divided by 10,000 ticks per
                    ' millisecond this gives 1500, and CInt rounds any fraction.
                    Return CInt(ts.Ticks / TimeSpan.TicksPerMillisecond)
                End If
            End Get
        End Property

#Region " Implementazione dei canali di tipo Z-Remote2: non supportato "
        Public Property Scrivi() As Boolean
            Get
                Return mScrivi
            End Get
            Set(ByVal Value As Boolean)
                mScrivi = Value
            End Set
        End Property

        Public Property InScrittura() As Boolean
            Get
                Return mInScrittura
            End Get
            Set(ByVal Value As Boolean)
                mInScrittura = Value
            End Set
        End Property

        Public Property ValoreDaScrivere() As Object
            Get
                Return mValoreDaScrivere
            End Get
            Set(ByVal Value As Object)
                mValoreDaScrivere = Value
            End Set
        End Property
#End Region

        '*** Riferimento al canale nel dataset ***
        Public ReadOnly Property ChannelRow() As DataRecDS.ChannelsRow
            Get
                Return mChannel
            End Get
        End Property

        '*** Valore corretto (usando le trimmature) ***
        Public ReadOnly Property ScaledValue() As Double
            Get
                Dim m, q As Double

                If ISFormula Then
                    '*** applica eventuale formula ***
                    Select Case DataType
                        Case TipoDiDati.eDIGIT
                            ' CDbl of a Boolean True gives -1 in Visual Basic, so Abs turns it
                            ' into 1, while False stays 0.
                            Return Math.Abs(CDbl(Value))
                        Case Else
                            Return CDbl(Value)
                    End Select
                Else
                    Select Case DataType
                        Case TipoDiDati.eDIGIT
                            Return Math.Abs(CDbl(Value))
                        Case Else
                            With mChannel
                                ' Linear map from the ISIng..FSIng range onto ISTec..FSTec.
                                ' Example: ISIng 0, FSIng 4000, ISTec 0 and FSTec 100 give m 0.025
                                ' and q 0, so a value of 2000 scales to 50.
                                m = (.FSTec - .ISTec) / (.FSIng - .ISIng)
                                q = .ISTec - m * .ISIng
                            End With
                            Return q + m * CDbl(Value)
                    End Select
                End If
            End Get
        End Property

        '*** BIT ***
        Public ReadOnly Property Bit() As Integer
            Get
                Return mChannel.Bit
            End Get
        End Property

        '*** ADDRESS ***
        Public ReadOnly Property Address() As Int16
            Get
                Return mChannel.Address
            End Get
        End Property

        '*** DataType ***
        Public ReadOnly Property DataType() As TipoDiDati
            Get
                Return mChannel.IDDataType
            End Get
        End Property

        '*** RegisterType ***
        Public ReadOnly Property RegisterType() As TipoVariabiliModbus
            Get
                Return mChannel.IDRegisterType
            End Get
        End Property

        '*** Decimals  ***
        Public Property Decimals() As Integer
            Get
                If mChannel.IsDecimalsNull Then
                    ' Reading fills a missing value with 2 directly in the row, so even a call to
                    ' the getter changes the dataset.
                    mChannel.Decimals = 2
                End If
                Return mChannel.Decimals
            End Get
            Set(ByVal value As Integer)
                mChannel.Decimals = value
            End Set
        End Property

        '*** Color ***
        Public Property PenColor() As Color
            Get
                If mChannel.IsColorNull Then
                    ' A missing color is stored as black in the row before the color is returned.
                    mChannel.Color = Color.Black.ToArgb
                End If
                Return Color.FromArgb(mChannel.Color)
            End Get
            Set(ByVal value As Color)
                mChannel.Color = value.ToArgb
            End Set
        End Property

        '*** SlaveNumber ***
        Public ReadOnly Property SlaveNumber() As Byte
            Get
                ' CType throws OverflowException when the row's value lies outside 0..255.
                Return CType(mChannel.SlaveNumber, Byte)
            End Get
        End Property

        '*** IsDigital ***
        Public ReadOnly Property IsDigital() As Boolean
            Get
                ' Checks the ID of the related data-type row against 0, separately from the
                ' DataType property.
                Return mChannel.DataTypeRow.IDDataType = 0
            End Get
        End Property

        '***  ISFormula ***
        Public ReadOnly Property ISFormula() As Boolean
            Get
                Return mChannel.ISFormula
            End Get
        End Property

        '*** Metodi e proprieta` per il campionamento interno ***

        Public Sub SamplingReset()
            ' Min starts at Double.MaxValue and max at Double.MinValue, so the first valid sample
            ' replaces both. Before the first reset mSamplingIsValid is false and samples are
            ' ignored.
            mSamplingIsValid = True
            mSamplingSum = 0
            mSamplingMin = Double.MaxValue
            mSamplingMax = Double.MinValue
        End Sub


        Public Sub SamplingSample()
            Dim val As Double

            ' Once any sample is invalid the whole series stays invalid, and later samples are
            ' skipped until the next SamplingReset.
            If mSamplingIsValid Then
                '*** considera i canali digitali come aventi valore ON (non disponendo di un quadro dello stato digitale "storico") ***
                If Valido Then
                    ' Digital channels contribute a ScaledValue of 1 for on and 0 for off.
                    val = ScaledValue
                    mSamplingSum += val
                    If val < mSamplingMin Then mSamplingMin = val
                    If val > mSamplingMax Then mSamplingMax = val
                Else
                    '*** se un campione e` non valido lo e` tutta la serie ***
                    mSamplingIsValid = False
                End If
            End If
        End Sub

        Public ReadOnly Property SamplingIsValid() As Boolean
            Get
                Return mSamplingIsValid
            End Get
        End Property

        Public ReadOnly Property SamplingSum() As Double
            Get
                Return mSamplingSum
            End Get
        End Property

        Public ReadOnly Property SamplingMin() As Double
            Get
                Return mSamplingMin
            End Get
        End Property

        Public ReadOnly Property SamplingMax() As Double
            Get
                Return mSamplingMax
            End Get
        End Property

#Region " Allarmi locali  "


        '*** Query di inserimento dell'allarme nel database degli allarmi ***
        Public ReadOnly Property AlarmQuery() As String
            Get
                ' Set by setAlarmQuery only in the paths where AlarmWrite then returns True, so
                ' callers read it right after a True result.
                Return mAlarmQuery
            End Get
        End Property

        '*** Stato di allarme *** 
        Public ReadOnly Property AlarmState() As Boolean
            Get
                Return mAlarmState
            End Get
        End Property


        Private Sub checkOutputOnAlarm(ByVal val As Boolean)
            Dim v As Boolean

            If OutputEnable Then
                ' Relies on OutputEnable, evaluated just above, having resolved OutputChannel. v
                ' is the output's current state, which decides whether a change is needed.
                v = CBool(OutputChannel.Value)
                If val Then
                    '*** allarme ON ***
                    If Not v Then
                        ' Alarm on with the output off: set the target to True, then write now or
                        ' after OutputDelay seconds.
                        OutputChannel.ValoreDaScrivere = True
                        If OutputDelay > 0 Then
                            '*** lavora in delay ***
                            startTimerDelay()
                        Else
                            '*** scrive subito ***
                            OutputChannel.Scrivi = True
                        End If
                    Else
                        ' Output already on: without retain, a pending delayed write is cancelled.
                        If Not OutputRetain AndAlso OutputDelay > 0 Then
                            stopTimerDelay()
                        End If
                    End If
                Else
                    '*** allarme OFF ***
                    If v Then
                        ' With retain, the output stays on after the alarm clears; otherwise it is
                        ' switched off now or after the delay.
                        If Not OutputRetain Then
                            OutputChannel.ValoreDaScrivere = False
                            If OutputDelay > 0 Then
                                '*** lavora in delay ***
                                startTimerDelay()
                            Else
                                '*** scrive subito ***
                                OutputChannel.Scrivi = True
                            End If
                        End If
                    Else
                        '*** spegne gli eventuali impulsi in corso ***
                        If OutputDelay > 0 Then
                            ' Alarm off and output already off: cancel any pending delayed write.
                            stopTimerDelay()
                        End If
                    End If
                End If
            End If
        End Sub

        '***  Richiede l'aggiornamento dello stato dell'allarme ***
        Public ReadOnly Property AlarmWrite() As Boolean
            Get
                ' Although this is a property, each read evaluates the current value, updates the
                ' stored alarm state, may schedule output writes and returns True only on a
                ' transition. A second read for the same value therefore returns False.
                Dim v As Boolean
                Dim at As AlarmTypes
                Dim val As Double

                '*** se non presente la chiave restituisce false ***
                If (Not mParent.DR.DemoMode) AndAlso (Not LicenzaOpzioneOK(LicenzaTipoOpzione.Allarmi)) Then
                    ' Without the alarm licence option outside demo mode, the digital state is
                    ' cleared and no transition is reported; the analog band is left as it was.
                    mAlarmState = False
                    Return False
                End If

                '*** se e` disabilitato o il valore non e` valido restituisce false ***
                If Me.Valido AndAlso mChannel.AlarmEnabled Then
                Else
                    ' Invalid or disabled channels keep their previous alarm state, so a
                    ' transition is reported only once valid readings resume.
                    Return False
                End If

                '*** allarmi digitali ON / OFF ***
                If Me.IsDigital Then
                    '*** legge il valore ***
                    v = CBool(Me.Value)

                    '*** corregge per la logica inversa ***
                    If mChannel.Inverted Then
                        ' Inverted channels treat a false input as the alarm condition.
                        v = Not v
                    End If

                    '*** valore invariato: restituisce false ***
                    If mAlarmState = v Then
                        Return False
                    End If

                    '*** aggiorna lo stato ***
                    mAlarmState = v

                    '*** controlla se e` necessario accendere l'impusto di output ***
                    setAlarmQuery(AlarmTypes.None, v)
                    ' Digital channels drive the output on every transition, whatever
                    ' OutputAlarmType holds.
                    checkOutputOnAlarm(v)

                    Return True
                Else
                    '*** allarmi analogici ***
                    val = Me.ScaledValue
                    ' Bands are checked from the bottom up with strict less-than, so a value equal
                    ' to a threshold falls into the band above it. Example with LowLow 10, Low 20,
                    ' High 80 and HighHigh 90: 15 is Low, 80 is High and 90 is HighHigh.
                    If val < mChannel.LowLow Then
                        at = AlarmTypes.LowLow
                    ElseIf val < mChannel.Low Then
                        at = AlarmTypes.Low
                    ElseIf val < mChannel.High Then
                        at = AlarmTypes.None
                    ElseIf val < mChannel.HighHigh Then
                        at = AlarmTypes.High
                    Else
                        at = AlarmTypes.HighHigh
                    End If

                    If at = mAlarmType Then
                        ' No band change means no event, which keeps repeated reads from logging
                        ' the same alarm twice.
                        Return False
                    End If


                    '*** setta le query specifiche per ogni tipo di allarme per scrivere gli allarmi su database ***
                    Select Case at
                        ' Entering an extreme band logs it as ON; leaving the previous band is not
                        ' logged separately.
                        Case AlarmTypes.LowLow, AlarmTypes.HighHigh
                            '*** ALLARME ON: nessuna attenzione al + * >> +HH / -LL ***
                            setAlarmQuery(at, True)

                        Case AlarmTypes.Low
                            ' AlarmType still returns the previous band here, because mAlarmType
                            ' is updated only at the end.
                            If Me.AlarmType = AlarmTypes.LowLow Then
                                '*** ALLARME OFF: Discesa dalla soglia LowLow a Low  ***
                                setAlarmQuery(AlarmTypes.LowLow, False)
                            Else
                                '*** ALLARME ON: Discesa rapida da * a Low (Salita dalla soglia High a HighHigh) ***
                                setAlarmQuery(AlarmTypes.Low, True)
                            End If

                        Case AlarmTypes.High
                            If Me.AlarmType = AlarmTypes.HighHigh Then
                                '*** ALLARME OFF: discesa dalla soglia HighHigh a High ***
                                setAlarmQuery(AlarmTypes.HighHigh, False)
                            Else
                                '*** ALLARME ON: salita rapida da * a High (Discesa dalla soglia Low a LowLow) ***
                                setAlarmQuery(AlarmTypes.High, True)
                            End If
                        ' Returning to the normal band logs the previous band as OFF.
                        Case AlarmTypes.None
                            '*** ALLARME OFF: ritorno all'interno di * (soglia High discesa) oppure in +H / -L ***
                            setAlarmQuery(mAlarmType, False)
                    End Select
                    '*** evento si/no controllo Output ***
                    If (at = OutputAlarmType) <> (mAlarmType = OutputAlarmType) Then
                        ' Runs only when crossing into or out of OutputAlarmType, passing True on
                        ' entry and False on exit. The test uses the old mAlarmType, so it must
                        ' stay before the update below. Example with OutputAlarmType High: None to
                        ' High gives True, and High to HighHigh gives False.
                        checkOutputOnAlarm(at = OutputAlarmType)
                    End If

                    '*** aggiorna lo stato ***
                    mAlarmType = at

                    Return True
                End If

            End Get
        End Property

        Public ReadOnly Property AlarmType() As AlarmTypes
            Get
                Return mAlarmType
            End Get
        End Property


#Region " Gestione delle uscite digitali associate agli allarmi  "

        '*** Restituisce true se l'uscita e` abilitata e la mappa ***
        Public ReadOnly Property OutputEnable() As Boolean
            Get
                '*** se e` disabilitata restituisce subito FALSE ***
                If Not mChannel.OutputEnable Then
                    Return False
                End If

                '*** lazy initializer: altrimenti ricava il canale ***
                If mOutputChannel Is Nothing Then
                    ' The lookup is by name, and an empty name yields Nothing.
                    mOutputChannel = mParent.Canali.GetChannelFromName(mChannel.OutputChannel)

                    If (Not mOutputChannel Is Nothing) AndAlso Not mOutputChannel.IsDigital Then
                        mOutputChannel = Nothing
                    End If

                    If mOutputChannel Is Nothing Then
                        ' A missing or non-digital output clears the name in the row, so later
                        ' calls find nothing and return False.
                        mChannel.OutputChannel = String.Empty
                        Return False
                    End If


                    '*** inizializza il timer per gestire la scrittura differita delle uscite ***
                    If OutputDelay > 0 Then
                        If mTimerDelay Is Nothing Then
                            ' OutputDelay is in seconds and is converted to milliseconds here;
                            ' with AutoReset False the timer fires once per Start. It is created
                            ' only if the delay is positive at the first successful resolution.
                            mTimerDelay = New System.Timers.Timer(OutputDelay * 1000.0)
                            mTimerDelay.AutoReset = False
                        End If
                    End If
                End If

                ' Enabled only while the output channel itself holds a valid value.
                Return mOutputChannel.Valido
            End Get
        End Property

        '*** Restituisce due indicazioni per gestire OFF e impulsi ***
        Public ReadOnly Property OutputRetain() As Boolean
            Get
                Return mChannel.OutputRetain
            End Get
        End Property

        '*** Restituisce due indicazioni per gestire OFF e impulsi ***
        Public ReadOnly Property OutputDelay() As Integer
            Get
                Return mChannel.OutputDelay
            End Get
        End Property

        '*** L'allarme a cui e` associata l'uscita === ***
        Public ReadOnly Property OutputAlarmType() As AlarmTypes
            Get
                Return mChannel.OutputAlarmType
            End Get
        End Property


        '*** L'uscita associata === ***
        Public ReadOnly Property OutputChannel() As Channel
            Get
                Return mOutputChannel
            End Get
        End Property

        '*** Stoppa il timer che gestisce gli impulsi e scrive sul canale ***
        Public Sub ResetOutputTimer()
            If Not mTimerDelay Is Nothing Then
                ' Does nothing when no timer was created.
                stopTimerDelay()
            End If
        End Sub


        '*** Inizializza le stringhe di insert nel file allarmi
        Private Sub setAlarmQuery(ByVal at As AlarmTypes, ByVal state As Boolean)
            Dim str As String

            '*** compone il nome dell'allarme ***
            str = Configuration.TipiAllarme(at).Nome
            If str.Length > 0 Then str &= " "
            If state Then
                str &= "ON"
            Else
                str &= "OFF"
            End If

            ' Builds an INSERT with the timestamp between # delimiters, formatted with the
            ' invariant culture, and with single quotes doubled in the channel name and the alarm
            ' text. Formula channels stamp the current time.
            str = "INSERT INTO [Alarm] VALUES (#" & TimeStamp.ToString(DateTimeFormatInfo.InvariantInfo) & "#,'" & mChannel.Name.Replace("'", "''") & "','" & str.Replace("'", "''") & "')"

            mAlarmQuery = str
        End Sub

        Private Sub startTimerDelay()
            SyncLock mTimerLock
                ' Arming and starting under the lock pairs with the check in mTimerDelay_Elapsed.
                mTimerArmed = True
                mTimerDelay.Start()
            End SyncLock
        End Sub

        Private Sub stopTimerDelay()
            SyncLock mTimerLock
                mTimerArmed = False
                mTimerDelay.Stop()
            End SyncLock
        End Sub

        Private Sub mTimerDelay_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles mTimerDelay.Elapsed
            SyncLock mTimerLock
                ' Elapsed can still arrive after Stop because it is raised on a thread-pool
                ' thread; checking mTimerArmed under the lock drops such late events.
                If mTimerArmed Then
                    mTimerArmed = False
                    ' ValoreDaScrivere was already set when the timer started, so only the write
                    ' request is raised here.
                    OutputChannel.Scrivi = True
                End If
            End SyncLock
        End Sub

#End Region
#End Region

    End Class

    '*** Collezione di canali  ***
    Public Class Channels

        '*** Elenco in memoria dei canali ***
        Private mColl As New Collection

        ''' <summary>
        ''' Backed by a Visual Basic Collection, which is one-based and keyed by the IDChannel text.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return mColl.Count
            End Get
        End Property

        Public Sub Clear()
            ' Removing from the end keeps the remaining one-based indexes valid during the loop.
            For i As Integer = mColl.Count To 1 Step -1
                mColl.Remove(i)
            Next
        End Sub

        Public Sub Add(ByVal can As Channel)
            ' Keyed by IDChannel as text; Collection.Add throws ArgumentException when that key
            ' already exists.
            mColl.Add(can, can.ChannelRow.IDChannel.ToString)
        End Sub

        Public Sub Remove(ByVal key As String)
            mColl.Remove(key)
        End Sub

        Public Sub Remove(ByVal index As Integer)
            ' Passes the index unchanged, so this overload is one-based, unlike the integer Item
            ' overload.
            mColl.Remove(index)
        End Sub


        '*** Item by key ***
        Default Public ReadOnly Property Item(ByVal key As String) As Channel
            Get
                ' The key is the IDChannel text, for example "12" for ID 12; unknown keys throw.
                Return CType(mColl.Item(key), Channel)
            End Get
        End Property

        '*** Item by index ***
        Default Public ReadOnly Property Item(ByVal index As Integer) As Channel
            Get
                ' Converts a zero-based index to the collection's one-based position: 0 returns
                ' the first channel.
                Return CType(mColl.Item(index + 1), Channel)
            End Get
        End Property

        '*** Dato il nome ricava l'oggetto ***
        Public Function GetChannelFromName(ByVal name As String) As Channel

            ' A linear scan returns the first channel whose row name matches, and Nothing for an
            ' empty or unmatched name.
            If String.IsNullOrEmpty(name) Then Return Nothing

            For i As Integer = 0 To (Count - 1)
                If Item(i).ChannelRow.Name = name Then
                    Return Item(i)
                End If
            Next
            Return Nothing
        End Function

        '*** Dato un canale ne restituisce l'indice (ZeroBased) ***
        Public Function GetChannelIndex(ByVal c As Channel) As Integer

            For i As Integer = 0 To (Count - 1)
                ' Compares by reference, not by row or name; returns -1 when the channel is not in
                ' the collection.
                If Item(i) Is c Then
                    Return i
                End If
            Next
            Return -1
        End Function

    End Class
End Namespace
