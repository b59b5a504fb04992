' Holds the configuration of one pump: setpoint mode flags, setpoint values, day and season
' bounds, variable names and time bases, all kept as plain fields behind properties. WriteToIni
' and ReadFromIni move every field to and from an INI object through ScriviChiave and LeggiChiave.
' Each key name gets the pump index appended, so several pumps can share one section. Neither
' method changes ini.Sezione, so the caller must select the section before calling. Reading
' assigns fields directly and skips the property setters, so the clamping and mutual exclusion
' those setters apply do not happen for values loaded from a file.
Option Strict On

Imports Landador.Configurazione

''' <summary>
''' Classe proprietario della definizione di una Pompa.
''' Deve essere usata esclusivamente a livello di connessione.
''' </summary>
Public Class Pompa

       Const MIN_SOGLIA As Integer = -99999
       Const MAX_SOGLIA As Integer = 99999
       Const MIN_TMAXWORK As Integer = 0
       Const MIN_TMAXPAUSE As Integer = 0

       ''' <summary>
       ''' Key name prefixes. The persistence methods append the pump index to each, so "Priorita"
       ''' with index 2 becomes the key "Priorita2".
       ''' </summary>
       Const chAlgSetpoint As String = "AlgSetpoint"
       Const chSogliaON As String = "SogliaON"
       Const chSogliaOFF As String = "SogliaOFF"
       Const chPriorita As String = "Priorita"
       Const chRegGN As String = "RegGN"
       Const chRegEI As String = "RegEI"
       Const chSetGiorno As String = "SetGiorno"
       Const chSetNotte As String = "SetNotte"
       Const chSetEstate As String = "SetEstate"
       Const chSetInverno As String = "SetInverno"
       Const chSetpoint As String = "Setpoint"
       Const chInizioGiorno As String = "InizioGiorno"
       Const chFineGiorno As String = "FineGiorno"
       Const chInizioEstate As String = "InizioEstate"
       Const chFineEstate As String = "FineEstate"
       Const chAM As String = "AM"
       Const chTERM As String = "TERM"
       Const chAUX1 As String = "AUX1"
       Const chAUX2 As String = "AUX2"
       Const chSCADA As String = "SCADA"
       Const chPLCON As String = "PLCON"
       Const chCMDON As String = "CMDON"
       Const chRUN As String = "RUN"
       Const chTDISC As String = "TDISC"
       Const chBsTDISC As String = "BsTDISC"
       Const chRST As String = "RST"
       Const chTMAXWORK As String = "TMAXWORK"
       Const chBsTMAXWORK As String = "BsTMAXWORK"
       Const chTMAXPAUSE As String = "TMAXPAUSE"
       Const chBsTMAXPAUSE As String = "BsTMAXPAUSE"
       Const chTS1 As String = "TS1"
       Const chCMD As String = "CMD"
       Const chDISC As String = "DISC"
       Const chSTATUS As String = "STATUS"
       Const chVarInputContatore As String = "VarInputContatore"

	' TIPO ALGORITMO PER IL SETPOINT
	Dim _algoritmoSetpoint As Boolean = False

	''' <summary>
	''' The Priorita setter keeps this field at zero or above. ReadFromIni writes it directly, so a
	''' negative number stored in the file stays negative.
	''' </summary>
	Dim _priorita As Integer = 0

	''' <summary>
	''' The two regulation flags are kept exclusive only by their property setters. ReadFromIni
	''' assigns both fields directly, so both can be True after loading a file that stores both as
	''' True.
	''' </summary>
	Dim _regGiornoNotte As Boolean
	Dim _regEstateInverno As Boolean

	' SETPOINT
	Dim _setpointGiorno As String
	Dim _setpointNotte As String

	Dim _setpointEstate As String
	Dim _setpointInverno As String

	Dim _setpoint As String

	''' <summary>
	''' These start at "0", but ReadFromIni uses "1" for missing keys. A new instance and one read
	''' from a section without these keys therefore differ.
	''' </summary>
	Dim _inizioEstate As String = "0"
	Dim _fineEstate As String = "0"
	Dim _inizioGiorno As String = "0"
	Dim _fineGiorno As String = "0"

	Dim _varAM As String
	Dim _varTERM As String
	Dim _varAUX1 As String
	Dim _varAUX2 As String
	Dim _varSCADA As String

	Dim _varPLCON As String
	Dim _varCMDON As String
	Dim _varRUN As String

	Dim _varTDISC As String
	''' <summary>
	''' The time base integers start at 0, and 0 is also the default when the key is missing. No
	''' range is enforced here or in their setters.
	''' </summary>
	Dim _BaseTempiTDISC As Integer
	Dim _varRST As String

	Dim _varTMAXWORK As String
	Dim _BaseTempiTMAXWORK As Integer

	Dim _varTMAXPAUSE As String
	Dim _BaseTempiTMAXPAUSE As Integer
	Dim _TS1 As Integer = 0

	Dim _varCMD As String
	Dim _varDISC As String
	Dim _varSTATUS As String

	Dim _varInputContatore As String

	Public Property SceltaAlgoritmoSetpoint() As Boolean
		Get
			Return _algoritmoSetpoint
		End Get
		Set(ByVal Value As Boolean)
			_algoritmoSetpoint = Value
		End Set
	End Property

	''' <summary>
	''' A negative value is replaced with 0 before storing, so setting -5 stores 0. Any value of
	''' zero or more is stored unchanged.
	''' </summary>
	Public Property Priorita() As Integer
		Get
			Return _priorita
		End Get
		Set(ByVal Value As Integer)
			If Value < 0 Then Value = 0
			_priorita = Value
		End Set
	End Property

	''' <summary>
	''' Setting True clears the summer/winter flag so at most one regulation mode is active. Setting
	''' False leaves the other flag as it was, so both can end up False.
	''' </summary>
	Public Property RegolazioneGiornoNotte() As Boolean
		Get
			Return _regGiornoNotte
		End Get
		Set(ByVal Value As Boolean)
			_regGiornoNotte = Value
			If Value = True Then _regEstateInverno = False
		End Set
	End Property

	''' <summary>
	''' Mirror of RegolazioneGiornoNotte: setting True clears the day/night flag, while setting
	''' False touches nothing else.
	''' </summary>
	Public Property RegolazioneEstateInverno() As Boolean
		Get
			Return _regEstateInverno
		End Get
		Set(ByVal Value As Boolean)
			_regEstateInverno = Value
			If Value = True Then _regGiornoNotte = False
		End Set
	End Property

	Public Property SetpointGiorno() As String
		Get
			Return _setpointGiorno
		End Get
		Set(ByVal Value As String)
			_setpointGiorno = Value
		End Set
	End Property

	Public Property SetpointNotte() As String
		Get
			Return _setpointNotte
		End Get
		Set(ByVal Value As String)
			_setpointNotte = Value
		End Set
	End Property

	Public Property SetpointEstate() As String
		Get
			Return _setpointEstate
		End Get
		Set(ByVal Value As String)
			_setpointEstate = Value
		End Set
	End Property

	Public Property SetpointInverno() As String
		Get
			Return _setpointInverno
		End Get
		Set(ByVal Value As String)
			_setpointInverno = Value
		End Set
	End Property

	Public Property Setpoint() As String
		Get
			Return _setpoint
		End Get
		Set(ByVal Value As String)
			_setpoint = Value
		End Set
	End Property

	''' <summary>
	''' Season bounds are stored as strings with no parsing or validation, so any text assigned here
	''' is written back to the INI unchanged.
	''' </summary>
	Public Property GiornoInizioEstate() As String
		Get
			Return _inizioEstate
		End Get
		Set(ByVal Value As String)
			_inizioEstate = Value
		End Set
	End Property

	Public Property GiornoFineEstate() As String
		Get
			Return _fineEstate
		End Get
		Set(ByVal Value As String)
			_fineEstate = Value
		End Set
	End Property

	''' <summary>
	''' Day bounds are also strings and are not checked against each other. A start after the end is
	''' accepted as given.
	''' </summary>
	Public Property OraInizioGiorno() As String
		Get
			Return _inizioGiorno
		End Get
		Set(ByVal Value As String)
			_inizioGiorno = Value
		End Set
	End Property

	Public Property OraFineGiorno() As String
		Get
			Return _fineGiorno
		End Get
		Set(ByVal Value As String)
			_fineGiorno = Value
		End Set
	End Property

	''' <summary>
	''' The Variabile properties store names only. Nothing here checks them, and they read back as
	''' empty strings when ReadFromIni finds no key.
	''' </summary>
	Public Property VariabileAM() As String
		Get
			Return _varAM
		End Get
		Set(ByVal Value As String)
			_varAM = Value
		End Set
	End Property
	Public Property VariabileTERM() As String
		Get
			Return _varTERM
		End Get
		Set(ByVal Value As String)
			_varTERM = Value
		End Set
	End Property
	Public Property VariabileAUX1() As String
		Get
			Return _varAUX1
		End Get
		Set(ByVal Value As String)
			_varAUX1 = Value
		End Set
	End Property
	Public Property VariabileAUX2() As String
		Get
			Return _varAUX2
		End Get
		Set(ByVal Value As String)
			_varAUX2 = Value
		End Set
	End Property
	Public Property VariabileSCADA() As String
		Get
			Return _varSCADA
		End Get
		Set(ByVal Value As String)
			_varSCADA = Value
		End Set
	End Property
	Public Property VariabilePLCON() As String
		Get
			Return _varPLCON
		End Get
		Set(ByVal Value As String)
			_varPLCON = Value
		End Set
	End Property

	Public Property VariabileCMDON() As String
		Get
			Return _varCMDON
		End Get
		Set(ByVal Value As String)
			_varCMDON = Value
		End Set
	End Property

	Public Property VariabileRUN() As String
		Get
			Return _varRUN
		End Get
		Set(ByVal Value As String)
			_varRUN = Value
		End Set
	End Property
	Public Property VariabileTDISC() As String
		Get
			Return _varTDISC
		End Get
		Set(ByVal Value As String)
			_varTDISC = Value
		End Set
	End Property

	Public Property BaseTempiTDISC() As Integer
		Get
			Return _BaseTempiTDISC
		End Get
		Set(ByVal Value As Integer)
			_BaseTempiTDISC = Value
		End Set
	End Property

	Public Property VariabileRST() As String
		Get
			Return _varRST
		End Get
		Set(ByVal Value As String)
			_varRST = Value
		End Set
	End Property

	Public Property VariabileTMAXWORK() As String
		Get
			Return _varTMAXWORK
		End Get
		Set(ByVal Value As String)
			_varTMAXWORK = Value
		End Set
	End Property

	Public Property BaseTempiTMAXWORK() As Integer
		Get
			Return _BaseTempiTMAXWORK
		End Get
		Set(ByVal Value As Integer)
			_BaseTempiTMAXWORK = Value
		End Set
	End Property

	Public Property VariabileTMAXPAUSE() As String
		Get
			Return _varTMAXPAUSE
		End Get
		Set(ByVal Value As String)
			_varTMAXPAUSE = Value
		End Set
	End Property

	Public Property BaseTempiTMAXPAUSE() As Integer
		Get
			Return _BaseTempiTMAXPAUSE
		End Get
		Set(ByVal Value As Integer)
			_BaseTempiTMAXPAUSE = Value
		End Set
	End Property

	Public Property TS1() As Integer
		Get
			Return _TS1
		End Get
		Set(ByVal Value As Integer)
			_TS1 = Value
		End Set
	End Property

	''' <summary>
	''' This property is backed by _varCMD and persisted under the "CMD" key, not a key named
	''' CMDOUT. Keep that mapping when renaming either side.
	''' </summary>
	Public Property VariabileCMDOUT() As String
		Get
			Return _varCMD
		End Get
		Set(ByVal Value As String)
			_varCMD = Value
		End Set
	End Property

	Public Property VariabileDISC() As String
		Get
			Return _varDISC
		End Get
		Set(ByVal Value As String)
			_varDISC = Value
		End Set
	End Property
	Public Property VariabileSTATUS() As String
		Get
			Return _varSTATUS
		End Get
		Set(ByVal Value As String)
			_varSTATUS = Value
		End Set
	End Property

	Public Property VarInputContatore() As String
		Get
			Return _varInputContatore
		End Get
		Set(ByVal Value As String)
			_varInputContatore = Value
		End Set
	End Property

	''' <summary>
	''' Salva le informazioni di configurazione della Pompa in ini.
	''' </summary>
	Friend Sub WriteToIni(ByVal ini As INI, ByVal index As Integer)
           ' Writes into whatever section is current on ini. For index 3 the first key is
           ' "AlgSetpoint3". Booleans and integers are passed as they are, and ScriviChiave
           ' handles their conversion.
           ini.ScriviChiave(Pompa.chAlgSetpoint & index, _algoritmoSetpoint)
           ini.ScriviChiave(Pompa.chPriorita & index, _priorita)
           ini.ScriviChiave(Pompa.chRegGN & index, _regGiornoNotte)
           ini.ScriviChiave(Pompa.chRegEI & index, _regEstateInverno)
           ini.ScriviChiave(Pompa.chSetGiorno & index, _setpointGiorno)
           ini.ScriviChiave(Pompa.chSetNotte & index, _setpointNotte)
           ini.ScriviChiave(Pompa.chSetEstate & index, _setpointEstate)
           ini.ScriviChiave(Pompa.chSetInverno & index, _setpointInverno)
           ini.ScriviChiave(Pompa.chSetpoint & index, _setpoint)
           ini.ScriviChiave(Pompa.chInizioGiorno & index, _inizioGiorno)
           ini.ScriviChiave(Pompa.chFineGiorno & index, _fineGiorno)
           ini.ScriviChiave(Pompa.chInizioEstate & index, _inizioEstate)
           ini.ScriviChiave(Pompa.chFineEstate & index, _fineEstate)
           ini.ScriviChiave(Pompa.chAM & index, _varAM)
           ini.ScriviChiave(Pompa.chTERM & index, _varTERM)
           ini.ScriviChiave(Pompa.chAUX1 & index, _varAUX1)
           ini.ScriviChiave(Pompa.chAUX2 & index, _varAUX2)
           ini.ScriviChiave(Pompa.chSCADA & index, _varSCADA)
           ini.ScriviChiave(Pompa.chPLCON & index, _varPLCON)
           ini.ScriviChiave(Pompa.chCMDON & index, _varCMDON)
           ini.ScriviChiave(Pompa.chRUN & index, _varRUN)
           ini.ScriviChiave(Pompa.chTDISC & index, _varTDISC)
           ini.ScriviChiave(Pompa.chBsTDISC & index, _BaseTempiTDISC)
           ini.ScriviChiave(Pompa.chRST & index, _varRST)
           ini.ScriviChiave(Pompa.chTMAXWORK & index, _varTMAXWORK)
           ini.ScriviChiave(Pompa.chBsTMAXWORK & index, _BaseTempiTMAXWORK)
           ini.ScriviChiave(Pompa.chTMAXPAUSE & index, _varTMAXPAUSE)
           ini.ScriviChiave(Pompa.chBsTMAXPAUSE & index, _BaseTempiTMAXPAUSE)
           ini.ScriviChiave(Pompa.chTS1 & index, _TS1)
           ini.ScriviChiave(Pompa.chCMD & index, _varCMD)
           ini.ScriviChiave(Pompa.chDISC & index, _varDISC)
           ini.ScriviChiave(Pompa.chSTATUS & index, _varSTATUS)
           ini.ScriviChiave(Pompa.chVarInputContatore, _varInputContatore)
       End Sub
	''' <summary>
	''' Legge le informazioni di configurazione della Pompa da ini. 
	''' </summary>
	Friend Sub ReadFromIni(ByVal ini As INI, ByVal index As Integer)
           ' Each default argument has the same type as its target field. Because Option Strict On
           ' forbids implicit narrowing, the LeggiChiave overload chosen by that default must
           ' return a type that assigns straight to the field. For example, a missing "Priorita3"
           ' yields 0.
           _algoritmoSetpoint = ini.LeggiChiave(Pompa.chAlgSetpoint & index, False)
           _priorita = ini.LeggiChiave(Pompa.chPriorita & index, 0)
           _regGiornoNotte = ini.LeggiChiave(Pompa.chRegGN & index, False)
           _regEstateInverno = ini.LeggiChiave(Pompa.chRegEI & index, False)
           ' Missing setpoints become "0", which replaces the Nothing these fields hold before any
           ' read.
           _setpointGiorno = ini.LeggiChiave(Pompa.chSetGiorno & index, "0")
           _setpointNotte = ini.LeggiChiave(Pompa.chSetNotte & index, "0")
           _setpointEstate = ini.LeggiChiave(Pompa.chSetEstate & index, "0")
           _setpointInverno = ini.LeggiChiave(Pompa.chSetInverno & index, "0")
           _setpoint = ini.LeggiChiave(Pompa.chSetpoint & index, "0")
           ' Missing day and season bounds become "1", not the "0" that the field initializers
           ' use.
           _inizioGiorno = ini.LeggiChiave(Pompa.chInizioGiorno & index, "1")
           _fineGiorno = ini.LeggiChiave(Pompa.chFineGiorno & index, "1")
           _inizioEstate = ini.LeggiChiave(Pompa.chInizioEstate & index, "1")
           _fineEstate = ini.LeggiChiave(Pompa.chFineEstate & index, "1")
           ' Missing variable names become empty strings. After a read these fields are therefore
           ' never Nothing, even though they start as Nothing on a new instance.
           _varAM = ini.LeggiChiave(Pompa.chAM & index, "")
           _varTERM = ini.LeggiChiave(Pompa.chTERM & index, "")
           _varAUX1 = ini.LeggiChiave(Pompa.chAUX1 & index, "")
           _varAUX2 = ini.LeggiChiave(Pompa.chAUX2 & index, "")
           _varSCADA = ini.LeggiChiave(Pompa.chSCADA & index, "")
           _varPLCON = ini.LeggiChiave(Pompa.chPLCON & index, "")
           _varCMDON = ini.LeggiChiave(Pompa.chCMDON & index, "")
           _varRUN = ini.LeggiChiave(Pompa.chRUN & index, "")
           _varTDISC = ini.LeggiChiave(Pompa.chTDISC & index, "")
           ' Missing time bases read as 0, the same value a new instance has.
           _BaseTempiTDISC = ini.LeggiChiave(Pompa.chBsTDISC & index, 0)
           _varRST = ini.LeggiChiave(Pompa.chRST & index, "")
           _varTMAXWORK = ini.LeggiChiave(Pompa.chTMAXWORK & index, "")
           _BaseTempiTMAXWORK = ini.LeggiChiave(Pompa.chBsTMAXWORK & index, 0)
           _varTMAXPAUSE = ini.LeggiChiave(Pompa.chTMAXPAUSE & index, "")
           _BaseTempiTMAXPAUSE = ini.LeggiChiave(Pompa.chBsTMAXPAUSE & index, 0)
           _TS1 = ini.LeggiChiave(Pompa.chTS1 & index, 0)
           _varCMD = ini.LeggiChiave(Pompa.chCMD & index, "")
           _varDISC = ini.LeggiChiave(Pompa.chDISC & index, "")
           _varSTATUS = ini.LeggiChiave(Pompa.chSTATUS & index, "")
           _varInputContatore = ini.LeggiChiave(Pompa.chVarInputContatore, "")
       End Sub

End Class
