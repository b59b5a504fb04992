Namespace Forms

''' <summary>
''' Form for displaying application information.  
''' </summary>  
Friend NotInheritable Class frmAbout

    Public Sub New()
        MyBase.New()

        '
        ' Required for Windows Form Designer support
        '
        InitializeComponent()
    End Sub

#Region "Private procedures"

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillForm()

        ' Clearing first drops the default link, so the single link added next spans the whole
        ' label text and carries the site address as its LinkData.
        Me.llLandador.Links.Clear()
        Me.llLandador.Links.Add(0, Me.llLandador.Text.Length, "http://www.vendor.example")
    End Sub

    Private Sub FillForm()
        Dim fileVerInfo As New Configurazione.AssemblyAttributes(Reflection.Assembly.GetExecutingAssembly)
        Me.tbAppname.Text = fileVerInfo.Title
        Me.tbVersion.Text = String.Format("Version {0}", fileVerInfo.Version)
        Me.tbCompany.Text = fileVerInfo.Company
        Me.tbDescription.Text = fileVerInfo.Description
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub llLandador_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llLandador.LinkClicked
        ' LinkData is set only in Load, and Process.Start passes the address to the shell's
        ' default handler.
        Dim address As String = CType(e.Link.LinkData, String)
        Process.Start(address)
    End Sub

#End Region

End Class

End Namespace
