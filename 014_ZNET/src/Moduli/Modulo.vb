Imports ZNET.Variabili
Imports Landador.Testi
Imports C1.C1Zip

Namespace Moduli
''' <summary>
''' Base for every I/O module. It holds the register table, the word variables and the bit
''' variables, saves and loads them in an INI section, and builds the driver, connection, OPC,
''' PLCINI and CODESYS text from them. Several generators re-sort Variables for their own grouping
''' and call SortStd before returning, so callers find the list back in its usual order.
''' </summary>
Public MustInherit Class Modulo

#Region " membri "
    Public Const EEPROM_OFFSET As Integer = 64    ' in registri

    ''' <summary>
    ''' Key names inside the module's INI section. Renaming one means files written before no longer
    ''' match that key.
    ''' </summary>
    Private Const chNumeroVariabiliBit As String = "NumeroVariabiliBit"
    Private Const chVariabileBit As String = "VariabileBit"
    Private Const chBloccoMax As String = "BloccoMax"
    Private Const chInverted As String = "Inverted"
    Private Const chRefreshTime As String = "RefreshTime"
    Private Const chVal As String = "Val"

    ''' <summary>
    ''' Modulo che lo ha generato
    ''' </summary>
    Friend mParent As Moduli

    ''' <summary>
    ''' form associato
    ''' </summary>
    Public RefForm As System.Windows.Forms.Form

    ''' <summary>
    ''' Variabili contenute nel modulo
    ''' </summary>
    Public Variables As New Variables
    ''' <summary>
    ''' Variabili (BIT) nel modulo
    ''' </summary>
    Public Bits As New VariablesBit

    ''' <summary>
    ''' TWS
    ''' </summary>
    Private mTWS As TWS

    ''' <summary>
    ''' Nome tipo
    ''' </summary>
    Private mNomeTipo As String

    ''' <summary>
    ''' Scan-rate in ms
    ''' </summary>
    Private mScanRate As Integer = Config.Costante.TWS.ScanRate

    ''' <summary>
    ''' Tipo
    ''' </summary>
    Private mTipo As Integer

    ''' <summary>
    ''' Versione
    ''' </summary>
    Private mVersione As Integer

    ''' <summary>
    ''' Dimensione massima del blocco
    ''' </summary>
    Private mBloccoMax As Integer

    ''' <summary>
    ''' Registri del modulo
    ''' </summary>
    Private mRegistri As New Registri

    ''' <summary>
    ''' Bit invertiti
    ''' </summary>
    Private mInverted As Boolean

    ''' <summary>
    ''' Indirizzo del modulo
    ''' </summary>
    Private mIndirizzo As Integer = 1

    ''' <summary>
    ''' Occupazione: numero caratteri
    ''' (Utilizzata per calcolare la % di occupazione)
    ''' </summary>
    Private mCaratteri As Integer

    ''' <summary>
    ''' Occupazione: numero blocchi
    ''' (Utilizzata per calcolare la % di occupazione)
    ''' </summary>
    Private mBlocchi As Integer

    ''' <summary>
    ''' Occupazione: tempo in ms
    ''' (Utilizzata per calcolare la % di occupazione)
    ''' </summary>
    Private mMillisecondi As Double

    ''' <summary>
    ''' Percentuale di occupazione
    ''' </summary>
    Private mPerc As Double


    ''' <summary>
    ''' refreshTime (ms)
    ''' </summary>
    Private mRefreshTime As Integer

    ''' <summary>
    ''' Protocollo utilizzato dal modulo
    ''' </summary>
    Protected mProtocollo As TipoProtocollo = TipoProtocollo.Modbus

    ''' <summary>
    ''' Filled on the first read of ImpostazioniModulo and kept from then on. Changing Tipo or
    ''' Versione later does not refresh it.
    ''' </summary>
    Private mImpostazioniModulo As ImpostazioniModulo = Nothing
