<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOpzioniGenerali
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents SFB As Landador.Controlli.ShellFolderBrowser
    Friend WithEvents grpCartella As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnMovicon As System.Windows.Forms.Button
    Friend WithEvents lblMovicon As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnIsagraf As System.Windows.Forms.Button
    Friend WithEvents lblIsaGraf As System.Windows.Forms.Label
    Friend WithEvents btnOPCServer As System.Windows.Forms.Button
    Friend WithEvents lblOPCServer As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCartellaProgetti As System.Windows.Forms.Button
    Friend WithEvents lblCartellaProgetti As System.Windows.Forms.Label
    Friend WithEvents lblOPC_IO As System.Windows.Forms.Label
    Friend WithEvents btnOPCServerIO As System.Windows.Forms.Button
    Friend WithEvents lblOPCServerIO As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbLingua As System.Windows.Forms.ComboBox
    Friend WithEvents lblLingua As System.Windows.Forms.Label
    Friend WithEvents lblRiavvio As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCodesys As System.Windows.Forms.Button
    Friend WithEvents lblCodesys As System.Windows.Forms.Label
    Friend WithEvents lblLblTrendViewer As System.Windows.Forms.Label
    Friend WithEvents btnTrendViewer As System.Windows.Forms.Button
    Friend WithEvents lblTrendViewer As System.Windows.Forms.Label
    Friend WithEvents lblOPClabel As System.Windows.Forms.Label

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOpzioniGenerali))
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdAnnulla = New System.Windows.Forms.Button
        Me.btnApplica = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.grpCartella = New System.Windows.Forms.GroupBox
        Me.lblLblTrendViewer = New System.Windows.Forms.Label
        Me.btnTrendViewer = New System.Windows.Forms.Button
        Me.lblTrendViewer = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnCodesys = New System.Windows.Forms.Button
        Me.lblCodesys = New System.Windows.Forms.Label
        Me.lblOPC_IO = New System.Windows.Forms.Label
        Me.btnOPCServerIO = New System.Windows.Forms.Button
        Me.lblOPCServerIO = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnMovicon = New System.Windows.Forms.Button
        Me.lblMovicon = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnIsagraf = New System.Windows.Forms.Button
        Me.lblIsaGraf = New System.Windows.Forms.Label
        Me.lblOPClabel = New System.Windows.Forms.Label
        Me.btnOPCServer = New System.Windows.Forms.Button
        Me.lblOPCServer = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnCartellaProgetti = New System.Windows.Forms.Button
        Me.lblCartellaProgetti = New System.Windows.Forms.Label
        Me.SFB = New Landador.Controlli.ShellFolderBrowser
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblRiavvio = New System.Windows.Forms.Label
        Me.cmbLingua = New System.Windows.Forms.ComboBox
        Me.lblLingua = New System.Windows.Forms.Label
        Me.grpCartella.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        resources.ApplyResources(Me.cmdOK, "cmdOK")
        Me.cmdOK.Name = "cmdOK"
        '
        'cmdAnnulla
        '
        resources.ApplyResources(Me.cmdAnnulla, "cmdAnnulla")
        Me.cmdAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnulla.Name = "cmdAnnulla"
        '
        'btnApplica
        '
        resources.ApplyResources(Me.btnApplica, "btnApplica")
        Me.btnApplica.Name = "btnApplica"
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'grpCartella
        '
        Me.grpCartella.Controls.Add(Me.lblLblTrendViewer)
        Me.grpCartella.Controls.Add(Me.btnTrendViewer)
        Me.grpCartella.Controls.Add(Me.lblTrendViewer)
        Me.grpCartella.Controls.Add(Me.Label2)
        Me.grpCartella.Controls.Add(Me.btnCodesys)
        Me.grpCartella.Controls.Add(Me.lblCodesys)
        Me.grpCartella.Controls.Add(Me.lblOPC_IO)
        Me.grpCartella.Controls.Add(Me.btnOPCServerIO)
        Me.grpCartella.Controls.Add(Me.lblOPCServerIO)
        Me.grpCartella.Controls.Add(Me.Label6)
        Me.grpCartella.Controls.Add(Me.btnMovicon)
        Me.grpCartella.Controls.Add(Me.lblMovicon)
        Me.grpCartella.Controls.Add(Me.Label4)
        Me.grpCartella.Controls.Add(Me.btnIsagraf)
        Me.grpCartella.Controls.Add(Me.lblIsaGraf)
        Me.grpCartella.Controls.Add(Me.lblOPClabel)
        Me.grpCartella.Controls.Add(Me.btnOPCServer)
        Me.grpCartella.Controls.Add(Me.lblOPCServer)
        Me.grpCartella.Controls.Add(Me.Label1)
        Me.grpCartella.Controls.Add(Me.btnCartellaProgetti)
        Me.grpCartella.Controls.Add(Me.lblCartellaProgetti)
        resources.ApplyResources(Me.grpCartella, "grpCartella")
        Me.grpCartella.Name = "grpCartella"
        Me.grpCartella.TabStop = False
        '
        'lblLblTrendViewer
        '
        resources.ApplyResources(Me.lblLblTrendViewer, "lblLblTrendViewer")
        Me.lblLblTrendViewer.Name = "lblLblTrendViewer"
        '
        'btnTrendViewer
        '
        resources.ApplyResources(Me.btnTrendViewer, "btnTrendViewer")
        Me.btnTrendViewer.Name = "btnTrendViewer"
        '
        'lblTrendViewer
        '
        Me.lblTrendViewer.BackColor = System.Drawing.Color.White
        Me.lblTrendViewer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTrendViewer, "lblTrendViewer")
        Me.lblTrendViewer.Name = "lblTrendViewer"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'btnCodesys
        '
        resources.ApplyResources(Me.btnCodesys, "btnCodesys")
        Me.btnCodesys.Name = "btnCodesys"
        '
        'lblCodesys
        '
        Me.lblCodesys.BackColor = System.Drawing.Color.White
        Me.lblCodesys.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblCodesys, "lblCodesys")
        Me.lblCodesys.Name = "lblCodesys"
        '
        'lblOPC_IO
        '
        resources.ApplyResources(Me.lblOPC_IO, "lblOPC_IO")
        Me.lblOPC_IO.Name = "lblOPC_IO"
        '
        'btnOPCServerIO
        '
        resources.ApplyResources(Me.btnOPCServerIO, "btnOPCServerIO")
        Me.btnOPCServerIO.Name = "btnOPCServerIO"
        '
        'lblOPCServerIO
        '
        Me.lblOPCServerIO.BackColor = System.Drawing.Color.White
        Me.lblOPCServerIO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblOPCServerIO, "lblOPCServerIO")
        Me.lblOPCServerIO.Name = "lblOPCServerIO"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'btnMovicon
        '
        resources.ApplyResources(Me.btnMovicon, "btnMovicon")
        Me.btnMovicon.Name = "btnMovicon"
        '
        'lblMovicon
        '
        Me.lblMovicon.BackColor = System.Drawing.Color.White
        Me.lblMovicon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMovicon, "lblMovicon")
        Me.lblMovicon.Name = "lblMovicon"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'btnIsagraf
        '
        resources.ApplyResources(Me.btnIsagraf, "btnIsagraf")
        Me.btnIsagraf.Name = "btnIsagraf"
        '
        'lblIsaGraf
        '
        Me.lblIsaGraf.BackColor = System.Drawing.Color.White
        Me.lblIsaGraf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblIsaGraf, "lblIsaGraf")
        Me.lblIsaGraf.Name = "lblIsaGraf"
        '
        'lblOPClabel
        '
        resources.ApplyResources(Me.lblOPClabel, "lblOPClabel")
        Me.lblOPClabel.Name = "lblOPClabel"
        '
        'btnOPCServer
        '
        resources.ApplyResources(Me.btnOPCServer, "btnOPCServer")
        Me.btnOPCServer.Name = "btnOPCServer"
        '
        'lblOPCServer
        '
        Me.lblOPCServer.BackColor = System.Drawing.Color.White
        Me.lblOPCServer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblOPCServer, "lblOPCServer")
        Me.lblOPCServer.Name = "lblOPCServer"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'btnCartellaProgetti
        '
        resources.ApplyResources(Me.btnCartellaProgetti, "btnCartellaProgetti")
        Me.btnCartellaProgetti.Name = "btnCartellaProgetti"
        '
        'lblCartellaProgetti
        '
        Me.lblCartellaProgetti.BackColor = System.Drawing.Color.White
        Me.lblCartellaProgetti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblCartellaProgetti, "lblCartellaProgetti")
        Me.lblCartellaProgetti.Name = "lblCartellaProgetti"
        '
        'SFB
        '
        Me.SFB.BrowseFlags = Landador.Controlli.BrowseFlags.ReturnOnlyFSDirs
        Me.SFB.Title = Nothing
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblRiavvio)
        Me.GroupBox1.Controls.Add(Me.cmbLingua)
        Me.GroupBox1.Controls.Add(Me.lblLingua)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lblRiavvio
        '
        resources.ApplyResources(Me.lblRiavvio, "lblRiavvio")
        Me.lblRiavvio.Name = "lblRiavvio"
        '
        'cmbLingua
        '
        Me.cmbLingua.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLingua.FormattingEnabled = True
        resources.ApplyResources(Me.cmbLingua, "cmbLingua")
        Me.cmbLingua.Name = "cmbLingua"
        '
        'lblLingua
        '
        resources.ApplyResources(Me.lblLingua, "lblLingua")
        Me.lblLingua.Name = "lblLingua"
        '
        'frmOpzioniGenerali
        '
        Me.AcceptButton = Me.cmdOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.cmdAnnulla
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpCartella)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnApplica)
        Me.Controls.Add(Me.cmdAnnulla)
        Me.Controls.Add(Me.cmdOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOpzioniGenerali"
        Me.ShowInTaskbar = False
        Me.Tag = "Guida/Opzioni/Opzioni.htm"
        Me.grpCartella.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
