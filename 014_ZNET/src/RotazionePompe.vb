''' <summary>
''' Holds the settings of a pump rotation setup: whether it is enabled, how many pumps (2 to 8) take
''' part, which rotation algorithm is chosen, the on and off delays, the names of the signal
''' variables it watches, the per-pump ON and OFF thresholds, and one Pompa object per slot. The
''' NumeroPompe setter keeps the pump count and the slot array in step by creating or clearing Pompa
''' slots as the count changes, and GetPompa hides any slot past the count. WriteToIni and
''' ReadFromIni store everything in a section named after the class, then one section per pump, and
''' restore the caller's current section when they finish. When Abilitazione is false, only the
''' enable flag is written or read, and all other state is left as it is.
''' </summary>
Public Class RotazionePompe
    Private Const MIN_RITARDO As Integer = 30
    Private Const MAX_RITARDO As Integer = 300

    Private Const MIN_NUM_POMPE As Integer = 2
    Private Const MAX_NUM_POMPE As Integer = 8

    ''' <summary>
    ''' The INI stores this as its integer value, so the numbers assigned here must stay stable for
    ''' existing files to load the same algorithm.
    ''' </summary>
    Public Enum EnumTipoAlgoritmo
        TempoFunzionamento = 0
        Priorita = 1
        AlternanzaSemplice = 2
    End Enum

    ''' <summary>
    ''' These are the key names in the INI section. Renaming any of them makes ReadFromIni fall back
    ''' to its defaults for values saved under the old name.
    ''' </summary>
    Private Const chAbilitazione As String = "Abilitazione"
    Private Const chNumPompe As String = "NumPompe"
    Private Const chTipoAlg As String = "TipoAlgoritmo"
    Private Const chRitON As String = "RitON"
    Private Const chRitOFF As String = "RitOFF"
    Private Const chVarSoglia As String = "VarSoglia"
    Private Const chNOEE As String = "NOEE"
    Private Const chBATT As String = "BATT"
    Private Const chAUTSTAZ As String = "AUTSTAZ"
    Private Const chFAULT As String = "FAULT"
    Private Const chFaultBlock As String = "FaultBlock"
    Private Const chINTR As String = "INTRUSIONE"
    Private Const chSmsIntr As String = "SmsIntrusione"
    Private Const chVarGallMax As String = "VarGallMax"
    Private Const chVarGallMin As String = "VarGallMin"
    Private Const chSoglieAnaON As String = "SoglieAnaON"
    Private Const chSoglieAnaOFF As String = "SoglieAnaOFF"
    Private Const chSoglieDigON As String = "SoglieDigON"
    Private Const chSoglieDigOFF As String = "SoglieDigOFF"

    Private _abilitazione As Boolean = False
    ''' <summary>
    ''' The count starts at 2 although the constructor allocates all 8 slots. Slots 3 to 8 therefore
    ''' hold Pompa objects that GetPompa hides until the count is raised through NumeroPompe.
    ''' </summary>
    Private _numeroPompe As Integer = 2
    Private _tipoAlgoritmo As EnumTipoAlgoritmo = EnumTipoAlgoritmo.TempoFunzionamento
    Private _ritardoON As String
    Private _ritardoOFF As String

    Private _varAnalogicaGenerale As String
    Private _varNOEE As String

    Private _varBATT As String
    Private _varAUTSTAZ As String
    Private _varFAULT As String
    Private _FAULTBLOCK As Boolean
    Private _varINTRUSIONE As String
    Private _SMSINTRUSIONE As Boolean = False
    Private _varGALMAX As String
    Private _varGALMIN As String

    ''' <summary>
    ''' VB array bounds are inclusive, so each threshold array holds 9 entries (0 to 8), and the INI
    ''' methods persist all of them: the form keeps pump n's ON thresholds at n (1 to 8) and its OFF
    ''' thresholds at n - 1.
    ''' </summary>
    Private _soglieAnaON(8) As String
    Private _soglieAnaOFF(8) As String
    Private _soglieDigON(8) As String
    Private _soglieDigOFF(8) As String

    ''' <summary>
    ''' There is one slot per possible pump, at indices 0 to 7. After the count shrinks, slots at or
    ''' past _numeroPompe are Nothing.
    ''' </summary>
    Private _pompe(7) As Pompa


    ''' <summary>
    ''' Every pump slot and every threshold entry is filled, so each threshold starts as an empty
    ''' string rather than Nothing.
    ''' </summary>
    Public Sub New()
        For i As Integer = 0 To 7
            _pompe(i) = New Pompa
        Next
        For i As Integer = 0 To 8
            _soglieAnaON(i) = String.Empty
            _soglieAnaOFF(i) = String.Empty
            _soglieDigON(i) = String.Empty
            _soglieDigOFF(i) = String.Empty
        Next
    End Sub


    Public Property Abilitazione() As Boolean
        Get
            Return _abilitazione
        End Get
        Set(ByVal Value As Boolean)
            _abilitazione = Value
        End Set
    End Property

    Public Property NumeroPompe() As Integer
        Get
            Return _numeroPompe
        End Get
        Set(ByVal Value As Integer)
            ' The value is clamped before the slot array is touched, so a request of 10 becomes 8
            ' and a request of 0 becomes 2.
            If Value > MAX_NUM_POMPE Then Value = MAX_NUM_POMPE
            If Value < MIN_NUM_POMPE Then Value = MIN_NUM_POMPE
            ' Growing from 3 to 5 pumps puts fresh Pompa objects at indices 3 and 4, replacing
            ' whatever was there. Shrinking from 5 to 3 sets indices 3 through 7 to Nothing, so
            ' the settings of removed pumps are discarded rather than kept for a later increase.
            If _numeroPompe < Value Then
                For i As Integer = _numeroPompe + 1 To Value
                    _pompe(i - 1) = New Pompa
                Next
            ElseIf _numeroPompe > Value Then
                For i As Integer = Value + 1 To MAX_NUM_POMPE
                    _pompe(i - 1) = Nothing
                Next
            End If
            _numeroPompe = Value
        End Set
    End Property
    Public Property TipoAlgoritmo() As EnumTipoAlgoritmo
        Get
            Return _tipoAlgoritmo
        End Get
        Set(ByVal Value As EnumTipoAlgoritmo)
            _tipoAlgoritmo = Value
        End Set
    End Property
    Public Property RitardoAccensione() As String
        Get
            Return _ritardoON
        End Get
        Set(ByVal Value As String)
            _ritardoON = Value
        End Set
    End Property

    Public Property RitardoSpegnimento() As String
        Get
            Return _ritardoOFF
        End Get
        Set(ByVal Value As String)
            _ritardoOFF = Value
        End Set
    End Property

    Public Property VariabileSogliaAnalogica() As String
        Get
            Return _varAnalogicaGenerale
        End Get
        Set(ByVal value As String)
            _varAnalogicaGenerale = value
        End Set
    End Property
    Public Property VariabileNOEE() As String
        Get
            Return _varNOEE
        End Get
        Set(ByVal value As String)
            _varNOEE = value
        End Set
    End Property

    Public Property VariabileBATT() As String
        Get
            Return _varBATT
        End Get
        Set(ByVal value As String)
            _varBATT = value
        End Set
    End Property

    Public Property VariabileAUTSTAZ() As String
        Get
            Return _varAUTSTAZ
        End Get
        Set(ByVal value As String)
            _varAUTSTAZ = value
        End Set
    End Property

    Public Property VariabileFAULT() As String
        Get
            Return _varFAULT
        End Get
        Set(ByVal value As String)
            _varFAULT = value
        End Set
    End Property


    ''' <summary>
    ''' The setter keeps True only when a fault variable has been assigned (is not Nothing), so
    ''' VariabileFAULT must be set before this property. ReadFromIni fills the field directly and
    ''' skips that check.
    ''' </summary>
    Public Property FaultIsBlocking() As Boolean
        Get
            Return _FAULTBLOCK
        End Get
        Set(ByVal Value As Boolean)
            _FAULTBLOCK = _varFAULT IsNot Nothing AndAlso Value
        End Set
    End Property

    Public Property VariabileINTRUSIONE() As String
        Get
            Return _varINTRUSIONE
        End Get
        Set(ByVal value As String)
            _varINTRUSIONE = value
        End Set
    End Property

    ''' <summary>
    ''' As with FaultIsBlocking, True sticks only once VariabileINTRUSIONE is not Nothing, so the
    ''' variable must be set first. ReadFromIni bypasses the condition.
    ''' </summary>
    Public Property InvioSmsIntrusione() As Boolean
        Get
            Return _SMSINTRUSIONE
        End Get
        Set(ByVal Value As Boolean)
            _SMSINTRUSIONE = _varINTRUSIONE IsNot Nothing AndAlso Value
        End Set
    End Property

    Public Property VariabileGalleggianteLivelloMax() As String
        Get
            Return _varGALMAX
        End Get
        Set(ByVal value As String)
            _varGALMAX = value
        End Set
    End Property

    Public Property VariabileGalleggianteLivelloMin() As String
        Get
            Return _varGALMIN
        End Get
        Set(ByVal value As String)
            _varGALMIN = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the internal array itself, so a caller that writes into it changes this
    ''' object's thresholds. Any array passed to the setter needs at least 9 entries, because both
    ''' INI methods index 0 through 8.
    ''' </summary>
    Public Property SoglieAnalogicheON() As String()
        Get
            Return _soglieAnaON
        End Get
        Set(ByVal Value As String())
            _soglieAnaON = Value
        End Set
    End Property
    Public Property SoglieAnalogicheOFF() As String()
        Get
            Return _soglieAnaOFF
        End Get
        Set(ByVal Value As String())
            _soglieAnaOFF = Value
        End Set
    End Property

    Public Property SoglieDigitaliON() As String()
        Get
            Return _soglieDigON
        End Get
        Set(ByVal Value As String())
            _soglieDigON = Value
        End Set
    End Property

    Public Property SoglieDigitaliOFF() As String()
        Get
            Return _soglieDigOFF
        End Get
        Set(ByVal Value As String())
            _soglieDigOFF = Value
        End Set
    End Property

    ''' <summary>
    ''' This exposes the whole slot array, including slots past the pump count, whereas GetPompa is
    ''' the bounded accessor.
    ''' </summary>
    Public Property Pompe() As Pompa()
        Get
            Return _pompe
        End Get
        Set(ByVal Value As Pompa())
            _pompe = Value
        End Set
    End Property

    ''' <summary>
    ''' The index is zero-based. Any index at or past the current count yields Nothing; with 3
    ''' pumps, GetPompa(3) returns Nothing even if that slot still holds an object.
    ''' </summary>
    Public Function GetPompa(ByVal index As Integer) As Pompa
        If index >= _numeroPompe Then Return Nothing
        Return _pompe(index)
    End Function

    Public Sub WriteToIni(ByVal ini As Landador.Configurazione.INI)
        If ini Is Nothing Then Return
        ' The caller's current section is saved here and restored at the end, so this can be
        ' called while the caller is partway through writing its own section.
        Dim sez As String = ini.Sezione
        ini.Sezione = Me.GetType().Name

        ' The enable flag is always written, so a disabled setup still records that it is
        ' disabled. Every other key is written only when the setup is enabled.
        ini.ScriviChiave(chAbilitazione, _abilitazione)
        If _abilitazione Then
            ini.ScriviChiave(chNumPompe, _numeroPompe)
            ini.ScriviChiave(chTipoAlg, CInt(_tipoAlgoritmo))
            ini.ScriviChiave(chRitON, _ritardoON)
            ini.ScriviChiave(chRitOFF, _ritardoOFF)
            ini.ScriviChiave(chVarSoglia, _varAnalogicaGenerale)
            ini.ScriviChiave(chNOEE, _varNOEE)
            ini.ScriviChiave(chBATT, _varBATT)
            ini.ScriviChiave(chAUTSTAZ, _varAUTSTAZ)
            ini.ScriviChiave(chFAULT, _varFAULT)
            ini.ScriviChiave(chFaultBlock, _FAULTBLOCK)
            ini.ScriviChiave(chINTR, _varINTRUSIONE)
            ini.ScriviChiave(chSmsIntr, _SMSINTRUSIONE)
            ini.ScriviChiave(chVarGallMax, _varGALMAX)
            ini.ScriviChiave(chVarGallMin, _varGALMIN)
            ' Keys carry the index as a suffix, from "SoglieAnaON0" to "SoglieAnaON8".
            For i As Integer = 0 To MAX_NUM_POMPE
                ini.ScriviChiave(chSoglieAnaON & i, _soglieAnaON(i))
            Next
            For i As Integer = 0 To MAX_NUM_POMPE
                ini.ScriviChiave(chSoglieAnaOFF & i, _soglieAnaOFF(i))
            Next
            For i As Integer = 0 To MAX_NUM_POMPE
                ini.ScriviChiave(chSoglieDigON & i, _soglieDigON(i))
            Next
            For i As Integer = 0 To MAX_NUM_POMPE
                ini.ScriviChiave(chSoglieDigOFF & i, _soglieDigOFF(i))
            Next
            ' Because + binds tighter than &, "Pompa" & i + 1 means "Pompa" & (i + 1), so index 0
            ' goes to section Pompa1 while the Pompa receives the zero-based index 0. This relies
            ' on each slot below the count holding a Pompa.
            For i As Integer = 0 To _numeroPompe - 1
                ini.Sezione = "Pompa" & i + 1
                GetPompa(i).WriteToIni(ini, i)
            Next
        End If
        ini.Sezione = sez
    End Sub

    Public Sub ReadFromIni(ByVal ini As Landador.Configurazione.INI)
        If ini Is Nothing Then Return
        Dim sez As String = ini.Sezione
        ini.Sezione = Me.GetType().Name

        ' If the key is missing, this reads False and every other setting keeps its current value.
        _abilitazione = ini.LeggiChiave(chAbilitazione, False)
        If _abilitazione Then
            ' This assigns the field directly, not through NumeroPompe, so only the upper bound is
            ' clamped and no slot reallocation happens here.
            _numeroPompe = ini.LeggiChiave(chNumPompe, 2)
            If _numeroPompe > MAX_NUM_POMPE Then _numeroPompe = MAX_NUM_POMPE
            ' CType accepts any integer, so a stored value outside 0 to 2 gives an enum value that
            ' matches none of the named members.
            _tipoAlgoritmo = CType(ini.LeggiChiave(chTipoAlg, 0), EnumTipoAlgoritmo)
            _ritardoON = ini.LeggiChiave(chRitON, "")
            _ritardoOFF = ini.LeggiChiave(chRitOFF, "")
            _varAnalogicaGenerale = ini.LeggiChiave(chVarSoglia, "")
            _varNOEE = ini.LeggiChiave(chNOEE, "")
            _varBATT = ini.LeggiChiave(chBATT, "")
            _varAUTSTAZ = ini.LeggiChiave(chAUTSTAZ, "")
            _varFAULT = ini.LeggiChiave(chFAULT, "")
            _FAULTBLOCK = ini.LeggiChiave(chFaultBlock, False)
            _varINTRUSIONE = ini.LeggiChiave(chINTR, "")
            _SMSINTRUSIONE = ini.LeggiChiave(chSmsIntr, False)
            _varGALMAX = ini.LeggiChiave(chVarGallMax, "")
            _varGALMIN = ini.LeggiChiave(chVarGallMin, "")
            For i As Integer = 0 To MAX_NUM_POMPE
                _soglieAnaON(i) = ini.LeggiChiave(chSoglieAnaON & i, "")
            Next
            For i As Integer = 0 To MAX_NUM_POMPE
                _soglieAnaOFF(i) = ini.LeggiChiave(chSoglieAnaOFF & i, "")
            Next
            For i As Integer = 0 To MAX_NUM_POMPE
                _soglieDigON(i) = ini.LeggiChiave(chSoglieDigON & i, "")
            Next
            For i As Integer = 0 To MAX_NUM_POMPE
                _soglieDigOFF(i) = ini.LeggiChiave(chSoglieDigOFF & i, "")
            Next
            ' Each slot below the count gets a new Pompa before reading, so values from an earlier
            ' configuration never carry into the loaded one. Slots at or past the count are left
            ' as they were.
            For i As Integer = 0 To _numeroPompe - 1
                ini.Sezione = "Pompa" & i + 1
                Pompe(i) = New Pompa
                Pompe(i).ReadFromIni(ini, i)
            Next
        End If
        ' Restoring the saved section means later reads by the caller continue in the section they
        ' were using before this call.
        ini.Sezione = sez
    End Sub
End Class
