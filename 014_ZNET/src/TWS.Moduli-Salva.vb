' Manages the project's module list and saves the project to disk. Modules are found by address,
' added at the first free address, and removed together with the variables and data-recorder
' channels that refer to them. Salva clears the project INI and rebuilds its sections according to
' the project type, then writes it out. Only after that write succeeds does it store the log
' settings and call salvaFiles, which for ZNET projects writes each device file and records its
' content in StatoDownload.
Option Strict On

Imports ZNET.Config.TWS
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports Landador.Utility.Stringhe
Imports ZNET.Variabili
Imports ZNET.Moduli
Imports Landador.McLog
Imports ZNET.DataRec
Imports ZNET.TestiNs

Imports Landador.Testi

Partial Public Class TWS

#Region "Conf3"
#End Region


    ''' <summary>
    ''' Scans Moduli in list order and returns the first module whose address matches, or Nothing
    ''' when no module has that address.
    ''' </summary>
    Public Function AddressToModulo(ByVal indirizzo As Integer) As ZNET.Moduli.Modulo
        For Each m As ZNET.Moduli.Modulo In Me.Moduli
            If m.Indirizzo = indirizzo Then
                Return m
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Runs the same scan as AddressToModulo but returns only whether a match exists. Exit For
    ''' stops at the first hit.
    ''' </summary>
    Public Function IsIndirizzoPresente(ByVal indirizzo As Integer) As Boolean
        Dim bAns As Boolean = False
        For Each m As ZNET.Moduli.Modulo In Me.Moduli
            If m.Indirizzo = indirizzo Then
                bAns = True
                Exit For
            End If
        Next

        Return bAns
    End Function

    ''' <summary>
    ''' MODULO_USER15 builds a USER module with an empty type, and USER uses tipoUser. Any other
    ''' type comes from the ImpostazioniModuli factory, and only that path uses versione.
    ''' </summary>
    Public Function AggiungiModulo(ByVal tipo As Integer, Optional ByVal versione As Integer = 0, Optional ByVal tipoUser As String = "") As ZNET.Moduli.Modulo
        Dim m As ZNET.Moduli.Modulo
        If tipo = Config.TipoCompatibilita.MODULO_USER15 Then
            m = New ZNET.Moduli.USER(String.Empty)
        ElseIf tipo = Config.TipoCompatibilita.USER Then
            m = New ZNET.Moduli.USER(tipoUser)
        Else
            m = ZNET.Config.ImpostazioniModuli.GetNewModulo(tipo, versione)
        End If

        ' MASTER and RTU1 modules are only returned: they get no address and are not added to
        ' Moduli. Every other type takes primoIndirizzoLibero and starts with its register address
        ' equal to that address.
        Select Case tipo
            Case Config.TipoCompatibilita.MASTER, Config.TipoCompatibilita.RTU1

            Case Else
                m.Indirizzo = Me.primoIndirizzoLibero
                m.IndirizzoReg = m.Indirizzo
                Moduli.Add(m)
        End Select
        Return m
    End Function

    Public Sub EliminaModulo(ByVal m As ZNET.Moduli.Modulo)
        ' Walks the variables from the end so that removing an index never shifts an entry that
        ' has not been visited yet. For example, with three variables, removing index 2 leaves
        ' indices 1 and 0 where they were.
        Dim iB As Integer = Me.Variabili.Count - 1
        While iB >= 0
            If Me.Variabili(iB).IndirizzoModulo = m.Indirizzo Then
                Me.Variabili.Remove(iB)
            End If
            iB -= 1
        End While

        ' Data-recorder channels are matched on m.Index, not on the address, and formula channels
        ' are skipped. Channels of later modules shift down by one: if the module at index 2 is
        ' removed, a channel on module 5 becomes module 4.
        If Opzioni.IsDataRecorder Then
            Dim lre As New ArrayList
            For Each row As ZNET.DataRec.DataRecDS.ChannelsRow In Me.DR.Tabelle.Channels
                If Not row.ISFormula Then
                    If row.ModuleNumber = m.Index Then      'canale da eliminare
                        lre.Add(row)
                    ElseIf row.ModuleNumber > m.Index Then 'traslazione indici provenienti dopo     
                        row.ModuleNumber -= 1
                    End If
                End If
            Next
            ' Matching rows are gathered first and removed after the For Each, because removing
            ' rows from the Channels table while enumerating it would break the loop.
            For iR As Integer = 0 To lre.Count - 1
                Me.DR.Tabelle.Channels.RemoveChannelsRow(DirectCast(lre(iR), ZNET.DataRec.DataRecDS.ChannelsRow))
            Next
            lre.Clear()
        End If
        ' The module leaves Moduli only after its variables and channels have been handled.
        Me.Moduli.Remove(m)
    End Sub

    ''' <summary>
    ''' Reads the Appli.ppl template from FileLogDati under the application directory and replaces
    ''' the two placeholder markers with the TCP address and the IsaGraf port. The result is written
    ''' to the project folder. If the template is missing, OpenText throws.
    ''' </summary>
    Private Sub salvaAppliPPL()
        With Me
            Dim sFileAppli As String = "Appli.ppl"
            Dim sFile As String = Landador.Configurazione.App.Directory & "FileLogDati\" & sFileAppli
            Dim sr As IO.StreamReader = IO.File.OpenText(sFile)

            Dim s As New System.Text.StringBuilder(sr.ReadToEnd)
            sr.Close()
            s.Replace("(* StringaDaSostituire *)", .IndirizzoTCP)
            s.Replace("(* StringaDaSostituire2 *)", .PortIsaGraf.ToString)

            sFile = .CartellaProgetto & sFileAppli
            salvaSuFile(s.ToString, sFile)
        End With
    End Sub

    Public Sub Salva(ByVal file As String)
        Me.FileProgetto = file
        ' ControllaVariabiliLog and ControllaAllarmi run before anything is written, so the INI
        ' reflects their result.
        ControllaVariabiliLog()   'Controlla che le variabili non esistano più (salvataggio subdolo)
        ControllaAllarmi()

        Dim ini As New Landador.Configurazione.INI(file)
        ' Clears the whole INI so that sections from items deleted since the last save do not
        ' survive.
        ini.CancellaTutto()
        ini.Sezione = "Generale"
        ini.ScriviChiave("Versione", Landador.Configurazione.App.Versione)
        ini.ScriviChiave(chNomeApp, "Z-NET3")

        Opzioni.WriteToIni(ini)

        ' Only ZNET and MODBUS_MASTER add sections. Any other project type saves just the Generale
        ' section and the options.
        Select Case Me.mTipoProgetto
            Case Config.TipiProgetto.ZNET
                ' These StatoDownload fields are filled here but written to disk later, by
                ' salvaFiles.
                With Me.StatoDownload
                    .Versione = Landador.Configurazione.App.Versione
                    .NomeProgetto = Me.Opzioni.NomeProgetto
                    .AutoreProgetto = Me.Opzioni.AutoreProgetto
                    .DataCreazione = Me.Opzioni.DataCreazione
                    .DataUltimaModifica = Me.Opzioni.DataUltimaModifica
                End With
                ini.Sezione = sezTWS
                ini.ScriviChiave(chTarget, CInt(Me.mTarget))
                ini.ScriviChiave(chIsCodesys, Me.mIsCodesys)
#Region "Conf3"
                ini.ScriviChiave(chIndirizzoTCP, Me.mIndirizzoTCP)
                ini.ScriviChiave(chTimeoutTCP, Me.mTimeoutTCP.ToString)
                ini.ScriviChiave("ScanRate", Me.mScanRate.ToString)

                ini.ScriviChiave(chSlaveAddressTCP, Me.mSlaveAddressTCP)
#End Region
                Dim i As Integer
                Me.MemoriaFlash.WriteToIni(ini)

                ' Writes the four serial ports, each to its own section, sezSerial followed by 0
                ' to 3.
                For i = 0 To 3
                    mSerials(i).WriteToIni(ini, sezSerial & i)
                Next

                Me.Variables.WriteToIni(ini, sezTWS)
                If Me.ModuloRTU1 IsNot Nothing Then
                    Me.ModuloRTU1.Salva(ini, sezRTU1)
                End If
                If Me.ModuloRTU2 IsNot Nothing Then
                    Me.ModuloRTU2.Salva(ini, sezRTU2)
                End If
                ' Writes the module count, then each module to a section numbered from 1. The loop
                ' at 159 removes the next six numbers: with 4 modules, Modulo1 to Modulo4 are
                ' written and Modulo5 to Modulo10 are deleted.
                ini.ScriviChiave(chNumeroModuli, Me.NumeroModuli.ToString)
                For i = 0 To Me.NumeroModuli - 1
                    Me.Moduli(i).Salva(ini, chModulo & (i + 1))
                Next
                For i = Me.NumeroModuli + 1 To Me.NumeroModuli + 6
                    ini.CancellaSezione(chModulo & i)
                Next

                ' The variables section is rebuilt as NumeroVariabili followed by keys numbered
                ' from 1.
                ini.CancellaSezione(sezVariabili)
                ini.Sezione = sezVariabili
                ini.ScriviChiave("NumeroVariabili", Me.Variabili.Count.ToString)
                For i = 0 To Me.Variabili.Count - 1
                    ini.ScriviChiave(chVar & (i + 1), Me.Variabili(i).WriteToIni)
                Next

                Me.AllarmiRTU.WriteToIni(ini)
                ini.Sezione = sezAllarmi
                ' The 8 by 16 alarm grid uses key prefixes of the form i_k_, so group 2, entry 5
                ' writes keys starting with 2_5_. The analog grid that follows uses the same
                ' scheme.
                For i = 0 To 7
                    For k As Integer = 0 To 15
                        Allarmi(i, k).WriteToIni(ini, i.ToString & "_" & k.ToString & "_")
                    Next
                Next
                ini.Sezione = sezAllarmiAna
                For i = 0 To 7
                    For k As Integer = 0 To 15
                        Me.AllarmiAna(i, k).WriteToIni(ini, i.ToString & "_" & k.ToString & "_")
                    Next
                Next
                ini.Sezione = sezAllarmiStd
                ' Standard alarms store their count, then each alarm under the prefix of its
                ' zero-based index.
                ini.ScriviChiave(chNumero, AllarmiStd.Count.ToString)
                For i = 0 To Me.AllarmiStd.Count - 1
                    DirectCast(AllarmiStd(i), Allarme).WriteToIni(ini, i.ToString & "_")
                Next

                ini.Sezione = sezAllarmiAnaStd
                ini.ScriviChiave(chNumero, AllarmiAnaStd.Count.ToString)
                For i = 0 To Me.AllarmiAnaStd.Count - 1
                    DirectCast(AllarmiAnaStd(i), AllarmeAna).WriteToIni(ini, i.ToString & "_")
                Next

                Me.mVarLogEmail.WriteToIni(ini)
                ' Each of the four log groups stores its settings and 20 variables, keyed 0_ to
                ' 19_.
                For i = 0 To 3
                    ini.Sezione = sezVarLog & i
                    Dim v As VarLogGroup = Me.GruppoVarLog(i)
                    ini.ScriviChiave("Enabled", v.Enabled)
                    ini.ScriviChiave(chTrigger, v.Trigger)
                    ini.ScriviChiave(chNumCampioni, v.NumCampioni)
                    ini.ScriviChiave(chPeriodoCamp, v.PeriodoCamp)
                    ini.ScriviChiave(chCSV, v.CSV)
                    For j As Integer = 0 To 19
                        v.Variabili(j).WriteToIni(ini, j.ToString & "_")
                    Next
                    v = Nothing
                Next
                Me.ComandiSMS.WriteToIni(ini)
                Me.Contatori.WriteToIni(ini)
                Me.Contascatti.WriteToIni(ini)
                Me.RotazionePompe.WriteToIni(ini)
                Me.mIEC870.WriteToIni(ini)
                ' Slave numbers and the data recorder are brought up to date before the recorder
                ' is saved to its own file, FileProgettoDR.
                If Me.Opzioni.IsDataRecorder Then
                    Me.UpdateSlaveNumber()
                    Me.UpdateDR()
                    Me.DR.Save(Me.FileProgettoDR)
                End If
                ' Runs before ini.SaveFile, so Appli.ppl is written even when the INI write below
                ' fails.
                salvaAppliPPL()
            ' A Modbus master project stores the master module, the modules and the data recorder,
            ' and nothing else.
            Case Config.TipiProgetto.MODBUS_MASTER
                ini.Sezione = sezTWS
                If Me.ModuloMaster IsNot Nothing Then
                    Me.ModuloMaster.Salva(ini, sezMaster)
                End If

                ini.ScriviChiave(chNumeroModuli, Me.NumeroModuli.ToString)
                For i = 0 To Me.NumeroModuli - 1
                    Me.Moduli(i).Salva(ini, chModulo & (i + 1))
                Next
                For i = Me.NumeroModuli + 1 To Me.NumeroModuli + 6
                    ini.CancellaSezione(chModulo & i)
                Next

                If Me.Opzioni.IsDataRecorder Then
                    Me.UpdateSlaveNumber()
                    Me.UpdateDR()
                    Me.DR.Save(Me.FileProgettoDR)
                End If
        End Select

        ' A failure to write the INI is logged by message and ends the save. The log settings
        ' and salvaFiles then do not run, so the device files in the project folder are not
        ' newer than the project INI.
        Try
            ini.SaveFile()
        Catch ex As Exception
            mLog.WriteException(ex.Message)
            Return
        End Try
        ' Log settings are stored against the project file just written.
        mLog.FileINI = file
        mLog.SalvaImpostazioni()
        salvaFiles()
    End Sub

    ''' <summary>
    ''' Runs only for ZNET projects. Each device file is written to the project folder, and the same
    ''' content string is passed to its FileState in StatoDownload.
    ''' </summary>
    Private Sub salvaFiles()
        With Me
            Dim sFile, sContent As String
            Dim state As FileState
            If .TipoProgetto = Config.TipiProgetto.ZNET Then
                sFile = .CartellaProgetto & "TWS.INI"
                sContent = .TWSINI
                salvaSuFile(sContent, sFile)
                state = .StatoDownload.StatoFiles("TWS.INI")
                state.Update(sContent)

                sFile = .CartellaProgetto & "PLC.INI"
                sContent = .PLCINI
                salvaSuFile(sContent, sFile)
                state = .StatoDownload.StatoFiles("PLC.INI")
                state.Update(sContent)

                sFile = .CartellaProgetto & "VARS.INI"
                sContent = .VARSINI
                salvaSuFile(sContent, sFile)
                state = .StatoDownload.StatoFiles("VARS.INI")
                state.Update(sContent)

                sFile = .CartellaProgetto & "PASS.INI"
                sContent = .Sicurezza.PASSINI
                salvaSuFile(sContent, sFile)
                state = .StatoDownload.StatoFiles("PASS.INI")
                state.Update(sContent)

                sFile = .CartellaProgetto & "OPC.INI"
                ' OPC.INI is written to disk but gets no FileState update.
                salvaSuFile(.OPCINI, sFile)

                For iG As Integer = 0 To 3
                    sFile = .CartellaProgetto & "Group" & (iG + 1) & ".cnf"
                    sContent = .GruppoVarLog(iG).ToCNF
                    salvaSuFile(sContent, sFile)
                    state = .StatoDownload.StatoFiles("Group" & (iG + 1) & ".cnf")
                    state.Update(sContent)
                Next

                ' The PPP options and chap-secrets files are written, and their states updated,
                ' only when PPP is enabled.
                If .PPP.Abilitazione Then
                    sFile = .CartellaProgetto & "options"
                    sContent = .PPP.FileOptions
                    salvaSuFile(sContent, sFile)
                    state = .StatoDownload.StatoFiles("options")
                    state.Update(sContent)

                    sFile = .CartellaProgetto & "chap-secrets"
                    sContent = .PPP.FileSecrets
                    salvaSuFile(sContent, sFile)
                    state = .StatoDownload.StatoFiles("chap-secrets")
                    state.Update(sContent)
                End If

                sFile = .CartellaProgetto & "IEC870.INI"
                sContent = .mIEC870.FileIni
                salvaSuFile(sContent, sFile)
                state = .StatoDownload.StatoFiles("IEC870.INI")
                state.Update(sContent)

                ' StatoDownload is saved after every state update so that FILE_VERSION covers all
                ' of them.
                .StatoDownload.Save(.CartellaProgetto & Config.FILE_VERSION)

                sFile = .CartellaProgetto & "OPC_IO.INI"
                ' OPC_IO_INI writes itself through its own Save method rather than through
                ' salvaSuFile.
                .OPC_IO_INI.Save(sFile)
            End If
        End With
    End Sub

End Class 'TWS
