' Form for viewing and changing a network adapter's IP configuration and the Internet Explorer
' proxy, and for checking that the PC can reach the TWS PLC. On load it fills the adapter list
' through NetSh. Each adapter selection re-reads the DHCP state and the static addresses. Every
' address-changing button calls NetSh and then re-runs the selection handler to refresh the lists.
' mProxy is shared state: leggiProxy loads it from the registry into the checkboxes, and
' impostaProxy writes the checkboxes back. The verify and make-compatible buttons compare the PLC
' address's network part, the text before the last dot, with the adapter's addresses.
Imports ZNET.TestiNs
Imports Landador.Extensions

Namespace Finestre
Public Class frmConfigurazioneRete

    ''' <summary>
    ''' Proxy settings are changed only by leggiProxy and impostaProxy, so the verify and
    ''' make-compatible buttons see the last read or saved state, not unsaved checkbox edits.
    ''' </summary>
    Private mProxy As New Landador.Network.IEProxy
    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' The help topic key is the form's Tag, so Tag must be set before F1 or Help is used, or
        ' ToString on Nothing throws.
        If e.KeyCode = Keys.F1 Then ZNET.Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ZNET.Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
    End Sub    

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.Icon = Res.CommonRes.IconZNET
        lblIndirizzoTWS.Text = PlcTWS.IndirizzoTCP
        calcolaIndirizzo()
        ' The form is shown before impostazioniAttuali so the window is already visible while the
        ' slow adapter queries run under the wait cursor.
        Me.Show()
        impostazioniAttuali()
    End Sub

    Private Sub calcolaIndirizzo()
        With PlcTWS
            Dim pos As Integer = .IndirizzoTCP.LastIndexOf("."c)
            If .IndirizzoTCP.EndsWith("254") Then
                txtIndirizzo.Text = .IndirizzoTCP.Substring(0, (pos + 1)) & "253"
            Else
                txtIndirizzo.Text = .IndirizzoTCP.Substring(0, (pos + 1)) & "254"
            End If
        End With
    End Sub    

    Private Sub btnChiudi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

