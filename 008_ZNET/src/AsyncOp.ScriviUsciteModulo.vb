' Sends pending output and counter values from a module's in-memory register model to the device,
' and issues ZSG tare and full-scale commands. Each Begin method stores the operation code and
' modules in class fields and calls tryToStart, unless an operation is already running. The
' matching worker method then calls initHTTP and writes registers. ScriviUsciteModulo chooses a
' strategy from Versione * 255 + Tipo: some types write registers through ScriviRegistro or
' ScriviRegistri, and others batch named variables into one mHttp.WriteVariable call. ToWrite,
' TotToWrite or ValToWrite flags on the module mark what to send, and the aggiornaDati methods
' parse a ReadDigIO reply into registers.
Imports Landador.Utility
Imports System.Threading
Imports Landador.Common
Imports System.ComponentModel
Imports ZNET.TestiNs
Imports Landador.Background

Partial Public Class AsyncOp
    Inherits Landador.Background.AsyncOperation


#Region "Scrivi Uscite Modulo"

    Private Sub aggiornaDatiModuloZ_TWS4_RT(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        Dim sep As Char = "|"
        ' The reply is trimmed first, so a trailing newline does not add an empty last field. Both
        ' CRLF and bare LF become the separator, so either line ending yields one field per line.
        Dim s() As String = mHttp.ReadDigIO().Trim.Replace(vbCrLf, sep).Replace(vbLf, sep).Split(sep)
        ' Exactly 12 fields are required. Any other count, or any field that Short.Parse rejects,
        ' raises the same localized response error, and the original parse exception is not kept.
        If s.Length = 12 Then
            Try
                ' Fields alternate between two groups. Even fields s(0), s(2) … s(10) go to
                ' registers 0–5, and odd fields s(1) … s(11) go to registers 6–11. For example,
                ' s(4) lands in register 2 and s(5) lands in register 8.
                moduloInterno.Registri(0).Valore = Short.Parse(s(0))
                moduloInterno.Registri(6).Valore = Short.Parse(s(1))
                moduloInterno.Registri(1).Valore = Short.Parse(s(2))
                moduloInterno.Registri(7).Valore = Short.Parse(s(3))
                moduloInterno.Registri(2).Valore = Short.Parse(s(4))
                moduloInterno.Registri(8).Valore = Short.Parse(s(5))
                moduloInterno.Registri(3).Valore = Short.Parse(s(6))
                moduloInterno.Registri(9).Valore = Short.Parse(s(7))
                moduloInterno.Registri(4).Valore = Short.Parse(s(8))
                moduloInterno.Registri(10).Valore = Short.Parse(s(9))
                moduloInterno.Registri(5).Valore = Short.Parse(s(10))
                moduloInterno.Registri(11).Valore = Short.Parse(s(11))

                ' The last four fields are parsed a second time into registers 12–15. Registers 4,
                ' 10, 5 and 11 therefore always equal registers 12, 13, 14 and 15 after a
                ' successful read.
                moduloInterno.Registri(12).Valore = Short.Parse(s(8))
                moduloInterno.Registri(13).Valore = Short.Parse(s(9))
                moduloInterno.Registri(14).Valore = Short.Parse(s(10))
                moduloInterno.Registri(15).Valore = Short.Parse(s(11))

            Catch ex As Exception
                Throw New Exception(TestiLoc.Http.ErrRiposta & ": <<readDigIO>>.")
            End Try
        Else
            Throw New Exception(TestiLoc.Http.ErrRiposta & ": <<readDigIO>>.")
        End If
    End Sub

    Private Sub aggiornaDatiModuloZ_PASS2S_RT(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        Dim sep As Char = "|"
        Dim s() As String = mHttp.ReadDigIO().Trim.Replace(vbCrLf, sep).Replace(vbLf, sep).Split(sep)
        ' Same 12-field layout and mapping as aggiornaDatiModuloZ_TWS4_RT, including the copy of
        ' s(8)–s(11) into registers 12–15.
        If s.Length = 12 Then
            Try
                moduloInterno.Registri(0).Valore = Short.Parse(s(0))
                moduloInterno.Registri(6).Valore = Short.Parse(s(1))
                moduloInterno.Registri(1).Valore = Short.Parse(s(2))
                moduloInterno.Registri(7).Valore = Short.Parse(s(3))
                moduloInterno.Registri(2).Valore = Short.Parse(s(4))
                moduloInterno.Registri(8).Valore = Short.Parse(s(5))
                moduloInterno.Registri(3).Valore = Short.Parse(s(6))
                moduloInterno.Registri(9).Valore = Short.Parse(s(7))
                moduloInterno.Registri(4).Valore = Short.Parse(s(8))
                moduloInterno.Registri(10).Valore = Short.Parse(s(9))
                moduloInterno.Registri(5).Valore = Short.Parse(s(10))
                moduloInterno.Registri(11).Valore = Short.Parse(s(11))

                moduloInterno.Registri(12).Valore = Short.Parse(s(8))
                moduloInterno.Registri(13).Valore = Short.Parse(s(9))
                moduloInterno.Registri(14).Valore = Short.Parse(s(10))
                moduloInterno.Registri(15).Valore = Short.Parse(s(11))

            Catch ex As Exception
                Throw New Exception(TestiLoc.Http.ErrRiposta & ": <<readDigIO>>.")
            End Try
        Else
            Throw New Exception(TestiLoc.Http.ErrRiposta & ": <<readDigIO>>.")
        End If
    End Sub

    Private Sub aggiornaDatiModuloTWS4_IO(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        Dim sep As Char = "|"
        Dim s() As String = mHttp.ReadDigIO().Trim.Replace(vbCrLf, sep).Replace(vbLf, sep).Split(sep)
        ' This module's reply must have 6 fields. Only s(1), s(3), s(4) and s(5) are read, and
        ' s(0) and s(2) are ignored.
        If s.Length = 6 Then
            Try
                moduloInterno.Registri(2).Valore = Short.Parse(s(1))
                moduloInterno.Registri(3).Valore = Short.Parse(s(3))
                ' s(4) is written to both register 0 and register 4, and s(5) to both register 1
                ' and register 5, so each pair always holds the same value.
                moduloInterno.Registri(0).Valore = Short.Parse(s(4))
                moduloInterno.Registri(4).Valore = Short.Parse(s(4))
                moduloInterno.Registri(1).Valore = Short.Parse(s(5))
                moduloInterno.Registri(5).Valore = Short.Parse(s(5))

            Catch ex As Exception
                Throw New Exception(TestiLoc.Http.ErrRiposta & ": <<readDigIO>>.")
            End Try
        Else
            Throw New Exception(TestiLoc.Http.ErrRiposta & ": <<readDigIO>>.")
        End If
    End Sub

    Public Sub BeginScriviUsciteModulo(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        ' A call while another operation runs is ignored silently and leaves mOperazione and the
        ' module fields unchanged.
        If IsRunning Then Exit Sub
        mOperazione = Operazione.ScriviUsciteModulo
        mModuloEsterno = moduloEsterno
        mModuloInterno = moduloInterno
        ' The progress reset and the status window happen only when tryToStart reports that the
        ' operation actually started.
        If tryToStart() Then
            mStato.Percent = 0
            mStato.Show(TestiLoc.frmModuli.ScritturaUscite, WindowOptions.Minimal)
        End If
    End Sub

    ''' <summary>
    ''' Same setup as BeginScriviUsciteModulo but with its own operation code and no status window
    ''' or progress reset.
    ''' </summary>
    Public Sub BeginScriviUsciteModulo2(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        If IsRunning Then Exit Sub
        mOperazione = Operazione.ScriviUsciteModulo2
        mModuloEsterno = moduloEsterno
        mModuloInterno = moduloInterno
        tryToStart()
    End Sub

    Public Sub ScriviUsciteModulo(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        ' initHTTP runs before any write, because every branch below uses either the register
        ' writers or mHttp.
        initHTTP()
        ' The case key combines version and type. For example, Versione 1 with Tipo 15 gives 1 *
        ' 255 + 15 = 270, which is why case 270 issues the same three writes as case 15.
        Select Case moduloEsterno.Versione * 255 + moduloEsterno.Tipo
            Case Moduli.ZDIN.CostTipoVersione
                Dim I As Integer
                Dim m As Moduli.ZDIN
                m = mModuloInterno
                For I = 0 To 4
                    ' Each flag is cleared only after its write returns. If a write throws, that
                    ' flag stays set and the remaining indexes are not processed in this call.
                    If m.TotToWrite(I) Then
                        ScriviRegistro(moduloEsterno, moduloInterno, 2 + I, , , I = 4)
                        m.TotToWrite(I) = False
                    End If
                Next
            Case Moduli.Z10DIN.CostTipoVersione
                Dim I As Integer
                Dim m As Moduli.Z10DIN

                m = moduloInterno
                For I = 0 To 9
                    If m.TotToWrite(I) Then
                        ' Counters 0–7 are single registers 2–9. Counter 8 starts a two-register
                        ' write at 10 (registers 10–11), and counter 9 starts one at 12 (registers
                        ' 12–13) with True as the seventh argument.
                        If I < 8 Then
                            ScriviRegistro(moduloEsterno, moduloInterno, 2 + I)
                        ElseIf I = 8 Then
                            ScriviRegistri(moduloEsterno, moduloInterno, 10 + (I - 8) * 2, 2)
                        Else
                            ScriviRegistri(moduloEsterno, moduloInterno, 10 + (I - 8) * 2, 2, , , True)
                        End If
                        m.TotToWrite(I) = False
                    End If
                Next
            Case Moduli.Z4DI2AI2DO_1.CostTipoVersione
                Dim m As Moduli.Z4DI2AI2DO_1 = moduloInterno
                Dim I As Integer

                ' Values 0–3 each take a register pair 9 + 2I and 10 + 2I; for example, I = 2
                ' writes registers 13 and 14.
                For I = 0 To 3
                    If m.ValToWrite(I) Then
                        ScriviRegistro(moduloEsterno, moduloInterno, 9 + I * 2)
                        ScriviRegistro(moduloEsterno, moduloInterno, 10 + I * 2)
                        m.ValToWrite(I) = False
                    End If
                Next
                ' Values 4–7 take pairs starting at 17; for example, I = 5 gives 17 + 2 = 19 and
                ' 20. Flag 8 below then writes register 7 alone.
                For I = 4 To 7
                    If m.ValToWrite(I) Then
                        ScriviRegistro(moduloEsterno, moduloInterno, 17 + (I - 4) * 2)
                        ScriviRegistro(moduloEsterno, moduloInterno, 18 + (I - 4) * 2)
                        m.ValToWrite(I) = False
                    End If
                Next
                If m.ValToWrite(8) Then
                    ScriviRegistro(moduloEsterno, moduloInterno, 7, True, , True)
                    m.ValToWrite(8) = False
                End If
            Case Moduli.Z5DI2DO.CostTipoVersione
                Dim m As Moduli.Z5DI2DO = moduloInterno
                Dim I As Integer

                ' Values 0–4 are two-register writes starting at 12 + 2I; for example, I = 4
                ' writes registers 20–21. Flag 5 writes the single register 11.
                For I = 0 To 4
                    If m.ValToWrite(I) Then
                        ScriviRegistri(moduloEsterno, moduloInterno, 12 + I * 2, 2)
                        m.ValToWrite(I) = False
                    End If
                Next
                If m.ValToWrite(5) Then
                    ScriviRegistro(moduloEsterno, moduloInterno, 11)
                    m.ValToWrite(5) = False
                End If
            Case Moduli.Z10DIN_HW2.CostTipoVersione
                Dim I As Integer
                Dim m As Moduli.Z10DIN_HW2

                m = moduloInterno
                ' Each of the ten counters is a two-register write starting at 24 + 2I, so counter
                ' 9 covers registers 42–43.
                For I = 0 To 9
                    If m.TotToWrite(I) Then
                        ScriviRegistri(moduloEsterno, moduloInterno, 24 + I * 2, 2)
                        m.TotToWrite(I) = False
                    End If
                Next

            ' Same flag-to-register layout as the Z4DI2AI2DO_1 branch above.
            Case Moduli.Z4DI2AI2DO.CostTipoVersione
                Dim m As Moduli.Z4DI2AI2DO = moduloInterno
                Dim I As Integer

                For I = 0 To 3
                    If m.ValToWrite(I) Then
                        ScriviRegistro(moduloEsterno, moduloInterno, 9 + I * 2)
                        ScriviRegistro(moduloEsterno, moduloInterno, 10 + I * 2)
                        m.ValToWrite(I) = False
                    End If
                Next
                For I = 4 To 7
                    If m.ValToWrite(I) Then
                        ScriviRegistro(moduloEsterno, moduloInterno, 17 + (I - 4) * 2)
                        ScriviRegistro(moduloEsterno, moduloInterno, 18 + (I - 4) * 2)
                        m.ValToWrite(I) = False
                    End If
                Next
                If m.ValToWrite(8) Then
                    ScriviRegistro(moduloEsterno, moduloInterno, 7, True, , True)
                    m.ValToWrite(8) = False
                End If
            Case Moduli.miniRTU.CostTipoVersione
                scriviUsciteModuloMiniRTU(moduloEsterno, moduloInterno)
            Case Moduli.S6001.CostTipoVersione
                scriviUsciteModuloS6001(moduloEsterno, moduloInterno)
            Case Moduli.Z_PASS2S_IO.CostTipoVersione
                scriviUsciteModuloZ_PASS2S_IO(moduloEsterno, moduloInterno)
            Case Moduli.R_PASS_S.CostTipoVersione
                scriviUsciteModuloR_PASS_S(moduloEsterno, moduloInterno)
            Case Moduli.TWS4_IO.CostTipoVersione
                scriviUsciteModuloTWS4_IO(moduloEsterno, moduloInterno)
            ' These two cases compare the combined key with Config.TipoModulo values rather than a
            ' CostTipoVersione constant.
            Case Config.TipoModulo.Z_TWS4_RT
                scriviUsciteModuloZ_TWS4_RT(moduloEsterno, moduloInterno)
            Case Config.TipoModulo.Z_PASS2S_RT
                scriviUsciteModuloZ_PASS2S_RT(moduloEsterno, moduloInterno)
            Case Moduli.ZDIN_1.CostTipoVersione
                Dim m As Moduli.ZDIN_1 = moduloInterno
                Dim I As Integer

                ' The fifth counter is treated as a 32-bit pair only when both EPRFLG flags are
                ' set. If either one is off, it falls back to the single register 6.
                Dim tot5_32bit As Boolean = m(Moduli.ZDIN_1.EPRFLG.Tot5_32Bit) AndAlso m(Moduli.ZDIN_1.EPRFLG.LetturaVeloce)

                For I = 0 To 3
                    If m.TotToWrite(I) Then
                        ScriviRegistro(moduloEsterno, moduloInterno, 2 + I)
                        ScriviRegistro(moduloEsterno, moduloInterno, 12 + I)
                        m.TotToWrite(I) = False
                    End If
                Next
                If m.TotToWrite(4) Then
                    If tot5_32bit Then
                        ScriviRegistri(moduloEsterno, moduloInterno, 16, 2, , , True)
                    Else
                        ScriviRegistro(moduloEsterno, moduloInterno, 6, , , True)
                    End If

                    m.TotToWrite(I) = False
                End If
            Case Moduli.Z8NTC.CostTipoVersione
                scriviUsciteModuloZ8NTC(moduloEsterno, moduloInterno)
            ' The numeric cases write fixed register lists without checking any flags. Where a
            ' list has several writes, the first passes True as the fourth argument and the last
            ' passes True as the sixth.
            Case 2
                ScriviRegistro(moduloEsterno, moduloInterno, 1, True, , True)
            Case 13
                ScriviRegistro(moduloEsterno, moduloInterno, 2, True)
                ScriviRegistro(moduloEsterno, moduloInterno, 3, , , True)
            Case 15
                ScriviRegistro(moduloEsterno, moduloInterno, 4, True)
                ScriviRegistro(moduloEsterno, moduloInterno, 5)
                ScriviRegistro(moduloEsterno, moduloInterno, 6, , , True)
            Case 16
                ScriviRegistro(moduloEsterno, moduloInterno, 10, True, , True)
            Case 33
                ScriviRegistro(moduloEsterno, moduloInterno, 1, True)
                ScriviRegistro(moduloEsterno, moduloInterno, 2)
                ScriviRegistro(moduloEsterno, moduloInterno, 3, , , True)
            Case 34
                ScriviRegistro(moduloEsterno, moduloInterno, 3, True, , True)
            Case 66
                ScriviRegistro(moduloEsterno, moduloInterno, 60, , , True)
            Case 270
                ScriviRegistro(moduloEsterno, moduloInterno, 4, True)
                ScriviRegistro(moduloEsterno, moduloInterno, 5)
                ScriviRegistro(moduloEsterno, moduloInterno, 6, , , True)
            Case 129
                scriviUsciteModuloZSG2(moduloEsterno, moduloInterno)
            Case 116
                scriviUsciteModuloT201DCHxxxM(moduloEsterno, moduloInterno)
            Case 138
                scriviUsciteModuloT201DCHxxxMU(moduloEsterno, moduloInterno)
            ' Unmatched types write nothing but still reach the success log below.
            Case Else
                Exit Select
        End Select
        ' The success message is logged for every case that returns normally, including types with
        ' no write.
        OnLog(TestiLoc.frmModuli.ScritturaUsciteOK)
    End Sub

    Private Sub scriviUsciteModuloS6001(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        Dim names As New List(Of String)
        Dim vals As New List(Of String)
        Dim m As Moduli.S6001 = moduloInterno

        ' Flags 25–32 each name both the variable and the register at the same index. The flag is
        ' cleared before the value is queued, so it is already False if WriteVariable later fails.
        For j As Integer = 0 To 7
            If m.ToWrite(25 + j) Then
                m.ToWrite(25 + j) = False
                names.Add(m.Variables(25 + j).Nome)
                vals.Add(m.Registri(25 + j).Valore.ToString)
            End If
        Next
        ' Flags 33, 4, 5 and 6 take their variable name by flag index but read the value from a
        ' named NReg register.
        If m.ToWrite(33) Then
            m.ToWrite(33) = False
            names.Add(m.Variables(33).Nome)
            vals.Add(m.Registri(Moduli.S6001.NReg.V12_EN).Valore.ToString)
        End If
        If m.ToWrite(4) Then
            m.ToWrite(4) = False
            names.Add(m.Variables(4).Nome)
            vals.Add(m.Registri(Moduli.S6001.NReg.AO_CUR).Valore.ToString)
        End If
        If m.ToWrite(5) Then
            m.ToWrite(5) = False
            names.Add(m.Variables(5).Nome)
            vals.Add(m.Registri(Moduli.S6001.NReg.AO_VOLT).Valore.ToString)
        End If
        If m.ToWrite(6) Then
            m.ToWrite(6) = False
            names.Add(m.Variables(6).Nome)
            vals.Add(m.Registri(Moduli.S6001.NReg.AO_ELEC_SENS).Valore.ToString)
        End If
        ' All queued variables go in one call with parallel name and value arrays. This call is
        ' made even when no flag was set, in which case both arrays are empty.
        mHttp.WriteVariable(names.ToArray, vals.ToArray)
    End Sub

    Private Sub scriviUsciteModuloMiniRTU(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        Dim names As New List(Of String)
        Dim vals As New List(Of String)
        Dim m As Moduli.miniRTU = moduloInterno
        Dim i, j As Integer


        For j = 0 To 1
            If m.ToWrite(34 + j) Then
                m.ToWrite(34 + j) = False
                ' Names here are built from the register's Indirizzo with a "Z0REG" prefix rather
                ' than taken from Variables.
                names.Add("Z0REG" & m.Registri(34 + j).Indirizzo)
                vals.Add(m.Registri(34 + j).Valore.ToString)
            End If
        Next
        ' A single flag at the first index of each pair sends both registers i and i + 1. Both
        ' names are added before both values, so the two lists stay in matching order.
        For j = 0 To 3
            i = 10 + j * 2
            If m.ToWrite(i) Then
                m.ToWrite(i) = False
                names.Add("Z0REG" & m.Registri(i).Indirizzo)
                names.Add("Z0REG" & m.Registri(i + 1).Indirizzo)
                vals.Add(m.Registri(i).Valore.ToString)
                vals.Add(m.Registri(i + 1).Valore.ToString)
            End If
        Next
        For j = 0 To 3
            ' The second group of pairs starts at 18; for example, j = 2 gives i = 22 and sends
            ' registers 22 and 23.
            i = 18 + j * 2
            If m.ToWrite(i) Then
                m.ToWrite(i) = False
                names.Add("Z0REG" & m.Registri(i).Indirizzo)
                names.Add("Z0REG" & m.Registri(i + 1).Indirizzo)
                vals.Add(m.Registri(i).Valore.ToString)
                vals.Add(m.Registri(i + 1).Valore.ToString)
            End If
        Next

        mHttp.WriteVariable(names.ToArray, vals.ToArray)
    End Sub

    Private Sub scriviUsciteModuloZ_PASS2S_IO(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        Dim names As New List(Of String)
        Dim vals As New List(Of String)
        Dim m As Moduli.Z_PASS2S_IO = moduloInterno
        Dim j As Integer

        ' Flag j maps to variable and register 4 + j, so flags 0–3 cover indexes 4–7. The same
        ' mapping is used in scriviUsciteModuloR_PASS_S.
        For j = 0 To 3
            If m.ToWrite(j) Then
                m.ToWrite(j) = False
                names.Add(m.Variables(4 + j).Nome)
                vals.Add(m.Registri(4 + j).Valore.ToString)
            End If
        Next
        mHttp.WriteVariable(names.ToArray, vals.ToArray)
    End Sub

    Private Sub scriviUsciteModuloR_PASS_S(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        Dim names As New List(Of String)
        Dim vals As New List(Of String)
        Dim m As Moduli.R_PASS_S = moduloInterno
        Dim j As Integer

        For j = 0 To 3
            If m.ToWrite(j) Then
                m.ToWrite(j) = False
                names.Add(m.Variables(4 + j).Nome)
                vals.Add(m.Registri(4 + j).Valore.ToString)
            End If
        Next
        mHttp.WriteVariable(names.ToArray, vals.ToArray)
    End Sub

    Private Sub scriviUsciteModuloZ_TWS4_RT(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        Dim names As New List(Of String)
        Dim vals As New List(Of String)
        Dim m As Moduli.Z_TWS4_RT = moduloInterno
        Dim j As Integer

        For j = 0 To 5
            ' Flag j is output j (the Test page's DO j), variable and register 6 + j.
            If m.ToWrite(j) Then
                m.ToWrite(j) = False
                names.Add(m.Variables(6 + j).Nome)
                vals.Add(m.Registri(6 + j).Valore.ToString)
            End If
        Next
        ' Every queued output goes out in one WriteVariable call, even when the lists are empty.
        mHttp.WriteVariable(names.ToArray, vals.ToArray)
    End Sub

    Private Sub scriviUsciteModuloZ_PASS2S_RT(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        Dim names As New List(Of String)
        Dim vals As New List(Of String)
        Dim m As Moduli.Z_PASS2S_RT = moduloInterno
        Dim j As Integer

        For j = 0 To 5
            ' Flag j is output j (the Test page's DO j), variable and register 6 + j.
            If m.ToWrite(j) Then
                m.ToWrite(j) = False
                names.Add(m.Variables(6 + j).Nome)
                vals.Add(m.Registri(6 + j).Valore.ToString)
            End If
        Next
        mHttp.WriteVariable(names.ToArray, vals.ToArray)
    End Sub

    Private Sub scriviUsciteModuloTWS4_IO(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        Dim names As New List(Of String)
        Dim vals As New List(Of String)
        Dim m As Moduli.TWS4_IO = moduloInterno
        Dim j As Integer

        ' Flag j maps to variable and register 2 + j, so flags 0–3 cover indexes 2–5.
        For j = 0 To 3
            If m.ToWrite(j) Then
                m.ToWrite(j) = False
                names.Add(m.Variables(2 + j).Nome)
                vals.Add(m.Registri(2 + j).Valore.ToString)
            End If
        Next
        mHttp.WriteVariable(names.ToArray, vals.ToArray)
    End Sub

    Private Sub scriviUsciteModuloZSG2(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        ' The command type and register values are taken from moduloEsterno. Unlike the other
        ' branches, the register writers here receive moduloInterno as the first argument and
        ' moduloEsterno as the second.
        Dim zsg As Moduli.ZSG2 = moduloEsterno
        Select Case zsg.WriteType
            Case Moduli.ZSG2.WriteTypeEnum.AzzeraPesoNettoMax
                ' Each command is sent by storing its code as an unsigned value in the status
                ' register and then writing that one register.
                zsg.Registri(zsg.StatusRegister).ValoreUnsigned = Moduli.ZSG2.CMD_AzzeraPesoNettoMax
                ScriviRegistro(moduloInterno, moduloEsterno, moduloEsterno.StatusRegister, , , False)
            Case Moduli.ZSG2.WriteTypeEnum.AzzeraPesoNettoMin
                zsg.Registri(zsg.StatusRegister).ValoreUnsigned = Moduli.ZSG2.CMD_AzzeraPesoNettoMin
                ScriviRegistro(moduloInterno, moduloEsterno, moduloEsterno.StatusRegister, , , False)
            Case Moduli.ZSG2.WriteTypeEnum.AcquisisciTaraRAM
                zsg.Registri(zsg.StatusRegister).ValoreUnsigned = Moduli.ZSG2.CMD_TaraRAM
                ScriviRegistro(moduloInterno, moduloEsterno, moduloEsterno.StatusRegister, , , False)
            Case Moduli.ZSG2.WriteTypeEnum.AcquisisciTaraFlash
                zsg.Registri(zsg.StatusRegister).ValoreUnsigned = Moduli.ZSG2.CMD_TaraFlash
                ScriviRegistro(moduloInterno, moduloEsterno, moduloEsterno.StatusRegister, , , False)
            Case Moduli.ZSG2.WriteTypeEnum.AcquisisciPesoCampione
                zsg.Registri(zsg.StatusRegister).ValoreUnsigned = Moduli.ZSG2.CMD_PesoCampione
                ScriviRegistro(moduloInterno, moduloEsterno, moduloEsterno.StatusRegister, , , False)
            Case Moduli.ZSG2.WriteTypeEnum.AcquisisciTaraManual
                ' The two registers starting at 57 are written before the command code. This puts
                ' the manual tare value on the module before the command that uses it.
                ScriviRegistri(moduloInterno, moduloEsterno, 57, 2, , , , False)
                zsg.Registri(zsg.StatusRegister).ValoreUnsigned = Moduli.ZSG2.CMD_TaraManual
                ScriviRegistro(moduloInterno, moduloEsterno, moduloEsterno.StatusRegister, , , False)
            Case Moduli.ZSG2.WriteTypeEnum.DigitalOutputToggle
                ' Inverts the Boolean at index 5 of the STATUS register, then writes register 59.
                ' Other write types not listed here send nothing.
                zsg.Registri(Moduli.ZSG2.NReg.STATUS)(5) = Not zsg.Registri(Moduli.ZSG2.NReg.STATUS)(5)
                ScriviRegistro(moduloInterno, moduloEsterno, 59, , , False)
        End Select
    End Sub

    Private Sub scriviUsciteModuloT201DCHxxxM(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        Dim x As Moduli.T201DCHxxxM = moduloEsterno
        ' Same command pattern as the ZSG2 handler: the reset code goes into the status register,
        ' which is then written with False as the fourth and fifth arguments.
        Select Case x.WriteType
            Case Moduli.T201DCHxxxM.WriteTypeEnum.ResetIMax
                x.Registri(x.StatusRegister).ValoreUnsigned = Moduli.T201DCHxxxM.CMD_REIMPOSTA_I_MAX
                ScriviRegistro(moduloInterno, moduloEsterno, moduloEsterno.StatusRegister, False, False)
            Case Moduli.T201DCHxxxM.WriteTypeEnum.ResetIMin
                x.Registri(x.StatusRegister).ValoreUnsigned = Moduli.T201DCHxxxM.CMD_REIMPOSTA_I_MIN
                ScriviRegistro(moduloInterno, moduloEsterno, moduloEsterno.StatusRegister, False, False)
        End Select
    End Sub

    Private Sub scriviUsciteModuloT201DCHxxxMU(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        Dim x As Moduli.T201DCHxxxMU = moduloEsterno
        ' Identical to scriviUsciteModuloT201DCHxxxM except for the module class whose command
        ' constants are used.
        Select Case x.WriteType
            Case Moduli.T201DCHxxxMU.WriteTypeEnum.ResetIMax
                x.Registri(x.StatusRegister).ValoreUnsigned = Moduli.T201DCHxxxMU.CMD_REIMPOSTA_I_MAX
                ScriviRegistro(moduloInterno, moduloEsterno, moduloEsterno.StatusRegister, False, False)
            Case Moduli.T201DCHxxxMU.WriteTypeEnum.ResetIMin
                x.Registri(x.StatusRegister).ValoreUnsigned = Moduli.T201DCHxxxMU.CMD_REIMPOSTA_I_MIN
                ScriviRegistro(moduloInterno, moduloEsterno, moduloEsterno.StatusRegister, False, False)
        End Select
    End Sub

    Private Sub scriviUsciteModuloZ8NTC(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
    End Sub

#End Region


#Region "ZSG"

    Public Sub BeginZSG_Tara(ByVal m As Moduli.Modulo)
        If IsRunning Then Exit Sub
        mOperazione = Operazione.ZSG_Tara
        mModuloInterno = m
        ' Only this ZSG operation shows a status window, and only after tryToStart succeeds.
        If tryToStart() Then
            mStato.Show(TestiLoc.frmModuli.ZSG_RichiestaMemorizzazioneTara, WindowOptions.Minimal)
        End If
    End Sub

    Public Sub ZSG_Tara(ByVal m As Moduli.Modulo)
        initHTTP()
        ' Writes a fixed command value into the Tara register, then sends that register with True
        ' as both the fourth and sixth arguments.
        CType(m, Moduli.ZSG).Registri(ZNET.Moduli.ZSG.RegistersEnum.Tara).ValoreUnsigned = 49594
        ScriviRegistro(m, m, Moduli.ZSG.RegistersEnum.Tara, True, , True)

        OnLog(Landador.Testi.TestiComuni.Modulo & m.ToString & ": " & TestiLoc.frmModuli.ZSG_RichiestaMemorizzazioneTaraFatta)
    End Sub

    Public Sub BeginZSG_AcqTara(ByVal m As Moduli.Modulo)
        If IsRunning Then Exit Sub
        mOperazione = Operazione.ZSG_AcqTara
        mModuloInterno = m
        tryToStart()
    End Sub

    Public Sub ZSG_AcqTara(ByVal m As Moduli.Modulo)
        initHTTP()
        Dim z As Moduli.ZSG = m
        Dim i As Integer

        ' Ten progress steps match the ten 500 ms waits below, so the command is written after
        ' about five seconds.
        mNumOperazioni = 10
        mNum = 0

        For i = 0 To 9
            System.Threading.Thread.Sleep(500)
            updatePercent()
        Next
        ' A different fixed value from the one in ZSG_Tara is sent through the same Tara register.
        z.Registri(Moduli.ZSG.RegistersEnum.Tara).ValoreUnsigned = 49914
        ScriviRegistro(m, m, Moduli.ZSG.RegistersEnum.Tara, , , True)

    End Sub

    Public Sub BeginZSG_AcqFS(ByVal m As Moduli.Modulo)
        If IsRunning Then Exit Sub
        mOperazione = Operazione.ZSG_AcqFS
        mModuloInterno = m
        tryToStart()
    End Sub

    Public Sub ZSG_AcqFS(ByVal m As Moduli.Modulo)
        initHTTP()
        Dim z As Moduli.ZSG = m

        ' Three operations are declared, and updatePercent is called after the Fs write and after
        ' the command write.
        mNumOperazioni = 3
        mNum = 0

        'Riscarica Fs
        ScriviRegistri(m, m, Moduli.ZSG.RegistersEnum.Fs1, 2)
        ' Cancellation is checked only between the Fs write and the command, so a cancel here
        ' stops the command and the reset from being sent.
        If cancellazione() Then Exit Sub
        updatePercent()
        z.Registri(Moduli.ZSG.RegistersEnum.Tara).ValoreUnsigned = 50700
        ScriviRegistro(m, m, Moduli.ZSG.RegistersEnum.Tara, , , True)
        updatePercent()
        ' The 500 ms pause separates the command write from resetModulo.
        System.Threading.Thread.Sleep(500)
        resetModulo(m, True)

    End Sub


#End Region


End Class
