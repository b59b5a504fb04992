' Builds CODESYS device descriptions for this module's variables and bit variables, either as one
' Modbus parent module with child modules or as a flat list of I2C modules. The input, output,
' diagnostic and node-ID counters are passed ByRef so that successive calls for several modules
' keep allocating from where the last one stopped. Both builders sort Variables, turn each run of
' consecutive registers into one module through addCodesysChannels, and then call SortStd to
' restore the list order. Bit variables are then grouped per parent variable into 16-bit modules
' by addCodesysBitChannels. Both helpers advance the caller's loop index past whatever they
' consumed.
Imports ZNET.Variabili

Namespace Moduli
Partial Public MustInherit Class Modulo

#Region "Codesys_Modbus"
    ''' <summary>
    ''' Returns Nothing when the module has no variables or when no child module is produced. On any
    ''' other call it consumes one node ID and 4 diagnostic bytes for the parent. Each child takes 8
    ''' diagnostic bytes, 4 when it is created and 4 after it is added. For example, with byteDiag =
    ''' 0 the parent gets 0, the first child gets 4, and the next child gets 12.
    ''' </summary>
    Public Function CodesysModuleModbus(ByRef byteIn As Integer, ByRef byteOut As Integer, ByRef byteDiag As Integer, ByRef nodeID As Integer) As Codesys._MODULE
        Dim cont As Integer
        Dim start As Integer
        Dim varBit As VariableBit
        Dim var As Variable
        ' This early exit happens before any counter is touched, so the caller's byteIn, byteOut,
        ' byteDiag and nodeID come back unchanged.
        If Me.Variables.Count = 0 Then Return Nothing

        CodesysModuleModbus = New Codesys._MODULE
        With CodesysModuleModbus
            ._SECTION_NAME = "ModBus_ComboFree"
            ._INDEX_IN_PARENT = "1"
            ._MODULE_NAME = Me.NomeTipo
            ' Only the parent consumes a node ID; child modules take their NODE_ID from the local
            ' numModules count instead.
            ._NODE_ID = nodeID : nodeID += 1 'START A 1 e incrementa
            ._IECIN = byteIn
            ._IECOUT = byteOut
            ._IECDIAG = byteDiag : byteDiag += 4

            ' The parent's only parameter is the module address.
            .Parameters.Add(Me.Indirizzo.ToString)

            'INIZIALIZZA VARIABILI
            Dim numModules As Integer = 0
            cont = 0
            '==========
            'SCRITTURA
            '==========
            Me.Variables.Sort()
            ' start is passed ByRef to addCodesysChannels, which leaves it on the last variable it
            ' grouped, so the For's Next resumes after the whole run. Grouping only merges
            ' neighbours in the list, which is why the Sort call comes first.
            For start = 0 To Me.Variables.Count - 1
                var = Me.Variables(start)
                ' Only variables flagged for PLC-INI and carrying a name open a new module;
                ' unnamed ones can still be absorbed into a neighbour's run.
                If var.IsPlcINI AndAlso Not String.IsNullOrEmpty(var.Nome) Then
                    ' Register type 4 becomes an input or an output depending on IsInputIsaGraf,
                    ' while type 3 is always an input. Any other register type produces no module.
                    Select Case var.TipoRegistro
                        Case 4 ' AI o AO 2 pos
                            Dim mod2POS As New Codesys._MODULE
                            With mod2POS
                                ' INDEX_IN_PARENT is 1-based, while NODE_ID uses the same counter
                                ' 0-based.
                                ._INDEX_IN_PARENT = (numModules + 1).ToString
                                ._NODE_ID = numModules
                                ._IECIN = byteIn
                                ._IECOUT = byteOut
                                ._IECDIAG = byteDiag : byteDiag += 4
                                cont = 0  'NumIniziale
                                If var.IsInputIsaGraf Then
                                    ._SECTION_NAME = "ModBus_ComboFree_AI"
                                    Select Case var.TipoDato
                                        ' Float and Long use the double-register parameter set.
                                        ' The parameter order is mode, offset, base address,
                                        ' blocks, inverted and signed. Blocks (index 3) starts at
                                        ' "1" and is overwritten later with the channel count. Any
                                        ' data type not listed here gets no name suffix and no
                                        ' parameters, but channels are still built.
                                        Case TipiDatoVar.Float, TipiDatoVar.Long
                                            ._MODULE_NAME &= "Double Analog Inputs"
                                            .Parameters.Add("1 HREG Double")
                                            .Parameters.Add("0") 'Offset
                                            .Parameters.Add(var.NumRegistro.ToString) 'base address
                                            .Parameters.Add("1") 'blocks
                                            If Me.Inverted Then .Parameters.Add("Yes") Else .Parameters.Add("No") 'inverted
                                            .Parameters.Add("No") 'SIGNED INFERITO DAL TIPO
                                        Case TipiDatoVar.Unsigned,
                                        TipiDatoVar.Signed
                                            ._MODULE_NAME &= "Analog Inputs"
                                            .Parameters.Add("0 HREG")
                                            .Parameters.Add("0")
                                            .Parameters.Add(var.NumRegistro.ToString)
                                            .Parameters.Add("1")
                                            If Me.Inverted Then .Parameters.Add("Yes") Else .Parameters.Add("No")
                                            ' The signed flag is the only difference between the
                                            ' Signed and Unsigned parameter sets.
                                            If var.TipoDato = TipiDatoVar.Signed Then
                                                .Parameters.Add("Yes")
                                            Else
                                                .Parameters.Add("No")
                                            End If
                                    End Select
                                Else
                                    ._SECTION_NAME = "ModBus_ComboFree_AO"
                                    Select Case var.TipoDato
                                        Case TipiDatoVar.Float, TipiDatoVar.Long
                                            ._MODULE_NAME &= "Double Analog Outputs"
                                            ' Outputs add a seventh parameter, totalize, after the
                                            ' same six parameters the inputs use.
                                            .Parameters.Add("1 HREG Fun16")
                                            .Parameters.Add("0") 'Offset
                                            .Parameters.Add(var.NumRegistro.ToString) 'base address
                                            .Parameters.Add("1") 'blocks
                                            If Me.Inverted Then .Parameters.Add("Yes") Else .Parameters.Add("No") 'inverted
                                            .Parameters.Add("No") 'signed
                                            .Parameters.Add("0") 'totalize
                                        Case TipiDatoVar.Unsigned,
                                        TipiDatoVar.Signed
                                            ._MODULE_NAME &= "Analog Outputs"
                                            .Parameters.Add("0 HREG Fun6")
                                            .Parameters.Add("0") 'Offset
                                            .Parameters.Add(var.NumRegistro.ToString) 'base address
                                            .Parameters.Add("1") 'blocks
                                            If Me.Inverted Then .Parameters.Add("Yes") Else .Parameters.Add("No") 'inverted
                                            If var.TipoDato = TipiDatoVar.Signed Then
                                                .Parameters.Add("Yes")
                                            Else
                                                .Parameters.Add("No")
                                            End If
                                            .Parameters.Add("0") 'totalize
                                    End Select
                                End If
                            End With
                            ' Channels must be built before the module is added. This call also
                            ' advances byteIn or byteOut by 4 per channel and moves start to the
                            ' end of the run.
                            addCodesysChannels(byteIn, byteOut, byteDiag, mod2POS, start)
                            .Modules.Add(mod2POS)
                            numModules += 1
                            ' This is the second 4-byte diagnostic reservation for this child; the
                            ' first one was made when the module was created.
                            byteDiag += 4
                        ' Type 3 always maps to the analog input section with IREG parameter sets,
                        ' whatever the variable's direction flag says.
                        Case 3 'AI o AO 1 POS
                            Dim mod1POS As New Codesys._MODULE
                            With mod1POS
                                ._INDEX_IN_PARENT = (numModules + 1).ToString
                                ._NODE_ID = numModules
                                ._IECIN = byteIn
                                ._IECOUT = byteOut
                                ._IECDIAG = byteDiag : byteDiag += 4
                                cont = 0  'NumIniziale
                                ._SECTION_NAME = "ModBus_ComboFree_AI"
                                Select Case var.TipoDato
                                    Case TipiDatoVar.Float, TipiDatoVar.Long
                                        ._MODULE_NAME &= "Double Analog Inputs"
                                        .Parameters.Add("3 IREG Double")
                                        .Parameters.Add("0") 'Offset
                                        .Parameters.Add(var.NumRegistro.ToString) 'base address
                                        .Parameters.Add("1") 'blocks
                                        If Me.Inverted Then .Parameters.Add("Yes") Else .Parameters.Add("No") 'inverted
                                        .Parameters.Add("No") 'SIGNED INFERITO DAL TIPO
                                    Case TipiDatoVar.Unsigned,
                                    TipiDatoVar.Signed
                                        ._MODULE_NAME &= "Analog Inputs"
                                        .Parameters.Add("2 IREG")
                                        .Parameters.Add("0")
                                        .Parameters.Add(var.NumRegistro.ToString)
                                        .Parameters.Add("1")
                                        If Me.Inverted Then .Parameters.Add("Yes") Else .Parameters.Add("No")
                                        If var.TipoDato = TipiDatoVar.Signed Then
                                            .Parameters.Add("Yes")
                                        Else
                                            .Parameters.Add("No")
                                        End If
                                End Select
                            End With
                            addCodesysChannels(byteIn, byteOut, byteDiag, mod1POS, start)
                            .Modules.Add(mod1POS)
                            numModules += 1
                            byteDiag += 4
                    End Select
                End If
            Next
            ' Returns Variables to its standard order after the register-ordered pass above.
            Me.Variables.SortStd() 'riordina come prima

            'Module==================================================================
            Dim modAIO As Codesys._MODULE
            ' Each bit flagged for CODESYS starts a module that covers every following bit of the
            ' same parent variable. addCodesysBitChannels consumes those bits and advances start
            ' accordingly.
            For start = 0 To Me.Bits.Count - 1
                varBit = Me.Bits(start)
                If varBit.IsCodesys Then
                    modAIO = New Codesys._MODULE
                    With modAIO
                        ._INDEX_IN_PARENT = (numModules + 1).ToString
                        ._NODE_ID = numModules
                        ._IECIN = byteIn
                        ._IECOUT = byteOut
                        ._IECDIAG = byteDiag : byteDiag += 4
                        cont = 0  'NumIniziale
                        If varBit.Variabile.IsInputIsaGraf Then
                            ._SECTION_NAME = "ModBus_ComboFree_AI"
                            ._MODULE_NAME &= "Digital Inputs"
                            ' Digital modules read a single holding register with blocks fixed at
                            ' "1". Their inverted and signed flags are always "No", because the
                            ' bit helper never rewrites the parameters.
                            .Parameters.Add("0 HREG")
                            .Parameters.Add("0")
                            .Parameters.Add(varBit.Variabile.NumRegistro.ToString)
                            .Parameters.Add("1")
                            .Parameters.Add("No")
                            .Parameters.Add("No")
                        Else
                            ._SECTION_NAME = "ModBus_ComboFree_AO"
                            ._MODULE_NAME &= "Digital Outputs"
                            .Parameters.Add("0 HREG Fun6")
                            .Parameters.Add("0")
                            .Parameters.Add(varBit.Variabile.NumRegistro.ToString)
                            .Parameters.Add("1")
                            .Parameters.Add("No")
                            .Parameters.Add("No")
                            .Parameters.Add("0")
                        End If
                    End With
                    addCodesysBitChannels(byteIn, byteOut, byteDiag, modAIO, start)
                    ' The bit helper leaves start on the first bit of the next variable, or on
                    ' Count. Stepping back one lets the For's Next land on that bit. For example,
                    ' if bits 0 to 3 share a variable, the helper returns 4, this line makes it 3,
                    ' and Next moves to 4.
                    start -= 1
                    ' The bit helper writes channel addresses without moving the byte counters, so
                    ' the 4 bytes are reserved here. For example, byteIn 8 gives the channels
                    ' ADDRESS 4, and the next module then starts at byteIn 12.
                    If varBit.Variabile.IsInputIsaGraf Then
                        byteIn += 4
                    Else
                        byteOut += 4
                    End If
                    .Modules.Add(modAIO)

                    numModules += 1
                    byteDiag += 4
                End If
            Next

            ' The parent is only returned when at least one analog or digital child was created.
            If .Modules.Count = 0 Then Return Nothing

        End With
    End Function
