''' <summary>
''' A dialog for the program's general settings. On load it copies the language, project folder and
''' tool paths from Config into its controls. The browse buttons change only those controls, and
''' Apply writes them back to Config and saves. OK runs Apply and then closes; Cancel closes without
''' writing, so browse choices made since the last Apply are lost. F1 and the Help button both open
''' the help topic named by the form's Tag.
''' </summary>
Public Class frmOpzioniGenerali

    ''' <summary>
    ''' Set only in Apply and never reset, so it stays True even if a later Apply brings back the
    ''' original language.
    ''' </summary>
    Private mLanguageEdited As Boolean

    ''' <summary>True once Apply has stored a language other than the one in use: the caller offers a restart.</summary>
    Public ReadOnly Property LanguageEdited() As Boolean
        Get
            Return mLanguageEdited
        End Get
    End Property

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' Apply uses neither argument, so passing Nothing saves exactly what the Apply button
        ' would before closing.
        btnApplica_Click(Nothing, Nothing)
        Close()
    End Sub

    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        ' Relies on the combo items being in enum order: index 0 is Italian and 1 is English, as
        ' added in load.
        Dim lingua As Config.Languages = CType(cmbLingua.SelectedIndex, Config.Languages)
        ' Compared before Config.Language is overwritten; swapping these lines would never flag
        ' the change.
        If lingua <> Config.Language Then mLanguageEdited = True
        Config.Language = lingua

        Config.CartellaProgetti = lblCartellaProgetti.Text

        ' The PLC workbench (Straton), Codesys and the web/trend viewer paths are kept in Config;
        ' the OPC servers are found from their installation and only shown.
        Config.PathStraton = lblIsaGraf.Text
        Config.PathCodesys = lblCodesys.Text
        Config.PathWebFactory = lblTrendViewer.Text

        ' Called last, once every Config property above holds its new value.
        Config.SalvaImpostazioniGlobali()
    End Sub


    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET

        lblOPClabel.Text = Res.CommonRes.OPCServerName
        lblOPC_IO.Text = Res.CommonRes.OPCServerIOName

        cmbLingua.Items.Add("Italiano (Italian)")
        cmbLingua.Items.Add("English")
        ' Uses the same index-to-enum order as Apply, so the saved language reselects its own
        ' entry.
        cmbLingua.SelectedIndex = Config.Language

        lblCartellaProgetti.Text = Config.CartellaProgetti
        lblIsaGraf.Text = Config.PathStraton
        ' The Movicon label starts blank and Apply never stores it, so a path chosen here is not
        ' kept.
        lblMovicon.Text = String.Empty
        lblOPCServer.Text = Config.PathOpcDaServer
        lblOPCServerIO.Text = Config.PathOpcUaServer
        lblCodesys.Text = Config.PathCodesys
        lblTrendViewer.Text = Config.PathWebFactory

    End Sub

    Private Sub cmdAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
        Close()
    End Sub

    Private Sub btnCartellaProgetti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCartellaProgetti.Click
        SFB.BrowseFlags = Landador.Controlli.BrowseFlags.ReturnOnlyFSDirs
        SFB.Title = TestiNs.TestiLoc.Common.TitoloSFBFormat(Res.CommonRes.PLCName)
        ' The folder is taken only when the dialog reports success; otherwise the label keeps its
        ' previous value.
        If SFB.ShowDialog(Me) Then
            lblCartellaProgetti.Text = SFB.FolderPath
        End If
    End Sub

    Private Sub SFB_Initialized(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SFB.Initialized
        ' Preselects the folder already shown, so the browser opens where the current project
        ' folder is.
        SFB.SetSelection(lblCartellaProgetti.Text)
    End Sub

    Private Sub programmi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMovicon.Click, btnIsagraf.Click, btnOPCServer.Click, btnOPCServerIO.Click, btnCodesys.Click, btnTrendViewer.Click

        Dim strExe As String = String.Empty
        Dim strTitolo As String = String.Empty
        Dim ofd As New OpenFileDialog
        Dim pathApplicazione As Label = Nothing
        Dim btn As Button = sender

        ' Matches on control Name strings, so renaming a button in the designer leaves
        ' pathApplicazione as Nothing for it.
        Select Case btn.Name
            Case "btnTrendViewer"
                strExe = "TrendViewer"

                strTitolo = Res.CommonRes.TrendViewerName

                pathApplicazione = lblTrendViewer

            Case "btnOPCServerIO"
                strExe = Res.CommonRes.OPCServerIOFileName
                strTitolo = Res.CommonRes.OPCServerIOName
                pathApplicazione = lblOPCServerIO

            Case "btnOPCServer"
                strExe = Res.CommonRes.OPCServerFileName
                strTitolo = Res.CommonRes.OPCServerName

                pathApplicazione = lblOPCServer

            Case "btnMovicon"
                strExe = "MOVICON"
                strTitolo = "Movicon"

                pathApplicazione = lblMovicon

            Case "btnIsagraf"
                strExe = "Wspm1edt"
                strTitolo = "IsaGraf"

                pathApplicazione = lblIsaGraf
            Case "btnCodesys"
                strExe = "Codesys"
                strTitolo = "Codesys"

                pathApplicazione = lblCodesys
        End Select

        With ofd

            .CheckFileExists = True

            .Title = TestiNs.TestiLoc.Common.PercorsoApplicazione
            ' An unusable path in the label is ignored, and the dialog keeps its default starting
            ' folder.
            Try
                .InitialDirectory = System.IO.Path.GetDirectoryName(pathApplicazione.Text)
            Catch ex As Exception


            End Try

            .FileName = pathApplicazione.Text
            ' For the Codesys button this gives "Codesys|Codesys.exe", so the dialog lists only
            ' files with that exact name.
            .Filter = strTitolo & "|" & strExe & ".exe"

            .FilterIndex = 1
            .AddExtension = True

            ' Only the label changes here; Config is updated when Apply runs.
            If .ShowDialog = DialogResult.OK Then
                pathApplicazione.Text = .FileName
            End If
        End With

    End Sub


    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F1 Then
            Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
    End Sub


    Public Sub New()

        ' Questa chiamata è richiesta da Progettazione Windows Form.
        InitializeComponent()

    End Sub

End Class
