Imports ZNET.TestiNs
Imports Landador.Testi
Imports EVLETIX

''' <summary>
''' What the older main window prints of a project: the TWS parameters, the alarms of each send group,
''' the mail settings and the variables of each log group.
''' </summary>
Partial Public Class TWS

#Region " Stampa "

    ''' <summary>
    ''' Mail settings of the log, created with the object and handed out as is by the read-only
    ''' VarLogEmail property; nothing here replaces the reference.
    ''' </summary>
    Private mVarLogEmail As VarLogEmail = New VarLogEmail()

    'Esporta le impostazioni per la stampa
    Public Function ParametriStampa(ByVal Dettagli As Boolean) As ArrayList
        ' The result is a flat sequence of Parametro label/value pairs for the printer. An entry
        ' with both texts empty separates blocks, and an entry with an empty value heads the block
        ' that follows it.
        Dim aLista As New ArrayList
        With aLista
            ' The three connection values come first in both the short and the detailed print.
            .Add(New Parametro(TestiComuni.IndirizzoIP, Me.IndirizzoTCP.ToString))
            .Add(New Parametro("Timeout", Me.TimeoutTCP.ToString))
            .Add(New Parametro(TestiLoc.TWS.FrequenzaScansione, Me.ScanRate.ToString))

            ' This blank entry closes the short print: with Dettagli False the list holds exactly
            ' these four entries.
            .Add(New Parametro("", ""))
            If Dettagli Then
                .Add(New Parametro(TestiLoc.TWS.ParametriComunicazione, ""))

                .Add(New Parametro("", ""))

                ' Log-file sizes block: the main size comes from slot 0 of mVarTWS, the FTP and
                ' web sizes from their EnumVarTWS slots.
                .Add(New Parametro(TestiLoc.TWS.DimensioniFileLog, ""))
                .Add(New Parametro(TestiLoc.TWS.FileLog, mVarTWS(0).ToString))
                .Add(New Parametro(TestiLoc.TWS.FileLogFTP, mVarTWS(EnumVarTWS.FtpLogFileSize).ToString))
                .Add(New Parametro(TestiLoc.TWS.FileLogWEB, mVarTWS(EnumVarTWS.WebLogFileSize).ToString))

                .Add(New Parametro("", ""))

                ' Sampling block: interval, buffer size, file size from slot 5 of mVarTWS, and
                ' save interval.
                .Add(New Parametro(TestiLoc.TWS.Campionamento, ""))
                .Add(New Parametro(TestiLoc.TWS.IntervalloCamp, mVarTWS(EnumVarTWS.SampleTimeFrameToStore).ToString))
                .Add(New Parametro(TestiLoc.TWS.DimensioneBuffer, mVarTWS(EnumVarTWS.BufferSize).ToString))
                .Add(New Parametro(TestiLoc.TWS.DimensioneFile, mVarTWS(5).ToString))
                .Add(New Parametro(TestiLoc.TWS.IntervalloSalvataggio, mVarTWS(EnumVarTWS.SampleTimeVarsIni).ToString))

                .Add(New Parametro("", ""))

                .Add(New Parametro(TestiLoc.TWS.OpzioniLogFTP, ""))
                ' A flag prints True when its bit is set in the mask (1 AUTH, 2 LOGIN, 4 LIST). For
                ' example, a mask holding AUTH and LIST gives True, False, True.
                .Add(New Parametro(TestiLoc.TWS.AutenticazioneUtente, ((VarTWS(EnumVarTWS.FtpLogFlags) And 1) <> 0).ToString))
                .Add(New Parametro(TestiLoc.TWS.Richieste, ((VarTWS(EnumVarTWS.FtpLogFlags) And 2) <> 0).ToString))
                .Add(New Parametro(TestiLoc.TWS.Risposte, ((VarTWS(EnumVarTWS.FtpLogFlags) And 4) <> 0).ToString))

                .Add(New Parametro("", ""))

                .Add(New Parametro(TestiLoc.TWS.OpzioniLogWEB, ""))
                ' The web log options test the same three bits as the FTP options, here on
                ' WebLogFlags.
                .Add(New Parametro(TestiLoc.TWS.AutenticazioneUtente, ((VarTWS(EnumVarTWS.WebLogFlags) And 1) <> 0).ToString))
                .Add(New Parametro(TestiLoc.TWS.Richieste, ((VarTWS(EnumVarTWS.WebLogFlags) And 2) <> 0).ToString))
                .Add(New Parametro(TestiLoc.TWS.Risposte, ((VarTWS(EnumVarTWS.WebLogFlags) And 4) <> 0).ToString))

                .Add(New Parametro("", ""))

                ' Unlocalised header; each following entry prints one bit of ProfilerFlags as True
                ' or False.
                .Add(New Parametro("Profiler Flags", ""))
