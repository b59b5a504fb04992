' Lets the user edit the UdM table of the TWS object's DR.Tabelle in a grid and tracks whether
' edits are still pending. Each grid insert, update or delete sets the modified flag and enables
' Apply. Apply, OK and Salva accept the pending changes, while Cancel rejects them and closes the
' form. The IChiusura members expose the flag, the data check and the save action to code that
' holds the form through that interface.
Imports ZNET.TestiNs

Public Class frmUdM
    Inherits System.Windows.Forms.Form
    Implements IChiusura

#Region " Windows Form Designer generated code "

    Public Sub New(ByVal tws As TWS)
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        'Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent
        mPlcTWS = tws
    End Sub

#End Region

#Region " Variabili "
    Private lModificato As Boolean
    Private mPlcTWS As TWS
#End Region

#Region " Form load "
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblNomeModulo.Text = tpDR.Text
        With grd
            .Caption = tpDR.Text

            .Columns("Name").Caption = TestiLoc.IntestazioniTabelle.Nome
            .Columns("Description").Caption = TestiLoc.IntestazioniTabelle.Descrizione
        End With

        lModificato = False
        btnApplica.Enabled = False
        ' Bound after the flag is reset, so the grid starts with Apply disabled.
        grd.SetDataBinding(mPlcTWS.DR.Tabelle, "UdM", True)
    End Sub
#End Region

#Region " Bottoni "
    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        ' Marks every pending change in the table as accepted, so a later RejectChanges can no
        ' longer undo it.
        mPlcTWS.DR.Tabelle.UdM.AcceptChanges()
        lModificato = False
        btnApplica.Enabled = False
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Reuses the Apply handler, which ignores its sender and event arguments.
        btnApplica_Click(Nothing, Nothing)
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        lModificato = False
        btnApplica.Enabled = False
        ' Rolls back only the changes made since the last Apply.
        mPlcTWS.DR.Tabelle.UdM.RejectChanges()
        Me.Close()
    End Sub
#End Region

#Region " utility "
    Private Function OK() As Boolean
        ' Always true, so DatiOK never reports invalid data.
        Return True
    End Function

#End Region

#Region " Proprieta' IChiusura "
    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            Return OK()
        End Get
    End Property

    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Return lModificato
        End Get
        Set(ByVal Value As Boolean)
            lModificato = Value
        End Set
    End Property

    Public Sub Salva() Implements IChiusura.Salva
        btnApplica_Click(Nothing, Nothing)
    End Sub
#End Region

#Region " Eventi Grid "
    ''' <summary>
    ''' One handler serves insert, delete and update alike.
    ''' </summary>
    Private Sub grd_AfterUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.AfterInsert, grd.AfterDelete, grd.AfterUpdate
        lModificato = True
        btnApplica.Enabled = lModificato
    End Sub
#End Region

#Region " Gestione help in linea "
    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.F1 Then
            ' The help topic comes from the Tag of the selected tab page.
            Config.HTMLHelp.VisualizzaTopic(tc.SelectedPage.Tag.ToString, Nothing)
        End If
    End Sub
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(tc.SelectedPage.Tag.ToString, Nothing)
    End Sub
#End Region

End Class
