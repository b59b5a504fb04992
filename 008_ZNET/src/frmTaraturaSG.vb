' Runs a wizard that acquires the tare and the full scale of a ZSG module in the background. The
' start page jumps to either sequence, and Next on each sequence's second page starts its
' acquisition on the shared async operation object. Progress events drive that sequence's bar.
' Completion moves to its third page, while cancellation, errors and failures return to the start
' page.
Imports Landador
Imports ZNET.Moduli

Public Class frmTaraturaSG
#Region "Variablili private del form"
  Private mTws As TWS
  Private mLog As McLog.Log
  Private mModulo As Moduli.Modulo
  ''' <summary>
  ''' WithEvents lets the handlers below receive Percent, Completed, Cancelled, Error and Failed
  ''' from the object that OpAsincrona returns.
  ''' </summary>
  Private WithEvents mAsync As AsyncOp
#End Region

#Region "Inizializzazioni"
  Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Me.Icon = Res.CommonRes.IconZNET
    mAsync = OpAsincrona()

    'Verifico quale acquisizione FS meccanizzata o manuale
    With CType(mModulo, ZSG)
      ' Without the mechanical full-scale DIP2 flag, the known-weight entry and the full-scale
      ' button are hidden, so only tare acquisition can be reached.
      If Not .DIP2(ZSG.eDIP2.FS_MECCANICO) Then
        Me.lblPesoNoto.Visible = False
        Me.txtPesoNoto.Visible = False
        Me.btnAcquisizioneFS.Visible = False
      End If
      ' The full-scale pages reuse the button caption on a single line.
      Me.wpFS1.HeaderCaption = Me.btnAcquisizioneFS.Text.Replace(vbCrLf, " ")
      Me.wpFS2.HeaderCaption = Me.wpFS1.HeaderCaption
      Me.wpFS3.HeaderCaption = Me.wpFS1.HeaderCaption

      'Imposto il peso noto iniziale al valore precedente
      Config.SetNumericUpDownValue(Me.txtPesoNoto, .PESO_NOTO_FL)
    End With
  End Sub

  Private Sub frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
    ' Setting a WithEvents field to Nothing detaches its handlers, so the shared object stops
    ' raising events into a closed form.
    mAsync = Nothing
  End Sub
#End Region
  Public Sub New(ByVal t As TWS, ByVal m As Moduli.Modulo, ByVal l As McLog.Log)
    ' chiamata richiesta da Progettazione Windows Form.
    InitializeComponent()

    ' aggiungere qualsiasi inizializzazione dopo la chiamata a InitializeComponent().
    mTws = t
    mLog = l
    mModulo = m
    ' The range 0 to Decimal.MaxValue accepts any non-negative weight.
    txtPesoNoto.Minimum = 0
    txtPesoNoto.Maximum = Decimal.MaxValue
  End Sub

#Region "Operazioni asincrone"
  <System.ComponentModel.Browsable(False), _
   System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), _
   System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property OpAsincrona() As AsyncOp
    Get
      ' In the designer it returns Nothing, so Config is never touched.
      If Not Me.DesignMode Then
        Return Config.OperazioniAsincrone
      Else
        Return Nothing
      End If
    End Get
  End Property

#End Region

#Region "Eventi del form"
  Private Sub btnAcquisizioneTara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAcquisizioneTara.Click
    Me.wiz.GotoPage(wpTara1)
  End Sub

  Private Sub btnAcquisizioneFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAcquisizioneFS.Click
    Me.wiz.GotoPage(wpFS1)
  End Sub

  Private Sub wiz_ClickCancel(ByVal sender As Object, ByVal e As System.EventArgs) Handles wiz.ClickCancel
    ' While an acquisition runs, Cancel aborts it, and the Cancelled handler returns to the start
    ' page; otherwise Cancel closes the form.
    If mAsync.IsRunning Then
      mAsync.Cancel()
    Else
      Close()
    End If
  End Sub

  Private Sub wiz_ClickFinish(ByVal sender As Object, ByVal e As System.EventArgs) Handles wiz.ClickFinish
    Me.wiz.GotoPage(wpIniziale)
  End Sub

  Private Sub wiz_ClickNext(ByVal sender As Object, ByVal e As Controlli.WizardPageEventArgs) Handles wiz.ClickNext
    If e.WizardPage Is Me.wpTara2 Then
      Me.pbTara.Value = 0
      mAsync.BeginZSG_AcqTara(mModulo)
    ElseIf e.WizardPage Is Me.wpFS2 Then
      Me.pbFS.Value = 0
      ' The known weight must be on the module before the full-scale acquisition starts.
      CType(mModulo, ZSG).PESO_NOTO_FL = CSng(Me.txtPesoNoto.Value)
      mAsync.BeginZSG_AcqFS(mModulo)
    End If
  End Sub

  Private Sub mAsync_Cancelled(ByVal sender As Object, ByVal e As System.EventArgs) Handles mAsync.Cancelled
    Me.wiz.GotoPage(wpIniziale)
  End Sub

  Private Sub mAsync_Completed(ByVal sender As Object, ByVal e As System.EventArgs) Handles mAsync.Completed
    ' OperazioneCorrente tells which sequence finished, so the matching result page opens.
    Select Case mAsync.OperazioneCorrente
      Case AsyncOp.Operazione.ZSG_AcqTara
        Me.wiz.GotoPage(wpTara3)
      Case AsyncOp.Operazione.ZSG_AcqFS
        Me.wiz.GotoPage(wpFS3)
    End Select
  End Sub

  Private Sub mAsync_Error(ByVal sender As Object, ByVal e As Background.MsgEventArgs) Handles mAsync.Error
    Me.wiz.GotoPage(wpIniziale)
  End Sub

  Private Sub mAsync_Failed(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs) Handles mAsync.Failed
    Me.wiz.GotoPage(wpIniziale)
  End Sub

  Private Sub mAsync_Percent(ByVal sender As Object, ByVal e As Background.PercentEventArgs) Handles mAsync.Percent
    ' Progress goes only to the bar of the running operation.
    Select Case mAsync.OperazioneCorrente
      Case AsyncOp.Operazione.ZSG_AcqTara
        Me.pbTara.Value = e.Percent
      Case AsyncOp.Operazione.ZSG_AcqFS
        Me.pbFS.Value = e.Percent
    End Select
  End Sub
#End Region

End Class
