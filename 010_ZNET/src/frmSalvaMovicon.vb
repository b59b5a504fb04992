' Lets the user choose a folder. The constructor shows the starting path and presets the folder
' browser, FileName reports the label's final text, and the browse button overwrites that text
' only on OK. F1 and the help button open the help topic held in the form's Tag.
Imports System.IO

Public Class frmSalvaMovicon

    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If (e.KeyCode = Keys.F1) Then Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
    End Sub

    Dim mLog As Landador.McLog.Log
    Dim EP As New ErrorProvider(Me)

    Public Sub New(ByVal log As Landador.McLog.Log, ByVal dirIniziale As String)
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        'Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent()
        Me.mLog = log

        Me.lblCartellaProgetti.Text = dirIniziale
        If Directory.Exists(dirIniziale) Then
            fbd.SelectedPath = dirIniziale
        Else
            ' If the path is not an existing folder, its parent is tried; otherwise the browser
            ' keeps its default.
            If Directory.Exists(Path.GetDirectoryName(dirIniziale)) Then Me.fbd.SelectedPath = Path.GetDirectoryName(dirIniziale)
        End If
    End Sub

    Public ReadOnly Property FileName() As String
        Get
            ' If the label is unchanged, the starting path is returned, even if it was never
            ' checked to exist.
            Return Me.lblCartellaProgetti.Text
        End Get
    End Property

    Private Sub btnCartellaProgetti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCartellaProgetti.Click
        If fbd.ShowDialog() = DialogResult.OK Then Me.lblCartellaProgetti.Text = fbd.SelectedPath
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
        Me.Text = Me.Text.Replace("TWS", Res.CommonRes.ZNET_Name)
    End Sub

End Class
