' Models a Z3AO_1 device with three analogue outputs on top of Modulo, mapping each property onto
' part of a register in the NReg-indexed array. Each output has two voltage and two current
' calibration registers, stored as signed thousandths and exposed divided by 1000. Configuration
' options are bits of the EPRFLG register reached through the default Flag property, while address
' and baud rate share the BAUDRATE register. The per-output IsVoltage flags are not registers:
' they are kept in the INI section through Carica and Salva and decide which range GetScalatura
' reports for each output.
Imports System.Collections
Imports Landador
Imports Landador.Testi
Imports Landador.Utils
Imports ZNET.Moduli
Imports ZNET.TestiNs

Namespace Moduli
    Public Class Z3AO_1
        Inherits Modulo
#Region " Costanti "

#Region " Costanti USB "
        Public Const CMD_WDTRESET As UInt16 = &HC1A0US
        Public Const CMD_SAVE_EEPROM As UInt16 = &HBAB0US
        Public Const CMD_DIP As UInt16 = &HCAC0US
#End Region

#Region " Costanti XML obsolete "

        ''' <summary>
        ''' Base key name; readFromIni and writeToIni append the output number, giving IsVoltage1 to
        ''' IsVoltage3.
        ''' </summary>
        Private Const chIsVoltage As String = "IsVoltage"
#End Region

#End Region


#Region " Property "
        ''' <summary>
        ''' Per-output voltage/current choice, persisted in the INI and read by GetScalatura; the
        ''' next two fields do the same for outputs 2 and 3.
        ''' </summary>
        Private mIsVoltage1 As Boolean

        Public Property IsVoltage1() As Boolean
            Get
                Return mIsVoltage1
            End Get
            Set(ByVal Value As Boolean)
                mIsVoltage1 = Value
            End Set
        End Property

        Private mIsVoltage2 As Boolean

        Public Property IsVoltage2() As Boolean
            Get
                Return mIsVoltage2
            End Get
            Set(ByVal Value As Boolean)
                mIsVoltage2 = Value
            End Set
        End Property


        Private mIsVoltage3 As Boolean

        Public Property IsVoltage3() As Boolean
            Get
                Return mIsVoltage3
            End Get
            Set(ByVal Value As Boolean)
                mIsVoltage3 = Value
            End Set
        End Property


        Public Property V_000_Out1() As Decimal
            Get
                ' The register holds signed thousandths, so a register of 2500 reads as 2.5.
                Return Me.Registri(NReg.OUT1_0_mV).Valore / 1000D
            End Get
            Set(ByVal Value As Decimal)
                ' Value is scaled by 1000 and converted with Convert.ToInt16, which rounds ties to
                ' even; a result outside the Int16 range, about -32.768 to 32.767 before scaling,
                ' throws. Any exception is swallowed and the register keeps its old value, so 40
                ' (needing 40000) is silently ignored.
                Try
                    Me.Registri(NReg.OUT1_0_mV).Valore = Convert.ToInt16(Value * 1000)
                Catch ex As Exception
                End Try
            End Set
        End Property

        ''' <summary>
        ''' Same scaling and swallowed-exception behaviour as V_000_Out1; the remaining calibration
        ''' properties differ only in the register they address.
        ''' </summary>
        Public Property V_100_Out1() As Decimal
            Get
                Return Me.Registri(NReg.OUT1_10000_mV).Valore / 1000D
            End Get
            Set(ByVal Value As Decimal)
                Try
                    Me.Registri(NReg.OUT1_10000_mV).Valore = Convert.ToInt16(Value * 1000)
                Catch ex As Exception
                End Try
            End Set
        End Property

        Public Property A_000_Out1() As Decimal
            Get
                Return Me.Registri(NReg.OUT1_0_mA).Valore / 1000D
            End Get
            Set(ByVal Value As Decimal)
                Try
                    Me.Registri(NReg.OUT1_0_mA).Valore = Convert.ToInt16(Value * 1000)
                Catch ex As Exception
                End Try
            End Set
        End Property

        Public Property A_100_Out1() As Decimal
            Get
                Return Me.Registri(NReg.OUT1_10000_mA).Valore / 1000D
            End Get
            Set(ByVal Value As Decimal)
                Try
                    Me.Registri(NReg.OUT1_10000_mA).Valore = Convert.ToInt16(Value * 1000)
                Catch ex As Exception
                End Try
            End Set
        End Property

        Public Property V_000_Out2() As Decimal
            Get
                Return Me.Registri(NReg.OUT2_0_mV).Valore / 1000D
            End Get
            Set(ByVal Value As Decimal)
                Try
                    Me.Registri(NReg.OUT2_0_mV).Valore = Convert.ToInt16(Value * 1000)
                Catch ex As Exception
                End Try
            End Set
        End Property

        Public Property V_100_Out2() As Decimal
            Get
                Return Me.Registri(NReg.OUT2_10000_mV).Valore / 1000D
            End Get
            Set(ByVal Value As Decimal)
                Try
                    Me.Registri(NReg.OUT2_10000_mV).Valore = Convert.ToInt16(Value * 1000)
                Catch ex As Exception
                End Try
            End Set
        End Property

        Public Property A_000_Out2() As Decimal
            Get
                Return Me.Registri(NReg.OUT2_0_mA).Valore / 1000D
            End Get
            Set(ByVal Value As Decimal)
                Try
                    Me.Registri(NReg.OUT2_0_mA).Valore = Convert.ToInt16(Value * 1000)
                Catch ex As Exception
                End Try
            End Set
        End Property

        Public Property A_100_Out2() As Decimal
            Get
                Return Me.Registri(NReg.OUT2_10000_mA).Valore / 1000D
            End Get
            Set(ByVal Value As Decimal)
                Try
                    Me.Registri(NReg.OUT2_10000_mA).Valore = Convert.ToInt16(Value * 1000)
                Catch ex As Exception
                End Try
            End Set
        End Property

        Public Property V_000_Out3() As Decimal
            Get
                Return Me.Registri(NReg.OUT3_0_mV).Valore / 1000D
            End Get
            Set(ByVal Value As Decimal)
                Try
                    Me.Registri(NReg.OUT3_0_mV).Valore = Convert.ToInt16(Value * 1000)
                Catch ex As Exception
                End Try
            End Set
        End Property

        Public Property V_100_Out3() As Decimal
            Get
                Return Me.Registri(NReg.OUT3_10000_mV).Valore / 1000D
            End Get
            Set(ByVal Value As Decimal)
                Try
                    Me.Registri(NReg.OUT3_10000_mV).Valore = Convert.ToInt16(Value * 1000)
                Catch ex As Exception
                End Try
            End Set
        End Property

        Public Property A_000_Out3() As Decimal
            Get
                Return Me.Registri(NReg.OUT3_0_mA).Valore / 1000D
            End Get
            Set(ByVal Value As Decimal)
                Try
                    Me.Registri(NReg.OUT3_0_mA).Valore = Convert.ToInt16(Value * 1000)
                Catch ex As Exception
                End Try
            End Set
        End Property

        Public Property A_100_Out3() As Decimal
            Get
                Return Me.Registri(NReg.OUT3_10000_mA).Valore / 1000D
            End Get
            Set(ByVal Value As Decimal)
                Try
                    Me.Registri(NReg.OUT3_10000_mA).Valore = Convert.ToInt16(Value * 1000)
                Catch ex As Exception
                End Try
            End Set
        End Property

