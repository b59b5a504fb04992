' Abstract base for one Modbus slave module: it holds the slave address, scan rates, its
' configuration registers, its word variables and the bit variables mapped onto them. It saves and
' loads all of these to a section of an INI file, and it exports them in four forms: Modbus
' request XML, OPC device data, a tree of IDAL module and channel descriptors, and an estimate of
' bus load. The XML path runs from GetModbusRequests through getReadRequest or getWriteRequest
' into GetErrorReportElement, and then getModbusItem and addVariabiliDigitali fill each request.
' One running shared-memory offset and one ShmCSV dictionary are passed by reference through every
' step of that path. Several exports re-sort Variables with SortDefault and put back the SortStd
' order when they finish, because other code here indexes variables by position.
Imports Landador.Configurazione
Imports Landador.Extensions
Imports System.Xml
Imports ZNET.Modbus

Namespace Moduli

    ''' <summary>
    ''' Concrete module types must supply the register-backed address, the baud rate and the status
    ''' register. Everything else is common to all modules and lives here.
    ''' </summary>
    Public MustInherit Class Modulo
#Region " Const "
        Public Const EEPROM_OFFSET As Integer = 64
        Public Const MAX_SLAVE_ADDRESS As Integer = 250
        ''' <summary>
        ''' INI key names that Salva and Carica share. A module is read back correctly only if both
        ''' methods use the same strings.
        ''' </summary>
        Private Const chNumeroVariabiliBit As String = "NumeroVariabiliBit"
        Private Const chVariabileBit As String = "VariabileBit"
        Private Const chBloccoMax As String = "BloccoMax"
        Private Const chInverted As String = "Inverted"
        Private Const chHardwareVersion As String = "HardwareVersion"
        Private Const chFirmwareVersion As String = "FirmwareVersion"
        Private Const chVal As String = "Val"
        ''' <summary>
        ''' Sentinel meaning "version unknown". Salva leaves out the version keys while they hold
        ''' it, and Carica falls back to it when a key is missing.
        ''' </summary>
        Public Const NoVersion As Integer = -1
