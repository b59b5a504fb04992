' Dialog for choosing where a new project is saved: the user picks a parent folder, which starts
' at the configured projects folder, and types a project name that a regex text box validates. OK
' joins the folder and the name into a path. If a folder with that name already exists, the user
' must confirm, and the old folder is then deleted with its contents. The new folder is created,
' and the dialog closes with OK. The caller then reads the full path from FileName.
Namespace Finestre
Public Class frmSalvaConNome
    Private mLog As Landador.McLog.Log
    ''' <summary>
    ''' Shows an error icon next to the name box while its text fails validation; validazione sets
    ''' and clears it.
    ''' </summary>
    Private mEP As New System.Windows.Forms.ErrorProvider(Me)
    ''' <summary>
    ''' Stays empty until OK gets past the parent-folder check; it then holds the parent folder, a
    ''' backslash and the project name.
    ''' </summary>
    Private mFileName As String = String.Empty
    Private mTipoProgetto As Int32 = -1

    Private mIsS401 As Boolean


    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Windows.Forms.Keys.F1 Then
            ' The help topic key comes from the form's Tag, so Tag must be set, or ToString fails
            ' on Nothing.
            Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
    End Sub

    Public Sub New(ByVal log As Landador.McLog.Log)
        Me.InitializeComponent()
        Me.mLog = log
    End Sub

    Public ReadOnly Property FileName() As String
        Get
            Return Me.mFileName
        End Get
    End Property

    ''' <summary>
    ''' Runs on every keystroke. The error icon is cleared as soon as the text is valid, and OK is
    ''' enabled only while the name matches its pattern.
    ''' </summary>
    Private Sub validazione(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNomeProgetto.TextChanged
        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            Dim rxt As Landador.Controlli.RegExTextBox2 = CType(sender, Landador.Controlli.RegExTextBox2)
            If rxt.IsValid Then
                mEP.SetError(rxt, String.Empty)
            Else
                mEP.SetError(rxt, rxt.GetErrorMessage)
            End If
        End If

        Me.btnOK.Enabled = Me.txtNomeProgetto.IsValid
    End Sub

    Private Sub btnCartellaProgetti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCartellaProgetti.Click
        Dim fbdCartellaProgetti As New System.Windows.Forms.FolderBrowserDialog()

        fbdCartellaProgetti.ShowNewFolderButton = True
        fbdCartellaProgetti.RootFolder = System.Environment.SpecialFolder.Desktop
        ' The browser opens at the folder currently shown, so browsing continues from the last
        ' choice.
        fbdCartellaProgetti.SelectedPath = Me.lblCartellaProgetti.Text
        fbdCartellaProgetti.Description = TestiNs.TestiLoc.Common.CartellaDeiProgetti

        If fbdCartellaProgetti.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Me.lblCartellaProgetti.Text = fbdCartellaProgetti.SelectedPath
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' If the parent folder was removed or mistyped, the dialog stays open.
        If System.IO.Directory.Exists(Me.lblCartellaProgetti.Text) = False Then
            MessageBox.Show(TestiNs.TestiLoc.Common.BadCartellaProgetti, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        ' For example, parent folder D:\Progetti and name Pompa give D:\Progetti\Pompa.
        mFileName = Me.lblCartellaProgetti.Text & "\" & Me.txtNomeProgetto.Text
        ' Answering No returns without closing, so the user can type another name.
        If System.IO.Directory.Exists(mFileName) Then
            If MessageBox.Show(TestiNs.TestiLoc.Common.ProgettoPresente, _
                                Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then

                ' A failed delete is logged and shown, and the dialog stays open so the old
                ' folder is not reused.
                Try
                    System.IO.Directory.Delete(mFileName, True)
                Catch ex As Exception
                    mLog.WriteError(ex.Message)
                    MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End Try
            Else
                Return
            End If
        End If

        ' The folder is created before DialogResult is set, so a path the caller reads from
        ' FileName already exists on disk.
        System.IO.Directory.CreateDirectory(mFileName)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
        ' The "TWS" placeholder in the designer title is replaced with the product name.
        Me.Text = Me.Text.Replace("TWS", Res.CommonRes.ZNET_Name)

        Me.lblCartellaProgetti.Text = Config.CartellaProgetti
    End Sub

End Class
End Namespace
