' Two register maps for a four-channel module, Z4TC and Z4TC_1, each exposing the register array
' Registri through named properties. NReg gives each register's position in Registri by
' declaration order. Flag and status properties read single bit positions of the EPRFLG and STATUS
' registers, and address and baud rate share one register as low and high byte. ParametriStampa
' turns these into label and value pairs for printing, resolving channel input types and filters
' through configuration tables. Both maps place EPRFLG at 2, channel types at 3 to 6, filters at 7
' to 10 and STATUS at 11.
Imports ZNET.DataRec
Imports ZNET.TestiNs

Namespace Moduli
    Public Class Z4TC : Inherits Modulo

#Region " EPRFLG_CH "
        ''' <summary>
        ''' In Z4TC, EPRFLG bit positions 1 to 4 each get one property. The getter and setter of
        ''' each property address the same bit index.
        ''' </summary>
        Public Property RaddoppioVelocità() As Boolean
            Get
                Return Registri(NReg.EPRFLG)(1)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.EPRFLG)(1) = Value
            End Set
        End Property

        Public Property RitardoRisposta() As Boolean
            Get
                Return Registri(NReg.EPRFLG)(2)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.EPRFLG)(2) = Value
            End Set
        End Property

        Public Property ParitàAttiva() As Boolean
            Get
                Return Registri(NReg.EPRFLG)(3)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.EPRFLG)(3) = Value
            End Set
        End Property

        Public Property ParitàDispari() As Boolean
            Get
                Return Registri(NReg.EPRFLG)(4)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.EPRFLG)(4) = Value
            End Set
        End Property
#End Region

#Region " Status "
        Public ReadOnly Property StatusErrProgrammazione() As Boolean
            Get
                Return Registri(NReg.STATUS)(3)
            End Get
        End Property

        Public ReadOnly Property StatusErrEEPROM() As Boolean
            Get
                Return Registri(NReg.STATUS)(2)
            End Get
        End Property

        ''' <summary>
        ''' This is the default property, so module(i) reads it. Channel i maps to STATUS bit 7 + i,
        ''' e.g. i = 2 reads bit 9; there is no range check on i here.
        ''' </summary>
        Default Public ReadOnly Property StatusErrInputOverflow(ByVal i As Integer) As Boolean
            Get
                Return Registri(NReg.STATUS)(7 + i)
            End Get
        End Property

        ''' <summary>
        ''' Burn-out flags sit four positions above the overflow flags: channel i reads STATUS bit
        ''' 11 + i, so i = 0 is bit 11 and i = 3 is bit 14.
        ''' </summary>
        Public ReadOnly Property StatusErrBurnOut(ByVal i As Integer) As Boolean
            Get
                Return Registri(NReg.STATUS)(11 + i)
            End Get
        End Property
#End Region

        Public Overrides Function ParametriStampa() As System.Collections.ArrayList
            Dim lista As New System.Collections.ArrayList

            ' BaudRate is a code taken from the register's high byte; IDToBaudrate turns it into a
            ' rate before printing.
            lista.Add(New Parametro("Baud Rate", IDToBaudrate(Me.BaudRate).ToString))
            lista.Add(New Parametro(Landador.Testi.TestiComuni.Indirizzo, Me.IndirizzoReg.ToString))
            lista.Add(New Parametro(TestiLoc.Moduli.VelocitaX2, Me.RaddoppioVelocità.ToString))
            lista.Add(New Parametro(TestiLoc.Moduli.RitardoRisposta, Me.RitardoRisposta.ToString))

            Dim i As Integer
            ' NReg.INTYPE1 + i walks registers 3 to 6, while the label gets i + 1 so channels
            ' print as 1 to 4. The numeric register value is looked up by ID in the input-type
            ' table.
            For i = 0 To 3
                lista.Add(New Parametro(TestiLoc.Moduli.TipoIngressoCanale & i + 1, GetNomeFromID(Config.Tabelle.DescTipoIngresso, Registri(NReg.INTYPE1 + i).Valore)))
            Next

            ' Same pattern for the filter registers 7 to 10, looked up in the analog input filter
            ' table.
            For i = 0 To 3
                lista.Add(New Parametro(TestiLoc.Moduli.FiltroIngressoCanale & i + 1, GetNomeFromID(Config.Tabelle.FiltroIngressoAnalogico, Registri(NReg.INFILT1 + i).Valore)))
            Next

            Return lista
        End Function

#Region " NReg "
        ''' <summary>
        ''' Values are implicit, starting at 0 in declaration order, and are used directly as
        ''' indices into Registri. Inserting or reordering a member shifts every register after it.
        ''' </summary>
        Enum NReg As Integer
            MTYPEVERS
            BAUDR
            EPRFLG
            INTYPE1
            INTYPE2
            INTYPE3
            INTYPE4
            INFILT1
            INFILT2
            INFILT3
            INFILT4
            STATUS
            LINCH1
            LINCH2
            LINCH3
            LINCH4
        End Enum
