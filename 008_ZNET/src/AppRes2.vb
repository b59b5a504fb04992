''' <summary>
''' Builds, once when the module is first used, two parallel arrays by splitting semicolon-separated
''' resource strings: project file extensions and project type titles. Entry i of one pairs with
''' entry i of the other. Both arrays take their length from the extension list, so the type-name
''' string needs at least as many entries. The read-only properties hand out the arrays themselves.
''' </summary>
Public Module AppRes2

    Private mEXT_PROGETTO() As String
    Private mNOME_TIPO_PROGETTO() As String

    Private Function getBaseName(ByVal t As System.Type) As String
        Return t.FullName.Split(".")(0)
    End Function


    Public ReadOnly Property EXT_PROGETTO() As String()
        Get
            Return mEXT_PROGETTO
        End Get
    End Property

    Public ReadOnly Property NOME_TIPO_PROGETTO() As String()
        Get
            Return mNOME_TIPO_PROGETTO
        End Get
    End Property

    Sub New()

        ' creazione array dell'estensione progetto  e del titolo tipologia progetto
        Dim eArr() As String = Res.CommonRes.ZNET_EXT.Split(";")
        Dim tprArr() As String = Res.CommonRes.ZNET_ProjectTypeName.Split(";")


        ReDim mEXT_PROGETTO(eArr.Length - 1)
        ReDim mNOME_TIPO_PROGETTO(eArr.Length - 1)
        For i As Integer = 0 To mEXT_PROGETTO.Length - 1
            mEXT_PROGETTO(i) = eArr(i)
            mNOME_TIPO_PROGETTO(i) = tprArr(i)
        Next

    End Sub

End Module
