' Wraps the Registri register collection of a module with 4 analog current inputs, 15 digital
' inputs and 8 digital outputs, plus analog outputs, a 12V enable flag and ADC diagnostics, each
' exposed as a typed, range-checked property. The NReg enumeration fixes the register layout, and
' the hard-coded offsets used by the properties (10 for DI, 25 for DO) must stay in step with it.
' The shared GetProfileType and GetProfileIndex functions take an NReg member name as a string and
' return a type code and a position within its channel group. StatusRegister, BaudRate and
' IndirizzoReg return fixed or inherited values, and their setters discard what they are given.
Option Strict On
Option Explicit On

Namespace Moduli
Public Class S6001
    Inherits Modulo

    ''' <summary>
    ''' One flag per register index: NReg runs from 0 to 33, so the list holds 34 entries, all False
    ''' at construction.
    ''' </summary>
    Private mToWrite As New List(Of Boolean)
    Public Sub New()
        ' 0 To 33 is inclusive, so this adds 34 entries, matching NReg.V12_EN = 33 as the last
        ' index.
        For i As Integer = 0 To 33
            mToWrite.Add(False)
        Next
    End Sub
    Public Overrides ReadOnly Property StatusRegister() As Integer
        Get
            Return 10
        End Get
    End Property
    ''' <summary>
    ''' The setter is empty, so assignments are dropped and the getter always returns the inherited
    ''' Indirizzo.
    ''' </summary>
    Public Overrides Property IndirizzoReg() As Integer
        Get
            Return Indirizzo
        End Get
        Set(ByVal value As Integer)
        End Set
    End Property
#Enable Warning IDE0060 ' Remove unused parameter
    ''' <summary>
    ''' Fixed at 9600; any value assigned is discarded.
    ''' </summary>
    Public Overrides Property BaudRate() As Integer
        Get
            Return 9600
        End Get
        Set(value As Integer)

        End Set
    End Property

    ''' <summary>
    ''' Channel counts used by the checkXX helpers to bound indexes: valid DI is 0..14, DO 0..7, AI
    ''' 0..3.
    ''' </summary>
    Public Const DI_NUMBER As Integer = 15
    Public Const DO_NUMBER As Integer = 8
    Public Const AI_NUMBER As Integer = 4

    ' 20000 = 20mA
    Public Const AO_Cur_MAX As Integer = 20000
    ' 10V
    Public Const AO_Volt_MAX As Integer = 10000
    Public Const AO_ELEC_SENS_MAX As Integer = 255

#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Register map: 0..9 are analog and diagnostic words, 10..24 digital inputs, 25..32 digital
    ''' outputs and 33 the 12V enable.
    ''' </summary>
    Public Enum NReg
        AI_CUR1 = 0
        AI_CUR2 = 1
        AI_CUR3 = 2
        AI_CUR4 = 3
        AO_CUR = 4
        AO_VOLT = 5
        AO_ELEC_SENS = 6
        AI_ELEC_LEVEL = 7
        ADC_ERROR_STATUS = 8
        ADC_CRC_ERR_CNT = 9


        ''' <summary>
        ''' Members from here on take implicit values, so DI_15 = 24, DO_01 = 25, DO_08 = 32 and
        ''' V12_EN = 33; inserting a member shifts every later index and breaks the literal offsets
        ''' used below.
        ''' </summary>
        DI_01 = 10
        DI_02
        DI_03
        DI_04
        DI_05
        DI_06
        DI_07
        DI_08
        DI_09
        DI_10
        DI_11
        DI_12
        DI_13
        DI_14
        DI_15

        DO_01
        DO_02
        DO_03
        DO_04
        DO_05
        DO_06
        DO_07
        DO_08

        V12_EN
    End Enum