#End Region

#Region "Codesys_IIC"
    ''' <summary>
    ''' Builds one top-level module per register run or per bit group, with no parent. Each module
    ''' takes its own node ID and 8 diagnostic bytes. Only register type 4 with Unsigned or Signed
    ''' data gets a name suffix and parameters. The first parameter is the module address, not a
    ''' register.
    ''' </summary>
    Public Function CodesysModuleI2C(ByRef byteIn As Integer, ByRef byteOut As Integer, ByRef byteDiag As Integer, ByRef nodeID As Integer) As List(Of Codesys._MODULE)
        Dim cont As Integer
        Dim byteLocal As Integer
        Dim start As Integer
        Dim varBit As VariableBit
        Dim var As Variable

        CodesysModuleI2C = New List(Of Codesys._MODULE)
        With CodesysModuleI2C

            ' This initial instance is replaced for every matching variable, so it is never added
            ' to the list itself.
            Dim module4POS As New Codesys._MODULE
            byteLocal = 0
            cont = 0 'Numero della variabile che sta gestendo

            '========
            ' READ
            '========
            Me.Variables.Sort()
            For start = 0 To Me.Variables.Count - 1
                var = Me.Variables.Item(start)
                If var.IsPlcINI AndAlso Not String.IsNullOrEmpty(var.Nome) Then
                    Select Case var.TipoRegistro
                        Case 4
                            module4POS = New Codesys._MODULE 'questi moduli possono avere uno o due canali a seconda del tipo
                            With module4POS
                                ' cont numbers modules 1-based in the name NomeTipo_n, and the
                                ' numbering continues through the bit loop below.
                                cont += 1
                                ._MODULE_NAME = Me.NomeTipo & "_" & cont & " - "
                                ._INDEX_IN_PARENT = "1"
                                ._NODE_ID = nodeID : nodeID += 1
                                ._IECIN = byteIn
                                ._IECOUT = byteOut
                                ._IECDIAG = byteDiag : byteDiag += 8
                                byteLocal = 0 'NumIniziale
                                If var.IsInputIsaGraf Then
                                    ._SECTION_NAME = "I2C_AnaIn" 'Input analogico
                                    Select Case var.TipoDato
                                        Case TipiDatoVar.Unsigned, TipiDatoVar.Signed
                                            ._MODULE_NAME &= "Analog Inputs"
                                            ' Parameter order is address, mode, register, blocks
                                            ' and signed. Blocks sits at index 3 with "1" and is
                                            ' overwritten by addCodesysChannels with the final
                                            ' channel count.
                                            .Parameters.Add(Indirizzo.ToString)
                                            .Parameters.Add("0 REG")
                                            .Parameters.Add(var.NumRegistro.ToString)
                                            .Parameters.Add("1")
                                            If var.TipoDato = TipiDatoVar.Signed Then
                                                .Parameters.Add("Yes")
                                            Else
                                                .Parameters.Add("No")
                                            End If
                                    End Select
                                Else
                                    ._SECTION_NAME = "I2C_AnaOut" 'Output analogico
                                    Select Case var.TipoDato
                                        Case TipiDatoVar.Unsigned, TipiDatoVar.Signed
                                            ._MODULE_NAME &= "Analog Outputs"
                                            .Parameters.Add(Indirizzo.ToString)
                                            .Parameters.Add("0 REG")
                                            .Parameters.Add(var.NumRegistro.ToString)
                                            .Parameters.Add("1")
                                            If var.TipoDato = TipiDatoVar.Signed Then
                                                .Parameters.Add("Yes")
                                            Else
                                                .Parameters.Add("No")
                                            End If
                                            ' Outputs append one more parameter after the signed
                                            ' flag.
                                            .Parameters.Add("0")
                                    End Select
                                End If
                                ' Advances start past the grouped run and moves byteIn or byteOut
                                ' by 4 bytes per channel kept.
                                addCodesysChannels(byteIn, byteOut, byteDiag, module4POS, start)
                                CodesysModuleI2C.Add(module4POS)
                            End With
                    End Select
                End If
            Next
            ' Restores the standard variable order before the bit pass.
            Me.Variables.SortStd() 'riordina come prima

            'Module==================================================================
            Dim modAIO As Codesys._MODULE
            For start = 0 To Me.Bits.Count - 1
                varBit = Me.Bits.Item(start)
                If varBit.IsCodesys Then
                    modAIO = New Codesys._MODULE
                    With modAIO
                        cont += 1
                        ._MODULE_NAME = Me.NomeTipo & "_" & cont & " - "
                        ._INDEX_IN_PARENT = "1"
                        ._NODE_ID = nodeID : nodeID += 1
                        ._IECIN = byteIn
                        ._IECOUT = byteOut
                        ._IECDIAG = byteDiag : byteDiag += 8
                        byteLocal = 0 'NumIniziale
                        If varBit.Variabile.IsInputIsaGraf Then
                            ._SECTION_NAME = "I2C_AnaIn" 'Input analogico
                            ._MODULE_NAME &= "Digital Inputs"
                            .Parameters.Add(Indirizzo.ToString) 'OCCHIO: Qui c' l'indirizzo del modulo non del registro
                            .Parameters.Add("0 REG")
                            .Parameters.Add(varBit.Variabile.NumRegistro.ToString)
                            .Parameters.Add("1")
                            .Parameters.Add("No")
                        Else
                            ._SECTION_NAME = "I2C_AnaOut" 'Output analogico
                            ._MODULE_NAME &= "Digital Outputs"
                            .Parameters.Add(Indirizzo.ToString)
                            .Parameters.Add("0 REG")
                            .Parameters.Add(varBit.Variabile.NumRegistro.ToString)
                            .Parameters.Add("1")
                            .Parameters.Add("No")
                            .Parameters.Add("0")
                        End If
                    End With
                    addCodesysBitChannels(byteIn, byteOut, byteDiag, modAIO, start)
                    ' Compensates for the bit helper leaving the index on the next variable's
                    ' first bit, as in the Modbus builder.
                    start -= 1
                    ' The bit channels do not move the counters, so 4 bytes are reserved here for
                    ' this module's register.
                    If varBit.Variabile.IsInputIsaGraf Then
                        byteIn += 4
                    Else
                        byteOut += 4
                    End If
                    CodesysModuleI2C.Add(modAIO)
                End If
            Next
        End With
    End Function
