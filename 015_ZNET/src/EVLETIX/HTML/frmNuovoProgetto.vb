' Collects a new project's name, an address and a project folder. Loading fills the folder from
' the saved setting, and each edit to the two validated text boxes refreshes their error marks and
' the OK button. Browsing opens a folder dialog that starts at the current folder and writes the
' chosen path back.
Imports Landador.Controlli

Namespace EVLETIX.HTML
Friend Class frmNuovoProgetto
    Inherits System.Windows.Forms.Form

#Region "FIELDS"

    Private EP As New ErrorProvider(Me)
    Private mPsswd As String

#End Region

#Region "CONSTRUCTORS"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()


    End Sub

#End Region

#Region "METHODS"

    ''' <summary>
    ''' Shared by both text boxes, so sender must be a RegExTextBox2. OK is re-evaluated from both
    ''' boxes, so a valid name with an invalid address still leaves OK disabled.
    ''' </summary>
    Private Sub ValidazioneIP(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIndirizzoTWS.TextChanged, txtNomeProgetto.TextChanged
        Dim RET As RegExTextBox2 = CType(sender, RegExTextBox2)
        If RET.IsValid = True Then
            EP.SetError(RET, String.Empty)
        Else
            EP.SetError(RET, RET.GetErrorMessage)
        End If
        btnOK.Enabled = txtIndirizzoTWS.IsValid AndAlso txtNomeProgetto.IsValid
    End Sub

#End Region

#Region "EVENTS"

    Private Sub btnSfoglia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSfoglia.Click
        With SFB
            SFB.BrowseFlags = BrowseFlags.brsRetOnlyFS Or BrowseFlags.brsShowNewFolderButton
            SFB.Title = Testi.NuovoProgetto
            ' Cancelling the dialog leaves the previous folder unchanged.
            If SFB.ShowDialog(Me) Then
                txtDirProgetti.Text = SFB.FolderPath
            End If
        End With
    End Sub

    Private Sub NuovoProgetto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconWebEditor
        Me.txtNomeProgetto.Text = ""
        Me.txtDirProgetti.Text = Setting.CartellaProgetti
    End Sub

    ''' <summary>
    ''' Raised once the dialog is ready, so browsing starts at the folder already shown, initially
    ''' the saved setting.
    ''' </summary>
    Private Sub SFB_Initialized(ByVal sender As Object, ByVal e As System.EventArgs) Handles SFB.Initialized
        SFB.SetSelection(Me.txtDirProgetti.Text)
    End Sub

#End Region

End Class
End Namespace
