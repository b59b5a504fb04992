' Describes one register-mapped variable: its name, module address, register type and number, data
' type text and several flags. A Variabile is created from a semicolon-separated line, and
' WriteToIni writes the same twelve fields back in the same order, so the two must change
' together. ToVARSINI and OPCINI render numbered key=value blocks for the variable using the
' private length and offset helpers. Both take the internal form when the module address is 0.
' Index moves the variable within its parent collection.
Imports System.Math
Namespace Variabili

#Region " Class Variabile "

    Public Class Variabile

        Private mNome As String
        Private mIndirizzoModulo As Integer
        Private mTipoRegistro As Integer
        Private mNumRegistro As Integer
        Private mTipoDato As String
        Private mScritturaMultipla As Boolean

        '' Parent
        Friend mParent As EVLETIX.Variabili.Variabili

        ''' <summary>
        ''' Fields are read by position, 0 to 11. The first missing or unparsable field ends parsing
        ''' without an error. Fields before it keep their parsed values and later ones stay at their
        ''' type defaults (Nothing, 0, False), because this constructor sets no defaults of its own.
        ''' For "A;1;3;10", the name, module, register type and number are set, and everything from
        ''' the data type onwards is left unset.
        ''' </summary>
        Public Sub New(ByVal str As String)
            Dim fileVariable() As String = Split(str, ";")
            ''No Trend, no OPC
            Try
                mNome = fileVariable(0)
                mIndirizzoModulo = Integer.Parse(fileVariable(1))
                mTipoRegistro = Integer.Parse(fileVariable(2))
                mNumRegistro = Integer.Parse(fileVariable(3))
                mTipoDato = fileVariable(4)
                ' CBool accepts the True and False text that WriteToIni produces when it
                ' concatenates the flags.
                mScritturaMultipla = CBool(fileVariable(5))
                mBitIndex = Integer.Parse(fileVariable(6))
                mElementiArray = Integer.Parse(fileVariable(7))
                'Trend
                mInverted = CBool(fileVariable(8))
                mIsTrend = CBool(fileVariable(9))
                'OPC
                GruppoLetturaOPC = Integer.Parse(fileVariable(10))
                mIsOPC = CBool(fileVariable(11))
            Catch exc As Exception
                'Nothing, problem with OPC
            End Try
        End Sub

        ''' <summary>
        ''' Defaults for a new variable: internal module 0, register type 3, register 1, data type
        ''' Signed and a single array element.
        ''' </summary>
        Public Sub New()
            mNome = String.Empty
            mIndirizzoModulo = 0
            mTipoRegistro = 3
            mNumRegistro = 1
            mTipoDato = "Signed"
            mScritturaMultipla = False
            mBitIndex = 0
            mElementiArray = 1
            mInverted = False
            mIsTrend = False
            mGruppoOPC = 0
            mIsOPC = False
        End Sub

        Public Property Nome() As String
            Get
                Return mNome
            End Get
            Set(ByVal Value As String)
                mNome = Value
            End Set
        End Property

        Public Property IndirizzoModulo() As Integer
            Get
                Return mIndirizzoModulo
            End Get
            Set(ByVal Value As Integer)
                mIndirizzoModulo = Value
            End Set
        End Property

        Public Property TipoRegistro() As Integer
            Get
                Return mTipoRegistro
            End Get
            Set(ByVal Value As Integer)
                mTipoRegistro = Value
            End Set
        End Property

        ''' <summary>
        ''' Labels register types 1 to 4; any other value gives an empty string.
        ''' </summary>
        Public ReadOnly Property TipoRegistroToString() As String
            Get
                Select Case TipoRegistro
                    Case 1
                        Return "01 - Coil Status"
                    Case 2
                        Return "02 - Input Status"
                    Case 3
                        Return "03 - Holding Register"
                    Case 4
                        Return "04 - Status Register"
                    Case Else
                        Return String.Empty
                End Select
            End Get
        End Property

        Public Property NumRegistro() As Integer
            Get
                Return mNumRegistro
            End Get
            Set(ByVal Value As Integer)
                mNumRegistro = Value
            End Set
        End Property

        Public Property TipoDato() As String
            Get
                Return mTipoDato
            End Get
            Set(ByVal Value As String)
                mTipoDato = Value
            End Set
        End Property

        Public Property ScritturaMultipla() As Boolean
            Get
                Return mScritturaMultipla
            End Get
            Set(ByVal Value As Boolean)
                mScritturaMultipla = Value
            End Set
        End Property

        Public ReadOnly Property ScritturaMultiplaToString() As String
            Get
                If ScritturaMultipla Then
                    Return TestiNs.TestiLoc.Common.Multipla
                Else
                    Return TestiNs.TestiLoc.Common.Singola
                End If
            End Get
        End Property

        Private mBitIndex As Integer
        Public Property BitIndex() As Integer
            Get
                Return mBitIndex
            End Get
            Set(ByVal Value As Integer)
                mBitIndex = Value
            End Set
        End Property

        Private mElementiArray As Integer
        Public Property ElementiArray() As Integer
            Get
                Return mElementiArray
            End Get
            Set(ByVal Value As Integer)
                mElementiArray = Value
            End Set
        End Property

        ''' <summary>
        ''' A zero or negative count is shown as an empty string.
        ''' </summary>
        Public ReadOnly Property ElementiArrayToString() As String
            Get
                If mElementiArray > 0 Then
                    Return mElementiArray.ToString
                Else
                    Return ""
                End If
            End Get
        End Property

        Private mInverted As Boolean
        Public Property Inverted() As Boolean
            Get
                Return mInverted
            End Get
            Set(ByVal Value As Boolean)
                mInverted = Value
            End Set
        End Property

        Private mIsTrend As Boolean
        Public Property IsTrend() As Boolean
            Get
                Return mIsTrend
            End Get
            Set(ByVal Value As Boolean)
                mIsTrend = Value
            End Set
        End Property

        Private mIsOPC As Boolean
        Public Property IsOPC() As Boolean
            Get
                Return mIsOPC
            End Get
            Set(ByVal Value As Boolean)
                mIsOPC = Value
            End Set
        End Property

        Private mGruppoOPC As Integer
        Public Property GruppoLetturaOPC() As Integer
            Get
                Return mGruppoOPC
            End Get
            Set(ByVal Value As Integer)
                mGruppoOPC = Value
            End Set
        End Property

        Public ReadOnly Property Parent() As EVLETIX.Variabili.Variabili
            Get
                Return mParent
            End Get
        End Property

        ''' <summary>
        ''' Returns -1 when the variable has no parent. Setting removes the variable and inserts it
        ''' at the requested position of the shortened list, so it ends up at exactly that index.
        ''' Setting the current index, or setting without a parent, does nothing.
        ''' </summary>
        Public Property Index() As Integer
            Get
                If mParent Is Nothing Then Return -1
                Return mParent.IndexOf(Me)
            End Get
            Set(ByVal Value As Integer)
                If mParent Is Nothing Then Exit Property
                If Value = mParent.IndexOf(Me) Then Exit Property
                mParent.Remove(Me)
                mParent.Insert(Value, Me)
            End Set
        End Property


        ''' <summary>
        ''' The field order must stay the one New(str) expects. Booleans concatenate as True or
        ''' False and integers as decimal text.
        ''' </summary>
        Public Function WriteToIni() As String
            Dim res As String = mNome
            res &= ";" & mIndirizzoModulo
            res &= ";" & mTipoRegistro
            res &= ";" & mNumRegistro
            res &= ";" & mTipoDato
            res &= ";" & mScritturaMultipla
            res &= ";" & mBitIndex
            res &= ";" & mElementiArray
            'Trend
            res &= ";" & mInverted
            res &= ";" & mIsTrend
            'OPC
            res &= ";" & mGruppoOPC
            res &= ";" & mIsOPC
            Return res
        End Function

        ''' <summary>
        ''' Produces one numbered block of Variable, GA, BitIndex, DataLength, DataType, Inverted,
        ''' IsTrend and SamplingRate, followed by a blank line. Module address 0 selects the
        ''' internal form. That form has a fixed DataLength of 4, and its data type is reduced to
        ''' one of two labels depending on whether TipoDato is Long.
        ''' </summary>
        Public Function ToVARSINI(ByVal i As Integer, ByVal SamplingRate As Integer) As String

            Dim res As String

            If IndirizzoModulo = 0 Then
                ''Int PLC
                res = "Variable" & i & "=" & mNome & vbCrLf
                ' GA is 28 hex digits in both branches: module and register type as two digits
                ' each, a byte-swapped 16-bit offset, then zero padding.
                res &= "GA" & i & "=" & Hex(mIndirizzoModulo).PadLeft(2, "0"c) & Hex(mTipoRegistro).PadLeft(2, "0"c) & offsetISaGRAF & "00000000000000000000" & vbCrLf
                res &= "BitIndex" & i & "=" & CStr(BitIndex) & vbCrLf
                res &= "DataLength" & i & "=" & 4 & vbCrLf
                If mTipoDato = "Long" Then
                    res &= "DataType" & i & "=" & "ISaGRAF" & vbCrLf
                Else
                    res &= "DataType" & i & "=" & "ISaFLOAT" & vbCrLf
                End If
                ' CInt(True) is -1, so Math.Abs writes each flag as 1 or 0.
                res &= "Inverted" & i & "=" & Math.Abs(CInt(mInverted)) & vbCrLf
                res &= "IsTrend" & i & "=" & Math.Abs(CInt(mIsTrend)) & vbCrLf
                res &= "SamplingRate" & i & "=" & SamplingRate & vbCrLf
            Else
                ''Int Modulo Digitale o PLC
                res = "Variable" & i & "=" & mNome & vbCrLf
                ' The external form adds the multiple-write flag as a two-digit field before the
                ' padding. Module 5, register type 3, register 10 with multiple write gives 05,
                ' 03, 1200, 01 and then eighteen zeros. The offset is (10 - 1) * 2 = 18 = 0012 in
                ' hex, swapped to 1200.
                res &= "GA" & i & "=" & Hex(mIndirizzoModulo).PadLeft(2, "0"c) & Hex(mTipoRegistro).PadLeft(2, "0"c) & offset & Hex(Math.Abs(CInt(ScritturaMultipla))).PadLeft(2, "0"c) & "000000000000000000" & vbCrLf
                res &= "BitIndex" & i & "=" & CStr(BitIndex) & vbCrLf
                res &= "DataLength" & i & "=" & dataLength & vbCrLf
                res &= "DataType" & i & "=" & mTipoDato & vbCrLf
                res &= "Inverted" & i & "=" & Math.Abs(CInt(mInverted)) & vbCrLf
                res &= "IsTrend" & i & "=" & Math.Abs(CInt(mIsTrend)) & vbCrLf
                res &= "SamplingRate" & i & "=" & SamplingRate & vbCrLf
            End If

            res &= vbCrLf
            Return res
        End Function

        ''' <summary>
        ''' i is passed ByRef and incremented after the block is built, so consecutive calls with
        ''' the same counter give their blocks successive numbers without the caller advancing it.
        ''' </summary>
        Public Function OPCINI(ByRef i As Integer) As String
            Dim res As String = String.Empty

            res = "Variable" & i & "=" & Me.Nome & vbCrLf
            res &= "NomeVar" & i & "=" & Me.Nome & vbCrLf

            ''INTERNI PLC
            If IndirizzoModulo = 0 Then
                res &= "DataLength" & i & "=" & 4 & vbCrLf
                res &= "Gruppo" & i & "=" & Me.GruppoLetturaOPC & vbCrLf
                If mTipoDato = "Long" Then
                    res &= "DataType" & i & "=" & "ISaGRAF" & vbCrLf
                Else
                    res &= "DataType" & i & "=" & "ISaFLOAT" & vbCrLf
                End If
                ''ESTERNI O ZBRIDGE
            Else
                res &= "DataLength" & i & "=" & dataLength & vbCrLf
                res &= "Gruppo" & i & "=" & Me.GruppoLetturaOPC & vbCrLf
                res &= "DataType" & i & "=" & Me.TipoDato.ToString & vbCrLf
            End If

            res &= vbCrLf
            i += 1

            Return res
        End Function

        ''' <summary>
        ''' Builds a compact address: Z, the module address in decimal, a code for the register
        ''' type, and the register number padded to four digits. Module 2, type 3, register 15 gives
        ''' Z2HREG40015. An unknown register type leaves the code empty.
        ''' </summary>
        Public ReadOnly Property NotazioneTWS() As String
            Get
                Dim sReg As String = String.Empty
                Select Case Me.TipoRegistro
                    Case 1
                        sReg = "OUTP"
                    Case 2
                        sReg = "INP1"
                    Case 3
                        sReg = "HREG4"
                    Case 4
                        sReg = "IREG3"
                End Select

                Return "Z" & Me.IndirizzoModulo & sReg & CStr(Me.NumRegistro).PadLeft(4, "0"c)
            End Get
        End Property


#Region " Private "
        ''' <summary>
        ''' Register types 1 and 2 always give 1. Otherwise Float takes 4 per array element and
        ''' every other data type takes 2, so a Float with 3 elements gives 12.
        ''' </summary>
        Private ReadOnly Property dataLength() As Integer
            Get
                ' Coil and input types (2 and below) count as length 1.
                If mTipoRegistro <= 2 Then Return 1
                Select Case mTipoDato
                    Case "Float"
                        Return 4 * mElementiArray
                    Case Else
                        Return 2 * mElementiArray
                End Select
            End Get
        End Property

        ''' <summary>
        ''' The register number as a 16-bit hex value with its two bytes swapped and no other
        ''' adjustment: register 300 is 012C and becomes 2C01.
        ''' </summary>
        Private ReadOnly Property offsetISaGRAF() As String
            Get
                ''Int PLC
                Dim res1 As String
                res1 = Hex(mNumRegistro).PadLeft(4, "0"c)
                Return res1.Substring(2, 2) & res1.Substring(0, 2)
            End Get
        End Property

        ''' <summary>
        ''' Converts the 1-based register number to a 0-based offset, counted in single units for
        ''' types 1 and 2 and doubled otherwise. It then swaps the two bytes of the four-digit hex
        ''' form. Register 3 of a coil gives 0002, swapped to 0200; register 3 of a holding register
        ''' gives 0004, swapped to 0400.
        ''' </summary>
        Private ReadOnly Property offset() As String
            Get
                Dim HEXoff As Integer
                If mTipoRegistro <= 2 Then
                    HEXoff = mNumRegistro - 1
                Else
                    HEXoff = (mNumRegistro - 1) * 2
                End If

                Dim res1 As String
                res1 = Hex(HEXoff).PadLeft(4, "0"c)
                Return res1.Substring(2, 2) & res1.Substring(0, 2)
            End Get
        End Property
#End Region 'Private

    End Class

#End Region

End Namespace