#End Region

#Region "Codesys_Common"
    ''' <summary>
    ''' Starting at variable i, adds one 4-byte D channel per variable as long as the next list
    ''' entry has the same register type, data type and direction, and sits exactly at the next
    ''' register. The step a is 1 for 16-bit data and 2 for Float or Long, and grouping stops once
    ''' numVar*a reaches 16. That allows up to 16 word channels, or 8 channels for 32-bit data. For
    ''' example, Float registers 100, 102 and 104 make three channels.
    ''' </summary>
    Private Sub addCodesysChannels(ByRef byteIn As Integer, ByRef byteOut As Integer, ByRef byteDiag As Integer, ByVal m As Codesys._MODULE, ByRef i As Integer)
        Dim numVar As Integer = 1
        Dim a As Integer
        Dim j As Integer
        ' v stays fixed as the run's reference, while firstVar walks forward through the
        ' candidates.
        Dim v As Variable = Me.Variables(i)
        Dim firstVar As Variable = v
        Dim max As Integer
        a = 1
        max = 16 'in caso di node ID ? 15 o 16
        If v.TipoDato = TipiDatoVar.Float OrElse v.TipoDato = TipiDatoVar.Long Then a = 2

        Do
            Dim c As New Codesys._CHANNEL
            With c
                ._INDEX_IN_PARENT = numVar.ToString
                ' Channels for unnamed or non-PLC-INI variables get an empty comment. Empty
                ' comments mark the channels that the trailing trim below may remove.
                If firstVar.IsPlcINI AndAlso Not String.IsNullOrEmpty(firstVar.Nome) Then
                    ._COMMENT = firstVar.Nome
                Else
                    ._COMMENT = String.Empty
                End If

                If firstVar.IsInputIsaGraf Then
                    Select Case firstVar.TipoDato
                        ' Long is mapped to the DInt sections together with the 16-bit types, and
                        ' only Float uses the Real sections.
                        Case TipiDatoVar.Unsigned, TipiDatoVar.Signed, _
                             TipiDatoVar.Long
                            ._SECTION_NAME = "DIntInput"
                        Case TipiDatoVar.Float
                            ._SECTION_NAME = "Realinput"
                    End Select
                    ._CHANNEL_MODE = Codesys.CHANNEL_MODE.I
                    .CHANNEL_TYPE = Codesys.CHANNEL_TYPE.D
                    ' ADDRESS is counted in 4-byte units. For example, byteIn 12 gives ADDRESS 3
                    ' and leaves byteIn at 16 for the next channel.
                    .ADDRESS = byteIn \ 4
                    byteIn += 4
                Else
                    Select Case firstVar.TipoDato
                        Case TipiDatoVar.Unsigned, TipiDatoVar.Signed, _
                             TipiDatoVar.Long
                            ._SECTION_NAME = "DIntOutput"
                        Case TipiDatoVar.Float
                            ._SECTION_NAME = "Realoutput"
                    End Select
                    ._CHANNEL_MODE = Codesys.CHANNEL_MODE.Q
                    .CHANNEL_TYPE = Codesys.CHANNEL_TYPE.D
                    .ADDRESS = byteOut \ 4
                    byteOut += 4
                End If
            End With
            m.Channels.Add(c)
            i += 1

            ' When the list runs out, i is left at Count, which also ends the caller's For loop.
            If i > Me.Variables.Count - 1 Then Exit Do 'Esce se no ci sono pi variabili disponibili nel modulo

            firstVar = Me.Variables(i)
            With firstVar
                ' The address check scales numVar by a, so after two Float channels starting at
                ' register 100 the next one must be at 104. The max test is evaluated before
                ' numVar is incremented.
                If .TipoRegistro = v.TipoRegistro AndAlso _
                   .TipoDato = v.TipoDato AndAlso _
                   .IsInputIsaGraf = v.IsInputIsaGraf AndAlso _
                   .NumRegistro = v.NumRegistro + (numVar * a) AndAlso _
                   numVar * a < max Then
                    numVar += 1
                Else
                    'Arretra di uno e esce
                    i -= 1
                    Exit Do
                End If
            End With
        Loop While 1 = 1


        Dim numdelete As Integer = 0
        ' Removes trailing channels with empty comments, stops at the first named one, and never
        ' removes channel 0. The loop index is not moved back, so the trimmed variables are
        ' skipped rather than revisited.
        For j = (m.Channels.Count - 1) To 1 Step -1
            If String.IsNullOrEmpty(m.Channels(j)._COMMENT) Then
                numdelete += 1
                m.Channels.RemoveAt(j)
            Else
                Exit For
            End If
        Next
        ' Makes the removals visible in two places: the blocks parameter is set to the remaining
        ' count, and 4 bytes per removed channel are given back. For example, 5 channels with the
        ' last 2 unnamed become blocks "3", and byteIn or byteOut drops by 8.
        numVar -= numdelete
        If m.Parameters.Count > 3 Then m.Parameters.Item(3) = numVar.ToString
        If v.IsInputIsaGraf Then
            byteIn -= (4 * numdelete)
        Else
            byteOut -= (4 * numdelete)
        End If
    End Sub

    ''' <summary>
    ''' Always creates 16 X channels that share one ADDRESS at half the current byte counter,
    ''' numbered by bit 0 to 15. It then labels the channel indexed by each consecutive bit entry of
    ''' the same parent variable. Each labelled Bit must therefore lie in 0 to 15. Byte counters are
    ''' left to the caller, and i ends on the first bit of another variable or on Count.
    ''' </summary>
    Private Sub addCodesysBitChannels(ByRef byteIn As Integer, ByRef byteOut As Integer, ByRef byteDiag As Integer, ByVal m As Codesys._MODULE, ByRef i As Integer)
        Dim varBit As VariableBit = Me.Bits.Item(i)
        Dim firstVarBit As VariableBit = varBit
        Dim j As Integer
        Dim max As Integer
        max = 16 'in caso di node ID ? 15 o 16
        For j = 0 To max - 1
            Dim c As New Codesys._CHANNEL
            With c
                ._INDEX_IN_PARENT = (j + 1).ToString
                ._COMMENT = String.Empty
                .BIT = j

                .CHANNEL_TYPE = Codesys.CHANNEL_TYPE.X
                ' Direction and address come from the first bit's parent variable and apply to all
                ' 16 channels.
                If varBit.Variabile.IsInputIsaGraf Then
                    ._SECTION_NAME = "BitInput"
                    ._CHANNEL_MODE = Codesys.CHANNEL_MODE.I
                    .ADDRESS = byteIn \ 2
                Else
                    ._SECTION_NAME = "BitOutput"
                    ._CHANNEL_MODE = Codesys.CHANNEL_MODE.Q
                    .ADDRESS = byteOut \ 2
                End If
                m.Channels.Add(c)
            End With
        Next

        Do
            If firstVarBit.IsCodesys Then
                m.Channels.Item(firstVarBit.Bit)._COMMENT = firstVarBit.Nome
            End If

            i += 1
            If i > Me.Bits.Count - 1 Then Exit Do 'Esce se no ci sono pi variabili disponibili nel modulo
            firstVarBit = Me.Bits.Item(i)
            ' The comparison is by reference, so only entries pointing at the very same Variable
            ' object stay in this group.
            If firstVarBit.Variabile IsNot varBit.Variabile Then
                Exit Do
            End If
        Loop While 1 = 1
        Dim numdelete As Integer = 0
        ' Trims trailing unlabelled bit channels down to the highest labelled one, always keeping
        ' channel 0. Nothing is returned, and the module's parameters are not changed.
        For j = (m.Channels.Count - 1) To 1 Step -1
            If String.IsNullOrEmpty(m.Channels.Item(j)._COMMENT) Then
                numdelete += 1
                m.Channels.RemoveAt(j)
            Else
                Exit For
            End If
        Next

    End Sub

#End Region
End Class
End Namespace
