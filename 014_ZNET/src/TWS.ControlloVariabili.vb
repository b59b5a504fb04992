' Checks the project's alarm and log-variable settings against the variables that actually exist,
' and clears notification and log flags whose variable is missing or not eligible.
' ControllaAllarmi walks the fixed digital and analog alarm tables and the standard alarm lists,
' handing each alarm to checkAlarm or checkAlarmAna. Those two resolve the alarm's variable name
' through GetVariabileFromName and GetVariabileBitFromName. The checks only turn flags off and
' never on, so calling them again leaves an already checked configuration unchanged.
Imports Landador.Utility
Imports System.Data.OleDb
Imports ZNET.Moduli
Imports ZNET.Variabili

Partial Public Class TWS

#Region " Allarmi "
#End Region



    ''' <summary>
    ''' Walks the full 8 by 16 digital and analog tables, then the standard lists; each element of
    ''' AllarmiStd and AllarmiAnaStd is cast with CType, so an element of another type throws
    ''' InvalidCastException.
    ''' </summary>
    Public Sub ControllaAllarmi()
        Dim i, j As Integer

        For i = 0 To 7
            For j = 0 To 15
                Me.checkAlarm(Me.Allarmi(i, j))
            Next
            For j = 0 To 15
                Me.checkAlarmAna(Me.AllarmiAna(i, j))
            Next
        Next
        For j = 0 To Me.AllarmiStd.Count - 1
            Me.checkAlarm(CType(Me.AllarmiStd(j), Allarme))
        Next
        For j = 0 To Me.AllarmiAnaStd.Count - 1
            Me.checkAlarmAna(CType(Me.AllarmiAnaStd(j), AllarmeAna))
        Next
    End Sub

    ''' <summary>
    ''' A flag stays True only if it was already True and the name resolves either to an IsaGraf
    ''' variable with a non-empty alarm Nome, or to a DLO bit, which needs no Nome. Example:
    ''' EnabledSMS True, no variable, DLO bit found, empty Nome gives True. Alarms marked UNUSED are
    ''' left as they are.
    ''' </summary>
    Private Sub checkAlarm(ByVal lAllarme As Allarme)
        Dim var As Variabili.Variable, var_bit As Variabili.VariableBit

        If lAllarme Is Nothing Then Exit Sub

        If lAllarme.EnabledValue <> Allarme.DefEnabledValue.UNUSED Then
            var = Me.GetVariabileFromName(lAllarme.NomeVar)
            var_bit = Me.GetVariabileBitFromName(lAllarme.NomeVar)
            lAllarme.EnabledSMS = lAllarme.EnabledSMS AndAlso ( _
                ((var IsNot Nothing) AndAlso var.IsIsaGraf AndAlso (lAllarme.Nome <> "")) _
             OrElse ((var_bit IsNot Nothing) AndAlso (var_bit.IsDLO)) _
             )
            lAllarme.EnabledMAIL = lAllarme.EnabledMAIL AndAlso ( _
                ((var IsNot Nothing) AndAlso var.IsIsaGraf AndAlso (lAllarme.Nome <> "")) _
             OrElse ((var_bit IsNot Nothing) AndAlso (var_bit.IsDLO)) _
             )
        End If

    End Sub

    ''' <summary>
    ''' Same rule as checkAlarm, but there is no bit path, so an analog alarm keeps its flags only
    ''' with a named IsaGraf variable.
    ''' </summary>
    Private Sub checkAlarmAna(ByVal lAllarme As AllarmeAna)
        Dim var As Variabili.Variable

        If lAllarme Is Nothing Then Exit Sub

        If lAllarme.EnabledValue <> AllarmeAna.DefEnabledValue.UNUSED Then
            var = Me.GetVariabileFromName(lAllarme.NomeVar)
            lAllarme.EnabledSMS = lAllarme.EnabledSMS AndAlso (var IsNot Nothing) AndAlso var.IsIsaGraf AndAlso (lAllarme.Nome <> "")
            lAllarme.EnabledMAIL = lAllarme.EnabledMAIL AndAlso (var IsNot Nothing) AndAlso var.IsIsaGraf AndAlso (lAllarme.Nome <> "")
        End If

    End Sub

    ''' <summary>
    ''' Runs only for ZNET projects and covers 4 groups of 20 entries. An entry is enabled only when
    ''' it names an IsaGraf variable and has a non-empty Nome.
    ''' </summary>
    Public Sub ControllaVariabiliLog()
        Dim group As Integer, lVarLog As Integer
        Dim var As Variabili.Variable
        Dim vLog As VarLog

        If Me.TipoProgetto <> Config.TipiProgetto.ZNET Then
            Exit Sub
        End If

        For group = 0 To 3
            For lVarLog = 0 To 19
                ' Disabled entries are skipped without a lookup, so they are never re-enabled
                ' here.
                vLog = Me.GruppoVarLog(group).Variabili(lVarLog)
                If vLog.Enabled Then
                    var = Me.GetVariabileFromName(vLog.NomeVar)
                    vLog.Enabled = (var IsNot Nothing) AndAlso var.IsIsaGraf AndAlso (vLog.Nome <> "")
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' The first match wins, in this order: project Variables, then the RTU modules, then the other
    ''' modules. For a name that appears in several places, the earliest source decides.
    ''' </summary>
    Public Function GetVariabileFromName(ByVal nome As String) As Variabili.Variable
        Dim modulo As Moduli.Modulo, var As Variabili.Variable

        For Each var In Me.Variables
            If var.Nome = nome Then
                Return var
            End If
        Next
        ' Z_RTU_LIGHT searches only ModuloRTU1, while Z_RTU_FULL also searches ModuloRTU2; a
        ' module that is Nothing is skipped.
        If Me.Target = TargetType.Z_RTU_FULL OrElse Me.Target = TargetType.Z_RTU_LIGHT Then
            If Me.ModuloRTU1 IsNot Nothing Then
                For Each var In Me.ModuloRTU1.Variables
                    If var.Nome = nome Then
                        Return var
                    End If
                Next
            End If
            If Me.Target = TargetType.Z_RTU_FULL Then
                If Me.ModuloRTU2 IsNot Nothing Then
                    For Each var In Me.ModuloRTU2.Variables
                        If var.Nome = nome Then
                            Return var
                        End If
                    Next
                End If
            End If
        End If
        For Each modulo In Me.Moduli
            For Each var In modulo.Variables
                If var.Nome = nome Then
                    Return var
                End If
            Next
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Uses the same RTU and module order as GetVariabileFromName, but bits are looked up only in
    ''' module Bits and never in the project's own Variables.
    ''' </summary>
    Public Function GetVariabileBitFromName(ByVal nome As String) As Variabili.VariableBit
        Dim modulo As Moduli.Modulo, var As Variabili.VariableBit

        If Me.Target = TargetType.Z_RTU_FULL OrElse Me.Target = TargetType.Z_RTU_LIGHT Then
            If Me.ModuloRTU1 IsNot Nothing Then
                For Each var In Me.ModuloRTU1.Bits
                    If var.Nome = nome Then
                        Return var
                    End If
                Next
            End If
            If Me.Target = TargetType.Z_RTU_FULL Then
                If Me.ModuloRTU2 IsNot Nothing Then
                    For Each var In Me.ModuloRTU2.Bits
                        If var.Nome = nome Then
                            Return var
                        End If
                    Next
                End If
            End If
        End If

        For Each modulo In Me.Moduli
            For Each var In modulo.Bits
                If var.Nome = nome Then
                    Return var
                End If
            Next
        Next
        Return Nothing
    End Function

End Class
