' Runs a wizard dialog that creates the folder for a new project and reports the chosen settings
' back to the caller. Typing a valid name enables the project buttons. The IO-only button creates
' a project straight away, while the CPU path leads through type, target and settings pages.
' Choosing the Codesys or Straton type swaps the target list, and each target change rewires the
' page links and FTP defaults. Every path ends in creaProgetto, which sets DialogResult to OK only
' after the folder exists, so the caller should read the properties only on an OK result.
Imports Landador.McLog
Imports Landador.Utils
Imports Landador.Utils.BitUtils
Imports Landador.Extensions
Imports ZNET.TWS
Imports ZNET.TestiNs

Namespace Finestre
Partial Public Class frmNuovoProgettoWiz
    Inherits Form


#Region "Costruttore"
    Public Sub New(ByVal log As Log)

        ' Il metodo chiamata è richiesto dalla finestra di progettazione
        InitializeComponent()

        ' Aggiungere il codice di inizializzazione dopo la chiamata InitializeComponent
        mLog = log

    End Sub
#End Region

#Region "Tipi"
    ''' <summary>
    ''' Records how the project is populated: the offline, bus and empty-project buttons set
    ''' InserimentoOffline, ScansioneBus and Nessuna in turn.
    ''' </summary>
    Public Enum TipoScansione As Integer
        Nessuna = 0
        InserimentoOffline = 1
        ScansioneBus = 2
    End Enum
#End Region

#Region "Variabili Private"
    Private mEP As New ErrorProvider(Me)
    Private mLog As Log
    Private mFileName As String = String.Empty
    ''' <summary>
    ''' Stays -1 until creaProgetto succeeds, then holds the Config.TipiProgetto value that was
    ''' passed in.
    ''' </summary>
    Private mTipoProgetto As Integer = -1
    Private mIsCodesys As Boolean = False
    Private mTarget As TWS.TargetType = TargetType.TWS_NONE
    ''' <summary>
    ''' The Finish button does not set this field, so a project finished from the wizard keeps
    ''' ScansioneBus unless one of the three scan buttons was clicked before.
    ''' </summary>
    Private mScansione As TipoScansione = TipoScansione.ScansioneBus
#End Region

#Region "Proprieta"
    Public ReadOnly Property FileName() As String
        Get
            Return mFileName
        End Get
    End Property

    Public ReadOnly Property TipoProgetto() As Integer
        Get
            Return mTipoProgetto
        End Get
    End Property

    Public ReadOnly Property IsCodesys() As Boolean
        Get
            Return mIsCodesys
        End Get
    End Property

    Public ReadOnly Property Target() As TWS.TargetType
        Get
            Return mTarget
        End Get
    End Property

    Public ReadOnly Property Scansione() As TipoScansione
        Get
            Return mScansione
        End Get
    End Property


#End Region

