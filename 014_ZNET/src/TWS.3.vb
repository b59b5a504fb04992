Imports Landador.Utility
Imports System.Data.OleDb
Imports ZNET.Moduli
Imports ZNET.Variabili

Partial Public Class TWS

#Region " Allarmi "
#End Region


    ''' <summary>
    ''' Appends polling block definitions to str in three passes: top-level variables, then module
    ''' I/O variables, then module bits. BlockNum is ByRef, so numbering continues from the caller's
    ''' value and the caller gets back the next free number.
    ''' </summary>
    Private Sub calcoloPLCINI(ByRef str As String, ByRef BlockNum As Integer)
        Dim i As Integer, j As Integer, k As Integer, l As Integer
        Dim var As Variabili.Variable, var2 As Variabili.Variable
        Dim pointer As Integer
        Dim numreg As Integer

        Dim blocklen As Integer

        Me.Variables.Sort()

        pointer = 0
        i = pointer
        Do While i <= Me.Variables.Count - 1
            var = Me.Variables(i)
            If var.IsPublic Then
                str &= vbCrLf & "BlockBase" & BlockNum & "=Z0" & var.TipoIndirizzoToPLCINI & vbCrLf
                numreg = var.NumeroRegistri
                For j = i + 1 To Me.Variables.Count - 1
                    var2 = Me.Variables(j)
                    ' A change of register type or data type ends the block. i then stays on the
                    ' last absorbed variable, so the next block starts right after it.
                    If var2.TipoRegistro <> var.TipoRegistro Or var2.TipoDato <> var.TipoDato Then
                        Exit For
                    End If
                    ' Non-public variables in between neither end the block nor extend it.
                    If var2.IsPublic Then
                        ' Example: NumRegistro 10 to 14 with 2 registers each gives k = (14 - 10 +
                        ' 1) * 2 = 10, which is written as BlockLength 20.
                        k = ((var2.NumRegistro - var.NumRegistro) + 1) * var2.NumeroRegistri
                        If Not (k <= 0 OrElse k > BLOCCO_MAX) Then
                            numreg = k
                            ' Setting i = j inside the loop makes the outer loop skip variables
                            ' absorbed into this block. On a break, i = j - 1 plus the i += 1
                            ' below makes var2 open the next block.
                            i = j
                        Else
                            i = j - 1
                            Exit For
                        End If
                    End If
                Next
                ' la  seguente riga serve nel caso in cui inserisca le variabili in modo tale da generare delle sovrapposizioni...
                str &= "BlockLength" & BlockNum & "=" & (numreg * 2).ToString & vbCrLf
                str &= "BlockSamplingRate" & BlockNum & "=" & ScanRate & vbCrLf

                BlockNum += 1
            End If
            i += 1
        Loop

        Me.Variables.SortStd()

        Dim VarCom As New Variables

        For i = 0 To Me.NumeroModuli - 1
            For j = 0 To Me.Moduli(i).Variables.Count - 1
                var = Me.Moduli(i).Variables(j)
                If var.IsPlcINI AndAlso var.IsIsaGraf AndAlso var.IsPublic Then VarCom.Add(var)
            Next
        Next
        If Me.Target = TargetType.Z_RTU_FULL OrElse Me.Target = TargetType.Z_RTU_LIGHT Then
            For j = 0 To Me.ModuloRTU1.Variables.Count - 1
                var = Me.ModuloRTU1.Variables(j)
                If var.IsPlcINI AndAlso var.IsIsaGraf AndAlso var.IsPublic Then VarCom.Add(var)
            Next
            If Me.Target = TargetType.Z_RTU_FULL Then
                For j = 0 To Me.ModuloRTU2.Variables.Count - 1
                    var = Me.ModuloRTU2.Variables(j)
                    If var.IsPlcINI AndAlso var.IsIsaGraf AndAlso var.IsPublic Then VarCom.Add(var)
                Next
            End If
        End If

        VarCom.SortPLCINI2()

        For i = 0 To VarCom.Count - 1
            var = VarCom(i)
            If var.IsPublic Then
                str &= vbCrLf & "BlockBase" & BlockNum & "=Z0HREG4" & var.NetworkAddress.ToString.PadLeft(4, "0"c) & vbCrLf
                numreg = 2
                For j = i + 1 To VarCom.Count - 1
                    var2 = VarCom(j)
                    If var2.TipoRegistro <> var.TipoRegistro Or var2.TipoDato <> var.TipoDato Then
                        Exit For
                    End If
                    If var2.IsPublic Then
                        ' Example: NetworkAddress 100 to 112 gives k = (12 + 1) * 2 = 26. 100 to
                        ' 130 gives 62, above BLOCCO_MAX, so 130 opens a new block.
                        k = ((var2.NetworkAddress - var.NetworkAddress) + 1) * 2
                        If k <= BLOCCO_MAX Then
                            numreg = k
                            i = j
                        Else
                            i = j - 1
                            Exit For
                        End If
                    End If
                Next
                ' la  seguente riga serve nel caso in cui inserisca le variabili in modo tale da generare delle sovrapposizioni...
                str &= "BlockLength" & BlockNum & "=" & (numreg * 2).ToString & vbCrLf
                str &= "BlockSamplingRate" & BlockNum & "=" & ScanRate & vbCrLf

                BlockNum += 1
            End If
        Next
        VarCom.Clear()

        'Strutture Bit

        Dim VarBit As Variabili.VariableBit
        Dim VarBitIni As New VariablesBit
        Dim VarBit2 As Variabili.VariableBit

        For i = 0 To Me.NumeroModuli - 1
            For j = 0 To Me.Moduli(i).Bits.Count - 1
                VarBit = Me.Moduli(i).Bits(j)
                If VarBit.Enabled AndAlso VarBit.IsPublic Then VarBitIni.Add(VarBit)
            Next
        Next
        If Me.Target = TargetType.Z_RTU_FULL OrElse Me.Target = TargetType.Z_RTU_LIGHT Then
            For j = 0 To Me.ModuloRTU1.Bits.Count - 1
                VarBit = Me.ModuloRTU1.Bits(j)
                If VarBit.Enabled AndAlso VarBit.IsPublic Then VarBitIni.Add(VarBit)
            Next
            If Me.Target = TargetType.Z_RTU_FULL Then
                For j = 0 To Me.ModuloRTU2.Bits.Count - 1
                    VarBit = Me.ModuloRTU2.Bits(j)
                    If VarBit.Enabled AndAlso VarBit.IsPublic Then VarBitIni.Add(VarBit)
                Next
            End If
        End If

        VarBitIni.SortPLCINI()

        For i = 0 To VarBitIni.Count - 1
            VarBit = VarBitIni(i)

            ' Bits are grouped by address span only, with no check on register type or data type.
            str &= vbCrLf & "BlockBase" & BlockNum & "=Z0HREG4" & VarBit.NetworkAddress.ToString.PadLeft(4, "0"c) & vbCrLf
            numreg = 2
            For j = i + 1 To VarBitIni.Count - 1
                VarBit2 = VarBitIni(j)
                ' Example: addresses 100 and 129 give l = 60, which still fits. 100 and 130 give
                ' 62, so a new block starts.
                l = ((VarBit2.NetworkAddress - VarBit.NetworkAddress) + 1) * 2
                If l <= BLOCCO_MAX Then
                    numreg = l
                    i = j
                Else
                    i = j - 1
                    Exit For
                End If
            Next
            ' la  seguente riga serve nel caso in cui inserisca le variabili in modo tale da generare delle sovrapposizioni...
            str &= "BlockLength" & BlockNum & "=" & (numreg * 2).ToString & vbCrLf
            str &= "BlockSamplingRate" & BlockNum & "=" & ScanRate & vbCrLf

            BlockNum += 1
        Next
        VarBitIni.Clear()

    End Sub

    ''' <summary>
    ''' Assumes both Allarmi and AllarmiAna are at least 8 by 16. Empty (Nothing) cells are skipped
    ''' by the check routines.
    ''' </summary>
    Public Sub ControllaAllarmi()
        Dim i, j As Integer

        For i = 0 To 7
            For j = 0 To 15
                Me.checkAlarm(Me.Allarmi(i, j))
            Next
            For j = 0 To 15
                Me.checkAlarmAna(Me.AllarmiAna(i, j))
            Next
        Next
        For j = 0 To Me.AllarmiStd.Count - 1
            Me.checkAlarm(CType(Me.AllarmiStd(j), Allarme))
        Next
        For j = 0 To Me.AllarmiAnaStd.Count - 1
            Me.checkAlarmAna(CType(Me.AllarmiAnaStd(j), AllarmeAna))
        Next
    End Sub

    Private Sub checkAlarm(ByVal lAllarme As Allarme)
        Dim var As Variabili.Variable, var_bit As Variabili.VariableBit

        If lAllarme Is Nothing Then Exit Sub

        ' Alarms marked UNUSED are left untouched.
        If lAllarme.EnabledValue <> Allarme.DefEnabledValue.UNUSED Then
            var = Me.GetVariabileFromName(lAllarme.NomeVar)
            var_bit = Me.GetVariabileBitFromName(lAllarme.NomeVar)
            ' This only ever clears SMS and MAIL, never sets them. A linked variable must be
            ' IsIsaGraf and the alarm must have a name. A linked bit only needs IsDLO, with no
            ' name required.
            lAllarme.EnabledSMS = lAllarme.EnabledSMS AndAlso ( _
                ((var IsNot Nothing) AndAlso var.IsIsaGraf AndAlso (lAllarme.Nome <> "")) _
             OrElse ((var_bit IsNot Nothing) AndAlso (var_bit.IsDLO)) _
             )
            lAllarme.EnabledMAIL = lAllarme.EnabledMAIL AndAlso ( _
                ((var IsNot Nothing) AndAlso var.IsIsaGraf AndAlso (lAllarme.Nome <> "")) _
             OrElse ((var_bit IsNot Nothing) AndAlso (var_bit.IsDLO)) _
             )
        End If

    End Sub

    Private Sub checkAlarmAna(ByVal lAllarme As AllarmeAna)
        Dim var As Variabili.Variable

        If lAllarme Is Nothing Then Exit Sub

        If lAllarme.EnabledValue <> AllarmeAna.DefEnabledValue.UNUSED Then
            var = Me.GetVariabileFromName(lAllarme.NomeVar)
            ' Analog alarms can point only at variables, not bits.
            lAllarme.EnabledSMS = lAllarme.EnabledSMS AndAlso (var IsNot Nothing) AndAlso var.IsIsaGraf AndAlso (lAllarme.Nome <> "")
            lAllarme.EnabledMAIL = lAllarme.EnabledMAIL AndAlso (var IsNot Nothing) AndAlso var.IsIsaGraf AndAlso (lAllarme.Nome <> "")
        End If

    End Sub

    Public Sub ControllaVariabiliLog()
        Dim group As Integer, lVarLog As Integer
        Dim var As Variabili.Variable
        Dim vLog As VarLog

        ' Logging checks apply only to ZNET projects.
        If Me.TipoProgetto <> Config.TipiProgetto.ZNET Then
            Exit Sub
        End If

        For group = 0 To 3
            ' Fixed layout of 4 groups by 20 entries. Entries can only be disabled here, never
            ' re-enabled.
            For lVarLog = 0 To 19
                vLog = Me.GruppoVarLog(group).Variabili(lVarLog)
                If vLog.Enabled Then
                    var = Me.GetVariabileFromName(vLog.NomeVar)
                    vLog.Enabled = (var IsNot Nothing) AndAlso var.IsIsaGraf AndAlso (vLog.Nome <> "")
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' The search order is top-level variables, RTU1, RTU2, then modules. On duplicate names the
    ''' first match wins. Returns Nothing when no variable has that name.
    ''' </summary>
    Public Function GetVariabileFromName(ByVal nome As String) As Variabili.Variable
        Dim modulo As Moduli.Modulo, var As Variabili.Variable

        For Each var In Me.Variables
            If var.Nome = nome Then
                Return var
            End If
        Next
        If Me.Target = TargetType.Z_RTU_FULL OrElse Me.Target = TargetType.Z_RTU_LIGHT Then
            If Me.ModuloRTU1 IsNot Nothing Then
                For Each var In Me.ModuloRTU1.Variables
                    If var.Nome = nome Then
                        Return var
                    End If
                Next
            End If
            If Me.Target = TargetType.Z_RTU_FULL Then
                If Me.ModuloRTU2 IsNot Nothing Then
                    For Each var In Me.ModuloRTU2.Variables
                        If var.Nome = nome Then
                            Return var
                        End If
                    Next
                End If
            End If
        End If
        For Each modulo In Me.Moduli
            For Each var In modulo.Variables
                If var.Nome = nome Then
                    Return var
                End If
            Next
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Only RTU modules and ordinary modules are searched, not top-level variables. The first match
    ''' wins, and Nothing is returned when there is none.
    ''' </summary>
    Public Function GetVariabileBitFromName(ByVal nome As String) As Variabili.VariableBit
        Dim modulo As Moduli.Modulo, var As Variabili.VariableBit

        If Me.Target = TargetType.Z_RTU_FULL OrElse Me.Target = TargetType.Z_RTU_LIGHT Then
            If Me.ModuloRTU1 IsNot Nothing Then
                For Each var In Me.ModuloRTU1.Bits
                    If var.Nome = nome Then
                        Return var
                    End If
                Next
            End If
            If Me.Target = TargetType.Z_RTU_FULL Then
                If Me.ModuloRTU2 IsNot Nothing Then
                    For Each var In Me.ModuloRTU2.Bits
                        If var.Nome = nome Then
                            Return var
                        End If
                    Next
                End If
            End If
        End If

        For Each modulo In Me.Moduli
            For Each var In modulo.Bits
                If var.Nome = nome Then
                    Return var
                End If
            Next
        Next
        Return Nothing
    End Function

End Class
