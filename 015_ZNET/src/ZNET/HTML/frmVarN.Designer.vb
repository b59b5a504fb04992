Namespace ZNET.HTML
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVarN
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form.
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    Friend WithEvents gb As System.Windows.Forms.GroupBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lbVariabili As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAggiungi As System.Windows.Forms.Button
    Friend WithEvents btnRimuovi As System.Windows.Forms.Button
    Friend WithEvents selVar As ZNET.HTML.ctlSelVar
    Friend WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents btnCancella As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVarN))
        Me.gb = New System.Windows.Forms.GroupBox
        Me.btnAggiungi = New System.Windows.Forms.Button
        Me.btnRimuovi = New System.Windows.Forms.Button
        Me.lbVariabili = New System.Windows.Forms.ListBox
        Me.btnCancella = New System.Windows.Forms.Button
        Me.btnApplica = New System.Windows.Forms.Button
        Me.selVar = New ZNET.HTML.ctlSelVar
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.gb.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb
        '
        resources.ApplyResources(Me.gb, "gb")
        Me.gb.Controls.Add(Me.btnAggiungi)
        Me.gb.Controls.Add(Me.btnRimuovi)
        Me.gb.Controls.Add(Me.lbVariabili)
        Me.gb.Controls.Add(Me.btnCancella)
        Me.gb.Controls.Add(Me.btnApplica)
        Me.gb.Controls.Add(Me.selVar)
        Me.gb.Controls.Add(Me.Label1)
        Me.gb.Name = "gb"
        Me.gb.TabStop = False
        '
        'btnAggiungi
        '
        resources.ApplyResources(Me.btnAggiungi, "btnAggiungi")
        Me.btnAggiungi.Name = "btnAggiungi"
        Me.btnAggiungi.UseVisualStyleBackColor = True
        '
        'btnRimuovi
        '
        resources.ApplyResources(Me.btnRimuovi, "btnRimuovi")
        Me.btnRimuovi.Name = "btnRimuovi"
        Me.btnRimuovi.UseVisualStyleBackColor = True
        '
        'lbVariabili
        '
        Me.lbVariabili.FormattingEnabled = True
        resources.ApplyResources(Me.lbVariabili, "lbVariabili")
        Me.lbVariabili.Name = "lbVariabili"
        '
        'btnCancella
        '
        resources.ApplyResources(Me.btnCancella, "btnCancella")
        Me.btnCancella.Name = "btnCancella"
        Me.btnCancella.UseVisualStyleBackColor = True
        '
        'btnApplica
        '
        resources.ApplyResources(Me.btnApplica, "btnApplica")
        Me.btnApplica.Name = "btnApplica"
        Me.btnApplica.UseVisualStyleBackColor = True
        '
        'selVar
        '
        resources.ApplyResources(Me.selVar, "selVar")
        Me.selVar.Name = "selVar"
        Me.selVar.Variabile = Nothing
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmVarN
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.gb)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVarN"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.gb.ResumeLayout(False)
        Me.gb.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