#End Region

#Region " Enumerazioni "

        ''' <summary>
        ''' Register indices in device order; the calibration registers follow FW_VERSION (10), with
        ''' the voltage pairs for outputs 1 to 3 first and then the current pairs.
        ''' </summary>
        Public Enum NReg
            MACHINE_ID = 0
            BAUDRATE
            TIMEOUT
            EPRFLG
            OUTCH1
            OUTCH2
            OUTCH3
            STATUS
            COMMAND
            COMMAND_AUX
            FW_VERSION
            OUT1_0_mV
            OUT1_10000_mV
            OUT2_0_mV
            OUT2_10000_mV
            OUT3_0_mV
            OUT3_10000_mV
            OUT1_0_mA
            OUT1_10000_mA
            OUT2_0_mA
            OUT2_10000_mA
            OUT3_0_mA
            OUT3_10000_mA
            FAULT_VAL_CH1
            FAULT_VAL_CH2
            FAULT_VAL_CH3
        End Enum

        ''' <summary>
        ''' Values are bit positions inside the EPRFLG register, not sequential indices;
        ''' AttivazioneSicurezza is bit 7 and New_Mode bit 12.
        ''' </summary>
        Public Enum EPRFLG
            RitardoRisposta = 2
            ParitàAttiva = 3
            ParitàDispari = 4
            AttivazioneSicurezza = 7
            New_Mode = 12
        End Enum

        ''' <summary>
        ''' Default indexed property, so instance(EPRFLG.ParitàAttiva) reads or sets bit 3 of the
        ''' EPRFLG register directly.
        ''' </summary>
        Default Public Property [Flag](ByVal f As EPRFLG) As Boolean
            Get
                Return Registri(NReg.EPRFLG)(CInt(f))
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.EPRFLG)(CInt(f)) = Value
            End Set
        End Property
#End Region