#End Region
#Region " Attributes "
        ''' <summary>
        ''' Owning collection. Index, Numero, Parent and ToString read it, and Nothing means the
        ''' module belongs to no collection (Index then returns -1).
        ''' </summary>
        Friend mParent As Moduli
        Private mControl As Control
        Protected mBits As New Variabili.VariablesBit
        ''' <summary>
        ''' mTWS is still Nothing when this initializer runs, so the TWS property setter pushes the
        ''' real instance into this collection later.
        ''' </summary>
        Protected mVariables As New Variabili.Variables(Variabili.VariableType.Modules, mTWS)
        Private mTWS As TWS
        Private mNomeTipo As String
        ''' <summary>
        ''' Both scan rates start from the configured defaults. Carica keeps those defaults when the
        ''' INI has no value for them.
        ''' </summary>
        Private mScanRate As Integer = Config.Costante.TWS.ScanRate
        Private mScanRateOnError As Integer = Config.Costante.TWS.ScanRateOnError
        Private mTipo As Integer
        Private mVersione As Integer
        ''' <summary>
        ''' Largest number of registers a single Modbus request may span. CalcolaOccupazione
        ''' multiplies it by 16 for bit-type registers, and OPCINIio doubles it to get a byte count.
        ''' </summary>
        Private mBloccoMax As Integer
        Private mRegistri As Registri = New Registri
        Private mInverted As Boolean
        ''' <summary>
        ''' Slave address. Carica replaces it with 0 for RTU types and with the first free address
        ''' when the key is missing.
        ''' </summary>
        Private mIndirizzo As Integer = 1
        ''' <summary>
        ''' The next four fields hold results of CalcolaOccupazione: the character count, the
        ''' request count, the time in milliseconds and the percentage of the scan rate. They stay
        ''' stale until that method runs again.
        ''' </summary>
        Private mCaratteri As Integer
        Private mBlocchi As Integer
        Private mMillisecondi As Double
        Private mPerc As Double
        ''' <summary>
        ''' Lazy cache behind the ImpostazioniModulo property. The Generic type never uses the
        ''' cached value, so it is rebuilt on every read.
        ''' </summary>
        Private mImpostazioniModulo As ImpostazioniModulo = Nothing
        Private mHardwareVersion As Integer = NoVersion
        Private mFirmwareVersion As Integer = NoVersion
#End Region
#Region " Interface "
#Region " Methods "
        MustOverride Property IndirizzoReg() As Integer

        MustOverride Property BaudRate() As Integer

        MustOverride ReadOnly Property StatusRegister() As Integer

        ''' <summary>
        ''' Copies settings only when both modules share the same Tipo. Registers, variables and
        ''' bits are matched by position, so the two modules must have the same layout. The TWS is
        ''' flagged as modified even when the types differ and nothing is copied.
        ''' </summary>
        Public Overridable Sub CopiaConfigurazione(ByVal m As Modulo)
            If Tipo = m.Tipo Then
                Dim i As Integer
                'Conviene salvare prima l'indirizzo dato che viene modificato implicitamente!
                Dim idx As Integer = IndirizzoReg
                ' Writing a register value can change the address held in the registers, so the
                ' address saved just above is written back after the loop.
                For i = 0 To Registri.Count - 1
                    Registri(i).Valore = m.Registri(i).Valore
                Next
                IndirizzoReg = idx
                ScanRate = m.ScanRate
                ScanRateOnError = m.ScanRateOnError
                Inverted = m.Inverted
                For i = 0 To Variables.Count - 1
                    ' The copy goes from the source m into this module's item at the same index.
                    m.Variables.Item(i).CopiaTo(Variables.Item(i))
                Next
                For i = 0 To Bits.Count - 1
                    m.Bits.Item(i).CopiaTo(Bits.Item(i))
                Next
            End If
            mTWS.Modificato = True
        End Sub

        ''' <summary>
        ''' Builds the OPC description of this slave. Only enabled, named variables whose data type
        ''' is one of the six listed types are included. Variables are walked in SortDefault order,
        ''' and the SortStd order is put back before returning.
        ''' </summary>
        Public Function OPCINIio() As DevData
            Dim devdata As New DevData
            Dim var As ZNET.Variabili.Variable
            Dim vardata As VarData
            Variables.SortDefault()
            For Each var In Variables
                If var.Enabled AndAlso Not String.IsNullOrEmpty(var.Nome) Then
                    vardata = New VarData
                    With vardata
                        .Name = var.Nome
                        .Description = var.Descrizione
                        .Address = var.NumRegistro
                        .Type = var.TipoRegistro
                        Select Case var.TipoDato
                            Case Variabili.TipiDatoVar.BOOL, Variabili.TipiDatoVar.INT, Variabili.TipiDatoVar.SINT,
                                 Variabili.TipiDatoVar.DINT, Variabili.TipiDatoVar.REAL, Variabili.TipiDatoVar.UDINT
                                .DataType = var.TipoDato
                            Case Else
                                ' Any other data type skips the variable completely, so no VarData
                                ' is added for it.
                                Continue For
                        End Select
                    End With
                    devdata.Variables.Add(vardata)
                End If
            Next
            Variables.SortStd()
            ' Device-level fields are set only when at least one variable qualified, so an empty
            ' DevData keeps its defaults. For example, NomeTipo "AB-1 X" at address 3 gives the
            ' name "AB_1_X_Mod3", and BloccoMax 8 gives MaxByteData 16.
            If devdata.Variables.Count > 0 Then
                devdata.Address = Indirizzo
                devdata.MaxByteData = BloccoMax * 2
                devdata.Name = NomeTipo.Replace("-"c, "_"c).Replace(" "c, "_"c) & "_Mod" & Indirizzo
            End If
            Return devdata
        End Function
#End Region
#Region " Properties "
        Public Property Control() As Control
            Get
                Return mControl
            End Get
            Set(ByVal Value As Control)
                mControl = Value
            End Set
        End Property

        Public ReadOnly Property Variables() As Variabili.Variables
            Get
                Return mVariables
            End Get
        End Property

        Public ReadOnly Property Bits() As Variabili.VariablesBit
            Get
                Return mBits
            End Get
        End Property

        Property HardwareVersion As Integer
            Get
                Return mHardwareVersion
            End Get
            Set(value As Integer)
                mHardwareVersion = value
            End Set
        End Property

        Property FirmwareVersion As Integer
            Get
                Return mFirmwareVersion
            End Get
            Set(value As Integer)
                mFirmwareVersion = value
            End Set
        End Property

#End Region
#End Region
#Region " Code "
#Region " Save/Load "
        ''' <summary>
        ''' Writes this module into the given section and puts back the caller's current section at
        ''' the end. Variables and bits go in through their own WriteToIni methods, which use the
        ''' same section.
        ''' </summary>
        Public Overridable Sub Salva(ByVal ini As INI, ByVal sezione As String)
            Dim sezIni As String = ini.Sezione
            ini.Sezione = sezione
            ini.ScriviChiave("Tipo2", Tipo)
            ini.ScriviChiave("Versione", Versione)
            ini.ScriviChiave("NomeTipo", NomeTipo)
            ini.ScriviChiave("Indirizzo", Indirizzo)
            ini.ScriviChiave("ScanRate", ScanRate)
            ini.ScriviChiave("ScanRateOnError", ScanRateOnError)
            ini.ScriviChiave(chInverted, Inverted)
            ' Versions are written only when they are known. A missing key reads back as NoVersion
            ' in Carica.
            If mHardwareVersion <> NoVersion = True Then
                ini.ScriviChiave(chHardwareVersion, mHardwareVersion)
            End If
            If mFirmwareVersion <> NoVersion = True Then
                ini.ScriviChiave(chFirmwareVersion, mFirmwareVersion)
            End If
            ' Only the generic type stores BloccoMax. Every other type takes it from its module
            ' settings.
            If Tipo = Config.TipoModulo.ZSemGeneric Then
                ini.ScriviChiave(chBloccoMax, BloccoMax)
            End If
            Dim i As Integer
            Dim reg As Registro
            ' Only EEPROM registers are saved, and each key uses the 1-based register index.
            ' Register index 3, for example, is saved as "Val4", whatever its position among the
            ' EEPROM registers.
            For i = 0 To Registri.Count - 1
                reg = Registri(i)
                If reg.EEprom = True Then
                    ini.ScriviChiave(chVal & i + 1, reg.Valore)
                End If
            Next
            Variables.WriteToIni(ini, ini.Sezione)
            Bits.WriteToIni(ini, ini.Sezione)
            ini.Sezione = sezIni
        End Sub

        ''' <summary>
        ''' Reads back what Salva wrote. Variable data comes from the "&lt;sezione&gt;_Variables"
        ''' section and bit data from "&lt;sezione&gt;_VariablesBit". The caller's section is put
        ''' back at the end, so this can run inside a larger INI walk.
        ''' </summary>
        Public Overridable Sub Carica(ByVal ini As INI, ByVal sezione As String)
            Dim sectionCache As String = ini.Sezione
            ini.Sezione = sezione
            mIndirizzo = ini.LeggiChiave("Indirizzo", -1)
            ' RTU types always sit at address 0, and the address is also pushed into the
            ' register-backed IndirizzoReg. For other types, a missing key (-1) makes the module
            ' take the first free address from the TWS.
            If IsRTU = True Then
                mIndirizzo = 0
                IndirizzoReg = mIndirizzo
            ElseIf mIndirizzo = -1 = True Then
                mIndirizzo = mTWS.PrimoIndirizzoLibero
            End If
            ScanRate = ini.LeggiChiave("ScanRate", ScanRate)
            ScanRateOnError = ini.LeggiChiave("ScanRateOnError", ScanRateOnError)
            Inverted = ini.LeggiChiave(chInverted, Inverted)
            mHardwareVersion = ini.LeggiChiave(chHardwareVersion, NoVersion)
            mFirmwareVersion = ini.LeggiChiave(chFirmwareVersion, NoVersion)
            If Tipo = Config.TipoModulo.ZSemGeneric Then
                ' A generic module saved without BloccoMax gets a default of 2.
                BloccoMax = ini.LeggiChiave(chBloccoMax, 2)
            End If
            Dim i As Integer
            For i = 0 To Registri.Count - 1
                Dim reg = Registri(i)
                If reg.EEprom Then
                    ' A register value that cannot be read or assigned is skipped silently, and
                    ' the register keeps its current value.
                    Try
                        reg.Valore = ini.LeggiChiave(chVal & i + 1, 0)
                    Catch ex As Exception
                    End Try
                End If
            Next
            ini.Sezione = sezione & "_Variables"
            Dim v As Variabili.Variable
            ' Generic modules have no fixed variable list, so one new variable is created and
            ' appended for each saved entry. Typed modules only overwrite their existing variables
            ' by position, up to the smaller of the saved count and the current count.
            If Tipo = Config.TipoModulo.ZSemGeneric Then
                'Carica le variabili generiche
                For i = 0 To ini.LeggiChiave("Number", 0) - 1
                    v = New Variabili.Variable
                    v.Modulo = Me
                    v.IniToVar(ini, i)
                    Variables.Add(v)
                Next
            Else
                Dim n As Integer = Math.Min(ini.LeggiChiave("Number", 0), Variables.Count)
                For i = 0 To n - 1
                    v = Variables(i)
                    v.IniToVar(ini, i)
                Next
            End If
            If Tipo <> Config.TipoModulo.ZSemGeneric Then
                ini.Sezione = sezione & "_VariablesBit"
                ' When the bit count key is missing, the current bit count is used, so every
                ' existing bit is read.
                Dim n As Integer = Math.Min(ini.LeggiChiave(chNumeroVariabiliBit, Bits.Count), Bits.Count)
                For i = 0 To n - 1
                    Bits(i).IniToVar(ini, i)
                Next
            End If
            'Ripristino della sezione
            ini.Sezione = sectionCache

        End Sub

        ''' <summary>
        ''' Builds the global 16-bit "var" element that receives a request's Modbus status. The name
        ''' is returned ByRef so the caller can tag the request's items with it. For example,
        ''' address 5 and request 3 give "ErrorReport_05_03". As side effects, a Status item is
        ''' appended to readRequest, and when shared memory is enabled, a fieldbusvar is appended
        ''' and the offset moves on.
        ''' </summary>
        Private Function GetErrorReportElement(doc As XmlDocument, requestNumber As Integer, readRequest As XmlElement, nodeSharedMemory As XmlNode, ByRef offset As Integer, ByRef name As String, ByVal shmCSVDictionary As Dictionary(Of String, ShmCSV)) As XmlElement
            Dim var As XmlElement = doc.CreateElement("var")
            Dim azzAttr As XmlAttribute = doc.CreateAttribute("name")
            name = "ErrorReport_" & Me.mIndirizzo.ToString("00") & "_" & requestNumber.ToString("00")
            azzAttr.Value = name
            var.Attributes.Append(azzAttr)
            azzAttr = doc.CreateAttribute("type")
            azzAttr.Value = "INT" ' Status register contiene un intero a 16 bit quindi uso INT.
            var.Attributes.Append(azzAttr)
            Dim elVarInfo As XmlElement = doc.CreateElement("varinfo")
            azzAttr = doc.CreateAttribute("type")
            azzAttr.Value = "desc"
            elVarInfo.Attributes.Append(azzAttr)
            azzAttr = doc.CreateAttribute("data")
            azzAttr.Value = "_ZNET_"
            elVarInfo.Attributes.Append(azzAttr)
            var.AppendChild(elVarInfo)

            readRequest.AppendChild(getErrorReportModbusItem(doc, name))
            If mTWS.ParametriStraton.SharedMemoryEnabled = True Then
                nodeSharedMemory.AppendChild(GetErrorReportFieldbusVar(doc, name, offset, shmCSVDictionary))
            End If

            Return var
        End Function

        ''' <summary>
        ''' Describes the error-report word as a shared-memory fieldbus variable at the current
        ''' offset and records the same values in shmCSVDictionary. The offset then moves on by 2,
        ''' so an offset of 10 produces OFFSET="10" and leaves offset at 12 for the next entry.
        ''' </summary>
        Public Function GetErrorReportFieldbusVar(doc As XmlDocument, name As String, ByRef offset As Integer, ByVal shmCSVDictionary As Dictionary(Of String, ShmCSV)) As XmlElement
            Dim node As XmlElement = doc.CreateElement("fieldbusvar")
            Dim azzAttr As XmlAttribute = doc.CreateAttribute("NAME") ' Viene sempre generata una variabile INT a 16 bit
            azzAttr.Value = name
            node.Attributes.Append(azzAttr)
            azzAttr = doc.CreateAttribute("OFFSET")
            azzAttr.Value = offset.ToString()
            node.Attributes.Append(azzAttr)
            Dim nbword As Integer = 2
            azzAttr = doc.CreateAttribute("SIZE")
            azzAttr.Value = nbword.ToString()
            node.Attributes.Append(azzAttr)
            azzAttr = doc.CreateAttribute("FORMAT")
            Dim format As String = "0"
            azzAttr.Value = format
            node.Attributes.Append(azzAttr)
            azzAttr = doc.CreateAttribute("MODE")
            azzAttr.Value = "2"
            node.Attributes.Append(azzAttr)
            Dim shmCSV As New ShmCSV With {
                .NAME = name,
                .OFFSET = offset.ToString(),
                .SIZE = "2",
                .FORMAT = "0",
                .MODE = "2"
            }
            Try
                ' Dictionary.Add throws on a duplicate name. The error is thrown again with this
                ' module and the name attached, so the clash can be traced.
                shmCSVDictionary.Add(name, shmCSV)
            Catch ex As Exception
                Throw New Exception(ex.Message & " - Modulo: " & Me.ToString() & " - name: " & name)
            End Try
            offset += nbword

            Return node
        End Function

        ''' <summary>
        ''' Turns the variables into Modbus request elements. Variables are sorted with SortStd, and
        ''' each request starts at the first usable variable and then takes in the following
        ''' variables of the same register type. Reads may have gaps between addresses, but writes
        ''' must be contiguous, and both stop when the span would pass BloccoMax. requestNumber
        ''' starts at 0 on each call, so request names count from N.001 for each module.
        ''' haveReadRequest is only ever set to True here.
        ''' </summary>
        Public Overloads Function GetModbusRequests(doc As XmlDocument, serial As TWS.SerialTWS, ByRef haveReadRequest As Boolean, nodeVargroupGlobal As XmlNode, nodeSharedMemory As XmlNode, ByRef offset As Integer, ByVal shmCSVDictionary As Dictionary(Of String, ShmCSV)) As List(Of XmlElement)
            Dim elements As New List(Of XmlElement)

            If mVariables.Count > 0 = True Then
                Dim var As Variabili.Variable, var2 As Variabili.Variable
                Dim modbusReq As XmlElement
                Dim nextVar As Variabili.Variable
                Dim i As Integer, j As Integer
                Dim nbitemReq As XmlAttribute
                Dim nbitem As Integer
                Dim requestNumber As Integer
                Dim lastDigitalAddress As Integer
                mVariables.SortStd()
                Dim maxWord As Integer = mBloccoMax
                Dim errorReportName As String = String.Empty
                For i = 0 To mVariables.Count - 1
                    var = mVariables(i)
                    ' A disabled variable is still sent if bit variables hang on it, because its
                    ' bits need the register read or written.
                    If var.Enabled OrElse var.HasDigitalVar Then
                        If var.IsInput Then
                            modbusReq = getReadRequest(doc, var, serial, nodeVargroupGlobal, nodeSharedMemory, requestNumber, offset, errorReportName, shmCSVDictionary)
                            elements.Add(modbusReq)
                            nbitemReq = modbusReq.Attributes.GetNamedItem("nbitem")
                            lastDigitalAddress = -1
                            For j = i + 1 To mVariables.Count - 1
                                var2 = mVariables(j)
                                If var2.TipoRegistro <> var.TipoRegistro Then
                                    Exit For
                                End If
                                If var2.Enabled OrElse var2.HasDigitalVar Then
                                    ' Span measured from the start of the request. For example, a
                                    ' first variable at 10 and a next variable at 12 with 2
                                    ' registers give 12-10+2 = 4 items. With BloccoMax 8 that
                                    ' variable joins the request and nbitem becomes 4.
                                    nbitem = var2.NumRegistro - var.NumRegistro + var2.NumeroRegistri
                                    If var2.IsInput AndAlso nbitem <= maxWord Then
                                        'The variable enters in the modbus request
                                        lastDigitalAddress = nbitem
                                        ' i moves to the last variable taken in, so the outer loop
                                        ' goes on after it. In the else branch, i = j - 1 makes
                                        ' the outer Next start a new request at j.
                                        i = j
                                        If var2.Enabled Then
                                            modbusReq.AppendChild(getModbusItem(doc, var2, var, ""))
                                            If shmCSVDictionary.ContainsKey(var2.Nome) Then
                                                ' Items in the request are linked to its
                                                ' error-report variable through the ShmCSV entry, if
                                                ' one exists for the variable's name.
                                                shmCSVDictionary(var2.Nome).ERROR_REPORT = errorReportName
                                            End If
                                        End If
                                        addVariabiliDigitali(modbusReq, doc, var2, var, shmCSVDictionary, errorReportName)
                                    Else
                                        i = j - 1
                                        Exit For
                                    End If
                                End If
                            Next
                            ' lastDigitalAddress starts at -1 for each read request, so nbitem
                            ' keeps the first variable's register count unless another variable
                            ' joined.
                            If lastDigitalAddress > 0 = True Then
                                'Set the new Number of items
                                nbitemReq.Value = lastDigitalAddress.ToString
                            End If
                            haveReadRequest = True
                        Else
                            modbusReq = getWriteRequest(doc, var, serial, nodeVargroupGlobal, nodeSharedMemory, requestNumber, offset, errorReportName, shmCSVDictionary)
                            elements.Add(modbusReq)
                            nbitemReq = modbusReq.Attributes.GetNamedItem("nbitem")
                            nbitem = 0
                            ' nextVar is the last variable taken in, and the next one must begin
                            ' exactly where it ends. For example, 20 with 2 registers must be
                            ' followed by 22, and a gap closes the write request.
                            nextVar = var
                            For j = i + 1 To mVariables.Count - 1
                                var2 = mVariables(j)
                                If var2.TipoRegistro <> var.TipoRegistro Then
                                    Exit For
                                End If
                                If var2.Enabled OrElse var2.HasDigitalVar Then
                                    If var2.NumRegistro = nextVar.NumRegistro + nextVar.NumeroRegistri Then
                                        lastDigitalAddress = var2.NumRegistro - var.NumRegistro + var2.NumeroRegistri
                                        If Not var2.IsInput AndAlso lastDigitalAddress <= maxWord Then
                                            'The variable enters in the modbus request
                                            nbitem = lastDigitalAddress
                                            i = j
                                            If var2.Enabled Then
                                                modbusReq.AppendChild(getModbusItem(doc, var2, var, ""))
                                                If shmCSVDictionary.ContainsKey(var2.Nome) Then
                                                    shmCSVDictionary(var2.Nome).ERROR_REPORT = errorReportName
                                                End If
                                            End If
                                            addVariabiliDigitali(modbusReq, doc, var2, var, shmCSVDictionary, errorReportName)
                                            nextVar = var2
                                        Else
                                            i = j - 1
                                            Exit For
                                        End If
                                    End If
                                End If
                            Next
                            If nbitem > 0 = True Then
                                'Set the new Number of items
                                nbitemReq.Value = nbitem.ToString
                            End If

                        End If
                    End If
                Next
                ' Each enabled InOut variable also gets a separate on-call write request. These
                ' are numbered after all the grouped requests.
                For i = 0 To mVariables.Count - 1
                    var = mVariables(i)
                    If var.Enabled AndAlso var.TipoIO = Variabili.TypeIO.InOut Then
                        elements.Add(getWriteRequest(doc, var, serial, nodeVargroupGlobal, nodeSharedMemory, requestNumber, offset, errorReportName, shmCSVDictionary))
                    End If
                Next
                mVariables.SortStd()
            End If
            Return elements
        End Function

        ''' <summary>
        ''' Status item that copies the request's status word into the error-report variable. It
        ''' sits at offset 0 with one word and a full mask, and it has no scaling.
        ''' </summary>
        Private Function getErrorReportModbusItem(doc As XmlDocument, name As String) As XmlElement
            'modbusitem ope="Status" offset="0" symbol="ErrorReport_01_01" nbword="1" mask="ffff"
            Dim modbusitem As XmlElement = doc.CreateElement("modbusitem")
            Dim nameAttribute As XmlAttribute = doc.CreateAttribute("ope")
            nameAttribute.Value = "Status"
            modbusitem.Attributes.Append(nameAttribute)
            nameAttribute = doc.CreateAttribute("offset")
            nameAttribute.Value = "0"
            modbusitem.Attributes.Append(nameAttribute)
            nameAttribute = doc.CreateAttribute("symbol")
            nameAttribute.Value = name
            modbusitem.Attributes.Append(nameAttribute)
            nameAttribute = doc.CreateAttribute("nbword")
            nameAttribute.Value = "1"
            modbusitem.Attributes.Append(nameAttribute)
            nameAttribute = doc.CreateAttribute("mask")
            nameAttribute.Value = "ffff"
            modbusitem.Attributes.Append(nameAttribute)
            nameAttribute = doc.CreateAttribute("RangeHi")
            nameAttribute.Value = String.Empty
            modbusitem.Attributes.Append(nameAttribute)
            nameAttribute = doc.CreateAttribute("RangeLo")
            nameAttribute.Value = String.Empty
            modbusitem.Attributes.Append(nameAttribute)
            nameAttribute = doc.CreateAttribute("SigHi")
            nameAttribute.Value = String.Empty
            modbusitem.Attributes.Append(nameAttribute)
            nameAttribute = doc.CreateAttribute("SigLo")
            nameAttribute.Value = String.Empty
            modbusitem.Attributes.Append(nameAttribute)
            Return modbusitem
        End Function

        ''' <summary>
        ''' Item for one word variable inside a request. Its offset is relative to the request's
        ''' first variable, so a variable at 14 in a request starting at 10 gets offset "4". The
        ''' suffix "_Cmd" makes a SHOT item, and any other suffix makes a Data item. The symbol is
        ''' the variable name plus the suffix.
        ''' </summary>
        Private Function getModbusItem(doc As XmlDocument, var As Variabili.Variable, firstVar As Variabili.Variable, suffisso As String) As XmlElement
            Dim symbol As String = var.Nome & suffisso
            Dim isShot As Boolean = suffisso = "_Cmd"
            Dim modbusitem As XmlElement = doc.CreateElement("modbusitem")
            Dim nameAttribute As XmlAttribute = doc.CreateAttribute("ope")
            If (isShot) Then
                nameAttribute.Value = "SHOT"
            Else
                nameAttribute.Value = "Data"
            End If
            modbusitem.Attributes.Append(nameAttribute)
            nameAttribute = doc.CreateAttribute("offset")
            nameAttribute.Value = (var.NumRegistro - firstVar.NumRegistro).ToString
            modbusitem.Attributes.Append(nameAttribute)
            nameAttribute = doc.CreateAttribute("symbol")
            nameAttribute.Value = symbol
            modbusitem.Attributes.Append(nameAttribute)
            nameAttribute = doc.CreateAttribute("nbword")
            ' Two-register variables use one of two nbword codes, chosen by the Inverted word
            ' order. Other sizes use 1.
            If var.NumeroRegistri = 2 Then
                If mInverted Then
                    nameAttribute.Value = "2"
                Else
                    nameAttribute.Value = "32770" 'Presa dagli esempi di aSeguire
                End If
            Else
                nameAttribute.Value = "1"
            End If
            modbusitem.Attributes.Append(nameAttribute)
            nameAttribute = doc.CreateAttribute("mask")
            nameAttribute.Value = "ffff"
            modbusitem.Attributes.Append(nameAttribute)
            ' The range attributes are always written. They are filled only for scaled variables,
            ' with the engineering range as RangeHi/Lo and the raw range as SigHi/Lo, and they are
            ' left empty otherwise.
            If var.Scaled Then
                nameAttribute = doc.CreateAttribute("RangeHi")
                nameAttribute.Value = var.FSIng.ToString
                modbusitem.Attributes.Append(nameAttribute)
                nameAttribute = doc.CreateAttribute("RangeLo")
                nameAttribute.Value = var.ISIng.ToString
                modbusitem.Attributes.Append(nameAttribute)
                nameAttribute = doc.CreateAttribute("SigHi")
                nameAttribute.Value = var.FSTec.ToString
                modbusitem.Attributes.Append(nameAttribute)
                nameAttribute = doc.CreateAttribute("SigLo")
                nameAttribute.Value = var.ISTec.ToString
                modbusitem.Attributes.Append(nameAttribute)
            Else
                nameAttribute = doc.CreateAttribute("RangeHi")
                nameAttribute.Value = String.Empty
                modbusitem.Attributes.Append(nameAttribute)
                nameAttribute = doc.CreateAttribute("RangeLo")
                nameAttribute.Value = String.Empty
                modbusitem.Attributes.Append(nameAttribute)
                nameAttribute = doc.CreateAttribute("SigHi")
                nameAttribute.Value = String.Empty
                modbusitem.Attributes.Append(nameAttribute)
                nameAttribute = doc.CreateAttribute("SigLo")
                nameAttribute.Value = String.Empty
                modbusitem.Attributes.Append(nameAttribute)
            End If
            Return modbusitem
        End Function
        ''' <summary>
        ''' Item for one bit of a word. The symbol is the bit variable's name, and the mask selects
        ''' that bit as four hex digits. For example, Bit 5 gives 1&lt;&lt;5 = 32, written "0020",
        ''' and Bit 10 gives "0400".
        ''' </summary>
        Private Function getModbusItem(doc As XmlDocument, var As Variabili.Variable, firstVar As Variabili.Variable, bitVar As Variabili.VariableBit) As XmlElement
            Dim modbusitem As XmlElement = doc.CreateElement("modbusitem")
            Dim nameAttribute As XmlAttribute = doc.CreateAttribute("ope")
            nameAttribute.Value = "Data"
            modbusitem.Attributes.Append(nameAttribute)
            nameAttribute = doc.CreateAttribute("offset")
            nameAttribute.Value = (var.NumRegistro - firstVar.NumRegistro).ToString
            modbusitem.Attributes.Append(nameAttribute)
            nameAttribute = doc.CreateAttribute("symbol")
            nameAttribute.Value = bitVar.Nome
            modbusitem.Attributes.Append(nameAttribute)
            nameAttribute = doc.CreateAttribute("nbword")
            nameAttribute.Value = "1"
            modbusitem.Attributes.Append(nameAttribute)
            nameAttribute = doc.CreateAttribute("mask")
            nameAttribute.Value = (1 << bitVar.Bit).ToString("X4")
            modbusitem.Attributes.Append(nameAttribute)
            nameAttribute = doc.CreateAttribute("RangeHi")
            nameAttribute.Value = String.Empty
            modbusitem.Attributes.Append(nameAttribute)
            nameAttribute = doc.CreateAttribute("RangeLo")
            nameAttribute.Value = String.Empty
            modbusitem.Attributes.Append(nameAttribute)
            nameAttribute = doc.CreateAttribute("SigHi")
            nameAttribute.Value = String.Empty
            modbusitem.Attributes.Append(nameAttribute)
            nameAttribute = doc.CreateAttribute("SigLo")
            nameAttribute.Value = String.Empty
            modbusitem.Attributes.Append(nameAttribute)
            Return modbusitem
        End Function
        ''' <summary>
        ''' Adds an item for every bit variable that points at this exact Variable object (compared
        ''' by reference) and reports IsOK. Each one is tagged with the request's error report in
        ''' the dictionary. A Nothing dictionary skips only the tagging.
        ''' </summary>
        Private Sub addVariabiliDigitali(modbusRequest As XmlElement, doc As XmlDocument, var As Variabili.Variable, firstVar As Variabili.Variable, shmCSVDictionary As Dictionary(Of String, ShmCSV), errorReportName As String)
            For Each bitVar As Variabili.VariableBit In mBits
                If bitVar.Variabile Is var AndAlso bitVar.IsOK Then
                    Dim modbusitem As XmlElement = getModbusItem(doc, var, firstVar, bitVar)
                    modbusRequest.AppendChild(modbusitem)
                    If shmCSVDictionary IsNot Nothing AndAlso shmCSVDictionary.ContainsKey(bitVar.Nome) Then
                        shmCSVDictionary(bitVar.Nome).ERROR_REPORT = errorReportName
                    End If
                End If
            Next
        End Sub

        ''' <summary>
        ''' Opens a write request for var. It increases the shared request counter, sets the
        ''' attributes and creates the error-report variable before any items are added, so
        ''' errorReportName is ready for tagging. Only coil and holding outputs get a mode value.
        ''' </summary>
        Private Function getWriteRequest(doc As XmlDocument, var As Variabili.Variable, serial As TWS.SerialTWS, nodeVargroupGlobal As XmlNode, nodeSharedMemory As XmlNode, ByRef requestNumber As Integer, ByRef offset As Integer, ByRef errorReportName As String, ByVal shmCSVDictionary As Dictionary(Of String, ShmCSV)) As XmlElement
            Dim io As Boolean = var.TipoIO = Variabili.TypeIO.InOut
            requestNumber += 1
            Dim xmlModbusReq As XmlElement = doc.CreateElement("modbusreq")
            ' attributo "name"
            Dim modbusAttr As XmlAttribute = doc.CreateAttribute("name")
            ' The name joins the type, a 3-digit address and a 3-digit request number, for example
            ' "<NomeTipo> 005 N.003".
            modbusAttr.Value = Me.mNomeTipo & " " & Me.mIndirizzo.ToString("000") & " N." & requestNumber.ToString("000")
            xmlModbusReq.Attributes.Append(modbusAttr)
            ' attributo "mode"
            modbusAttr = doc.CreateAttribute("mode")
            Select Case var.TipoRegistro
                Case TipoVariabiliModbus.CoilOutput
                    modbusAttr.Value = "Write Holding Bits"
                Case TipoVariabiliModbus.HoldingOutput
                    modbusAttr.Value = "Write Holding Registers"
            End Select
            xmlModbusReq.Attributes.Append(modbusAttr)
            ' attributo "address"
            modbusAttr = doc.CreateAttribute("address")
            ' Register numbers are 1-based here and the request address is 0-based, so register 1
            ' is written as address "0".
            modbusAttr.Value = (var.NumRegistro - 1).ToString
            xmlModbusReq.Attributes.Append(modbusAttr)
            Dim node As XmlElement
            ' attributo "nbitem" , ovvero il numero di item, dovrebbe stare dentro la modbusreq di scrittura (request number ) , il modbusitem, è l'offset delle variabili dentro quella modbusreq 
            modbusAttr = doc.CreateAttribute("nbitem")
            modbusAttr.Value = var.NumeroRegistri.ToString
            xmlModbusReq.Attributes.Append(modbusAttr)
            modbusAttr = doc.CreateAttribute("slave")
            modbusAttr.Value = Me.mIndirizzo.ToString
            xmlModbusReq.Attributes.Append(modbusAttr)
            modbusAttr = doc.CreateAttribute("call")
            With mTWS
                ' InOut variables are written only on call. Otherwise the write is periodic when
                ' the TWS4 family has periodic writes enabled, and it is sent on change in every
                ' other case.
                If io Then
                    modbusAttr.Value = "OnCall"
                ElseIf .IsTWS4_Family AndAlso .ParametriStraton.ModbusWritePeriodic Then
                    modbusAttr.Value = "Periodic(" & mScanRate & "," & mScanRateOnError & ")"
                Else
                    modbusAttr.Value = "OnChange"
                End If
            End With
            xmlModbusReq.Attributes.Append(modbusAttr)
            modbusAttr = doc.CreateAttribute("timeout")
            modbusAttr.Value = serial.RequestTimeout.ToString
            xmlModbusReq.Attributes.Append(modbusAttr)
            modbusAttr = doc.CreateAttribute("retry")
            ' The retry attribute is the configured count plus one. For example, RequestNtry 2
            ' becomes "3".
            modbusAttr.Value = (serial.RequestNtry + 1).ToString
            xmlModbusReq.Attributes.Append(modbusAttr)

            nodeVargroupGlobal.AppendChild(GetErrorReportElement(doc, requestNumber, xmlModbusReq, nodeSharedMemory, offset, errorReportName, shmCSVDictionary))

            If var.Enabled Then
                ' An enabled InOut variable gets two items at offset 0, one with "_W" added to its
                ' symbol and one "_Cmd" SHOT item. Each is tagged with the error report under its
                ' suffixed name.
                If io Then
                    node = getModbusItem(doc, var, var, "_W")
                    xmlModbusReq.AppendChild(node)
                    If shmCSVDictionary.ContainsKey(var.Nome & "_W") Then
                        shmCSVDictionary(var.Nome & "_W").ERROR_REPORT = errorReportName
                    End If

                    node = getModbusItem(doc, var, var, "_Cmd")
                    xmlModbusReq.AppendChild(node)
                    If shmCSVDictionary.ContainsKey(var.Nome & "_Cmd") Then
                        shmCSVDictionary(var.Nome & "_Cmd").ERROR_REPORT = errorReportName
                    End If
                Else
                    node = getModbusItem(doc, var, var, "")
                    xmlModbusReq.AppendChild(node)
                    If shmCSVDictionary.ContainsKey(var.Nome) Then
                        shmCSVDictionary(var.Nome).ERROR_REPORT = errorReportName
                    End If
                End If
            End If
            ' Bits are added even when the word itself is disabled, which is why disabled
            ' variables with digital vars still open a request.
            addVariabiliDigitali(xmlModbusReq, doc, var, var, shmCSVDictionary, errorReportName)
            Return xmlModbusReq
        End Function

        ''' <summary>
        ''' Opens a read request for var. It matches getWriteRequest in naming, addressing, timeout
        ''' and retries, but it is always periodic at the module's scan rates. All four register
        ''' types have a read mode.
        ''' </summary>
        Private Function getReadRequest(doc As XmlDocument, var As Variabili.Variable, serial As TWS.SerialTWS, nodeVargroupGlobal As XmlNode, nodeSharedMemory As XmlNode, ByRef requestNumber As Integer, ByRef offset As Integer, ByRef errorReportName As String, ByVal shmCSVDictionary As Dictionary(Of String, ShmCSV)) As XmlElement
            requestNumber += 1
            Dim xmlModbusReq As XmlElement = doc.CreateElement("modbusreq")
            ' attributo "name"
            Dim modbusAttr As XmlAttribute = doc.CreateAttribute("name")
            modbusAttr.Value = Me.mNomeTipo & " " & Me.mIndirizzo.ToString("000") & " N." & requestNumber.ToString("000")
            xmlModbusReq.Attributes.Append(modbusAttr)
            ' attributo "mode"
            modbusAttr = doc.CreateAttribute("mode")
            Select Case var.TipoRegistro
                Case TipoVariabiliModbus.HoldingOutput
                    modbusAttr.Value = "Read Holding Registers"
                Case TipoVariabiliModbus.CoilOutput
                    modbusAttr.Value = "Read Coil Bits"
                Case TipoVariabiliModbus.InputDiscrete
                    modbusAttr.Value = "Read Input Bits"
                Case TipoVariabiliModbus.Input
                    modbusAttr.Value = "Read Input Registers"
            End Select
            xmlModbusReq.Attributes.Append(modbusAttr)
            ' attributo "address"
            modbusAttr = doc.CreateAttribute("address")
            modbusAttr.Value = (var.NumRegistro - 1).ToString
            xmlModbusReq.Attributes.Append(modbusAttr)
            Dim node As XmlElement
            ' attributo "nbitem" , ovvero il numero di item, dovrebbe stare dentro la modbusreq di scrittura (request number ) , il modbusitem, è l'offset delle variabili dentro quella modbusreq 
            Dim val As Integer = var.NumeroRegistri
            modbusAttr = doc.CreateAttribute("nbitem")
            modbusAttr.Value = val.ToString
            xmlModbusReq.Attributes.Append(modbusAttr)
            modbusAttr = doc.CreateAttribute("slave")
            modbusAttr.Value = Me.mIndirizzo.ToString
            xmlModbusReq.Attributes.Append(modbusAttr)
            modbusAttr = doc.CreateAttribute("call")
            modbusAttr.Value = "Periodic(" & mScanRate & "," & mScanRateOnError & ")"
            xmlModbusReq.Attributes.Append(modbusAttr)
            modbusAttr = doc.CreateAttribute("timeout")
            modbusAttr.Value = serial.RequestTimeout.ToString
            xmlModbusReq.Attributes.Append(modbusAttr)
            modbusAttr = doc.CreateAttribute("retry")
            modbusAttr.Value = (serial.RequestNtry + 1).ToString
            xmlModbusReq.Attributes.Append(modbusAttr)

            nodeVargroupGlobal.AppendChild(GetErrorReportElement(doc, requestNumber, xmlModbusReq, nodeSharedMemory, offset, errorReportName, shmCSVDictionary))

            If var.Enabled Then
                node = getModbusItem(doc, var, var, "")
                xmlModbusReq.AppendChild(node)
                If shmCSVDictionary.ContainsKey(var.Nome) Then
                    shmCSVDictionary(var.Nome).ERROR_REPORT = errorReportName
                End If
            End If
            addVariabiliDigitali(xmlModbusReq, doc, var, var, shmCSVDictionary, errorReportName)
            Return xmlModbusReq
        End Function
#End Region
#Region " Calcolo Occupazione "
        ''' <summary>
        ''' Estimates how much of the scan period this module's polling takes. Enabled variables are
        ''' grouped in SortDefault order by register type and data type. Each group adds a fixed
        ''' number of characters plus a number that grows with its span, and then characters and
        ''' group count are turned into milliseconds and a percentage of ScanRate. With no
        ''' variables, only the counters are reset.
        ''' </summary>
        Public Function CalcolaOccupazione(ByVal baudrate As Integer) As Double
            mCaratteri = 0
            mBlocchi = 0
            If Variables.Count = 0 = False Then
                Variables.SortDefault()

                Dim i, j As Integer
                Dim var, var2 As Variabili.Variable
                Dim nbitem, nbitem2, maxWord As Integer
                Dim isDiscreta As Boolean
                For i = 0 To Variables.Count - 1
                    var = Variables.Item(i)
                    If var.Enabled Then
                        nbitem = var.NumeroRegistri
                        isDiscreta = (var.TipoRegistro = TipoVariabiliModbus.CoilOutput) Or (var.TipoRegistro = TipoVariabiliModbus.InputDiscrete)
                        If isDiscreta Then
                            ' Bit-type registers pack 16 to a word, so their span may be 16 times
                            ' BloccoMax.
                            maxWord = BloccoMax * 16
                        Else
                            maxWord = BloccoMax
                        End If
                        For j = i + 1 To Variables.Count - 1
                            var2 = Variables.Item(j)
                            If (var2.TipoRegistro <> var.TipoRegistro) Or (var2.TipoDato <> var.TipoDato) Then
                                Exit For
                            Else
                                If var2.Enabled Then
                                    nbitem2 = var2.NumRegistro - var.NumRegistro + var2.NumeroRegistri
                                    If nbitem2 <= maxWord Then
                                        'La variabile rientra nella request di modbus
                                        nbitem = nbitem2
                                        i = j
                                    Else
                                        i = j - 1
                                        Exit For
                                    End If
                                End If
                            End If
                        Next
                        'La lista delle variabili o e' finita, oppure ho trovato 
                        'una variabile diversa dalle precedenti
                        If isDiscreta Then
                            ' Example: BloccoMax 4 with holding variables at 1 (1 register) and 3
                            ' (2 registers) gives span 3-1+2 = 4, so the group fits in one block
                            ' with 13+2*4 = 21 characters. A discrete group of 16 items gives
                            ' 14+16\8 = 16 characters.
                            mCaratteri += 14 + nbitem \ 8
                        Else
                            mCaratteri += 13 + 2 * nbitem
                        End If
                        mBlocchi += 1
                    End If
                Next
                Variables.SortStd()
                ' Continuing the example, if Config.IDToBaudrate yields 9600, then 21*12/9600*1000
                ' = 26.25, and 6 for the one block brings it to 32.25 ms. With ScanRate 100 that
                ' is 32.25%. This is Double division, so a ScanRate of 0 gives Infinity rather
                ' than an exception.
                mMillisecondi = mCaratteri * 12 / Config.IDToBaudrate(Me, baudrate) * 1000 + mBlocchi * 6
                mPerc = mMillisecondi / ScanRate * 100
                Return mPerc
            End If
        End Function
#End Region
#Region " Generale "
        ''' <summary>
        ''' A module with no collection (Index -1) leaves out the "n." part. Otherwise the 1-based
        ''' position is shown.
        ''' </summary>
        Public Overrides Function ToString() As String
            If Index = -1 Then
                Return " " & NomeTipo & " - " & Landador.Testi.TestiComuni.Indirizzo & " " & Indirizzo
            Else
                Return " " & NomeTipo & " - n." & Index + 1 & " - " & Landador.Testi.TestiComuni.Indirizzo & " " & Indirizzo
            End If
        End Function

        Public Property TWS() As TWS
            Get
                Return mTWS
            End Get
            Friend Set(ByVal Value As TWS)
                mTWS = Value
                mVariables.TWS = Value
            End Set
        End Property

        Public Property Tipo() As Integer
            Get
                Return mTipo
            End Get
            Set(ByVal Value As Integer)
                mTipo = Value
            End Set
        End Property

        Public Property Versione() As Integer
            Get
                Return mVersione
            End Get
            Set(ByVal value As Integer)
                mVersione = value
            End Set
        End Property

        ''' <summary>
        ''' Settings describing this module type. User types are looked up by NomeTipo, first in the
        ''' TWS's own user modules and then in Config. Other types come from Config by Tipo and
        ''' Versione. Generic modules build a fresh description on every read from the current
        ''' variables, so it reflects later edits.
        ''' </summary>
        Public ReadOnly Property ImpostazioniModulo() As ImpostazioniModulo
            Get
                If mImpostazioniModulo Is Nothing OrElse Tipo = Config.TipoModulo.ZSemGeneric Then
                    If Tipo = Config.TipoModulo.User Then
                        'Modulo Custom di TWS o di Config
                        If mTWS IsNot Nothing Then mImpostazioniModulo = mTWS.ImpostazioniModuliUser.GetModulo(NomeTipo)
                        If mImpostazioniModulo Is Nothing Then mImpostazioniModulo = Config.ImpostazioniModuliUser.GetModulo(NomeTipo)
                    ElseIf Tipo = Config.TipoModulo.ZSemGeneric Then
                        'Modulo Generic
                        mImpostazioniModulo = New ImpostazioniModulo
                        With mImpostazioniModulo
                            .NomeTipo = "Generic"
                            .Tipo = Config.TipoModulo.User
                            .Versione = Versione
                            .BloccoMax = BloccoMax
                            .Inverted = Inverted
                            .Variables = New Variabili.Variables(Variabili.VariableType.Modules)
                            .Variables.AddRange(Variables.DeepClone())
                            For i As Integer = 0 To .Variables.Count - 1
                                ' Each cloned variable takes the live variable's name as its ID,
                                ' and its description becomes the fixed description, or its name
                                ' when the description is empty. This relies on DeepClone keeping
                                ' the order.
                                .Variables(i).ID = Variables(i).Nome
                                If String.IsNullOrEmpty(Variables(i).Descrizione) Then
                                    .Variables(i).DescrizioneFissa = Variables(i).Nome
                                Else
                                    .Variables(i).DescrizioneFissa = Variables(i).Descrizione
                                End If
                            Next
                            .Registri = New Registri
                            .Bits = New Variabili.VariablesBit
                        End With
                    Else
                        mImpostazioniModulo = Config.ImpostazioniModuli.GetImpostazioniModulo(Tipo, Versione)
                    End If
                End If
                Return mImpostazioniModulo
            End Get
        End Property

        Public Property BloccoMax() As Integer
            Get
                Return mBloccoMax
            End Get
            Set(ByVal Value As Integer)
                mBloccoMax = Value
            End Set
        End Property

        Property Registri As Registri
            Get
                Return mRegistri
            End Get
            Set(value As Registri)
                mRegistri = value
            End Set
        End Property

        Public Property Inverted As Boolean
            Get
                Return mInverted
            End Get
            Set(value As Boolean)
                mInverted = value
            End Set
        End Property

        ''' <summary>
        ''' Text form of Inverted, which CodesysModuleIDAL passes as a channel-group parameter.
        ''' </summary>
        Private ReadOnly Property InvertedToString() As String
            Get
                If mInverted Then
                    Return "Yes"
                Else
                    Return "No"
                End If
            End Get
        End Property

        Public ReadOnly Property NumeroRegistri() As Integer
            Get
                Return Registri.Count
            End Get
        End Property

        ''' <summary>
        ''' 1-based position in the owning collection, which is 0 when the module has no collection.
        ''' </summary>
        ReadOnly Property Numero() As Integer
            Get
                Return Index + 1
            End Get
        End Property

        Overridable Property Indirizzo() As Integer
            Get
                Return mIndirizzo
            End Get
            Set(ByVal Value As Integer)
                mIndirizzo = Value
            End Set
        End Property

        Property ScanRate As Integer
            Get
                Return mScanRate
            End Get
            Set(value As Integer)
                mScanRate = value
            End Set
        End Property

        Property ScanRateOnError As Integer
            Get
                Return mScanRateOnError
            End Get
            Set(value As Integer)
                mScanRateOnError = value
            End Set
        End Property

        Public Property NomeTipo() As String
            Get
                Return mNomeTipo
            End Get
            Set(ByVal Value As String)
                mNomeTipo = Value
            End Set
        End Property

        ''' <summary>
        ''' Display label of the form "name (address)". Generic modules show the localized generic
        ''' text instead of their type name.
        ''' </summary>
        Public ReadOnly Property StrNomeIndirizzo() As String
            Get
                Dim nome As String
                If Tipo = Config.TipoModulo.ZSemGeneric Then
                    nome = TestiNs.TestiLoc.frmMain.Generico
                ElseIf Tipo = Config.TipoModulo.User Then
                    nome = mNomeTipo
                Else
                    nome = NomeTipo
                End If
                Return nome & " (" & Indirizzo & ")"
            End Get
        End Property

        Public ReadOnly Property Perc() As Double
            Get
                Return mPerc
            End Get
        End Property

        Public ReadOnly Property Blocchi() As Integer
            Get
                Return mBlocchi
            End Get
        End Property

        Public ReadOnly Property Millisecondi() As Double
            Get
                Return mMillisecondi
            End Get
        End Property

        Public ReadOnly Property IsRTU() As Boolean
            Get
                Return Config.IsRTU(mTipo)
            End Get
        End Property

        ''' <summary>
        ''' Index of the first EEPROM register, or -1 if there is none.
        ''' </summary>
        Public ReadOnly Property FirstRegEEPROM() As Integer
            Get
                For i As Integer = 0 To Registri.Count - 1
                    If Registri(i).EEprom Then Return i
                Next
                Return -1
            End Get
        End Property

        Public ReadOnly Property NumRegEEPROM() As Integer
            Get
                Dim i As Integer
                For Each r As Registro In Registri
                    If r.EEprom Then i += 1
                Next
                Return i
            End Get
        End Property

        Public ReadOnly Property Parent() As Moduli
            Get
                Return mParent
            End Get
        End Property

        ''' <summary>
        ''' Position in the owning collection. Setting it removes the module and inserts it again,
        ''' so the value is taken as an index after the removal. For example, moving from 0 to 2 in
        ''' a list of four leaves the module at index 2. Without a collection, the getter returns -1
        ''' and the setter does nothing.
        ''' </summary>
        Public Property Index() As Integer
            Get
                If mParent Is Nothing Then
                    Return -1
                Else
                    Return mParent.IndexOf(Me)
                End If
            End Get
            Set(ByVal Value As Integer)
                If mParent IsNot Nothing Then
                    Dim i As Integer = mParent.IndexOf(Me)
                    If Value <> i Then
                        mParent.Remove(Me)
                        mParent.Insert(Value, Me)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Creates a new, separate module of the same type and version from the configuration.
        ''' </summary>
        Public Function GetNewModulo() As Modulo
            Return Config.ImpostazioniModuli.GetNewModulo(mTipo, mVersione)
        End Function
#End Region
#Region "New"
        Protected Sub New()
        End Sub
#End Region
#Region "Variables"
        ''' <summary>
        ''' Returns the first variable with this register number and register type, or Nothing.
        ''' </summary>
        Public Function GetVariableFromAddress(ByVal tipo As ZNET.Modbus.TipoVariabiliModbus, ByVal indirizzo As Integer) As Variabili.Variable
            For Each v As Variabili.Variable In Variables
                If v.NumRegistro = indirizzo AndAlso v.TipoRegistro = tipo Then
                    Return v
                End If
            Next
            Return Nothing
        End Function
        ''' <summary>
        ''' Gives default names to enabled variables and bits, only to those without a name unless
        ''' force is set. The base name is "M&lt;address&gt;_&lt;ID&gt;" with spaces turned into
        ''' underscores: address 3 and ID "Temp In" give "M3_Temp_In". A name held by a variable or
        ''' bit of another module gets "_1", "_2" and so on until it is free. A name already held by
        ''' this module counts as free, so running this again keeps existing names.
        ''' </summary>
        Public Sub AddVariableNames(Optional ByVal force As Boolean = False)
            For Each v As Variabili.Variable In Variables
                If v.Enabled Then
                    If String.IsNullOrEmpty(v.Nome) OrElse force Then
                        Dim baseName As String = "M" & Indirizzo & "_" & v.ID.Replace(" ", "_")
                        Dim name As String = baseName
                        Dim j As Integer = 0
                        Dim v2 As Variabili.Variable
                        Dim b As Variabili.VariableBit
                        Do
                            ' Word variables are checked first. Bits are checked only when no word
                            ' variable has the name.
                            v2 = TWS.GetVariabileFromName(name)
                            If v2 Is Nothing Then
                                b = TWS.GetVariabileBitFromName(name)
                                If b Is Nothing Then
                                    Exit Do
                                ElseIf b.Modulo IsNot Me Then
                                    j += 1
                                    name = baseName & "_" & j
                                Else
                                    Exit Do
                                End If
                            ElseIf v2.Modulo Is Me Then
                                Exit Do
                            Else
                                j += 1
                                name = baseName & "_" & j
                            End If
                        Loop
                        v.Nome = name
                    End If
                End If
            Next
            ' Same naming rules as the loop above, applied to bit variables.
            For Each b As Variabili.VariableBit In Bits
                If b.Enabled Then
                    If String.IsNullOrEmpty(b.Nome) OrElse force Then
                        Dim baseName As String = "M" & Indirizzo & "_" & b.ID.Replace(" ", "_")
                        Dim name As String = baseName
                        Dim j As Integer = 0
                        Dim v2 As Variabili.Variable
                        Dim b2 As Variabili.VariableBit
                        Do
                            v2 = TWS.GetVariabileFromName(name)
                            If v2 Is Nothing Then
                                b2 = TWS.GetVariabileBitFromName(name)
                                If b2 Is Nothing Then
                                    Exit Do
                                ElseIf b2.Modulo IsNot Me Then
                                    j += 1
                                    name = baseName & "_" & j
                                Else
                                    Exit Do
                                End If
                            ElseIf v2.Modulo Is Me Then
                                Exit Do
                            Else
                                j += 1
                                name = baseName & "_" & j
                            End If
                        Loop
                        b.Nome = name
                    End If
                End If
            Next
        End Sub

        ''' <summary>
        ''' Unlike AddVariableNames, any existing holder of the name forces a suffix, including this
        ''' module. The result is a name that no variable or bit in the TWS uses yet.
        ''' </summary>
        Public Function GetVariableName(ByVal ID As String) As String
            Dim baseName As String = GetVariableBaseName(ID)
            Dim name As String = baseName
            Dim j As Integer = 0
            Do Until TWS.GetVariabileFromName(name) Is Nothing AndAlso TWS.GetVariabileBitFromName(name) Is Nothing
                j += 1
                name = baseName & "_" & j
            Loop
            Return name
        End Function
        Public Function GetVariableBaseName(ByVal ID As String) As String
            ' A blank or whitespace-only ID gives just "M<address>".
            If ID.IsEmptyOrWhiteSpace Then
                Return "M" & Indirizzo
            Else
                Return "M" & Indirizzo & "_" & ID.Replace(" ", "_")
            End If
        End Function

        ''' <summary>
        ''' Base behaviour: no scaling is known, so isOk is False and both limits are 0. Derived
        ''' types override this.
        ''' </summary>
        Public Overridable Sub GetScalatura(ByVal varNumber As Integer, ByRef isOk As Boolean, ByRef valIS As Double, ByRef valFS As Double)
            isOk = False
            valIS = 0
            valFS = 0
        End Sub
#End Region
#Region " CodesysModuleIDAL "
        ''' <summary>
        ''' Builds the IDAL descriptor for this slave: one parent module with a child for each run
        ''' of related variables, and channels under each child. byteIn, byteOut, byteDiag and
        ''' nodeID are running counters shared across modules, so they are passed ByRef and left
        ''' advanced for the next module. The result is Nothing when there are no variables, when
        ''' the address is outside every Modbus master serial's slave range, or when no child was
        ''' produced.
        ''' </summary>
        Public Function CodesysModuleIDAL(ByRef byteIn As Integer, ByRef byteOut As Integer, ByRef byteDiag As Integer, ByRef nodeID As Integer) As Codesys._MODULE
            If mVariables.Count = 0 OrElse GetSerialPort() = -1 Then
                Return Nothing
            End If
            Dim al As New Codesys._MODULE
            al.Modulo = Me
            With al
                ._SECTION_NAME = "IDAL_IO_Combo"
                ._INDEX_IN_PARENT = "1"
                ._MODULE_NAME = "M" & Indirizzo.ToString("000") & " - " & NomeTipo
                ._NODE_ID = nodeID
                nodeID += 1
                ._IECIN = byteIn
                ._IECOUT = byteOut
                ._IECDIAG = byteDiag
                ' The parent module takes one node ID and 4 diagnostic bytes.
                byteDiag += 4
            End With
            Dim iparent As Integer = 0
            Dim currentVar As Variabili.Variable
            Dim i As Integer
            mVariables.SortStd()
            For i = 0 To mVariables.Count - 1
                currentVar = mVariables(i)
                If currentVar.Enabled AndAlso Not String.IsNullOrEmpty(currentVar.Nome) Then
                    Dim a2 As New Codesys._MODULE
                    Select Case currentVar.TipoRegistro
                        Case TipoVariabiliModbus.CoilOutput, TipoVariabiliModbus.InputDiscrete
                            With a2
                                ._INDEX_IN_PARENT = (iparent + 1).ToString()
                                ._NODE_ID = iparent
                                ._IECIN = byteIn
                                ._IECOUT = byteOut
                                ._IECDIAG = byteDiag
                                ' The comment string is built from the serial index returned by
                                ' GetSerialPort plus 3 and the variable's TWS5 notation with "z:"
                                ' removed.
                                ._COMMENT = "prot" & (GetSerialPort() + 3) & "://" & currentVar.NotazioneTWS5.Replace("z:", String.Empty)
                                byteDiag += 4
                                ' "TagName" is a placeholder. It is replaced by the module name
                                ' once that name is built, and the "1" in Parameters(1) is
                                ' overwritten with the real channel count by addCodesysChannels.
                                .Parameters.Add("TagName")
                                .Parameters.Add("1")
                                If currentVar.TipoIO = Variabili.TypeIO.In Then
                                    ._SECTION_NAME = "IDAL_IO_Combo_DI"
                                    ._MODULE_NAME = ._MODULE_NAME & "M" & Indirizzo.ToString("000") & "_" & ._INDEX_IN_PARENT & "_DI"
                                Else
                                    ._SECTION_NAME = "IDAL_IO_Combo_DO"
                                    ._MODULE_NAME = ._MODULE_NAME & "M" & Indirizzo.ToString("000") & "_" & ._INDEX_IN_PARENT & "_DO"
                                    .Parameters.Add("0")
                                End If
                                .Parameters(0) = ._MODULE_NAME
                            End With
                            ' addCodesysChannels moves i ByRef to the last variable it took in, so
                            ' the For loop skips the variables already placed in this child.
                            addCodesysChannels(byteIn, byteOut, byteDiag, a2, i)
                            al.Modules.Add(a2)
                            iparent += 1
                            ' Each child uses 8 diagnostic bytes in total: 4 when its fields are
                            ' set and 4 after its channels are added.
                            byteDiag += 4
                        Case TipoVariabiliModbus.HoldingOutput, TipoVariabiliModbus.Input
                            With a2
                                ._INDEX_IN_PARENT = (iparent + 1).ToString()
                                ._NODE_ID = iparent
                                ._IECIN = byteIn
                                ._IECOUT = byteOut
                                ._IECDIAG = byteDiag
                                ._COMMENT = "prot" & (GetSerialPort() + 3) & "://" & currentVar.NotazioneTWS5.Replace("z:", String.Empty)
                                byteDiag += 4
                                .Parameters.Add("TagName")
                                .Parameters.Add("1")
                                ' Word children add three more parameters: word order, signedness
                                ' and size. Outputs get one more "0", just as the discrete outputs
                                ' above do.
                                .Parameters.Add(Me.InvertedToString)
                                .Parameters.Add(currentVar.SignedToString)
                                .Parameters.Add(currentVar.DimensioToString)
                                If currentVar.TipoIO = Variabili.TypeIO.In Then
                                    ._SECTION_NAME = "IDAL_IO_Combo_AI"
                                    ._MODULE_NAME = ._MODULE_NAME & "M" & Indirizzo.ToString("000") & "_" & ._INDEX_IN_PARENT & "_AI"
                                Else
                                    ._SECTION_NAME = "IDAL_IO_Combo_AO"
                                    ._MODULE_NAME = ._MODULE_NAME & "M" & Indirizzo.ToString("000") & "_" & ._INDEX_IN_PARENT & "_AO"
                                    .Parameters.Add("0")
                                End If
                                .Parameters(0) = ._MODULE_NAME
                            End With
                            addCodesysChannels(byteIn, byteOut, byteDiag, a2, i)
                            al.Modules.Add(a2)
                            iparent += 1
                            byteDiag += 4
                    End Select
                End If
            Next
            mVariables.SortStd()
            If al.Modules.Count = 0 Then
                Return Nothing
            Else
                Return al
            End If
        End Function

        ''' <summary>
        ''' Returns this module's position among the Modbus master serials only, counting just those
        ''' serials whose slave range does not hold the address. For example, with serials [master
        ''' 1-10, slave, master 11-20], address 15 gives 1. It returns -1 when no master covers the
        ''' address.
        ''' </summary>
        Public Function GetSerialPort() As Integer
            Dim i As Integer = 0
            Dim serial As TWS.SerialTWS
            For Each serial In mTWS.Serials
                If serial.Task = ZNET.TWS.SerialTask.MasterModbus Then
                    If mIndirizzo >= serial.FirstSlave AndAlso mIndirizzo <= serial.LastSlave Then
                        Return i
                    Else
                        i += 1
                    End If
                End If
            Next
            Return -1
        End Function

        ''' <summary>
        ''' Fills one child with channels, starting at mVariables(i). It takes the following
        ''' variables while they keep the same register type, data type and direction and follow
        ''' exactly one slot after another, and while the span stays within 16 registers. 32-bit
        ''' types use two registers per slot, which limits them to 8 channels. Each channel sets the
        ''' variable's Offset and collects the variable's enabled bits. On return, i is the last
        ''' variable taken in.
        ''' </summary>
        Private Sub addCodesysChannels(ByRef byteIn As Integer, ByRef byteOut As Integer, ByRef byteDiag As Integer, ByVal al As Codesys._MODULE, ByRef i As Integer)
            Dim ch As Codesys._CHANNEL
            Dim iparent As Integer = 1
            Dim startVar As Variabili.Variable = mVariables(i)
            Dim currentVar As Variabili.Variable = startVar
            Dim j, nbitem As Integer
            nbitem = 1
            Dim maxitem As Integer = 16
            Dim iBit As Integer = 0
            If startVar.TipoDato = Variabili.TipiDatoVar.REAL OrElse startVar.TipoDato = Variabili.TipiDatoVar.DINT OrElse startVar.TipoDato = Variabili.TipiDatoVar.UDINT Then
                nbitem = 2
            End If
            Do
                ch = New Codesys._CHANNEL
                With ch
                    ._INDEX_IN_PARENT = iparent.ToString
                    If currentVar.Enabled AndAlso Not String.IsNullOrEmpty(currentVar.Nome) Then
                        ._COMMENT = currentVar.Nome
                    Else
                        ._COMMENT = String.Empty
                    End If
                    .Variable = currentVar
                    If currentVar.TipoIO = Variabili.TypeIO.In Then
                        Select Case currentVar.TipoDato
                            Case Variabili.TipiDatoVar.BOOL
                                ._SECTION_NAME = "BitInput"
                                .CHANNEL_TYPE = Codesys.CHANNEL_TYPE.X
                                ' Only the first BOOL reserves a new 4-byte block. Later bits
                                ' share that address and differ by BIT. For example, with byteIn 8
                                ' the first bit moves byteIn to 12 and gets ADDRESS (12-4)\2 = 4
                                ' and Offset 4*2*16+0+1 = 129, and the next bit gets Offset 130.
                                If iBit = 0 Then byteIn += 4
                                .ADDRESS = (byteIn - 4) \ 2
                                .BIT = iBit
                                currentVar.Offset = .ADDRESS * 2 * 16 + iBit + 1
                                iBit += 1
                            Case Variabili.TipiDatoVar.INT, Variabili.TipiDatoVar.SINT,
                                 Variabili.TipiDatoVar.DINT, Variabili.TipiDatoVar.REAL, Variabili.TipiDatoVar.UDINT
                                ._SECTION_NAME = "DIntInput"
                                .CHANNEL_TYPE = Codesys.CHANNEL_TYPE.D
                                ' Each word channel takes 4 bytes. With byteIn 8 it gets ADDRESS
                                ' 8\4 = 2 and Offset 2*2+1 = 5, and byteIn becomes 12.
                                .ADDRESS = byteIn \ 4
                                currentVar.Offset = .ADDRESS * 2 + 1
                                byteIn += 4
                        End Select
                        ._CHANNEL_MODE = Codesys.CHANNEL_MODE.I
                    Else
                        Select Case currentVar.TipoDato
                            Case Variabili.TipiDatoVar.BOOL
                                ._SECTION_NAME = "BitOutput"
                                .CHANNEL_TYPE = Codesys.CHANNEL_TYPE.X
                                If iBit = 0 Then byteOut += 4
                                .ADDRESS = (byteOut - 4) \ 2
                                .BIT = iBit
                                currentVar.Offset = .ADDRESS * 2 * 16 + iBit + 1
                                iBit += 1
                            Case Variabili.TipiDatoVar.INT, Variabili.TipiDatoVar.SINT,
                                 Variabili.TipiDatoVar.DINT, Variabili.TipiDatoVar.REAL, Variabili.TipiDatoVar.UDINT
                                ._SECTION_NAME = "DIntOutput"
                                .CHANNEL_TYPE = Codesys.CHANNEL_TYPE.D
                                .ADDRESS = byteOut \ 4
                                currentVar.Offset = .ADDRESS * 2 + 1
                                byteOut += 4
                        End Select
                        ._CHANNEL_MODE = Codesys.CHANNEL_MODE.Q
                    End If
                    Dim vb As Variabili.VariableBit
                    For Each vb In mBits
                        If vb.Enabled AndAlso vb.Variabile Is currentVar Then
                            If vb.IsOPC Then
                                ' OPC bits get a bit-level offset inside their word. For example,
                                ' a word at Offset 5 and Bit 3 give (5-1)*16+3+1 = 68. Other bits
                                ' are set to 0.
                                vb.Offset = (currentVar.Offset - 1) * 16 + vb.Bit + 1
                            Else
                                vb.Offset = 0
                            End If
                            .Bits.Add(vb)
                        End If
                    Next
                End With
                al.Channels.Add(ch)
                ' An output word that carries bits must have a child to itself. The loop stops
                ' here without moving i, so i stays on this variable.
                If currentVar.TipoIO <> Variabili.TypeIO.In AndAlso currentVar.HasDigitalVar Then
                    'Non si possono inserire variabili INT, REAL e dei bit sullo stesso byte
                    Exit Do
                Else
                    i += 1
                End If
                ' If i has run past the end, the caller's loop ends on its next step.
                If i > mVariables.Count - 1 Then
                    Exit Do
                Else
                    currentVar = mVariables(i)
                    With currentVar
                        ' The slot check requires the next register to be exactly start +
                        ' nbitem*iparent. For example, a start at 10 with 2-register data and 2
                        ' channels already placed expects register 14.
                        If .TipoRegistro = startVar.TipoRegistro AndAlso .TipoDato = startVar.TipoDato AndAlso .TipoIO = startVar.TipoIO AndAlso (.NumRegistro - startVar.NumRegistro + nbitem <= maxitem) AndAlso .NumRegistro = startVar.NumRegistro + nbitem * iparent Then
                            'La variabile rientra nella request di modbus
                            If .TipoIO <> Variabili.TypeIO.In AndAlso .HasDigitalVar Then
                                'Non si possono inserire variabili INT, REAL e dei bit sullo stesso byte
                                i -= 1
                                Exit Do
                            Else
                                iparent += 1
                            End If
                        Else
                            ' The variable does not fit, so i steps back to the last variable
                            ' taken in, and the caller's Next will start a new child with this
                            ' one.
                            i -= 1
                            Exit Do
                        End If
                    End With
                End If
            Loop
            Dim nEmpty As Integer = 0
            ' Trailing channels with no comment belong to disabled or unnamed variables and are
            ' removed, except for the first channel. The count shrinks to match.
            For j = al.Channels.Count - 1 To 1 Step -1
                If Not String.IsNullOrEmpty(al.Channels(j)._COMMENT) Then
                    Exit For
                Else
                    nEmpty += 1
                    al.Channels.RemoveAt(j)
                End If
            Next
            iparent = iparent - nEmpty
            If iparent >= 1 Then al._COMMENT &= "-" & iparent.ToString
            al.Parameters(1) = iparent.ToString()
            If startVar.TipoDato <> Variabili.TipiDatoVar.BOOL Then
                If startVar.TipoIO = Variabili.TypeIO.In Then
                    ' Word channels get back their 4 bytes for each removed channel. Bit channels
                    ' share one block, so there is nothing to give back.
                    byteIn = byteIn - 4 * nEmpty
                Else
                    byteOut = byteOut - 4 * nEmpty
                End If
            End If
            ' Counters that are not on a 4-byte boundary are rounded up by 2. For example, 10
            ' becomes 12.
            If (byteIn Mod 4) > 0 Then byteIn += 2
            If (byteOut Mod 4) > 0 Then byteOut += 2
        End Sub
#End Region

#End Region
    End Class

End Namespace
