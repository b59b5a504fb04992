Namespace ZNET.HTML
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelMultiImages
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelMultiImages))
		Me.gbImages = New System.Windows.Forms.GroupBox
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.CtlSelezionaImmagine10 = New EVLETIX.HTML.ctlSelezionaImmagine
		Me.CtlSelezionaImmagine1 = New EVLETIX.HTML.ctlSelezionaImmagine
		Me.CtlSelezionaImmagine9 = New EVLETIX.HTML.ctlSelezionaImmagine
		Me.CtlSelezionaImmagine2 = New EVLETIX.HTML.ctlSelezionaImmagine
		Me.CtlSelezionaImmagine6 = New EVLETIX.HTML.ctlSelezionaImmagine
		Me.CtlSelezionaImmagine3 = New EVLETIX.HTML.ctlSelezionaImmagine
		Me.CtlSelezionaImmagine8 = New EVLETIX.HTML.ctlSelezionaImmagine
		Me.CtlSelezionaImmagine4 = New EVLETIX.HTML.ctlSelezionaImmagine
		Me.CtlSelezionaImmagine7 = New EVLETIX.HTML.ctlSelezionaImmagine
		Me.CtlSelezionaImmagine5 = New EVLETIX.HTML.ctlSelezionaImmagine
		Me.fd = New System.Windows.Forms.OpenFileDialog
		Me.btnChiudi = New System.Windows.Forms.Button
		Me.SelVar = New ZNET.HTML.ctlSelVar
		Me.gbImages.SuspendLayout()
		Me.Panel1.SuspendLayout()
		Me.SuspendLayout()
		'
		'gbImages
		'
		Me.gbImages.Controls.Add(Me.Panel1)
		resources.ApplyResources(Me.gbImages, "gbImages")
		Me.gbImages.Name = "gbImages"
		Me.gbImages.TabStop = False
		'
		'Panel1
		'
		resources.ApplyResources(Me.Panel1, "Panel1")
		Me.Panel1.Controls.Add(Me.CtlSelezionaImmagine10)
		Me.Panel1.Controls.Add(Me.CtlSelezionaImmagine1)
		Me.Panel1.Controls.Add(Me.CtlSelezionaImmagine9)
		Me.Panel1.Controls.Add(Me.CtlSelezionaImmagine2)
		Me.Panel1.Controls.Add(Me.CtlSelezionaImmagine6)
		Me.Panel1.Controls.Add(Me.CtlSelezionaImmagine3)
		Me.Panel1.Controls.Add(Me.CtlSelezionaImmagine8)
		Me.Panel1.Controls.Add(Me.CtlSelezionaImmagine4)
		Me.Panel1.Controls.Add(Me.CtlSelezionaImmagine7)
		Me.Panel1.Controls.Add(Me.CtlSelezionaImmagine5)
		Me.Panel1.Name = "Panel1"
		'
		'CtlSelezionaImmagine10
		'
		resources.ApplyResources(Me.CtlSelezionaImmagine10, "CtlSelezionaImmagine10")
		Me.CtlSelezionaImmagine10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.CtlSelezionaImmagine10.Default = False
		Me.CtlSelezionaImmagine10.Immagine = ""
		Me.CtlSelezionaImmagine10.Name = "CtlSelezionaImmagine10"
		Me.CtlSelezionaImmagine10.ValoreA = 0
		Me.CtlSelezionaImmagine10.ValoreDa = 0
		'
		'CtlSelezionaImmagine1
		'
		resources.ApplyResources(Me.CtlSelezionaImmagine1, "CtlSelezionaImmagine1")
		Me.CtlSelezionaImmagine1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.CtlSelezionaImmagine1.Default = False
		Me.CtlSelezionaImmagine1.Immagine = ""
		Me.CtlSelezionaImmagine1.Name = "CtlSelezionaImmagine1"
		Me.CtlSelezionaImmagine1.ValoreA = 0
		Me.CtlSelezionaImmagine1.ValoreDa = 0
		'
		'CtlSelezionaImmagine9
		'
		resources.ApplyResources(Me.CtlSelezionaImmagine9, "CtlSelezionaImmagine9")
		Me.CtlSelezionaImmagine9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.CtlSelezionaImmagine9.Default = False
		Me.CtlSelezionaImmagine9.Immagine = ""
		Me.CtlSelezionaImmagine9.Name = "CtlSelezionaImmagine9"
		Me.CtlSelezionaImmagine9.ValoreA = 0
		Me.CtlSelezionaImmagine9.ValoreDa = 0
		'
		'CtlSelezionaImmagine2
		'
		resources.ApplyResources(Me.CtlSelezionaImmagine2, "CtlSelezionaImmagine2")
		Me.CtlSelezionaImmagine2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.CtlSelezionaImmagine2.Default = False
		Me.CtlSelezionaImmagine2.Immagine = ""
		Me.CtlSelezionaImmagine2.Name = "CtlSelezionaImmagine2"
		Me.CtlSelezionaImmagine2.ValoreA = 0
		Me.CtlSelezionaImmagine2.ValoreDa = 0
		'
		'CtlSelezionaImmagine6
		'
		resources.ApplyResources(Me.CtlSelezionaImmagine6, "CtlSelezionaImmagine6")
		Me.CtlSelezionaImmagine6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.CtlSelezionaImmagine6.Default = False
		Me.CtlSelezionaImmagine6.Immagine = ""
		Me.CtlSelezionaImmagine6.Name = "CtlSelezionaImmagine6"
		Me.CtlSelezionaImmagine6.ValoreA = 0
		Me.CtlSelezionaImmagine6.ValoreDa = 0
		'
		'CtlSelezionaImmagine3
		'
		resources.ApplyResources(Me.CtlSelezionaImmagine3, "CtlSelezionaImmagine3")
		Me.CtlSelezionaImmagine3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.CtlSelezionaImmagine3.Default = False
		Me.CtlSelezionaImmagine3.Immagine = ""
		Me.CtlSelezionaImmagine3.Name = "CtlSelezionaImmagine3"
		Me.CtlSelezionaImmagine3.ValoreA = 0
		Me.CtlSelezionaImmagine3.ValoreDa = 0
		'
		'CtlSelezionaImmagine8
		'
		resources.ApplyResources(Me.CtlSelezionaImmagine8, "CtlSelezionaImmagine8")
		Me.CtlSelezionaImmagine8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.CtlSelezionaImmagine8.Default = False
		Me.CtlSelezionaImmagine8.Immagine = ""
		Me.CtlSelezionaImmagine8.Name = "CtlSelezionaImmagine8"
		Me.CtlSelezionaImmagine8.ValoreA = 0
		Me.CtlSelezionaImmagine8.ValoreDa = 0
		'
		'CtlSelezionaImmagine4
		'
		resources.ApplyResources(Me.CtlSelezionaImmagine4, "CtlSelezionaImmagine4")
		Me.CtlSelezionaImmagine4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.CtlSelezionaImmagine4.Default = False
		Me.CtlSelezionaImmagine4.Immagine = ""
		Me.CtlSelezionaImmagine4.Name = "CtlSelezionaImmagine4"
		Me.CtlSelezionaImmagine4.ValoreA = 0
		Me.CtlSelezionaImmagine4.ValoreDa = 0
		'
		'CtlSelezionaImmagine7
		'
		resources.ApplyResources(Me.CtlSelezionaImmagine7, "CtlSelezionaImmagine7")
		Me.CtlSelezionaImmagine7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.CtlSelezionaImmagine7.Default = False
		Me.CtlSelezionaImmagine7.Immagine = ""
		Me.CtlSelezionaImmagine7.Name = "CtlSelezionaImmagine7"
		Me.CtlSelezionaImmagine7.ValoreA = 0
		Me.CtlSelezionaImmagine7.ValoreDa = 0
		'
		'CtlSelezionaImmagine5
		'
		resources.ApplyResources(Me.CtlSelezionaImmagine5, "CtlSelezionaImmagine5")
		Me.CtlSelezionaImmagine5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.CtlSelezionaImmagine5.Default = False
		Me.CtlSelezionaImmagine5.Immagine = ""
		Me.CtlSelezionaImmagine5.Name = "CtlSelezionaImmagine5"
		Me.CtlSelezionaImmagine5.ValoreA = 0
		Me.CtlSelezionaImmagine5.ValoreDa = 0
		'
		'fd
		'
		resources.ApplyResources(Me.fd, "fd")
		Me.fd.FilterIndex = 0
		'
		'btnChiudi
		'
		resources.ApplyResources(Me.btnChiudi, "btnChiudi")
		Me.btnChiudi.Name = "btnChiudi"
		Me.btnChiudi.UseVisualStyleBackColor = True
		'
		'SelVar
		'
		resources.ApplyResources(Me.SelVar, "SelVar")
		Me.SelVar.Name = "SelVar"
		Me.SelVar.Variabile = Nothing
		'
		'frmSelMultiImages
		'
		Me.AcceptButton = Me.btnChiudi
		resources.ApplyResources(Me, "$this")
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.btnChiudi)
		Me.Controls.Add(Me.gbImages)
		Me.Controls.Add(Me.SelVar)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmSelMultiImages"
		Me.ShowInTaskbar = False
		Me.gbImages.ResumeLayout(False)
		Me.Panel1.ResumeLayout(False)
		Me.Panel1.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents gbImages As System.Windows.Forms.GroupBox
    Friend WithEvents fd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents CtlSelezionaImmagine10 As EVLETIX.HTML.ctlSelezionaImmagine
    Friend WithEvents CtlSelezionaImmagine6 As EVLETIX.HTML.ctlSelezionaImmagine
    Friend WithEvents CtlSelezionaImmagine9 As EVLETIX.HTML.ctlSelezionaImmagine
    Friend WithEvents CtlSelezionaImmagine4 As EVLETIX.HTML.ctlSelezionaImmagine
    Friend WithEvents CtlSelezionaImmagine8 As EVLETIX.HTML.ctlSelezionaImmagine
    Friend WithEvents CtlSelezionaImmagine5 As EVLETIX.HTML.ctlSelezionaImmagine
    Friend WithEvents CtlSelezionaImmagine7 As EVLETIX.HTML.ctlSelezionaImmagine
    Friend WithEvents CtlSelezionaImmagine3 As EVLETIX.HTML.ctlSelezionaImmagine
    Friend WithEvents CtlSelezionaImmagine2 As EVLETIX.HTML.ctlSelezionaImmagine
    Friend WithEvents CtlSelezionaImmagine1 As EVLETIX.HTML.ctlSelezionaImmagine
    Friend WithEvents SelVar As ZNET.HTML.ctlSelVar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
End Namespace
