' Builds the text of the module's configuration files from its Variables list: drv writes driver
' address lines, cnx board sections, PLCINI block definitions and OPCINI one entry per variable
' and bit. Each builder that re-sorts the shared Variables collection (SortDefault or SortPLCINI)
' puts it back with SortStd before returning, so other code keeps its usual order. drv and cnx
' open a board for each IsIsaGraf variable. They then call VarSucc_drv or VarSucc_cnx, which
' absorb the following variables of the same kind into up to 16 slots and move the caller's loop
' index past them. Board and block counters are ByRef, so several modules can be numbered in one
' running sequence.
Imports ZNET.Variabili

Namespace Moduli

    ''' <summary>
    ''' Members of the older module base (014) that the older configurator's file viewers (frmFileINI, frmFileINI2)
    ''' show through the TWS: the ISaGRAF driver and connection files and the PLC.INI and OPC.INI blocks.
    ''' </summary>
    Partial Public Class Modulo

#Region " File INI "
        ''' <summary>
        ''' Writes slots 2 to 16 of the board opened by drv for var, which holds slot 1. Following
        ''' variables with the same register type, data type and input flag go into the slot that
        ''' matches their register offset from var, and every other slot gets a placeholder name. i
        ''' is advanced by one for each following variable consumed or skipped, so drv's loop does
        ''' not open a board for it.
        ''' </summary>
        Private Function VarSucc_drv(ByRef i As Integer, _
                                     ByVal var As Variabili.Variable, _
                                     ByVal board As Integer, _
                                     ByVal Inizio As String) As String

            Dim incrBlocco, a, z, b, Blocco, riga As Integer
            Dim Risultato As String = ""
            Dim Varr As ZNET.Variabili.Variable

            ' Registers per value: 32-bit REAL and DINT values take two registers, so slot offsets
            ' are counted in steps of 2.
            incrBlocco = 1
            If (var.TipoDato = TipiDatoVar.REAL) Or (var.TipoDato = TipiDatoVar.DINT) Then
                incrBlocco = 2
            End If
            ' Blocco is the 1-based number of the last slot filled and riga the last slot written.
            ' Both start at 1 because drv has already written slot 1.
            Blocco = 1
            riga = Blocco
            a = i

            ' Each pass takes the next variable in the sorted list. The loop ends at the list end,
            ' at the first variable of another kind, or once slot 16 has been passed.
            Do
                a += 1
                If a < Variables.Count Then
                    Varr = Variables.Item(a)
                    ' Only variables of the same register type, data type and input/output
                    ' direction can share this board. The scan depends on the sort having placed
                    ' them next to each other.
                    If (Varr.TipoRegistro = var.TipoRegistro) AndAlso _
                       (Varr.TipoDato = var.TipoDato) AndAlso _
                       (Varr.IsInputIsaGraf = var.IsInputIsaGraf) Then

                        ' A variable of the same kind that is not IsIsaGraf is skipped but still
                        ' counted in i, below.
                        If Varr.IsIsaGraf Then
                            ' Searches the remaining offsets from Blocco on. Offset b is slot b +
                            ' 1: with REAL at register 100, a variable at 104 matches at b = 2,
                            ' which is slot 3.
                            For b = Blocco To 15
                                If (Varr.NumRegistro = (var.NumRegistro + (b * incrBlocco))) Then
                                    ' Turns the offset into its slot number. After Exit For, b
                                    ' keeps this value, so the next search starts at the following
                                    ' offset.
                                    b += 1
                                    Blocco = b

                                    ' Unnamed variables get the generated placeholder name, for
                                    ' example board 10, slot 3 gives _IO000A_02: the board in four
                                    ' hex digits, then the offset.
                                    If Varr.Nome = "" Then
                                        Risultato &= Inizio & board & "." & _
                                                                 Blocco & "=_IO" & _
                                                                 Hex(board).PadLeft(4, "0"c) & "_0" & _
                                                                 Hex(Blocco - 1) & vbNewLine
                                    Else
                                        ' With the IIC protocol, the slot address is also stored
                                        ' on the variable as its percent notation, and the line
                                        ' keeps the generated placeholder name.
                                        If Protocollo = TipoProtocollo.IIC Then
                                            Varr.mNotazionePerc = Inizio & board & "." & _
                                                                 Blocco
                                            Risultato &= Varr.NotazionePerc & _
                                                                 "=_IO" & _
                                                                 Hex(board).PadLeft(4, "0"c) & "_0" & _
                                                                 Hex(Blocco - 1) & vbNewLine
                                        Else
                                            ' The _Row suffix depends on the Scaled flag of var,
                                            ' the board's first variable, not of Varr.
                                            If var.Scaled Then
                                                Risultato &= Inizio & board & "." & _
                                                                         Blocco & "=" & _
                                                                         Varr.Nome & "_Row" & vbNewLine
                                            Else
                                                Risultato &= Inizio & board & "." & _
                                                                         Blocco & "=" & _
                                                                         Varr.Nome & vbNewLine
                                            End If
                                        End If
                                    End If
                                    ' Consumes Varr in the caller's loop as well.
                                    i += 1
                                    Exit For

                                Else
                                    ' No variable at offset b: a placeholder line fills the gap.
                                    ' If the search runs to the end without a match, slots up to
                                    ' 16 are all written and b ends at 16.
                                    Risultato &= Inizio & board & "." & _
                                                 (b + 1) & "=_IO" & _
                                                 Hex(board).PadLeft(4, "0"c) & "_0" & _
                                                 Hex(b) & vbNewLine
                                End If
                            Next

                            ' b is now either the slot just filled or 16, so riga marks where the
                            ' tail fill starts.
                            riga = b
                            ' Slot 16 reached or all remaining offsets already written: no later
                            ' variable can fit on this board.
                            If (Blocco = 16) OrElse (b = 16) Then Exit Do

                        Else
                            ' Skipped, not placed, but counted so drv does not treat it as the
                            ' start of a new board.
                            i += 1
                        End If
                    Else
                        ' A different kind ends the board: drv opens a new board for that
                        ' variable.
                        Exit Do
                    End If
                Else
                    Exit Do
                End If
            Loop While True

            ' Pads the board with placeholders from the slot after riga to 16, so every board has
            ' 16 lines. With no follow-up variables this writes slots 2 to 16.
            For z = (riga + 1) To 16
                Risultato &= Inizio & board & "." & _
                             z & "=_IO" & _
                             Hex(board).PadLeft(4, "0"c) & "_0" & _
                             Hex(z - 1) & vbNewLine
            Next
            Return Risultato

        End Function

        ''' <summary>
        ''' Returns the driver address lines for this module. Each IsIsaGraf variable opens a board
        ''' of 16 slots numbered board.1 to board.16. board comes back incremented once per board,
        ''' ready for the next module.
        ''' </summary>
        Public Function drv(ByRef board As Integer) As String

            Dim i As Integer
            Dim Inizio As String
            Dim var As Variable
            Dim sDrv As String = ""

            ' Sorts so that variables that can share a board lie next to each other. VarSucc_drv
            ' stops at the first variable of another kind.
            Variables.SortDefault()

            For i = 0 To Variables.Count - 1
                var = Variables(i)
                If var.IsIsaGraf Then

                    If var.IsInputIsaGraf Then
                        Inizio = "%I"
                    Else
                        Inizio = "%Q"
                    End If

                    ' Register types 0 and 1 get X and types 3 and 4 get D. Any other type adds no
                    ' letter.
                    Select Case var.TipoRegistro
                        Case 1
                            Inizio &= "X"
                        Case 0
                            Inizio &= "X"
                        Case 3
                            Inizio &= "D"
                        Case 4
                            Inizio &= "D"
                    End Select

                    ' Slot 1 is offset 0, so its placeholder name always ends in _00.
                    If var.Nome = "" Then
                        sDrv &= Inizio & board & ".1=" & _
                                 "_IO" & _
                                 Hex(board).PadLeft(4, "0"c) & _
                                 "_00" & vbNewLine
                    Else
                        ' As in VarSucc_drv, the IIC protocol stores the address on the variable
                        ' and writes the placeholder name.
                        If Protocollo = TipoProtocollo.IIC Then
                            var.mNotazionePerc = Inizio & board & _
                                  ".1"
                            sDrv &= var.NotazionePerc & "=" & _
                                 "_IO" & Hex(board).PadLeft(4, "0"c) & _
                                 "_00" & vbNewLine
                        Else
                            If var.Scaled Then
                                sDrv &= Inizio & board & _
                                        ".1=" & var.Nome & "_Row" & vbNewLine
                            Else
                                sDrv &= Inizio & board & _
                                        ".1=" & var.Nome & vbNewLine
                            End If


                        End If

                    End If

                    ' Fills slots 2 to 16 and moves i past the variables it consumed. Changing i
                    ' inside this For is what stops them from opening their own boards.
                    sDrv &= VarSucc_drv(i, var, board, Inizio)
                    ' One board number per board, whatever the number of variables it holds.
                    board += 1
                End If
            Next

            ' Puts the list back into standard order for the rest of the code.
            Variables.SortStd()

            Return sDrv

        End Function

        ''' <summary>
        ''' Writes the name lines for slots 2 to 16 of a cnx board, one per line, with # for an
        ''' empty slot. On return, n is the number of slots up to and including the last one filled.
        ''' cnx writes this as the register or bit count. i is advanced past consumed and skipped
        ''' variables, as in VarSucc_drv.
        ''' </summary>
        Private Function VarSucc_cnx(ByRef i As Integer, _
                                     ByRef n As Integer, _
                                     ByVal var As Variable) As String

            Dim risultato As String = String.Empty
            Dim incrBlocco As Integer = 1
            Dim a, b, z, Blocco, riga As Integer

            If (var.TipoDato = TipiDatoVar.REAL) OrElse (var.TipoDato = TipiDatoVar.DINT) Then incrBlocco = 2

            ' Number of values that fit in one block of BloccoMax registers, capped at 16 slots.
            ' For example, BloccoMax 10 with REAL gives 10 \ 2 = 5 values.
            Blocco = Me.BloccoMax \ incrBlocco
            If (Blocco > 16) Then Blocco = 16

            ' cnx passes n = 1, since slot 1 (offset 0) is already written.
            riga = n
            b = i
            Dim Varr As Variable

            Do
                b += 1
                If b < Variables.Count Then
                    Varr = Variables.Item(b)
                    If (Varr.TipoRegistro = var.TipoRegistro) AndAlso _
                       (Varr.TipoDato = var.TipoDato) AndAlso _
                       (Varr.IsInputIsaGraf = var.IsInputIsaGraf) Then

                        If Varr.IsIsaGraf Then

                            ' Searches offsets n to 15. Offsets at or beyond the capacity Blocco
                            ' never match, so their slots become #.
                            For z = n To 15
                                If ((z < Blocco) AndAlso (Varr.NumRegistro = (var.NumRegistro + (z * incrBlocco)))) Then
                                    ' Offset z becomes slot count z + 1 and is kept in n. Values
                                    ' at offsets 0 and 3 give n = 4, counting the two gaps between
                                    ' them.
                                    z += 1
                                    n = z
                                    ' Unnamed variables, and all variables with the IIC protocol,
                                    ' take their slot with # instead of a name.
                                    If String.IsNullOrEmpty(Varr.Nome) Then
                                        risultato &= "#" & Chr(13) & Chr(10)
                                    Else

                                        If Protocollo = TipoProtocollo.IIC Then
                                            risultato &= "#" & Chr(13) & Chr(10)
                                        Else
                                            If Varr.Scaled Then
                                                risultato &= Varr.Nome & "_Row" & Chr(13) & Chr(10)
                                            Else
                                                risultato &= Varr.Nome & Chr(13) & Chr(10)
                                            End If

                                        End If
                                    End If
                                    ' Consumes Varr in cnx's loop, as in VarSucc_drv.
                                    i += 1
                                    Exit For

                                Else
                                    ' Empty slot line. When no offset matches, the loop writes #
                                    ' up to slot 16 and z ends at 16.
                                    risultato &= "#" & Chr(13) & Chr(10)
                                End If
                            Next
                            ' Last slot written: either the slot just filled or 16.
                            riga = z
                            ' Slot 16 reached or all offsets written: the board is full.
                            If (n = 16) OrElse (z = 16) Then Exit Do

                        Else
                            ' Same-kind variable that is not IsIsaGraf: counted in i but given no
                            ' slot.
                            i += 1
                        End If
                    Else
                        Exit Do
                    End If
                Else
                    Exit Do
                End If
            Loop While True
            ' Pads with # up to slot 16, so the name list has 16 lines whatever the number of
            ' variables.
            For a = (riga + 1) To 16
                risultato &= "#" & Chr(13) & Chr(10)
            Next

            Return risultato

        End Function

        ''' <summary>
        ''' Crea il sorgente per l'assemblatore IIC
        ''' </summary>
        ''' <param name="board">board da cui cominciare</param>
        ''' <returns>codice</returns>
        ''' <remarks>Da cancellare quando NON pi serve pi 
        ''' la retro-compatibilit</remarks>
        Public Function cnx(ByRef board As Integer) As String

            ' Each IsIsaGraf variable opens a section from @BRD to @ENDBRD. The section holds the
            ' board number, a function line chosen by register type, data type and direction, 16
            ' name lines, and a @PARAM list with slave address, first register, count n and
            ' refresh time. board is returned advanced by one per section.
            Dim i, n As Integer
            Dim Inizio As String
            Dim risultato As String = String.Empty
            Dim var As Variable

            ' Same grouping sort as drv. VarSucc_cnx needs same-kind variables next to each other.
            Variables.SortDefault()
            For i = 0 To Variables.Count - 1
                var = Variables(i)

                'MOD 210712
                'Inserito il campo "Inizio" anche in caso di variabile senza nome
                If var.Nome = String.Empty Then
                    ' Unnamed variables get # as their name line, like the empty slots.
                    Inizio = "#"
                Else
                    Inizio = var.Nome
                End If

                ' n restarts at 1 for each board and is set by VarSucc_cnx before the count lines
                ' use it.
                If var.IsIsaGraf Then
                    n = 1
                    risultato &= "@BRD" & Chr(13) & Chr(10)
                    ' The number is written before the increment, so the first section carries the
                    ' value the caller passed in.
                    risultato &= board & ":"
                    board += 1

                    ' Register types 0 and 1 are handled only for BOOL, and 3 and 4 for INT, UINT,
                    ' REAL and DINT. For any other combination the section holds just the header
                    ' and @ENDBRD, and no following variable is consumed.
                    Select Case var.TipoRegistro
                        Case 1

                            If var.TipoDato = TipiDatoVar.BOOL Then

                                risultato &= "modbind" & Chr(13) & Chr(10)
                                risultato &= "R:B:+I:1:16:0006" & Chr(13) & Chr(10)
                                risultato &= Inizio & Chr(13) & Chr(10)

                                ' Must run before the @PARAM lines: it sets n, which is written as
                                ' NrOfBits.
                                risultato &= VarSucc_cnx(i, n, var)

                                risultato &= "@PARAM" & Chr(13) & Chr(10)
                                risultato &= "#Xx:BoardType,300" & Chr(13) & Chr(10)

                                risultato &= "#WA:SlaveNumber," & _
                                              Indirizzo & Chr(13) & Chr(10)

                                risultato &= "#WA:FirstInput," & _
                                             var.NumRegistro & Chr(13) & Chr(10)

                                risultato &= "#WA:NrOfBits," & _
                                         n & Chr(13) & Chr(10)

                            End If

                        Case 0

                            ' Register type 0 is the output counterpart of type 1. It adds a
                            ' RefreshTime line that the input board lacks.
                            If var.TipoDato = TipiDatoVar.BOOL Then
                                risultato &= "modboutd" & Chr(13) & Chr(10)
                                risultato &= "R:B:+O:1:16:0006" & Chr(13) & Chr(10)
                                risultato &= Inizio & Chr(13) & Chr(10)
                                risultato &= VarSucc_cnx(i, n, var)

                                risultato &= "@PARAM" & Chr(13) & Chr(10)
                                risultato &= "#Xx:BoardType,300" & Chr(13) & Chr(10)

                                risultato &= "#WA:SlaveNumber," & _
                                              Indirizzo & Chr(13) & Chr(10)

                                risultato &= "#WA:FirstOutput," & _
                                             var.NumRegistro & Chr(13) & Chr(10)

                                risultato &= "#WA:NrOfBits," & _
                                             n & Chr(13) & Chr(10)

                                risultato &= "#WA:RefreshTime," & _
                                             RefreshTime & Chr(13) & Chr(10)

                            End If

                        ' Register type 3 is read as input only: there is no direction test here.
                        Case 3
                            Select Case var.TipoDato
                                Case TipiDatoVar.INT, TipiDatoVar.UINT

                                    risultato &= "modbina" & Chr(13) & Chr(10)
                                    risultato &= "R:A:+I:1:16:0006" & Chr(13) & Chr(10)
                                    risultato &= Inizio & Chr(13) & Chr(10)

                                    risultato &= VarSucc_cnx(i, n, var)

                                    risultato &= "@PARAM" & Chr(13) & Chr(10)
                                    risultato &= "#Xx:BoardType,301" & Chr(13) & Chr(10)

                                    risultato &= "#WA:SlaveNumber," & _
                                                 Indirizzo & Chr(13) & Chr(10)

                                    risultato &= "#WA:FirstReg," & _
                                                  var.NumRegistro & Chr(13) & Chr(10)

                                    risultato &= "#WA:NrOfReg," & _
                                                  n & Chr(13) & Chr(10)

                                    risultato &= "#Wx:RefreshTime," & _
                                                  RefreshTime & Chr(13) & Chr(10)

                                    ' UINT is written as unsigned (0) and INT as signed (1).
                                    If var.TipoDato = TipiDatoVar.UINT Then
                                        risultato &= "#BA:Signed,0" & Chr(13) & Chr(10)
                                    Else
                                        risultato &= "#BA:Signed,1" & Chr(13) & Chr(10)
                                    End If


                                ' 32-bit values get their own function and board type. Word order
                                ' comes from the module's Inverted flag instead of a sign flag.
                                Case TipiDatoVar.REAL, TipiDatoVar.DINT

                                    risultato &= "modbinadw" & Chr(13) & Chr(10)
                                    risultato &= "R:A:+I:1:16:0006" & Chr(13) & Chr(10)
                                    risultato &= Inizio & Chr(13) & Chr(10)

                                    risultato &= VarSucc_cnx(i, n, var)

                                    risultato &= "@PARAM" & Chr(13) & Chr(10)
                                    risultato &= "#Xx:BoardType,303" & Chr(13) & Chr(10)

                                    risultato &= "#WA:SlaveNumber," & _
                                                  Indirizzo & Chr(13) & Chr(10)

                                    risultato &= "#WA:FirstReg," & _
                                                  var.NumRegistro & Chr(13) & Chr(10)

                                    risultato &= "#WA:NrOfReg," & _
                                                  n & Chr(13) & Chr(10)

                                    risultato &= "#Wx:RefreshTime," & _
                                                  RefreshTime & Chr(13) & Chr(10)

                                    If Me.Inverted Then
                                        risultato &= "#BA:Inverted,1" & Chr(13) & Chr(10)
                                    Else
                                        risultato &= "#BA:Inverted,0" & Chr(13) & Chr(10)
                                    End If

                            End Select

                        ' Register type 4 is split by direction into input and output functions.
                        ' Each is split again into 32-bit and 16-bit data.
                        Case 4
                            If var.IsInputIsaGraf Then
                                Select Case var.TipoDato
                                    Case TipiDatoVar.REAL, TipiDatoVar.DINT  'quad word
                                        risultato &= "modbindw" & Chr(13) & Chr(10)
                                        risultato &= "R:A:+I:1:16:0006" & Chr(13) & Chr(10)
                                        If var.Scaled Then
                                            risultato &= Inizio & "_Row" & Chr(13) & Chr(10)
                                        Else
                                            risultato &= Inizio & Chr(13) & Chr(10)
                                        End If

                                        risultato &= VarSucc_cnx(i, n, var)

                                        risultato &= "@PARAM" & Chr(13) & Chr(10)
                                        risultato &= "#Xx:BoardType,302" & Chr(13) & Chr(10)

                                        risultato &= "#WA:SlaveNumber," & _
                                                      Indirizzo & Chr(13) & Chr(10)

                                        risultato &= "#WA:FirstReg," & _
                                                      var.NumRegistro & Chr(13) & Chr(10)

                                        risultato &= "#WA:NrOfReg," & _
                                                      n & Chr(13) & Chr(10)

                                        risultato &= "#Wx:RefreshTime," & _
                                                      RefreshTime & Chr(13) & Chr(10)

                                        If Me.Inverted Then
                                            risultato &= "#BA:Inverted,1" & Chr(13) & Chr(10)
                                        Else
                                            risultato &= "#BA:Inverted,0" & Chr(13) & Chr(10)
                                        End If

                                    Case TipiDatoVar.INT, TipiDatoVar.UINT
                                        ' With the IIC protocol, 16-bit values use the i2c
                                        ' functions, # as the name line and board type 400.
                                        ' Otherwise they use the same function pattern as the
                                        ' other registers.
                                        If Protocollo = TipoProtocollo.IIC Then
                                            risultato &= "i2cwin" & Chr(13) & Chr(10)
                                        Else
                                            risultato &= "modbin" & Chr(13) & Chr(10)
                                        End If

                                        risultato &= "R:A:+I:1:16:0006" & Chr(13) & Chr(10)
                                        If Protocollo = TipoProtocollo.IIC Then
                                            risultato &= "#" & Chr(13) & Chr(10)
                                        Else
                                            If var.Scaled Then
                                                risultato &= Inizio & "_Row" & Chr(13) & Chr(10)
                                            Else
                                                risultato &= Inizio & Chr(13) & Chr(10)
                                            End If
                                        End If

                                        risultato &= VarSucc_cnx(i, n, var)

                                        risultato &= "@PARAM" & Chr(13) & Chr(10)
                                        If Protocollo = TipoProtocollo.IIC Then
                                            risultato &= "#Xx:BoardType,400" & Chr(13) & Chr(10)
                                        Else
                                            risultato &= "#Xx:BoardType,300" & Chr(13) & Chr(10)
                                        End If
                                        risultato &= "#WA:SlaveNumber," & _
                                                        Indirizzo & Chr(13) & Chr(10)

                                        risultato &= "#WA:FirstReg," & _
                                                      var.NumRegistro & Chr(13) & Chr(10)

                                        risultato &= "#WA:NrOfReg," & _
                                                      n & Chr(13) & Chr(10)

                                        risultato &= "#Wx:RefreshTime," & _
                                                      RefreshTime & Chr(13) & Chr(10)

                                        If var.TipoDato = TipiDatoVar.UINT Then
                                            risultato &= "#BA:Signed,0" & Chr(13) & Chr(10)
                                        Else
                                            risultato &= "#BA:Signed,1" & Chr(13) & Chr(10)
                                        End If

                                End Select

                            Else
                                Select Case var.TipoDato
                                    Case TipiDatoVar.REAL, TipiDatoVar.DINT  'quad word
                                        risultato &= "modboutdw" & Chr(13) & Chr(10)
                                        risultato &= "R:A:+O:1:16:0006" & Chr(13) & Chr(10)
                                        If var.Scaled Then
                                            risultato &= Inizio & "_Row" & Chr(13) & Chr(10)
                                        Else
                                            risultato &= Inizio & Chr(13) & Chr(10)
                                        End If
                                        risultato &= VarSucc_cnx(i, n, var)

                                        risultato &= "@PARAM" & Chr(13) & Chr(10)
                                        risultato &= "#Xx:BoardType,302" & Chr(13) & Chr(10)

                                        risultato &= "#WA:SlaveNumber," & _
                                                      Indirizzo & Chr(13) & Chr(10)

                                        risultato &= "#WA:FirstReg," & _
                                                      var.NumRegistro & Chr(13) & Chr(10)

                                        risultato &= "#WA:NrOfReg," & _
                                                      n & Chr(13) & Chr(10)

                                        risultato &= "#WA:RefreshTime," & _
                                                     RefreshTime & Chr(13) & Chr(10)

                                        If Me.Inverted Then
                                            risultato &= "#BA:Inverted,1" & Chr(13) & Chr(10)
                                        Else
                                            risultato &= "#BA:Inverted,0" & Chr(13) & Chr(10)
                                        End If

                                    Case TipiDatoVar.INT, TipiDatoVar.UINT
                                        If Protocollo = TipoProtocollo.IIC Then
                                            risultato &= "i2cwout" & Chr(13) & Chr(10)
                                        Else
                                            risultato &= "modbout" & Chr(13) & Chr(10)
                                        End If
                                        risultato &= "R:A:+O:1:16:0006" & Chr(13) & Chr(10)
                                        If Protocollo = TipoProtocollo.IIC Then
                                            risultato &= "#" & Chr(13) & Chr(10)
                                        Else
                                            If var.Scaled Then
                                                risultato &= Inizio & "_Row" & Chr(13) & Chr(10)
                                            Else
                                                risultato &= Inizio & Chr(13) & Chr(10)
                                            End If
                                        End If

                                        risultato &= VarSucc_cnx(i, n, var)

                                        risultato &= "@PARAM" & Chr(13) & Chr(10)
                                        If Protocollo = TipoProtocollo.IIC Then
                                            risultato &= "#Xx:BoardType,400" & Chr(13) & Chr(10)
                                        Else
                                            risultato &= "#Xx:BoardType,300" & Chr(13) & Chr(10)
                                        End If

                                        risultato &= "#WA:SlaveNumber," & _
                                                     Indirizzo & Chr(13) & Chr(10)

                                        risultato &= "#WA:FirstReg," & _
                                                      var.NumRegistro & Chr(13) & Chr(10)

                                        risultato &= "#WA:NrOfReg," & _
                                                      n & Chr(13) & Chr(10)

                                        risultato &= "#WA:RefreshTime," & _
                                                      RefreshTime & Chr(13) & Chr(10)

                                        If var.TipoDato = TipiDatoVar.UINT Then
                                            risultato &= "#BA:Signed,0" & Chr(13) & Chr(10)
                                        Else
                                            risultato &= "#BA:Signed,1" & Chr(13) & Chr(10)
                                        End If
                                End Select

                            End If

                    End Select
                    ' Closes every section, including the ones where no case matched.
                    risultato &= "@ENDBRD" & Chr(13) & Chr(10)
                End If
            Next
            ' Standard order is restored only after all sections are written, because VarSucc_cnx
            ' reads Variables by index.
            Variables.SortStd()
            Return risultato
        End Function

        ''' <summary>
        ''' Crea il file INI usato da OPC
        ''' </summary>
        Public Function OPCINI(ByRef i As Integer) As String

            Dim variabile As Variable

            ' The function name is the accumulator: every entry is appended to it and it is
            ' returned as is.
            OPCINI = String.Empty

            ' Variable entries are written in SortDefault order.
            Variables.SortDefault()

            For Each variabile In Variables
                OPCINI &= variabile.OPCINI(i)

            Next

            ' Order is restored before the bits, because the Bits collection is written in its own
            ' order after all variables.
            Variables.SortStd()

            ' Bit variables follow all register variables, with the same i passed to each.
            For Each variabileBit As VariableBit In Bits
                OPCINI &= variabileBit.OPCINI(i)
            Next

        End Function


        ''' <summary>
        ''' Restituisce le istruzioni per assemblare il file
        ''' </summary>
        ''' <param name="str">Stringa da riempire</param>
        ''' <param name="blockNum">Numero del blocco raggruppato</param>
        Public Sub PLCINI(ByRef str As String, ByRef blockNum As Integer)
            ' Appends one BlockBase, BlockLength and BlockSamplingRate group to str for each run
            ' of PLC.INI variables that fits in one block. blockNum numbers the groups and comes
            ' back as the next free number, so several modules can append to the same str.
            Dim i, j, countL, countR, curLen As Integer
            Dim var, v As ZNET.Variabili.Variable

            ' Leaves str and blockNum untouched.
            If Variables.Count = 0 Then
                'Nessuna variabile, niente istruzioni PLCINI
                Exit Sub
            End If

            ' Sorts for block grouping. The inner scan stops at the first change of register or
            ' data type.
            Variables.SortPLCINI()

            For i = 0 To Variables.Count - 1
                var = Variables.Item(i)
                ' Variables without IsPlcINI never start a block. If they lie inside a run, they
                ' are passed over.
                If var.IsPlcINI Then
                    ' Each block starts with a blank line and its base address: Z, then the module
                    ' address, then the variable's address code.
                    str &= vbNewLine & "BlockBase" & (blockNum) & "=Z" & _
                                        Me.Indirizzo & var.TipoIndirizzoToPLCINI & vbNewLine


                    ' A lone variable gives a block as long as its own register count.
                    countR = var.NumeroRegistri
                    ' Register types 0 and 1 are bit registers and are sized in bits.
                    Dim bitVal As Boolean = (var.TipoRegistro = 0) Or _
                                            (var.TipoRegistro = 1)

                    ' One register holds 16 bits, so a bit block may span 16 times as many units
                    ' as a word block.
                    If bitVal = True Then 'bit
                        curLen = Me.BloccoMax * 16
                    Else 'word
                        curLen = Me.BloccoMax
                    End If
                    ' Extends the block with following variables of the same register and data
                    ' type while their end still fits within curLen from the block start.
                    For j = (i + 1) To Variables.Count - 1
                        v = Variables.Item(j)
                        If (v.TipoRegistro <> var.TipoRegistro) OrElse (v.TipoDato <> var.TipoDato) Then
                            'novit
                            Exit For
                        End If

                        If v.IsPlcINI Then
                            ' Span from the block start to the end of v. For example, words at 40
                            ' (2 registers) and 45 (2 registers) give 5 + 2 = 7. With BloccoMax 10
                            ' this fits, and a third variable at 50 (12) starts a new block.
                            countL = (v.NumRegistro - var.NumRegistro) + v.NumeroRegistri

                            If (countL <= curLen) Then

                                countR = countL
                                ' Moves the outer index to v so it is not used again as the start
                                ' of a block.
                                i = j

                            Else
                                'Nuovo blocco
                                i = j - 1

                                ' i was set to the variable before v, so the outer loop's Next
                                ' makes v the start of the next block.
                                Exit For
                            End If
                        End If

                    Next

                    ' Word lengths are doubled, two bytes per 16-bit register. Bit blocks keep
                    ' their count. The 7-register example becomes 14.
                    If bitVal = False Then countR = countR * 2

                    ' Length of the block just measured, followed by the module's ScanRate as its
                    ' sampling rate.
                    str &= "BlockLength" & (blockNum) & _
                       "=" & countR & vbNewLine
                    str &= "BlockSamplingRate" & (blockNum) & _
                       "=" & ScanRate & vbNewLine

                    ' The counter is shared through ByRef, so the next block, in this module or
                    ' the next, gets the following number.
                    blockNum += 1
                End If
            Next
            ' Restores standard order only when there were variables. The empty case returned
            ' before sorting.
            Variables.SortStd()
        End Sub
#End Region

    End Class

End Namespace
