' Asks for a new project's name and its parent folder, then creates the project directory. The
' name box is validated on every keystroke, and OK is enabled only while it is valid. The folder
' comes from Config and can be changed through the SFB browser, which opens on the current folder.
' On OK the path is checked and built, an existing directory is optionally deleted, and a fresh
' one is created. FileName then gives the full path.
Imports Landador.RegularExpressions.RegExp.Patterns
Imports Landador.McLog
Imports Landador.Controlli
Imports System.IO

Public Class frmSalvaConNome
    Private mLog As Log
    Private mEP As New ErrorProvider(Me)
    Private mFileName As String = String.Empty
    Private mTipoProgetto As Integer = -1
    Private mIsS401 As Boolean


#Region "Implemento l'Help"
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(Tag.ToString, Nothing)
    End Sub

    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.F1 Then Config.HTMLHelp.VisualizzaTopic(Tag.ToString, Nothing)
    End Sub
#End Region

    Public Sub New(ByVal log As Log)
        ' La chiamata è richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent().
        mLog = log

    End Sub

    ReadOnly Property FileName() As String
        Get
            Return mFileName
        End Get
    End Property

    ''' <summary>
    ''' Setting an empty error string removes the provider's icon. The OK button follows IsValid
    ''' even when the sender is not a RegExTextBox2.
    ''' </summary>
    Private Sub validazione(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNomeProgetto.TextChanged

        If (TypeOf sender Is RegExTextBox2) Then
            Dim c As RegExTextBox2 = CType(sender, RegExTextBox2)

            If (c.IsValid) Then
                mEP.SetError(c, String.Empty)
            Else
                mEP.SetError(c, c.GetErrorMessage)
            End If
        End If

        btnOK.Enabled = txtNomeProgetto.IsValid
    End Sub

    Private Sub btnCartellaProgetti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCartellaProgetti.Click
        SFB.BrowseFlags = BrowseFlags.BIF_RETURNONLYFSDIRS
        SFB.Title = TestiNs.TestiLoc.Common.TitoloSFBFormat(Res.CommonRes.ZNET_Name)

        ' The label changes only when the browser is confirmed, so cancelling keeps the previous
        ' folder.
        If SFB.ShowDialog(Me) Then
            lblCartellaProgetti.Text = SFB.FolderPath
        End If
    End Sub

    Private Sub SFB_Initialized(ByVal sender As Object, ByVal e As System.EventArgs) Handles SFB.Initialized
        ' Raised when the browser opens, so it starts on the folder already shown.
        SFB.SetSelection(lblCartellaProgetti.Text)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' The folder may come straight from Config, so it is checked again here before anything is
        ' created.
        If Not Directory.Exists(lblCartellaProgetti.Text) Then
            MessageBox.Show(TestiNs.TestiLoc.Common.BadCartellaProgetti, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        ' For example, "C:\Progetti" and "Demo" give "C:\Progetti\Demo". FileName holds this value
        ' even if the user then declines the overwrite.
        mFileName = lblCartellaProgetti.Text & "\" & txtNomeProgetto.Text

        If Directory.Exists(mFileName) Then
            If MessageBox.Show(TestiNs.TestiLoc.Common.ProgettoPresente, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                Try
                    ' The delete is recursive and removes the whole existing project. On failure
                    ' the error is logged and shown, and the dialog stays open.
                    Directory.Delete(mFileName, True)
                Catch ex As Exception
                    mLog.WriteError(ex.Message)
                    MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End Try
            Else
                Return
            End If
        End If

        ' Exceptions from creating the directory are not caught here. DialogResult is set only
        ' after the directory is created.
        Directory.CreateDirectory(mFileName)
        DialogResult = DialogResult.OK
    End Sub


    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Icon = Res.CommonRes.IconZNET
        Text = Text.Replace("TWS", Res.CommonRes.ZNET_Name)
        ' Load runs before the user can browse, so SFB_Initialized always has a starting folder.
        lblCartellaProgetti.Text = Config.CartellaProgetti
    End Sub

End Class
