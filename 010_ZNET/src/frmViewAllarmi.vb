' Shows the alarm view of a TWS object's DR in a grid with localized captions, and implements
' IChiusura so a host can query validity, read or set the modified flag, and trigger Salva. Load
' captions the form and columns, clears the flag, then binds the table. OK, Salva and Apply share
' the same steps, which clear the flag and disable Apply. Cancel does the same and then closes.
Imports ZNET.TestiNs
Public Class frmViewAllarmi
    Inherits System.Windows.Forms.Form
    Implements IChiusura

	''' <summary>
	''' The passed object must be set here, because Load reads its DR to fill the grid.
	''' </summary>
	Public Sub New(ByVal tws As TWS)
		MyBase.New()

		'Chiamata richiesta da Progettazione Windows Form.
		InitializeComponent()
		mPlcTWS = tws
		
	End Sub

	''' <summary>
	''' Exposed through Modificato and cleared on load, apply and cancel.
	''' </summary>
	Private lModificato As Boolean
  Private mPlcTWS As TWS
  ''' <summary>
  ''' Table returned by GetAlarmsView and used as the grid's data source.
  ''' </summary>
  Private mTable As ZNET.DataRec.ViewDS.AlarmsViewDataTable

  Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    lblNomeModulo.Text = TestiLoc.Common.AllarmiDR
    tpDR.Text = TestiLoc.Common.AllarmiDR
    With grd
      .Caption = tpDR.Text
      ' Each key must match a column name of the table that is bound later in Load.
      .Columns("ChannelName").Caption = TestiLoc.IntestazioniTabelle.Canale
      .Columns("Inverted").Caption = TestiLoc.IntestazioniTabelle.Inverted
      .Columns("LowLow").Caption = TestiLoc.IntestazioniTabelle.LowLow
      .Columns("Low").Caption = TestiLoc.IntestazioniTabelle.Low
      .Columns("High").Caption = TestiLoc.IntestazioniTabelle.High
      .Columns("HighHigh").Caption = TestiLoc.IntestazioniTabelle.HighHigh
      .Columns("OutputEnable").Caption = TestiLoc.IntestazioniTabelle.Output
      .Columns("OutputChannel").Caption = TestiLoc.IntestazioniTabelle.OutputChannel
      .Columns("OutputAlarmType").Caption = TestiLoc.IntestazioniTabelle.AlarmType
      .Columns("OutputRetain").Caption = TestiLoc.IntestazioniTabelle.Retain
      .Columns("OutputDelay").Caption = TestiLoc.IntestazioniTabelle.OutputDelay
    End With



    ' Starts unmodified, with Apply disabled until something sets the flag.
    lModificato = False
    btnApplica.Enabled = False

    mTable = mPlcTWS.DR.GetAlarmsView
    ' The empty data member binds the table itself rather than a child member.
    grd.SetDataBinding(mTable, String.Empty, True)
  End Sub

  Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
    lModificato = False
    btnApplica.Enabled = False
  End Sub
  Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
    ' Runs the Apply steps before closing.
    btnApplica_Click(Nothing, Nothing)
    Me.Close()
  End Sub
  Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
    lModificato = False
    btnApplica.Enabled = False
    Me.Close()
  End Sub
  ''' <summary>
  ''' Always true, so DatiOK reports valid data in every case.
  ''' </summary>
  Private Function OK() As Boolean

    Return True
  End Function

  Private Sub grd_AfterUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.AfterDelete, grd.AfterInsert, grd.AfterUpdate
  End Sub

  Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
    If e.KeyCode = Keys.F1 Then
      ' The selected tab page's Tag names the help topic, so it must not be Nothing or ToString
      ' throws.
      Config.HTMLHelp.VisualizzaTopic(tc.SelectedPage.Tag.ToString, Nothing)
    End If
  End Sub

  Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
    Config.HTMLHelp.VisualizzaTopic(tc.SelectedPage.Tag.ToString, Nothing)
  End Sub

#Region " IChiusura "
  Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
    Get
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

  ''' <summary>
  ''' The host's save request runs the same steps as the Apply button.
  ''' </summary>
  Public Sub Salva() Implements IChiusura.Salva
    btnApplica_Click(Nothing, Nothing)
  End Sub
#End Region

End Class
