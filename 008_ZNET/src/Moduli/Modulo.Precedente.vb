Imports Landador.Configurazione

Namespace Moduli

    ''' <summary>
    ''' Members of the older module base (014) that its RTU1, RTU2, S203T, S203TA, S311, S311D and S401
    ''' modules and the older module windows (frmModulo, frmModuloMaster) use: the bus protocol, the print
    ''' parameters, the load with the old-format flag, the refresh time and the window open on the module.
    ''' </summary>
    Partial Public Class Modulo

#Region " Protocollo e stampa "
        ''' <summary>
        ''' Window open on the module (frmModulo/frmModuloMaster set it and clear it on closing)
        ''' </summary>
        Public RefForm As System.Windows.Forms.Form

        ''' <summary>
        ''' refreshTime (ms)
        ''' </summary>
        Private mRefreshTime As Integer

        Public Property RefreshTime() As Integer
            Get
                Return mRefreshTime
            End Get
            Set(ByVal Value As Integer)
                mRefreshTime = Value
            End Set
        End Property

        ''' <summary>
        ''' Protocollo utilizzato dal modulo
        ''' </summary>
        Protected mProtocollo As TipoProtocollo = TipoProtocollo.Modbus

        ''' <summary>
        ''' Protocollo utilizzato dal modulo (default=Modbus)
        ''' </summary>
        Public ReadOnly Property Protocollo() As TipoProtocollo
            Get
                Return mProtocollo
            End Get
        End Property

        ''' <summary>
        ''' Parameters printed for the module; a module with none gives an empty list.
        ''' </summary>
        Public Overridable Function ParametriStampa() As ArrayList
            Return New ArrayList
        End Function

        ''' <summary>
        '''  Carica da INI i dati specifici del modulo
        ''' </summary>
        ''' <param name="oldZNET">True se il file appartiene alla vecchia versione ZNET 2.0 (not read
        ''' by this version: the module loads as from a current file)</param>
        Public Overridable Sub Carica(ByVal ini As INI, ByVal sezione As String, ByVal oldZNET As Boolean)
            MyClass.Carica(ini, sezione)
        End Sub
#End Region

    End Class
End Namespace
