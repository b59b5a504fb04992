Namespace ZNET
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlGraph
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti. auto commento non funizona e quindi richiamo anche da qui
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        RemoveHandler cmbPagine.SelectedValueChanged, AddressOf Me.cmbPagine_SelectedValueChanged
        RemoveHandler cmbDurata.SelectedValueChanged, AddressOf Me.cmbDurata_SelectedValueChanged
        RemoveHandler cmbOrientamento.SelectedIndexChanged, AddressOf cmbOrientamento_SelectedIndexChanged
        RemoveHandler chkNormalized.CheckedChanged, AddressOf chkNormalized_CheckedChanged
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlGraph))
        Me.pnlBack = New Landador.Controlli.BlendPanel
        Me.chkNormalized = New System.Windows.Forms.CheckBox
        Me.pnlDisplay = New Landador.Controlli.BlendPanel
        Me.nd0 = New ZNET.NumericalDisplay2
        Me.nd1 = New ZNET.NumericalDisplay2
        Me.nd2 = New ZNET.NumericalDisplay2
        Me.nd3 = New ZNET.NumericalDisplay2
        Me.nd4 = New ZNET.NumericalDisplay2
        Me.nd5 = New ZNET.NumericalDisplay2
        Me.nd6 = New ZNET.NumericalDisplay2
        Me.nd7 = New ZNET.NumericalDisplay2
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbOrientamento = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbDurata = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.dispContainer = New System.Windows.Forms.Panel
        Me.g = New C1.Win.C1Chart.C1Chart
        Me.cmbPagine = New System.Windows.Forms.ComboBox
        Me.btnChiudi = New System.Windows.Forms.Button
        Me.TimerUpdate = New System.Timers.Timer
        Me.pnlBack.SuspendLayout()
        Me.pnlDisplay.SuspendLayout()
        Me.dispContainer.SuspendLayout()
        CType(Me.g, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimerUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBack
        '
        resources.ApplyResources(Me.pnlBack, "pnlBack")
        Me.pnlBack.Controls.Add(Me.chkNormalized)
        Me.pnlBack.Controls.Add(Me.pnlDisplay)
        Me.pnlBack.Controls.Add(Me.Label3)
        Me.pnlBack.Controls.Add(Me.cmbOrientamento)
        Me.pnlBack.Controls.Add(Me.Label2)
        Me.pnlBack.Controls.Add(Me.cmbDurata)
        Me.pnlBack.Controls.Add(Me.Label1)
        Me.pnlBack.Controls.Add(Me.dispContainer)
        Me.pnlBack.Controls.Add(Me.cmbPagine)
        Me.pnlBack.Controls.Add(Me.btnChiudi)
        Me.pnlBack.Name = "pnlBack"
        '
        'chkNormalized
        '
        Me.chkNormalized.ForeColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.chkNormalized, "chkNormalized")
        Me.chkNormalized.Name = "chkNormalized"
        '
        'pnlDisplay
        '
        resources.ApplyResources(Me.pnlDisplay, "pnlDisplay")
        Me.pnlDisplay.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlDisplay.Controls.Add(Me.nd0)
        Me.pnlDisplay.Controls.Add(Me.nd1)
        Me.pnlDisplay.Controls.Add(Me.nd2)
        Me.pnlDisplay.Controls.Add(Me.nd3)
        Me.pnlDisplay.Controls.Add(Me.nd4)
        Me.pnlDisplay.Controls.Add(Me.nd5)
        Me.pnlDisplay.Controls.Add(Me.nd6)
        Me.pnlDisplay.Controls.Add(Me.nd7)
        Me.pnlDisplay.Name = "pnlDisplay"
        '
        'nd0
        '
        Me.nd0.Canale = Nothing
        resources.ApplyResources(Me.nd0, "nd0")
        Me.nd0.Name = "nd0"
        '
        'nd1
        '
        Me.nd1.Canale = Nothing
        resources.ApplyResources(Me.nd1, "nd1")
        Me.nd1.Name = "nd1"
        '
        'nd2
        '
        Me.nd2.Canale = Nothing
        resources.ApplyResources(Me.nd2, "nd2")
        Me.nd2.Name = "nd2"
        '
        'nd3
        '
        Me.nd3.Canale = Nothing
        resources.ApplyResources(Me.nd3, "nd3")
        Me.nd3.Name = "nd3"
        '
        'nd4
        '
        Me.nd4.Canale = Nothing
        resources.ApplyResources(Me.nd4, "nd4")
        Me.nd4.Name = "nd4"
        '
        'nd5
        '
        Me.nd5.Canale = Nothing
        resources.ApplyResources(Me.nd5, "nd5")
        Me.nd5.Name = "nd5"
        '
        'nd6
        '
        Me.nd6.Canale = Nothing
        resources.ApplyResources(Me.nd6, "nd6")
        Me.nd6.Name = "nd6"
        '
        'nd7
        '
        Me.nd7.Canale = Nothing
        resources.ApplyResources(Me.nd7, "nd7")
        Me.nd7.Name = "nd7"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'cmbOrientamento
        '
        Me.cmbOrientamento.BackColor = System.Drawing.SystemColors.Window
        Me.cmbOrientamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbOrientamento, "cmbOrientamento")
        Me.cmbOrientamento.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbOrientamento.Name = "cmbOrientamento"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'cmbDurata
        '
        Me.cmbDurata.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDurata.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbDurata, "cmbDurata")
        Me.cmbDurata.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDurata.Name = "cmbDurata"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'dispContainer
        '
        resources.ApplyResources(Me.dispContainer, "dispContainer")
        Me.dispContainer.BackColor = System.Drawing.Color.Transparent
        Me.dispContainer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dispContainer.Controls.Add(Me.g)
        Me.dispContainer.Name = "dispContainer"
        '
        'g
        '
        Me.g.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.g, "g")
        Me.g.Name = "g"
        Me.g.PropBag = resources.GetString("g.PropBag")
        Me.g.UseDoubleBuffer = True
        '
        'cmbPagine
        '
        Me.cmbPagine.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPagine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbPagine, "cmbPagine")
        Me.cmbPagine.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPagine.Name = "cmbPagine"
        '
        'btnChiudi
        '
        resources.ApplyResources(Me.btnChiudi, "btnChiudi")
        Me.btnChiudi.BackColor = System.Drawing.Color.Transparent
        Me.btnChiudi.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.UseVisualStyleBackColor = False
        '
        'TimerUpdate
        '
        Me.TimerUpdate.Enabled = True
        Me.TimerUpdate.Interval = 1500
        Me.TimerUpdate.SynchronizingObject = Me
        '
        'ctlGraph
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlBack)
        Me.Name = "ctlGraph"
        Me.Tag = "Guida/menu/Grafico.htm"
        Me.pnlBack.ResumeLayout(False)
        Me.pnlDisplay.ResumeLayout(False)
        Me.dispContainer.ResumeLayout(False)
        CType(Me.g, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimerUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents dispContainer As System.Windows.Forms.Panel
    Friend WithEvents cmbPagine As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents g As C1.Win.C1Chart.C1Chart
    Friend WithEvents TimerUpdate As System.Timers.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbDurata As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbOrientamento As System.Windows.Forms.ComboBox
    Friend WithEvents pnlDisplay As Landador.Controlli.BlendPanel
    Friend WithEvents pnlBack As Landador.Controlli.BlendPanel
    Friend WithEvents nd0 As ZNET.NumericalDisplay2
    Friend WithEvents nd1 As ZNET.NumericalDisplay2
    Friend WithEvents nd3 As ZNET.NumericalDisplay2
    Friend WithEvents nd2 As ZNET.NumericalDisplay2
    Friend WithEvents nd7 As ZNET.NumericalDisplay2
    Friend WithEvents nd6 As ZNET.NumericalDisplay2
    Friend WithEvents nd5 As ZNET.NumericalDisplay2
    Friend WithEvents nd4 As ZNET.NumericalDisplay2
    Friend WithEvents chkNormalized As System.Windows.Forms.CheckBox
End Class
End Namespace
