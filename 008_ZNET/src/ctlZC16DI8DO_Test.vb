Imports ZNET.Moduli
Imports Landador.Utils

Public Class ctlZC16DI8DO_Test
   Implements IctlModuloTest
   Private mTws As TWS
   Private mLog As Landador.McLog.Log
   Private mModulo As Modulo
   Private mUsciteModificate As Boolean = False
   ''' <summary>Lista di tutti i led degli ingressi</summary>
   Private mInput As List(Of Led)
   ''' <summary>Lista di tutti i Label dei contatori</summary>
   Private mLblCont As List(Of Label)
   ''' <summary>Lista di tutti i Label del Totale dei contatori</summary>
   Private mLblTot As List(Of Label)
   ''' <summary>Lista di tutti gli Overflows</summary>
   Private mOverflow As List(Of Led)
   ''' <summary>Lista di tutti le labels delle uscite</summary>
   Private mLblCH As List(Of Label)
   ''' <summary>Lista di tutti i pulsanti delle uscite</summary>
   Private mUscite As List(Of CheckBoxONOFF)


   Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
      MyBase.New()
      InitializeComponent()
      mTws = t
      mLog = l
      '*** Parte specifica del modulo
      mModulo = m

      'Recupero dei riferimenti ai controlli dello stesso tipo in una lista
      mInput = ControlUtils.GetControlList(Of Led)(gbIngressi, Led0)
      ' These lists are parallel and indexed by channel. The counter loop indexes mLblTot and
      ' mOverflow by the mLblCont count, so they need at least as many entries.
      mLblCont = ControlUtils.GetControlList(Of Label)(gbContatori, lblCont0)
      mLblTot = ControlUtils.GetControlList(Of Label)(gbContatori, lblTot0)
      mOverflow = ControlUtils.GetControlList(Of Led)(gbContatori, Overflow0)

      ' The output loop indexes mUscite by the mLblCH count.
      mLblCH = ControlUtils.GetControlList(Of Label)(gbSafetyValues, lblUscita0)
      mUscite = ControlUtils.GetControlList(Of CheckBoxONOFF)(gbSafetyValues, chkSafety0)

      'Configurazione dei controlli: Input
      Dim testo As String = mInput(0).Testo
      For i As Integer = 0 To mInput.Count - 1
         ' The base text gets a 1-based channel number: index 0 shows the text followed by 1,
         ' index 15 by 16.
         mInput(i).Testo = testo & (i + 1)
      Next

      'Configurazione dei controlli: Counters
      testo = mLblCont(0).Text
      For i As Integer = 0 To mLblCont.Count - 1
         mLblCont(i).Text = testo & (i + 1)
      Next

      'Configurazione e mapping degli eventi dei controlli: Uscite
      testo = lblUscita0.Text
      For i As Integer = 0 To mLblCH.Count - 1
         mLblCH(i).Text = testo & (i + 1)
         AddHandler mUscite(i).CheckedChanged, AddressOf uscite_modificate
      Next


      '*** Fine
   End Sub


