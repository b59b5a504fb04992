' Runs module register reads and writes as background operations on AsyncOp, each in two halves. A
' Begin method throws AlreadyRunningException while another operation runs, stores its arguments
' in shared fields (mOperazione, mModuloEsterno, mModuloInterno, mOffset and similar), calls Start
' and often shows the mStato progress window. A worker method then does the transfer. The bulk
' workers call initHTTP, pick register blocks by module kind and move them through leggiRegistri,
' ScriviRegistro or ScriviRegistri. Long jobs drive progress with mNumOperazioni, mNum and
' updatePercent and poll cancellazione between blocks.
Imports Landador.Utility.UtilityDateTime
Imports Landador.Background
Imports System.Threading
Imports Landador.Utility
Imports System.Text
Imports ZNET.Moduli
Imports Landador

Partial Public Class AsyncOp
    Inherits AsyncOperation

#Region "Funzioni pubbliche"

#Region "Aggiornamento dati modulo"

    ''' <summary>
    ''' Queues a refresh of the module's data. Start receives no arguments, so the worker's inputs
    ''' are kept only in fields and must be assigned before it. mModuloResult is cleared so no
    ''' result from an earlier operation remains visible.
    ''' </summary>
    Public Sub BeginAggiornaDatiModulo(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        If IsRunning Then Throw New Landador.Background.AlreadyRunningException()
        mOperazione = Operazione.AggiornaDatiModulo
        mModuloResult = Nothing
        mModuloEsterno = moduloEsterno
        mModuloInterno = moduloInterno
        Me.Start()

        ' The progress window is reset to zero and shown after Start, with NoCancel, so the user
        ' cannot abort the refresh from it.
        Me.mStato.Percent = 0
        Me.mStato.Show(ZNET.TestiNs.TestiLoc.frmModuli.AggDatiInCorso, WindowOptions.NoCancel)
    End Sub
    ''' <summary>
    ''' Same setup as BeginAggiornaDatiModulo, but with the AggiornaDatiModulo2 operation code and
    ''' without showing a progress window.
    ''' </summary>
    Public Sub BeginAggiornaDatiModulo2(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        If IsRunning Then Throw New Landador.Background.AlreadyRunningException()
        mOperazione = Operazione.AggiornaDatiModulo2
        mModuloResult = Nothing
        mModuloEsterno = moduloEsterno
        mModuloInterno = moduloInterno
        Me.Start()
    End Sub
    ''' <summary>
    ''' Reads the register blocks that belong to the external module's kind, passing both modules to
    ''' every read. A key with no matching Case falls through the Select and reads nothing, without
    ''' error.
    ''' </summary>
    Public Sub AggiornaDatiModulo(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)


        initHTTP()

        ' The key combines version and type as Versione * 255 + Tipo. Version 0 with type 37 gives
        ' 37, version 1 with type 14 gives 255 + 14 = 269, and version 1 with type 7 gives 262.
        ' Each block below is a start register and a count, and in most cases only the first read
        ' passes True as fifth argument.
        Select Case moduloEsterno.Versione * 255 + moduloEsterno.Tipo
            Case 66 'V/I

                leggiRegistri(moduloEsterno, moduloInterno, 34, 1, True, True)        ' Defx
                leggiRegistri(moduloEsterno, moduloInterno, 35, 10, False, True)      ' Valx
                leggiRegistri(moduloEsterno, moduloInterno, 49, 10, False, True)      ' Costx
                leggiRegistri(moduloEsterno, moduloInterno, 55, 9, False, True)       ' CoAvx

            Case 34 'NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 1, 3, True, True)      'Memoria
                leggiRegistri(moduloEsterno, moduloInterno, 5, 1, False, True)    ' Elapsed timer
                leggiRegistri(moduloEsterno, moduloInterno, 6, 16, False, True)   ' Stato Out

            Case 33 'NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 1, 3, True, True)      'Memoria

            Case 32 'NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 1, 3, True, True)     ' Memoria
                leggiRegistri(moduloEsterno, moduloInterno, 4, 3, False, True)      ' Dati di acquisizione
                leggiRegistri(moduloEsterno, moduloInterno, 5, 16, False, True)   ' <<Source>> RMFTest

            ' Thirty separate two-register reads cover registers 6 through 65, one request per
            ' pair rather than a single block.
            Case 37 ' NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 6, 2, True, True)         ' Tempo x Fs
                leggiRegistri(moduloEsterno, moduloInterno, 8, 2, False, True)        ' Tempo x Pg e pId
                leggiRegistri(moduloEsterno, moduloInterno, 10, 2, False, True)       ' Kc
                leggiRegistri(moduloEsterno, moduloInterno, 12, 2, False, True)      ' Ti
                leggiRegistri(moduloEsterno, moduloInterno, 14, 2, False, True)       ' Td
                leggiRegistri(moduloEsterno, moduloInterno, 16, 2, False, True)       ' Sp
                leggiRegistri(moduloEsterno, moduloInterno, 18, 2, False, True)       ' Mx
                leggiRegistri(moduloEsterno, moduloInterno, 20, 2, False, True)      ' Max Change Out
                leggiRegistri(moduloEsterno, moduloInterno, 22, 2, False, True)      ' Max Change Pid
                leggiRegistri(moduloEsterno, moduloInterno, 24, 2, False, True)      ' Max Change Smart Cycle
                leggiRegistri(moduloEsterno, moduloInterno, 26, 2, False, True)      ' Max Cicle
                leggiRegistri(moduloEsterno, moduloInterno, 28, 2, False, True)      ' Alx
                leggiRegistri(moduloEsterno, moduloInterno, 30, 2, False, True)      ' Aux
                leggiRegistri(moduloEsterno, moduloInterno, 32, 2, False, True)      ' Ix
                leggiRegistri(moduloEsterno, moduloInterno, 34, 2, False, True)      ' Imin
                leggiRegistri(moduloEsterno, moduloInterno, 36, 2, False, True)      ' Imax
                leggiRegistri(moduloEsterno, moduloInterno, 38, 2, False, True)      ' Npid
                leggiRegistri(moduloEsterno, moduloInterno, 40, 2, False, True)      ' Filter
                leggiRegistri(moduloEsterno, moduloInterno, 42, 2, False, True)      ' Pot
                leggiRegistri(moduloEsterno, moduloInterno, 44, 2, False, True)      ' DM
                leggiRegistri(moduloEsterno, moduloInterno, 46, 2, False, True)      ' Faz
                leggiRegistri(moduloEsterno, moduloInterno, 48, 2, False, True)      ' Lok
                leggiRegistri(moduloEsterno, moduloInterno, 50, 2, False, True)      ' Dw
                leggiRegistri(moduloEsterno, moduloInterno, 52, 2, False, True)      ' MinMcSt
                leggiRegistri(moduloEsterno, moduloInterno, 54, 2, False, True)      ' MaxMcSt
                leggiRegistri(moduloEsterno, moduloInterno, 56, 2, False, True)      ' MinMcPid
                leggiRegistri(moduloEsterno, moduloInterno, 58, 2, False, True)      ' MinTScCc
                leggiRegistri(moduloEsterno, moduloInterno, 60, 2, False, True)      ' MinLoad
                leggiRegistri(moduloEsterno, moduloInterno, 62, 2, False, True)      ' MaxLoad
                leggiRegistri(moduloEsterno, moduloInterno, 64, 2, False, True)      ' Sist

            Case 16 'WATT_TRANS_LCD_I
                leggiRegistri(moduloEsterno, moduloInterno, 1, 1, True, True)      ' Stato
                leggiRegistri(moduloEsterno, moduloInterno, 8, 2, False, True)      ' TaraTIn

            Case 1 'NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 1, 6, True, True)     'Filtri morsettiera

            Case 10 'NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 1, 9, True, True)      'Memoria
                leggiRegistri(moduloEsterno, moduloInterno, 10, 7, False, True)  'Uscite Digitali Logiche

            Case 2 ' NOREAD
                ' Single registers are read with leggiRegistro, passing 0 in place of a count.
                leggiRegistro(moduloEsterno, moduloInterno, 1, 0, True, True)    'Memoria

            Case 13 ' NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 1, 8, True, True)      'Memoria

            Case 14 ' NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 1, 9, True, True)      'Memoria

            ' Key 269 is type 14 at version 1 and reads the same block as type 14. Keys 270 and
            ' 262 likewise repeat types 15 and 7, while 261 adds registers 3..6 ahead of the block
            ' that type 6 reads.
            Case 269 ' NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 1, 9, True, True)      'Memoria

            Case 3 ' NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 10, 3, True, True)      'Memoria

            Case 15 'NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 4, 4, True, True)      'Memoria 

            Case 270 'NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 4, 4, True, True)      'Memoria 

            Case 7 ' NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 15, 9, True, True)      'Memoria

            Case 262 ' NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 15, 9, True, True)      'Memoria

            Case 261 ' NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 3, 4, True, True)      'Memoria
                leggiRegistri(moduloEsterno, moduloInterno, 11, 5, False, True)  'ByteOUT

            Case 6 ' NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 11, 5, True, True)     'Memoria

            Case 4 'NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 19, 3, True, True)     'ADR per scrittura USE

            ' A key such as 1001 is reached, for instance, with Versione 3 and Tipo 236 (3 * 255 +
            ' 236). These two cases pass False as fifth argument on their only read.
            Case 1001 ' NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 10, 15, False, True)     'ADR per scrittura USE

            Case 1002 ' NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 10, 13, False, True)     'ADR per scrittura USE

            Case 22 ' NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 1, 13, True, True)      'Memoria
                leggiRegistri(moduloEsterno, moduloInterno, 14, 4, False, True)      'LoDef,LoMis,HiDef,HiMis
                leggiRegistri(moduloEsterno, moduloInterno, 18, 2, False, True)      'Uscita analogica
                leggiRegistri(moduloEsterno, moduloInterno, 23, 4, False, True)      'LoDef,LoMis,HiDef,HiMis

            Case 24
                leggiRegistri(moduloEsterno, moduloInterno, 1, 9, True, True)      'Memoria
                leggiRegistri(moduloEsterno, moduloInterno, 27, 4, False, True)      'LoDef,LoMis,HiDef,HiMis
                leggiRegistri(moduloEsterno, moduloInterno, 31, 2, False, True)      'Uscita analogica
                leggiRegistri(moduloEsterno, moduloInterno, 36, 4, False, True)      'LoDef,LoMis,HiDef,HiMis

            Case 19 'NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 5, 12, True, True)      'Memoria Program
                leggiRegistro(moduloEsterno, moduloInterno, 17, 0, False, True)    'GateTimer
                leggiRegistri(moduloEsterno, moduloInterno, 18, 5, False, True)    'Stato Registers

            Case 73 'NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 12, 4, True, True)     'Memoria

            Case 80 'NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 2, 6, True, True)      'Memoria RTC
                leggiRegistro(moduloEsterno, moduloInterno, 8, 0, False, True)      'Minutes
                leggiRegistri(moduloEsterno, moduloInterno, 9, 16, False, True)    'Stato Out

            Case 71 'NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 8, 14, True, True)     'Memoria
                leggiRegistro(moduloEsterno, moduloInterno, 22, 0, False, True)    'CtrNbit
                leggiRegistri(moduloEsterno, moduloInterno, 23, 5, False, True)    'Memoria Seriale
                leggiRegistri(moduloEsterno, moduloInterno, 28, 1, False, True)    'Flag di Abilitazione Comunicazione

            Case 23 ' NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 24, 5, True, True)      'Memoria

            Case 25 ' NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 33, 3, True, True)      'Registers di lettura dati da ZCT
                leggiRegistri(moduloEsterno, moduloInterno, 36, 2, False, True)      'Periodo regolazione e Indice Varistore
                leggiRegistri(moduloEsterno, moduloInterno, 38, 7, False, True)      'Indexes
                leggiRegistri(moduloEsterno, moduloInterno, 45, 11, False, True)     'Defaults 

            Case 38 ' NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 31, 6, True, True)      'TimeSet per OPL3
                leggiRegistro(moduloEsterno, moduloInterno, 37, 0, False, True)    'Out

            Case 26 ' NOREAD
                ' Cases 26 and 41 read identical blocks: 1..11, then 13, then five 16-register
                ' blocks from 14 to 93, then 94..96. Register 12 is not read.
                leggiRegistri(moduloEsterno, moduloInterno, 1, 11, True, True)
                leggiRegistri(moduloEsterno, moduloInterno, 13, 1, False, True)
                leggiRegistri(moduloEsterno, moduloInterno, 14, 16, False, True)
                leggiRegistri(moduloEsterno, moduloInterno, 30, 16, False, True)
                leggiRegistri(moduloEsterno, moduloInterno, 46, 16, False, True)
                leggiRegistri(moduloEsterno, moduloInterno, 62, 16, False, True)
                leggiRegistri(moduloEsterno, moduloInterno, 78, 16, False, True)
                leggiRegistri(moduloEsterno, moduloInterno, 94, 3, False, True)


            Case 41 ' NOREAD
                leggiRegistri(moduloEsterno, moduloInterno, 1, 11, True, True)
                leggiRegistri(moduloEsterno, moduloInterno, 13, 1, False, True)
                leggiRegistri(moduloEsterno, moduloInterno, 14, 16, False, True)
                leggiRegistri(moduloEsterno, moduloInterno, 30, 16, False, True)
                leggiRegistri(moduloEsterno, moduloInterno, 46, 16, False, True)
                leggiRegistri(moduloEsterno, moduloInterno, 62, 16, False, True)
                leggiRegistri(moduloEsterno, moduloInterno, 78, 16, False, True)
                leggiRegistri(moduloEsterno, moduloInterno, 94, 3, False, True)

            ' Reads single registers 2, 15 and 114, then the blocks 22..23, 32, 33..80 in three
            ' 16-register reads, 81..82 and 115..130.
            Case 79 ' - ENERGY MANAGER
                leggiRegistro(moduloEsterno, moduloInterno, 2, 0, True, True)     ' Stato
                leggiRegistro(moduloEsterno, moduloInterno, 15, 0, False, True)     ' Stato compressore
                leggiRegistro(moduloEsterno, moduloInterno, 114, 0, False, True)   ' Max PMU
                leggiRegistri(moduloEsterno, moduloInterno, 22, 2, False, True)
                leggiRegistri(moduloEsterno, moduloInterno, 32, 1, False, True)
                leggiRegistri(moduloEsterno, moduloInterno, 33, 16, False, True)
                leggiRegistri(moduloEsterno, moduloInterno, 49, 16, False, True)
                leggiRegistri(moduloEsterno, moduloInterno, 65, 16, False, True)
                leggiRegistri(moduloEsterno, moduloInterno, 81, 2, False, True)
                leggiRegistri(moduloEsterno, moduloInterno, 115, 16, False, True)

        End Select


    End Sub
