' Builds two parallel string arrays once from semicolon-separated resource strings, so entry i of
' EXT_PROGETTO pairs with entry i of NOME_TIPO_PROGETTO.
Imports System.Reflection

Public Module AppRes2
#Region " Reflection "
    'Retrieve resource name
    Private Function getBaseName(ByVal t As Type) As String
        ' Returns the text before the first dot of the full type name; for example, a type named
        ' A.B.C gives A.
        Return t.FullName.Split("."c)(0)
    End Function
#End Region
#Region " CommonRes Resoruces "
    Public ReadOnly Property EXT_PROGETTO() As String()
        Get
            Return mEXT_PROGETTO
        End Get
    End Property
    Dim mEXT_PROGETTO() As String
    Public ReadOnly Property NOME_TIPO_PROGETTO() As String()
        Get
            Return mNOME_TIPO_PROGETTO
        End Get
    End Property
    Dim mNOME_TIPO_PROGETTO() As String
    ''' <summary>
    ''' Runs once, before the module is first used. Both arrays are sized by the entry count of the
    ''' first resource, so the second resource needs at least as many entries or indexing S2 throws.
    ''' </summary>
    Sub New()
        Dim S As String()
        Dim S2() As String

        S = Res.CommonRes.ZNET_EXT.Split(";"c)
        S2 = Res.CommonRes.ZNET_ProjectTypeName.Split(";"c)
        ReDim mEXT_PROGETTO(S.Length - 1)
        ReDim mNOME_TIPO_PROGETTO(S.Length - 1)
        For i As Integer = 0 To mEXT_PROGETTO.Length - 1
            mEXT_PROGETTO(i) = S(i)
            mNOME_TIPO_PROGETTO(i) = S2(i)
        Next
    End Sub
#End Region

End Module
