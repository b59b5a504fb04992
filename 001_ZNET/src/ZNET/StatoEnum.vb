Namespace ZNET
'Enum definisce un insieme di costanti
'mia prima Enum
Public Enum StatoEnum
	''' <summary>
	''' Disconnesso is 0, so an unset field reads as disconnected.
	''' </summary>
	Disconnesso
	Connesso
	Errore
	Connecting
End Enum

End Namespace
