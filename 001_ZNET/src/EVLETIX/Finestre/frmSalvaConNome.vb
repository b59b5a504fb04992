' A modal dialog that asks for a new project file name, prefilled with the caller's name. Each
' edit revalidates the name against the RegExTextBox2 rule. It also lists the project's DR folder
' for files with the EVLETIX_EXT_DR extension, and OK stays disabled if any of them already has
' that name. OK stores the text, which the caller reads through FileName.
Imports Landador.Controlli
Imports Res.CommonRes

Namespace EVLETIX.Finestre
Public Class frmSalvaConNome

    Private mLog As Landador.McLog.Log
    Private mEP As New ErrorProvider(Me)
    Private mFileName As String = String.Empty

    Private Sub frm_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyClass.KeyUp
        If e.KeyCode = Keys.F1 Then
            Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString(), Nothing)
        End If
    End Sub
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString(), Nothing)
    End Sub

    Public Sub New(ByVal nomeIniziale As String)
        InitializeComponent()
        ' When nomeIniziale differs from the designer text, this assignment raises TextChanged, so
        ' validazione sets the OK state before the form is shown.
        txtNomeProgetto.Text = nomeIniziale
    End Sub

    Public ReadOnly Property FileName() As String
        Get
            Return mFileName
        End Get
    End Property

    Private Sub validazione(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNomeProgetto.TextChanged
        If TypeOf sender Is RegExTextBox2 Then
            Dim rtxt As RegExTextBox2 = DirectCast(sender, RegExTextBox2)
            If rtxt.IsValid Then
                mEP.SetError(rtxt, String.Empty)
            Else
                mEP.SetError(rtxt, rtxt.GetErrorMessage)
            End If
        End If

        ' The folder is read again on every keystroke. Directory.GetFiles throws if
        ' ModMainDR.Progetto.DR.Folder does not exist.
        Dim fileList As New List(Of String)
        fileList.AddRange(System.IO.Directory.GetFiles(ModMainDR.Progetto.DR.Folder, "*" & EVLETIX_EXT_DR))
        ' A wildcard search can also return files whose extension only starts with
        ' EVLETIX_EXT_DR; walking backwards keeps RemoveAt from skipping entries.
        For idx As Integer = fileList.Count - 1 To 0 Step -1
            If fileList(idx).EndsWith(EVLETIX_EXT_DR) = False Then
                fileList.RemoveAt(idx)
            End If
        Next

        Dim esiste As Boolean = False
        For idx As Integer = 0 To fileList.Count - 1
            ' Comparison ignores case, so a name differing from an existing file only in case
            ' counts as existing.
            If String.Equals(System.IO.Path.GetFileNameWithoutExtension(fileList(idx)), txtNomeProgetto.Text, System.StringComparison.OrdinalIgnoreCase) Then
                esiste = True
                Exit For
            End If
        Next
        ' For example, if the folder holds "Test" plus EVLETIX_EXT_DR, typing the valid name
        ' "TEST" still leaves OK disabled.
        btnOK.Enabled = txtNomeProgetto.IsValid AndAlso Not esiste
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Set only on OK, so a cancelled dialog returns String.Empty.
        mFileName = txtNomeProgetto.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = IconDataRecorder
    End Sub
End Class
End Namespace
