Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZSG2_Test
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZSG2_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox
        Me.ps = New Landador.Controlli.ProgressSpinning
        Me.gbIngressi = New System.Windows.Forms.GroupBox
        Me.lblTaraUdm = New System.Windows.Forms.Label
        Me.lblTaraLbl = New System.Windows.Forms.Label
        Me.lblTara = New System.Windows.Forms.Label
        Me.lblPesoLordoUdm = New System.Windows.Forms.Label
        Me.lblPesoLordoLbl = New System.Windows.Forms.Label
        Me.lblPesoLordo = New System.Windows.Forms.Label
        Me.btnTaraRam = New System.Windows.Forms.Button
        Me.btnPesataNettaMin = New System.Windows.Forms.Button
        Me.btnPesataNettaMax = New System.Windows.Forms.Button
        Me.lblPesataNettaMinUdm = New System.Windows.Forms.Label
        Me.lblPesataNettaMinLbl = New System.Windows.Forms.Label
        Me.lblPesataNettaMin = New System.Windows.Forms.Label
        Me.lblPesataNettaMaxUdm = New System.Windows.Forms.Label
        Me.lblPesataNettaMaxLbl = New System.Windows.Forms.Label
        Me.lblPesataNettaMax = New System.Windows.Forms.Label
        Me.lblNumeroPezziLbl = New System.Windows.Forms.Label
        Me.lblNumeroPezzi = New System.Windows.Forms.Label
        Me.lblADC_FilteredLbl = New System.Windows.Forms.Label
        Me.lblADC_Filtered = New System.Windows.Forms.Label
        Me.lblPesoNettoUdm = New System.Windows.Forms.Label
        Me.lblPesoNettoLbl = New System.Windows.Forms.Label
        Me.lblPesoNetto = New System.Windows.Forms.Label
        Me.lblSupSogliaPesataStabile = New System.Windows.Forms.Label
        Me.lblPesataMaggioreFondoScala = New System.Windows.Forms.Label
        Me.lblPesataNegativa = New System.Windows.Forms.Label
        Me.lblPesataStabile = New System.Windows.Forms.Label
        Me.lblSupSogliaIsteresi = New System.Windows.Forms.Label
        Me.lblValoreIngressoDigitale = New System.Windows.Forms.Label
        Me.gbStatus = New System.Windows.Forms.GroupBox
        Me.btnValoreUscitaDigitale = New System.Windows.Forms.Button
        Me.ledValoreUscitaDigitale = New ZNET.Controlli.Led
        Me.lblValoreUscitaDigitale = New System.Windows.Forms.Label
        Me.ledInseguitoreTaraIntervenuto = New ZNET.Controlli.Led
        Me.lblInseguitoreTaraIntervenuto = New System.Windows.Forms.Label
        Me.ledSupSogliaIsteresi = New ZNET.Controlli.Led
        Me.ledPesataStabile = New ZNET.Controlli.Led
        Me.ledValoreIngressoDigitale = New ZNET.Controlli.Led
        Me.ledPesataNegativa = New ZNET.Controlli.Led
        Me.ledSupSogliaPesataStabile = New ZNET.Controlli.Led
        Me.ledPesataMaggioreFondoScala = New ZNET.Controlli.Led
        Me.gbTaraturaFabbrica = New System.Windows.Forms.GroupBox
        Me.lblTaraManualUdm = New System.Windows.Forms.Label
        Me.txtTaraManual = New System.Windows.Forms.NumericUpDown
        Me.lblTaraManual = New System.Windows.Forms.Label
        Me.cmbAcquisizioneTara = New System.Windows.Forms.ComboBox
        Me.lblAcquisizioneTara = New System.Windows.Forms.Label
        Me.btnTaraFlash = New System.Windows.Forms.Button
        Me.btnTaraManual = New System.Windows.Forms.Button
        Me.gbPesoCampione = New System.Windows.Forms.GroupBox
        Me.btnTaraFlash2 = New System.Windows.Forms.Button
        Me.btnPesoCampione = New System.Windows.Forms.Button
        Me.gbIngressi.SuspendLayout()
        Me.gbStatus.SuspendLayout()
        Me.gbTaraturaFabbrica.SuspendLayout()
        CType(Me.txtTaraManual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbPesoCampione.SuspendLayout()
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
        Me.gbIngressi.Controls.Add(Me.lblTaraUdm)
        Me.gbIngressi.Controls.Add(Me.lblTaraLbl)
        Me.gbIngressi.Controls.Add(Me.lblTara)
        Me.gbIngressi.Controls.Add(Me.lblPesoLordoUdm)
        Me.gbIngressi.Controls.Add(Me.lblPesoLordoLbl)
        Me.gbIngressi.Controls.Add(Me.lblPesoLordo)
        Me.gbIngressi.Controls.Add(Me.btnTaraRam)
        Me.gbIngressi.Controls.Add(Me.btnPesataNettaMin)
        Me.gbIngressi.Controls.Add(Me.btnPesataNettaMax)
        Me.gbIngressi.Controls.Add(Me.lblPesataNettaMinUdm)
        Me.gbIngressi.Controls.Add(Me.lblPesataNettaMinLbl)
        Me.gbIngressi.Controls.Add(Me.lblPesataNettaMin)
        Me.gbIngressi.Controls.Add(Me.lblPesataNettaMaxUdm)
        Me.gbIngressi.Controls.Add(Me.lblPesataNettaMaxLbl)
        Me.gbIngressi.Controls.Add(Me.lblPesataNettaMax)
        Me.gbIngressi.Controls.Add(Me.lblNumeroPezziLbl)
        Me.gbIngressi.Controls.Add(Me.lblNumeroPezzi)
        Me.gbIngressi.Controls.Add(Me.lblADC_FilteredLbl)
        Me.gbIngressi.Controls.Add(Me.lblADC_Filtered)
        Me.gbIngressi.Controls.Add(Me.lblPesoNettoUdm)
        Me.gbIngressi.Controls.Add(Me.lblPesoNettoLbl)
        Me.gbIngressi.Controls.Add(Me.lblPesoNetto)
        Me.gbIngressi.Name = "gbIngressi"
        Me.gbIngressi.TabStop = False
        '
        'lblTaraUdm
        '
        resources.ApplyResources(Me.lblTaraUdm, "lblTaraUdm")
        Me.lblTaraUdm.Name = "lblTaraUdm"
        '
        'lblTaraLbl
        '
        resources.ApplyResources(Me.lblTaraLbl, "lblTaraLbl")
        Me.lblTaraLbl.Name = "lblTaraLbl"
        '
        'lblTara
        '
        resources.ApplyResources(Me.lblTara, "lblTara")
        Me.lblTara.BackColor = System.Drawing.SystemColors.Window
        Me.lblTara.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTara.Name = "lblTara"
        '
        'lblPesoLordoUdm
        '
        resources.ApplyResources(Me.lblPesoLordoUdm, "lblPesoLordoUdm")
        Me.lblPesoLordoUdm.Name = "lblPesoLordoUdm"
        '
        'lblPesoLordoLbl
        '
        resources.ApplyResources(Me.lblPesoLordoLbl, "lblPesoLordoLbl")
        Me.lblPesoLordoLbl.Name = "lblPesoLordoLbl"
        '
        'lblPesoLordo
        '
        resources.ApplyResources(Me.lblPesoLordo, "lblPesoLordo")
        Me.lblPesoLordo.BackColor = System.Drawing.SystemColors.Window
        Me.lblPesoLordo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPesoLordo.Name = "lblPesoLordo"
        '
        'btnTaraRam
        '
        resources.ApplyResources(Me.btnTaraRam, "btnTaraRam")
        Me.btnTaraRam.Name = "btnTaraRam"
        Me.btnTaraRam.UseVisualStyleBackColor = True
        '
        'btnPesataNettaMin
        '
        resources.ApplyResources(Me.btnPesataNettaMin, "btnPesataNettaMin")
        Me.btnPesataNettaMin.Name = "btnPesataNettaMin"
        Me.btnPesataNettaMin.UseVisualStyleBackColor = True
        '
        'btnPesataNettaMax
        '
        resources.ApplyResources(Me.btnPesataNettaMax, "btnPesataNettaMax")
        Me.btnPesataNettaMax.Name = "btnPesataNettaMax"
        Me.btnPesataNettaMax.UseVisualStyleBackColor = True
        '
        'lblPesataNettaMinUdm
        '
        resources.ApplyResources(Me.lblPesataNettaMinUdm, "lblPesataNettaMinUdm")
        Me.lblPesataNettaMinUdm.Name = "lblPesataNettaMinUdm"
        '
        'lblPesataNettaMinLbl
        '
        resources.ApplyResources(Me.lblPesataNettaMinLbl, "lblPesataNettaMinLbl")
        Me.lblPesataNettaMinLbl.Name = "lblPesataNettaMinLbl"
        '
        'lblPesataNettaMin
        '
        resources.ApplyResources(Me.lblPesataNettaMin, "lblPesataNettaMin")
        Me.lblPesataNettaMin.BackColor = System.Drawing.SystemColors.Window
        Me.lblPesataNettaMin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPesataNettaMin.Name = "lblPesataNettaMin"
        '
        'lblPesataNettaMaxUdm
        '
        resources.ApplyResources(Me.lblPesataNettaMaxUdm, "lblPesataNettaMaxUdm")
        Me.lblPesataNettaMaxUdm.Name = "lblPesataNettaMaxUdm"
        '
        'lblPesataNettaMaxLbl
        '
        resources.ApplyResources(Me.lblPesataNettaMaxLbl, "lblPesataNettaMaxLbl")
        Me.lblPesataNettaMaxLbl.Name = "lblPesataNettaMaxLbl"
        '
        'lblPesataNettaMax
        '
        resources.ApplyResources(Me.lblPesataNettaMax, "lblPesataNettaMax")
        Me.lblPesataNettaMax.BackColor = System.Drawing.SystemColors.Window
        Me.lblPesataNettaMax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPesataNettaMax.Name = "lblPesataNettaMax"
        '
        'lblNumeroPezziLbl
        '
        resources.ApplyResources(Me.lblNumeroPezziLbl, "lblNumeroPezziLbl")
        Me.lblNumeroPezziLbl.Name = "lblNumeroPezziLbl"
        '
        'lblNumeroPezzi
        '
        resources.ApplyResources(Me.lblNumeroPezzi, "lblNumeroPezzi")
        Me.lblNumeroPezzi.BackColor = System.Drawing.SystemColors.Window
        Me.lblNumeroPezzi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNumeroPezzi.Name = "lblNumeroPezzi"
        '
        'lblADC_FilteredLbl
        '
        resources.ApplyResources(Me.lblADC_FilteredLbl, "lblADC_FilteredLbl")
        Me.lblADC_FilteredLbl.Name = "lblADC_FilteredLbl"
        '
        'lblADC_Filtered
        '
        resources.ApplyResources(Me.lblADC_Filtered, "lblADC_Filtered")
        Me.lblADC_Filtered.BackColor = System.Drawing.SystemColors.Window
        Me.lblADC_Filtered.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblADC_Filtered.Name = "lblADC_Filtered"
        '
        'lblPesoNettoUdm
        '
        resources.ApplyResources(Me.lblPesoNettoUdm, "lblPesoNettoUdm")
        Me.lblPesoNettoUdm.Name = "lblPesoNettoUdm"
        '
        'lblPesoNettoLbl
        '
        resources.ApplyResources(Me.lblPesoNettoLbl, "lblPesoNettoLbl")
        Me.lblPesoNettoLbl.Name = "lblPesoNettoLbl"
        '
        'lblPesoNetto
        '
        resources.ApplyResources(Me.lblPesoNetto, "lblPesoNetto")
        Me.lblPesoNetto.BackColor = System.Drawing.SystemColors.Window
        Me.lblPesoNetto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPesoNetto.Name = "lblPesoNetto"
        '
        'lblSupSogliaPesataStabile
        '
        resources.ApplyResources(Me.lblSupSogliaPesataStabile, "lblSupSogliaPesataStabile")
        Me.lblSupSogliaPesataStabile.Name = "lblSupSogliaPesataStabile"
        '
        'lblPesataMaggioreFondoScala
        '
        resources.ApplyResources(Me.lblPesataMaggioreFondoScala, "lblPesataMaggioreFondoScala")
        Me.lblPesataMaggioreFondoScala.Name = "lblPesataMaggioreFondoScala"
        '
        'lblPesataNegativa
        '
        resources.ApplyResources(Me.lblPesataNegativa, "lblPesataNegativa")
        Me.lblPesataNegativa.Name = "lblPesataNegativa"
        '
        'lblPesataStabile
        '
        resources.ApplyResources(Me.lblPesataStabile, "lblPesataStabile")
        Me.lblPesataStabile.Name = "lblPesataStabile"
        '
        'lblSupSogliaIsteresi
        '
        resources.ApplyResources(Me.lblSupSogliaIsteresi, "lblSupSogliaIsteresi")
        Me.lblSupSogliaIsteresi.Name = "lblSupSogliaIsteresi"
        '
        'lblValoreIngressoDigitale
        '
        resources.ApplyResources(Me.lblValoreIngressoDigitale, "lblValoreIngressoDigitale")
        Me.lblValoreIngressoDigitale.Name = "lblValoreIngressoDigitale"
        '
        'gbStatus
        '
        resources.ApplyResources(Me.gbStatus, "gbStatus")
        Me.gbStatus.Controls.Add(Me.btnValoreUscitaDigitale)
        Me.gbStatus.Controls.Add(Me.ledValoreUscitaDigitale)
        Me.gbStatus.Controls.Add(Me.lblValoreUscitaDigitale)
        Me.gbStatus.Controls.Add(Me.ledInseguitoreTaraIntervenuto)
        Me.gbStatus.Controls.Add(Me.lblInseguitoreTaraIntervenuto)
        Me.gbStatus.Controls.Add(Me.ledSupSogliaIsteresi)
        Me.gbStatus.Controls.Add(Me.ledPesataStabile)
        Me.gbStatus.Controls.Add(Me.lblSupSogliaIsteresi)
        Me.gbStatus.Controls.Add(Me.lblPesataStabile)
        Me.gbStatus.Controls.Add(Me.ledValoreIngressoDigitale)
        Me.gbStatus.Controls.Add(Me.lblPesataNegativa)
        Me.gbStatus.Controls.Add(Me.lblValoreIngressoDigitale)
        Me.gbStatus.Controls.Add(Me.ledPesataNegativa)
        Me.gbStatus.Controls.Add(Me.lblPesataMaggioreFondoScala)
        Me.gbStatus.Controls.Add(Me.ledSupSogliaPesataStabile)
        Me.gbStatus.Controls.Add(Me.ledPesataMaggioreFondoScala)
        Me.gbStatus.Controls.Add(Me.lblSupSogliaPesataStabile)
        Me.gbStatus.Name = "gbStatus"
        Me.gbStatus.TabStop = False
        '
        'btnValoreUscitaDigitale
        '
        resources.ApplyResources(Me.btnValoreUscitaDigitale, "btnValoreUscitaDigitale")
        Me.btnValoreUscitaDigitale.Name = "btnValoreUscitaDigitale"
        Me.btnValoreUscitaDigitale.UseVisualStyleBackColor = True
        '
        'ledValoreUscitaDigitale
        '
        resources.ApplyResources(Me.ledValoreUscitaDigitale, "ledValoreUscitaDigitale")
        Me.ledValoreUscitaDigitale.Name = "ledValoreUscitaDigitale"
        '
        'lblValoreUscitaDigitale
        '
        resources.ApplyResources(Me.lblValoreUscitaDigitale, "lblValoreUscitaDigitale")
        Me.lblValoreUscitaDigitale.Name = "lblValoreUscitaDigitale"
        '
        'ledInseguitoreTaraIntervenuto
        '
        resources.ApplyResources(Me.ledInseguitoreTaraIntervenuto, "ledInseguitoreTaraIntervenuto")
        Me.ledInseguitoreTaraIntervenuto.Name = "ledInseguitoreTaraIntervenuto"
        '
        'lblInseguitoreTaraIntervenuto
        '
        resources.ApplyResources(Me.lblInseguitoreTaraIntervenuto, "lblInseguitoreTaraIntervenuto")
        Me.lblInseguitoreTaraIntervenuto.Name = "lblInseguitoreTaraIntervenuto"
        '
        'ledSupSogliaIsteresi
        '
        resources.ApplyResources(Me.ledSupSogliaIsteresi, "ledSupSogliaIsteresi")
        Me.ledSupSogliaIsteresi.Name = "ledSupSogliaIsteresi"
        '
        'ledPesataStabile
        '
        resources.ApplyResources(Me.ledPesataStabile, "ledPesataStabile")
        Me.ledPesataStabile.Name = "ledPesataStabile"
        '
        'ledValoreIngressoDigitale
        '
        resources.ApplyResources(Me.ledValoreIngressoDigitale, "ledValoreIngressoDigitale")
        Me.ledValoreIngressoDigitale.Name = "ledValoreIngressoDigitale"
        '
        'ledPesataNegativa
        '
        resources.ApplyResources(Me.ledPesataNegativa, "ledPesataNegativa")
        Me.ledPesataNegativa.Name = "ledPesataNegativa"
        '
        'ledSupSogliaPesataStabile
        '
        resources.ApplyResources(Me.ledSupSogliaPesataStabile, "ledSupSogliaPesataStabile")
        Me.ledSupSogliaPesataStabile.Name = "ledSupSogliaPesataStabile"
        '
        'ledPesataMaggioreFondoScala
        '
        resources.ApplyResources(Me.ledPesataMaggioreFondoScala, "ledPesataMaggioreFondoScala")
        Me.ledPesataMaggioreFondoScala.Name = "ledPesataMaggioreFondoScala"
        '
        'gbTaraturaFabbrica
        '
        resources.ApplyResources(Me.gbTaraturaFabbrica, "gbTaraturaFabbrica")
        Me.gbTaraturaFabbrica.Controls.Add(Me.lblTaraManualUdm)
        Me.gbTaraturaFabbrica.Controls.Add(Me.txtTaraManual)
        Me.gbTaraturaFabbrica.Controls.Add(Me.lblTaraManual)
        Me.gbTaraturaFabbrica.Controls.Add(Me.cmbAcquisizioneTara)
        Me.gbTaraturaFabbrica.Controls.Add(Me.lblAcquisizioneTara)
        Me.gbTaraturaFabbrica.Controls.Add(Me.btnTaraFlash)
        Me.gbTaraturaFabbrica.Controls.Add(Me.btnTaraManual)
        Me.gbTaraturaFabbrica.Name = "gbTaraturaFabbrica"
        Me.gbTaraturaFabbrica.TabStop = False
        '
        'lblTaraManualUdm
        '
        resources.ApplyResources(Me.lblTaraManualUdm, "lblTaraManualUdm")
        Me.lblTaraManualUdm.Name = "lblTaraManualUdm"
        '
        'txtTaraManual
        '
        resources.ApplyResources(Me.txtTaraManual, "txtTaraManual")
        Me.txtTaraManual.DecimalPlaces = 3
        Me.txtTaraManual.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtTaraManual.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.txtTaraManual.Name = "txtTaraManual"
        Me.txtTaraManual.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblTaraManual
        '
        resources.ApplyResources(Me.lblTaraManual, "lblTaraManual")
        Me.lblTaraManual.Name = "lblTaraManual"
        '
        'cmbAcquisizioneTara
        '
        resources.ApplyResources(Me.cmbAcquisizioneTara, "cmbAcquisizioneTara")
        Me.cmbAcquisizioneTara.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAcquisizioneTara.Name = "cmbAcquisizioneTara"
        '
        'lblAcquisizioneTara
        '
        resources.ApplyResources(Me.lblAcquisizioneTara, "lblAcquisizioneTara")
        Me.lblAcquisizioneTara.Name = "lblAcquisizioneTara"
        '
        'btnTaraFlash
        '
        resources.ApplyResources(Me.btnTaraFlash, "btnTaraFlash")
        Me.btnTaraFlash.Name = "btnTaraFlash"
        Me.btnTaraFlash.UseVisualStyleBackColor = True
        '
        'btnTaraManual
        '
        resources.ApplyResources(Me.btnTaraManual, "btnTaraManual")
        Me.btnTaraManual.Name = "btnTaraManual"
        Me.btnTaraManual.UseVisualStyleBackColor = True
        '
        'gbPesoCampione
        '
        resources.ApplyResources(Me.gbPesoCampione, "gbPesoCampione")
        Me.gbPesoCampione.Controls.Add(Me.btnTaraFlash2)
        Me.gbPesoCampione.Controls.Add(Me.btnPesoCampione)
        Me.gbPesoCampione.Name = "gbPesoCampione"
        Me.gbPesoCampione.TabStop = False
        '
        'btnTaraFlash2
        '
        resources.ApplyResources(Me.btnTaraFlash2, "btnTaraFlash2")
        Me.btnTaraFlash2.Name = "btnTaraFlash2"
        Me.btnTaraFlash2.UseVisualStyleBackColor = True
        '
        'btnPesoCampione
        '
        resources.ApplyResources(Me.btnPesoCampione, "btnPesoCampione")
        Me.btnPesoCampione.Name = "btnPesoCampione"
        Me.btnPesoCampione.UseVisualStyleBackColor = True
        '
        'ctlZSG2_Test
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbPesoCampione)
        Me.Controls.Add(Me.gbTaraturaFabbrica)
        Me.Controls.Add(Me.gbStatus)
        Me.Controls.Add(Me.gbIngressi)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlZSG2_Test"
        Me.gbIngressi.ResumeLayout(False)
        Me.gbStatus.ResumeLayout(False)
        Me.gbTaraturaFabbrica.ResumeLayout(False)
        CType(Me.txtTaraManual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbPesoCampione.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents gbIngressi As System.Windows.Forms.GroupBox
    Friend WithEvents ledSupSogliaPesataStabile As ZNET.Controlli.Led
    Friend WithEvents lblSupSogliaPesataStabile As System.Windows.Forms.Label
    Friend WithEvents ledPesataMaggioreFondoScala As ZNET.Controlli.Led
    Friend WithEvents lblPesataMaggioreFondoScala As System.Windows.Forms.Label
    Friend WithEvents ledPesataNegativa As ZNET.Controlli.Led
    Friend WithEvents lblPesataNegativa As System.Windows.Forms.Label
    Friend WithEvents lblPesataStabile As System.Windows.Forms.Label
    Friend WithEvents lblPesoNettoLbl As System.Windows.Forms.Label
    Friend WithEvents ledPesataStabile As ZNET.Controlli.Led
    Friend WithEvents lblPesoNetto As System.Windows.Forms.Label
    Friend WithEvents lblPesoNettoUdm As System.Windows.Forms.Label
    Friend WithEvents ledSupSogliaIsteresi As ZNET.Controlli.Led
    Friend WithEvents lblSupSogliaIsteresi As System.Windows.Forms.Label
    Friend WithEvents ledValoreIngressoDigitale As ZNET.Controlli.Led
    Friend WithEvents lblValoreIngressoDigitale As System.Windows.Forms.Label
    Friend WithEvents lblADC_FilteredLbl As System.Windows.Forms.Label
    Friend WithEvents lblADC_Filtered As System.Windows.Forms.Label
    Friend WithEvents gbStatus As System.Windows.Forms.GroupBox
    Friend WithEvents lblNumeroPezziLbl As System.Windows.Forms.Label
    Friend WithEvents lblNumeroPezzi As System.Windows.Forms.Label
    Friend WithEvents lblPesataNettaMaxUdm As System.Windows.Forms.Label
    Friend WithEvents lblPesataNettaMaxLbl As System.Windows.Forms.Label
    Friend WithEvents lblPesataNettaMax As System.Windows.Forms.Label
    Friend WithEvents lblPesataNettaMinUdm As System.Windows.Forms.Label
    Friend WithEvents lblPesataNettaMinLbl As System.Windows.Forms.Label
    Friend WithEvents lblPesataNettaMin As System.Windows.Forms.Label
    Friend WithEvents ledInseguitoreTaraIntervenuto As ZNET.Controlli.Led
    Friend WithEvents lblInseguitoreTaraIntervenuto As System.Windows.Forms.Label
    Friend WithEvents ledValoreUscitaDigitale As ZNET.Controlli.Led
    Friend WithEvents lblValoreUscitaDigitale As System.Windows.Forms.Label
    Friend WithEvents btnPesataNettaMax As System.Windows.Forms.Button
    Friend WithEvents btnPesataNettaMin As System.Windows.Forms.Button
    Friend WithEvents btnValoreUscitaDigitale As System.Windows.Forms.Button
    Friend WithEvents btnTaraRam As System.Windows.Forms.Button
    Friend WithEvents gbTaraturaFabbrica As System.Windows.Forms.GroupBox
    Friend WithEvents cmbAcquisizioneTara As System.Windows.Forms.ComboBox
    Friend WithEvents lblAcquisizioneTara As System.Windows.Forms.Label
    Friend WithEvents lblTaraManualUdm As System.Windows.Forms.Label
    Friend WithEvents txtTaraManual As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTaraManual As System.Windows.Forms.Label
    Friend WithEvents btnTaraFlash As System.Windows.Forms.Button
    Friend WithEvents btnTaraManual As System.Windows.Forms.Button
    Friend WithEvents gbPesoCampione As System.Windows.Forms.GroupBox
    Friend WithEvents btnTaraFlash2 As System.Windows.Forms.Button
    Friend WithEvents btnPesoCampione As System.Windows.Forms.Button
    Friend WithEvents lblTaraUdm As System.Windows.Forms.Label
    Friend WithEvents lblTaraLbl As System.Windows.Forms.Label
    Friend WithEvents lblTara As System.Windows.Forms.Label
    Friend WithEvents lblPesoLordoUdm As System.Windows.Forms.Label
    Friend WithEvents lblPesoLordoLbl As System.Windows.Forms.Label
    Friend WithEvents lblPesoLordo As System.Windows.Forms.Label

End Class
End Namespace
