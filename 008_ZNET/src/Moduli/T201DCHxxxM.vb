Imports System.Xml.Serialization
Imports Landador
Namespace Moduli

    ''' <summary>
    ''' DC current transducer module. Register indexes come from NReg, and 32-bit floats are split
    ''' into low/high register pairs.
    ''' </summary>
    Public Class T201DCHxxxM
        Inherits ZNET.Moduli.Modulo
        ''' <summary>
        ''' 16-bit command codes, written as UShort literals.
        ''' </summary>
        Public Const CMD_RESET As UShort = &HC1A0US  'Reset generico
        ''' <summary>
        ''' The four command codes are public constants, and no code in this class uses them, so
        ''' they are there for callers.
        ''' </summary>
        Public Const CMD_SALVA_IN_FLASH As UShort = &HC1C0US  'Salva dati in memoria
        Public Const CMD_REIMPOSTA_I_MAX As UShort = &HC300US  'Reimposta corrente massima
        Public Const CMD_REIMPOSTA_I_MIN As UShort = &HC301US  'Reimposta corrente minima

#Region "Associazione Registri"
        ''' <summary>
        ''' Members without a value continue from COMMAND = 2, so ADDRESS is 3 and OUTPUT_VOLTAGE_H
        ''' is 25. Inserting a member shifts every register after it.
        ''' </summary>
        Enum NReg

            ''' <summary>
            ''' MACHINE_ID gets 0 as the first member without a value. The explicit COMMAND = 2
            ''' equals what implicit numbering would give, so it only pins the index while exactly
            ''' two members come before it.
            ''' </summary>
            MACHINE_ID               '= 0
            FIRMWARE_VERSION      '= 1
            COMMAND = 2
            ADDRESS               '= 3
            BAUDRATE               '= 4
            PARITY                   '= 5
            OUT_MODE              '= 6
            FILTER           '= 7
            MODEL                       '=8
            ''' <summary>
            ''' Each _L member comes directly before its _H member, so a float always sits at
            ''' indexes n and n + 1. For example, INPUT_SCALE_BEG is at 9 and 10.
            ''' </summary>
            INPUT_SCALE_BEG_L        '= 9
            INPUT_SCALE_BEG_H       '= 10
            INPUT_SCALE_END_L             '= 11
            INPUT_SCALE_END_H           '= 12
            OUTPUT_SCALE_BEG_L            '= 13
            OUTPUT_SCALE_BEG_H   '= 14
            OUTPUT_SCALE_END_L        '= 15
            OUTPUT_SCALE_END_H    '= 16
            CURRENT_FLOAT_L       '= 17
            CURRENT_FLOAT_H       '= 18
            ''' <summary>
            ''' CURRENT_INT is a single register between two float pairs, which pushes CURRENT_MIN_L
            ''' to 20 instead of 19.
            ''' </summary>
            CURRENT_INT          '= 19
            CURRENT_MIN_L         '= 20
            CURRENT_MIN_H         '= 21
            CURRENT_MAX_L        '= 22
            CURRENT_MAX_H       '= 23
            OUTPUT_VOLTAGE_L         '= 24
            OUTPUT_VOLTAGE_H         '= 25
        End Enum

#End Region

#Region "Configuration enumerations"
        ''' <summary>
        ''' ResetIMax is 0 and ResetIMin is 1.
        ''' </summary>
        Enum WriteTypeEnum
            ''' <summary>
            ''' Implicit numbering gives ResetIMax the value 0, so an unset WriteTypeEnum field
            ''' reads as ResetIMax.
            ''' </summary>
            ResetIMax

            ResetIMin

        End Enum
#End Region
        ''' <summary>
        ''' Because it is never initialised, this field starts at 0, which is ResetIMax, until
        ''' WriteType is set.
        ''' </summary>
        Private mWriteType As WriteTypeEnum


#Region "Properties di Configurazione"
        ''' <summary>
        ''' The setter only stores the choice in mWriteType and writes no register.
        ''' </summary>
        Public Property WriteType() As WriteTypeEnum
            Set(ByVal value As WriteTypeEnum)
                mWriteType = value
            End Set
            Get
                Return mWriteType
            End Get
        End Property