#Region " Implementazione Overrides "

        Public Overrides Function ParametriStampa() As System.Collections.ArrayList
            Dim l As New ArrayList
            ' The stored baud rate is an ID, turned into a rate by Config.IDToBaudrate before
            ' printing.
            l.Add(New Parametro("Baud Rate", Config.IDToBaudrate(Me.BaudRate).ToString))
            l.Add(New Parametro(TestiComuni.Indirizzo, Me.IndirizzoReg.ToString))
            ' TIMEOUT holds tenths of a second; a register of 25 prints as 2.5 because / is
            ' floating-point division.
            l.Add(New Parametro("Timeout (sec)", (Me.Registri(NReg.TIMEOUT).Valore / 10).ToString))
            ' The flags print as Boolean text, True or False.
            l.Add(New Parametro(TestiLoc.Moduli.RitardoRisposta, Me.Flag(EPRFLG.RitardoRisposta).ToString))
            l.Add(New Parametro(TestiLoc.Moduli.AttivazioneSicurezza, Me.Flag(EPRFLG.AttivazioneSicurezza).ToString))
            Return l
        End Function

        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                ' Reports the index of the COMMAND register (8) as the status register.
                Return NReg.COMMAND
            End Get
        End Property

        Public Overrides Property IndirizzoReg() As Integer
            Get
                ' The address is the low byte of the BAUDRATE register and the baud rate ID its
                ' high byte, so each setter changes one half only.
                Return Registri(NReg.BAUDRATE).LoByte
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.BAUDRATE).LoByte = Value
            End Set
        End Property

        Public Overrides Property BaudRate() As Integer
            Get
                Return Registri(NReg.BAUDRATE).HiByte
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.BAUDRATE).HiByte = Value
            End Set
        End Property
#End Region

#Region " Serializzazione "
        Private Sub readFromIni(ByVal ini As Landador.Configurazione.INI)
            ' With no INI object the three flags keep their current values.
            If ini Is Nothing Then Return
            With ini
                ' The current section is saved and restored, so the caller's section is unchanged
                ' after the reads.
                Dim sezPrec As String = .Sezione

                ' Missing keys default to False, which GetScalatura treats as the 0 to 20000
                ' range.
                mIsVoltage1 = ini.LeggiChiave(chIsVoltage & "1", False)
                mIsVoltage2 = ini.LeggiChiave(chIsVoltage & "2", False)
                mIsVoltage3 = ini.LeggiChiave(chIsVoltage & "3", False)
                .Sezione = sezPrec
            End With
        End Sub

        Private Sub writeToIni(ByVal ini As Landador.Configurazione.INI)
            If ini Is Nothing Then Return
            With ini
                Dim sezPrec As String = .Sezione
                ini.ScriviChiave(chIsVoltage & "1", mIsVoltage1)
                ini.ScriviChiave(chIsVoltage & "2", mIsVoltage2)
                ini.ScriviChiave(chIsVoltage & "3", mIsVoltage3)
                .Sezione = sezPrec
            End With
        End Sub

        Public Overrides Sub Carica(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String, ByVal oldZNET As Boolean)
            MyBase.Carica(ini, sezione, oldZNET)
            ' The section is selected after the base load, so the IsVoltage keys come from this
            ' module's section.
            ini.Sezione = sezione
            readFromIni(ini)
        End Sub

        Public Overrides Sub Carica(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
            ' The two-argument overload loads with oldZNET set to False.
            Carica(ini, sezione, False)
        End Sub

        Public Overrides Sub Salva(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
            MyBase.Salva(ini, sezione)
            ' As in Carica, the section is selected after the base save, then the three flags are
            ' written.
            ini.Sezione = sezione
            writeToIni(ini)
        End Sub
#End Region

#Region " Retrocompatibilità XML "
        ''' <summary>
        ''' Reports a scaling range for a variable number; only 4, 5 and 6 are accepted, mapped to
        ''' outputs 1 to 3 through i = varNumber - 4.
        ''' </summary>
        Public Overrides Sub GetScalatura(ByVal varNumber As Integer, ByRef isOk As Boolean, ByRef valIS As Double, ByRef valFS As Double)
            If varNumber >= 4 AndAlso varNumber < 7 Then
                Dim i As Integer = varNumber - 4
                Dim isVoltage As Boolean

                ' For varNumber 5, i is 1, so IsVoltage2 decides the range.
                If i = 0 Then
                    isVoltage = IsVoltage1
                ElseIf i = 1 Then
                    isVoltage = IsVoltage2
                Else
                    isVoltage = IsVoltage3
                End If

                isOk = True
                ' A voltage output reports -10000 to 10000 as start and full scale; any other
                ' output reports 0 to 20000.
                If isVoltage Then
                    valIS = -10000
                    valFS = 10000
                Else
                    valIS = 0
                    valFS = 20000
                End If
            Else
                ' Any other variable number gives isOk False with both bounds set to 0, so the
                ' ByRef outputs never keep caller values.
                isOk = False
                valIS = 0
                valFS = 0
            End If
        End Sub
#End Region

    End Class

End Namespace
