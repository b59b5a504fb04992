''' <summary>
''' Which functions of the older version a project offers (variables, OPC server, telecontrol,
''' automation): the older main window shows or hides its trees and menus after them.
''' </summary>
Partial Public Class TWS

#Region " Funzioni del progetto "

    ''' <summary>
    ''' True only for ZNET projects that are neither Codesys nor a bridge (TWS_NONE, the older Z_BRIDGE), which is the same result
    ''' as IsAutomazioneImpianti.
    ''' </summary>
    Public ReadOnly Property IsTelecontrollo() As Boolean
        Get
            Dim ret As Boolean
            Select Case TipoProgetto
                Case Config.TipiProgetto.ZNET
                    If IsCodesys Then
                        ret = False
                    ElseIf Target = TargetType.TWS_NONE Then
                        ret = False
                    Else
                        ret = True
                    End If
                Case Else
                    ret = False
            End Select
            Return ret
        End Get
    End Property

    Public ReadOnly Property IsAutomazioneImpianti() As Boolean
        Get
            Dim ret As Boolean
            Select Case TipoProgetto
                Case Config.TipiProgetto.ZNET
                    ret = Not (Target = TargetType.TWS_NONE OrElse IsCodesys)
                Case Else
                    ret = False
            End Select
            Return ret
        End Get
    End Property

    ''' <summary>
    ''' IsVariabili, IsPPP and IsOPCServer share one rule: the project is ZNET and the target is not
    ''' Z_BRIDGE. Codesys does not matter for these three.
    ''' </summary>
    Public ReadOnly Property IsVariabili() As Boolean
        Get
            Dim ret As Boolean
            Select Case TipoProgetto
                Case Config.TipiProgetto.ZNET
                    ret = Not (Target = TargetType.TWS_NONE)
                Case Else
                    ret = False
            End Select
            Return ret
        End Get
    End Property

    Public ReadOnly Property IsOPCServer() As Boolean
        Get
            Dim ret As Boolean
            Select Case TipoProgetto
                Case Config.TipiProgetto.ZNET
                    ret = Not (Target = TargetType.TWS_NONE)
                Case Else
                    ret = False
            End Select
            Return ret
        End Get
    End Property
#End Region

End Class
