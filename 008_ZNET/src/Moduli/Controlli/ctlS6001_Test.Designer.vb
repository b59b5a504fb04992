Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlS6001_Test
    Inherits System.Windows.Forms.UserControl

    'Control esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlS6001_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox()
        Me.ps = New Landador.Controlli.ProgressSpinning()
        Me.gbDI = New System.Windows.Forms.GroupBox()
        Me.lblDI14 = New System.Windows.Forms.Label()
        Me.lblDI13 = New System.Windows.Forms.Label()
        Me.lblDI12 = New System.Windows.Forms.Label()
        Me.lblDI11 = New System.Windows.Forms.Label()
        Me.lblDI10 = New System.Windows.Forms.Label()
        Me.lblDI9 = New System.Windows.Forms.Label()
        Me.lblDI8 = New System.Windows.Forms.Label()
        Me.lblDI7 = New System.Windows.Forms.Label()
        Me.lblDI6 = New System.Windows.Forms.Label()
        Me.lblDI5 = New System.Windows.Forms.Label()
        Me.lblDI4 = New System.Windows.Forms.Label()
        Me.lblDI3 = New System.Windows.Forms.Label()
        Me.lblDI2 = New System.Windows.Forms.Label()
        Me.lblDI1 = New System.Windows.Forms.Label()
        Me.lblStatoDI = New System.Windows.Forms.Label()
        Me.lblDI0 = New System.Windows.Forms.Label()
        Me.gbDO = New System.Windows.Forms.GroupBox()
        Me.lblDO7 = New System.Windows.Forms.Label()
        Me.lblDO6 = New System.Windows.Forms.Label()
        Me.lblDO5 = New System.Windows.Forms.Label()
        Me.lblDO4 = New System.Windows.Forms.Label()
        Me.lblDO3 = New System.Windows.Forms.Label()
        Me.lblDO2 = New System.Windows.Forms.Label()
        Me.lblDO1 = New System.Windows.Forms.Label()
        Me.lblStatoDO = New System.Windows.Forms.Label()
        Me.lblDO0 = New System.Windows.Forms.Label()
        Me.gbAI = New System.Windows.Forms.GroupBox()
        Me.lblAiUdM3 = New System.Windows.Forms.Label()
        Me.lblAiUdM2 = New System.Windows.Forms.Label()
        Me.lblAiUdM1 = New System.Windows.Forms.Label()
        Me.lblAiUdM0 = New System.Windows.Forms.Label()
        Me.AI3 = New System.Windows.Forms.Label()
        Me.AI2 = New System.Windows.Forms.Label()
        Me.AI1 = New System.Windows.Forms.Label()
        Me.AI0 = New System.Windows.Forms.Label()
        Me.lblAI3 = New System.Windows.Forms.Label()
        Me.lblAI2 = New System.Windows.Forms.Label()
        Me.lblAI1 = New System.Windows.Forms.Label()
        Me.lblAI0 = New System.Windows.Forms.Label()
        Me.gbAO = New System.Windows.Forms.GroupBox()
        Me.txtAOVolt = New Landador.Controlli.NumericUpDownEx()
        Me.txtAOCur = New Landador.Controlli.NumericUpDownEx()
        Me.lblAoUdmVolt = New System.Windows.Forms.Label()
        Me.lblAoUdmCur = New System.Windows.Forms.Label()
        Me.lblAOVolt = New System.Windows.Forms.Label()
        Me.lblAOCur = New System.Windows.Forms.Label()
        Me.gbV12_EN = New System.Windows.Forms.GroupBox()
        Me.lblV12_EN = New System.Windows.Forms.Label()
        Me.gbElettrodi = New System.Windows.Forms.GroupBox()
        Me.LivElett = New System.Windows.Forms.Label()
        Me.txtSensElett = New Landador.Controlli.NumericUpDownEx()
        Me.lblSensElettUdm = New System.Windows.Forms.Label()
        Me.lblLivElett = New System.Windows.Forms.Label()
        Me.lblSensElett = New System.Windows.Forms.Label()
        Me.gbDiagnostica = New System.Windows.Forms.GroupBox()
        Me.lblADC_ERROR_STATUS = New System.Windows.Forms.Label()
        Me.lblADC_CRC_ERR_CNT = New System.Windows.Forms.Label()
        Me.lbl_CRC = New System.Windows.Forms.Label()
        Me.lblERROR_STATUS = New System.Windows.Forms.Label()
        Me.V12_EN = New ZNET.Controlli.CheckBoxONOFF()
        Me.DO7 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DO6 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DO5 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DO4 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DO3 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DO2 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DO1 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DO0 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DI14 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DI13 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DI12 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DI11 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DI10 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DI9 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DI8 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DI7 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DI6 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DI5 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DI4 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DI3 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DI2 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DI1 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DI0 = New ZNET.Controlli.CheckBoxONOFF()
        Me.gbDI.SuspendLayout()
        Me.gbDO.SuspendLayout()
        Me.gbAI.SuspendLayout()
        Me.gbAO.SuspendLayout()
        CType(Me.txtAOVolt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAOCur, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbV12_EN.SuspendLayout()
        Me.gbElettrodi.SuspendLayout()
        CType(Me.txtSensElett, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbDiagnostica.SuspendLayout()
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
        Me.ps.AutoIncrement = False
        Me.ps.BehindTransistionSegmentIsActive = False
        resources.ApplyResources(Me.ps, "ps")
        Me.ps.Name = "ps"
        Me.ps.TransistionSegment = 5
        '
        'gbDI
        '
        Me.gbDI.Controls.Add(Me.DI14)
        Me.gbDI.Controls.Add(Me.lblDI14)
        Me.gbDI.Controls.Add(Me.DI13)
        Me.gbDI.Controls.Add(Me.lblDI13)
        Me.gbDI.Controls.Add(Me.DI12)
        Me.gbDI.Controls.Add(Me.lblDI12)
        Me.gbDI.Controls.Add(Me.DI11)
        Me.gbDI.Controls.Add(Me.lblDI11)
        Me.gbDI.Controls.Add(Me.DI10)
        Me.gbDI.Controls.Add(Me.lblDI10)
        Me.gbDI.Controls.Add(Me.DI9)
        Me.gbDI.Controls.Add(Me.lblDI9)
        Me.gbDI.Controls.Add(Me.DI8)
        Me.gbDI.Controls.Add(Me.lblDI8)
        Me.gbDI.Controls.Add(Me.DI7)
        Me.gbDI.Controls.Add(Me.lblDI7)
        Me.gbDI.Controls.Add(Me.DI6)
        Me.gbDI.Controls.Add(Me.lblDI6)
        Me.gbDI.Controls.Add(Me.DI5)
        Me.gbDI.Controls.Add(Me.lblDI5)
        Me.gbDI.Controls.Add(Me.DI4)
        Me.gbDI.Controls.Add(Me.lblDI4)
        Me.gbDI.Controls.Add(Me.DI3)
        Me.gbDI.Controls.Add(Me.lblDI3)
        Me.gbDI.Controls.Add(Me.DI2)
        Me.gbDI.Controls.Add(Me.lblDI2)
        Me.gbDI.Controls.Add(Me.DI1)
        Me.gbDI.Controls.Add(Me.lblDI1)
        Me.gbDI.Controls.Add(Me.DI0)
        Me.gbDI.Controls.Add(Me.lblStatoDI)
        Me.gbDI.Controls.Add(Me.lblDI0)
        resources.ApplyResources(Me.gbDI, "gbDI")
        Me.gbDI.Name = "gbDI"
        Me.gbDI.TabStop = False
        '
        'lblDI14
        '
        resources.ApplyResources(Me.lblDI14, "lblDI14")
        Me.lblDI14.Name = "lblDI14"
        '
        'lblDI13
        '
        resources.ApplyResources(Me.lblDI13, "lblDI13")
        Me.lblDI13.Name = "lblDI13"
        '
        'lblDI12
        '
        resources.ApplyResources(Me.lblDI12, "lblDI12")
        Me.lblDI12.Name = "lblDI12"
        '
        'lblDI11
        '
        resources.ApplyResources(Me.lblDI11, "lblDI11")
        Me.lblDI11.Name = "lblDI11"
        '
        'lblDI10
        '
        resources.ApplyResources(Me.lblDI10, "lblDI10")
        Me.lblDI10.Name = "lblDI10"
        '
        'lblDI9
        '
        resources.ApplyResources(Me.lblDI9, "lblDI9")
        Me.lblDI9.Name = "lblDI9"
        '
        'lblDI8
        '
        resources.ApplyResources(Me.lblDI8, "lblDI8")
        Me.lblDI8.Name = "lblDI8"
        '
        'lblDI7
        '
        resources.ApplyResources(Me.lblDI7, "lblDI7")
        Me.lblDI7.Name = "lblDI7"
        '
        'lblDI6
        '
        resources.ApplyResources(Me.lblDI6, "lblDI6")
        Me.lblDI6.Name = "lblDI6"
        '
        'lblDI5
        '
        resources.ApplyResources(Me.lblDI5, "lblDI5")
        Me.lblDI5.Name = "lblDI5"
        '
        'lblDI4
        '
        resources.ApplyResources(Me.lblDI4, "lblDI4")
        Me.lblDI4.Name = "lblDI4"
        '
        'lblDI3
        '
        resources.ApplyResources(Me.lblDI3, "lblDI3")
        Me.lblDI3.Name = "lblDI3"
        '
        'lblDI2
        '
        resources.ApplyResources(Me.lblDI2, "lblDI2")
        Me.lblDI2.Name = "lblDI2"
        '
        'lblDI1
        '
        resources.ApplyResources(Me.lblDI1, "lblDI1")
        Me.lblDI1.Name = "lblDI1"
        '
        'lblStatoDI
        '
        resources.ApplyResources(Me.lblStatoDI, "lblStatoDI")
        Me.lblStatoDI.Name = "lblStatoDI"
        '
        'lblDI0
        '
        resources.ApplyResources(Me.lblDI0, "lblDI0")
        Me.lblDI0.Name = "lblDI0"
        '
        'gbDO
        '
        Me.gbDO.Controls.Add(Me.DO7)
        Me.gbDO.Controls.Add(Me.lblDO7)
        Me.gbDO.Controls.Add(Me.DO6)
        Me.gbDO.Controls.Add(Me.lblDO6)
        Me.gbDO.Controls.Add(Me.DO5)
        Me.gbDO.Controls.Add(Me.lblDO5)
        Me.gbDO.Controls.Add(Me.DO4)
        Me.gbDO.Controls.Add(Me.lblDO4)
        Me.gbDO.Controls.Add(Me.DO3)
        Me.gbDO.Controls.Add(Me.lblDO3)
        Me.gbDO.Controls.Add(Me.DO2)
        Me.gbDO.Controls.Add(Me.lblDO2)
        Me.gbDO.Controls.Add(Me.DO1)
        Me.gbDO.Controls.Add(Me.lblDO1)
        Me.gbDO.Controls.Add(Me.DO0)
        Me.gbDO.Controls.Add(Me.lblStatoDO)
        Me.gbDO.Controls.Add(Me.lblDO0)
        resources.ApplyResources(Me.gbDO, "gbDO")
        Me.gbDO.Name = "gbDO"
        Me.gbDO.TabStop = False
        '
        'lblDO7
        '
        resources.ApplyResources(Me.lblDO7, "lblDO7")
        Me.lblDO7.Name = "lblDO7"
        '
        'lblDO6
        '
        resources.ApplyResources(Me.lblDO6, "lblDO6")
        Me.lblDO6.Name = "lblDO6"
        '
        'lblDO5
        '
        resources.ApplyResources(Me.lblDO5, "lblDO5")
        Me.lblDO5.Name = "lblDO5"
        '
        'lblDO4
        '
        resources.ApplyResources(Me.lblDO4, "lblDO4")
        Me.lblDO4.Name = "lblDO4"
        '
        'lblDO3
        '
        resources.ApplyResources(Me.lblDO3, "lblDO3")
        Me.lblDO3.Name = "lblDO3"
        '
        'lblDO2
        '
        resources.ApplyResources(Me.lblDO2, "lblDO2")
        Me.lblDO2.Name = "lblDO2"
        '
        'lblDO1
        '
        resources.ApplyResources(Me.lblDO1, "lblDO1")
        Me.lblDO1.Name = "lblDO1"
        '
        'lblStatoDO
        '
        resources.ApplyResources(Me.lblStatoDO, "lblStatoDO")
        Me.lblStatoDO.Name = "lblStatoDO"
        '
        'lblDO0
        '
        resources.ApplyResources(Me.lblDO0, "lblDO0")
        Me.lblDO0.Name = "lblDO0"
        '
        'gbAI
        '
        Me.gbAI.Controls.Add(Me.lblAiUdM3)
        Me.gbAI.Controls.Add(Me.lblAiUdM2)
        Me.gbAI.Controls.Add(Me.lblAiUdM1)
        Me.gbAI.Controls.Add(Me.lblAiUdM0)
        Me.gbAI.Controls.Add(Me.AI3)
        Me.gbAI.Controls.Add(Me.AI2)
        Me.gbAI.Controls.Add(Me.AI1)
        Me.gbAI.Controls.Add(Me.AI0)
        Me.gbAI.Controls.Add(Me.lblAI3)
        Me.gbAI.Controls.Add(Me.lblAI2)
        Me.gbAI.Controls.Add(Me.lblAI1)
        Me.gbAI.Controls.Add(Me.lblAI0)
        resources.ApplyResources(Me.gbAI, "gbAI")
        Me.gbAI.Name = "gbAI"
        Me.gbAI.TabStop = False
        '
        'lblAiUdM3
        '
        resources.ApplyResources(Me.lblAiUdM3, "lblAiUdM3")
        Me.lblAiUdM3.Name = "lblAiUdM3"
        '
        'lblAiUdM2
        '
        resources.ApplyResources(Me.lblAiUdM2, "lblAiUdM2")
        Me.lblAiUdM2.Name = "lblAiUdM2"
        '
        'lblAiUdM1
        '
        resources.ApplyResources(Me.lblAiUdM1, "lblAiUdM1")
        Me.lblAiUdM1.Name = "lblAiUdM1"
        '
        'lblAiUdM0
        '
        resources.ApplyResources(Me.lblAiUdM0, "lblAiUdM0")
        Me.lblAiUdM0.Name = "lblAiUdM0"
        '
        'AI3
        '
        Me.AI3.BackColor = System.Drawing.SystemColors.Window
        Me.AI3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.AI3, "AI3")
        Me.AI3.Name = "AI3"
        '
        'AI2
        '
        Me.AI2.BackColor = System.Drawing.SystemColors.Window
        Me.AI2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.AI2, "AI2")
        Me.AI2.Name = "AI2"
        '
        'AI1
        '
        Me.AI1.BackColor = System.Drawing.SystemColors.Window
        Me.AI1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.AI1, "AI1")
        Me.AI1.Name = "AI1"
        '
        'AI0
        '
        Me.AI0.BackColor = System.Drawing.SystemColors.Window
        Me.AI0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.AI0, "AI0")
        Me.AI0.Name = "AI0"
        '
        'lblAI3
        '
        resources.ApplyResources(Me.lblAI3, "lblAI3")
        Me.lblAI3.Name = "lblAI3"
        '
        'lblAI2
        '
        resources.ApplyResources(Me.lblAI2, "lblAI2")
        Me.lblAI2.Name = "lblAI2"
        '
        'lblAI1
        '
        resources.ApplyResources(Me.lblAI1, "lblAI1")
        Me.lblAI1.Name = "lblAI1"
        '
        'lblAI0
        '
        resources.ApplyResources(Me.lblAI0, "lblAI0")
        Me.lblAI0.Name = "lblAI0"
        '
        'gbAO
        '
        Me.gbAO.Controls.Add(Me.txtAOVolt)
        Me.gbAO.Controls.Add(Me.txtAOCur)
        Me.gbAO.Controls.Add(Me.lblAoUdmVolt)
        Me.gbAO.Controls.Add(Me.lblAoUdmCur)
        Me.gbAO.Controls.Add(Me.lblAOVolt)
        Me.gbAO.Controls.Add(Me.lblAOCur)
        resources.ApplyResources(Me.gbAO, "gbAO")
        Me.gbAO.Name = "gbAO"
        Me.gbAO.TabStop = False
        '
        'txtAOVolt
        '
        resources.ApplyResources(Me.txtAOVolt, "txtAOVolt")
        Me.txtAOVolt.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtAOVolt.Name = "txtAOVolt"
        '
        'txtAOCur
        '
        resources.ApplyResources(Me.txtAOCur, "txtAOCur")
        Me.txtAOCur.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtAOCur.Name = "txtAOCur"
        '
        'lblAoUdmVolt
        '
        resources.ApplyResources(Me.lblAoUdmVolt, "lblAoUdmVolt")
        Me.lblAoUdmVolt.Name = "lblAoUdmVolt"
        '
        'lblAoUdmCur
        '
        resources.ApplyResources(Me.lblAoUdmCur, "lblAoUdmCur")
        Me.lblAoUdmCur.Name = "lblAoUdmCur"
        '
        'lblAOVolt
        '
        resources.ApplyResources(Me.lblAOVolt, "lblAOVolt")
        Me.lblAOVolt.Name = "lblAOVolt"
        '
        'lblAOCur
        '
        resources.ApplyResources(Me.lblAOCur, "lblAOCur")
        Me.lblAOCur.Name = "lblAOCur"
        '
        'gbV12_EN
        '
        Me.gbV12_EN.Controls.Add(Me.V12_EN)
        Me.gbV12_EN.Controls.Add(Me.lblV12_EN)
        resources.ApplyResources(Me.gbV12_EN, "gbV12_EN")
        Me.gbV12_EN.Name = "gbV12_EN"
        Me.gbV12_EN.TabStop = False
        '
        'lblV12_EN
        '
        resources.ApplyResources(Me.lblV12_EN, "lblV12_EN")
        Me.lblV12_EN.Name = "lblV12_EN"
        '
        'gbElettrodi
        '
        Me.gbElettrodi.Controls.Add(Me.LivElett)
        Me.gbElettrodi.Controls.Add(Me.txtSensElett)
        Me.gbElettrodi.Controls.Add(Me.lblSensElettUdm)
        Me.gbElettrodi.Controls.Add(Me.lblLivElett)
        Me.gbElettrodi.Controls.Add(Me.lblSensElett)
        resources.ApplyResources(Me.gbElettrodi, "gbElettrodi")
        Me.gbElettrodi.Name = "gbElettrodi"
        Me.gbElettrodi.TabStop = False
        '
        'LivElett
        '
        Me.LivElett.BackColor = System.Drawing.SystemColors.Window
        Me.LivElett.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LivElett, "LivElett")
        Me.LivElett.Name = "LivElett"
        '
        'txtSensElett
        '
        resources.ApplyResources(Me.txtSensElett, "txtSensElett")
        Me.txtSensElett.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtSensElett.Name = "txtSensElett"
        '
        'lblSensElettUdm
        '
        resources.ApplyResources(Me.lblSensElettUdm, "lblSensElettUdm")
        Me.lblSensElettUdm.Name = "lblSensElettUdm"
        '
        'lblLivElett
        '
        resources.ApplyResources(Me.lblLivElett, "lblLivElett")
        Me.lblLivElett.Name = "lblLivElett"
        '
        'lblSensElett
        '
        resources.ApplyResources(Me.lblSensElett, "lblSensElett")
        Me.lblSensElett.Name = "lblSensElett"
        '
        'gbDiagnostica
        '
        Me.gbDiagnostica.Controls.Add(Me.lblADC_ERROR_STATUS)
        Me.gbDiagnostica.Controls.Add(Me.lblADC_CRC_ERR_CNT)
        Me.gbDiagnostica.Controls.Add(Me.lbl_CRC)
        Me.gbDiagnostica.Controls.Add(Me.lblERROR_STATUS)
        resources.ApplyResources(Me.gbDiagnostica, "gbDiagnostica")
        Me.gbDiagnostica.Name = "gbDiagnostica"
        Me.gbDiagnostica.TabStop = False
        '
        'lblADC_ERROR_STATUS
        '
        Me.lblADC_ERROR_STATUS.BackColor = System.Drawing.SystemColors.Window
        Me.lblADC_ERROR_STATUS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblADC_ERROR_STATUS, "lblADC_ERROR_STATUS")
        Me.lblADC_ERROR_STATUS.Name = "lblADC_ERROR_STATUS"
        '
        'lblADC_CRC_ERR_CNT
        '
        Me.lblADC_CRC_ERR_CNT.BackColor = System.Drawing.SystemColors.Window
        Me.lblADC_CRC_ERR_CNT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblADC_CRC_ERR_CNT, "lblADC_CRC_ERR_CNT")
        Me.lblADC_CRC_ERR_CNT.Name = "lblADC_CRC_ERR_CNT"
        '
        'lbl_CRC
        '
        resources.ApplyResources(Me.lbl_CRC, "lbl_CRC")
        Me.lbl_CRC.Name = "lbl_CRC"
        '
        'lblERROR_STATUS
        '
        resources.ApplyResources(Me.lblERROR_STATUS, "lblERROR_STATUS")
        Me.lblERROR_STATUS.Name = "lblERROR_STATUS"
        '
        'V12_EN
        '
        resources.ApplyResources(Me.V12_EN, "V12_EN")
        Me.V12_EN.BackColor = System.Drawing.Color.Silver
        Me.V12_EN.Name = "V12_EN"
        Me.V12_EN.UseVisualStyleBackColor = False
        '
        'DO7
        '
        resources.ApplyResources(Me.DO7, "DO7")
        Me.DO7.BackColor = System.Drawing.Color.Silver
        Me.DO7.Name = "DO7"
        Me.DO7.UseVisualStyleBackColor = False
        '
        'DO6
        '
        resources.ApplyResources(Me.DO6, "DO6")
        Me.DO6.BackColor = System.Drawing.Color.Silver
        Me.DO6.Name = "DO6"
        Me.DO6.UseVisualStyleBackColor = False
        '
        'DO5
        '
        resources.ApplyResources(Me.DO5, "DO5")
        Me.DO5.BackColor = System.Drawing.Color.Silver
        Me.DO5.Name = "DO5"
        Me.DO5.UseVisualStyleBackColor = False
        '
        'DO4
        '
        resources.ApplyResources(Me.DO4, "DO4")
        Me.DO4.BackColor = System.Drawing.Color.Silver
        Me.DO4.Name = "DO4"
        Me.DO4.UseVisualStyleBackColor = False
        '
        'DO3
        '
        resources.ApplyResources(Me.DO3, "DO3")
        Me.DO3.BackColor = System.Drawing.Color.Silver
        Me.DO3.Name = "DO3"
        Me.DO3.UseVisualStyleBackColor = False
        '
        'DO2
        '
        resources.ApplyResources(Me.DO2, "DO2")
        Me.DO2.BackColor = System.Drawing.Color.Silver
        Me.DO2.Name = "DO2"
        Me.DO2.UseVisualStyleBackColor = False
        '
        'DO1
        '
        resources.ApplyResources(Me.DO1, "DO1")
        Me.DO1.BackColor = System.Drawing.Color.Silver
        Me.DO1.Name = "DO1"
        Me.DO1.UseVisualStyleBackColor = False
        '
        'DO0
        '
        resources.ApplyResources(Me.DO0, "DO0")
        Me.DO0.BackColor = System.Drawing.Color.Silver
        Me.DO0.Name = "DO0"
        Me.DO0.UseVisualStyleBackColor = False
        '
        'DI14
        '
        resources.ApplyResources(Me.DI14, "DI14")
        Me.DI14.BackColor = System.Drawing.Color.Silver
        Me.DI14.Name = "DI14"
        Me.DI14.UseVisualStyleBackColor = False
        '
        'DI13
        '
        resources.ApplyResources(Me.DI13, "DI13")
        Me.DI13.BackColor = System.Drawing.Color.Silver
        Me.DI13.Name = "DI13"
        Me.DI13.UseVisualStyleBackColor = False
        '
        'DI12
        '
        resources.ApplyResources(Me.DI12, "DI12")
        Me.DI12.BackColor = System.Drawing.Color.Silver
        Me.DI12.Name = "DI12"
        Me.DI12.UseVisualStyleBackColor = False
        '
        'DI11
        '
        resources.ApplyResources(Me.DI11, "DI11")
        Me.DI11.BackColor = System.Drawing.Color.Silver
        Me.DI11.Name = "DI11"
        Me.DI11.UseVisualStyleBackColor = False
        '
        'DI10
        '
        resources.ApplyResources(Me.DI10, "DI10")
        Me.DI10.BackColor = System.Drawing.Color.Silver
        Me.DI10.Name = "DI10"
        Me.DI10.UseVisualStyleBackColor = False
        '
        'DI9
        '
        resources.ApplyResources(Me.DI9, "DI9")
        Me.DI9.BackColor = System.Drawing.Color.Silver
        Me.DI9.Name = "DI9"
        Me.DI9.UseVisualStyleBackColor = False
        '
        'DI8
        '
        resources.ApplyResources(Me.DI8, "DI8")
        Me.DI8.BackColor = System.Drawing.Color.Silver
        Me.DI8.Name = "DI8"
        Me.DI8.UseVisualStyleBackColor = False
        '
        'DI7
        '
        resources.ApplyResources(Me.DI7, "DI7")
        Me.DI7.BackColor = System.Drawing.Color.Silver
        Me.DI7.Name = "DI7"
        Me.DI7.UseVisualStyleBackColor = False
        '
        'DI6
        '
        resources.ApplyResources(Me.DI6, "DI6")
        Me.DI6.BackColor = System.Drawing.Color.Silver
        Me.DI6.Name = "DI6"
        Me.DI6.UseVisualStyleBackColor = False
        '
        'DI5
        '
        resources.ApplyResources(Me.DI5, "DI5")
        Me.DI5.BackColor = System.Drawing.Color.Silver
        Me.DI5.Name = "DI5"
        Me.DI5.UseVisualStyleBackColor = False
        '
        'DI4
        '
        resources.ApplyResources(Me.DI4, "DI4")
        Me.DI4.BackColor = System.Drawing.Color.Silver
        Me.DI4.Name = "DI4"
        Me.DI4.UseVisualStyleBackColor = False
        '
        'DI3
        '
        resources.ApplyResources(Me.DI3, "DI3")
        Me.DI3.BackColor = System.Drawing.Color.Silver
        Me.DI3.Name = "DI3"
        Me.DI3.UseVisualStyleBackColor = False
        '
        'DI2
        '
        resources.ApplyResources(Me.DI2, "DI2")
        Me.DI2.BackColor = System.Drawing.Color.Silver
        Me.DI2.Name = "DI2"
        Me.DI2.UseVisualStyleBackColor = False
        '
        'DI1
        '
        resources.ApplyResources(Me.DI1, "DI1")
        Me.DI1.BackColor = System.Drawing.Color.Silver
        Me.DI1.Name = "DI1"
        Me.DI1.UseVisualStyleBackColor = False
        '
        'DI0
        '
        resources.ApplyResources(Me.DI0, "DI0")
        Me.DI0.BackColor = System.Drawing.Color.Silver
        Me.DI0.Name = "DI0"
        Me.DI0.UseVisualStyleBackColor = False
        '
        'ctlS6001_Test
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbDiagnostica)
        Me.Controls.Add(Me.gbElettrodi)
        Me.Controls.Add(Me.gbV12_EN)
        Me.Controls.Add(Me.gbAO)
        Me.Controls.Add(Me.gbAI)
        Me.Controls.Add(Me.gbDO)
        Me.Controls.Add(Me.gbDI)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlS6001_Test"
        Me.gbDI.ResumeLayout(False)
        Me.gbDO.ResumeLayout(False)
        Me.gbAI.ResumeLayout(False)
        Me.gbAO.ResumeLayout(False)
        CType(Me.txtAOVolt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAOCur, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbV12_EN.ResumeLayout(False)
        Me.gbElettrodi.ResumeLayout(False)
        CType(Me.txtSensElett, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbDiagnostica.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents gbDI As System.Windows.Forms.GroupBox
    Friend WithEvents lblStatoDI As System.Windows.Forms.Label
    Friend WithEvents lblDI0 As System.Windows.Forms.Label
    Friend WithEvents DI0 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents DI14 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDI14 As System.Windows.Forms.Label
    Friend WithEvents DI13 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDI13 As System.Windows.Forms.Label
    Friend WithEvents DI12 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDI12 As System.Windows.Forms.Label
    Friend WithEvents DI11 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDI11 As System.Windows.Forms.Label
    Friend WithEvents DI10 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDI10 As System.Windows.Forms.Label
    Friend WithEvents DI9 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDI9 As System.Windows.Forms.Label
    Friend WithEvents DI8 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDI8 As System.Windows.Forms.Label
    Friend WithEvents DI7 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDI7 As System.Windows.Forms.Label
    Friend WithEvents DI6 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDI6 As System.Windows.Forms.Label
    Friend WithEvents DI5 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDI5 As System.Windows.Forms.Label
    Friend WithEvents DI4 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDI4 As System.Windows.Forms.Label
    Friend WithEvents DI3 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDI3 As System.Windows.Forms.Label
    Friend WithEvents DI2 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDI2 As System.Windows.Forms.Label
    Friend WithEvents DI1 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDI1 As System.Windows.Forms.Label
    Friend WithEvents gbDO As System.Windows.Forms.GroupBox
    Friend WithEvents DO7 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDO7 As System.Windows.Forms.Label
    Friend WithEvents DO6 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDO6 As System.Windows.Forms.Label
    Friend WithEvents DO5 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDO5 As System.Windows.Forms.Label
    Friend WithEvents DO4 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDO4 As System.Windows.Forms.Label
    Friend WithEvents DO3 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDO3 As System.Windows.Forms.Label
    Friend WithEvents DO2 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDO2 As System.Windows.Forms.Label
    Friend WithEvents DO1 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDO1 As System.Windows.Forms.Label
    Friend WithEvents DO0 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblStatoDO As System.Windows.Forms.Label
    Friend WithEvents lblDO0 As System.Windows.Forms.Label
    Friend WithEvents gbAI As System.Windows.Forms.GroupBox
    Friend WithEvents lblAI3 As System.Windows.Forms.Label
    Friend WithEvents lblAI2 As System.Windows.Forms.Label
    Friend WithEvents lblAI1 As System.Windows.Forms.Label
    Friend WithEvents lblAI0 As System.Windows.Forms.Label
    Friend WithEvents AI0 As System.Windows.Forms.Label
    Friend WithEvents AI3 As System.Windows.Forms.Label
    Friend WithEvents AI2 As System.Windows.Forms.Label
    Friend WithEvents AI1 As System.Windows.Forms.Label
    Friend WithEvents lblAiUdM3 As System.Windows.Forms.Label
    Friend WithEvents lblAiUdM2 As System.Windows.Forms.Label
    Friend WithEvents lblAiUdM1 As System.Windows.Forms.Label
    Friend WithEvents lblAiUdM0 As System.Windows.Forms.Label
    Friend WithEvents gbAO As System.Windows.Forms.GroupBox
    Friend WithEvents lblAoUdmVolt As System.Windows.Forms.Label
    Friend WithEvents lblAoUdmCur As System.Windows.Forms.Label
    Friend WithEvents lblAOVolt As System.Windows.Forms.Label
    Friend WithEvents lblAOCur As System.Windows.Forms.Label
    Protected WithEvents txtAOVolt As Landador.Controlli.NumericUpDownEx
    Protected WithEvents txtAOCur As Landador.Controlli.NumericUpDownEx
    Friend WithEvents gbV12_EN As System.Windows.Forms.GroupBox
    Friend WithEvents V12_EN As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblV12_EN As System.Windows.Forms.Label
    Friend WithEvents gbElettrodi As System.Windows.Forms.GroupBox
    Protected WithEvents txtSensElett As Landador.Controlli.NumericUpDownEx
    Friend WithEvents lblSensElettUdm As System.Windows.Forms.Label
    Friend WithEvents lblLivElett As System.Windows.Forms.Label
    Friend WithEvents lblSensElett As System.Windows.Forms.Label
    Friend WithEvents LivElett As System.Windows.Forms.Label
    Friend WithEvents gbDiagnostica As System.Windows.Forms.GroupBox
    Friend WithEvents lblADC_CRC_ERR_CNT As System.Windows.Forms.Label
    Friend WithEvents lbl_CRC As System.Windows.Forms.Label
    Friend WithEvents lblERROR_STATUS As System.Windows.Forms.Label
    Friend WithEvents lblADC_ERROR_STATUS As System.Windows.Forms.Label

End Class
End Namespace
