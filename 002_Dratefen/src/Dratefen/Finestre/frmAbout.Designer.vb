Namespace Dratefen.Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Public WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents lblApplicazione As System.Windows.Forms.Label
    Public WithEvents lblVersione As System.Windows.Forms.Label
    Public WithEvents lblAzienda As System.Windows.Forms.Label
    Friend WithEvents lblWeb As System.Windows.Forms.LinkLabel
    Friend WithEvents lblMail As System.Windows.Forms.LinkLabel
    Friend WithEvents pbLogo As System.Windows.Forms.PictureBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.lblApplicazione = New System.Windows.Forms.Label()
        Me.lblVersione = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lblAzienda = New System.Windows.Forms.Label()
        Me.lblWeb = New System.Windows.Forms.LinkLabel()
        Me.lblMail = New System.Windows.Forms.LinkLabel()
        Me.pbLogo = New System.Windows.Forms.PictureBox()
        Me.gb = New Landador.Controlli.GroupBoxEx()
        Me.lblInfo = New System.Windows.Forms.LinkLabel()
        CType(Me.pbLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCopyright
        '
        resources.ApplyResources(Me.lblCopyright, "lblCopyright")
        Me.lblCopyright.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCopyright.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Tag = "Version"
        '
        'lblApplicazione
        '
        resources.ApplyResources(Me.lblApplicazione, "lblApplicazione")
        Me.lblApplicazione.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblApplicazione.Name = "lblApplicazione"
        Me.lblApplicazione.Tag = "Application Title"
        '
        'lblVersione
        '
        Me.lblVersione.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblVersione, "lblVersione")
        Me.lblVersione.Name = "lblVersione"
        Me.lblVersione.Tag = ""
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Name = "btnOK"
        '
        'lblAzienda
        '
        Me.lblAzienda.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblAzienda, "lblAzienda")
        Me.lblAzienda.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAzienda.Name = "lblAzienda"
        Me.lblAzienda.Tag = ""
        '
        'lblWeb
        '
        resources.ApplyResources(Me.lblWeb, "lblWeb")
        Me.lblWeb.Name = "lblWeb"
        Me.lblWeb.TabStop = True
        Me.lblWeb.UseCompatibleTextRendering = True
        '
        'lblMail
        '
        resources.ApplyResources(Me.lblMail, "lblMail")
        Me.lblMail.Name = "lblMail"
        Me.lblMail.TabStop = True
        '
        'pbLogo
        '
        Me.pbLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.pbLogo, "pbLogo")
        Me.pbLogo.Name = "pbLogo"
        Me.pbLogo.TabStop = False
        '
        'gb
        '
        resources.ApplyResources(Me.gb, "gb")
        Me.gb.Name = "gb"
        Me.gb.TabStop = False
        '
        'lblInfo
        '
        resources.ApplyResources(Me.lblInfo, "lblInfo")
        Me.lblInfo.BackColor = System.Drawing.SystemColors.Window
        Me.lblInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInfo.Name = "lblInfo"
        '
        'frmAbout
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.gb)
        Me.Controls.Add(Me.pbLogo)
        Me.Controls.Add(Me.lblMail)
        Me.Controls.Add(Me.lblWeb)
        Me.Controls.Add(Me.lblAzienda)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.lblApplicazione)
        Me.Controls.Add(Me.lblVersione)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        CType(Me.pbLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents gb As Landador.Controlli.GroupBoxEx

    Friend WithEvents lblInfo As System.Windows.Forms.LinkLabel
End Class
End Namespace
