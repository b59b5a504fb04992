' A user control that shows and edits a project's data recorder settings: serial or TCP connection
' parameters, timeout, retry count, saving interval, download folder, file name and demo mode.
' DR2Ctl fills the lists and copies the recorder's values into the controls while mInitOK is
' false, so the change events those assignments raise write nothing back. After that, every change
' handler calls ctl2DR, which copies all fields into the recorder and raises this control's
' TextChanged. updateUI enables fields from two flags: whether editing is allowed, and whether the
' serial protocol (list index 0) is selected.
Imports Landador.Utils.ControlUtils
Imports Landador.DriverIO
Imports Landador.Controlli
Imports ZNET.DataRec

Public Class ctlGenerale

    Private mPrj As Project
    Private mDR As DataRecorder

    ''' <summary>
    ''' Gate for ctl2DR. It stays false until DR2Ctl has finished loading, so ctl2DR does nothing
    ''' before a recorder is set or while values are half loaded.
    ''' </summary>
    Private mInitOK As Boolean = False
    ''' <summary>
    ''' Shows validation messages beside RegExTextBox2 fields that hold invalid text.
    ''' </summary>
    Private mEP As New ErrorProvider(Me)
    Private mEditEnabled As Boolean = True
    Private mIsSerial As Boolean = True

    Public Sub New()
        ' Chiamata richiesta da progettazione
        InitializeComponent()
        ' Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent()
    End Sub

    ''' <summary>
    ''' The setter reapplies the enabled state of every field through updateUI right away.
    ''' </summary>
    Public Property EditEnabled() As Boolean
        Get
            Return mEditEnabled
        End Get
        Set(ByVal value As Boolean)
            mEditEnabled = value
            updateUI()
        End Set
    End Property

    ''' <summary>
    ''' True when protocol index 0 is selected. Its setter switches which group is enabled, the
    ''' serial fields or the TCP fields.
    ''' </summary>
    Private Property IsSerial() As Boolean
        Get
            Return mIsSerial
        End Get
        Set(ByVal value As Boolean)
            mIsSerial = value
            updateUI()
        End Set
    End Property

    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me.bp.Style.Blend
            .Style = BlendStyle.LinearVertical
            .StartColor = modMainDR.GradientColor2
            .FinishColor = modMainDR.GradientColor1
        End With
    End Sub

    Private Sub init()
        ' porte seriali disponibili
        Me.cmbPortaCOM.Items.Clear()
        ' Probes ports 1 to 16. An exception ends the probing silently, and any ports already
        ' added stay in the list.
        Try
            For i As Integer = 1 To 16
                If RS232.IsPortAvailable(i) Then
                    Me.cmbPortaCOM.Items.Add(i)
                End If
            Next
        Catch ex As Exception
        End Try
        ' Bound through DataSource, so SelectedValue reads and writes the "ID" member while "Nome"
        ' is displayed.
        With Me.cmbSavingTime
            .DataSource = ZNET.DataRec.Configuration.SavingTime
            .ValueMember = "ID"
            .DisplayMember = "Nome"
        End With

        LoadComboBox(Me.cmbProtocol, ZNET.DataRec.Configuration.Protocol)
        LoadComboBox(Me.cmbBaudrate, ZNET.DataRec.Configuration.Baudrate)
        LoadComboBox(Me.cmbParity, ZNET.DataRec.Configuration.StrParity)
        ' The lists are cleared first so that repeated DR2Ctl calls do not duplicate entries.
        Me.cmbDataBits.Items.Clear()
        Me.cmbStopBits.Items.Clear()
        Me.cmbDataBits.Items.Add("7")
        Me.cmbDataBits.Items.Add("8")
        Me.cmbStopBits.Items.Add("1")
        Me.cmbStopBits.Items.Add("2")
    End Sub

    Public Sub DR2Ctl(ByVal prj As Project)
        mInitOK = False
        mPrj = prj
        mDR = prj.DR
        ' Editing is allowed only for a project in the Created state whose scheduler has not
        ' started.
        EditEnabled = (prj.Stato = ProjectState.Created) AndAlso Not mPrj.SchedulerStarted
        ' init refills the lists, so it must run before any selection below is assigned.
        init()

        Me.cmbProtocol.SelectedIndex = mDR.Protocollo

        ' Called directly because assigning the same SelectedIndex raises no event. This makes
        ' IsSerial match the loaded protocol. ctl2DR is skipped here because mInitOK is still
        ' false.
        cmbProtocol_SelectedIndexChanged(Nothing, Nothing)

        With mDR
            Me.cmbPortaCOM.Text = .COMPort.ToString
            Me.cmbBaudrate.Text = .Baudrate.ToString
            Me.cmbParity.SelectedIndex = .Parity
            Me.cmbStopBits.Text = .StopBits.ToString
            Me.cmbDataBits.Text = .DataBits.ToString
            Me.txtTCPAddress.Text = .TCPAddress
            Me.txtTCPPort.Value = .TCPPort
            Me.txtTimeout.Value = .Timeout
            Me.txtRetry.Value = .Retry

            Me.cmbSavingTime.SelectedValue = .SavingTime
            Me.txtCartellaDownload.Text = .CartellaDownload
            Me.txtNomeFileRec.Text = .NomeFileRec
            Me.chkDemoMode.Checked = .DemoMode
        End With
        ' From here on, edits made in the controls are written back to the recorder.
        mInitOK = True
    End Sub

    ''' <summary>
    ''' Rewrites every recorder field from the controls, not only the one that changed. It then
    ''' forwards e to OnTextChanged so that whoever listens to this control learns of the edit.
    ''' </summary>
    Private Sub ctl2DR(ByVal e As System.EventArgs)
        If mInitOK Then
            Dim comPort As Integer
            With mDR
                mDR.Protocollo = CType(Me.cmbProtocol.SelectedIndex, ConnectionType)
                ' The COM port stays unchanged when the text is not an integer, for example when
                ' it is empty because no port was found.
                If Integer.TryParse(Me.cmbPortaCOM.Text, comPort) Then
                    .COMPort = comPort
                End If
                .Baudrate = Me.cmbBaudrate.Text
                .Parity = Me.cmbParity.SelectedIndex
                .StopBits = Me.cmbStopBits.Text
                .DataBits = Me.cmbDataBits.Text
                .TCPAddress = Me.txtTCPAddress.Text
                ' The numeric control holds a Decimal, so it is converted explicitly for the port.
                .TCPPort = Decimal.ToInt32(Me.txtTCPPort.Value)
                .Timeout = Me.txtTimeout.Value
                .Retry = Me.txtRetry.Value

                .SavingTime = Me.cmbSavingTime.SelectedValue
                .DemoMode = Me.chkDemoMode.Checked
                .CartellaDownload = Me.txtCartellaDownload.Text
                .NomeFileRec = Me.txtNomeFileRec.Text
            End With
            Me.OnTextChanged(e)
        End If
    End Sub

    Private Sub btnCartellaDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCartellaDownload.Click
        Dim dlg As New FolderBrowserDialog
        With dlg
            .ShowNewFolderButton = True
            .Description = grbCartellaDownload.Text
            ' The dialog opens at the current folder. The field and the recorder change only when
            ' OK is chosen.
            .SelectedPath = txtCartellaDownload.Text
        End With
        If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            txtCartellaDownload.Text = dlg.SelectedPath
            ctl2DR(e)
        End If
    End Sub

    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        ' The close button disposes this control itself.
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Shared handler for all editable fields. For RegExTextBox2 senders it sets or clears the
    ''' error mark, then writes all values back whatever the validity.
    ''' </summary>
    Private Sub modificato(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
       txtTCPAddress.TextChanged, _
       txtTCPPort.TextChanged, _
       txtRetry.ValueChanged, _
       txtTimeout.ValueChanged, _
       cmbSavingTime.SelectedValueChanged, _
       cmbPortaCOM.TextChanged, cmbBaudrate.SelectedIndexChanged, _
       cmbParity.SelectedIndexChanged, _
       cmbDataBits.SelectedIndexChanged, _
       cmbStopBits.SelectedIndexChanged, _
       txtCartellaDownload.TextChanged, _
       chkDemoMode.CheckedChanged, _
       txtNomeFileRec.TextChanged
        If TypeOf sender Is RegExTextBox2 Then
            Dim txt As RegExTextBox2 = CType(sender, RegExTextBox2)
            If txt.IsValid Then
                mEP.SetError(txt, String.Empty)
            Else
                mEP.SetError(txt, txt.GetErrorMessage)
            End If
        End If
        ctl2DR(e)
    End Sub

    Private Sub cmbProtocol_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProtocol.SelectedIndexChanged
        ' Index 0 means serial; any other index uses TCP.
        Me.IsSerial = Me.cmbProtocol.SelectedIndex = 0
        ctl2DR(e)
    End Sub

    Private Sub updateUI()
        cmbProtocol.Enabled = mEditEnabled
        cmbPortaCOM.Enabled = mEditEnabled AndAlso mIsSerial
        cmbBaudrate.Enabled = mEditEnabled AndAlso mIsSerial
        cmbParity.Enabled = mEditEnabled AndAlso mIsSerial
        cmbStopBits.Enabled = mEditEnabled AndAlso mIsSerial
        cmbDataBits.Enabled = mEditEnabled AndAlso mIsSerial

        txtTCPAddress.Enabled = mEditEnabled AndAlso Not mIsSerial
        txtTCPPort.Enabled = mEditEnabled AndAlso Not mIsSerial
        '
        txtTimeout.Enabled = mEditEnabled
        txtRetry.Enabled = mEditEnabled
        '
        cmbSavingTime.Enabled = mEditEnabled
        ' AutoCheck is used instead of Enabled: when editing is off, the box keeps showing its
        ' state but clicks no longer toggle it.
        chkDemoMode.AutoCheck = mEditEnabled
        '
        btnCartellaDownload.Enabled = mEditEnabled
        txtCartellaDownload.Enabled = mEditEnabled
        txtNomeFileRec.Enabled = mEditEnabled
    End Sub

End Class
