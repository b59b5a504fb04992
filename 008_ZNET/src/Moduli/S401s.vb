' Gives named access to one module's registers through the Registri collection inherited from
' Modulo. The NReg enum fixes each register's position, and the properties read or write a whole
' register, a single byte or a bit field inside it. Communication settings share SLAVE_ADDR and
' SLAVE_BAUDR, and display settings share DISPLAY_SETUP. The 20 readings and 10 function values
' each span two registers and are read back as a Single. Carica and Salva run the base class
' first, then select the requested INI section before the class's own step.
Imports Landador.Configurazione
Imports Landador.Utils.Converter
Namespace Moduli
Public Class S401s
    Inherits Modulo

    Public Const NUM_LETTURE As Integer = 20
    Public Const NUM_FUNZIONI As Integer = 10

    ''' <summary>
    ''' Positions follow declaration order from 0: six setup registers at 0-5, then 20 reading pairs
    ''' at 6-45 and 10 function pairs at 46-65. Each pair has its most significant word first.
    ''' </summary>
    Enum NReg
        MACHINE_ID
        SLAVE_ADDR
        SLAVE_BAUDR
        MASTER_TIMEOUT
        MASTER_BAUDR
        DISPLAY_SETUP
        Lettura_01_MSW
        Lettura_01_LSW
        Lettura_02_MSW
        Lettura_02_LSW
        Lettura_03_MSW
        Lettura_03_LSW
        Lettura_04_MSW
        Lettura_04_LSW
        Lettura_05_MSW
        Lettura_05_LSW
        Lettura_06_MSW
        Lettura_06_LSW
        Lettura_07_MSW
        Lettura_07_LSW
        Lettura_08_MSW
        Lettura_08_LSW
        Lettura_09_MSW
        Lettura_09_LSW
        Lettura_10_MSW
        Lettura_10_LSW
        Lettura_11_MSW
        Lettura_11_LSW
        Lettura_12_MSW
        Lettura_12_LSW
        Lettura_13_MSW
        Lettura_13_LSW
        Lettura_14_MSW
        Lettura_14_LSW
        Lettura_15_MSW
        Lettura_15_LSW
        Lettura_16_MSW
        Lettura_16_LSW
        Lettura_17_MSW
        Lettura_17_LSW
        Lettura_18_MSW
        Lettura_18_LSW
        Lettura_19_MSW
        Lettura_19_LSW
        Lettura_20_MSW
        Lettura_20_LSW
        Funzioni_01_MSW
        Funzioni_01_LSW
        Funzioni_02_MSW
        Funzioni_02_LSW
        Funzioni_03_MSW
        Funzioni_03_LSW
        Funzioni_04_MSW
        Funzioni_04_LSW
        Funzioni_05_MSW
        Funzioni_05_LSW
        Funzioni_06_MSW
        Funzioni_06_LSW
        Funzioni_07_MSW
        Funzioni_07_LSW
        Funzioni_08_MSW
        Funzioni_08_LSW
        Funzioni_09_MSW
        Funzioni_09_LSW
        Funzioni_10_MSW
        Funzioni_10_LSW
    End Enum

    Public Overrides ReadOnly Property StatusRegister() As Integer
        Get
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' The slave address is the high byte of SLAVE_ADDR; the low byte of the same register holds
    ''' Parity.
    ''' </summary>
    Public Overrides Property IndirizzoReg() As Integer
        Get
            Return Registri(NReg.SLAVE_ADDR).HiByte
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.SLAVE_ADDR).HiByte = value
        End Set
    End Property

    ' Parità, 2 bit più bassi
    Public Property Parity() As Integer
        Get
            ' Parity is the low two bits of the low byte; e.g. a LoByte of 45 gives 45 Mod 4 = 1.
            Return Registri(NReg.SLAVE_ADDR).LoByte Mod 4
        End Get
        Set(ByVal value As Integer)
            ' The upper six bits are kept: with LoByte 45 and value 2, Temp is 11 and the new byte
            ' is 2 + 44 = 46. The value is not masked, so it has to stay in 0-3 to leave Temp's
            ' bits unchanged.
            Dim Temp As Integer = Registri(NReg.SLAVE_ADDR).LoByte \ 4
            Registri(NReg.SLAVE_ADDR).LoByte = value + (Temp * 4)
        End Set
    End Property

    ''' <summary>
    ''' The baud code is the high byte of SLAVE_BAUDR; the low byte holds RitardoComunicazione.
    ''' </summary>
    Public Overrides Property BaudRate() As Integer
        Get
            Return Registri(NReg.SLAVE_BAUDR).HiByte
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.SLAVE_BAUDR).HiByte = value
        End Set
    End Property

    Public Property RitardoComunicazione() As Integer
        Get
            Return Registri(NReg.SLAVE_BAUDR).LoByte
        End Get
        Set(value As Integer)
            Registri(NReg.SLAVE_BAUDR).LoByte = value
        End Set
    End Property

    Public Property ContrastoDisplay() As Integer
        Get
            ' The level is stored as value * 17, which repeats it in both nibbles (5 is stored as
            ' 85 = &H55), so integer division by 17 recovers it. Anything that decodes outside
            ' 1-15, including a zero byte, reads back as 8.
            Dim i As Integer = Registri(NReg.DISPLAY_SETUP).LoByte \ 17
            If i < 1 OrElse i > 15 Then i = 8

            Return i
        End Get
        Set(ByVal value As Integer)
            ' Input outside 1-15 falls back to 8, which is stored as 136.
            If value < 1 OrElse value > 15 Then value = 8
            Registri(NReg.DISPLAY_SETUP).LoByte = value * 17
        End Set
    End Property

    Public Property Lingua() As Integer
        Get
            ' The language is the low five bits of the DISPLAY_SETUP high byte; the top three bits
            ' belong to Visualizzazione.
            Return Registri(NReg.DISPLAY_SETUP).HiByte And &H1F
        End Get
        Set(ByVal value As Integer)
            ' And binds tighter than Or, so this keeps the top three bits and replaces the low
            ' five. CByte raises OverflowException for values outside 0-255 before any masking
            ' happens.
            Registri(NReg.DISPLAY_SETUP).HiByte = Registri(NReg.DISPLAY_SETUP).HiByte And &HE0 Or CByte(value) And &H1F
        End Set
    End Property

    Public Property Visualizzazione() As Integer
        Get
            ' The top three bits of the high byte hold the mode in reversed order: stored codes 0,
            ' 1 and 2 read as 3, 2 and 1, and any other code reads as 3.
            Dim i As Integer = (Registri(NReg.DISPLAY_SETUP).HiByte >> 5)

            If i < 0 OrElse i > 2 Then i = 0

            Select Case i
                Case 0 : i = 3
                Case 1 : i = 2
                Case 2 : i = 1
            End Select

            Return i
        End Get
        Set(ByVal value As Integer)
            ' This is the inverse mapping; e.g. value 1 becomes code 2, which shifts to 64 (&H40)
            ' and is merged with the kept low five bits of Lingua. Values outside 1-3 are stored
            ' as code 0.
            If value < 1 OrElse value > 3 Then value = 3

            Select Case value
                Case 3 : value = 0
                Case 2 : value = 1
                Case 1 : value = 2
            End Select

            Dim b As Byte = (CByte(value) And &H7) << 5
            Registri(NReg.DISPLAY_SETUP).HiByte = Registri(NReg.DISPLAY_SETUP).HiByte And &H1F Or b
        End Set
    End Property

    ''' <summary>
    ''' Readings are numbered 1-20; any other index throws before a register is touched.
    ''' </summary>
    Private Sub checkL(ByVal i As Integer)
        If i < 1 OrElse i > 20 Then
            Throw New Exception("Errore lettura (1-20):" & i)
        End If
    End Sub

    Private Sub checkF(ByVal i As Integer)
        If i < 1 OrElse i > 10 Then
            Throw New Exception("Errore numero funzione (1-10):" & i)
        End If
    End Sub

    Default Public ReadOnly Property Lettura(ByVal i As Integer) As Single
        Get
            checkL(i)
            ' Reading i uses register 6 + (i-1)*2 for the MSW and 7 + (i-1)*2 for the LSW; e.g. i
            ' = 3 reads registers 11 and 10. The low word is passed to Shorts_To_Single first.
            Return Shorts_To_Single(Registri(NReg.Lettura_01_LSW + (i - 1) * 2).Valore, Registri(NReg.Lettura_01_MSW + (i - 1) * 2).Valore)
        End Get
    End Property

    Public ReadOnly Property Funzione(ByVal i As Integer) As Single
        Get
            checkF(i)
            ' This uses the same layout offset to 46: i = 10 reads LSW 65 and MSW 64, the last two
            ' registers.
            Return Shorts_To_Single(Registri(NReg.Funzioni_01_LSW + (i - 1) * 2).Valore, Registri(NReg.Funzioni_01_MSW + (i - 1) * 2).Valore)
        End Get
    End Property

    Private Sub readFromIni(ByVal ini As INI)
        If ini IsNot Nothing Then
            With ini
                ' The section is saved and restored so the caller's current section survives the
                ' call.
                Dim oldSez As String = .Sezione

                .Sezione = oldSez
            End With
        End If
    End Sub

    Private Sub writeToIni(ByVal ini As INI)
        If ini IsNot Nothing Then
            With ini
                Dim oldSez As String = .Sezione

                .Sezione = oldSez
            End With
        End If
    End Sub

    Public Overrides Sub Carica(ByVal ini As INI, ByVal sezione As String)
        ' The base load runs first, and the section is then selected so that readFromIni works on
        ' the requested section.
        MyBase.Carica(ini, sezione)

        'Carica le sezioni
        ini.Sezione = sezione
        readFromIni(ini)
    End Sub

    Public Overrides Sub Salva(ByVal ini As INI, ByVal sezione As String)
        MyBase.Salva(ini, sezione)

        ini.Sezione = sezione
        writeToIni(ini)
    End Sub

End Class
End Namespace
