Option Strict On
Imports Landador
Imports Landador.Configurazione

' ========================================================== 
'   Classe per la gestione dei parametri della seriale 
' ========================================================== 
Public Class ParametriCOMSeriale

    ''' <summary>
    ''' These strings are the key names as they appear in the file. Changing one, including the
    ''' "Lenght" spelling, stops existing files from being read for that setting.
    ''' </summary>
    Const chCOM_Porta = "Porta"
    Const chCOM_Baudrate = "Baudrate"
    Const chCOM_Lenght = "Lenght"
    Const chCOM_StopBit = "StopBit"
    Const chCOM_Parity = "Parity"
    Const chCOM_Half_Duplex = "Half_Duplex"
    Const chCOM_Timeout = "Timeout"


    ''' <summary>
    ''' Initial values equal the defaults ReadFromIni uses for missing keys, so a new instance
    ''' and one read from an empty section agree, except Half_Duplex, which reading defaults
    ''' to "y".
    ''' </summary>
    Dim mPorta As Integer = 1
    Dim mBaudRate As Integer = 9600
    Dim mLenght As Integer = 8
    Dim mStopBit As Integer = 1
    Dim mParity As String = "N"
    Dim mHalf_Duplex As String = "n"
    Dim mTimeout As Integer = 1000

    '--- Proprieta 
    Property Porta() As Integer
        Get
            Return mPorta
        End Get
        Set(ByVal Value As Integer)
            mPorta = Value
        End Set
    End Property

    Property BaudRate() As Integer
        Get
            Return mbaudRate
        End Get
        Set(ByVal Value As Integer)
            mBaudRate = Value
        End Set
    End Property

    Property Lenght() As Integer
        Get
            Return mLenght
        End Get
        Set(ByVal Value As Integer)
            mLenght = Value
        End Set
    End Property

    Property StopBit() As Integer
        Get
            Return mStopBit
        End Get
        Set(ByVal Value As Integer)
            mStopBit = Value
        End Set
    End Property

    Property Parity() As String
        Get
            Return mParity
        End Get
        Set(ByVal Value As String)
            mParity = Value
        End Set
    End Property

    Property Half_Duplex() As String
        Get
            Return mHalf_Duplex
        End Get
        Set(ByVal Value As String)
            mHalf_Duplex = Value
        End Set
    End Property

    Property Timeout() As Integer
        Get
            Return mTimeout
        End Get
        Set(ByVal Value As Integer)
            mTimeout = Value
        End Set
    End Property

    '--- Metodi 
    Sub ReadFromIni(ByVal ini As INI, ByVal sezione As String)
        ' A Nothing ini leaves every property as it was and raises no error.
        If Not ini Is Nothing Then
            ' Salvo la sezione corrente dell'INI 
            Dim CurrSec As String = ini.Sezione
            ' Imposto la nuova sezione 
            ini.Sezione = sezione
            ' The caller's active section is put back afterwards, so code sharing the same INI
            ' object keeps writing where it expects.
            With Me
                .Porta = ini.LeggiChiave(chCOM_Porta, 1)
                .BaudRate = ini.LeggiChiave(chCOM_Baudrate, 9600)
                .Lenght = ini.LeggiChiave(chCOM_Lenght, 8)
                .StopBit = ini.LeggiChiave(chCOM_StopBit, 1)
                .Parity = ini.LeggiChiave(chCOM_Parity, "N")
                ' Half_Duplex falls back to "y" when the file has no Half_Duplex key.
                .Half_Duplex = ini.LeggiChiave(chCOM_Half_Duplex, "y")
                .Timeout = ini.LeggiChiave(chCOM_Timeout, 1000)
            End With
            ' Ripristino la vecchia sezione 
            ini.Sezione = CurrSec
        End If
    End Sub

    ''' <summary>
    ''' Switches to the given section like ReadFromIni and restores the previous one. A Nothing
    ''' ini writes nothing.
    ''' </summary>
    Sub WriteToIni(ByVal ini As INI, ByVal sezione As String)

        If Not ini Is Nothing Then
            ' Salvo la sezione corrente dell'INI 
            Dim CurrSec As String = ini.Sezione
            ' Imposto la nuova sezione 
            ini.Sezione = sezione
            With Me
                ini.ScriviChiave(chCOM_Porta, .Porta)
                ini.ScriviChiave(chCOM_Baudrate, .BaudRate)
                ini.ScriviChiave(chCOM_Lenght, .Lenght)
                ini.ScriviChiave(chCOM_StopBit, .StopBit)
                ini.ScriviChiave(chCOM_Parity, .Parity)
                ' Saved lowercased, so "Y" is stored as "y". A Nothing Half_Duplex makes
                ' ToLower throw, and the remaining keys are not written.
                ini.ScriviChiave(chCOM_Half_Duplex, .Half_Duplex.ToLower)
                ini.ScriviChiave(chCOM_Timeout, .Timeout)
            End With
            ' Ripristino la vecchia sezione 
            ini.Sezione = CurrSec
        End If

    End Sub


End Class