#End Region

        ''' <summary>
        ''' The value returned is the register index converted to Integer, not the register's
        ''' contents.
        ''' </summary>
        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                ' The status register is the command register, index 2.
                Return NReg.COMMAND
            End Get
        End Property

        ''' <summary>
        ''' Both accessors go through ValoreUnsigned on register 3, so the address is handled as an
        ''' unsigned value in both directions.
        ''' </summary>
        Public Overrides Property IndirizzoReg() As Integer
            Get
                Return Registri(NReg.ADDRESS).ValoreUnsigned
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.ADDRESS).ValoreUnsigned = Value
            End Set
        End Property
        ''' <summary>
        ''' Unlike BaudRate and IndirizzoReg, Parity is a new property rather than an override. It
        ''' reads and writes register 5 unsigned with no translation.
        ''' </summary>
        Public Property Parity() As Integer
            Get
                Return Registri(NReg.PARITY).ValoreUnsigned
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.PARITY).ValoreUnsigned = Value
            End Set
        End Property
        ''' <summary>
        ''' The raw unsigned contents of register 4 are returned as they are, and no conversion to a
        ''' rate is done here.
        ''' </summary>
        Public Overrides Property BaudRate() As Integer
            Get
                Return Registri(NReg.BAUDRATE).ValoreUnsigned
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.BAUDRATE).ValoreUnsigned = Value
            End Set
        End Property


        ''' <summary>
        ''' Read-only: the current is decoded from the pair at indexes 17 and 18, and there is no
        ''' setter to write it.
        ''' </summary>
        Public ReadOnly Property CurrentFloat() As Single
            Get
                ' The low register is passed first and the high register second. Swapping them
                ' changes the float that is decoded.
                Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.CURRENT_FLOAT_L).Valore, Registri(NReg.CURRENT_FLOAT_H).Valore)
            End Get

        End Property
        ''' <summary>
        ''' Decoded from the pair at indexes 20 and 21, in the same low-then-high order as
        ''' CurrentFloat.
        ''' </summary>
        Public ReadOnly Property CurrentMin() As Single
            Get
                Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.CURRENT_MIN_L).Valore, Registri(NReg.CURRENT_MIN_H).Valore)
            End Get

        End Property
        ''' <summary>
        ''' Decoded from the pair at indexes 22 and 23.
        ''' </summary>
        Public ReadOnly Property CurrentMax() As Single
            Get
                Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.CURRENT_MAX_L).Valore, Registri(NReg.CURRENT_MAX_H).Valore)
            End Get

        End Property
        ''' <summary>
        ''' Decoded from the last pair, at indexes 24 and 25.
        ''' </summary>
        Public ReadOnly Property OutputVoltage() As Single
            Get
                Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.OUTPUT_VOLTAGE_L).Valore, Registri(NReg.OUTPUT_VOLTAGE_H).Valore)
            End Get

        End Property


        ''' <summary>
        ''' OUT_MODE carries two settings: output mode in the high byte and TrueRMS/bipolar in the
        ''' low byte.
        ''' </summary>
        Public Property OutMode() As Integer
            Get
                ' OutMode and TrueRMS_Bipolar both address register 6, so a change through either
                ' one changes that same register.
                Return Registri(NReg.OUT_MODE).HiByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.OUT_MODE).HiByte = Value
            End Set
        End Property
        Public Property TrueRMS_Bipolar() As Integer
            Get
                Return Registri(NReg.OUT_MODE).LoByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.OUT_MODE).LoByte = Value
            End Set
        End Property

        ''' <summary>
        ''' Filter is the plain unsigned contents of register 7.
        ''' </summary>
        Public Property Filter() As Integer
            Get
                Return Registri(NReg.FILTER).ValoreUnsigned
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.FILTER).ValoreUnsigned = Value
            End Set
        End Property

        ''' <summary>
        ''' Unlike the other settings, Model is typed UShort, while ValoreUnsigned carries it in and
        ''' out of register 8.
        ''' </summary>
        Public Property Model() As UShort
            Get
                Return Registri(NReg.MODEL).ValoreUnsigned
            End Get
            Set(ByVal Value As UShort)
                Registri(NReg.MODEL).ValoreUnsigned = Value
            End Set
        End Property
        ''' <summary>
        ''' The setter writes the low half, then the high half. Both registers must be written for
        ''' the value to decode correctly.
        ''' </summary>
        Public Property InputScaleBegin() As Single
            Get
                Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.INPUT_SCALE_BEG_L).Valore, Registri(NReg.INPUT_SCALE_BEG_H).Valore)
            End Get
            Set(ByVal Value As Single)
                ' The single is split by LoShort and HiShort and written in the same low-then-high
                ' order that the getter reads. A read between these two writes would combine the
                ' new low half with the old high half.
                Registri(NReg.INPUT_SCALE_BEG_L).Valore = Landador.Utils.Converter.LoShort(Value)
                Registri(NReg.INPUT_SCALE_BEG_H).Valore = Landador.Utils.Converter.HiShort(Value)
            End Set
        End Property

        Public Property InputScaleEnd() As Single
            Get
                Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.INPUT_SCALE_END_L).Valore, Registri(NReg.INPUT_SCALE_END_H).Valore)
            End Get
            Set(ByVal Value As Single)
                ' Same split as InputScaleBegin, into registers 11 and 12.
                Registri(NReg.INPUT_SCALE_END_L).Valore = Landador.Utils.Converter.LoShort(Value)
                Registri(NReg.INPUT_SCALE_END_H).Valore = Landador.Utils.Converter.HiShort(Value)
            End Set
        End Property

        Public Property OutputScaleBegin() As Single
            Get
                Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.OUTPUT_SCALE_BEG_L).Valore, Registri(NReg.OUTPUT_SCALE_BEG_H).Valore)
            End Get
            Set(ByVal Value As Single)
                ' Same split into registers 13 and 14.
                Registri(NReg.OUTPUT_SCALE_BEG_L).Valore = Landador.Utils.Converter.LoShort(Value)
                Registri(NReg.OUTPUT_SCALE_BEG_H).Valore = Landador.Utils.Converter.HiShort(Value)
            End Set
        End Property

        Public Property OutputScaleEnd() As Single
            Get
                Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.OUTPUT_SCALE_END_L).Valore, Registri(NReg.OUTPUT_SCALE_END_H).Valore)
            End Get
            Set(ByVal Value As Single)
                ' Same split into registers 15 and 16.
                Registri(NReg.OUTPUT_SCALE_END_L).Valore = Landador.Utils.Converter.LoShort(Value)
                Registri(NReg.OUTPUT_SCALE_END_H).Valore = Landador.Utils.Converter.HiShort(Value)
            End Set
        End Property


#Region "Ini"
        ''' <summary>
        ''' Only saves and restores ini.Sezione. No keys are read here.
        ''' </summary>
        Private Sub readFromIni(ini As Configurazione.INI)
            ' With a null ini the method does nothing.
            If ini IsNot Nothing Then
                With ini
                    ' The section is captured and then put back unchanged, so after the call ini
                    ' points to the same section the caller set.
                    Dim s As String = .Sezione

                    .Sezione = s
                End With
            End If
        End Sub
        ''' <summary>
        ''' Mirrors readFromIni: with a null ini it does nothing, and otherwise it leaves
        ''' ini.Sezione as it found it.
        ''' </summary>
        Private Sub writeToIni(ini As Configurazione.INI)
            If ini IsNot Nothing Then
                With ini
                    Dim s As String = .Sezione

                    .Sezione = s
                End With
            End If
        End Sub
        ''' <summary>
        ''' The base load runs first. The section is then set again for this module's own keys.
        ''' </summary>
        Public Overrides Sub Carica(ini As Configurazione.INI, sezione As String)
            ' ini is dereferenced on the next line, so the null check inside readFromIni is only
            ' reached with a non-null ini.
            MyBase.Carica(ini, sezione)
            ' The base load may leave ini on a different section, so the section passed in is set
            ' again before readFromIni runs.
            ini.Sezione = sezione
            readFromIni(ini)
        End Sub
        ''' <summary>
        ''' Follows the same order as Carica: the base save, then the section is set again, then
        ''' writeToIni runs.
        ''' </summary>
        Public Overrides Sub Salva(ini As Configurazione.INI, sezione As String)
            MyBase.Salva(ini, sezione)
            ' As in Carica, ini is used here without a null check, so a null ini fails before
            ' writeToIni is reached.
            ini.Sezione = sezione
            writeToIni(ini)
        End Sub

#End Region


    End Class

End Namespace 'Namespace ZNET.Moduli
