''' <summary>
''' Members of the older configurator's TWS that its preset alarm screens use (frmAllarmi, frmAllarmiStd). The
''' preset alarms are the program's telecontrol alarm lists.
''' </summary>
Partial Public Class TWS

#Region " Allarmi "
    ''' <summary>
    ''' The digital preset alarms: the telecontrol's digital alarm list.
    ''' </summary>
    Public ReadOnly Property AllarmiStd() As List(Of AllarmeDigitale)
        Get
            Return Telecontrollo.AllarmiDigitali
        End Get
    End Property

    ''' <summary>
    ''' The analog preset alarms: the telecontrol's analog alarm list.
    ''' </summary>
    Public ReadOnly Property AllarmiAnaStd() As List(Of AllarmeAnalogico)
        Get
            Return Telecontrollo.AllarmiAnalogici
        End Get
    End Property

    ''' <summary>
    ''' Clears the SMS and mail sending of the alarms whose variable can't send them: a variable must be IsIsaGraf
    ''' and the alarm must have a name; a digital alarm may also point at a bit that is IsDLO. It never sets them.
    ''' </summary>
    Public Sub ControllaAllarmi()
        For Each a In AllarmiStd
            Dim var As Variabili.Variable = Me.GetVariabileFromName(a.NomeVar)
            Dim var_bit As Variabili.VariableBit = Me.GetVariabileBitFromName(a.NomeVar)
            Dim puoInviare As Boolean = ((var IsNot Nothing) AndAlso var.IsIsaGraf AndAlso (a.Nome <> "")) _
                OrElse ((var_bit IsNot Nothing) AndAlso var_bit.IsDLO)
            a.InvioSMS = a.InvioSMS AndAlso puoInviare
            a.InvioEmail = a.InvioEmail AndAlso puoInviare
        Next
        For Each a In AllarmiAnaStd
            Dim var As Variabili.Variable = Me.GetVariabileFromName(a.NomeVar)
            Dim puoInviare As Boolean = (var IsNot Nothing) AndAlso var.IsIsaGraf AndAlso (a.Nome <> "")
            a.InvioSMS = a.InvioSMS AndAlso puoInviare
            a.InvioEmail = a.InvioEmail AndAlso puoInviare
        Next
    End Sub
#End Region

End Class