#End Region

        ''' <summary>
        ''' Returns the index of the status register, 11, not its contents.
        ''' </summary>
        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                Return NReg.STATUS
            End Get
        End Property

        ''' <summary>
        ''' Address and baud rate share the BAUDR register, with the address in the low byte. CByte
        ''' raises OverflowException for values outside 0 to 255.
        ''' </summary>
        Public Overrides Property IndirizzoReg() As Integer
            Get
                Return Me.Registri(NReg.BAUDR).LoByte
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.BAUDR).LoByte = CByte(Value)
            End Set
        End Property

        ''' <summary>
        ''' The baud rate code lives in the high byte of the same register; CByte limits it to 0 to
        ''' 255.
        ''' </summary>
        Public Overrides Property BaudRate() As Integer
            Get
                Return Me.Registri(NReg.BAUDR).HiByte
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.BAUDR).HiByte = CByte(Value)
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Z4TC_1 keeps Z4TC's register positions under different names for indices 0 and 1. It gives
    ''' EPRFLG bits 0 and 1 different meanings and reports a generic error at STATUS bit 1.
    ''' </summary>
    Public Class Z4TC_1 : Inherits Modulo

#Region " EPRFLG "

        Public Property EsclusioneTCaperta() As Boolean
            Get
                Return Registri(NReg.EPRFLG)(0)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.EPRFLG)(0) = Value
            End Set
        End Property

        ''' <summary>
        ''' Integer view of EPRFLG bit 1. Any nonzero value sets the bit, so writing 5 reads back as
        ''' 1, and the getter returns only 0 or 1.
        ''' </summary>
        Public Property SampleSpeed() As Integer
            Get
                If Registri(NReg.EPRFLG)(1) Then
                    Return 1
                Else
                    Return 0
                End If
            End Get
            Set(ByVal Value As Integer)
                If Value = 0 Then
                    Registri(NReg.EPRFLG)(1) = False
                Else
                    Registri(NReg.EPRFLG)(1) = True
                End If
            End Set
        End Property

        Public Property RitardoRisposta() As Boolean
            Get
                Return Registri(NReg.EPRFLG)(2)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.EPRFLG)(2) = Value
            End Set
        End Property

        Public Property ParitàAttiva() As Boolean
            Get
                Return Registri(NReg.EPRFLG)(3)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.EPRFLG)(3) = Value
            End Set
        End Property

        Public Property ParitàDispari() As Boolean
            Get
                Return Registri(NReg.EPRFLG)(4)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.EPRFLG)(4) = Value
            End Set
        End Property
#End Region

#Region " Status "

        Public ReadOnly Property StatusErrorGeneric() As Boolean
            Get
                Return Registri(NReg.STATUS)(1)
            End Get
        End Property

        ''' <summary>
        ''' As in Z4TC, channel i maps to STATUS bit 7 + i, and its burn-out flag to bit 11 + i.
        ''' </summary>
        Default Public ReadOnly Property StatusErrInputOverflow(ByVal i As Integer) As Boolean
            Get
                Return Registri(NReg.STATUS)(7 + i)
            End Get
        End Property

        Public ReadOnly Property StatusErrBurnOut(ByVal i As Integer) As Boolean
            Get
                Return Registri(NReg.STATUS)(11 + i)
            End Get
        End Property
#End Region

        ''' <summary>
        ''' Same list as Z4TC without the speed line; neither EPRFLG bit 0 nor bit 1 is printed
        ''' here.
        ''' </summary>
        Public Overrides Function ParametriStampa() As System.Collections.ArrayList
            Dim lista As New System.Collections.ArrayList

            lista.Add(New Parametro("Baud Rate", IDToBaudrate(Me.BaudRate).ToString))
            lista.Add(New Parametro(Landador.Testi.TestiComuni.Indirizzo, Me.IndirizzoReg.ToString))
            lista.Add(New Parametro(TestiLoc.Moduli.RitardoRisposta, Me.RitardoRisposta.ToString))

            Dim i As Integer
            For i = 0 To 3
                lista.Add(New Parametro(TestiLoc.Moduli.TipoIngressoCanale & i + 1, GetNomeFromID(Config.Tabelle.DescTipoIngresso, Registri(NReg.INTYPE1 + i).Valore)))
            Next

            For i = 0 To 3
                lista.Add(New Parametro(TestiLoc.Moduli.FiltroIngressoCanale & i + 1, GetNomeFromID(Config.Tabelle.FiltroIngressoAnalogico, Registri(NReg.INFILT1 + i).Valore)))
            Next

            Return lista
        End Function

#Region " NReg "
        Enum NReg As Integer
            MACHINE_ID
            BAUDRATE
            EPRFLG
            INTYPE1
            INTYPE2
            INTYPE3
            INTYPE4
            INFILT1
            INFILT2
            INFILT3
            INFILT4
            STATUS
            LINCH1
            LINCH2
            LINCH3
            LINCH4
        End Enum
#End Region

        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                Return NReg.STATUS
            End Get
        End Property

        Public Overrides Property IndirizzoReg() As Integer
            Get
                Return Me.Registri(NReg.BAUDRATE).LoByte
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.BAUDRATE).LoByte = CByte(Value)
            End Set
        End Property

        Public Overrides Property BaudRate() As Integer
            Get
                Return Me.Registri(NReg.BAUDRATE).HiByte
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.BAUDRATE).HiByte = CByte(Value)
            End Set
        End Property

    End Class
End Namespace
