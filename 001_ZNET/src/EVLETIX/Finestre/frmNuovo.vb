' A modal dialog that collects a name and a folder for a new project. On load, the folder label is
' filled from Setting.CartellaProgetti, and a folder browser can replace it. Each edit to the name
' text box sets or clears an ErrorProvider icon and enables OK only while the name is valid. OK
' copies the name and folder into fields that the caller reads through FileName and Cartella after
' ShowDialog returns OK.
Imports Res.CommonRes
Imports EVLETIX.ModProgetto
Imports TestiLoc = EVLETIX.TestiNs.TestiLoc.Common
Imports Landador.Utility
Imports Landador.Utility.StringUtils
Imports Landador.Controlli
Imports Landador.Strumenti

Namespace EVLETIX.Finestre
Public Class frmNuovo

    Private mLog As Landador.McLog.Log
    ''' <summary>
    ''' An empty message passed to SetError removes the icon, so one provider serves both the error
    ''' and cleared states.
    ''' </summary>
    Private mEP As New ErrorProvider(Me)
    Private mFileName As String = String.Empty
    Private mCartella As String = String.Empty

    Private Sub frm_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyClass.KeyUp
        If e.KeyCode = Keys.F1 Then
            Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString(), Nothing)
        End If
    End Sub
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString(), Nothing)
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Public ReadOnly Property FileName() As String
        Get
            Return mFileName
        End Get
    End Property

    Public ReadOnly Property Cartella() As String
        Get
            Return mCartella
        End Get
    End Property

    ''' <summary>
    ''' Runs on every change to txtNomeProgetto. The sender check lets the same handler serve any
    ''' RegExTextBox2 it is attached to, while the OK state always follows txtNomeProgetto.
    ''' </summary>
    Private Sub validazione(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNomeProgetto.TextChanged
        If TypeOf sender Is RegExTextBox2 Then
            Dim rtxt As RegExTextBox2 = DirectCast(sender, RegExTextBox2)
            If rtxt.IsValid Then
                mEP.SetError(rtxt, String.Empty)
            Else
                mEP.SetError(rtxt, rtxt.GetErrorMessage)
            End If
        End If
        btnOK.Enabled = txtNomeProgetto.IsValid
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Values are copied only here, so after a cancel both properties return String.Empty.
        mFileName = txtNomeProgetto.Text
        mCartella = lblCartellaProgetti.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = IconDataRecorder
        lblCartellaProgetti.Text = Setting.CartellaProgetti
        ' Repeats the validation rule at load, because TextChanged may not fire for the designer's
        ' initial text.
        btnOK.Enabled = txtNomeProgetto.IsValid
    End Sub

    Private Sub btnCartellaProgetti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCartellaProgetti.Click
        Dim fldDlg As New FolderBrowserDialog
        fldDlg.ShowNewFolderButton = True
        fldDlg.RootFolder = System.Environment.SpecialFolder.Desktop
        ' Opens the browser at the folder currently shown, so a user who confirms without browsing
        ' keeps it.
        fldDlg.SelectedPath = lblCartellaProgetti.Text
        fldDlg.Description = TestiLoc.CartellaDeiProgetti
        ' Cancelling leaves the label, and so Cartella, unchanged.
        If fldDlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            lblCartellaProgetti.Text = fldDlg.SelectedPath
        End If
    End Sub
End Class
End Namespace
