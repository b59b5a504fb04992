Imports System.Security.Cryptography

Module Registrazione

    Const VALID_CHARS As String = "0123456789ABCDEFGHJKLMNPQRTUVWXY"


    ''' <summary>
    ''' Hashes the name followed by the application characters with MD5, then maps each of the 16
    ''' hash bytes mod 32 to a character. For example, byte 200 gives 8, which is the ninth
    ''' character. The same inputs therefore always give the same key. If both strings are empty,
    ''' StringToBytes returns Nothing and ComputeHash throws.
    ''' </summary>
    Public Function GenerateKey(ByVal sRegisteredName As String, ByVal sAppChars As String) As String
        Dim oMD5 As New MD5CryptoServiceProvider
        Dim iVal As Integer
        oMD5.ComputeHash(Base32.StringToBytes(sRegisteredName + sAppChars))
        Dim sSerialNumber As String = String.Empty
        For i As Integer = 0 To 15
            iVal = (oMD5.Hash(i) Mod 32)
            sSerialNumber += Mid(VALID_CHARS, iVal + 1, 1)
        Next
        Return sSerialNumber
    End Function

    ''' <summary>
    ''' Rebuilds the key exactly as GenerateKey does and compares it with the given one.
    ''' </summary>
    Public Function IsKeyOK(ByVal sKey As String, ByVal sRegisteredName As String, ByVal sAppChars As String) As Boolean
        Dim oMD5 As New MD5CryptoServiceProvider
        Dim iVal As Integer
        oMD5.ComputeHash(Base32.StringToBytes(sRegisteredName + sAppChars))
        Dim sSerialNumber As String = String.Empty
        For i As Integer = 0 To 15
            iVal = (oMD5.Hash(i) Mod 32)
            sSerialNumber += Mid(VALID_CHARS, iVal + 1, 1)
        Next
        Return (sKey = sSerialNumber)
    End Function

End Module
