' Loads a project from an INI file into this TWS instance and reports the outcome as a ReadResults
' value. It first checks the header's application name and version and may ask the user to confirm
' loading an older format. It then picks the project type from the file extension and fills either
' the full configuration or the modules-only one. The full configuration covers target, options,
' serial ports, variables, modules, alarms, logs and counters; the modules-only one covers a
' master module and modules. Any exception ends the load with ReadResults.Exception, and
' salvaSuFile writes text to a file, logging any write error.
Option Strict On
Option Explicit On

Imports Landador.Controlli
Imports ZNET.DataRec
Imports ZNET.Moduli
Imports ZNET.Variabili
Imports ZNET.TestiNs
Imports Landador.Utils.FileUtils

Imports Landador.Configurazione.SettingsBase


Imports ZNET.Config

Partial Public Class TWS
#Region "File di progetto"

    ''' <summary>
    ''' With nuovo True the header check is skipped entirely, so bVersioneVecchia stays False and
    ''' every section is read in the current format. Leggi has no Return on the success path, so a
    ''' complete load gives the default (zero) ReadResults value. Cancel, Errors and Exception come
    ''' only from the explicit Return statements.
    ''' </summary>
    Public Function Leggi(ByVal file As String, ByVal nuovo As Boolean) As ReadResults

        ' Every failure not handled below, such as a bad version string, a bad key or a throwing
        ' module, lands in the final Catch and yields ReadResults.Exception.
        Try
            Dim strExt As String

            Dim strCfgApp As String
            Dim strCfgVer As String
            ' Keys are read only after LoadFile has run on the path assigned below.
            Dim iFile As New Landador.Configurazione.INI(file)
            Dim bVersioneVecchia As Boolean = False
            Dim mrRispostaConfirm As DialogResult

            Dim cfgApp() As String
            ' These start from the running application's version and are overwritten only when the
            ' file's own version string is parsed.
            Dim iVersioneMaggiore As Integer = Landador.Configurazione.App.VersioneMaggiore
            Dim iVersioneMinore As Integer = Landador.Configurazione.App.VersioneMinore
            Dim iBuild As Integer = Landador.Configurazione.App.Build

            Dim iVersioneFile As Integer
            Dim iVersioneCorrente As Integer

            ' FileProgetto is set before any validation, so it keeps this path even when the load
            ' is later cancelled or fails.
            FileProgetto = file
            iFile.File = file
            iFile.LoadFile()
            ' The Generale section holds the application name and version that decide whether and
            ' how the file is loaded.
            iFile.Sezione = "Generale"
            If Not nuovo Then
                strCfgApp = iFile.LeggiChiave(chNomeApp, String.Empty)
                strCfgVer = iFile.LeggiChiave("Versione", String.Empty)

                'Controllo configurazione
                If strCfgVer <> "New" Then 'non è un progetto nuovo
                    ' A legacy file has a version but no application name. If both are empty, the
                    ' Else branch runs; Split("") gives one element, and Integer.Parse("") throws
                    ' a FormatException that ends in ReadResults.Exception.
                    If strCfgApp = String.Empty AndAlso strCfgVer <> String.Empty Then
                        'Prima dell'introduzione del nome di applicazione
                        'erano tutti progetti Z-NET, però potrebbero esserci modifiche da fare 
                        'che costringono ad alzare la versione, perciò nel caso statistico in cui
                        'non esiste il nome di applicazione questo viene aggiunto qua, associato
                        'al valore Z-NET.
                        strCfgApp = "Z-NET"
                        ' This flag selects the old flat-key parsers for old-format variables,
                        ' digital and analog alarms, standard alarms, log variables and module
                        ' loading further down.
                        bVersioneVecchia = True
                        ' Answering Yes continues with the old-format read; answering No returns
                        ' Cancel before anything beyond FileProgetto is changed.
                        mrRispostaConfirm = MessageBox.Show(TestiLoc.Common.ConfVecchiaFormat(file, strCfgApp), Res.CommonRes.ZNET_Name, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                        If mrRispostaConfirm = Windows.Forms.DialogResult.No Then
                            'annulla caricamento    
                            Return ReadResults.Cancel
                        End If
                    Else
                        ' The version must have at least three dot-separated integers. Fewer parts
                        ' raise IndexOutOfRange at cfgApp(2), and non-numeric parts raise
                        ' FormatException; both end in ReadResults.Exception.
                        cfgApp = Split(strCfgVer, ".")
                        iVersioneMaggiore = Integer.Parse(cfgApp(0))
                        iVersioneMinore = Integer.Parse(cfgApp(1))
                        iBuild = Integer.Parse(cfgApp(2))
                        Select Case strCfgApp
                            Case "Z-NET3"
                                'Condronta la configurazione con la versione dell'applicazione:
                                'Se file ha versione > applicazione, no carica'
                                'Altrimenti, controlla sottoversioni
                                iVersioneFile = 1000 * iVersioneMaggiore + iVersioneMinore
                                ' Only major and minor take part; build is ignored. Example: file
                                ' 3.12 gives 3012 and application 3.11 gives 3011, so 3012 > 3011
                                ' and the file is refused. Minor values of 1000 or more would
                                ' overlap the next major.
                                iVersioneCorrente = 1000 * Landador.Configurazione.App.VersioneMaggiore + Landador.Configurazione.App.VersioneMinore
                                If iVersioneFile > iVersioneCorrente Then
                                    'versione nuova, aggiornare dev'essere processo diverso.
                                    mLog.Scrivi(TestiLoc.Common.ConfNuovaFormat(file, strCfgApp), Landador.McLog.TipoLog.LOG_AVVISI)
                                    ' A newer file is only logged as a warning, with no dialog,
                                    ' and loading stops.
                                    Return ReadResults.Errors
                                End If
                            Case "Z-NET2"
                                ' For this older recognized name the user must confirm.
                                ' bVersioneVecchia stays False, so the data is still read with the
                                ' current parsers.
                                mrRispostaConfirm = MessageBox.Show(TestiLoc.Common.ConfVecchiaFormat(file, strCfgApp), Res.CommonRes.ZNET_Name, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                                If mrRispostaConfirm = Windows.Forms.DialogResult.No Then
                                    'annulla caricamento    
                                    Return ReadResults.Cancel
                                End If
                            Case Else
                                ' Any other application name stops the load before any project
                                ' data is read.
                                mLog.Scrivi(TestiLoc.Common.ErroreConfigurazione, Landador.McLog.TipoLog.LOG_ERRORI)
                                Return ReadResults.Errors
                        End Select
                    End If
                End If
            End If

            ' Comparison is case-insensitive because both sides are lowered. If no extension
            ' matches, mTipoProgetto keeps whatever value it already had.
            strExt = IO.Path.GetExtension(file).ToLower
            For i As Integer = 0 To AppRes2.EXT_PROGETTO.Length - 1
                If strExt = AppRes2.EXT_PROGETTO(i).ToLower Then
                    'trovata estensione
                    mTipoProgetto = CType(i, TipiProgetto)
                    Exit For
                End If
            Next
            'opzioni
            Opzioni.ReadFromIni(iFile)
            ' Opzioni is read before this Select, so Opzioni.IsDataRecorder is already known when
            ' both branches decide whether to call ReadDR.
            Select Case mTipoProgetto
                Case TipiProgetto.ZNET
                    iFile.Sezione = sezTWS

                    ' -1 marks the absence of the single target key, which triggers the legacy
                    ' reconstruction from three separate keys.
                    Dim iTarget As Integer = iFile.LeggiChiave(chTarget, -1)
                    Dim iHardware As Integer
                    Dim iIsCodesys As Integer
                    Dim iTypeCPU As Integer
                    Dim iTypeRTU As Integer

                    If iTarget = -1 Then
                        'si tratta di una vecchia configurazione
                        'Ricerca della versione della TWS usando i parametri vecchi dare la retrocompatibilita'
                        iHardware = iFile.LeggiChiave(chHardware, -1)
                        iTypeCPU = iFile.LeggiChiave(chTypeCPU, -1)
                        iTypeRTU = iFile.LeggiChiave(chTypeRTU, -1)
                        ' All three legacy values must be defined enum members. With RTU hardware
                        ' an undefined CPU value still forces the Z_TWS03 fallback, even though
                        ' that value is not used for RTU.
                        If Not [Enum].IsDefined(GetType(HardwareType), iHardware) OrElse _
                            Not [Enum].IsDefined(GetType(CPUType), iTypeCPU) OrElse _
                            Not [Enum].IsDefined(GetType(RTUType), iTypeRTU) _
                        Then
                            mTarget = TargetType.Z_TWS03
                        Else
                            ' Combinations not listed here, such as another hardware type or an
                            ' unlisted CPU or RTU value, leave mTarget unchanged from its previous
                            ' value.
                            Select Case iHardware
                                Case HardwareType.RTU
                                    Select Case iTypeRTU
                                        Case RTUType.FULL
                                            mTarget = TargetType.Z_RTU_FULL
                                        Case RTUType.LIGHT
                                            mTarget = TargetType.Z_RTU_LIGHT
                                    End Select
                                Case HardwareType.TWS_LWS
                                    Select Case iTypeCPU
                                        Case CPUType.TWS_03
                                            mTarget = TargetType.Z_BRIDGE 'vecchio TWS03. 
                                            '                              Attenzione, non è esattamente identico
                                            '                              perchè PL2-16 era disabilitato sul TWS03 
                                            '                                  (case mai verificato)
                                        Case CPUType.LWS_PLUS
                                            mTarget = TargetType.Z_LWS
                                        Case CPUType.TWS_02, CPUType.TWS_03_REV0, CPUType.TWS_03_REV1
                                            'This should be impossible
                                            mTarget = TargetType.Z_TWS03
                                    End Select

                            End Select
                        End If

                    Else
                        ' An undefined stored number, for example one written by a newer target
                        ' list, falls back to Z_TWS03 rather than keeping an invalid enum value.
                        If [Enum].IsDefined(GetType(TargetType), iTarget) Then
                            mTarget = CType(iTarget, TargetType)

                        Else
                            mTarget = TargetType.Z_TWS03
                        End If
                    End If

                    ' A missing key goes through the IsCodesys property with False; a present key
                    ' is stored straight into the field.
                    iIsCodesys = iFile.LeggiChiave(chIsCodesys, -1)
                    If iIsCodesys = -1 Then
                        IsCodesys = False
                    Else
                        mIsCodesys = iIsCodesys
                    End If


                    ' Missing TCP keys take the defaults from Config.Costante.TWS. The slave
                    ' address defaults to 1.
                    mIndirizzoTCP = iFile.LeggiChiave(chIndirizzoTCP, Config.Costante.TWS.IndirizzoTCP)
                    mTimeoutTCP = iFile.LeggiChiave(chTimeoutTCP, Config.Costante.TWS.TimeoutTCP)
                    mScanRate = iFile.LeggiChiave("ScanRate", Config.Costante.TWS.ScanRate)
                    mSlaveAddressTCP = iFile.LeggiChiave(chSlaveAddressTCP, 1)

                    'Memoria flash
                    MemoriaFlash.ReadFromIni(iFile)

                    'porte seriali
                    For i As Integer = 0 To 3
                        ' The index i lets each of the four serial port objects read its own keys
                        ' from the same INI object.
                        mSerials(i).ReadFromIni(iFile, i)
                    Next
                    If bVersioneVecchia Then
                        'leggo variabili da file vecchio
                        For i As Integer = 0 To iFile.LeggiChiave("NumeroVariabili", 0) - 1
                            Dim nnvar As New ZNET.Variabili.Variable
                            nnvar.IniToVar(iFile.LeggiChiave("Variabile" & i, ""))
                            Variables.Add(nnvar)
                        Next
                    Else
                        Variables.ReadFromIni(iFile, sezTWS)
                    End If

                    'Moduli RTU1/RTU2
                    If Target = TargetType.Z_RTU_FULL OrElse Target = TargetType.Z_RTU_LIGHT Then
                        ' The RTU blocks are created through AggiungiModulo with fixed type
                        ' numbers. TWS is assigned before Carica runs, and each block reads its
                        ' own section. Only the FULL target gets the second block; other targets
                        ' clear both references.
                        ModuloRTU1 = AggiungiModulo(1001, 0, "")
                        ModuloRTU1.TWS = Me
                        ModuloRTU1.Carica(iFile, sezRTU1)
                        If Target = TargetType.Z_RTU_FULL Then
                            ModuloRTU2 = AggiungiModulo(1002, 0, "")
                            ModuloRTU2.TWS = Me
                            ModuloRTU2.Carica(iFile, sezRTU2)
                        Else
                            ModuloRTU2 = Nothing
                        End If
                    Else
                        ModuloRTU1 = Nothing
                        ModuloRTU2 = Nothing
                    End If

                    'moduli 
                    Dim iTipo As Integer
                    Dim iVersione As Integer

                    'messaggi di errore (abilitati i moduli)
                    Dim iModuliAbilitati As Integer = iFile.LeggiChiave(chNumeroModuli, 0)

                    ' Module sections are numbered from 1 and named chModulo & i. The count is
                    ' read once before the loop.
                    For i As Integer = 1 To iModuliAbilitati
                        ' A failure in one module is logged and the loop moves on to the next. The
                        ' exception is the failure inside the -2 path, which returns Errors from
                        ' the inner Catch and stops the whole load.
                        Try
                            iFile.Sezione = chModulo & i
                            iVersione = iFile.LeggiChiave("Versione", 0)
                            iTipo = iFile.LeggiChiave("Tipo2", -1)
                            ' Tipo2 takes priority. The legacy Tipo key is consulted only when
                            ' Tipo2 is absent, and a module with neither key is skipped. Example:
                            ' Tipo2 missing and Tipo = 100 maps to -2; Tipo = 99 maps to -3; any
                            ' other Tipo value is passed through unchanged.
                            If iTipo = -1 Then
                                'era .? =  100 allora tipo 2 = -2
                                '          99  allora tipo 2 = -3

                                iTipo = iFile.LeggiChiave("Tipo", -1)
                                If iTipo = -1 Then
                                    'modulo mancante
                                    Continue For
                                Else
                                    If iTipo = 100 Then
                                        iTipo = -2
                                    End If
                                    If iTipo = 99 Then
                                        iTipo = -3
                                    End If
                                End If
                            End If
                            Dim mod_new As ZNET.Moduli.Modulo
                            ' Only type -2 passes the NomeTipo string to AggiungiModulo, and its
                            ' version is forced to 0. All other types use the stored Versione with
                            ' an empty name.
                            If iTipo = -2 Then
                                Try
                                    mod_new = AggiungiModulo(iTipo, 0, iFile.LeggiChiave("NomeTipo", String.Empty))
                                Catch ex As Exception
                                    mLog.Scrivi(ex.Message, Landador.McLog.TipoLog.LOG_ERRORI)
                                    Return ReadResults.Errors
                                End Try
                            Else
                                mod_new = AggiungiModulo(iTipo, iVersione, "")
                            End If
                            ' The module reads from the same section name built above, and
                            ' bVersioneVecchia tells it which key format to expect.
                            mod_new.Carica(iFile, chModulo & i, bVersioneVecchia)

                        Catch ex As Exception
                            mLog.Scrivi(ex.ToString, Landador.McLog.TipoLog.LOG_LOG)
                        End Try
                    Next i

                    'variabili virtuali calcolate e tabella costanti 
                    iFile.Sezione = sezVariabili
                    ' These keys are 1-based (chVar & 1 .. chVar & N), unlike the 0-based
                    ' old-format variable keys. They go into Variabili, which is a separate
                    ' collection from Variables.
                    For i As Integer = 1 To iFile.LeggiChiave("NumeroVariabili", 0)
                        Dim nvar As New ZNET.Variabili.Variabile(iFile.LeggiChiave(chVar & i, ""))

                        Variabili.Add(nvar)
                    Next

                    'Allarmi RTU
                    AllarmiRTU.ReadFromIni(iFile)

                    'allarmi digitali
                    iFile.Sezione = sezAllarmi
                    If bVersioneVecchia Then
                        For iMand As Integer = 0 To 7
                            For k As Integer = 0 To 15
                                ' Each alarm grid is 8 by 16. The old format keeps each alarm in
                                ' one key, for example iMand = 2, k = 5 reads key "2_5". The
                                ' current format below passes the prefix "2_5_" to ReadFromIni.
                                Allarmi(iMand, k) = New Allarme(iFile.LeggiChiave(iMand.ToString & "_" & k.ToString, String.Empty))
                                If Allarmi(iMand, k).Nome = String.Empty Then
                                    Allarmi(iMand, k).Nome = String.Empty
                                End If
                            Next
                        Next
                    Else
                        For iMand As Integer = 0 To 7
                            For k As Integer = 0 To 15
                                Allarmi(iMand, k) = New Allarme
                                Allarmi(iMand, k).ReadFromIni(iFile, iMand & "_" & k & "_")
                            Next
                        Next

                    End If
                    'allarmi analogici
                    iFile.Sezione = sezAllarmiAna
                    If bVersioneVecchia Then
                        For iMand As Integer = 0 To 7
                            For k As Integer = 0 To 15
                                ' The analog grid uses the same 8 by 16 layout and the same key
                                ' scheme as the digital alarms, but in its own section.
                                AllarmiAna(iMand, k) = New AllarmeAna(iFile.LeggiChiave(iMand.ToString & "_" & k.ToString, ""))
                                If AllarmiAna(iMand, k).Nome = String.Empty Then
                                    AllarmiAna(iMand, k).Nome = String.Empty
                                End If
                            Next
                        Next
                    Else
                        For iMand As Integer = 0 To 7
                            For k As Integer = 0 To 15
                                AllarmiAna(iMand, k) = New AllarmeAna
                                AllarmiAna(iMand, k).ReadFromIni(iFile, iMand & "_" & k & "_")
                            Next
                        Next
                    End If

                    'allarmi standard
                    iFile.Sezione = sezAllarmiStd
                    If bVersioneVecchia Then
                        ' The count comes from chNumero. In the old format an entry that fails to
                        ' parse is silently dropped, so the list can end up shorter than the
                        ' count.
                        For i As Integer = 0 To iFile.LeggiChiave(chNumero, 0) - 1
                            Try
                                AllarmiStd.Add(New Allarme(iFile.LeggiChiave(i.ToString, String.Empty)))
                            Catch ex As Exception
                            End Try
                        Next
                    Else
                        Dim nuovoAllarme As Allarme
                        ' Here each alarm reads keys prefixed "i_" with no per-item Try, so a
                        ' failing entry aborts the load with ReadResults.Exception.
                        For i As Integer = 0 To iFile.LeggiChiave(chNumero, 0) - 1
                            nuovoAllarme = New Allarme
                            nuovoAllarme.ReadFromIni(iFile, i & "_")
                            AllarmiStd.Add(nuovoAllarme)
                        Next
                    End If
                    'allarmi analogici standard
                    iFile.Sezione = sezAllarmiAnaStd
                    If bVersioneVecchia Then
                        ' Same rule as the old-format standard alarms: failing entries are skipped
                        ' and the rest are kept.
                        For i As Integer = 0 To iFile.LeggiChiave(chNumero, 0) - 1
                            Try
                                AllarmiAnaStd.Add(New AllarmeAna(iFile.LeggiChiave(i.ToString, String.Empty)))
                            Catch ex As Exception
                            End Try
                        Next
                    Else
                        Dim nuovoAllarme As AllarmeAna
                        For i As Integer = 0 To iFile.LeggiChiave(chNumero, 0) - 1
                            nuovoAllarme = New AllarmeAna
                            nuovoAllarme.ReadFromIni(iFile, i & "_")
                            AllarmiAnaStd.Add(nuovoAllarme)
                        Next
                    End If
                    mVarLogEmail.ReadFromIni(iFile)
                    'var log
                    Dim ivarlog As VarLogGroup

                    ' Four log groups are read, from sections sezVarLog & 0 to sezVarLog & 3. Each
                    ' property's default is its current value, so a missing key leaves that
                    ' setting unchanged.
                    For iGv As Integer = 0 To 3
                        iFile.Sezione = sezVarLog & iGv

                        ivarlog = GruppoVarLog(iGv)

                        ivarlog.Enabled = iFile.LeggiChiave("Enabled", ivarlog.Enabled)
                        ivarlog.Trigger = iFile.LeggiChiave(chTrigger, ivarlog.Trigger)
                        ivarlog.NumCampioni = iFile.LeggiChiave(chNumCampioni, ivarlog.NumCampioni)
                        ivarlog.PeriodoCamp = iFile.LeggiChiave(chPeriodoCamp, ivarlog.PeriodoCamp)
                        ivarlog.CSV = iFile.LeggiChiave(chCSV, ivarlog.CSV)
                        If bVersioneVecchia Then
                            ' Each group always gets 20 log variables (indices 0 to 19). The old
                            ' format keeps one key per index, the current one uses the prefix
                            ' "i_".
                            For i As Integer = 0 To 19  'da 0
                                ivarlog.Variabili(i) = New VarLog(iFile.LeggiChiave(i.ToString, ""))
                            Next
                        Else
                            For i As Integer = 0 To 19  'da 0
                                ivarlog.Variabili(i) = New VarLog
                                ivarlog.Variabili(i).ReadFromIni(iFile, i & "_")
                            Next

                        End If
                        ivarlog = Nothing
                    Next
                    'comandi SMS
                    ComandiSMS.ReadFromIni(iFile)

                    'contatori
                    Contatori.ReadFromIni(iFile)

                    'contascatti
                    Contascatti.ReadFromIni(iFile)

                    'Rotazione pompe
                    RotazionePompe.ReadFromIni(iFile)

                    'iec870
                    mIEC870.ReadFromIni(iFile)

                    ' ReadDR errors are swallowed so that a data-recorder problem does not fail
                    ' the rest of the project load.
                    If Opzioni.IsDataRecorder Then
                        Try
                            ReadDR()
                        Catch ex As Exception
                        End Try
                    End If

                Case TipiProgetto.TLC
                    iFile.Sezione = sezMaster
                    'modulo master
                    Dim iTipoModMaster As Integer = iFile.LeggiChiave("Tipo2", -1)
                    If iTipoModMaster <> -1 Then
                        'modulo master
                        ModuloMaster = ImpostazioniModuli.GetNewModuloMaster(iTipoModMaster)
                        ModuloMaster.TWS = Me
                        ModuloMaster.Carica(iFile, sezMaster)
                    Else
                        ModuloMaster = Nothing
                    End If

                    'moduli
                    iFile.Sezione = sezTWS
                    ' The count is read from sezTWS. The section is then switched per module, and
                    ' the Tipo and Tipo2 mapping matches the full-project branch. There is no
                    ' per-module Try here, so any module exception ends the load with
                    ' ReadResults.Exception.
                    For i As Integer = 1 To iFile.LeggiChiave(chNumeroModuli, 0)
                        iFile.Sezione = chModulo & i
                        Dim iVersione As Integer = iFile.LeggiChiave("Versione", 0)
                        Dim iTipo As Integer
                        'Tipo modulo
                        iTipo = iFile.LeggiChiave("Tipo2", -1)
                        If iTipo = -1 Then
                            'era .? =  100 allora tipo 2 = -2
                            '          99  allora tipo 2 = -3

                            iTipo = iFile.LeggiChiave("Tipo", -1)
                            If iTipo = -1 Then
                                'modulo mancante
                                Continue For
                            Else
                                If iTipo = 100 Then
                                    iTipo = -2
                                End If
                                If iTipo = 99 Then
                                    iTipo = -3
                                End If
                            End If
                        End If
                        Dim mod_new As ZNET.Moduli.Modulo
                        If iTipo = -2 Then
                            Try
                                mod_new = AggiungiModulo(iTipo, 0, iFile.LeggiChiave("NomeTipo", String.Empty))
                            Catch ex As Exception
                                mLog.Scrivi(ex.Message, Landador.McLog.TipoLog.LOG_ERRORI)
                                Return ReadResults.Errors
                            End Try
                        Else
                            mod_new = AggiungiModulo(iTipo, iVersione, "")
                        End If
                        mod_new.Carica(iFile, chModulo & i, bVersioneVecchia)

                    Next i
                    ' A new project of this type always gets the data recorder enabled before the
                    ' check below, so ReadDR runs for it.
                    If nuovo Then
                        Opzioni.IsDataRecorder = True
                    End If
                    If Opzioni.IsDataRecorder Then
                        Try
                            ReadDR()
                        Catch ex As Exception
                        End Try
                    End If
            End Select


            'log
            mLog.FileINI = file
            ' Log settings come from the same project file. They are reached only when no earlier
            ' Return or exception has ended the load.
            mLog.LeggiImpostazioni()
        Catch ex As Exception
            mLog.Scrivi(ex.ToString, Landador.McLog.TipoLog.LOG_LOG)
            Return ReadResults.Exception
        End Try

    End Function

    ''' <summary>
    ''' Write errors are logged by message only and not rethrown, so the caller cannot tell whether
    ''' the file was written.
    ''' </summary>
    Private Sub salvaSuFile(ByVal s As String, ByVal file As String)
        Try
            WriteToFile(s, file)
        Catch ex As Exception
            mLog.Scrivi(ex.Message, Landador.McLog.TipoLog.LOG_ERRORI)
        End Try
    End Sub


#End Region


End Class