#Region " Test del modulo fisico "
   <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
   <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
   <System.ComponentModel.Browsable(False)> _
   Public ReadOnly Property OpAsincrona() As AsyncOp Implements IctlModuloTest.OpAsincrona
      Get
         ' In the designer there is no runtime configuration, so Nothing is returned.
         If Me.DesignMode Then Return Nothing
         Return Config.OperazioniAsincrone
      End Get
   End Property


   ''' <summary>
   ''' Test del modulo fisico: Aggiornamento dei dati
   ''' </summary>
   Private Sub scriviUscite()
      Try
         ' The module must be a ZC16DI8DO, or this conversion throws and the error is only logged.
         Dim ZC As ZC16DI8DO = mModulo
         For i As Integer = 0 To mUscite.Count - 1
            ZC.Output(i) = mUscite(i).Checked
         Next
         ' The completion of this write raises Completed, so OA_Completed keeps the refresh chain
         ' going.
         Me.OpAsincrona.BeginScriviUsciteModulo2(mModulo, mModulo)
      Catch ex As Exception
         mLog.WriteError(ex.Message)
      End Try
   End Sub
   ''' <summary>
   ''' Aggiorna tutti i dati del controllo.
   ''' Non si impegna a richiederli.
   ''' </summary>
   ''' <param name="m"></param>
   ''' <remarks></remarks>
   Private Sub aggiornaDati(ByVal m As Modulo)
      Dim ZC As ZC16DI8DO = m

      'Ingressi
      For i As Integer = 0 To mInput.Count - 1
         If ZC.Input(i) Then
            mInput(i).Colore = Color.Lime
         Else
            mInput(i).ColoreRosso = False
         End If
      Next
      'Contatori
      For i As Integer = 0 To mLblCont.Count - 1
         mLblTot(i).Text = ZC.Counter(i).ToString
         mOverflow(i).ColoreRosso = ZC.Overflow(i)
      Next
      'Uscite
      If Not mUsciteModificate Then
         For i As Integer = 0 To mUscite.Count - 1
            mUscite(i).Checked = ZC.Output(i)
         Next
         ' Assigning Checked in the loop above can raise CheckedChanged and set the flag through
         ' uscite_modificate. This reset stops those echoes from being taken as operator edits and
         ' written back on the next cycle.
         mUsciteModificate = False
      End If
   End Sub
   Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAggiorna.CheckedChanged
      ' The counter commands use the same asynchronous operation as the refresh chain, so they are
      ' only allowed while refresh is off.
      btnAzzeraContatori.Enabled = Not chkAggiorna.Checked
      btnCaricaContatori.Enabled = Not chkAggiorna.Checked
      btnResetOverflow.Enabled = Not chkAggiorna.Checked

      ps.AutoIncrement = chkAggiorna.Checked
      ps.Visible = chkAggiorna.Checked
      If chkAggiorna.Checked Then
         chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
         'L'aggiornamento dei dati viene fatto per sapere su che task si sta lavorando
         'Nell'handler della fine dell'operazione asincrona lo faccio ripartire
         AddHandler Me.OpAsincrona.Completed, AddressOf OA_Completed
         'Facendo richiesta di aggiornamento dei dati per il RC riprende la catena
         'degli aggiornamenti...la fine dell'eventuale RC la intercetto nell'handler
         'qui sotto
         Dim nm As Modulo = mModulo.GetNewModulo
         Me.OpAsincrona.BeginAggiornaDatiModulo2(mModulo, nm)
      Else
         ' This stays disabled until the pending operation completes and OA_Completed re-enables
         ' it and removes the handler. Restarting earlier would add a second handler.
         chkAggiorna.Enabled = False
         chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
         Me.OpAsincrona.Cancel()
      End If
   End Sub
   ''' <summary>
   ''' Intercetto la fine di un'operazione asincrona: se sto ancora facendo richieste di
   ''' aggiornamento dei dati... continuo
   ''' </summary>
   ''' <param name="sender"></param>
   ''' <param name="e"></param>
   Private Sub OA_Completed(ByVal sender As Object, ByVal e As System.EventArgs)
      ' ModuloResult can be Nothing, for example after a cancel. The display then keeps its
      ' previous values.
      If Me.OpAsincrona.ModuloResult IsNot Nothing Then
         'Salvo lo stato del modulo (lo ripulisco prima)
         aggiornaDati(Me.OpAsincrona.ModuloResult)
      End If
      If chkAggiorna.Checked Then
         'Continuo la catena degli aggiornamenti...
         If mUsciteModificate Then
            ' Clear the flag before writing. The completion of this write comes back here and
            ' resumes the read cycle.
            mUsciteModificate = False
            'L'ultima volta sono state modificate le uscite
            scriviUscite()
         Else
            Dim nm As Modulo = mModulo.GetNewModulo
            Me.OpAsincrona.BeginAggiornaDatiModulo2(mModulo, nm)
         End If
      Else
         RemoveHandler Me.OpAsincrona.Completed, AddressOf OA_Completed
         chkAggiorna.Enabled = True
      End If
   End Sub
   Private Sub uscite_modificate(ByVal sender As Object, ByVal e As EventArgs)
      mUsciteModificate = True
   End Sub
   Public Sub CancelTest() Implements IctlModuloTest.CancelTest
      chkAggiorna.Checked = False
      ' Unchecking only cancels through the handler when the box was checked. This also stops a
      ' register write started with refresh off.
      If Me.OpAsincrona.IsRunning Then Me.OpAsincrona.Cancel()
   End Sub
   Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
      chkAggiorna.Image = Risorse.AppRes.Z_Online
      chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
   End Sub
#End Region

#Region " Impementazione specifica dell'interfaccia utente del modulo "
   Private Sub caricaContatori()
      If Not Me.OpAsincrona.IsRunning Then
         Dim nm As Modulo = mModulo.GetNewModulo
         ' The command is selected by the value written to register 48. The three commands differ
         ' only in this value.
         nm.Registri(48).ValoreUnsigned = 23807
         Me.OpAsincrona.BeginScriviRegistro(nm, mModulo, 48, True, 0)
      End If
   End Sub
   Private Sub azzeraContatori()
      If Me.OpAsincrona.IsDone Then
         Dim nm As Modulo = mModulo.GetNewModulo
         nm.Registri(48).ValoreUnsigned = 24063
         Me.OpAsincrona.BeginScriviRegistro(nm, mModulo, 48, True, 0)
      End If
   End Sub
   Private Sub resetOverflow()
      If Me.OpAsincrona.IsDone Then
         Dim nm As Modulo = mModulo.GetNewModulo
         nm.Registri(48).ValoreUnsigned = 24319
         Me.OpAsincrona.BeginScriviRegistro(nm, mModulo, 48, True, 0)
      End If
   End Sub
   Private Sub btnCaricaContatori_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCaricaContatori.Click
      caricaContatori()
   End Sub
   Private Sub btnAzzeraContatori_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAzzeraContatori.Click
      azzeraContatori()
   End Sub
   Private Sub btnResetOverflow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResetOverflow.Click
      resetOverflow()
   End Sub
#End Region
End Class
