' Reads a licence dongle through the native McMxLib library and unpacks its words into private
' fields: user name, maximum version, point count and eight option flags. The constructor stores
' the application id and runs FindLicence at once, and the read-only properties return what the
' last FindLicence call left. CheckLicense then checks a requested point count and the running
' application's version against those fields.
Imports System.Runtime.InteropServices
Imports System
Imports System.IO
Imports System.Text
Imports Landador.Utils.Converter

Namespace ZNET
	Public Class LicenzaMx
		Private Const NUM_OPTIONS As Integer = 8

		'Parole da leggere direttamente dal dongle
		Private Enum offsetWord As Integer
			AppID = 0
			Version = 0
			Punti = 1
			Modem = 1
			DataMax = 2
			SlotMxNET = 3
			Libero1_1 = 4
			Libero1_2 = 5
			Utente = 12
		End Enum

		'Lettura prima word
		<DllImport(".\McMxLib.dll", EntryPoint:="NumberOfDongles")>
		Private Shared Function NumberOfDongles() As Short
		End Function

		''' <summary>
		''' Returns a positive value when a dongle for AppID is found, and fills Number and Port,
		''' which ReadData then uses.
		''' </summary>
		<DllImport(".\McMxLib.dll", EntryPoint:="FindDongle")>
		Private Shared Function FindDongle(ByVal AppID As Short, ByRef Number As Short, ByRef Port As Short) As Short
		End Function

		'Lettura word
		<DllImport(".\McMxLib.dll", EntryPoint:="ReadData")>
		Private Shared Function ReadData(ByRef DataIn As Integer, ByVal DNG_Number As Short, ByVal DNG_Port As Short) As Short
		End Function

		Private mAppID As Short
		Private mMajorVersionMax As Integer 'Massima versione gestistca
		Private mMinorVersionMax As Integer
		Private mPunti As Integer
		Private mUser As String
		Private mIsLicenced As Boolean
		Private mOptions(NUM_OPTIONS - 1) As Boolean

		Public Sub New( _
		 ByVal appId As Short)
			'Quando si sviluppa work stream creare nuovo AppId e programmare dongle
			Me.mAppID = appId
			Me.FindLicence()
		End Sub

		''' <summary>
		''' Leggi il dongle
		''' </summary>
		''' <remarks>Può essere richiamato nel caso di licenza non valida, per effettuare nuovo controllo</remarks>
		Public Sub FindLicence()
			Dim Data(15) As Integer
			Dim offset As Integer
			Dim lo, hi As Short
			Dim ret As Boolean
			Dim str As String

			' Any exception from the native call, such as a missing library, is treated as no
			' dongle found.
			Try
				ret = (FindDongle(mAppID, lo, hi) > 0)
			Catch ex As Exception
				ret = False
			End Try
			If ret Then
				ReadData(Data(0), lo, hi)

				'Nome utente
				offset = offsetWord.Utente

				'Data(offset) ASCII del carattere meno significativo
				str = Chr(LoByte(LoShort(Data(offset)))) & _
					 Chr(HiByte(LoShort(Data(offset)))) & _
					 Chr(LoByte(HiShort(Data(offset)))) & _
					 Chr(HiByte(HiShort(Data(offset))))
				offset += 1
				str &= Chr(LoByte(LoShort(Data(offset)))) & _
					 Chr(HiByte(LoShort(Data(offset)))) & _
					 Chr(LoByte(HiShort(Data(offset)))) & _
					 Chr(HiByte(HiShort(Data(offset))))

				'Data(offset) ASCII del carattere meno significativo
				offset += 1
				str &= Chr(LoByte(LoShort(Data(offset)))) & _
					 Chr(HiByte(LoShort(Data(offset)))) & _
					 Chr(LoByte(HiShort(Data(offset)))) & _
					 Chr(HiByte(HiShort(Data(offset))))
				' The user name is twelve characters from words 12 to 14, four per word, least
				' significant byte first.
				Me.mUser = str

				'Versione massima, punti, opzioni
				mMajorVersionMax = LoByte(HiShort(Data(0)))
				mMinorVersionMax = HiByte(HiShort(Data(0)))

				mPunti = LoShort(Data(offsetWord.Punti))
				For offset = 0 To NUM_OPTIONS - 1
					' Option i is bit 16 + i of word 1, above the 16-bit point count.
					mOptions(offset) = GetBit(Data(offsetWord.Punti), 16 + offset)
				Next
				mIsLicenced = True
			Else
				mIsLicenced = False
				mMajorVersionMax = 0
				mMinorVersionMax = 0
				mPunti = 0
				mUser = String.Empty
				For offset = 0 To NUM_OPTIONS - 1
					' Without a dongle every option reads True, but CheckLicense still fails
					' because mIsLicenced is False.
					mOptions(offset) = True
				Next
			End If
		End Sub

		Public ReadOnly Property IsLicenced() As Boolean
			Get
				Return mIsLicenced
			End Get
		End Property

		Public ReadOnly Property AppID() As Short
			Get
				Return mAppID
			End Get
		End Property

		Public ReadOnly Property MajorVersionMax() As Integer
			Get
				Return mMajorVersionMax
			End Get
		End Property

		Public ReadOnly Property MinorVersionMax() As Integer
			Get
				Return mMinorVersionMax
			End Get
		End Property

		Public ReadOnly Property Punti() As Integer
			Get
				Return mPunti
			End Get
		End Property

		Default Public ReadOnly Property Options(ByVal i As Integer) As Boolean
			Get
				' Out-of-range indexes are clamped, not rejected: -3 reads option 0 and 9 reads
				' option 7.
				If i < 0 Then i = 0
				If i > NUM_OPTIONS - 1 Then i = NUM_OPTIONS - 1
				Return mOptions(i)
			End Get
		End Property

		Public ReadOnly Property User() As String
			Get
				Return mUser
			End Get
		End Property

		'Verifica rispetto della licenza uso software
		Public Function CheckLicense(ByVal punti As Integer) As Boolean
			Dim lic As Boolean
			If Not mIsLicenced Then
				Return False
			End If
			' Zero stored points means unlimited; otherwise a request of 5 passes against 10 and
			' 12 fails.
			If (Me.Punti = 0) Then
				lic = True
			Else
				lic = (punti <= Me.Punti)
			End If

			' Versions compare as major*1000+minor, so a dongle allowing 2.5 (2005) accepts an
			' application at 2.3 (2003) but not 3.0 (3000).
			lic = lic AndAlso _
			  ((mMajorVersionMax * 1000 + mMinorVersionMax) >= _
			  (Landador.Configurazione.App.VersioneMaggiore * 1000 + Landador.Configurazione.App.VersioneMinore))
			Return lic
		End Function

	End Class

End Namespace
