' Shows an about dialog: the caller fills the public properties, which read and write the picture
' box and labels directly, and then calls ShowAbout. On Load the form takes its owner's icon,
' shifts the name and version labels to fit the logo, appends the application name to the caption,
' and finds the clickable part of the info text. The link handlers start the web, mail and info
' targets through the shell.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Drawing
Namespace Dratefen.Finestre
Public Class frmAbout
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Logo width the layout is designed for; a wider image pushes the name and version labels
    ''' right by the excess.
    ''' </summary>
    Private Const LOGOSIZE As Integer = 128
    ''' <summary>
    ''' Blocks until the dialog closes, because it is shown modally over the owner.
    ''' </summary>
    Public Sub ShowAbout(ByRef owner As IWin32Window)
        Me.ShowDialog(owner)
    End Sub

    Public Property BorderStyleImage() As BorderStyle
        Get
            Return pbLogo.BorderStyle
        End Get
        Set(ByVal value As BorderStyle)
            pbLogo.BorderStyle = value
        End Set
    End Property

    Public Property LogoImage() As Image
        Get
            Return pbLogo.Image
        End Get
        Set(ByVal value As Image)
            pbLogo.Image = value
        End Set
    End Property

    Public Property Web() As String
        Get
            Return lblWeb.Text
        End Get
        Set(ByVal value As String)
            lblWeb.Text = value
            ' Makes the whole new text clickable; it must follow the text assignment so the length
            ' matches.
            Me.lblWeb.LinkArea = New LinkArea(0, Me.lblWeb.Text.Length)
        End Set
    End Property
    Public Property Email() As String
        Get
            Return lblMail.Text
        End Get
        Set(ByVal value As String)
            lblMail.Text = value
            Me.lblMail.LinkArea = New LinkArea(0, Me.lblMail.Text.Length)
        End Set
    End Property
    Public Property ApplicationName() As String
        Get
            Return lblApplicazione.Text
        End Get
        Set(ByVal value As String)
            lblApplicazione.Text = value
        End Set
    End Property
    Public Property Version() As String
        Get
            Return lblVersione.Text
        End Get
        Set(ByVal value As String)
            lblVersione.Text = value
        End Set
    End Property
    Public Property Company() As String
        Get
            Return lblAzienda.Text
        End Get
        Set(ByVal value As String)
            lblAzienda.Text = value
        End Set
    End Property

    Public Property Copyright() As String
        Get
            Return lblCopyright.Text
        End Get
        Set(ByVal value As String)
            lblCopyright.Text = value
        End Set
    End Property
    Public Property Info() As String
        Get
            Return lblInfo.Text
        End Get
        Set(ByVal value As String)
            lblInfo.Text = value
        End Set
    End Property

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.Owner IsNot Nothing Then Me.Icon = Me.Owner.Icon
        ' Without a logo, the name and version labels move into the company label's column, with
        ' the name 4 pixels further left.
        If Me.LogoImage Is Nothing Then
            pbLogo.Visible = False
            lblApplicazione.Left = lblAzienda.Left - 4
            lblVersione.Left = lblAzienda.Left
        Else
            ' A 160-pixel-wide logo gives a delta of 32, while a 100-pixel-wide one gives 0, since
            ' narrower logos never pull labels left.
            Dim delta As Integer = Math.Max(Me.LogoImage.Size.Width - LOGOSIZE, 0)
            lblApplicazione.Left = lblApplicazione.Left + delta
            lblVersione.Left = lblApplicazione.Left
        End If
        ' Adds the name to the designer caption rather than replacing it.
        Me.Text = Me.Text + Me.ApplicationName
        ' The link runs from the first "http" to the next space or the end of the text. For
        ' example, "Go http1 ok" gives a LinkArea of (3, 5), and text without "http" gets an empty
        ' area, so nothing is clickable.
        Dim pos As Integer = Me.lblInfo.Text.IndexOf("http")
        If pos < 0 Then
            Me.lblInfo.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
        Else
            Dim pos2 As Integer = Me.lblInfo.Text.IndexOf(" ", pos)
            If pos2 < 0 Then pos2 = Me.lblInfo.Text.Length
            Me.lblInfo.LinkArea = New System.Windows.Forms.LinkArea(pos, pos2 - pos)
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub lblWeb_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblWeb.LinkClicked
        Try
            ' Any failure to launch the address is silently ignored.
            System.Diagnostics.Process.Start(Me.lblWeb.Text)
        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub lblMail_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblMail.LinkClicked
        Try
            ' The mailto prefix makes the shell open the default mail client.
            System.Diagnostics.Process.Start("mailto:" + Me.lblMail.Text)
        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub lblInfo_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblInfo.LinkClicked
        With Me.lblInfo
            ' Launches only the substring chosen as the link area in Load.
            System.Diagnostics.Process.Start(.Text.Substring(.LinkArea.Start, .LinkArea.Length))
            Me.lblInfo.LinkVisited = True
        End With
    End Sub
End Class
End Namespace
