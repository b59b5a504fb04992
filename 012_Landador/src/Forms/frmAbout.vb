' Collects the about-box texts through properties and shows them when the form loads. Each text
' property only stores a field, and the logo, border and link-visibility properties pass straight
' through to designer controls. The Load handler calls FillForm, which takes each stored text or
' falls back to the executing assembly's attributes. Load then makes the link label a single link
' that the click handler opens.
Namespace Finestre

''' <summary>
''' Form for displaying application information. The caller may set the texts and the logo
''' through the properties before showing it; texts left unset come from the assembly
''' attributes.
''' </summary>  
Public NotInheritable Class frmAbout

    ''' <summary>
    ''' Caller overrides, all Nothing until set. Nothing makes FillForm use the matching assembly
    ''' attribute, but an empty string is shown as it is.
    ''' </summary>
    Private mApplicationName As String
    Private mVersion As String
    Private mCompany As String
    Private mCopyright As String
    Private mWeb As String
    Private mEmail As String

    Public Sub New()
        MyBase.New()

        '
        ' Required for Windows Form Designer support
        '
        InitializeComponent()
    End Sub

#Region "Properties"

    ''' <summary>
    ''' Reads and writes the picture box directly, so it works before or after the form is shown.
    ''' </summary>
    Public Property LogoImage() As Image
        Get
            Return Me.LogoPictureBox.Image
        End Get
        Set(ByVal value As Image)
            Me.LogoPictureBox.Image = value
        End Set
    End Property

    Public Property BorderStyleImage() As BorderStyle
        Get
            Return Me.LogoPictureBox.BorderStyle
        End Get
        Set(ByVal value As BorderStyle)
            Me.LogoPictureBox.BorderStyle = value
        End Set
    End Property

    Public Property ApplicationName() As String
        Get
            Return mApplicationName
        End Get
        Set(ByVal value As String)
            mApplicationName = value
        End Set
    End Property

    Public Property Version() As String
        Get
            Return mVersion
        End Get
        Set(ByVal value As String)
            mVersion = value
        End Set
    End Property

    Public Property Company() As String
        Get
            Return mCompany
        End Get
        Set(ByVal value As String)
            mCompany = value
        End Set
    End Property

    Public Property Copyright() As String
        Get
            Return mCopyright
        End Get
        Set(ByVal value As String)
            mCopyright = value
        End Set
    End Property

    ''' <summary>Web site shown under the description.</summary>
    Public Property Web() As String
        Get
            Return mWeb
        End Get
        Set(ByVal value As String)
            mWeb = value
        End Set
    End Property

    ''' <summary>E-mail address shown under the description.</summary>
    Public Property Email() As String
        Get
            Return mEmail
        End Get
        Set(ByVal value As String)
            mEmail = value
        End Set
    End Property

    ''' <summary>Shows the library's link at the bottom of the form.</summary>
    Public Property ByLandador() As Boolean
        Get
            Return Me.llLandador.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.llLandador.Visible = value
        End Set
    End Property

#End Region

#Region "Private procedures"

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillForm()

        ' Clearing first leaves exactly one link, covering the whole label text. Its LinkData is
        ' the address string that the click handler reads.
        Me.llLandador.Links.Clear()
        Me.llLandador.Links.Add(0, Me.llLandador.Text.Length, "http://www.vendor.example")
    End Sub

    Private Sub FillForm()
        ' GetExecutingAssembly returns the assembly that holds this form's code, so the fallback
        ' texts come from that assembly's attributes.
        Dim fileVerInfo As New Configurazione.AssemblyAttributes(Reflection.Assembly.GetExecutingAssembly)
        ' If(a, b) falls back only when a is Nothing. ApplicationName = "" shows an empty box,
        ' while Nothing shows the assembly title.
        Me.tbAppname.Text = If(mApplicationName, fileVerInfo.Title)
        ' The prefix is added to both sources, so Version = "1.2" shows "Version 1.2".
        Me.tbVersion.Text = String.Format("Version {0}", If(mVersion, fileVerInfo.Version))
        Me.tbCompany.Text = If(mCompany, fileVerInfo.Company)
        Dim righe As New List(Of String)
        For Each r As String In New String() {mCopyright, mWeb, mEmail}
            If Not String.IsNullOrEmpty(r) Then righe.Add(r)
        Next
        If righe.Count > 0 Then
            Me.tbDescription.Text = String.Join(Environment.NewLine, righe.ToArray())
        Else
            ' Only when all three are empty does the assembly description replace them.
            Me.tbDescription.Text = fileVerInfo.Description
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub llLandador_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llLandador.LinkClicked
        ' The cast holds because Load stores a String as the link's data. Process.Start opens it
        ' with the system's default handler.
        Dim address As String = CType(e.Link.LinkData, String)
        Process.Start(address)
    End Sub

#End Region

End Class

End Namespace
