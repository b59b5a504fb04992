' Refreshes a module's data. The Begin methods record the operation and the two modules in shared
' fields, then try to start the background operation. AggiornaDatiModulo prepares the HTTP helper
' and picks a path from the external module's Versione and Tipo. Some module kinds have their HTTP
' status text parsed, token by token, into the internal module's registers or typed arrays, while
' the others are read as fixed register ranges through leggiRegistri. The read_ helpers walk their
' own ranges in the same way, but they check cancellazione after each read and stop early when it
' returns true. Every HTTP parser requires an exact token count and turns any count or parse
' failure into one exception that carries the localized response-error text and the name of the
' HTTP call.
Imports Landador.Background
Imports ZNET.Types
Imports ZNET.Moduli
Imports System.Globalization
Imports ZNET.Dati
Imports ZNET.TestiNs

Partial Public Class AsyncOp : Inherits AsyncOperation

#Region " Fields "

#End Region

#Region " BeginAggiornaDatiModulo "


    ''' <summary>
    ''' The ranges chain without gaps from address 3 (3+4=7, 7+2=9, 9+4=13, ending at 16), and
    ''' address 2 is not read. Only the first call passes True as the fifth argument, and only the
    ''' last passes True as the sixth.
    ''' </summary>
    Private Sub read_T201DCHxxxM(ByVal moduloEsterno As Modulo, ByVal moduloInterno As Modulo)

        'Modulo collegato carica
        leggiRegistri(moduloEsterno, moduloInterno, 1, 1, True)
        ' cancellazione is polled after every read. Leaving here skips all later ranges, including
        ' the closing call that has the sixth argument set.
        If cancellazione() Then Exit Sub

        'Data ora
        leggiRegistri(moduloEsterno, moduloInterno, 3, 4)
        If cancellazione() Then Exit Sub

        'MacroSerie
        leggiRegistri(moduloEsterno, moduloInterno, 7, 2)
        If cancellazione() Then Exit Sub

        'Release firmware
        leggiRegistri(moduloEsterno, moduloInterno, 9, 4)
        If cancellazione() Then Exit Sub

        'Codice identificativo
        leggiRegistri(moduloEsterno, moduloInterno, 13, 4, False, True)

    End Sub
    ''' <summary>
    ''' Same pattern for the MU variant. After the single read at 1, the ranges chain from 13 to 35
    ''' (13+4=17, 17+2=19, 19+3=22, 22+4=26, 26+4=30, 30+2=32, 32+4=36), so addresses 2 to 12 are
    ''' not read.
    ''' </summary>
    Private Sub read_T201DCHxxxMU(ByVal moduloEsterno As Modulo, ByVal moduloInterno As Modulo)

        'Modulo collegato carica
        leggiRegistri(moduloEsterno, moduloInterno, 1, 1, True)
        If cancellazione() Then Exit Sub

        'Codice identificativo
        leggiRegistri(moduloEsterno, moduloInterno, 13, 4)
        If cancellazione() Then Exit Sub

        'MacroSerie
        leggiRegistri(moduloEsterno, moduloInterno, 17, 2)
        If cancellazione() Then Exit Sub

        'Tipo Modulo
        leggiRegistri(moduloEsterno, moduloInterno, 19, 3)
        If cancellazione() Then Exit Sub

        'Release firmware
        leggiRegistri(moduloEsterno, moduloInterno, 22, 4)
        If cancellazione() Then Exit Sub

        'Delta Serial Number Modulo
        leggiRegistri(moduloEsterno, moduloInterno, 26, 4)
        If cancellazione() Then Exit Sub

        'Delta Tipo Modulo
        leggiRegistri(moduloEsterno, moduloInterno, 30, 2)
        If cancellazione() Then Exit Sub

        'Delta Release Firmware
        leggiRegistri(moduloEsterno, moduloInterno, 32, 4, False, True)

    End Sub

    ''' <summary>
    ''' Reads the block at 1, then eight 6-wide input blocks starting at 3+6×k for k=0..7 (3, 9, …,
    ''' 45), then an 8-wide block at 51 and single registers 59, 60 and 61. Unlike the other read_
    ''' helpers, it also calls cancellazione after the final read and ignores the result.
    ''' </summary>
    Private Sub read_Z8NTC(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)

        'F Analogici
        leggiRegistri(moduloEsterno, moduloInterno, 1, 1, True)
        If cancellazione() Then Exit Sub

        'IN0
        leggiRegistri(moduloEsterno, moduloInterno, 3, 6)
        If cancellazione() Then Exit Sub

        'IN1
        leggiRegistri(moduloEsterno, moduloInterno, 9, 6)
        If cancellazione() Then Exit Sub

        'IN2
        leggiRegistri(moduloEsterno, moduloInterno, 15, 6)
        If cancellazione() Then Exit Sub

        'IN3
        leggiRegistri(moduloEsterno, moduloInterno, 21, 6)
        If cancellazione() Then Exit Sub

        'IN4
        leggiRegistri(moduloEsterno, moduloInterno, 27, 6)
        If cancellazione() Then Exit Sub

        'IN5
        leggiRegistri(moduloEsterno, moduloInterno, 33, 6)
        If cancellazione() Then Exit Sub

        'IN6
        leggiRegistri(moduloEsterno, moduloInterno, 39, 6)
        If cancellazione() Then Exit Sub

        'IN7
        leggiRegistri(moduloEsterno, moduloInterno, 45, 6)
        If cancellazione() Then Exit Sub

        'PWM/AO0/AO1
        leggiRegistri(moduloEsterno, moduloInterno, 51, 8)
        If cancellazione() Then Exit Sub

        'DIN
        leggiRegistri(moduloEsterno, moduloInterno, 59, 1)
        If cancellazione() Then Exit Sub

        'RELE
        leggiRegistri(moduloEsterno, moduloInterno, 60, 1)
        If cancellazione() Then Exit Sub

        'Destabilizzazione modulo
        leggiRegistri(moduloEsterno, moduloInterno, 61, 1, False, True)
        cancellazione()

    End Sub

    ''' <summary>
    ''' Inizia il processo di lettura dei dati dal modulo esterno e aggiorna il modulo interno
    ''' </summary>
    Public Sub BeginAggiornaDatiModulo(ByVal moduloEsterno As Modulo, _
                                       ByVal moduloInterno As Modulo)
        ' While another operation runs, the call returns at once. Nothing is queued and no error
        ' reaches the caller, so a request made during a run is dropped.
        If IsRunning Then Exit Sub

        ' The fields are set before tryToStart, and only when no other operation is running.
        ' mModuloResult is cleared so no earlier run's result survives into this one.
        Me.mOperazione = Operazione.AggiornaDatiModulo

        Me.mModuloResult = Nothing
        Me.mModuloEsterno = moduloEsterno
        Me.mModuloInterno = moduloInterno

        ' The progress window is reset and shown only when tryToStart reports success. On failure
        ' the fields above stay set, but no window appears.
        If Me.tryToStart Then

            ' Percent is zeroed before Show, so the activity bar does not open at the value left
            ' by an earlier operation.
            Me.mStato.Percent = 0
            Me.mStato.Show(TestiLoc.frmModuli.AggDatiInCorso, WindowOptions.ActivityBar)

        End If

    End Sub
    ''' <summary>
    ''' Same setup as BeginAggiornaDatiModulo, but with the AggiornaDatiModulo2 operation code and
    ''' no progress window. The Boolean from tryToStart is discarded, so the caller cannot tell from
    ''' here whether the run started.
    ''' </summary>
    Public Sub BeginAggiornaDatiModulo2(ByVal moduloEsterno As Modulo, _
                                       ByVal moduloInterno As Modulo)
        If IsRunning Then Exit Sub

        Me.mOperazione = Operazione.AggiornaDatiModulo2

        Me.mModuloResult = Nothing

        Me.mModuloEsterno = moduloEsterno
        Me.mModuloInterno = moduloInterno

        Me.tryToStart()

    End Sub
    ''' <summary>
    ''' Performs the read for one module pair. The HTTP helper is prepared first because the text
    ''' parsers below read from mHttp. No cancellation check is made between the leggiRegistri calls
    ''' in this method, and no exception is caught here, so a failing read ends the whole method and
    ''' the exception goes to the caller.
    ''' </summary>
    Public Sub AggiornaDatiModulo(ByVal moduloEsterno As Modulo, _
                                  ByVal moduloInterno As Modulo)

        Me.initHTTP()

        ' The key combines version and type as Versione*255+Tipo. For example, Versione 2 with
        ' Tipo 3 gives 2*255+3 = 513, so the same Tipo selects a different case under a different
        ' Versione.
        Select Case moduloEsterno.Versione * 255 + moduloEsterno.Tipo

            ' TWS11, miniRTU and T201S6001 parse the ReadIOstatus text, while Z_PASS2S_IO and
            ' R_PASS_S parse ReadDigIO. Each of these parsers throws on a malformed reply.
            Case TipoModulo.TWS11

                aggiornaDatiModuloTws11(moduloEsterno, moduloInterno)

            Case TipoModulo.miniRTU

                aggiornaDatiModuloMiniRTU(moduloEsterno, moduloInterno)

            Case TipoModulo.T201S6001

                aggiornaDatiModuloS6001(moduloEsterno, moduloInterno)

                'modulo Z-PASS2S-IO CLM485 - RS485/WiFi
            Case TipoModulo.Z_PASS2S_IO

                aggiornaDatiModuloZ_PASS2S_IO(moduloEsterno, moduloInterno)

            Case TipoModulo.R_PASS_S

                aggiornaDatiModuloR_PASS_S(moduloEsterno, moduloInterno)

            ' Z_TWS4_RT, Z_PASS2S_RT and TWS4_IO each hand both modules to their own routine.
            Case TipoModulo.Z_TWS4_RT

                aggiornaDatiModuloZ_TWS4_RT(moduloEsterno, moduloInterno)

                'modulo Z-PASS2S-RT CLM485 - RS485/WiFi
            Case TipoModulo.Z_PASS2S_RT

                aggiornaDatiModuloZ_PASS2S_RT(moduloEsterno, moduloInterno)

                'modulo Z-TWS4-IO CLM485 - RS485/WiFi
            Case TipoModulo.TWS4_IO

                aggiornaDatiModuloTWS4_IO(moduloEsterno, moduloInterno)

                'modulo CLM-MINI-A (TipoModulo.CLM_MINI_A)
            Case TipoModulo.CLM_MINI_A

                ' In every case below, the first read passes True as the fifth argument, and no
                ' call passes the sixth argument used by the read_ helpers. Here the reads chain
                ' from 35: 35, then 36–45, 46–55 and 56–64.
                leggiRegistri(moduloEsterno, moduloInterno, 35, 1, True)
                leggiRegistri(moduloEsterno, moduloInterno, 36, 10)
                leggiRegistri(moduloEsterno, moduloInterno, 46, 10)
                leggiRegistri(moduloEsterno, moduloInterno, 56, 9)

            ' Reads 1–3, skips 4, then reads 5 and 6–21.
            Case TipoModulo.Z_TWS1

                leggiRegistri(moduloEsterno, moduloInterno, 1, 3, True)
                leggiRegistri(moduloEsterno, moduloInterno, 5, 1)
                leggiRegistri(moduloEsterno, moduloInterno, 6, 16)

            Case TipoModulo.Z_TWS1_485

                leggiRegistri(moduloEsterno, moduloInterno, 1, 3, True)

            Case TipoModulo.Z_TWS1_WIFI

                leggiRegistri(moduloEsterno, moduloInterno, 1, 3, True)
                leggiRegistri(moduloEsterno, moduloInterno, 4, 3)
                leggiRegistri(moduloEsterno, moduloInterno, 5, 16)


            ' Thirty 2-wide reads at 6+2×k for k=0..29, covering 6 through 65 in ascending order.
            Case TipoModulo.Z_TWCAN

                leggiRegistri(moduloEsterno, moduloInterno, 6, 2, True)
                leggiRegistri(moduloEsterno, moduloInterno, 8, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 10, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 12, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 14, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 16, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 18, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 20, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 22, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 24, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 26, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 28, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 30, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 32, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 34, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 36, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 38, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 40, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 42, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 44, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 46, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 48, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 50, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 52, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 54, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 56, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 58, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 60, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 62, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 64, 2)

            Case TipoModulo.Z_PASS8WIFI_IO

                leggiRegistri(moduloEsterno, moduloInterno, 1, 2, True)
                leggiRegistri(moduloEsterno, moduloInterno, 9, 2)

            Case TipoModulo.Z_TWS1_WIFI_H

                leggiRegistri(moduloEsterno, moduloInterno, 1, 6, True)

            Case TipoModulo.Z_TWS1_WIFI_IO_H

                leggiRegistri(moduloEsterno, moduloInterno, 1, 6, True)
                leggiRegistri(moduloEsterno, moduloInterno, 11, 7)

            Case TipoModulo.CLM_M_CAR_P

                leggiRegistri(moduloEsterno, moduloInterno, 1, 9, True)
                leggiRegistri(moduloEsterno, moduloInterno, 10, 7)

            ' The singular leggiRegistro is used for one-address reads, and its fourth argument is
            ' 0 in every call in this method.
            Case TipoModulo.Z_PASS_X

                leggiRegistro(moduloEsterno, moduloInterno, 1, 0, True)

            Case TipoModulo.Z_PASS_X_WIFI_H

                leggiRegistri(moduloEsterno, moduloInterno, 1, 8, True)

            Case TipoModulo.Z_PASS_X_WIFI_IO_H

                leggiRegistri(moduloEsterno, moduloInterno, 1, 9, True)

            Case TipoModulo.TWS1_WIFI_IO_HS

                leggiRegistri(moduloEsterno, moduloInterno, 10, 3, True)

            Case TipoModulo.uMG1500x

                leggiRegistri(moduloEsterno, moduloInterno, 4, 4, True)

            Case TipoModulo.T201_SERIES

                leggiRegistri(moduloEsterno, moduloInterno, 15, 9, True)

            Case TipoModulo.Z_PASS8S

                leggiRegistri(moduloEsterno, moduloInterno, 11, 5, True)

            Case TipoModulo.TWS4_RTU_T201

                leggiRegistri(moduloEsterno, moduloInterno, 19, 3, True)

            ' Reads 1–13, 14–17 and 18–19, then jumps to 23–26, so 20–22 are not read.
            Case TipoModulo.PLC_VPA

                leggiRegistri(moduloEsterno, moduloInterno, 1, 13, True)
                leggiRegistri(moduloEsterno, moduloInterno, 14, 4)
                leggiRegistri(moduloEsterno, moduloInterno, 18, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 23, 4)

            ' Same first block as PLC_VPA, then 18–21, so 14–17 are not read.
            Case TipoModulo.PLC_VPA_GMO

                leggiRegistri(moduloEsterno, moduloInterno, 1, 13, True)
                leggiRegistri(moduloEsterno, moduloInterno, 18, 4)

            ' Reads 1–9, then 27–30, 31–32 and 36–39, so 10–26 and 33–35 are not read.
            Case TipoModulo.Inverter

                leggiRegistri(moduloEsterno, moduloInterno, 1, 9, True)
                leggiRegistri(moduloEsterno, moduloInterno, 27, 4)
                leggiRegistri(moduloEsterno, moduloInterno, 31, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 36, 4)

            ' Reads 5–16, then 17 alone, then 18–22.
            Case TipoModulo.Melcal

                leggiRegistri(moduloEsterno, moduloInterno, 5, 12, True)
                leggiRegistro(moduloEsterno, moduloInterno, 17, 0)
                leggiRegistri(moduloEsterno, moduloInterno, 18, 5)

            Case TipoModulo.TWS1_WIFI_IO_HSI

                leggiRegistri(moduloEsterno, moduloInterno, 12, 4, True)

            Case TipoModulo.TWS4IO_WIFI_DIgraySonda

                leggiRegistri(moduloEsterno, moduloInterno, 2, 6, True)
                leggiRegistro(moduloEsterno, moduloInterno, 8, 0)
                leggiRegistri(moduloEsterno, moduloInterno, 9, 16)

            ' TWS4IO_WIFI_1T makes no reads.
            Case TipoModulo.TWS4IO_WIFI_1T


            ' Same layout as TWS4IO_WIFI_DIgraySonda: 2–7, then 8 alone, then 9–24.
            Case TipoModulo.MilleGB

                leggiRegistri(moduloEsterno, moduloInterno, 2, 6, True)
                leggiRegistro(moduloEsterno, moduloInterno, 8, 0)
                leggiRegistri(moduloEsterno, moduloInterno, 9, 16)

            ' Reads 10–11 and 12–21, then 27–31, 32–36 and 37–41, so 22–26 are not read.
            Case TipoModulo.Modbus_ID16_WiFi

                leggiRegistri(moduloEsterno, moduloInterno, 10, 2, True)
                leggiRegistri(moduloEsterno, moduloInterno, 12, 10)
                leggiRegistri(moduloEsterno, moduloInterno, 27, 5)
                leggiRegistri(moduloEsterno, moduloInterno, 32, 5)
                leggiRegistri(moduloEsterno, moduloInterno, 37, 5)

            ' Reads 8–21, then 22 alone, then 23–27 and 28.
            Case TipoModulo.miniDPX234

                leggiRegistri(moduloEsterno, moduloInterno, 8, 14, True)
                leggiRegistro(moduloEsterno, moduloInterno, 22, 0)
                leggiRegistri(moduloEsterno, moduloInterno, 23, 5)
                leggiRegistri(moduloEsterno, moduloInterno, 28, 1)

            Case TipoModulo.miniPLC

                leggiRegistri(moduloEsterno, moduloInterno, 24, 5, True)

            ' Reads 43–44 and 45–59, then 61–65, so 60 is not read.
            Case TipoModulo.MiniPLC_V2

                leggiRegistri(moduloEsterno, moduloInterno, 43, 2, True)
                leggiRegistri(moduloEsterno, moduloInterno, 45, 15)
                leggiRegistri(moduloEsterno, moduloInterno, 61, 5)

            ' Reads 17–18, then 20–23 and 24–25, so 19 is not read.
            Case TipoModulo.miniPLC_WIFI_HS

                leggiRegistri(moduloEsterno, moduloInterno, 17, 2, True)
                leggiRegistri(moduloEsterno, moduloInterno, 20, 4)
                leggiRegistri(moduloEsterno, moduloInterno, 24, 2)

            ' Reads 3–4, then 6–9 and 10–12, so 5 is not read.
            Case TipoModulo.uMG2000_Arg

                leggiRegistri(moduloEsterno, moduloInterno, 3, 2, True)
                leggiRegistri(moduloEsterno, moduloInterno, 6, 4)
                leggiRegistri(moduloEsterno, moduloInterno, 10, 3)

            ' Starts with three single registers, 2, 15 and 121, out of address order. It then
            ' reads 22–23 and 37, then 38–85 as three 16-wide reads (38, 54, 70), then 86–87, and
            ' finally 122–153 as two 16-wide reads.
            Case TipoModulo.Inverter_TPG

                leggiRegistro(moduloEsterno, moduloInterno, 2, 0, True)
                leggiRegistro(moduloEsterno, moduloInterno, 15, 0)
                leggiRegistro(moduloEsterno, moduloInterno, 121, 0)
                leggiRegistri(moduloEsterno, moduloInterno, 22, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 37, 1)
                leggiRegistri(moduloEsterno, moduloInterno, 38, 16)
                leggiRegistri(moduloEsterno, moduloInterno, 54, 16)
                leggiRegistri(moduloEsterno, moduloInterno, 70, 16)
                leggiRegistri(moduloEsterno, moduloInterno, 86, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 122, 16)
                leggiRegistri(moduloEsterno, moduloInterno, 138, 16)

            ' Eight 2-wide reads cover 62–77, and eight more cover 79–94 (79+2×k for k=0..7).
            ' Register 78 sits between the two runs and is read alone, last.
            Case TipoModulo.PASSX_TWS4

                leggiRegistri(moduloEsterno, moduloInterno, 62, 2, True)
                leggiRegistri(moduloEsterno, moduloInterno, 64, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 66, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 68, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 70, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 72, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 74, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 76, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 79, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 81, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 83, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 85, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 87, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 89, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 91, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 93, 2)
                leggiRegistro(moduloEsterno, moduloInterno, 78, 0)

            ' Starts like CLM_M_CAR_P (1–9, 10–16). It then makes ten 2-wide reads covering 23–42
            ' and four 10-wide reads covering 43–82, so 17–22 are not read.
            Case TipoModulo.CLM_M_CAR_P_V1

                leggiRegistri(moduloEsterno, moduloInterno, 1, 9, True)
                leggiRegistri(moduloEsterno, moduloInterno, 10, 7)
                leggiRegistri(moduloEsterno, moduloInterno, 23, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 25, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 27, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 29, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 31, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 33, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 35, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 37, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 39, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 41, 2)
                leggiRegistri(moduloEsterno, moduloInterno, 43, 10)
                leggiRegistri(moduloEsterno, moduloInterno, 53, 10)
                leggiRegistri(moduloEsterno, moduloInterno, 63, 10)
                leggiRegistri(moduloEsterno, moduloInterno, 73, 10)

            Case TipoModulo.Z_PASS_X_WIFI_IO_H_V1

                leggiRegistri(moduloEsterno, moduloInterno, 1, 9, True)

            Case TipoModulo.uMG1500x_V1

                leggiRegistri(moduloEsterno, moduloInterno, 4, 4, True)

            Case TipoModulo.T201_SERIES_V1

                leggiRegistri(moduloEsterno, moduloInterno, 15, 9, True)

            ' Like Z_PASS8S, but with an extra 3–6 block first. The True flag moves to that first
            ' read.
            Case TipoModulo.Z_PASS8S_V1

                leggiRegistri(moduloEsterno, moduloInterno, 3, 4, True)
                leggiRegistri(moduloEsterno, moduloInterno, 11, 5)

            ' The three Z8NTBF kinds, like any key with no case, fall through with no reads and no
            ' exception. This method then leaves the internal module as it was.
            Case TipoModulo.Z8NTBF_3x0_10V, TipoModulo.Z8NTBF_3x20ma, TipoModulo.Z8NTBF_3x4_20ma

            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Fills moduloInterno.Registri by position from the ReadIOstatus reply and requires exactly 34
    ''' tokens. In order, they are 15 analog values (registers 10–24), 8 output words (25–32),
    ''' temperature (33), 4 physical inputs (0–3), two counters of two words each (4–5, 6–7), one
    ''' NTC word (8) and the digital word (9). The total is 15+8+1+4+2+2+1+1 = 34.
    ''' </summary>
    Private Sub aggiornaDatiModuloS6001(ByVal moduloEsterno As Modulo, _
                                        ByVal moduloInterno As Modulo)

        Dim vRegs As String()
        Dim vRegStart = 0
        Dim i As Integer

        'legge tutti i registri IN da 00 a 09
        vRegs = mHttp.ReadIOstatus.Replace(vbCrLf, " ").Trim.Split(" ")

        If vRegs.Length = 34 Then

            Try

                'analogici
                For i = 0 To 14 ' AN1_00 - AN2_08
                    ' vRegStart holds the next unread token and moves forward by each group's
                    ' size. For example, the analog group takes tokens 0–14 and the output group
                    ' takes tokens 15–22.
                    moduloInterno.Registri(10 + i).Valore = Short.Parse(vRegs(vRegStart + i))
                Next
                vRegStart += 15
                'AO1_09 / AO2_10
                For i = 0 To 7 'YY2(2 byte) YY1(2 byte) XX2(2 byte) AO(2 byte)
                    moduloInterno.Registri(25 + i).Valore = Short.Parse(vRegs(vRegStart + i))
                Next
                vRegStart += 8
                'TEMPERATURA
                moduloInterno.Registri(33).Valore = Short.Parse(vRegs(vRegStart))
                vRegStart += 1
                'FISICI
                For i = 0 To 3 ' + 00 - 10 - 20 - 30
                    ' Tokens 24–27 are tried as a signed Short first. A value above 32767, such as
                    ' 40000, overflows Short.Parse and is stored through ValoreUnsigned instead. A
                    ' token that fits neither type, such as 70000 or text, throws from the inner
                    ' Catch and reaches the outer handler.
                    Try
                        'sono supposti signed
                        moduloInterno.Registri(0 + i).Valore = Short.Parse(vRegs(vRegStart + i))
                    Catch ex As Exception
                        'forzatura --> unsigned
                        moduloInterno.Registri(0 + i).ValoreUnsigned = UShort.Parse(vRegs(vRegStart + i))
                    End Try
                Next
                vRegStart += 4
                'CONTATORE 0 (lettura ANTA:T Relè)
                moduloInterno.Registri(4).Valore = Short.Parse(vRegs(vRegStart))
                vRegStart += 1
                moduloInterno.Registri(5).Valore = Short.Parse(vRegs(vRegStart))
                vRegStart += 1
                'CONTATORE 1 (lettura ANTA:T Ingressi)
                moduloInterno.Registri(6).Valore = Short.Parse(vRegs(vRegStart))
                vRegStart += 1
                moduloInterno.Registri(7).Valore = Short.Parse(vRegs(vRegStart))
                vRegStart += 1
                'COMPLEX 0 (letture NTC)
                moduloInterno.Registri(8).Valore = Short.Parse(vRegs(vRegStart))
                vRegStart += 1
                'DIGITALI
                'DIGITALI 0
                moduloInterno.Registri(9).ValoreUnsigned = UShort.Parse(vRegs(vRegStart))
                vRegStart += 1

            Catch ex As Exception
                ' Any exception in the block becomes one exception with the localized error text
                ' and the call name. The original exception is not attached.
                Throw New Exception(TestiLoc.Http.ErrRiposta & ": <<readIOstatus>>.")
            End Try
        Else
            ' A reply with any count other than 34 raises the same error before any parse.
            Throw New Exception(TestiLoc.Http.ErrRiposta & ": <<readIOstatus>>.")
        End If

    End Sub

    ''' <summary>
    ''' Parses the ReadIOstatus reply into the miniRTU-typed module and requires exactly 24 tokens.
    ''' They are consumed in order: 2 AI, 2 AI_Float, 4 DI, 4 Totalizer, 4 Counter, 4 Period, 2 DO
    ''' and 2 AI_Config, for a total of 2+2+4+4+4+4+2+2 = 24.
    ''' </summary>
    Private Sub aggiornaDatiModuloMiniRTU(ByVal moduloEsterno As Modulo, _
                                          ByVal moduloInterno As Modulo)

        Dim vRegs As String()
        Dim vRegStart = 0
        Dim i As Integer
        ' The cast is outside the Try. A module of another type raises InvalidCastException
        ' directly rather than the response error.
        Dim miniRTU As miniRTU = DirectCast(moduloInterno, miniRTU)

        'legge tutti i registri IN da 00 a 09
        vRegs = mHttp.ReadIOstatus.Replace(vbCrLf, " ").Trim.Replace(vbLf,
         " ").Trim.Split(" ")

        If vRegs.Length = 24 Then

            Try

                'analogici
                For i = 0 To 1
                    ' All loops share the running index, so resizing or reordering one group
                    ' shifts every later group.
                    miniRTU.AI(i) = Short.Parse(vRegs(vRegStart))
                    vRegStart += 1
                Next

                'analogici float
                For i = 0 To 1
                    ' Floats use the invariant culture, so a decimal point is expected (for
                    ' example "12.5") whatever the machine's locale. The integer parses use the
                    ' current culture.
                    miniRTU.AI_Float(i) = Single.Parse(vRegs(vRegStart),
                     NumberFormatInfo.InvariantInfo)
                    vRegStart += 1
                Next

                'digitali input
                For i = 0 To 3
                    ' DI, DO and AI_Config are assigned the token text with no explicit parse.
                    miniRTU.DI(i) = vRegs(vRegStart)
                    vRegStart += 1
                Next

                'totalizzatori
                For i = 0 To 3
                    ' Totalizer, Counter and Period use UInteger.Parse, so a negative token fails
                    ' and ends in the response error.
                    miniRTU.Totalizer(i) = UInteger.Parse(vRegs(vRegStart))
                    vRegStart += 1
                Next

                'Counter
                For i = 0 To 3
                    miniRTU.Counter(i) = UInteger.Parse(vRegs(vRegStart))
                    vRegStart += 1
                Next

                'Period
                For i = 0 To 3
                    miniRTU.Period(i) = UInteger.Parse(vRegs(vRegStart))
                    vRegStart += 1
                Next

                'digitali output
                For i = 0 To 1
                    miniRTU.DO(i) = vRegs(vRegStart)
                    vRegStart += 1
                Next

                'analogici config
                For i = 0 To 1
                    miniRTU.AI_Config(i) = vRegs(vRegStart)
                    vRegStart += 1
                Next
            Catch ex As Exception
                ' Any failure after the length check becomes the same localized error, and the
                ' original exception is discarded.
                Throw New Exception(TestiLoc.Http.ErrRiposta & ": <<readIOstatus>>.")
            End Try
        Else
            ' A reply with any count other than 24 is rejected before parsing.
            Throw New Exception(TestiLoc.Http.ErrRiposta & ": <<readIOstatus>>.")
        End If

    End Sub

    ''' <summary>
    ''' Uses the same parsing scheme as the miniRTU reader, but for a Tws11, with exactly 6 tokens.
    ''' Tokens 0–1 are AI shorts, tokens 2–3 are invariant-culture floats and tokens 4–5 are
    ''' AI_Config text.
    ''' </summary>
    Private Sub aggiornaDatiModuloTws11(ByVal moduloEsterno As Modulo, _
                                          ByVal moduloInterno As Modulo)

        Dim vRegs As String()
        Dim vRegStart = 0
        Dim i As Integer
        ' As in the miniRTU reader, a failed cast is outside the Try and is not turned into the
        ' response error.
        Dim tws11 As Tws11 = DirectCast(moduloInterno, Tws11)

        'legge tutti i registri IN da 00 a 09
        vRegs = mHttp.ReadIOstatus.Replace(vbCrLf, " ").Trim.Replace(vbLf,
         " ").Trim.Split(" ")

        If vRegs.Length = 6 Then

            Try

                'analogici
                For i = 0 To 1 ' AN1_00 - AN2_08
                    tws11.AI(i) = Short.Parse(vRegs(vRegStart))
                    vRegStart += 1
                Next

                'analogici float
                For i = 0 To 1
                    tws11.AI_Float(i) = Single.Parse(vRegs(vRegStart),
                     NumberFormatInfo.InvariantInfo)
                    vRegStart += 1
                Next

                'analogici config
                For i = 0 To 1
                    tws11.AI_Config(i) = vRegs(vRegStart)
                    vRegStart += 1
                Next
            Catch ex As Exception
                Throw New Exception(TestiLoc.Http.ErrRiposta & ": <<readIOstatus>>.")
            End Try
        Else
            Throw New Exception(TestiLoc.Http.ErrRiposta & ": <<readIOstatus>>.")
        End If

    End Sub

    ''' <summary>
    ''' Parses the ReadDigIO reply, whose values are separated by line breaks or '|', into registers
    ''' 0–7, and requires exactly 6 fields. Fields alternate between two channels, so registers 0–3
    ''' take one channel and 4–7 the other. The ER field and the OUT field are each written to both
    ''' channels.
    ''' </summary>
    Private Sub aggiornaDatiModuloZ_PASS2S_IO(ByVal moduloEsterno As Modulo, _
                                              ByVal moduloInterno As Modulo)

        Const separatore As Char = "|"c
        Dim strs As String()

        'legge tutti i registri IN da 00 a 09
        strs = mHttp.ReadDigIO.Trim.Replace(vbCrLf, separatore).Replace(vbLf,
         separatore).Split(separatore)


        If strs.Length = 6 Then

            Try

                'ANx_Py
                moduloInterno.Registri(0).Valore = Short.Parse(strs(0)) 'AN1_P1
                moduloInterno.Registri(4).Valore = Short.Parse(strs(1)) 'AN2_P1
                moduloInterno.Registri(1).Valore = Short.Parse(strs(2)) 'AN1_P2
                moduloInterno.Registri(5).Valore = Short.Parse(strs(3)) 'AN2_P2
                'ER
                moduloInterno.Registri(2).Valore = Short.Parse(strs(4)) 'ER1
                moduloInterno.Registri(6).Valore = Short.Parse(strs(4)) 'ER2
                'OUT
                moduloInterno.Registri(3).Valore = Short.Parse(strs(5)) 'OUT1
                moduloInterno.Registri(7).Valore = Short.Parse(strs(5)) 'OUT2

            Catch ex As Exception
                ' A parse failure and a wrong field count both end in this message with the name
                ' of the call.
                Throw New Exception(TestiLoc.Http.ErrRiposta & ": <<readDigIO>>.")
            End Try
        Else
            Throw New Exception(TestiLoc.Http.ErrRiposta & ": <<readDigIO>>.")
        End If

    End Sub
    ''' <summary>
    ''' Same reply format as Z_PASS2S_IO, but with exactly 12 fields. The first eight alternate
    ''' between channels: even fields go to registers 0–3 and odd fields to 4–7. The last four go
    ''' straight to registers 8–11.
    ''' </summary>
    Private Sub aggiornaDatiModuloR_PASS_S(ByVal moduloEsterno As Modulo, _
                                           ByVal moduloInterno As Modulo)

        Const separatore As Char = "|"c
        Dim strs As String()

        'legge tutti i registri IN da 00 a 09
        strs = mHttp.ReadDigIO.Trim.Replace(vbCrLf, separatore).Replace(vbLf,
         separatore).Split(separatore)


        If strs.Length = 12 Then

            Try

                'ANx_Py
                moduloInterno.Registri(0).Valore = Short.Parse(strs(0)) 'AN1_P1
                moduloInterno.Registri(4).Valore = Short.Parse(strs(1)) 'AN2_P1
                moduloInterno.Registri(1).Valore = Short.Parse(strs(2)) 'AN1_P2
                moduloInterno.Registri(5).Valore = Short.Parse(strs(3)) 'AN2_P2
                moduloInterno.Registri(2).Valore = Short.Parse(strs(4)) 'AN1_P3
                moduloInterno.Registri(6).Valore = Short.Parse(strs(5)) 'AN2_P3
                moduloInterno.Registri(3).Valore = Short.Parse(strs(6)) 'AN1_P4
                moduloInterno.Registri(7).Valore = Short.Parse(strs(7)) 'AN2_P4
                'ERx
                moduloInterno.Registri(8).Valore = Short.Parse(strs(8))
                moduloInterno.Registri(9).Valore = Short.Parse(strs(9))
                moduloInterno.Registri(10).Valore = Short.Parse(strs(10))
                moduloInterno.Registri(11).Valore = Short.Parse(strs(11))

            Catch ex As Exception
                Throw New Exception(TestiLoc.Http.ErrRiposta & ": <<readDigIO>>.")
            End Try
        Else
            ' A wrong field count raises the same message without any parse attempt.
            Throw New Exception(TestiLoc.Http.ErrRiposta & ": <<readDigIO>>.")
        End If

    End Sub

#End Region

End Class
