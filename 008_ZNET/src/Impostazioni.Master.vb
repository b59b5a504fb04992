''' <summary>
''' The master modules of the older version (the S401 IEC master) that the older main window adds to a
''' project: their settings in the catalogue and a new module of that kind.
''' </summary>
Partial Public Class Impostazioni

#Region " Moduli master "

    Private mModuliMaster As List(Of ImpostazioniModulo) = New List(Of ImpostazioniModulo)

    Public ReadOnly Property ModuliMaster() As List(Of ImpostazioniModulo)
        Get
            Return mModuliMaster
        End Get
    End Property

    ''' <summary>
    ''' Looks the type up by NomeTipo with an exact, case-sensitive comparison; the first match
    ''' wins, and Nothing comes back when no catalogue entry has that name.
    ''' </summary>
    Public Function GetImpostazioniModuloMaster(ByVal nome As String) As ImpostazioniModulo
        For Each mod1 As ImpostazioniModulo In ModuliMaster
            If mod1.NomeTipo = nome Then Return mod1
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Same lookup by the numeric Tipo instead of the name, again returning the first match or
    ''' Nothing.
    ''' </summary>
    Public Function GetImpostazioniModuloMaster(ByVal tipo As Integer) As ImpostazioniModulo
        For Each mod1 As ImpostazioniModulo In ModuliMaster
            If mod1.Tipo = tipo Then Return mod1
        Next
        Return Nothing
    End Function


    Public Function GetNewModuloMaster(ByVal tipo As Integer) As Moduli.Modulo
        Dim iSet As ImpostazioniModulo = GetImpostazioniModuloMaster(tipo)
        Dim mod1 As ZNET.Moduli.Modulo
        ' Only type 37 builds a module (an S401); any other type throws here, before the catalogue
        ' settings are read.
        Select Case tipo
            Case 37 : mod1 = New Moduli.S401
            Case Else : Throw New Exception("Tipo modulo Master non ancora gestito!")
        End Select
        mod1.Tipo = iSet.Tipo
        mod1.NomeTipo = iSet.NomeTipo
        mod1.BloccoMax = iSet.BloccoMax
        mod1.Inverted = iSet.Inverted
        ' Clear before AddRange, so the lists hold only the catalogue's variables and bits,
        ' whatever the S401 constructor put there.
        mod1.Variables.Clear()
        mod1.Variables.AddRange(iSet.Variables.DeepClone)
        mod1.Registri = iSet.Registri.DeepClone
        mod1.Bits.Clear()
        mod1.Bits.AddRange(iSet.Bits.DeepClone)
        ' Each variable and bit is pointed back at the new module that now holds it.
        For Each item As Variabili.Variable In mod1.Variables
            item.Modulo = mod1
        Next
        For Each item As Variabili.VariableBit In mod1.Bits
            item.Modulo = mod1
        Next
        Return mod1
    End Function

#End Region

End Class