#Region "Eventi Form"
    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'assegno al form l'icona dell'applicazione
        Icon = Res.CommonRes.IconZNET
        ' carico nel combo l'elenco dei target supportati
        ControlUtils.SetDataSourceCombo(cmbTarget, ZNET.Config.Tabelle.TargetTypeTWS4)
        ' Selecting index 0 raises cmbTarget_SelectedIndexChanged while mIsCodesys is still False,
        ' so mTarget, the photo and the Straton page links are set before the user picks anything.
        cmbTarget.SelectedIndex = 0

        ' carico nel combo l'elenco dei baud rate supportati
        ControlUtils.LoadComboBox(cmbBaudRate, ZNET.Config.Tabelle.Baudrate)
        ControlUtils.LoadComboBox(cmbBaudRate4, ZNET.Config.Tabelle.Baudrate)

        ' Selection is by the item string, so it only takes effect if the baud rate table holds
        ' the text "38400".
        cmbBaudRate.SelectedItem = "38400"
        cmbBaudRate4.SelectedItem = "38400"

        txtTimeout.Text = Config.Costante.TWS.Parametro(0).Default.ToString

        'Ftp type
        Dim col As ComboBox.ObjectCollection = cmbFtpPrococol.Items
        col.Add("FTP")
        col.Add("SFTP")
        ' Setting index 0 raises cmbFtpPrococol_SelectedIndexChanged, which puts 21 in the port
        ' box; the HTTP combo below gets 80 the same way.
        cmbFtpPrococol.SelectedIndex = 0

        col = cmbHttpProtocol.Items
        col.Add("HTTP")
        col.Add("HTTPS")
        cmbHttpProtocol.SelectedIndex = 0

        'visualizzo la cartella dei progetti
        lblCartellaProgetti.Text = Config.CartellaProgetti
        ' The Codesys path can only be entered when Config.Tws5Enabled is true.
        btnCodesys.Enabled = Config.Tws5Enabled

        ActiveControl = txtNomeProgetto

    End Sub

    Private Sub validazione(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNomeProgetto.TextChanged
        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            Dim txt As Landador.Controlli.RegExTextBox2 = CType(sender, Landador.Controlli.RegExTextBox2)
            If txt.IsValid Then
                mEP.SetError(txt, String.Empty)
            Else
                mEP.SetError(txt, Dratefen.Testi.TestiCommon.ErrorProjectNameFormat)
            End If
        End If

        ' Both creation paths depend on a valid name, so the buttons follow IsValid on every
        ' keystroke.
        If sender Is txtNomeProgetto Then
            btnProjectIO.Enabled = txtNomeProgetto.IsValid
            btnProjectCPU.Enabled = btnProjectIO.Enabled
        End If
    End Sub

    Private Sub btnCartellaProgetti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCartellaProgetti.Click
        'apro finestra per la selezione della cartella di Default
        Dim folder As New FolderBrowserDialog
        folder.ShowNewFolderButton = True
        folder.RootFolder = Environment.SpecialFolder.Desktop
        folder.SelectedPath = lblCartellaProgetti.Text
        folder.Description = TestiLoc.Common.CartellaDeiProgetti
        If folder.ShowDialog(Me) = DialogResult.OK Then
            'visualizzo la cartella dei progetti
            lblCartellaProgetti.Text = folder.SelectedPath
        End If
    End Sub

    Private Sub wizard_ClickCancel(ByVal sender As Object, ByVal e As System.EventArgs) Handles wizard.ClickCancel
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' The CPU path only advances the wizard; nothing is created until a scan button or Finish is
    ''' used.
    ''' </summary>
    Private Sub btnProjectCPU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProjectCPU.Click
        wizard.GotoPage(pgTipo)
    End Sub


    Private Sub btnProjectIO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProjectIO.Click
        'Creo un progetto di sola IO Zimo
        creaProgetto(Config.TipiProgetto.ZNETIO, False, TargetType.TWS_NONE)
    End Sub

    ''' <summary>
    ''' mIsCodesys must be set before the target list is reloaded, because the SelectedIndex change
    ''' below runs the target handler, which picks the settings page from this flag.
    ''' </summary>
    Private Sub btnCodesys_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCodesys.Click
        mIsCodesys = True
        cmbTarget.SelectedIndex = -1
        ControlUtils.SetDataSourceCombo(cmbTarget, ZNET.Config.Tabelle.TargetTypeTWS5)
        gbUser.Text = "Admin"
        txtUser.Text = "admin"
        txtPassword.Text = "admin"

        ' In the Codesys branch the target handler leaves the user box alone, so the
        ' "Admin"/"admin" values set above remain.
        cmbTarget.SelectedIndex = 0
        wizard.GotoPage(pgTarget)
    End Sub

    Private Sub btnStraton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStraton.Click
        mIsCodesys = False

        ' For TWS_TMLIB and TWS_TMV2 the target handler then overwrites the user box with the Http
        ' caption and the admin credentials.
        cmbTarget.SelectedIndex = -1
        ControlUtils.SetDataSourceCombo(cmbTarget, ZNET.Config.Tabelle.TargetTypeTWS4)
        cmbTarget.SelectedIndex = 0

        wizard.GotoPage(pgTarget)
    End Sub

    Private Sub btnInserimentoOffline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInserimentoOffline.Click
        mScansione = TipoScansione.InserimentoOffline
        creaProgetto(Config.TipiProgetto.ZNET, mIsCodesys, mTarget)
    End Sub

    Private Sub btnInserimentoBus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInserimentoBus.Click
        mScansione = TipoScansione.ScansioneBus
        creaProgetto(Config.TipiProgetto.ZNET, mIsCodesys, mTarget)
    End Sub

    Private Sub btnProgettoVuoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProgettoVuoto.Click
        mScansione = TipoScansione.Nessuna
        creaProgetto(Config.TipiProgetto.ZNET, mIsCodesys, mTarget)
    End Sub
#End Region

#Region "Private"
    ''' <summary>
    ''' Needs an existing base folder and a project name. Any existing folder with that name is
    ''' deleted only if the user answers Yes. The properties and DialogResult are written only at
    ''' the end, after every step has succeeded.
    ''' </summary>
    Private Sub creaProgetto(ByVal tipo As Config.TipiProgetto, ByVal isCodesys As Boolean, ByVal target As TargetType)
        Try
            ' verifico l'esistenza della cartella
            If Not IO.Directory.Exists(lblCartellaProgetti.Text) Then
                MessageBox.Show(TestiLoc.Common.BadCartellaProgetti, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' mFileName is built in two steps. With base "C:\Prog" and name "Alfa" it first holds
            ' the folder "C:\Prog\Alfa".
            mFileName = lblCartellaProgetti.Text & "\" & txtNomeProgetto.Text

            ' se il progetto esiste già o lo elimino o non continuo
            If IO.Directory.Exists(mFileName) Then
                If MessageBox.Show(TestiLoc.Common.ProgettoPresente, Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                    Try
                        ' If the delete fails, the error is logged and shown, and the project is
                        ' not created.
                        IO.Directory.Delete(mFileName, True) ' tolgo la cartella
                    Catch ex As Exception
                        mLog.WriteError(ex.Message)
                        MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                Else
                    Exit Sub ' non continuo
                End If
            End If

            IO.Directory.CreateDirectory(mFileName)

            ' It then becomes "C:\Prog\Alfa\Alfa" followed by the extension that EXT_PROGETTO
            ' returns for tipo.
            mFileName &= "\" & txtNomeProgetto.Text & AppRes2.EXT_PROGETTO(tipo)

            mTipoProgetto = tipo
            mIsCodesys = isCodesys
            mTarget = target

            ' Setting DialogResult to a value other than None closes a form shown with ShowDialog,
            ' so no explicit Close is needed here.
            DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            'loggo l'errore
            mLog.WriteException(ex.Message)
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region


    Private Sub cmbTarget_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTarget.SelectedIndexChanged
        ' The photo is looked up by the resource name "Foto_" plus the enum name. For TWS_TMV2 the
        ' name is "Foto_TWS_TMV2". A missing resource gives Nothing and leaves the picture empty.
        mTarget = CType(cmbTarget.SelectedValue, TargetType)

        'visualizzo la foto corrispondente alla CPU selezionata
        pbCPU.Image = CType(Risorse.AppRes.ResourceManager.GetObject("Foto_" & mTarget.ToString), Bitmap)

        'Modifico i collegamenti delle pagine in base al target selezionato

        'Caso CODESys
        If mIsCodesys Then
            ' pgModuli.PreviousPage always mirrors pgTarget.NextPage, so Back from the modules
            ' page returns to the same settings page that was shown.
            pgTarget.NextPage = pgSetting
            pgModuli.PreviousPage = pgSetting
        Else ' pagine vecchio protocollo str204
            ' TWS_TMLIB and TWS_TMV2 use pgSetting with HTTP credentials. All other Straton
            ' targets go to pgSetting4, the page for the older protocol.
            If mTarget = TargetType.TWS_TMLIB OrElse mTarget = TargetType.TWS_TMV2 Then
                gbUser.Text = " Http"
                txtUser.Text = "admin"
                txtPassword.Text = "admin"
                pgTarget.NextPage = pgSetting
                pgModuli.PreviousPage = pgSetting
            Else
                pgTarget.NextPage = pgSetting4
                pgModuli.PreviousPage = pgSetting4
            End If
        End If

        'Per i target virtuali di codesys, FTP porta default 22
        If mTarget = TargetType.TWS_T411viewCDS_EC _
        OrElse mTarget = TargetType.TWS_T411viewCDS_EP _
        OrElse mTarget = TargetType.TWS_T411viewCDS Then
            ' Index 1 (SFTP) raises the protocol handler, which sets port 22. The combo is then
            ' disabled so these virtual targets cannot switch back to FTP.
            cmbFtpPrococol.SelectedIndex = 1
            cmbFtpPrococol.Enabled = False
            txtFtpPort.SetValue(22)
        Else
            cmbFtpPrococol.Enabled = True
        End If


    End Sub

    ''' <summary>
    ''' Uses whatever mScansione already holds, so Finish alone keeps the default ScansioneBus.
    ''' </summary>
    Private Sub wizard_ClickFinish(ByVal sender As Object, ByVal e As System.EventArgs) Handles wizard.ClickFinish
        'creo il progetto tws5
        creaProgetto(Config.TipiProgetto.ZNET, mIsCodesys, mTarget)
    End Sub

    ''' <summary>
    ''' Index 0 is FTP on standard port 21, and any other index is SFTP on 22. Any port typed by
    ''' hand is overwritten each time the protocol changes.
    ''' </summary>
    Private Sub cmbFtpPrococol_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFtpPrococol.SelectedIndexChanged
        If cmbFtpPrococol.SelectedIndex = 0 Then
            txtFtpPort.Value = 21
        Else
            txtFtpPort.Value = 22
        End If
    End Sub

    ''' <summary>
    ''' Index 0 is HTTP on port 80, and index 1 is HTTPS on port 443.
    ''' </summary>
    Private Sub cmbHttpProtocol_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHttpProtocol.SelectedIndexChanged
        If cmbHttpProtocol.SelectedIndex = 0 Then
            txtHttpPort.Value = 80
        Else
            txtHttpPort.Value = 443
        End If
    End Sub
End Class
End Namespace
