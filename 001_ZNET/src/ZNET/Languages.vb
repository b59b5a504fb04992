' Enumerates two language choices, Italiano and English, valued 0 and 1.
Imports System.Security.Cryptography

Namespace ZNET
	Public Enum Languages
		Italiano
		English
	End Enum
End Namespace