#Region "   Configurazione rete"
    '*****************************************************************
    ' Configurazione rete
    '*****************************************************************

    Private Sub impostazioniAttuali()
        Me.Cursor = Cursors.WaitCursor
        ' Lets the wait cursor repaint before the blocking netsh calls.
        Application.DoEvents()

        ' A result of Nothing means no adapters were found; the placeholder text is then shown
        ' instead.
        Dim vSchede As String() = Landador.Network.NetSh.GetInterface()
        If vSchede IsNot Nothing Then
            lbSchede.Items.Clear()
            lbSchede.Items.AddRange(vSchede)
            ' Selecting the first adapter raises lbSchede_SelectedIndexChanged, which loads its
            ' DHCP state and addresses.
            lbSchede.SelectedIndex = 0
        Else
            lbSchede.Items.Add(TestiLoc.frmMain.CnfRete_NoSchede)
        End If
        ' impostazioni proxy
        leggiProxy()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Also called directly with Nothing arguments after every address change, to rebuild the lists
    ''' from the adapter's actual state. A DHCP adapter can only be switched to static. A static
    ''' adapter can be switched to DHCP or given extra addresses. Delete stays off until a row is
    ''' selected.
    ''' </summary>
    Private Sub lbSchede_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbSchede.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        lbIndirizzo.Items.Clear()
        lbSubnet.Items.Clear()

        ' Relies on an adapter being selected. The placeholder entry is detected here so no netsh
        ' query runs for it.
        Dim nomeScheda As String = lbSchede.SelectedItem.ToString
        If nomeScheda <> TestiLoc.frmMain.CnfRete_NoSchede Then
            Application.DoEvents()
            Dim isDhcp As Boolean = Landador.Network.NetSh.IsDHCP(nomeScheda)
            btnSetStatic.Enabled = isDhcp
            btnSetDHCP.Enabled = Not isDhcp
            btnAddStatic.Enabled = Not isDhcp
            btnDeleteAddress.Enabled = False
            lbIndirizzo.Enabled = Not isDhcp
            lbSubnet.Enabled = Not isDhcp
            If isDhcp Then
                lblDHCP.Text = TestiLoc.frmMain.CnfRete_IndirizzoAutomatico
            Else
                lblDHCP.Text = TestiLoc.frmMain.CnfRete_IndirizzoStatico

                ' Addresses and masks are added in the same order, so a given index refers to the
                ' same pair in both lists.
                Dim lista As List(Of Landador.Network.AddressSubnet) = Landador.Network.NetSh.IPAdresses(nomeScheda)
                For index = 0 To lista.Count - 1
                    Dim addressSubnet As Landador.Network.AddressSubnet = lista(index)
                    lbIndirizzo.Items.Add(addressSubnet.Address)
                    lbSubnet.Items.Add(addressSubnet.SubnetMask)
                Next
            End If
        End If

        ' Re-reads the proxy on every refresh, which overwrites any unsaved checkbox changes.
        leggiProxy()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub lbIndirizzo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbIndirizzo.SelectedIndexChanged
        ' Keeps the two lists on the same row. Setting an index to its current value raises no
        ' further change, so the pair does not loop.
        lbSubnet.SelectedIndex = lbIndirizzo.SelectedIndex
        ' Delete is allowed only while more than one address exists, so the last static address
        ' cannot be removed.
        btnDeleteAddress.Enabled = (lbSubnet.Items.Count > 1)
    End Sub

    Private Sub lbSubnet_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbSubnet.SelectedIndexChanged
        lbIndirizzo.SelectedIndex = lbSubnet.SelectedIndex
        btnDeleteAddress.Enabled = (lbSubnet.Items.Count > 1)
    End Sub

    Private Sub btnDeleteAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAddress.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The pair to delete is rebuilt from the selected rows of both lists, which the
            ' handlers above keep aligned.
            Dim addressSubnet As New Landador.Network.AddressSubnet
            addressSubnet.Address = CStr(lbIndirizzo.SelectedItem)
            addressSubnet.SubnetMask = CStr(lbSubnet.SelectedItem)
            Landador.Network.NetSh.DeleteAddress(CStr(lbSchede.SelectedItem), addressSubnet)
        Catch i_err As Exception
            MessageBox.Show(i_err.Message, Res.CommonRes.ZNET_Name, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
            ' Refreshes in Finally, so the lists show the real adapter state whether or not the
            ' netsh call failed.
            lbSchede_SelectedIndexChanged(Nothing, Nothing)
        End Try
    End Sub

    Private Sub btnAddStatic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddStatic.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim addressSubnet As New Landador.Network.AddressSubnet
            ' Takes the address and mask from the text boxes, which hold calcolaIndirizzo's
            ' proposal unless the user edits them.
            addressSubnet.Address = txtIndirizzo.Text
            addressSubnet.SubnetMask = txtSubnet.Text
            Landador.Network.NetSh.AddAddressStatic(CStr(lbSchede.SelectedItem), addressSubnet)
        Catch i_err As Exception
            MessageBox.Show(i_err.Message, Res.CommonRes.ZNET_Name, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
            lbSchede_SelectedIndexChanged(Nothing, Nothing)
        End Try
    End Sub

    Private Sub btnSetStatic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetStatic.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim addressSubnet As New Landador.Network.AddressSubnet
            addressSubnet.Address = txtIndirizzo.Text
            addressSubnet.SubnetMask = txtSubnet.Text
            ' Uses the same text-box values as the add button; the lists are refreshed afterwards,
            ' so the enabled buttons switch to the static set.
            Landador.Network.NetSh.SetAddressStatic(CStr(lbSchede.SelectedItem), addressSubnet)
        Catch i_err As Exception
            MessageBox.Show(i_err.Message, Res.CommonRes.ZNET_Name, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
            lbSchede_SelectedIndexChanged(Nothing, Nothing)
        End Try
    End Sub

    Private Sub btnSetDHCP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetDHCP.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Landador.Network.NetSh.SetAddressDHCP(CStr(lbSchede.SelectedItem))
        Catch i_err As Exception
            MessageBox.Show(i_err.Message, Res.CommonRes.ZNET_Name, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
            lbSchede_SelectedIndexChanged(Nothing, Nothing)
        End Try
    End Sub

    Private Sub leggiProxy()
        ' Loads the stored settings into mProxy and mirrors them on the checkboxes. Setting
        ' chkAbilitaProxy also updates chkIgnoraProxy's enabled state through its CheckedChanged
        ' handler.
        mProxy.LeggiRegistry()
        chkAbilitaProxy.Checked = mProxy.Enable
        chkIgnoraProxy.Checked = mProxy.IgnoraIndirizziLocali
    End Sub

    Private Sub impostaProxy()
        mProxy.Enable = chkAbilitaProxy.Checked
        mProxy.IgnoraIndirizziLocali = chkIgnoraProxy.Checked
        ' Checkbox values reach the registry only here, through the save button or
        ' btnRendiCompatibile.
        mProxy.ScriviRegistry()
    End Sub

    Private Sub btnSetIEProxySettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetIEProxySettings.Click
        impostaProxy()
    End Sub

    Private Sub chkAbilitaProxy_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAbilitaProxy.CheckedChanged
        ' Ignoring local addresses only matters when a proxy is enabled.
        chkIgnoraProxy.Enabled = chkAbilitaProxy.Checked
    End Sub    

#End Region

#Region "   Rete"
    Private Sub btnSalva_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSalva.Click
        Dim sfdLista As New SaveFileDialog

        sfdLista.CheckPathExists = True
        sfdLista.ValidateNames = True
        sfdLista.OverwritePrompt = True
        sfdLista.Title = TestiLoc.frmMain.CnfRete_SalvaConfig
        ' Both dialogs start in the folder given by PlcTWS.FileProgetto and share the CnfRete
        ' filter.
        sfdLista.InitialDirectory = PlcTWS.FileProgetto
        sfdLista.FileName = ""
        sfdLista.Filter = TestiLoc.frmMain.CnfRete_Filter
        sfdLista.DefaultExt = "CnfRete"
        sfdLista.FilterIndex = 1
        sfdLista.AddExtension = True
        If sfdLista.ShowDialog = DialogResult.OK Then
            Try
                If IO.File.Exists(sfdLista.FileName) Then
                    IO.File.Delete(sfdLista.FileName)
                End If
                Me.Cursor = Cursors.WaitCursor
                Application.DoEvents()
                Using sw As IO.StreamWriter = IO.File.CreateText(sfdLista.FileName)
                    ' The file holds exactly the text that SaveInterface returns, which the
                    ' restore button passes back unchanged to RestoreInterface.
                    sw.Write(Landador.Network.NetSh.SaveInterface())
                End Using
            Catch i_err As Exception
                MessageBox.Show(i_err.Message, Res.CommonRes.ZNET_Name, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub btnRipristina_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRipristina.Click
        Dim ofdLista As New OpenFileDialog

        ofdLista.CheckPathExists = True
        ofdLista.CheckFileExists = True
        ofdLista.Title = TestiLoc.frmMain.CnfRete_RipristinaConfig
        ofdLista.InitialDirectory = PlcTWS.FileProgetto
        ofdLista.FileName = ""
        ofdLista.Filter = TestiLoc.frmMain.CnfRete_Filter
        ofdLista.DefaultExt = "CnfRete"
        ofdLista.FilterIndex = 1
        ofdLista.AddExtension = True
        If ofdLista.ShowDialog = DialogResult.OK Then
            Try
                Me.Cursor = Cursors.WaitCursor
                Application.DoEvents()
                Using sr As IO.StreamReader = IO.File.OpenText(ofdLista.FileName)
                    Landador.Network.NetSh.RestoreInterface(sr.ReadToEnd)
                End Using
                ' After a restore, reloads adapters, addresses and proxy so the form matches the
                ' new configuration.
                impostazioniAttuali()
            Catch i_err As Exception
                MessageBox.Show(i_err.Message, Res.CommonRes.ZNET_Name, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub btnVerifica_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVerifica.Click
        Dim Msg As String = "Proxy Internet Explorer: "
        ' The proxy passes if it is disabled or bypasses local addresses, because either way
        ' traffic to the PLC does not go through the proxy.
        If (Not mProxy.Enable) OrElse (mProxy.Enable AndAlso mProxy.IgnoraIndirizziLocali) Then
            Msg &= "OK"
        Else
            Msg &= TestiLoc.frmMain.CnfRete_VerificaProxy
        End If
        Msg &= vbNewLine & vbNewLine

        Msg &= TestiLoc.frmMain.CnfRete_SchedaDiRete & " '" & CStr(lbSchede.SelectedItem) & "': "
        ' btnSetStatic is enabled only for DHCP adapters, so this branch reports a dynamic address
        ' as a problem.
        If btnSetStatic.Enabled Then
            Msg &= TestiLoc.frmMain.CnfRete_VerificaScheda
        Else
            Dim pos As Integer = PlcTWS.IndirizzoTCP.LastIndexOf("."c)
            Dim StrTmp As String = PlcTWS.IndirizzoTCP.Substring(0, pos)
            Dim Item As String
            Dim Trovato As Boolean
            For index = 0 To lbIndirizzo.Items.Count - 1
                Item = lbIndirizzo.Items(index).ToString
                pos = Item.LastIndexOf("."c)
                ' A plain string comparison of everything before the last dot, so the subnet mask
                ' in lbSubnet is not taken into account.
                If Item.Substring(0, pos) = StrTmp Then
                    Trovato = True
                    Exit For
                End If
            Next
            If Trovato Then
                Msg &= "OK"
            Else
                ' FormatWith inserts "TWS" into the localized message.
                Msg &= TestiLoc.frmMain.CnfRete_VerificaIndirizzoStatico.FormatWith("TWS")
            End If
        End If
        MessageBox.Show(Msg, Res.CommonRes.ZNET_Name, MessageBoxButtons.OK)
    End Sub

    Private Sub btnRendiCompatibile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRendiCompatibile.Click
        ' Only a proxy that is on and does not bypass local addresses is changed: the bypass is
        ' forced on and saved to the registry.
        If mProxy.Enable And Not mProxy.IgnoraIndirizziLocali Then
            chkAbilitaProxy.Checked = mProxy.Enable
            chkIgnoraProxy.Checked = True
            impostaProxy()
        End If
        ' A DHCP adapter is switched to static with the current text-box values. PerformClick runs
        ' that handler synchronously, including its refresh. txtSubnet is not set on this path.
        If btnSetStatic.Enabled Then
            'configuro staticamente
            btnSetStatic.PerformClick()
        Else
            Dim pos As Integer = PlcTWS.IndirizzoTCP.LastIndexOf("."c)
            Dim StrTmp As String = PlcTWS.IndirizzoTCP.Substring(0, pos)
            Dim Item As String
            Dim Trovato As Boolean
            For index = 0 To lbIndirizzo.Items.Count - 1
                Item = lbIndirizzo.Items(index).ToString
                pos = Item.LastIndexOf("."c)
                If Item.Substring(0, pos) = StrTmp Then
                    Trovato = True
                    Exit For
                End If
            Next
            ' If no existing address is on the PLC's network, keep a valid typed address on that
            ' network; otherwise recompute one with calcolaIndirizzo.
            If Not Trovato Then
                If txtIndirizzo.IsValid Then
                    Dim c As String = txtIndirizzo.Text
                    pos = c.LastIndexOf("."c)
                    If c.Substring(0, pos) <> StrTmp Then calcolaIndirizzo()
                Else
                    calcolaIndirizzo()
                End If
                ' A /24 mask matches the three-octet prefix used by the checks above.
                txtSubnet.Text = "255.255.255.0"
                Application.DoEvents()
                ' btnAddStatic is enabled on this path because the adapter is static, so
                ' PerformClick adds the address and refreshes the lists.
                btnAddStatic.PerformClick()
            End If
        End If
    End Sub
    
#End Region
End Class
End Namespace
