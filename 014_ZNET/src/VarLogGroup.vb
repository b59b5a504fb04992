''' <summary>
''' Groups twenty VarLog slots with shared sampling settings and renders them as one configuration
''' text. ToCNF first writes a commented header with the sampling period, the sample count, and the
''' CSV and time-trigger flags. It then appends each slot's four-line block in index order. Callers
''' fill the slots through the array returned by Variabili.
''' </summary>
Public Class VarLogGroup

	Private mEnabled As Boolean
	Private mTrigger As Boolean
	Private mNumCampioni As Integer
	Private mPeriodoCamp As Integer
	Private mCSV As Boolean 'SE EFFETTUARE ANCHE LOG IN FORMATO CSV
	''' <summary>
	''' Twenty slots, indices 0 to 19, created empty; ToCNF dereferences every one, so each must
	''' hold a VarLog before it is read.
	''' </summary>
	Private mVariabili(19) As VarLog

	Public Sub New()
		mEnabled = False
		mTrigger = False
		' Defaults are 1000 samples, a period of 15 and CSV logging on.
		mNumCampioni = 1000
		mPeriodoCamp = 15
		mCSV = True
	End Sub

	''' <summary>
	''' Returns the internal array itself, so assigning an element changes this group.
	''' </summary>
	Public ReadOnly Property Variabili() As VarLog()
		Get
			Return mVariabili
		End Get
	End Property

	Public Property Enabled() As Boolean
		Get
			Return mEnabled
		End Get
		Set(ByVal Value As Boolean)
			mEnabled = Value
		End Set
	End Property

	Public Property Trigger() As Boolean
		Get
			Return mTrigger
		End Get
		Set(ByVal Value As Boolean)
			mTrigger = Value
		End Set
	End Property

	Public Property NumCampioni() As Integer
		Get
			Return mNumCampioni
		End Get
		Set(ByVal Value As Integer)
			mNumCampioni = Value
		End Set
	End Property

	Public Property PeriodoCamp() As Integer
		Get
			Return mPeriodoCamp
		End Get
		Set(ByVal Value As Integer)
			mPeriodoCamp = Value
		End Set
	End Property

	'SE VERO SALVA LOG ANCHE IN FORMATO CSV
	Public Property CSV() As Boolean
		Get
			Return mCSV
		End Get
		Set(ByVal Value As Boolean)
			mCSV = Value
		End Set
	End Property

	Public ReadOnly Property ToCNF() As String
		Get
			Dim s As String
			s = "--  PARAMETRI GRUPPO --" & vbNewLine
			s &= "-- TempoCampGruppo --" & vbNewLine
			' The period is written multiplied by 1000, so 15 becomes 15000.
			s &= CStr(Me.PeriodoCamp * 1000) & vbNewLine
			s &= "-- Numero Campioni --" & vbNewLine
			s &= CStr(Me.NumCampioni) & vbNewLine
			s &= "-- CSV --" & vbNewLine
			' CInt(True) is -1 in VB, so Math.Abs turns the flag into 1 or 0.
			s &= Math.Abs(CInt(Me.CSV)) & vbNewLine
			s &= "-- ENABLE TIME TRIGGER --" & vbNewLine
			' The time-trigger line carries Enabled; Trigger is not written.
			s &= Math.Abs(CInt(Me.Enabled)) & vbNewLine
			For i As Integer = 0 To 19
				s &= "-- VAR " & CStr(i + 1) & " --" & vbNewLine
				s &= Me.Variabili(i).ToCNF
			Next
			Return s
		End Get
	End Property

End Class
