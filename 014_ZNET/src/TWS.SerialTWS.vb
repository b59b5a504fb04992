' Holds the settings of one numbered serial port of a TWS: line mode, baud rate, parity, data
' length, stop bits, task, slave range, delay and request timing. It loads them from an INI
' section named from the port number and saves them back to a section the caller names. The enums
' below give the stored integers, so each value is written to the INI as its plain enum number and
' cast back when read. Whether a port exists depends on the parent's target type, so each instance
' keeps a reference to the TWS that created it.
Option Strict On

Imports Landador
Imports Landador.Configurazione
Imports Landador.Controlli
Imports Landador.Collezioni
Imports C1.C1Zip

Partial Public Class TWS

#Region "CLASSE PPP"
    Partial Public Class OptionsPPP
#Region "Costanti"
#End Region

#Region "Metodi"

#End Region
    End Class
#End Region

    '*** SERIAL STRUCTURES ***'
    Public Class SerialTWS
#Region "Costanti"
        ''' <summary>
        ''' INI key names shared by ReadFromIni and WriteToIni; renaming one breaks reading of files
        ''' written before the rename.
        ''' </summary>
        Private Const chMode = "Mode"
        Private Const chBaudrate = "Baudrate"
        Private Const chParity = "Parity"
        Private Const chLength = "Length"
        Private Const chStopBit = "StopBit"
        Private Const chModeHW = "ModeHW"
        Private Const chTask = "Task"
        Private Const chFirstSlave = "FirstSlave"
        Private Const chLastSlave = "LastSlave"
        Private Const chDelay = "Delay"
        Private Const chRequestTimeout = "RequestTimeout"
        Private Const chRequestNtry = "RequestNtry"

        Private Const DefaultBaudRate As Integer = 38400

#End Region

#Region "Membri"
        ''' <summary>
        ''' Set once by the constructor; Exist reads its Target, so it must not be Nothing.
        ''' </summary>
        Private mParent As TWS

        Private mNumber As Integer

        Private mMode As ModeSerialTWS = ModeSerialTWS.RS232
        Private mBaudRate As Integer = DefaultBaudRate
        Private mParity As ParitySerialTWS = ParitySerialTWS.None
        Private mLength As LengthSerialTWS = LengthSerialTWS.DataBit_8
        Private mStopBit As StopBitSerialTWS = StopBitSerialTWS.StopBit_1
        Private mModeHW As ModeHWSerialTWS = ModeHWSerialTWS.HalfDuplex

        Private mTask As SerialTask = SerialTask.Libera

        ''' <summary>
        ''' Stays 0 until ReadFromIni runs, which falls back to 1 for FirstSlave and 254 for
        ''' LastSlave when the keys give nothing.
        ''' </summary>
        Private mFirstSlave As Integer
        Private mLastSlave As Integer
        Private mDelay As Integer = NUM_TUNNEL_PROTOCOLS

        Private mRequestTimeout As Integer = NUM_TUNNEL_PROTOCOLS
        Private mRequestNtry As Integer

#End Region

#Region "Proprieta'"
        Public ReadOnly Property Number() As Integer
            Get
                Return mNumber
            End Get
        End Property

        ''' <summary>
        ''' On a Z_LWS target only port numbers up to 1 exist, so port 2 reports False there; on
        ''' every other target every port number reports True.
        ''' </summary>
        Public ReadOnly Property Exist() As Boolean
            Get
                If mParent.Target = TargetType.Z_LWS Then
                    Return mNumber <= 1
                Else
                    Return True
                End If
            End Get
        End Property

        Public ReadOnly Property Parent() As TWS
            Get
                Return mParent
            End Get
        End Property

        Public Property RequestTimeout() As Integer
            Get
                Return mRequestTimeout
            End Get
            Set(ByVal Value As Integer)
                mRequestTimeout = Value
            End Set
        End Property

        Public Property RequestNtry() As Integer
            Get
                Return mRequestNtry
            End Get
            Set(ByVal Value As Integer)
                mRequestNtry = Value
            End Set
        End Property

        Public Property Delay() As Integer
            Get
                Return mDelay
            End Get
            Set(ByVal Value As Integer)
                mDelay = Value
            End Set
        End Property

        Public Property FirstSlave() As Integer
            Get
                Return mFirstSlave
            End Get
            Set(ByVal Value As Integer)
                mFirstSlave = Value
            End Set
        End Property

        Public Property LastSlave() As Integer
            Get
                Return mLastSlave
            End Get
            Set(ByVal Value As Integer)
                mLastSlave = Value
            End Set
        End Property

        Public Property Task() As SerialTask
            Get
                Return mTask
            End Get
            Set(ByVal Value As SerialTask)
                mTask = Value
            End Set
        End Property

        Public ReadOnly Property ModeHW() As ModeHWSerialTWS
            Get
                Return mModeHW
            End Get
        End Property

        ''' <summary>
        ''' Maps HalfDuplex to "Y" and any other value to "N".
        ''' </summary>
        Public ReadOnly Property ModeHWToString() As String
            Get
                Select Case mModeHW
                    Case ModeHWSerialTWS.HalfDuplex : Return "Y"
                    Case Else : Return "N"
                End Select
            End Get
        End Property

        Public Property StopBit() As StopBitSerialTWS
            Get
                Return mStopBit
            End Get
            Set(ByVal Value As StopBitSerialTWS)
                mStopBit = Value
            End Set
        End Property

        Public Property Length() As LengthSerialTWS
            Get
                Return mLength
            End Get
            Set(ByVal Value As LengthSerialTWS)
                mLength = Value
            End Set
        End Property

        ''' <summary>
        ''' Even gives "E" and Odd gives "O"; None and any out-of-range value both give "N". For
        ''' example, a stored 5 cast into mParity returns "N".
        ''' </summary>
        Public ReadOnly Property ParityToString() As String
            Get
                Select Case mParity
                    Case ParitySerialTWS.Even : Return "E"
                    Case ParitySerialTWS.Odd : Return "O"
                    Case ParitySerialTWS.None : Return "N"
                    Case Else : Return "N"
                End Select
            End Get
        End Property
        Public Property Parity() As ParitySerialTWS
            Get
                Return mParity
            End Get
            Set(ByVal Value As ParitySerialTWS)
                mParity = Value
            End Set
        End Property

        Public Property Mode() As ModeSerialTWS
            Get
                Return mMode
            End Get
            Set(ByVal Value As ModeSerialTWS)
                mMode = Value
            End Set
        End Property

        Public Property BaudRate() As Integer
            Get
                Return mBaudRate
            End Get
            Set(ByVal Value As Integer)
                mBaudRate = Value
            End Set
        End Property
