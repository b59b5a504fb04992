' A dialog that creates or edits one connection row (serial or TCP) in the data recorder's
' Connection table. The constructor treats a Nothing row as "new". Load fills the combo boxes,
' then shows either defaults or the row's values. Every control change goes through modifica,
' which validates the inputs and enables OK and Apply. Those buttons call formForm, which adds or
' updates the row. For a new row it may first copy the chosen project folder into the recorder
' folder. The browse button picks the project file and pre-fills the TCP settings from it.
Option Explicit On
Option Strict On

Imports Dratefen.Controlli
Imports ZNET.DataRec
Imports TWS = TrendViewer.DataLayers.LandadorLayer.TrendParam.TWS
Imports Landador.Controlli
Imports Landador.DriverIO
Imports Landador.Utils
Imports Landador.Extensions

Namespace ZNET.Finestre
Public Class frmConnessione

#Region " Variables "
    ''' <summary>
    ''' True while the dialog is creating a row; formForm sets it to False once the row is added, so
    ''' later Apply clicks update that row instead.
    ''' </summary>
    Private mNuovo As Boolean = False
    ''' <summary>
    ''' Set by modifica: True after any control change, False after a save; OK only writes back when
    ''' it is True.
    ''' </summary>
    Private mModificato As Boolean
    ''' <summary>
    ''' Result of the last validation in modifica; it gates the OK and Apply buttons.
    ''' </summary>
    Private mIsOK As Boolean
    ''' <summary>
    ''' Stays False until Load has filled the controls, so change events raised by
    ''' InitializeComponent and Init are ignored by modifica.
    ''' </summary>
    Private mStarted As Boolean = False

    Private mConnessione As DataRecDS.ConnectionRow
    Private mDR As DataRec.DataRecorder
    Private mPrj As Project
    ''' <summary>
    ''' Editing is allowed only when the project is idle and its scheduler is not running; updateUI
    ''' disables the inputs otherwise.
    ''' </summary>
    Private mEditEnabled As Boolean = True
    Private mEP As New ErrorProvider(Me)
#End Region

#Region " Costruttore "
    Public Sub New(prj As Project, dr As DataRec.DataRecorder, connessione As DataRecDS.ConnectionRow)
        MyBase.New()
        InitializeComponent()

        mPrj = prj
        mDR = dr
        mConnessione = connessione
        mNuovo = (connessione Is Nothing)

        ' Computed once here, so a state change while the dialog is open is not reflected.
        mEditEnabled = prj.Stato = Stato.Idle AndAlso Not mPrj.SchedulerStarted
    End Sub

#End Region

#Region " Control "
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = Res.CommonRes.IconZNET

        Init()

        mStarted = True

        ' cancella and toForm raise change events after mStarted is True; for an existing row,
        ' modifica(False) then clears the modified flag and disables Apply.
        If mNuovo Then
            cancella()
        Else
            toForm()
            updateUI()
            modifica(False)
        End If

        ' Only a new connection may choose its project file; the Window back colour keeps the
        ' read-only box from looking greyed out.
        txtProgettoZNET.ReadOnly = Not mNuovo
        txtProgettoZNET.BackColor = System.Drawing.SystemColors.Window
        btnProgettoZNET.Enabled = mNuovo

    End Sub

    Private Sub Init()
        Try
            ' Only ports 1 to 16 are probed, and only those that report as available are listed.
            ' Any exception just leaves the list partly filled.
            For i As Integer = 1 To 16
                If RS232.IsPortAvailable(i) Then
                    cmbPortaCOM.Items.Add(i)
                End If
            Next
        Catch ex As Exception
        End Try


        ControlUtils.LoadComboBox(cmbProtocol, Configuration.Protocol)
        ControlUtils.LoadComboBox(cmbBaudrate, Configuration.Baudrate)
        ControlUtils.LoadComboBox(cmbParity, Configuration.StrParity)

        cmbDataBits.Items.Add("7")
        cmbDataBits.Items.Add("8")

        cmbStopBits.Items.Add("1")
        cmbStopBits.Items.Add("2")

    End Sub

    Private Sub updateUI()
        ' Protocol index 0 means serial; any other index is treated as TCP.
        Dim isSerial As Boolean = (cmbProtocol.SelectedIndex = 0)

        txtProgettoZNET.Enabled = mEditEnabled
        btnProgettoZNET.Enabled = mEditEnabled AndAlso mNuovo
        cmbProtocol.Enabled = mEditEnabled

        ' Serial settings are editable only when editing is allowed and the protocol is serial;
        ' the TCP fields follow the opposite rule.
        cmbPortaCOM.Enabled = If(mEditEnabled, isSerial, False)
        cmbBaudrate.Enabled = If(mEditEnabled, isSerial, False)
        cmbParity.Enabled = If(mEditEnabled, isSerial, False)
        cmbStopBits.Enabled = If(mEditEnabled, isSerial, False)
        cmbDataBits.Enabled = If(mEditEnabled, isSerial, False)

        txtTCPAddress.Enabled = mEditEnabled AndAlso Not isSerial
        txtTCPPort.Enabled = mEditEnabled AndAlso Not isSerial
        txtTimeout.Enabled = mEditEnabled
        txtRetry.Enabled = mEditEnabled

    End Sub

    Private Sub cancella()

        ' Defaults for a new connection: serial on port 1, 38400 baud, first parity entry, 8 data
        ' bits, 1 stop bit.
        cmbProtocol.SelectedIndex = 0
        cmbPortaCOM.Text = "1"
        cmbBaudrate.Text = "38400"
        cmbParity.SelectedIndex = 0
        cmbStopBits.Text = "1"
        cmbDataBits.Text = "8"
    End Sub

    Private Sub toForm()
        With mConnessione
            ' Setting SelectedIndex to its current value raises no event, so the handler is called
            ' directly to make sure updateUI runs for the loaded protocol.
            cmbProtocol.SelectedIndex = CInt(.Protocollo)
            cmbProtocol_SelectedIndexChanged(Nothing, Nothing)

            cmbPortaCOM.Text = .COMPort.ToString
            cmbBaudrate.Text = .Baudrate.ToString
            cmbParity.SelectedIndex = .Parity
            cmbStopBits.Text = .StopBits.ToString
            cmbDataBits.Text = .DataBits.ToString

            txtTCPAddress.Text = .TCPAddress
            txtTCPPort.Value = .TCPPort
            txtTimeout.Value = .Timeout
            txtRetry.Value = .Retry

            lblID.Text = .IDConnection.ToString
            txtProgettoZNET.Text = .ProgettoZNET
        End With
    End Sub

    Private Sub formForm()

        ' A new row's project path is first made absolute, then relative to the recorder. A result
        ' not starting with ".\" is treated as outside the recorder folder, so the project's
        ' folder is copied in.
        If mNuovo Then
            'set ProgettoZNET as absolute path
            Dim zprj As String = mPrj.DR.GetProgettoZNET_Abs(txtProgettoZNET.Text)
            Dim prj As String = mPrj.DR.GetProgettoZNET_Rel(zprj)

            'Se ?? locale devo copiare il progetto locale nella cartella del DR
            If Not prj.StartsWith(".\") Then
                ' The copy goes in a folder named after the project file without its extension. If
                ' "X" exists the loop tries "X_1", "X_2" and so on; with "X" and "X_1" taken it
                ' picks "X_2".
                Dim destName As String = IO.Path.GetFileNameWithoutExtension(zprj)
                Dim srcFolder As String = IO.Path.GetDirectoryName(zprj)
                Dim destFolder As String = mPrj.DR.Folder & destName
                If IO.Directory.Exists(destFolder) Then
                    Dim i As Integer = 0
                    Do
                        i += 1
                    Loop While IO.Directory.Exists(destFolder & ("_" & i))
                    destFolder &= ("_" & i)
                End If

                FileUtils.DeepCopy(srcFolder, destFolder)
                prj = destFolder & IO.Path.DirectorySeparatorChar & IO.Path.GetFileName(zprj)
                prj = mPrj.DR.GetProgettoZNET_Rel(prj)
            End If

            With mDR.Tabelle.Connection
                ' The serial fields are parsed from combo text and the parity is stored as its
                ' list index. A port text that is not an integer throws here, though modifica
                ' resets such text to "1".
                mConnessione = .AddConnectionRow(prj, cmbProtocol.SelectedIndex, Integer.Parse(cmbPortaCOM.Text), CInt(cmbBaudrate.Text), cmbParity.SelectedIndex,
                                                 CInt(cmbStopBits.Text), CInt(cmbDataBits.Text),
                                                 txtTimeout.IntegerValue(), txtRetry.IntegerValue(),
                                                 txtTCPAddress.Text, txtTCPPort.IntegerValue())

                txtProgettoZNET.Text = prj  'il progetto da te copiato
                ' After the row is added, the dialog switches to edit mode, so a later Apply
                ' updates mConnessione instead of adding a second row.
                mNuovo = False
                txtProgettoZNET.ReadOnly = True
                txtProgettoZNET.BackColor = System.Drawing.SystemColors.Window

                btnProgettoZNET.Enabled = False

            End With
        Else
            With mConnessione
                .Protocollo = CType(cmbProtocol.SelectedIndex, ConnectionType)
                .COMPort = Integer.Parse(cmbPortaCOM.Text)
                .Baudrate = CInt(cmbBaudrate.Text)
                .Parity = cmbParity.SelectedIndex
                .StopBits = CInt(cmbStopBits.Text)
                .DataBits = CInt(cmbDataBits.Text)

                .TCPAddress = txtTCPAddress.Text
                .TCPPort = txtTCPPort.IntegerValue()
                .Timeout = txtTimeout.IntegerValue()
                .Retry = txtRetry.IntegerValue()

            End With
        End If
        ' Every save marks the main form as modified.
        modMainDR.FormMain.Modificato = True
    End Sub


    Private Sub modifica(ByVal val As Boolean)
        If mStarted Then

            mModificato = val

            Dim i As UInteger
            ' Resetting invalid port text raises cmbPortaCOM.TextChanged, which re-enters this
            ' method through controlChanged with True.
            If Not UInteger.TryParse(cmbPortaCOM.Text, i) Then
                cmbPortaCOM.Text = "1"
            End If

            mIsOK = True

            ' The TCP address is checked only when its box is enabled, that is, for TCP protocols
            ' with editing allowed.
            If txtTCPAddress.Enabled Then
                mIsOK = txtTCPAddress.IsValid
            End If

            ' A new connection also needs a non-blank project path that resolves to an existing
            ' file.
            If mNuovo Then
                If txtProgettoZNET.Text.IsEmptyOrWhiteSpace Then
                    mIsOK = False
                Else
                    If Not IO.File.Exists(mPrj.DR.GetProgettoZNET_Abs(txtProgettoZNET.Text)) Then
                        mIsOK = False
                    End If
                End If
            End If


            btnOK.Enabled = mIsOK

            ' Apply is enabled only for valid input with pending changes; OK stays available
            ' whenever the input is valid.
            If mIsOK Then
                btnApply.Enabled = val
            Else
                btnApply.Enabled = False
            End If

        End If
    End Sub

    Private Sub controlChanged(sender As Object, e As System.EventArgs) Handles _
                                            cmbParity.SelectedIndexChanged, cmbDataBits.SelectedIndexChanged,
                                            cmbStopBits.SelectedIndexChanged, cmbBaudrate.SelectedIndexChanged, _
                                            txtTCPAddress.TextChanged, txtTCPPort.TextChanged, txtTimeout.ValueChanged, _
                                             txtRetry.ValueChanged, cmbPortaCOM.TextChanged, txtProgettoZNET.TextChanged

        ' Regex text boxes show their own error message beside the control through the
        ' ErrorProvider; an empty string clears it.
        If TypeOf sender Is RegExTextBox2 Then
            Dim txt As RegExTextBox2 = DirectCast(sender, RegExTextBox2)
            If txt.IsValid Then
                mEP.SetError(txt, String.Empty)
            Else
                mEP.SetError(txt, txt.GetErrorMessage())
            End If
        End If

        modifica(True)

    End Sub

    Private Sub cmbProtocol_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbProtocol.SelectedIndexChanged
        updateUI()
        modifica(True)


    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' OK writes back only when there are unsaved valid changes, but it always closes the
        ' dialog with OK.
        If mModificato AndAlso mIsOK Then
            formForm()
            modifica(False)
        End If

        DialogResult = System.Windows.Forms.DialogResult.OK

        Me.Close()

    End Sub


    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click

        formForm()
        modifica(False)
    End Sub


    Private Sub btnProgettoZNET_Click(sender As Object, e As EventArgs) Handles btnProgettoZNET.Click
        Using ofd As New OpenFileDialog()

        ofd.Filter = getExtensionFilter()
        ofd.FilterIndex = 1
        ofd.RestoreDirectory = True
        ofd.CheckFileExists = True
        ofd.InitialDirectory = mPrj.DR.Folder
        ofd.FileName = txtProgettoZNET.Text

        If ofd.ShowDialog() = DialogResult.OK Then
            'set ProgettoZNET as absolute path
            txtProgettoZNET.Text = mPrj.DR.GetProgettoZNET_Abs(ofd.FileName)

            ' Read before the protocol is set, so the TCP fields can be filled afterwards from the
            ' file's TCP options.
            Dim tw As TWS = getTWS(txtProgettoZNET.Text)

            ' Index 1 selects the TCP protocol when the configuration says Modbus TCP, otherwise
            ' serial (0). The index change runs updateUI and modifica.
            If Config.IsModbusTCP Then
                cmbProtocol.SelectedIndex = 1
            Else
                cmbProtocol.SelectedIndex = 0
            End If

            If tw IsNot Nothing Then
                With tw.Opzioni.ParametriTcp
                    txtTCPAddress.Text = .Address
                    txtTCPPort.Value = .Port
                    txtTimeout.Value = .Timeout
                End With
            End If
        End If
        End Using
    End Sub


    ''' <summary>
    ''' Returns Nothing when the path is blank, the file is missing, or reading it throws; otherwise
    ''' returns the parsed object for recorder use.
    ''' </summary>
    Private Function getTWS(file As String) As TWS
        Dim twsFile As New TWS(modMainDR.Logger)

        If file.IsNotEmptyOrWhiteSpace AndAlso IO.File.Exists(file) Then
            Try
                twsFile.Leggi(file, False, TWS.TargetType.Recorder)
            Catch ex As Exception
                twsFile = Nothing
            End Try
        Else
            twsFile = Nothing
        End If

        Return twsFile
    End Function

    Private Function getExtensionFilter() As String
        ' Needs at least two extensions, each beginning with one character that Substring(1)
        ' drops. For ".a" and ".b" the filter becomes "Files ZNET (*.a;*.b)|*.a;*.b|File a
        ' (*.a)|*.a|File b (*.b)|*.b", with the combined entry first (FilterIndex 1).
        Dim exts = Configuration.ZNET_Extensions.ToArray

        Dim filter As String = "Files ZNET (*{0};*{1})|*{0};*{1}".FormatWith(exts(0), exts(1))
        Dim filterZPRJ As String = "File {0} (*{1})|*{1}".FormatWith(exts(0).Substring(1), exts(0))
        Dim filterZEV As String = "File {0} (*{1})|*{1}".FormatWith(exts(1).Substring(1), exts(1))

        Return filter & "|" & filterZPRJ & "|" & filterZEV
    End Function

#End Region

End Class
End Namespace
