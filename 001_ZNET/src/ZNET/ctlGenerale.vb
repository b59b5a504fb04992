' Edits the connection and recording settings of a project's data recorder. DR2Ctl must be called
' first: it stores the project and recorder, fills the lists through init, shows either the serial
' or the TCP group, and copies the recorder's values into the controls. After that, every edit
' reaches modificato, which marks invalid pattern boxes and then has ctl2DR write all fields back
' to the recorder and raise TextChanged for the host. The mInitOK flag keeps writes from happening
' until DR2Ctl has finished loading the controls.
Imports ZNET.DataRec

Namespace ZNET
Public Class ctlGenerale
    Inherits System.Windows.Forms.UserControl

    Private mPrj As Project
    Private mDR As ZNET.DataRec.DataRecorder
    ''' <summary>
    ''' Stays False until DR2Ctl ends. Filling the controls raises their change events, and without
    ''' this flag ctl2DR would write half-loaded values back into the recorder.
    ''' </summary>
    Private mInitOK As Boolean = False
    ''' <summary>
    ''' Shows the validation message beside a RegExTextBox2 when its content does not match.
    ''' </summary>
    Private mEP As New ErrorProvider(Me)

    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' The getter reports only the port combo's state, taking it as representative. The setter
    ''' switches every editable field together.
    ''' </summary>
    Public Property EditEnabled() As Boolean
        Get
            Return cmbPortaCOM.Enabled
        End Get
        Set(ByVal value As Boolean)
            cmbPortaCOM.Enabled = value
            cmbBaudrate.Enabled = value
            cmbParity.Enabled = value
            cmbDataBits.Enabled = value
            cmbStopBits.Enabled = value
            txtRetry.Enabled = value
            txtTimeout.Enabled = value

            txtRetry2.Enabled = value
            txtTimeout2.Enabled = value

            btnCartellaDownload.Enabled = value
            cmbSampligTime.Enabled = value
            cmbSavingTime.Enabled = value
            ' The demo checkbox stays enabled but ignores clicks when AutoCheck is False, so it
            ' remains readable while locked.
            chkDemoMode.AutoCheck = value
            txtNomeFileRec.Enabled = value
        End Set
    End Property


    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bp.Blend = New Landador.Controlli.BlendFill(Landador.Controlli.BlendStyle.Horizontal, Render.ToolBarGradientColor2, Render.ToolBarGradientColor1)
    End Sub

    ''' <summary>
    ''' Ports 1 to 16 are probed and only available ones are listed. An exception ends the scan
    ''' silently, so the list may be partial. The sampling and saving lists bind ID as their value,
    ''' so SelectedValue can be set straight from the recorder.
    ''' </summary>
    Private Sub init()
        'Init Combo seriali
        If mDR.Protocollo = ConnectionType.Serial Then
            Dim i As Integer
            Try
                For i = 1 To 16
                    If Landador.DriverIO.RS232.IsPortAvailable(i) Then
                        cmbPortaCOM.Items.Add(i)
                    End If
                Next
            Catch ex As Exception

            End Try
        End If

        With cmbSampligTime
            .DataSource = Configuration.SamplingTime
            .ValueMember = "ID"
            .DisplayMember = "Nome"
        End With
        With cmbSavingTime
            .DataSource = Configuration.SavingTime
            .ValueMember = "ID"
            .DisplayMember = "Nome"
        End With

        CaricaCombo(cmbBaudrate, Configuration.Baudrate)
        CaricaCombo(cmbParity, Configuration.StrParity)

        cmbDataBits.Items.Add("7")
        cmbDataBits.Items.Add("8")

        cmbStopBits.Items.Add("1")
        cmbStopBits.Items.Add("2")
    End Sub

    Public Sub DR2Ctl(ByVal prj As Project)
        mPrj = prj
        mDR = prj.DR
        ' Editing is allowed only while the project is disconnected and its scheduler is not
        ' running. For example, a connected project opens read-only.
        EditEnabled = prj.Stato = StatoEnum.Disconnesso AndAlso Not mPrj.SchedulerStarted

        init()

        '************** Campi relativi a seriale e tcp
        grbSerial.Visible = mDR.Protocollo = ConnectionType.Serial
        grbTCP.Visible = Not (grbSerial.Visible)

        With mDR
            If mDR.Protocollo = ConnectionType.Serial Then
                cmbPortaCOM.Text = .COMPort.ToString
                cmbBaudrate.Text = .Baudrate.ToString
                ' Parity is kept as a position in the parity list loaded by init, so that list's
                ' order must match the recorder's values.
                cmbParity.SelectedIndex = .Parity
                cmbStopBits.Text = .StopBits.ToString
                cmbDataBits.Text = .DataBits.ToString
                txtTimeout2.Value = .Timeout
                txtRetry2.Value = .Retry
            Else 'TCP
                ' With the serial group hidden, the download-folder group moves up by the height
                ' difference. For example, with heights of 120 and 60, it rises 60.
                grbCartellaDownload.Top -= (grbSerial.Height - grbTCP.Height)
                lblTCPAddress.Text = .TCPAddress
                lblTCPPort.Text = .TCPPort.ToString

                ' Each protocol has its own timeout and retry fields, and only the active
                ' protocol's pair is read or written.
                txtTimeout.Value = .Timeout
                txtRetry.Value = .Retry
            End If
            '************** Campi per tutti
            cmbSampligTime.SelectedValue = .SamplingTime
            cmbSavingTime.SelectedValue = .SavingTime
            lblCartellaDownload.Text = .CartellaDownload
            txtNomeFileRec.Text = .NomeFileRec
            chkDemoMode.Checked = .DemoMode

            mInitOK = True
        End With
    End Sub

    ''' <summary>
    ''' Copies every field back, not only the changed one, then raises TextChanged so the container
    ''' learns of the edit.
    ''' </summary>
    Private Sub ctl2DR(ByVal e As EventArgs)
        If mInitOK Then
            Dim comPort As Integer
            With mDR
                If mDR.Protocollo = ConnectionType.Serial Then
                    ' The combo accepts free text, so text that does not parse leaves the previous
                    ' COMPort unchanged.
                    If Integer.TryParse(cmbPortaCOM.Text, comPort) Then
                        .COMPort = comPort
                    End If
                    .Timeout = txtTimeout2.Value
                    .Retry = txtRetry2.Value

                    .Baudrate = cmbBaudrate.Text
                    .Parity = cmbParity.SelectedIndex
                    .StopBits = cmbStopBits.Text
                    .DataBits = cmbDataBits.Text
                Else
                    .Timeout = txtTimeout.Value
                    .Retry = txtRetry.Value
                End If
                .SamplingTime = cmbSampligTime.SelectedValue
                .SavingTime = cmbSavingTime.SelectedValue
                .CartellaDownload = lblCartellaDownload.Text
                .NomeFileRec = txtNomeFileRec.Text
                .DemoMode = chkDemoMode.Checked
                OnTextChanged(e)
            End With
        End If
    End Sub

    Private Sub btnCartellaDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCartellaDownload.Click

        ' Only file-system folders can be picked.
        SFB.BrowseFlags = Landador.Controlli.BrowseFlags.ReturnOnlyFSDirs

        SFB.Title = grbCartellaDownload.Text
        If SFB.ShowDialog(Me) Then
            lblCartellaDownload.Text = SFB.FolderPath
            ctl2DR(e)
        End If
    End Sub
    Private Sub SFB_Initialized(ByVal sender As Object, ByVal e As System.EventArgs) Handles SFB.Initialized
        ' Preselects the current folder when the dialog opens.
        SFB.SetSelection(lblCartellaDownload.Text)
    End Sub


    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        ' Closing disposes the control itself.
        Dispose()
    End Sub

    ''' <summary>
    ''' One handler serves every editable field, so any change triggers validation and a full
    ''' write-back.
    ''' </summary>
    Private Sub modificato(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles txtNomeFileRec.TextChanged, txtTimeout.ValueChanged, txtRetry.ValueChanged, _
    txtTimeout2.ValueChanged, txtRetry2.ValueChanged, _
    cmbStopBits.SelectedIndexChanged, cmbSampligTime.SelectedValueChanged, cmbPortaCOM.TextChanged, cmbParity.SelectedIndexChanged, _
    cmbDataBits.SelectedIndexChanged, cmbBaudrate.SelectedIndexChanged, cmbSavingTime.SelectedValueChanged, chkDemoMode.CheckedChanged

        Dim txt As Landador.Controlli.RegExTextBox2

        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            txt = sender

            If txt.IsValid Then
                mEP.SetError(txt, String.Empty)
            Else
                mEP.SetError(txt, txt.GetErrorMessage)
            End If
        End If
        ' While demo mode is checked, the serial settings are locked.
        grbSerial.Enabled = Not chkDemoMode.Checked

        ctl2DR(e)
    End Sub
End Class
End Namespace
