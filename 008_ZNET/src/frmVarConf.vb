' Edits the flash-memory and IEC 870 settings of the TWS object given to the constructor. On load
' the control limits and combo lists are filled, the stored values are copied into the controls
' through IEC2Frm, and the dirty flag is cleared. Any control change sets the flag and enables
' Apply. Apply (also used by OK and Salva) writes the controls back into the same object through
' Frm2IEC, while Annulla closes without copying anything. The IChiusura members let calling code
' ask whether the data is valid or changed and ask for it to be saved.
Option Explicit On
Public Class frmVarConf
    Implements IChiusura

#Region " Windows Form Designer generated code "

    Public Sub New(ByVal t As TWS)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Only this reference is kept, so applied edits go straight into the caller's TWS object
        ' and cancelled ones never reach it.
        mPlcTWS = t

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region
    ''' <summary>
    ''' Dirty flag, set by modifica and cleared after load, apply or cancel; exposed as Modificato.
    ''' </summary>
    Private lModificato As Boolean

    Dim mPlcTWS As TWS

#Region " Eventi della form "

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Config.Costante.TWS
            ' Limits are set before the stored values are loaded below, so they already hold when
            ' those values arrive.
            txtUpdateFlash.Minimum = .TimeUpdateFlash.Min
            txtUpdateFlash.Maximum = .TimeUpdateFlash.Max

            txtNumeroWord.Minimum = .NumVarFlash.Min
            txtNumeroWord.Maximum = .NumVarFlash.Max
        End With

        With cmbAddressFieldLinkSize.Items
            .AddRange(New Object() {"1", "2", "U"})
        End With

        With cmbInformationObjectAddressSize.Items
            .AddRange(New Object() {"1", "2", "3", "U"})
        End With

        With cmbPort.Items
            ' Items sit in numeric order, so an item's index equals the port number; IEC2Frm and
            ' Frm2IEC rely on this.
            .AddRange(New Object() {"0", "1", "2", "3"})
        End With

        With cmbCommonAddressASDUSize.Items
            .AddRange(New Object() {"1", "2"})
        End With

        Landador.Extensions.SetValue(txtNumeroWord, mPlcTWS.MemoriaFlash.NumVarFlash)
        Landador.Extensions.SetValue(txtUpdateFlash, mPlcTWS.MemoriaFlash.TimeUpdateFlash)

        ' Configurazione IEC870
        IEC2Frm()

        ' Loading the controls raises their change events and runs modifica, so the flag and the
        ' Apply button are reset only after loading.
        lModificato = False

        btnApplica.Enabled = False
    End Sub

    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        mPlcTWS.MemoriaFlash.NumVarFlash = txtNumeroWord.Value
        mPlcTWS.MemoriaFlash.TimeUpdateFlash = txtUpdateFlash.Value

        Frm2IEC()

        lModificato = False
        btnApplica.Enabled = False
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The handler ignores its arguments, so passing Nothing is enough to reuse it.
        btnApplica_Click(Nothing, Nothing)
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        lModificato = False
        btnApplica.Enabled = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True unconditionally, so any change enables Apply and OK, and DatiOK is always True.
    ''' </summary>
    Private Function OK() As Boolean

        Return True
    End Function

    Private Sub modifica(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumeroWord.ValueChanged, txtUpdateFlash.ValueChanged, txtOriginatorAddress.ValueChanged, txtAddressFieldLink.ValueChanged, txtScanTime.ValueChanged, txtCommonAddressASDU.ValueChanged, cmbPort.SelectedIndexChanged, cmbAddressFieldLinkSize.SelectedIndexChanged, cmbCommonAddressASDUSize.SelectedIndexChanged, cmbInformationObjectAddressSize.SelectedIndexChanged, chkEnable101.CheckedChanged, chkEnable104.CheckedChanged
        lModificato = True
        btnApplica.Enabled = OK()
        btnOK.Enabled = btnApplica.Enabled
    End Sub

    ''' <summary>
    ''' This handler and the next keep the two protocol boxes mutually exclusive, so at most one
    ''' protocol is enabled.
    ''' </summary>
    Private Sub chkEnable101_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEnable101.CheckedChanged
        If chkEnable101.Checked Then
            chkEnable104.Checked = False
        End If
    End Sub

    Private Sub chkEnable104_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEnable104.CheckedChanged
        If chkEnable104.Checked Then
            chkEnable101.Checked = False
        End If
    End Sub

    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F1 Then
            ' The help topic comes from the Tag of the selected tab page.
            Config.HTMLHelp.VisualizzaTopic(tc.SelectedPage.Tag.ToString, Nothing)
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(tc.SelectedPage.Tag.ToString, Nothing)
    End Sub

#End Region

#Region "Implementazione di IChiusura"

    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            DatiOK = OK()
        End Get
    End Property

    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Modificato = lModificato
        End Get
        Set(ByVal Value As Boolean)
            lModificato = Value
        End Set
    End Property

    Public Sub Salva() Implements IChiusura.Salva
        btnApplica_Click(Nothing, Nothing)
    End Sub


#End Region

    Private Sub btnRicalcolaNA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRicalcolaNA.Click
        mPlcTWS.RicalcolaNA()
    End Sub

    Private Sub IEC2Frm()
        With mPlcTWS.IEC870
            Select Case .Enable
                Case IEC870.ProtocolEnable.SerialLine
                    chkEnable101.Checked = True
                    chkEnable104.Checked = False
                Case IEC870.ProtocolEnable.TcpIP
                    chkEnable101.Checked = False
                    chkEnable104.Checked = True
                Case IEC870.ProtocolEnable.None
                    chkEnable101.Checked = False
                    chkEnable104.Checked = False
            End Select

            cmbAddressFieldLinkSize.SelectedItem = .AddressFieldLinkSize
            cmbInformationObjectAddressSize.SelectedItem = .InformationObjectAddressSize

            Landador.Extensions.SetValue(txtAddressFieldLink, .AddressFieldLink)
            ' Index 0..3 maps to items "0".."3"; a stored port outside -1..3 makes the
            ' SelectedIndex setter throw ArgumentOutOfRangeException.
            cmbPort.SelectedIndex = .Port
            Landador.Extensions.SetValue(txtOriginatorAddress, .OriginatorAddress)
            Landador.Extensions.SetValue(txtScanTime, .ScanTime)
            ' The items are strings and SelectedItem matches by equality, so the integer is
            ' converted first; for example 2 selects "2".
            cmbCommonAddressASDUSize.SelectedItem = .CommonAddressASDUSize.ToString
            Landador.Extensions.SetValue(txtCommonAddressASDU, .CommonAddressASDU)
        End With
    End Sub

    Private Sub Frm2IEC()
        With mPlcTWS.IEC870
            ' Checked boxes map to SerialLine, TcpIP or None; if neither is checked the protocol
            ' is stored as None.
            If chkEnable101.Checked Then
                .Enable = IEC870.ProtocolEnable.SerialLine
            ElseIf chkEnable104.Checked Then
                .Enable = IEC870.ProtocolEnable.TcpIP
            Else
                .Enable = IEC870.ProtocolEnable.None
            End If

            ' Needs a selected item, which IEC2Frm provides when the stored value matches a list
            ' entry; with no selection ToString fails on Nothing.
            .AddressFieldLinkSize = cmbAddressFieldLinkSize.SelectedItem.ToString
            .InformationObjectAddressSize = cmbInformationObjectAddressSize.SelectedItem.ToString

            .AddressFieldLink = Decimal.ToInt32(txtAddressFieldLink.Value)
            .Port = cmbPort.SelectedIndex
            ' Decimal.ToByte throws OverflowException for values outside 0..255.
            .OriginatorAddress = Decimal.ToByte(txtOriginatorAddress.Value)
            .ScanTime = Decimal.ToInt32(txtScanTime.Value)
            ' The selected string is converted back to an integer, for example "1" becomes 1,
            ' matching the ToString used when loading.
            .CommonAddressASDUSize = CType(cmbCommonAddressASDUSize.SelectedItem, Integer)
            .CommonAddressASDU = Decimal.ToInt32(txtCommonAddressASDU.Value)
        End With
    End Sub
End Class