#End Region

#Region "Scrittura dati modulo"

    ''' <summary>
    ''' Queues the output write. Unlike the read Begin methods it leaves mModuloResult untouched,
    ''' and it shows the window after Start with no cancel option.
    ''' </summary>
    Public Sub BeginScriviUsciteModulo(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        If IsRunning Then Throw New Landador.Background.AlreadyRunningException()
        mOperazione = Operazione.ScriviUsciteModulo
        mModuloEsterno = moduloEsterno
        mModuloInterno = moduloInterno
        Me.Start()

        Me.mStato.Percent = 0
        Me.mStato.Show(ZNET.TestiNs.TestiLoc.frmModuli.ScritturaUscite, WindowOptions.NoCancel)
    End Sub

    ''' <summary>
    ''' Variant that uses the ScriviUsciteModulo2 operation code and shows no progress window.
    ''' </summary>
    Public Sub BeginScriviUsciteModulo2(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        If IsRunning Then Throw New Landador.Background.AlreadyRunningException()
        mOperazione = Operazione.ScriviUsciteModulo2
        mModuloEsterno = moduloEsterno
        mModuloInterno = moduloInterno
        Me.Start()

    End Sub

    ''' <summary>
    ''' Writes the module's output registers, taking the values held in moduloInterno and sending
    ''' them to the device addressed by moduloEsterno, then logs the success text.
    ''' </summary>
    Public Sub ScriviUsciteModulo(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        initHTTP()

        ' Unlike AggiornaDatiModulo, the choice here uses Tipo alone, so the version does not
        ' change which registers are written. A version 1 type 14 module, keyed 269 when reading,
        ' has no Case here and writes nothing.
        Select Case moduloEsterno.Tipo
            Case 66 'V/I
                ScriviRegistro(moduloEsterno, moduloInterno, 59, False, 0, True, True)   ' VTo
            Case 34 ' - NOREAD		
                ' Every write passes offset 0, so on the serial path the register's own address is
                ' used unchanged. Each also passes True for disconnetti and throwException: the
                ' link is closed after each register, and an error stops the remaining writes.
                ' Where a case asks for a module check, only its first write does.
                ScriviRegistro(moduloEsterno, moduloInterno, 3, True, 0, True, True)     'Uscita uC
            Case 33 ' - NOREAD
                ScriviRegistro(moduloEsterno, moduloInterno, 1, True, 0, True, True)      ' UscitaAnal
                ScriviRegistro(moduloEsterno, moduloInterno, 2, False, 0, True, True)     ' UT
                ScriviRegistro(moduloEsterno, moduloInterno, 3, False, 0, True, True)      ' ID
            Case 16 ' WATT_TRANS_LCD_I
                ScriviRegistro(moduloEsterno, moduloInterno, 9, True, 0, True, True)    ' Uscita analogica
            Case 80 ' Uscita analogica
                ScriviRegistro(moduloEsterno, moduloInterno, 7, True, 0, True, True)    ' RTCMin
            Case 2 ' TEMPE - Segnali analogici
                ScriviRegistro(moduloEsterno, moduloInterno, 1, True, 0, True, True)    ' Segnali analogici
            Case 1001 ' TEMPE - RET
                ScriviRegistro(moduloEsterno, moduloInterno, 22, False, 0, True, True)    ' AckElem
                ScriviRegistro(moduloEsterno, moduloInterno, 21, False, 0, True, True)    ' EnaElem
                ScriviRegistro(moduloEsterno, moduloInterno, 24, False, 0, True, True)    ' Misure
            Case 1002 ' TEMPE - RET
                ScriviRegistro(moduloEsterno, moduloInterno, 22, False, 0, True, True)    ' AckElem
                ScriviRegistro(moduloEsterno, moduloInterno, 21, False, 0, True, True)    ' EnaElem
            Case 13 ' TEMPE - Stati
                ScriviRegistro(moduloEsterno, moduloInterno, 2, True, 0, True, True)   ' StatoOn
                ScriviRegistro(moduloEsterno, moduloInterno, 3, False, 0, True, True)    ' StatoOff
            Case 15 ' WSR
                ScriviRegistro(moduloEsterno, moduloInterno, 4, True, 0, True, True)     ' Uscite
                ScriviRegistro(moduloEsterno, moduloInterno, 5, False, 0, True, True)    ' StatoOn
                ScriviRegistro(moduloEsterno, moduloInterno, 6, False, 0, True, True)    ' StatoOff

        End Select
        ' Reached after the Select for any type, matched or not. An exception from a write
        ' propagates and skips this log line.
        Me.OnLog(ZNET.TestiNs.TestiLoc.frmModuli.ScritturaUsciteOK)

    End Sub

#End Region

#Region "Caricamento/Scaricamento Configurazione Modulo Master"

    ''' <summary>
    ''' Queues reading the full configuration of a master module. It clears mModuloResult first and
    ''' shows a non-cancellable progress window after Start.
    ''' </summary>
    Public Sub BeginReadConfigModuloMaster(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        If IsRunning Then Throw New Landador.Background.AlreadyRunningException()
        mOperazione = Operazione.ReadConfigModuloMaster
        mModuloResult = Nothing
        mModuloEsterno = moduloEsterno
        mModuloInterno = moduloInterno
        Me.Start()
        Me.mStato.Percent = 0
        Me.mStato.Show(ZNET.TestiNs.TestiLoc.frmModuli.CaricamentoConf, WindowOptions.NoCancel)
    End Sub

    ''' <summary>
    ''' Only type 37 is handled; any other type returns at once without reading. The configuration
    ''' is read as one contiguous range, registers 0 through 541, in blocks: 0..6, twenty
    ''' 13-register blocks 7..266, ten 22-register blocks 267..486, ten 4-register blocks 487..526
    ''' and one 15-register block 527..541.
    ''' </summary>
    Public Sub ReadConfigModuloMaster(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        initHTTP()
        Select Case moduloEsterno.Tipo
            Case 37     ' - ZSU – Z Dratefen Universal – 
                ' 42 matches the number of updatePercent calls below, 1 + 20 + 10 + 10 + 1, so
                ' each block is one share of the progress.
                mNumOperazioni = 42
                mNum = 0
                leggiRegistri(moduloEsterno, moduloInterno, 0, 7, True, False)
                updatePercent()
                Dim i As Integer
                For i = 0 To 19
                    ' Cancellation is checked before each block, so a cancelled read stops between
                    ' requests, and the blocks already read stay in place. In these three loops it
                    ' returns at once.
                    If cancellazione() Then Return
                    leggiRegistri(moduloEsterno, moduloInterno, 7 + i * 13, 13, False, False)
                    updatePercent()
                Next
                For i = 0 To 9
                    If cancellazione() Then Return
                    leggiRegistri(moduloEsterno, moduloInterno, 267 + i * 22, 22, False, False)
                    updatePercent()
                Next
                For i = 0 To 9
                    If cancellazione() Then Return
                    leggiRegistri(moduloEsterno, moduloInterno, 487 + i * 4, 4, False, False)
                    updatePercent()
                Next
                For i = 0 To 0
                    ' Here cancellation only leaves the loop, which also ends the method because
                    ' nothing follows it.
                    If cancellazione() Then Exit For
                    ' Only this final read passes True as last argument, unlike the earlier reads.
                    leggiRegistri(moduloEsterno, moduloInterno, 527 + i * 15, 15, False, True)
                    updatePercent()
                Next
            Case Else
                Exit Sub
        End Select

    End Sub


    ''' <summary>
    ''' Queues the configuration download. Offset and reset are stored in mOffset and mReset, and
    ''' the window is shown after Start with no cancel option.
    ''' </summary>
    Public Sub BeginWriteConfigModuloMaster(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo, Optional ByVal offset As Integer = 64, Optional ByVal reset As Boolean = True)
        If IsRunning Then Throw New Landador.Background.AlreadyRunningException()
        mOperazione = Operazione.WriteConfigModuloMaster
        mModuloEsterno = moduloEsterno
        mModuloInterno = moduloInterno
        mOffset = offset
        mReset = reset
        Me.Start()
        Me.mStato.Percent = 0
        Me.mStato.Show(ZNET.TestiNs.TestiLoc.frmModuli.ScaricamentoConf, WindowOptions.NoCancel)
    End Sub

    ''' <summary>
    ''' Writes a type 37 configuration to the device, pausing 500 ms after each block; other types
    ''' return without writing. Each block is written with offset 0 and disconnetti False, so the
    ''' serial link is closed only by the last write.
    ''' </summary>
    Public Sub WriteConfigModuloMaster(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo, Optional ByVal offset As Integer = 64, Optional ByVal reset As Boolean = True)
        initHTTP()
        Select Case moduloEsterno.Tipo
            Case 37     ' - ZSU – Z Dratefen Universal – 
                mNumOperazioni = 62
                mNum = 0
                Dim ms401 As S401
                ' A freshly created master of type 37 supplies the values for the first loop only.
                ms401 = Config.ImpostazioniModuli.GetNewModuloMaster(37)

                Dim i As Integer
                ' Each of these twenty passes writes the same registers 7..19, taken from that
                ' fresh module rather than from moduloInterno.
                For i = 0 To 19
                    ' Cancellation exits between blocks, leaving the device holding only the
                    ' blocks already written.
                    If cancellazione() Then Exit Sub
                    ScriviRegistri(ms401, moduloEsterno, 7, 13, False, 0, False)
                    updatePercent()
                    ' With a 500 ms pause after each of the 61 looped blocks, the loops alone take
                    ' at least about 30 seconds.
                    Thread.Sleep(500)
                Next
                ' The values from moduloInterno then follow over the same ranges the read uses:
                ' 7..266, 267..486, 487..526 and 527..541.
                For i = 0 To 19
                    If cancellazione() Then Exit Sub
                    ScriviRegistri(moduloInterno, moduloEsterno, 7 + i * 13, 13, False, 0, False)
                    updatePercent()
                    Thread.Sleep(500)
                Next
                For i = 0 To 9
                    If cancellazione() Then Exit Sub
                    ScriviRegistri(moduloInterno, moduloEsterno, 267 + i * 22, 22, False, 0, False)
                    updatePercent()
                    Thread.Sleep(500)
                Next
                For i = 0 To 9
                    If cancellazione() Then Exit Sub
                    ScriviRegistri(moduloInterno, moduloEsterno, 487 + i * 4, 4, False, 0, False)
                    updatePercent()
                    Thread.Sleep(500)
                Next
                For i = 0 To 0
                    If cancellazione() Then Exit Sub
                    ScriviRegistri(moduloInterno, moduloEsterno, 527 + i * 15, 15, False, 0, False)
                    updatePercent()
                    Thread.Sleep(500)
                Next
                If cancellazione() Then Exit Sub
                ' Registers 1..6 are written last, and this is the only call with disconnetti
                ' True, so the serial link closes after it.
                ScriviRegistri(moduloInterno, moduloEsterno, 1, 6, False, 0, True)
                ' The EEPROM write text is logged once the final block has been sent without an
                ' exception.
                Me.OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & ZNET.TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
            Case Else
                Exit Sub
        End Select
    End Sub

#End Region

#Region "Gestione ZSG"
    ''' <summary>
    ''' Queues the tare request for a ZSG module. The module is stored only in mModuloInterno, and
    ''' the window is shown after Start without a cancel option.
    ''' </summary>
    Public Sub BeginZSG_Tara(ByVal m As Moduli.Modulo)
        If IsRunning Then Throw New Landador.Background.AlreadyRunningException()
        mOperazione = Operazione.ZSG_Tara
        mModuloInterno = m
        Me.Start()
        mStato.Show(ZNET.TestiNs.TestiLoc.ZSG.RichiestaMemorizzazioneTara, WindowOptions.NoCancel)
    End Sub
    ''' <summary>
    ''' Sets register 29 to a fixed command value, writes it to the same module, then logs that the
    ''' request was made.
    ''' </summary>
    Public Sub ZSG_Tara(ByVal m As Moduli.Modulo)
        initHTTP()
        ' The assignment narrows Modulo to ZSG, so a module of another class fails here with an
        ' InvalidCastException before anything is written.
        Dim mModuloM As ZSG = m
        mModuloM.Registri(29).ValoreUnsigned = 49594
        ' m is both source and target: the value comes from its register 29 and the address from
        ' its Indirizzo. Check is True and offset is 0.
        ScriviRegistro(m, m, 29, True, 0, True, True)
        Me.OnLog(Landador.Testi.TestiComuni.Modulo & m.ToString & ": " & ZNET.TestiNs.TestiLoc.ZSG.RichiestaMemorizzazioneTaraFatta)
    End Sub

    ''' <summary>
    ''' Queues tare acquisition without a progress window; the module is kept in mModuloInterno.
    ''' </summary>
    Public Sub BeginZSG_AcqTara(ByVal m As Moduli.Modulo)
        If IsRunning Then Throw New Landador.Background.AlreadyRunningException()
        mOperazione = Operazione.ZSG_AcqTara
        mModuloInterno = m
        Me.Start()
    End Sub
    ''' <summary>
    ''' Waits ten steps of 500 ms, about five seconds, updating progress each step against
    ''' mNumOperazioni = 10. It then writes another fixed value to register 29. There is no
    ''' cancellation check during the wait.
    ''' </summary>
    Public Sub ZSG_AcqTara(ByVal m As Moduli.Modulo)
        initHTTP()
        Dim mModuloM As Moduli.ZSG = m
        mNumOperazioni = 10
        mNum = 0
        For ind As Integer = 0 To 9
            Thread.Sleep(500)
            updatePercent()
        Next

        mModuloM.Registri(29).ValoreUnsigned = 49914
        ScriviRegistro(m, m, 29, False, 0, True, True)

    End Sub

    Public Sub BeginZSG_AcqFS(ByVal m As Moduli.Modulo)
        If IsRunning Then Throw New Landador.Background.AlreadyRunningException()
        mOperazione = Operazione.ZSG_AcqFS
        mModuloInterno = m
        Me.Start()
    End Sub
    ''' <summary>
    ''' Writes registers 9..10 from m to itself, then a fixed value to register 29, then resets the
    ''' module after half a second.
    ''' </summary>
    Public Sub ZSG_AcqFS(ByVal m As Moduli.Modulo)
        initHTTP()
        Dim mModuloM As Moduli.ZSG = m
        mNumOperazioni = 3
        mNum = 0
        ' The two-register write uses offset 0, no check and disconnetti True, so the link is
        ' closed before register 29 is sent.
        ScriviRegistri(m, m, 9, 2, False, 0, True)

        ' A cancellation here leaves registers 9..10 written but register 29 and the reset not
        ' done.
        If cancellazione() Then Exit Sub
        updatePercent()
        mModuloM.Registri(29).ValoreUnsigned = 50700
        ScriviRegistro(m, m, 29, False, 0, True, True)
        updatePercent()

        ' The 500 ms pause separates the command write from resetModulo.
        Thread.Sleep(500)
        resetModulo(m, True)
    End Sub

    ''' <summary>
    ''' Queues a single register write. Unlike most Begin methods, it calls initHTTP on the caller's
    ''' side before Start. The index, check flag and offset go to mIndexReg, mCheck and mOffset.
    ''' Note the order: moduloInterno, the source of the value, comes before moduloEsterno, the
    ''' target device.
    ''' </summary>
    Public Sub BeginScriviRegistro(ByVal moduloInterno As Moduli.Modulo, ByVal moduloEsterno As Moduli.Modulo, ByVal indexReg As Integer, Optional ByVal check As Boolean = False, Optional ByVal offset As Integer = 64)
        If IsRunning Then Throw New Landador.Background.AlreadyRunningException()

        ' scrive il valore del modulo esterno x il registro indexReg.
        ' lo funge da VO per il parametro Registro.VOAddr del moduloEsterno

        mOperazione = Operazione.ScriviRegistro
        initHTTP()
        mModuloEsterno = moduloEsterno
        mModuloInterno = moduloInterno
        mIndexReg = indexReg
        mCheck = check
        mOffset = offset
        Me.Start()
        Me.mStato.Percent = 0
        Me.mStato.Show(ZNET.TestiNs.TestiLoc.Common.ScritturaRegistro, WindowOptions.NoCancel)

    End Sub

    ''' <summary>
    ''' Writes one register, taking the value from moduloInterno.Registri(indexReg) and the address
    ''' from moduloEsterno. The transport is chosen by mTWS.Opzioni.ZprogIsEthernet, and disconnetti
    ''' affects only the serial path.
    ''' </summary>
    Public Sub ScriviRegistro(ByVal moduloInterno As Moduli.Modulo, ByVal moduloEsterno As Moduli.Modulo, ByVal indexReg As Integer, Optional ByVal check As Boolean = False, Optional ByVal offset As Integer = 64, Optional ByVal disconnetti As Boolean = True, Optional ByVal throwException As Boolean = True)
        Dim val() As String, varList() As String, ris() As String
        If mTWS.Opzioni.ZprogIsEthernet Then
            ReDim varList(0)
            ReDim val(0)
            ' On this path the module check runs only for Modbus modules.
            If check AndAlso moduloEsterno.Protocollo = Moduli.TipoProtocollo.Modbus Then checkModulo(moduloEsterno)
            ' The variable name is Z followed by the module address and the register's PLCINI
            ' form, so for module address 5 it starts with Z5. Here offset is handed to
            ' TipoIndirizzoToPLCINI rather than added to an address.
            varList(0) = "Z" & moduloEsterno.Indirizzo & moduloEsterno.Registri(indexReg).TipoIndirizzoToPLCINI(moduloEsterno.Protocollo, offset)
            ' Negative values are sent in unsigned form by adding 65536, so -1 becomes 65535 and
            ' -32768 becomes 32768. Non-negative values go through CShort, which throws an
            ' OverflowException above 32767.
            If moduloInterno.Registri(indexReg).Valore < 0 Then
                val(0) = CInt(65536 + moduloInterno.Registri(indexReg).Valore).ToString
            Else
                val(0) = CShort(moduloInterno.Registri(indexReg).Valore).ToString
            End If
            ' Only the first element of the reply is examined; a non-empty string is taken as the
            ' error text.
            ris = mHttp.WriteVariable(varList, val)
            ' With throwException False, an error reply is ignored and the method returns
            ' normally.
            If ris(0).Length > 0 AndAlso throwException Then
                Throw New Exception(ZNET.TestiNs.TestiLoc.frmWizardModuli.ErrScritturaVarFormat(ris(0), varList(0)))
            End If
        Else
            Try
                If check Then checkModulo(moduloEsterno)
                ' The device address is the register's Indirizzo plus offset, so register address
                ' 5 with the default offset of 64 goes to 69. Convert.ToInt16 throws an
                ' OverflowException for values outside -32768..32767, which the Catch below
                ' handles.
                mSeriale.ScriviRegistro(moduloEsterno.Indirizzo, moduloInterno.Registri(indexReg).Indirizzo + offset, System.Convert.ToInt16(moduloInterno.Registri(indexReg).Valore))
                ' attesaInvio is called after the write and before any disconnection.
                attesaInvio()
                ' Passing False keeps the serial link open for a following write; the bulk methods
                ' pass True only on their last write.
                If disconnetti Then
                    mSeriale.Disconnetti()
                End If
            Catch ex As Exception
                ' On failure the link is closed regardless of disconnetti. With throwException
                ' False, the error is then swallowed.
                mSeriale.Disconnetti()
                If throwException Then
                    Throw ex
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Queues a block write of numReg registers starting at reg. Like BeginScriviRegistro, it calls
    ''' initHTTP before Start, and it stores the block in mIndexReg and mNumReg.
    ''' </summary>
    Public Sub BeginScriviRegistri(ByVal moduloInterno As Moduli.Modulo, ByVal moduloEsterno As Moduli.Modulo, ByVal reg As Integer, ByVal numReg As Integer, Optional ByVal check As Boolean = False, Optional ByVal offset As Integer = 64)
        If IsRunning Then Throw New Landador.Background.AlreadyRunningException()

        ' scrive il valore del modulo esterno x il registro indexReg.
        ' lo funge da VO per il parametro Registro.VOAddr del moduloEsterno
        mOperazione = Operazione.ScriviRegistri
        initHTTP()
        mModuloEsterno = moduloEsterno
        mModuloInterno = moduloInterno
        mIndexReg = reg
        mNumReg = numReg
        mCheck = check
        mOffset = offset
        Me.Start()
        Me.mStato.Percent = 0
        Me.mStato.Show(ZNET.TestiNs.TestiLoc.Common.ScritturaRegistro, WindowOptions.NoCancel)
    End Sub

    ''' <summary>
    ''' Writes numReg consecutive registers in one serial request. The values come from
    ''' moduloInterno.Registri(reg) onward and go to moduloEsterno's device address.
    ''' </summary>
    Public Sub ScriviRegistri(ByVal moduloInterno As Moduli.Modulo, ByVal moduloEsterno As Moduli.Modulo, ByVal reg As Integer, ByVal numReg As Integer, Optional ByVal check As Boolean = False, Optional ByVal offset As Integer = 64, Optional ByVal disconnetti As Boolean = True)
        If mTWS.Opzioni.ZprogIsEthernet Then
            ' When ZprogIsEthernet is set, the method throws before any check or write.
            Throw New Exception("<<ScriviRegistri>> NON implementata per cgi")
        End If
        Try
            If check Then checkModulo(moduloEsterno)
            ' The array holds numReg elements. A numReg of 0 gives an empty array, and the request
            ' is still sent.
            Dim val(numReg - 1) As Int16
            Dim ind As Integer
            For ind = 0 To numReg - 1
                ' Each value is converted to Int16, so a value outside -32768..32767 throws an
                ' OverflowException and the Catch closes the link.
                val(ind) = moduloInterno.Registri(reg + ind).Valore
            Next
            ' Only the first register's Indirizzo plus offset is sent, so the block lands on
            ' consecutive device addresses from there: register address 7 with offset 0 and 13
            ' values covers 7..19.
            mSeriale.ScriviRegistri(moduloEsterno.Indirizzo, moduloInterno.Registri(reg).Indirizzo + offset, val)
            attesaInvio()
            If disconnetti Then
                mSeriale.Disconnetti()
            End If
        Catch ex As Exception
            ' Unlike ScriviRegistro there is no throwException option, so after the link is closed
            ' the error always propagates.
            mSeriale.Disconnetti()
            Throw ex
        End Try
    End Sub

#End Region

#Region "Scarica file PLCINI"

    ''' <summary>
    ''' Queues the PLCINI file download. The path is stored in mFile for the worker, and the window
    ''' is shown after Start with no cancel option.
    ''' </summary>
    Public Sub BeginScaricaPLCINI(ByVal file As String)
        If IsRunning Then Throw New Landador.Background.AlreadyRunningException()
        mOperazione = Operazione.ScaricaPLCINI

        mFile = file

        Start()


        mStato.Percent = 0
        ' The window shows the wizard's baud-rate change text.
        mStato.Show(ZNET.TestiNs.TestiLoc.frmWizardModuli.CambioBaudrate, WindowOptions.NoCancel)

    End Sub


#End Region


#End Region

#Region "Operazioni Async"


#End Region

End Class