#Region "Profiler Flags (Definiti anche in IEC.INI, nella sezione SDF)"
                ' The first bit position is given as the literal 0, the others as positions from
                ' ConstTWS.Costante.
                .Add(New Parametro(TestiLoc.TWS.TempiCampGrafici, Landador.Utils.Converter.GetBit(Me.ProfilerFlags, 0).ToString))
                .Add(New Parametro(TestiLoc.TWS.TempiSalvataggioGrafici, Landador.Utils.Converter.GetBit(Me.ProfilerFlags, ConstTWS.Costante.bScattoSalva).ToString))
                .Add(New Parametro(TestiLoc.TWS.BuffersReteImpiegati, Landador.Utils.Converter.GetBit(Me.ProfilerFlags, ConstTWS.Costante.bBufferRete).ToString))
                .Add(New Parametro(TestiLoc.TWS.ErroriSochetsWebServer, Landador.Utils.Converter.GetBit(Me.ProfilerFlags, ConstTWS.Costante.bErrSocket).ToString))
                .Add(New Parametro(TestiLoc.TWS.ScambioVariabiliFilesRemoti, Landador.Utils.Converter.GetBit(Me.ProfilerFlags, ConstTWS.Costante.bEventiRete).ToString))
                .Add(New Parametro(TestiLoc.TWS.StatoPPP, Landador.Utils.Converter.GetBit(Me.ProfilerFlags, ConstTWS.Costante.bStatoPPP).ToString))