#End Region


#Region " metodi "
    Public MustOverride Function ParametriStampa() As ArrayList


    ''' <summary>
    ''' Copies register values, timing and variable settings from another module of the same Tipo. A
    ''' module of a different Tipo is ignored without error. Lists are indexed in parallel, so m
    ''' must have at least as many registers and variables as this module.
    ''' </summary>
    Public Overridable Sub CopiaConfigurazione(ByVal m As Modulo)
        If Me.Tipo = m.Tipo Then
            Dim tempIndirizzo As Integer
            Dim i As Integer

            ' The register copy sits between saving and restoring IndirizzoReg, so this module
            ' keeps its own address rather than taking the source's.
            tempIndirizzo = Me.IndirizzoReg
            For i = 0 To Me.Registri.Count - 1
                Me.Registri.Item(i).Valore = m.Registri.Item(i).Valore
            Next
            Me.IndirizzoReg = tempIndirizzo
            Me.ScanRate = m.ScanRate
            Me.Inverted = m.Inverted
            Me.RefreshTime = m.RefreshTime
            For i = 0 To Me.Variables.Count - 1
                ' The direction is from m to this module: CopiaTo is called on m's variable.
                m.Variables.Item(i).CopiaTo(Me.Variables.Item(i))
            Next
        End If
    End Sub



    ''' <summary>
    ''' Crea le strutture (DevData) per OPC XML
    ''' </summary>
    ''' <remarks>Solo per le variabili PLCINI</remarks>
    Public Function OPCINIio(ByVal deviceCPU As DevData, ByVal isZNETio As Boolean) As DevData
        ' Variables go into a new DevData for this module, and bits go straight into deviceCPU.
        ' With isZNETio a variable needs IsPlcINI and a name. Otherwise IsOPC is also required,
        ' and bits are added only in that case.
        Dim devDataMod As New DevData

        Dim variabile As Variable
        Dim varData As VarData

        Variables.Sort()

        For Each variabile In Variables
            If (Not isZNETio AndAlso variabile.IsOPC AndAlso variabile.IsPlcINI AndAlso Not String.IsNullOrEmpty(variabile.Nome)) OrElse _
                            (isZNETio AndAlso variabile.IsPlcINI AndAlso Not String.IsNullOrEmpty(variabile.Nome)) Then
                varData = New VarData
                With varData
                    .Name = variabile.Nome
                    .Description = variabile.Descrizione
                    .Address = variabile.NumRegistro
                    .Type = variabile.TipoRegistro
                    ' Bit, Long and Float keep their own enum value. Unsigned maps to 2 and Signed
                    ' to 1, and any other type leaves DataType unset.
                    Select Case variabile.TipoDato
                        Case ZNET.Variabili.TipiDatoVar.Bit, ZNET.Variabili.TipiDatoVar.Long, ZNET.Variabili.TipiDatoVar.Float
                            .DataType = variabile.TipoDato
                        Case ZNET.Variabili.TipiDatoVar.Unsigned
                            .DataType = 2
                        Case ZNET.Variabili.TipiDatoVar.Signed
                            .DataType = 1
                    End Select
                End With
                devDataMod.Variables.Add(varData)
            End If

        Next

        Variables.SortStd()

        If Not isZNETio Then
            For Each variabileBit As VariableBit In Bits
                If variabileBit.IsOPC AndAlso variabileBit.Enabled AndAlso Not String.IsNullOrEmpty(variabileBit.Nome) Then
                    varData = New VarData
                    With varData
                        .Name = variabileBit.Nome
                        .Description = variabileBit.Descrizione
                        ' Bit addresses are 1-based: NetworkAddress + 1.
                        .Address = variabileBit.NetworkAddress + 1
                        .DataType = 0
                        .Type = 0
                    End With
                    deviceCPU.Variables.Add(varData)
                End If
            Next
        End If

        ' Address, size and name are set only when a variable was added. An empty DevData is still
        ' returned, so callers check Variables.Count.
        If devDataMod.Variables.Count > 0 Then
            devDataMod.Address = Indirizzo
            ' Size in bytes at 2 per register. Example: BloccoMax 32 gives 64.
            devDataMod.MaxByteData = Me.BloccoMax * 2

            ' Example: NomeTipo "AB-12" at address 5 gives AB_12_Mod5.
            devDataMod.Name = Me.NomeTipo.Replace("-"c, "_"c) & "_Mod" & Me.Indirizzo
        End If

        Return devDataMod
    End Function

    ''' <summary>
    ''' Puts every public OPC variable and every OPC bit on deviceCPU at NetworkAddress + 1. Word
    ''' variables are listed as DataType 2 and Type 4 whatever their own type, and names are not
    ''' checked for being empty.
    ''' </summary>
    Public Sub OPCINIioRTU(ByVal deviceCPU As DevData)
        Dim variabile As Variable
        Dim varData As VarData

        Variables.Sort()

        For Each variabile In Variables
            If variabile.IsOPC AndAlso variabile.IsPublic Then
                varData = New VarData
                With varData
                    .Name = variabile.Nome
                    .Description = variabile.Descrizione
                    .Address = variabile.NetworkAddress + 1
                    .DataType = 2
                    .Type = 4
                End With
                deviceCPU.Variables.Add(varData)
            End If

        Next

        Variables.SortStd()

        For Each variabileBit As VariableBit In Bits
            If variabileBit.IsOPC Then
                varData = New VarData
                With varData
                    .Name = variabileBit.Nome
                    .Description = variabileBit.Descrizione
                    .Address = variabileBit.NetworkAddress + 1
                    .DataType = 0
                    .Type = 0
                End With
                deviceCPU.Variables.Add(varData)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Salva su INI
    ''' </summary>
    ''' <param name="ini">File INI</param>
    ''' <param name="sezione">Sezione su cui salvare i dati (esistente nell'ini, viene
    ''' sovrascritta)</param>
    Public Overridable Sub Salva(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
        Dim i As Integer
        Dim reg As Registro

        ' The caller's current section is restored at the end.
        Dim exSezione As String = ini.Sezione
        ini.Sezione = sezione


        ini.ScriviChiave("Tipo2", Tipo)
        ' Tipo is stored under the key Tipo2.
        ini.ScriviChiave("Versione", Versione)       'OCCHIO: CAMBIARE SE IL FORMATO INI CAMBIASSE!

        ini.ScriviChiave("NomeTipo", NomeTipo)
        ini.ScriviChiave("Indirizzo", Indirizzo)
        ini.ScriviChiave("ScanRate", ScanRate)
        ini.ScriviChiave(chInverted, Inverted)
        ini.ScriviChiave(chRefreshTime, RefreshTime)

        ' BloccoMax is written only for Tipo -3, the one type for which Carica reads it back.
        If (Me.Tipo = -3) Then
            ini.ScriviChiave(chBloccoMax, BloccoMax)
        End If

        ' Only EEPROM registers are saved, under Val plus their 1-based position in Registri.
        ' Register index 0 becomes Val1, and non-EEPROM positions leave gaps in the numbering.
        For i = 0 To Registri.Count - 1
            reg = Registri.Item(i)
            If reg.EEprom Then
                ini.ScriviChiave(chVal & i + 1, CInt(reg.Valore))
            End If
        Next

        ' Carica reads these back from sezione & "_Variables" and sezione & "_VariablesBit".
        Variables.WriteToIni(ini, ini.Sezione)
        Bits.WriteToIni(ini, ini.Sezione)

        ini.Sezione = exSezione
    End Sub

    ''' <summary>
    '''  Carica da INI i dati specifici del modulo
    ''' </summary>
    ''' <param name="ini">File INI</param>
    ''' <param name="sezione">Sezione da cui leggere i dati</param>
    Public Overridable Sub Carica(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
        Me.Carica(ini, sezione, False)
    End Sub

    ''' <summary>
    '''  Carica da INI i dati specifici del modulo
    ''' </summary>
    ''' <param name="ini">File INI</param>
    ''' <param name="sezione">Sezione da cui leggere i dati</param>
    ''' <param name="oldZNET">True se il file appartiene alla vecchia versione ZNET 2.0</param>
    Public Overridable Sub Carica(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String, ByVal oldZNET As Boolean)
        ' Overwrites this module's settings from the section and restores the current section at
        ' the end. For Tipo -3 the variables are created from the file and appended to Variables.
        ' For other types the predefined variables and bits are updated in place by position.
        Dim i, ii As Integer
        Dim reg As Registro
        Dim var As ZNET.Variabili.Variable
        Dim varBit As ZNET.Variabili.VariableBit

        Dim exSezione As String = ini.Sezione
        ini.Sezione = sezione

        ' A missing address yields -1.
        Me.Indirizzo = ini.LeggiChiave("Indirizzo", -1)

        ' A missing key keeps the current value.
        Me.ScanRate = ini.LeggiChiave("ScanRate", Me.ScanRate)
        Me.Inverted = ini.LeggiChiave(chInverted, Me.Inverted)
        Me.RefreshTime = ini.LeggiChiave(chRefreshTime, Me.RefreshTime)


        If Me.Tipo = -3 Then
            ' BloccoMax defaults to 2 when the key is absent.
            Me.BloccoMax = ini.LeggiChiave(chBloccoMax, 2)
        End If


        For i = 0 To Me.Registri.Count - 1
            reg = Me.Registri.Item(i)
            If reg.EEprom Then
                ' A value that cannot be converted, or is outside the Short range, is skipped, and
                ' the register keeps its previous value.
                Try
                    reg.Valore = CShort(ini.LeggiChiave(chVal & i + 1, 0))
                Catch
                End Try
            End If
        Next


        If oldZNET Then
            'ZNET 2.0
            For i = 0 To ini.LeggiChiave("NumeroVariabili", 0) - 1
                If Me.Tipo = -3 Then
                    var = New Variabili.Variable

                    var.IniToVar(ini.LeggiChiave("Variabile" & i, ""))

                    var.Modulo = Me
                    Variables.Add(var)
                Else
                    var = Variables.Item(i)
                    var.IniToVar(ini.LeggiChiave("Variabile" & i, ""))
                End If
            Next
        Else

            'ZNET 3.0
            'Prima legge le variabili e poi i bit (per mantenere l'associazione
            'con le variabili caricate dal file INI

            'Variabili
            ini.Sezione = sezione & "_Variables"
            If Me.Tipo = -3 Then
                For i = 0 To ini.LeggiChiave("Number", 0) - 1
                    var = New Variabili.Variable

                    var.Modulo = Me
                    var.IniToVar2(ini, i)

                    Variables.Add(var)
                Next

            Else
                ' Bounded by Variables.Count, so a file listing more variables than the type
                ' defines stops at the list's end.
                For i = 0 To Math.Min(ini.LeggiChiave("Number", 0), Me.Variables.Count) - 1
                    var = Variables.Item(i)

                    var.IniToVar2(ini, i)
                Next
            End If

        End If

        ' Tipo -3 modules load no bits.
        If Tipo <> -3 Then
            If oldZNET Then
                For ii = 0 To Math.Min(ini.LeggiChiave(chNumeroVariabiliBit, 0), Bits.Count) - 1
                    varBit = Bits.Item(ii)
                    varBit.IniToVar(ini.LeggiChiave(chVariabileBit & ii, ""))
                Next
            Else

                'ZNET3.0
                'Variabili bit
                ini.Sezione = sezione & "_VariablesBit"
                For ii = 0 To Math.Min(ini.LeggiChiave(chNumeroVariabiliBit, Bits.Count), Bits.Count) - 1
                    varBit = Bits.Item(ii)
                    varBit.IniToVar2(ini, ii)
                Next
            End If
        End If

        ini.Sezione = exSezione
    End Sub

    ''' <summary>
    ''' Calcola la percentuale di occupazione del modulo rispetto al
    ''' baudrate e allo scanrate
    ''' </summary>
    ''' <param name="Baudrate">baudrate</param>
    ''' <returns>percentuale di occupazione del modulo</returns>
    Public Function CalcolaOccupazione(ByVal Baudrate As Integer) As Double
        ' Estimates bus time per scan using the same block grouping as PLCINI. A bit block costs
        ' 14 + countR\8 characters and a word block 13 + 2*countR. Time is 12 bits per character
        ' at the baud rate, plus 6 ms per block, and Perc is that time as a percentage of
        ' ScanRate. Example: one 10-register word block at 9600 baud is 33 characters, giving
        ' 41.25 + 6 = 47.25 ms, which is 47.25% at ScanRate 100.
        Dim i, j, CurLen, countR, countL As Integer
        Dim var, v As ZNET.Variabili.Variable


        'resetta i valori calcolati per l'occupazione
        mCaratteri = 0
        mBlocchi = 0

        ' With no variables the counts are reset and the function returns 0.
        If Variables.Count = 0 Then
            'Nessuna variabile, niente istruzioni PLCINI
            Exit Function
        End If

        Variables.Sort()

        For i = 0 To Variables.Count - 1
            var = Variables.Item(i)
            If var.IsPlcINI Then
                countR = var.NumeroRegistri
                Dim bitVal As Boolean = (var.TipoRegistro = 0) Or _
                                        (var.TipoRegistro = 1)

                If bitVal = True Then 'bit
                    CurLen = Me.BloccoMax * 16
                Else 'word
                    CurLen = Me.BloccoMax
                End If

                For j = (i + 1) To Variables.Count - 1
                    v = Variables.Item(j)
                    If (v.TipoRegistro <> var.TipoRegistro) OrElse (v.TipoDato <> var.TipoDato) Then
                        'Novit 
                        GoTo NextBlock
                    End If

                    If v.IsPlcINI Then
                        countL = (v.NumRegistro - var.NumRegistro) + v.NumeroRegistri

                        If (countL <= CurLen) Then
                            countR = countL
                            i = j
                        Else
                            'Nuovo blocco
                            i = j - 1
                            GoTo NextBlock
                        End If
                    End If

                Next


' Both the end-of-group path and the overflow path land here, so each block is counted once.
NextBlock:
                If bitVal = True Then
                    'bit
                    mCaratteri += 14 + (countR \ 8)
                Else
                    'word
                    mCaratteri += 13 + (2 * countR)
                End If
                mBlocchi += 1

            End If
        Next
        Variables.SortStd()

        mMillisecondi = (mCaratteri * 12 / Config.IDToBaudrate(Me.BaudRate)) * 1000 + (mBlocchi * 6)


        'Percentuale
        mPerc = (mMillisecondi / ScanRate) * 100

        Return mPerc       'impostate tutte le variabili membro

    End Function

    ''' <summary>
    ''' Shadows, not Overrides: only calls made through a Modulo-typed reference reach this. Calls
    ''' through Object, such as list controls displaying items, get the default text. Index -1 means
    ''' the module is not in a parent list, so no number is shown.
    ''' </summary>
    Public Shadows Function ToString() As String
        If Index = -1 Then
            Return " " & NomeTipo & " - " & TestiComuni.Indirizzo & " " & Indirizzo
        Else
            Return " " & NomeTipo & " - n." & (Index + 1) & " - " & TestiComuni.Indirizzo & " " & Indirizzo
        End If
    End Function
#End Region


#Region " property "

    ''' <summary>
    ''' TWS
    ''' </summary>
    Public Property TWS() As TWS
        Get
            TWS = mTWS
        End Get
        Friend Set(ByVal Value As TWS)
            mTWS = Value
        End Set
    End Property

    ''' <summary>
    ''' Tipo
    ''' </summary>
    Public Property Tipo() As Integer
        Get
            Tipo = mTipo
        End Get
        Set(ByVal Value As Integer)
            mTipo = Value
        End Set
    End Property

    ''' <summary>
    ''' Versione
    ''' </summary>
    Public Property Versione() As Integer
        Get
            Versione = mVersione
        End Get
        Set(ByVal Value As Integer)
            mVersione = Value
        End Set
    End Property
    Public ReadOnly Property ImpostazioniModulo() As ImpostazioniModulo
        Get
            If mImpostazioniModulo Is Nothing Then
                ' Tipo -2 is looked up by NomeTipo among the user modules. Other types are looked
                ' up by Tipo and Versione.
                If Me.Tipo = -2 Then
                    mImpostazioniModulo = ZNET.Config.ImpostazioniModuliUser.GetModulo(Me.NomeTipo)
                Else
                    mImpostazioniModulo = ZNET.Config.ImpostazioniModuli.GetImpostazioniModulo(Me.Tipo, Me.Versione)
                End If
            End If

            Return mImpostazioniModulo
        End Get
    End Property

    ''' <summary>
    ''' Dimensione massima del blocco
    ''' </summary>
    Public Property BloccoMax() As Integer
        Get
            BloccoMax = mBloccoMax
        End Get
        Set(ByVal Value As Integer)
            mBloccoMax = Value
        End Set
    End Property

    ''' <summary>
    ''' Registri del modulo
    ''' </summary>
    Public Property Registri() As Registri
        Get
            Registri = mRegistri
        End Get
        Set(ByVal Value As Registri)
            mRegistri = Value
        End Set
    End Property

    ''' <summary>
    ''' RefreshTime (ms)
    ''' </summary>
    Public Property RefreshTime() As Integer
        Get
            RefreshTime = mRefreshTime
        End Get
        Set(ByVal Value As Integer)
            mRefreshTime = Value
        End Set
    End Property

    ''' <summary>
    ''' Protocollo utilizzato dal modulo (default=Modbus)
    ''' </summary>
    Public ReadOnly Property Protocollo() As TipoProtocollo
        Get
            Return mProtocollo
        End Get
    End Property

    ''' <summary>
    ''' Bit invertiti o meno
    ''' </summary>
    Public Property Inverted() As Boolean
        Get
            Inverted = mInverted
        End Get
        Set(ByVal Value As Boolean)
            mInverted = Value
        End Set
    End Property

    ''' <summary>
    ''' Restituisce il numero di registri di cui  composto il modulo
    ''' </summary>
    Public ReadOnly Property NumeroRegistri() As Integer
        Get
            Return Me.Registri.Count
        End Get
    End Property

    ''' <summary>
    ''' Numero del modulo all'interno dell'elenco dei moduli
    ''' </summary>
    Public ReadOnly Property Numero() As Integer
        Get
            Return Index + 1                'l'index parte da 0
        End Get
    End Property

    ''' <summary>
    ''' Indirizzo del modulo
    ''' </summary>
    Public Overridable Property Indirizzo() As Integer
        Get
            Indirizzo = mIndirizzo
        End Get
        Set(ByVal Value As Integer)
            mIndirizzo = Value
        End Set
    End Property

    ''' <summary>
    ''' Indirizzo specifico del modulo nel tipo (Es=tastierino espansione: 1=tas.esp.1, ...)
    ''' </summary>
    Public MustOverride Property IndirizzoReg() As Integer

    ''' <summary>
    ''' Baud rate
    ''' </summary>
    Public MustOverride Property BaudRate() As Integer

    ''' <summary>
    ''' Restituisce il registro di stato del modulo
    ''' </summary>
    Public MustOverride ReadOnly Property StatusRegister() As Integer


    ''' <summary>
    ''' Scan rate in ms
    ''' </summary>
    Public Property ScanRate() As Integer
        Get
            ScanRate = mScanRate
        End Get
        Set(ByVal Value As Integer)
            mScanRate = Value
        End Set
    End Property

    ''' <summary>
    ''' Nome del tipo di modulo
    ''' </summary>
    Public Property NomeTipo() As String
        Get
            NomeTipo = mNomeTipo
        End Get
        Set(ByVal Value As String)
            mNomeTipo = Value
        End Set
    End Property

    ''' <summary>
    ''' Stringa che definisce il nome e l'indirizzo del modulo
    ''' (da usare ad esempio all'interno del TreeView)
    ''' </summary>
    Public ReadOnly Property StrNomeIndirizzo() As String
        Get
            If Me.Tipo = -2 Then
                Return ZNET.TestiNs.TestiLoc.frmMain.Generico & " (" & Me.Indirizzo & ")"
            Else
                Return Me.NomeTipo & " (" & Me.Indirizzo & ")"
            End If
        End Get
    End Property

    ''' <summary>
    ''' Percentuale di occupazione
    ''' </summary>
    Public ReadOnly Property Perc() As Double
        Get
            Perc = mPerc
        End Get
    End Property


    ''' <summary>
    ''' Numero di blocchi
    ''' </summary>
    Public ReadOnly Property Blocchi() As Integer
        Get
            Blocchi = mBlocchi
        End Get
    End Property

    ''' <summary>
    ''' Millisecondi
    ''' </summary>
    Public ReadOnly Property Millisecondi() As Double
        Get
            Millisecondi = mMillisecondi
        End Get
    End Property

    ''' <summary>
    ''' Restituisce il registro della prima posizione EEPROM
    ''' </summary>
    Public ReadOnly Property FirstRegEEPROM() As Integer
        Get
            Dim i As Integer
            Dim Reg As Registro

            ' Returns a 0-based index into Registri, or -1 when no register is in EEPROM.
            For i = 0 To Me.Registri.Count - 1
                Reg = Me.Registri.Item(i)
                If Reg.EEprom Then
                    Return i
                End If
            Next

            'non trovato
            Return -1
        End Get
    End Property

    ''' <summary>
    ''' Restituisce il numero di registri memorizzati in EEPROM
    ''' </summary>
    Public ReadOnly Property NumRegEEPROM() As Integer
        Get
            Dim Reg As Registro
            For Each Reg In Me.Registri
                If Reg.EEprom Then
                    NumRegEEPROM += 1
                End If
            Next
        End Get
    End Property

    ''' <summary>
    ''' Modulo che lo ha generato
    ''' </summary>
    Public ReadOnly Property Parent() As Moduli
        Get
            Return mParent
        End Get
    End Property

    ''' <summary>
    ''' Index del modulo all'interno dell'array dei moduli
    ''' </summary>
    Public Property Index() As Integer
        Get
            ' Recomputed with IndexOf on every read.
            If mParent Is Nothing Then
                Return -1
            Else
                Return mParent.IndexOf(Me)
            End If
        End Get
        Set(ByVal Value As Integer)
            ' Moves the module by removing it and reinserting it at Value, so Value is the
            ' position after removal. Without a parent the set is ignored.
            If Not (mParent Is Nothing) Then
                If (Value <> mParent.IndexOf(Me)) Then
                    mParent.Remove(Me)
                    mParent.Insert(Value, Me)
                End If
            End If
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Restituisce un nuovo modulo
    ''' </summary>
    Public Function GetNewModulo() As Modulo
        ' A fresh module of the same Tipo and Versione. No settings are copied;
        ' CopiaConfigurazione does that.
        Return Config.ImpostazioniModuli.GetNewModulo(mTipo, mVersione)
    End Function

    Protected Sub New()
    End Sub

    ''' <summary>
    ''' Restituisce, se esiste la variabile relativa al tipo (holding register, discrete) e all'indirizzo
    ''' </summary>
    ''' <param name="tipo">Tipo modbus</param>
    ''' <param name="indirizzo">Indirizzo dato</param>
    ''' <returns>Variabile relativa se esiste</returns>
    Public Function GetVariableFromAddress(ByVal tipo As Modbus.TipoVariabiliModbus, ByVal indirizzo As Integer) As Variabili.Variable
        Dim v As Variabili.Variable

        ' tipo is compared with TipoRegistro. The first match wins, and Nothing means no match.
        For Each v In Variables
            If (v.NumRegistro = indirizzo AndAlso v.TipoRegistro = tipo) Then
                Return v
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Cambia i nomi delle variabili non definite ne definendo valori propri
    ''' </summary>
    Public Sub AddVariableNames()
        ' Names are M<address>_<ID with spaces replaced by underscores>, with _1, _2 and so on
        ' appended while any word or bit variable in TWS already uses the name. Example: module 3
        ' and ID "AI 1" give M3_AI_1, or M3_AI_1_1 if that is taken. TWS must be set, or the
        ' lookup throws NullReferenceException.
        For Each v As Variabili.Variable In Variables
            If v.IsPlcINI AndAlso String.IsNullOrEmpty(v.Nome) Then
                Dim newName As String = "M" & Me.Indirizzo & "_" & v.ID.Replace(" "c, "_"c)
                Dim newNameN As String = newName
                Dim i As Integer = 0

                While Me.TWS.GetVariabileFromName(newNameN) IsNot Nothing OrElse _
                        Me.TWS.GetVariabileBitFromName(newNameN) IsNot Nothing
                    i += 1
                    newNameN = newName & "_" & i
                End While

                v.Nome = newNameN
            End If
        Next

        For Each vb As Variabili.VariableBit In Bits
            If vb.Enabled AndAlso String.IsNullOrEmpty(vb.Nome) Then
                Dim newName As String = "M" & Me.Indirizzo & "_" & vb.ID.Replace(" "c, "_"c)
                Dim newNameN As String = newName
                Dim i As Integer = 0

                While Me.TWS.GetVariabileFromName(newNameN) IsNot Nothing OrElse _
                        Me.TWS.GetVariabileBitFromName(newNameN) IsNot Nothing
                    i += 1
                    newNameN = newName & "_" & i
                End While

                vb.Nome = newNameN
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same scheme as AddVariableNames, but it only returns the name and assigns nothing. Two calls
    ''' without using the result return the same name.
    ''' </summary>
    Public Function GetVariableName(ByVal ID As String) As String
        Dim newName As String = "M" & Me.Indirizzo & "_" & ID.Replace(" "c, "_"c)
        Dim newNameN As String = newName
        Dim i As Integer = 0

        While Me.TWS.GetVariabileFromName(newNameN) IsNot Nothing OrElse _
                Me.TWS.GetVariabileBitFromName(newNameN) IsNot Nothing
            i += 1
            newNameN = newName & "_" & i
        End While
        Return newNameN
    End Function

    ''' <summary>
    ''' Restituisce la scalatura della variabile indicata
    ''' </summary>
    ''' <param name="varNumber">numero della variabile</param>
    ''' <param name="isOk">True se esiste il tipo scalatura</param>
    ''' <param name="valIS">ValIS scalata</param>
    ''' <param name="valFS">ValFS scalata</param>
    Public Overridable Sub GetScalatura(ByVal varNumber As Integer, ByRef isOk As Boolean, ByRef valIS As Double, ByRef valFS As Double)
        ' Default for modules without scaling: isOk is False and both limits are 0.
        isOk = False
        valIS = 0
        valFS = 0
    End Sub

End Class
End Namespace
