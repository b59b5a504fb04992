' A user control that edits a project's recorder scheduling: start mode, recording duration, a
' periodic start time, fixed start times with day flags, and recording triggered by a digital
' channel. DR2Ctl must be called first. It stores the project and recorder, builds the combos and
' control lists through init, loads every value into the controls, and only then sets mInitOK.
' After that, change handlers funnel into ctl2DR, which writes the whole form back to the recorder
' and raises TextChanged. The three recording modes are mutually exclusive, and editing is locked
' unless the project is disconnected and the scheduler is stopped.
Imports ZNET.DataRec
Imports Landador.Utils
Imports Landador.Controlli

Namespace ZNET
Public Class ctlSchedulatore

	Public Sub New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call.

	End Sub

	''' <summary>
	''' The getter reads dtpOra.Enabled as the shared state, since the setter always writes all
	''' controls together. Checkboxes get AutoCheck rather than Enabled, so users cannot toggle
	''' them.
	''' </summary>
	Public Property EditEnabled() As Boolean
		Get
			Return dtpOra.Enabled
		End Get
		Set(ByVal value As Boolean)
			' DR2Ctl sets EditEnabled before init builds the lists, so on that first call only the
			' fixed controls change.
			If mDtpArray IsNot Nothing Then
				For i As Integer = 0 To mDtpArray.Count - 1
					mDtpArray(i).Enabled = value
					mChkOrarioFissoAbilitatoArray(i).AutoCheck = value
					mChkGiornoArray(i).AutoCheck = value
				Next
			End If
			chkOrarioPeriodicoAbilitato.AutoCheck = value
			chkAbilitaRec.AutoCheck = value
			dtpOra.Enabled = value
			cmbPeriodo.Enabled = value
			dtpDurataRec.Enabled = value
			chkConnSeDisc.AutoCheck = value
			chkAbilitaRecDI.AutoCheck = value
			cmbRecChannel.Enabled = value
			cmbStartReg.Enabled = value
		End Set
	End Property

	Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
		bp.Blend = New Landador.Controlli.BlendFill(Landador.Controlli.BlendStyle.Vertical, Render.ToolBarGradientColor2, Render.ToolBarGradientColor1)
	End Sub

	Dim mPrj As Project
	Dim mDR As DataRec.DataRecorder
	''' <summary>
	''' Stays False while DR2Ctl loads values, so the change events fired by loading do not write
	''' half-loaded values back through ctl2DR.
	''' </summary>
	Dim mInitOK As Boolean = False

	Dim mChkOrarioFissoAbilitatoArray As List(Of Windows.Forms.CheckBox)
	Dim mChkGiornoArray As List(Of Windows.Forms.CheckBox)
	Dim mDtpArray As List(Of Windows.Forms.DateTimePicker)
	Dim mEP As New ErrorProvider(Me)

	''' <summary>
	''' Index 0 is manual start and index 1 is scheduler start. DR2Ctl, ctl2DR and
	''' cmbStartReg_SelectedIndexChanged all rely on this order.
	''' </summary>
	Private Sub init()
		cmbStartReg.Items.Add(Risorse.Testi.AvvioManuale)
		cmbStartReg.Items.Add(Risorse.Testi.AvvioSchedulatore)

		With cmbPeriodo
			.DataSource = Configuration.Periodo
			.ValueMember = "ID"
			.DisplayMember = "Nome"
		End With
		For Each chRow As DataRec.DataRecDS.ChannelsRow In mDR.Tabelle.Channels
			If ChannelIsDigital(chRow) Then cmbRecChannel.Items.Add(chRow.Name)
		Next

		' Recupera le liste di controlli
		mChkOrarioFissoAbilitatoArray = ControlUtils.GetControlList(Of Windows.Forms.CheckBox)(gbOrariPartenza, chk0)
		mChkGiornoArray = ControlUtils.GetControlList(Of Windows.Forms.CheckBox)(gbGiorniAvvio, chkGiorno0)
		mDtpArray = ControlUtils.GetControlList(Of Windows.Forms.DateTimePicker)(gbOrariPartenza, dtp0)
		' The fixed-time checkbox count indexes all three lists, so the lists must be equally
		' long. Day checkboxes use the periodic handler, which saves through ctl2DR.
		For i As Integer = 0 To mChkOrarioFissoAbilitatoArray.Count - 1
			AddHandler mChkOrarioFissoAbilitatoArray(i).CheckedChanged, AddressOf modificato
			AddHandler mChkGiornoArray(i).CheckedChanged, AddressOf chkOrarioPeriodicoAbilitato_CheckedChanged
			AddHandler mDtpArray(i).ValueChanged, AddressOf modificato
		Next
	End Sub

	Sub DR2Ctl(ByVal prj As Project)
		mPrj = prj
		mDR = prj.DR
		EditEnabled = (prj.Stato = StatoEnum.Disconnesso)

		With mDR
			init()

			' This fires cmbStartReg_SelectedIndexChanged, which sets up the group boxes. Its
			' ctl2DR call does nothing yet because mInitOK is False.
			If .IsScheduler Then cmbStartReg.SelectedIndex = 1 Else cmbStartReg.SelectedIndex = 0
			dtpDurataRec.Value = .DurataRec
			chkConnSeDisc.Checked = .ConnettiSeDisconnesso

			chkOrarioPeriodicoAbilitato.Checked = .OrarioPeriodicoAbilitato
			chkAbilitaRec.Checked = .OrarioFissoEnabled
			dtpOra.Value = .Ora
			cmbPeriodo.SelectedValue = .Periodo

			For i As Integer = 0 To mChkGiornoArray.Count - 1
				mChkOrarioFissoAbilitatoArray(i).Checked = .Ora2Abilitato(i)
				mDtpArray(i).Value = .Ora2(i)
				mChkGiornoArray(i).Checked = .Giorno2(i)
			Next

			chkAbilitaRecDI.Checked = .RecDIAbilitato
			cmbRecChannel.SelectedItem = .RecDIChannel

			' Can override the EditEnabled value set above when the scheduler is already running.
			nomePulsanteScheduler()

			mInitOK = True
		End With
	End Sub

	''' <summary>
	''' Rewrites every recorder field, not only the one that changed. No channel selection is stored
	''' as an empty string.
	''' </summary>
	Private Sub ctl2DR(ByVal e As System.EventArgs)
		If mInitOK Then
			With mDR
				.IsScheduler = (cmbStartReg.SelectedIndex = 1)
				.DurataRec = dtpDurataRec.Value


				.ConnettiSeDisconnesso = chkConnSeDisc.Checked

				.OrarioPeriodicoAbilitato = chkOrarioPeriodicoAbilitato.Checked
				.OrarioFissoEnabled = chkAbilitaRec.Checked
				.Ora = dtpOra.Value
				.Periodo = CType(cmbPeriodo.SelectedValue, Integer)

				For i As Integer = 0 To mChkGiornoArray.Count - 1
					.Ora2Abilitato(i) = mChkOrarioFissoAbilitatoArray(i).Checked
					.Ora2(i) = mDtpArray(i).Value
					.Giorno2(i) = mChkGiornoArray(i).Checked
				Next
				.RecDIAbilitato = chkAbilitaRecDI.Checked
				If cmbRecChannel.SelectedItem Is Nothing Then
					.RecDIChannel = String.Empty
				Else
					.RecDIChannel = cmbRecChannel.SelectedItem.ToString
				End If
			End With
			Me.OnTextChanged(e)

		End If
	End Sub

	Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
		Dispose()
	End Sub

	Private Sub modificato(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
	  chkConnSeDisc.CheckedChanged,
	  cmbRecChannel.SelectedIndexChanged,
	  cmbPeriodo.SelectedIndexChanged,
	  dtpDurataRec.ValueChanged,
	  dtpOra.ValueChanged

		' For a RegExTextBox2 sender, the error icon is set or cleared according to its validity
		' before saving.
		If TypeOf sender Is RegExTextBox2 Then
			Dim tb As RegExTextBox2 = CType(sender, RegExTextBox2)
			If tb.IsValid Then
				mEP.SetError(tb, String.Empty)
			Else
				mEP.SetError(tb, tb.GetErrorMessage)
			End If
		End If

		ctl2DR(e)
	End Sub

	Private Sub cmbStartReg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStartReg.SelectedIndexChanged
		' Only scheduler mode enables the schedule groups and the start/stop button.
		Dim bAbilita As Boolean = (cmbStartReg.SelectedIndex = 1)
		gbOrariFissi.Enabled = bAbilita
		gbRegContinua.Enabled = bAbilita
		gbRegOnDI.Enabled = bAbilita
		gbOpzioni.Enabled = bAbilita
		btnScheduler.Enabled = bAbilita
		ctl2DR(e)
	End Sub

	Private Sub nomePulsanteScheduler()
		' A running scheduler always locks editing. When it is stopped, editing is allowed only
		' while the project is disconnected.
		If mPrj.SchedulerStarted Then
			EditEnabled = False
			btnScheduler.Text = Risorse.Testi.StopScheduler
		Else
			EditEnabled = mPrj.Stato = StatoEnum.Disconnesso
			btnScheduler.Text = Risorse.Testi.StartScheduler
		End If
	End Sub

	Private Sub btnScheduler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScheduler.Click
		mPrj.SchedulerStarted = Not mPrj.SchedulerStarted
		nomePulsanteScheduler()
		' The licence timer is started here when the scheduler starts, but not stopped when it
		' stops.
		If mPrj.SchedulerStarted Then modMain.FormMain.TimerLicenza.Start()
	End Sub

	''' <summary>
	''' Works as an "every day" box over indexes 1 to 7, so the day list needs at least eight
	''' entries. Checking it forces the others checked and disabled, and each forced check saves
	''' through its handler. Unchecking re-enables them according to EditEnabled but leaves them
	''' checked.
	''' </summary>
	Private Sub chkGiorno0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGiorno0.CheckedChanged
		Dim day As Integer
		If chkGiorno0.Checked Then
			For day = 1 To 7
				mChkGiornoArray(day).Enabled = False
				mChkGiornoArray(day).Checked = True
			Next
		Else
			For day = 1 To 7
				mChkGiornoArray(day).Enabled = EditEnabled
			Next
		End If
	End Sub

	Private Sub chkAbilitaRecDI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAbilitaRecDI.CheckedChanged
		' Clearing the other two modes fires their handlers, which save again. They are now
		' unchecked, so the changes do not cascade further.
		If chkAbilitaRecDI.Checked Then
			chkOrarioPeriodicoAbilitato.Checked = False
			chkAbilitaRec.Checked = False
		End If
		ctl2DR(e)
	End Sub

	Private Sub chkOrarioPeriodicoAbilitato_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOrarioPeriodicoAbilitato.CheckedChanged
		If chkOrarioPeriodicoAbilitato.Checked Then
			chkAbilitaRecDI.Checked = False
			chkAbilitaRec.Checked = False
		End If
		ctl2DR(e)
	End Sub

	Private Sub chkAbilitaRec_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAbilitaRec.CheckedChanged
		If chkAbilitaRec.Checked Then
			chkAbilitaRecDI.Checked = False
			chkOrarioPeriodicoAbilitato.Checked = False
		End If
		ctl2DR(e)
	End Sub

End Class
End Namespace