#End Region

#Region "Costruttori"
        ''' <summary>
        ''' Friend, so only code in this assembly can create ports, and always with a parent and a
        ''' number.
        ''' </summary>
        Friend Sub New(ByVal t As TWS, ByVal num As Integer)
            mParent = t
            mNumber = num
        End Sub
#End Region

#Region "Metodi"
        ''' <summary>
        ''' Switches the INI to the section sezSerial followed by numPorta, reads each key with its
        ''' default, then restores the caller's section. Mode, baud rate, parity, length, stop bit
        ''' and task each sit in their own Try, so a failing read falls back to that field's default
        ''' and the remaining keys are still read.
        ''' </summary>
        Public Sub ReadFromIni(ByVal ini As INI, ByVal numPorta As Integer)
            If ini Is Nothing = False Then
                Dim sec As String = ini.Sezione
                ini.Sezione = sezSerial & numPorta

                Try
                    ' CType from Integer to an enum does not check the range, so the Catch only
                    ' covers failures from LeggiChiave itself; an out-of-range number is kept as
                    ' it is.
                    mMode = CType(ini.LeggiChiave(chMode, 0), ModeSerialTWS)
                Catch ex As Exception
                    mMode = ModeSerialTWS.RS232
                End Try

                Try
                    mBaudRate = ini.LeggiChiave(chBaudrate, DefaultBaudRate)
                Catch ex As Exception
                    mBaudRate = DefaultBaudRate
                End Try

                Try
                    mParity = CType(ini.LeggiChiave(chParity, 0), ParitySerialTWS)
                Catch ex As Exception
                    mParity = ParitySerialTWS.None
                End Try

                Try
                    ' The defaults 8 and 1 for length and stop bit are the enum values themselves,
                    ' because DataBit_8 = 8 and StopBit_1 = 1.
                    mLength = CType(ini.LeggiChiave(chLength, 8), LengthSerialTWS)
                Catch ex As Exception
                    mLength = LengthSerialTWS.DataBit_8
                End Try

                Try
                    mStopBit = CType(ini.LeggiChiave(chStopBit, 1), StopBitSerialTWS)
                Catch ex As Exception
                    mStopBit = StopBitSerialTWS.StopBit_1
                End Try

                Dim mckey As Integer
                ' ModeHW is not read from the file: every load resets it to HalfDuplex, even
                ' though WriteToIni stores it.
                mModeHW = ModeHWSerialTWS.HalfDuplex

                Try
                    ' -1 marks a missing Task key. Port 1 then becomes a Modbus master and its
                    ' mode is forced to RS485, overriding the Mode value read above; this is why
                    ' Mode must be read first. Other ports become Libera. For example, numPorta =
                    ' 2 with no Task key keeps its Mode and gets Task Libera.
                    mckey = ini.LeggiChiave(chTask, -1)
                    If mckey = -1 Then
                        If numPorta = 1 Then
                            mTask = SerialTask.MasterModbus
                            mMode = ModeSerialTWS.RS485
                        Else
                            mTask = SerialTask.Libera
                        End If
                    Else
                        mTask = CType(mckey, SerialTask)
                    End If
                Catch ex As Exception
                    mTask = SerialTask.Libera
                End Try

                mFirstSlave = ini.LeggiChiave(chFirstSlave, 1)
                mLastSlave = ini.LeggiChiave(chLastSlave, 254)
                mDelay = ini.LeggiChiave(chDelay, NUM_TUNNEL_PROTOCOLS)

                ' The fallback comes from entry 7 of the TWS parameter table, not from the field's
                ' initial value.
                mRequestTimeout = ini.LeggiChiave(chRequestTimeout, Config.Costante.TWS.Parametro(7).Default)
                mRequestNtry = ini.LeggiChiave(chRequestNtry, 0)

                ini.Sezione = sec
            End If

        End Sub

        ''' <summary>
        ''' Takes the full section name rather than a port number, so a later ReadFromIni finds the
        ''' values only if the caller passes sezSerial followed by the same port number. The
        ''' caller's current section is restored afterwards.
        ''' </summary>
        Public Sub WriteToIni(ByVal ini As INI, ByVal sezione As String)
            If ini Is Nothing = False Then
                Dim sec As String = ini.Sezione
                ini.Sezione = sezione

                ' Enums are written as their integer values, matching the CType casts in
                ' ReadFromIni.
                ini.ScriviChiave(chMode, CInt(mMode))
                ini.ScriviChiave(chBaudrate, mBaudRate)
                ini.ScriviChiave(chParity, CInt(mParity))
                ini.ScriviChiave(chLength, CInt(mLength))
                ini.ScriviChiave(chStopBit, CInt(mStopBit))
                ini.ScriviChiave(chModeHW, CInt(mModeHW))

                ini.ScriviChiave(chTask, CInt(mTask))
                ini.ScriviChiave(chFirstSlave, mFirstSlave)
                ini.ScriviChiave(chLastSlave, mLastSlave)
                ini.ScriviChiave(chDelay, mDelay)
                ini.ScriviChiave(chRequestTimeout, mRequestTimeout)
                ini.ScriviChiave(chRequestNtry, mRequestNtry)

                ini.Sezione = sec
            End If

        End Sub
#End Region
    End Class



#Region " Enum "
    ''' <summary>
    ''' The values equal the actual bit counts, so the number stored in the INI is directly
    ''' meaningful.
    ''' </summary>
    Public Enum LengthSerialTWS As Integer
        DataBit_7 = 7
        DataBit_8 = 8
    End Enum

    Public Enum ModeSerialTWS As Integer
        RS232 = 0
        RS485 = 1
    End Enum

    Public Enum ParitySerialTWS As Integer
        None = 0
        Even = 1
        Odd = 2
    End Enum

    ''' <summary>
    ''' Not used by SerialTWS itself.
    ''' </summary>
    Public Enum ReadResults As Integer
        OK = 0
        Cancel = 1
        Exception = 2
        Errors = 3
    End Enum

    Public Enum SerialTask As Integer
        Libera = 0
        MasterModbus = 1
        SlaveModbus = 2
    End Enum

    Public Enum StopBitSerialTWS As Integer
        StopBit_1 = 1
        StopBit_2 = 2
    End Enum

    ''' <summary>
    ''' Exist compares against Z_LWS to limit which port numbers are available.
    ''' </summary>
    Public Enum TargetType As Integer
        Z_BRIDGE = 0
        Z_LWS = 1
        Z_TWS03 = 2
        Z_RTU_LIGHT = 3
        Z_RTU_FULL = 4
        Z_TWS_64 = 5
    End Enum

#End Region

End Class
