Imports ZNET.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlS311_Test
    Inherits System.Windows.Forms.UserControl

    'Control overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlS311_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox
        Me.ps = New Landador.Controlli.ProgressSpinning
        Me.gbIngressi = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblResistenzaPT100 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblTempGiuntoFreddo = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.lblUdmPT100 = New System.Windows.Forms.Label
        Me.lblUdmTermocoppia = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.lblMisCorrente = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.lblMisTensione = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.lblValoreIntegrale = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.lblMisPT100 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.lblMisTermocoppia = New System.Windows.Forms.Label
        Me.ledAllarme1 = New ZNET.Controlli.Led
        Me.Label24 = New System.Windows.Forms.Label
        Me.ledAllarme2 = New ZNET.Controlli.Led
        Me.Label25 = New System.Windows.Forms.Label
        Me.ledFuoriRangeAlto = New ZNET.Controlli.Led
        Me.Label22 = New System.Windows.Forms.Label
        Me.ledFuoriRangeBasso = New ZNET.Controlli.Led
        Me.Label23 = New System.Windows.Forms.Label
        Me.ledAvariaTermometroInit = New ZNET.Controlli.Led
        Me.Label5 = New System.Windows.Forms.Label
        Me.ledErroreEEPROM = New ZNET.Controlli.Led
        Me.Label4 = New System.Windows.Forms.Label
        Me.ledAvariaTermometro = New ZNET.Controlli.Led
        Me.Label14 = New System.Windows.Forms.Label
        Me.ledAvariaIntegratore = New ZNET.Controlli.Led
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.ledBurnOut = New ZNET.Controlli.Led
        Me.lblValoreDisplay = New System.Windows.Forms.Label
        Me.lblMisPotenziometro = New System.Windows.Forms.Label
        Me.gbIngressi.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkAggiorna
        '
        resources.ApplyResources(Me.chkAggiorna, "chkAggiorna")
        Me.chkAggiorna.Name = "chkAggiorna"
        Me.chkAggiorna.UseVisualStyleBackColor = True
        '
        'ps
        '
        resources.ApplyResources(Me.ps, "ps")
        Me.ps.AutoIncrement = False
        Me.ps.BehindTransistionSegmentIsActive = False
        Me.ps.Name = "ps"
        Me.ps.TransistionSegment = 5
        '
        'gbIngressi
        '
        resources.ApplyResources(Me.gbIngressi, "gbIngressi")
        Me.gbIngressi.Controls.Add(Me.Label12)
        Me.gbIngressi.Controls.Add(Me.Label11)
        Me.gbIngressi.Controls.Add(Me.Label9)
        Me.gbIngressi.Controls.Add(Me.lblResistenzaPT100)
        Me.gbIngressi.Controls.Add(Me.Label7)
        Me.gbIngressi.Controls.Add(Me.lblTempGiuntoFreddo)
        Me.gbIngressi.Controls.Add(Me.Label3)
        Me.gbIngressi.Controls.Add(Me.Label42)
        Me.gbIngressi.Controls.Add(Me.Label43)
        Me.gbIngressi.Controls.Add(Me.lblUdmPT100)
        Me.gbIngressi.Controls.Add(Me.lblUdmTermocoppia)
        Me.gbIngressi.Controls.Add(Me.Label60)
        Me.gbIngressi.Controls.Add(Me.lblMisCorrente)
        Me.gbIngressi.Controls.Add(Me.Label56)
        Me.gbIngressi.Controls.Add(Me.lblMisTensione)
        Me.gbIngressi.Controls.Add(Me.Label58)
        Me.gbIngressi.Controls.Add(Me.lblValoreIntegrale)
        Me.gbIngressi.Controls.Add(Me.Label52)
        Me.gbIngressi.Controls.Add(Me.lblMisPT100)
        Me.gbIngressi.Controls.Add(Me.Label49)
        Me.gbIngressi.Controls.Add(Me.lblMisTermocoppia)
        Me.gbIngressi.Controls.Add(Me.ledAllarme1)
        Me.gbIngressi.Controls.Add(Me.Label24)
        Me.gbIngressi.Controls.Add(Me.ledAllarme2)
        Me.gbIngressi.Controls.Add(Me.Label25)
        Me.gbIngressi.Controls.Add(Me.ledFuoriRangeAlto)
        Me.gbIngressi.Controls.Add(Me.Label22)
        Me.gbIngressi.Controls.Add(Me.ledFuoriRangeBasso)
        Me.gbIngressi.Controls.Add(Me.Label23)
        Me.gbIngressi.Controls.Add(Me.ledAvariaTermometroInit)
        Me.gbIngressi.Controls.Add(Me.Label5)
        Me.gbIngressi.Controls.Add(Me.ledErroreEEPROM)
        Me.gbIngressi.Controls.Add(Me.Label4)
        Me.gbIngressi.Controls.Add(Me.ledAvariaTermometro)
        Me.gbIngressi.Controls.Add(Me.Label14)
        Me.gbIngressi.Controls.Add(Me.ledAvariaIntegratore)
        Me.gbIngressi.Controls.Add(Me.Label2)
        Me.gbIngressi.Controls.Add(Me.Label6)
        Me.gbIngressi.Controls.Add(Me.Label1)
        Me.gbIngressi.Controls.Add(Me.Label21)
        Me.gbIngressi.Controls.Add(Me.ledBurnOut)
        Me.gbIngressi.Controls.Add(Me.lblValoreDisplay)
        Me.gbIngressi.Controls.Add(Me.lblMisPotenziometro)
        Me.gbIngressi.Name = "gbIngressi"
        Me.gbIngressi.TabStop = False
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'lblResistenzaPT100
        '
        resources.ApplyResources(Me.lblResistenzaPT100, "lblResistenzaPT100")
        Me.lblResistenzaPT100.BackColor = System.Drawing.SystemColors.Window
        Me.lblResistenzaPT100.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblResistenzaPT100.Name = "lblResistenzaPT100"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'lblTempGiuntoFreddo
        '
        resources.ApplyResources(Me.lblTempGiuntoFreddo, "lblTempGiuntoFreddo")
        Me.lblTempGiuntoFreddo.BackColor = System.Drawing.SystemColors.Window
        Me.lblTempGiuntoFreddo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTempGiuntoFreddo.Name = "lblTempGiuntoFreddo"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        '
        'lblUdmPT100
        '
        resources.ApplyResources(Me.lblUdmPT100, "lblUdmPT100")
        Me.lblUdmPT100.Name = "lblUdmPT100"
        '
        'lblUdmTermocoppia
        '
        resources.ApplyResources(Me.lblUdmTermocoppia, "lblUdmTermocoppia")
        Me.lblUdmTermocoppia.Name = "lblUdmTermocoppia"
        '
        'Label60
        '
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.Name = "Label60"
        '
        'lblMisCorrente
        '
        resources.ApplyResources(Me.lblMisCorrente, "lblMisCorrente")
        Me.lblMisCorrente.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisCorrente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMisCorrente.Name = "lblMisCorrente"
        '
        'Label56
        '
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.Name = "Label56"
        '
        'lblMisTensione
        '
        resources.ApplyResources(Me.lblMisTensione, "lblMisTensione")
        Me.lblMisTensione.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisTensione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMisTensione.Name = "lblMisTensione"
        '
        'Label58
        '
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.Name = "Label58"
        '
        'lblValoreIntegrale
        '
        resources.ApplyResources(Me.lblValoreIntegrale, "lblValoreIntegrale")
        Me.lblValoreIntegrale.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreIntegrale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValoreIntegrale.Name = "lblValoreIntegrale"
        '
        'Label52
        '
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.Name = "Label52"
        '
        'lblMisPT100
        '
        resources.ApplyResources(Me.lblMisPT100, "lblMisPT100")
        Me.lblMisPT100.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisPT100.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMisPT100.Name = "lblMisPT100"
        '
        'Label49
        '
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.Name = "Label49"
        '
        'lblMisTermocoppia
        '
        resources.ApplyResources(Me.lblMisTermocoppia, "lblMisTermocoppia")
        Me.lblMisTermocoppia.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisTermocoppia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMisTermocoppia.Name = "lblMisTermocoppia"
        '
        'ledAllarme1
        '
        resources.ApplyResources(Me.ledAllarme1, "ledAllarme1")
        Me.ledAllarme1.Name = "ledAllarme1"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'ledAllarme2
        '
        resources.ApplyResources(Me.ledAllarme2, "ledAllarme2")
        Me.ledAllarme2.Name = "ledAllarme2"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'ledFuoriRangeAlto
        '
        resources.ApplyResources(Me.ledFuoriRangeAlto, "ledFuoriRangeAlto")
        Me.ledFuoriRangeAlto.Name = "ledFuoriRangeAlto"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'ledFuoriRangeBasso
        '
        resources.ApplyResources(Me.ledFuoriRangeBasso, "ledFuoriRangeBasso")
        Me.ledFuoriRangeBasso.Name = "ledFuoriRangeBasso"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'ledAvariaTermometroInit
        '
        resources.ApplyResources(Me.ledAvariaTermometroInit, "ledAvariaTermometroInit")
        Me.ledAvariaTermometroInit.Name = "ledAvariaTermometroInit"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'ledErroreEEPROM
        '
        resources.ApplyResources(Me.ledErroreEEPROM, "ledErroreEEPROM")
        Me.ledErroreEEPROM.Name = "ledErroreEEPROM"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'ledAvariaTermometro
        '
        resources.ApplyResources(Me.ledAvariaTermometro, "ledAvariaTermometro")
        Me.ledAvariaTermometro.Name = "ledAvariaTermometro"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'ledAvariaIntegratore
        '
        resources.ApplyResources(Me.ledAvariaIntegratore, "ledAvariaIntegratore")
        Me.ledAvariaIntegratore.Name = "ledAvariaIntegratore"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'ledBurnOut
        '
        resources.ApplyResources(Me.ledBurnOut, "ledBurnOut")
        Me.ledBurnOut.Name = "ledBurnOut"
        '
        'lblValoreDisplay
        '
        resources.ApplyResources(Me.lblValoreDisplay, "lblValoreDisplay")
        Me.lblValoreDisplay.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreDisplay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValoreDisplay.Name = "lblValoreDisplay"
        '
        'lblMisPotenziometro
        '
        resources.ApplyResources(Me.lblMisPotenziometro, "lblMisPotenziometro")
        Me.lblMisPotenziometro.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisPotenziometro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMisPotenziometro.Name = "lblMisPotenziometro"
        '
        'ctlS311_Test
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbIngressi)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlS311_Test"
        Me.gbIngressi.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents gbIngressi As System.Windows.Forms.GroupBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents lblUdmPT100 As System.Windows.Forms.Label
    Friend WithEvents lblUdmTermocoppia As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents lblMisCorrente As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents lblMisTensione As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents lblValoreIntegrale As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents lblMisPT100 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents lblMisTermocoppia As System.Windows.Forms.Label
    Friend WithEvents ledAllarme1 As Led
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ledAllarme2 As Led
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ledFuoriRangeAlto As Led
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ledFuoriRangeBasso As Led
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ledAvariaTermometroInit As Led
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ledErroreEEPROM As Led
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ledAvariaTermometro As Led
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ledAvariaIntegratore As Led
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ledBurnOut As Led
    Friend WithEvents lblValoreDisplay As System.Windows.Forms.Label
    Friend WithEvents lblMisPotenziometro As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblResistenzaPT100 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblTempGiuntoFreddo As System.Windows.Forms.Label

End Class