#Enable Warning IDE1006 ' Naming Styles

    Public Overrides Function ToString() As String
        Return " " & NomeTipo
    End Function


    ''' <summary>
    ''' Kept out of XML serialization.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()>
    Public ReadOnly Property ToWrite() As List(Of Boolean)
        Get
            Return mToWrite
        End Get
    End Property

    ''' <summary>
    ''' Throws with the localized channel-number message when the index falls outside
    ''' 0..DI_NUMBER-1; the DO and AI checks follow the same pattern.
    ''' </summary>
    Private Sub checkDI(ByVal i As Integer)
        If i < 0 OrElse i > DI_NUMBER - 1 Then Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)
    End Sub
    Private Sub checkDO(ByVal i As Integer)
        If i < 0 OrElse i > DO_NUMBER - 1 Then Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)
    End Sub
    Private Sub checkAI(ByVal i As Integer)
        If i < 0 OrElse i > AI_NUMBER - 1 Then Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)
    End Sub

    ''' <summary>
    ''' Default property, so an instance indexed directly, as in m(3), reads DI(3), i.e. register
    ''' 13.
    ''' </summary>
    Default Public ReadOnly Property DI(ByVal i As Integer) As Boolean
        Get
            checkDI(i)
            Return Registri(10 + i)(0)
        End Get
    End Property
    Public Property [DO](ByVal i As Integer) As Boolean
        Get
            checkDO(i)
            ' DO channel i lives at register 25 + i, e.g. DO(7) is register 32 = NReg.DO_08.
            Return Registri(25 + i)(0)
        End Get
        Set(ByVal value As Boolean)
            checkDO(i)
            If value Then
                Registri(25 + i).Valore = 1
            Else
                Registri(25 + i).Valore = 0
            End If
        End Set
    End Property

    ''' <summary>
    ''' Analog inputs sit at the start of the map, so AI(i) reads register i directly
    ''' (AI_CUR1..AI_CUR4).
    ''' </summary>
    Public ReadOnly Property AI(ByVal i As Integer) As Short
        Get
            checkAI(i)
            Return Registri(i).Valore
        End Get
    End Property
    Public Property AO_Cur() As Short
        Get
            ' block at MAX
            Dim v As Short = Registri(NReg.AO_CUR).Valore
            ' Clamps on read only: a stored -5 reads as 0 and a stored 25000 reads as 20000.
            If v < 0 Then v = 0
            If v > AO_Cur_MAX Then v = AO_Cur_MAX
            Return v
        End Get
        Set(ByVal value As Short)
            ' No clamping on write; the raw value is stored and only the getter limits it.
            Registri(NReg.AO_CUR).Valore = value
        End Set
    End Property
    Public Property AO_Volt() As Short
        Get
            ' block at MAX
            Dim v As Short = Registri(NReg.AO_VOLT).Valore
            If v < 0 Then v = 0
            If v > AO_Volt_MAX Then v = AO_Volt_MAX
            Return v
        End Get
        Set(ByVal value As Short)
            Registri(NReg.AO_VOLT).Valore = value
        End Set
    End Property
    Public Property V12_EN() As Boolean
        Get
            Return Registri(NReg.V12_EN)(0)
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                Registri(NReg.V12_EN).Valore = 1
            Else
                Registri(NReg.V12_EN).Valore = 0
            End If
        End Set
    End Property

    Public Property AO_ELEC_SENS() As Short
        Get
            ' block at MAX
            Dim v As Short = Registri(NReg.AO_ELEC_SENS).Valore
            ' Same clamping on read, with an upper bound of 255: a stored 300 reads as 255.
            If v < 0 Then v = 0
            If v > AO_ELEC_SENS_MAX Then v = AO_ELEC_SENS_MAX
            Return v
        End Get
        Set(ByVal value As Short)
            Registri(NReg.AO_ELEC_SENS).Valore = value
        End Set
    End Property

    Public ReadOnly Property AI_ELEC_LEVEL() As Short
        Get
            Return Registri(NReg.AI_ELEC_LEVEL).Valore
        End Get
    End Property


    Public ReadOnly Property ADC_ERROR_STATUS() As Short
        Get
            Return Registri(NReg.ADC_ERROR_STATUS).Valore
        End Get
    End Property

    Public ReadOnly Property ADC_CRC_ERR_CNT() As UShort
        Get
            ' Read through ValoreUnsigned rather than Valore, to match the UShort return type.
            Return Registri(NReg.ADC_CRC_ERR_CNT).ValoreUnsigned
        End Get
    End Property

    ''' <summary>
    ''' Maps an NReg member name to a type code, e.g. "AI_CUR3" gives 2; the DI names are not
    ''' listed, so they fall through to 0 like any unknown string.
    ''' </summary>
    Public Shared Function GetProfileType(ByVal ID As String) As Integer
        Select Case ID
            ' solo booleani
            Case NReg.DO_01.ToString,
               NReg.DO_02.ToString,
               NReg.DO_03.ToString,
               NReg.DO_04.ToString,
               NReg.DO_05.ToString,
               NReg.DO_06.ToString,
               NReg.DO_07.ToString,
               NReg.DO_08.ToString,
               NReg.V12_EN.ToString
                Return 1
            Case NReg.AI_CUR1.ToString,
               NReg.AI_CUR2.ToString,
               NReg.AI_CUR3.ToString,
               NReg.AI_CUR4.ToString
                Return 2
            Case NReg.AO_CUR.ToString
                Return 3
            Case NReg.AO_VOLT.ToString
                Return 4
            Case NReg.AO_ELEC_SENS.ToString
                Return 5
            Case NReg.AI_ELEC_LEVEL.ToString
                Return 6
            Case NReg.ADC_ERROR_STATUS.ToString
                Return 8
            Case NReg.ADC_CRC_ERR_CNT.ToString
                Return 11
        End Select
        Return 0
    End Function


    ''' <summary>
    ''' Returns the zero-based position of a channel within its own group, so DO_n and DI_n share
    ''' n-1, e.g. "DI_12" gives 11.
    ''' </summary>
    Public Shared Function GetProfileIndex(ByVal ID As String) As Integer
        Select Case ID
            Case NReg.DO_01.ToString, NReg.DI_01.ToString
                Return 0
            Case NReg.DO_02.ToString, NReg.DI_02.ToString
                Return 1
            Case NReg.DO_03.ToString, NReg.DI_03.ToString
                Return 2
            Case NReg.DO_04.ToString, NReg.DI_04.ToString
                Return 3
            Case NReg.DO_05.ToString, NReg.DI_05.ToString
                Return 4
            Case NReg.DO_06.ToString, NReg.DI_06.ToString
                Return 5
            Case NReg.DO_07.ToString, NReg.DI_07.ToString
                Return 6
            Case NReg.DO_08.ToString, NReg.DI_08.ToString
                Return 7

            Case NReg.DI_09.ToString
                Return 8
            Case NReg.DI_10.ToString
                Return 9
            Case NReg.DI_11.ToString
                Return 10
            Case NReg.DI_12.ToString
                Return 11
            Case NReg.DI_13.ToString
                Return 12
            Case NReg.DI_14.ToString
                Return 13
            Case NReg.DI_15.ToString
                Return 14

            ' V12_EN takes position 8, right after DO_08 at 7, alongside the digital outputs.
            Case NReg.V12_EN.ToString
                Return 8
            Case NReg.AI_CUR1.ToString
                Return 0
            Case NReg.AI_CUR2.ToString
                Return 1
            Case NReg.AI_CUR3.ToString
                Return 2
            Case NReg.AI_CUR4.ToString
                Return 3
        End Select
        ' Unknown names, and the analog output and diagnostic names, return 0, the same as the
        ' first channel of a group.
        Return 0
    End Function
End Class
End Namespace