#End Region

                .Add(New Parametro("", ""))

                ' The main FTP credentials are printed in every detailed list, even when both are
                ' empty, unlike the four groups below.
                .Add(New Parametro(TestiLoc.TWS.PasswordFTP, ""))
                .Add(New Parametro(TestiComuni.Utente, Me.Sicurezza.User))
                .Add(New Parametro(TestiComuni.Password, Me.Sicurezza.Password))
                .Add(New Parametro("", ""))

                ' A credential group is printed only if its user or password is non-empty.
                ' These strings must not be Nothing, since Length is read on them.
                If (Me.Sicurezza.UserRead.Length + Me.Sicurezza.PasswordRead.Length) > 0 Then
                    .Add(New Parametro(TestiLoc.TWS.PasswordRead, ""))
                    .Add(New Parametro(TestiComuni.Utente, Me.Sicurezza.UserRead))
                    .Add(New Parametro(TestiComuni.Password, Me.Sicurezza.PasswordRead))
                    .Add(New Parametro("", ""))
                End If

                ' The write, file-read, file-write and system credentials follow the same rule,
                ' each printed group ending with its own blank separator.
                If (Me.Sicurezza.UserWrite.Length + Me.Sicurezza.PasswordWrite.Length) > 0 Then
                    .Add(New Parametro(TestiLoc.TWS.PasswordWrite, ""))
                    .Add(New Parametro(TestiComuni.Utente, Me.Sicurezza.UserWrite))
                    .Add(New Parametro(TestiComuni.Password, Me.Sicurezza.PasswordWrite))
                    .Add(New Parametro("", ""))
                End If

                If (Me.Sicurezza.UserRdfile.Length + Me.Sicurezza.PasswordRdfile.Length) > 0 Then
                    .Add(New Parametro(TestiLoc.TWS.PasswordReadFile, ""))
                    .Add(New Parametro(TestiComuni.Utente, Me.Sicurezza.UserRdfile))
                    .Add(New Parametro(TestiComuni.Password, Me.Sicurezza.PasswordRdfile))
                    .Add(New Parametro("", ""))
                End If

                If (Me.Sicurezza.UserWrfile.Length + Me.Sicurezza.PasswordWrfile.Length) > 0 Then
                    .Add(New Parametro(TestiLoc.TWS.PasswordWriteFile, ""))
                    .Add(New Parametro(TestiComuni.Utente, Me.Sicurezza.UserWrfile))
                    .Add(New Parametro(TestiComuni.Password, Me.Sicurezza.PasswordWrfile))
                    .Add(New Parametro("", ""))
                End If

                If (Me.Sicurezza.UserSys.Length + Me.Sicurezza.PasswordSys.Length) > 0 Then
                    .Add(New Parametro(TestiLoc.TWS.PasswordSystem, ""))
                    .Add(New Parametro(TestiComuni.Utente, Me.Sicurezza.UserSys))
                    .Add(New Parametro(TestiComuni.Password, Me.Sicurezza.PasswordSys))
                    .Add(New Parametro("", ""))
                End If
            End If
        End With

        ' A new list is built on each call, so adding to or removing from it leaves the settings
        ' unchanged.
        Return aLista
    End Function

    Public ReadOnly Property VarLogEmail() As VarLogEmail
        Get
            Return mVarLogEmail
        End Get
    End Property

    ''' <summary>
    ''' The enabled logging variables of a group. An index outside 0 to 3, or a disabled group, gives
    ''' an empty list.
    ''' </summary>
    Public ReadOnly Property StampaVarLog(ByVal gruppo As Integer) As ArrayList
        Get
            ' A new list on each call; an empty one is also the answer when there is nothing to
            ' print.
            Dim list As New ArrayList
            ' Telecontrollo creates NUM_GRUPPI_LOG = 4 log groups and its INI methods keep that
            ' count, so this check keeps GruppoVarLog(gruppo) in range.
            If (gruppo < 0 OrElse gruppo >= 4) Then
                Return list
            End If
            ' A disabled group hides all its variables; in an enabled group each disabled variable
            ' is skipped on its own.
            If (GruppoVarLog(gruppo).Enabled) Then
                For Each v As VarLog In GruppoVarLog(gruppo).Variabili
                    If (v.Enabled) Then
                        list.Add(v)
                    End If
                Next
            End If
            ' The order is that of the group's Variabili list.
            Return list
        End Get
    End Property

    ''' <summary>
    ''' The enabled digital alarms of send group gruppo, counted from 0; an index outside 0 to 7
    ''' gives an empty list.
    ''' </summary>
    Public ReadOnly Property StampaAllarmiDigitali(ByVal gruppo As Integer) As ArrayList
        Get
            Dim l As New ArrayList
            ' Only 0 to 7 are accepted, since the alarms number their groups 1 to 8.
            If (gruppo < 0 OrElse gruppo >= 8) Then
                Return l
            End If

            ' The alarms of a group are the enabled ones sent with that group (InvioGruppo 1 to 8).
            For Each a As AllarmeDigitale In AllarmiStd
                ' Example: gruppo 2 collects the alarms with InvioGruppo 3. An alarm with an
                ' InvioGruppo outside 1 to 8 appears in no list.
                If a.Enabled AndAlso a.InvioGruppo = gruppo + 1 Then
                    l.Add(a)
                End If
            Next
            ' The alarms keep their order in AllarmiStd.
            Return l
        End Get
    End Property

    ''' <summary>
    ''' The enabled analog alarms of send group gruppo, counted from 0; an index outside 0 to 7
    ''' gives an empty list.
    ''' </summary>
    Public ReadOnly Property StampaAllarmiAnalogici(ByVal gruppo As Integer) As ArrayList
        Get

            Dim l As New ArrayList
            If (gruppo < 0 OrElse gruppo >= 8) Then
                Return l
            End If

            ' Same filter and group shift as the digital list, over AllarmiAnaStd.
            For Each a As AllarmeAnalogico In AllarmiAnaStd
                If a.Enabled AndAlso a.InvioGruppo = gruppo + 1 Then
                    l.Add(a)
                End If
            Next
            Return l
        End Get
    End Property

#End Region

End Class
