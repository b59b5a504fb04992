Namespace Variabili

    ''' <summary>
    ''' Members of the older bit variable (014) that the older configurator's file viewers show through the TWS: its
    ''' lines of the ISaGRAF dlo file and of OPC.INI.
    ''' </summary>
    Partial Public Class VariableBit

        Public ReadOnly Property dlo() As String
            Get
                If IsDLO Then
                    Dim out As String
                    out = "#B[1]%+X" 'MULTI BIT
                    ' Hex padded to four digits: address 300 gives 12C, which becomes 012C.
                    out &= Hex(Me.NetworkAddress).PadLeft(4, "0"c)
                    out &= "%" & Me.Nome & "%%%" & Me.Descrizione & Res.CommonRes.ZNET_ID
                    Return out & vbNewLine
                Else
                    Return String.Empty
                End If
            End Get
        End Property

        'ATTENZIONE La proprietà i viene automagicamente incrementata.
        Public Function OPCINI(ByRef i As Integer) As String
            Dim s As String = ""
            If mIsOPC AndAlso mEnabled AndAlso mIsPublic Then
                ' The address is decimal padded to four digits here: 42 gives 0042.
                s = "Variable" & i & "=Z0HREG4" & Me.mNetworkAddress.ToString.PadLeft(4, "0"c) & vbNewLine
                s &= "NomeVar" & i & "=" & mNome & vbNewLine
                s &= "DataLength" & i & "=4" & vbNewLine
                s &= "Gruppo" & i & "=" & mGruppoOPC & vbNewLine
                s &= "DataType" & i & "=Bit" & vbNewLine
                s &= vbNewLine
                'INCREMENTO CONTATORE POSIZIONE NEL FILE ESTERNO!!!
                i += 1
            End If
            Return s
        End Function

    End Class

End Namespace
