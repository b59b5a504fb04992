''' <summary>
''' Shows configuration contents held by modMain.PlcTWS in text boxes the user cannot type into. On
''' load it drops the two XML tabs, also drops the CNX, DCO, DLO and DRV tabs when PlcTWS.IsCodesys
''' is set, then fills the boxes. As an IChiusura it reports data as valid and unmodified, and Salva
''' does nothing.
''' </summary>
Public Class frmFileINI2
    Implements IChiusura

    Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOPC.KeyPress, txtCNX.KeyPress, txtDCO.KeyPress, txtDRV.KeyPress, txtDLO.KeyPress, txtOPCXml.KeyPress, txtOPCio.KeyPress, txtVariabiliXML.KeyPress
        ' Marking every keystroke handled stops keyboard edits in all listed boxes.
        e.Handled = True
    End Sub

    Private Sub updateFile()
        With modMain.PlcTWS
            txtOPC.Text = .OPCINI
            txtOPCio.Text = .OPC_IO_INI.Contents
            txtCNX.Text = .cnx
            txtDCO.Text = .dco
            txtDLO.Text = .dlo
            txtDRV.Text = .drv
        End With
    End Sub

    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            Return True
        End Get
    End Property
    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    Public Sub Salva() Implements IChiusura.Salva
    End Sub

    Private Sub frm_load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With tc.TabPages
            .Remove(Me.tpOPCXml)
            .Remove(Me.tpVariabiliXML)

            If PlcTWS.IsCodesys Then
                ' Removing tabs leaves their text boxes in place, so updateFile still fills them.
                .Remove(Me.tpCNX)
                .Remove(Me.tpDCO)
                .Remove(Me.tpDLO)
                .Remove(Me.tpDRV)
            End If
        End With

        updateFile()
    End Sub

End Class
