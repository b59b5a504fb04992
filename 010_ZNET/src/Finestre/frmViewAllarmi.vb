' Shows the alarm configuration for a TWS's DR in a grid and lets the user apply, confirm or
' cancel, reporting its state through IChiusura. Load sets localized captions and binds the grid
' to the table returned by GetAlarmsView. Apply, OK and Cancel reset the modified flag and disable
' Apply, and OK and Cancel then dispose the form. F1 and the help button open the topic stored in
' the selected tab's Tag.
Imports C1.Win.C1TrueDBGrid
Imports ZNET.Config
Imports ZNET.DataRec

Namespace Finestre
Public Class frmViewAllarmi
    Implements IChiusura
#Region "variabili private"
    ''' <summary>
    ''' Pending-changes flag behind Modificato. Load, Apply and Cancel reset it to False, and
    ''' callers can set it through the property.
    ''' </summary>
    Private lModificato As Boolean
    Private mPlcTWS As TWS
    ''' <summary>
    ''' Table from GetAlarmsView that the grid is bound to.
    ''' </summary>
    Private mTable As ViewDS.AlarmsViewDataTable
#End Region

#Region "metodi public"

    Public Sub New(ByVal tws As TWS)

        ' La chiamata è richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Inserire il codice di inizializzazione dopo la chiamata a InitializeComponent
        Me.mPlcTWS = tws
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lblNomeModulo.Text = TestiNs.TestiLoc.Common.AllarmiDR
        tpDR.Text = TestiNs.TestiLoc.Common.AllarmiDR

        With grd
            .Caption = tpDR.Text
            .Columns("ChannelName").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Canale
            .Columns("Inverted").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Inverted
            .Columns("LowLow").Caption = TestiNs.TestiLoc.IntestazioniTabelle.LowLow
            .Columns("Low").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Low
            .Columns("High").Caption = TestiNs.TestiLoc.IntestazioniTabelle.High
            .Columns("HighHigh").Caption = TestiNs.TestiLoc.IntestazioniTabelle.HighHigh
            .Columns("OutputEnable").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Output
            .Columns("OutputChannel").Caption = TestiNs.TestiLoc.IntestazioniTabelle.OutputChannel
            .Columns("OutputAlarmType").Caption = TestiNs.TestiLoc.IntestazioniTabelle.AlarmType
            .Columns("OutputRetain").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Retain
            .Columns("OutputDelay").Caption = TestiNs.TestiLoc.IntestazioniTabelle.OutputDelay
        End With

        lModificato = False
        Me.btnApplica.Enabled = False

        Me.mTable = Me.mPlcTWS.DR.GetAlarmsView

        ' The final True keeps the grid's existing columns, so the captions set above stay in
        ' place after binding.
        Me.grd.SetDataBinding(Me.mTable, String.Empty, True)
    End Sub

    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        lModificato = False
        btnApplica.Enabled = False
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' OK runs the Apply handler first, so its flag reset happens before the form is disposed.
        btnApplica.PerformClick()
        Me.Dispose()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        lModificato = False
        btnApplica.Enabled = False
        Me.Dispose()
    End Sub

    Private Function OK() As Boolean
        OK = True
    End Function

#End Region

#Region "Eventi"

    Private Sub grd_AfterUpdate(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles grd.AfterDelete, grd.AfterInsert, grd.AfterUpdate
    End Sub

#End Region

    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F1 Then
            ' The help topic is the selected tab's Tag, so a tab whose Tag is Nothing raises a
            ' NullReferenceException here.
            HTMLHelp.VisualizzaTopic(tc.SelectedTab.Tag.ToString, Nothing)
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        HTMLHelp.VisualizzaTopic(tc.SelectedTab.Tag.ToString, Nothing)
    End Sub

    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            ' Always True, since OK returns nothing else.
            Return OK()
        End Get
    End Property
    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Return Me.lModificato
        End Get
        Set(ByVal Value As Boolean)
            Me.lModificato = Value
        End Set
    End Property


    Public Sub Salva() Implements IChiusura.Salva
        ' Reuses the Apply handler, which ignores its sender and arguments, so passing Nothing is
        ' harmless.
        btnApplica_Click(Nothing, Nothing)
    End Sub
End Class
End Namespace
