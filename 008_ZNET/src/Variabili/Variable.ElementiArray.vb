Namespace Variabili
    ''' <summary>
    ''' The element count as the older configurator's variable lists show it (frmUSERpre, the older main form).
    ''' </summary>
    Partial Public Class Variable

        ''' <summary>
        ''' A count of zero or below gives an empty string.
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

    End Class
End Namespace
