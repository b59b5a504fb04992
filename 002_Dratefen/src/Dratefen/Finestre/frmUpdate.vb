Namespace Dratefen.Finestre
''' <summary>
''' Form base per la visualizzazione di un messaggio di update di una libreria
''' </summary>
Public Class frmUpdate
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.Owner IsNot Nothing Then Me.Icon = Me.Owner.Icon
    End Sub
    ''' <summary>
    ''' Both buttons close the dialog through their designer DialogResult: Chiudi returns Cancel and
    ''' Download returns OK, so the caller acts on the value returned by ShowDialog.
    ''' </summary>
    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click

    End Sub
    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click

    End Sub

    Public Property LogoImage() As Image
        Get
            Return pbLogo.Image
        End Get
        Set(ByVal value As Image)
            pbLogo.Image = value
        End Set
    End Property


    ''' <summary>
    ''' Titolo is the window caption.
    ''' </summary>
    Public Property Titolo() As String
        Get
            Return Me.Text
        End Get
        Set(ByVal value As String)
            Me.Text = value
        End Set
    End Property
    Public Property VersioneAttuale() As String
        Get
            Return Me.lblVersioneAttuale.Text
        End Get
        Set(ByVal value As String)
            Me.lblVersioneAttuale.Text = value
        End Set
    End Property
End Class
End Namespace
