Option Strict On
Option Explicit On

Namespace TestiNs.TestiLoc

    ''' <summary>
    ''' Column headings of the older configurator's variable screens (frmVariables, frmVariablesPLC):
    ''' the publishing columns of their variable tables.
    ''' </summary>
    Partial Public Class IntestazioniTabelle

        Public Shared ReadOnly Property Flash() As String
            Get
                Return ResourceManager.GetString("Flash", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property GruppoLetturaOPC() As String
            Get
                Return ResourceManager.GetString("GruppoLetturaOPC", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property NetworkAddress() As String
            Get
                Return ResourceManager.GetString("NetworkAddress", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
