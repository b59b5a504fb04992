' Dialog that asks for a new file name. The current name comes in through the constructor,
' prefills the text box on load and is inserted into the title label. Every edit is revalidated,
' and OK becomes enabled only for a valid name that differs from the current one. Clicking OK
' copies the text into NewFileName and closes with DialogResult.OK; otherwise NewFileName stays
' Nothing.
Imports Landador.Extensions
Namespace Finestre
Public Class frmCambiaNome

    Private mFileName As String
    Private mNewFileName As String
    ''' <summary>
    ''' Shows the text box's validation message next to it, and clears it once the input becomes
    ''' valid.
    ''' </summary>
    Private mEP As New ErrorProvider(Me)

    Public Sub New(ByVal filename As String)
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere il codice di inizializzazione in questo punto.
        mFileName = filename
    End Sub

    ''' <summary>
    ''' F1 and the Help button open the same help topic, keyed by the form's Tag, so Tag must be set
    ''' or ToString throws.
    ''' </summary>
    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles Me.KeyUp
        If e.KeyCode = Keys.F1 Then
            Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
    End Sub

    Public ReadOnly Property NewFileName() As String
        Get
            Return mNewFileName
        End Get
    End Property

    Private Sub validazione(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles txtNomeProgetto.TextChanged
        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            Dim txt As Landador.Controlli.RegExTextBox2
            txt = sender
            If txt.IsValid Then
                mEP.SetError(txt, String.Empty)
            Else
                mEP.SetError(txt, txt.GetErrorMessage)
            End If
        End If

        ' The comparison is case-sensitive: with an original name "Prog1", typing "Prog1" keeps OK
        ' disabled, while "prog1" enables it if valid.
        btnOK.Enabled = txtNomeProgetto.IsValid AndAlso txtNomeProgetto.Text <> mFileName
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        mNewFileName = txtNomeProgetto.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
        ' The label's designer text acts as the format template for the current name, and setting
        ' the text box afterwards fires validazione, which leaves OK disabled at start.
        lblTitolo.Text = lblTitolo.Text.FormatWith(mFileName)
        txtNomeProgetto.Text = mFileName
    End Sub
End Class
End Namespace
