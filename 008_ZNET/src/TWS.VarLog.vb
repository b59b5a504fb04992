''' <summary>
''' Members of the older configurator's TWS that its log screen (frmVariabiliLog) uses: the log groups are the
''' program's telecontrol log groups.
''' </summary>
Partial Public Class TWS

#Region " Variabili di log "
    Public ReadOnly Property GruppoVarLog() As List(Of VarLogGroup)
        Get
            Return Telecontrollo.GruppoVarLog
        End Get
    End Property

    ''' <summary>
    ''' Disables the logged variables of ZNET projects whose variable no longer exists or isn't IsIsaGraf, or that
    ''' have no name. It never enables one.
    ''' </summary>
    Public Sub ControllaVariabiliLog()
        If Me.TipoProgetto <> Config.TipiProgetto.ZNET Then Exit Sub
        For Each gruppo In GruppoVarLog
            For Each vLog In gruppo.Variabili
                If vLog.Enabled Then
                    Dim var As Variabili.Variable = Me.GetVariabileFromName(vLog.NomeVar)
                    vLog.Enabled = (var IsNot Nothing) AndAlso var.IsIsaGraf AndAlso (vLog.Nome <> "")
                End If
            Next
        Next
    End Sub
#End Region

End Class
