<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddFunzione
    Inherits System.Windows.Forms.Form

#Region " Codice generato da Progettazione Windows Form "

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Il riferimento richiesto da Progettazione Windows Form.
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta dalla Progettazione Windows Form.
    'Può essere modificata utilizzando il programma Progettazione Windows.
    'Non tenta di modificare la procedura utilizzando l'editor del codice.
    Friend WithEvents gbDigitali As System.Windows.Forms.GroupBox
    Friend WithEvents btnNOT As System.Windows.Forms.Button
    Friend WithEvents btnXOR As System.Windows.Forms.Button
    Friend WithEvents btnOR As System.Windows.Forms.Button
    Friend WithEvents btnAND As System.Windows.Forms.Button
    Friend WithEvents gbAritmetiche As System.Windows.Forms.GroupBox
    Friend WithEvents btnDiv As System.Windows.Forms.Button
    Friend WithEvents btnMult As System.Windows.Forms.Button
    Friend WithEvents btnSub As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents gbAnalogiche As System.Windows.Forms.GroupBox
    Friend WithEvents btnSgn As System.Windows.Forms.Button
    Friend WithEvents btnInt As System.Windows.Forms.Button
    Friend WithEvents btnSqrt As System.Windows.Forms.Button
    Friend WithEvents btnLog As System.Windows.Forms.Button
    Friend WithEvents btnLn As System.Windows.Forms.Button
    Friend WithEvents btnExp As System.Windows.Forms.Button
    Friend WithEvents btnTan As System.Windows.Forms.Button
    Friend WithEvents btnCos As System.Windows.Forms.Button
    Friend WithEvents btnSin As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnPow As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddFunzione))
        Me.gbDigitali = New System.Windows.Forms.GroupBox
        Me.btnNOT = New System.Windows.Forms.Button
        Me.btnXOR = New System.Windows.Forms.Button
        Me.btnOR = New System.Windows.Forms.Button
        Me.btnAND = New System.Windows.Forms.Button
        Me.gbAritmetiche = New System.Windows.Forms.GroupBox
        Me.btnPow = New System.Windows.Forms.Button
        Me.btnDiv = New System.Windows.Forms.Button
        Me.btnMult = New System.Windows.Forms.Button
        Me.btnSub = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.gbAnalogiche = New System.Windows.Forms.GroupBox
        Me.btnSgn = New System.Windows.Forms.Button
        Me.btnInt = New System.Windows.Forms.Button
        Me.btnSqrt = New System.Windows.Forms.Button
        Me.btnLog = New System.Windows.Forms.Button
        Me.btnLn = New System.Windows.Forms.Button
        Me.btnExp = New System.Windows.Forms.Button
        Me.btnTan = New System.Windows.Forms.Button
        Me.btnCos = New System.Windows.Forms.Button
        Me.btnSin = New System.Windows.Forms.Button
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.gbDigitali.SuspendLayout()
        Me.gbAritmetiche.SuspendLayout()
        Me.gbAnalogiche.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbDigitali
        '
        Me.gbDigitali.AccessibleDescription = Nothing
        Me.gbDigitali.AccessibleName = Nothing
        resources.ApplyResources(Me.gbDigitali, "gbDigitali")
        Me.gbDigitali.BackgroundImage = Nothing
        Me.gbDigitali.Controls.Add(Me.btnNOT)
        Me.gbDigitali.Controls.Add(Me.btnXOR)
        Me.gbDigitali.Controls.Add(Me.btnOR)
        Me.gbDigitali.Controls.Add(Me.btnAND)
        Me.gbDigitali.Font = Nothing
        Me.gbDigitali.Name = "gbDigitali"
        Me.gbDigitali.TabStop = False
        '
        'btnNOT
        '
        Me.btnNOT.AccessibleDescription = Nothing
        Me.btnNOT.AccessibleName = Nothing
        resources.ApplyResources(Me.btnNOT, "btnNOT")
        Me.btnNOT.BackColor = System.Drawing.Color.White
        Me.btnNOT.BackgroundImage = Nothing
        Me.btnNOT.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlText
        Me.btnNOT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnNOT.ForeColor = System.Drawing.Color.Blue
        Me.btnNOT.Name = "btnNOT"
        Me.btnNOT.UseVisualStyleBackColor = False
        '
        'btnXOR
        '
        Me.btnXOR.AccessibleDescription = Nothing
        Me.btnXOR.AccessibleName = Nothing
        resources.ApplyResources(Me.btnXOR, "btnXOR")
        Me.btnXOR.BackColor = System.Drawing.Color.White
        Me.btnXOR.BackgroundImage = Nothing
        Me.btnXOR.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlText
        Me.btnXOR.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnXOR.ForeColor = System.Drawing.Color.Blue
        Me.btnXOR.Name = "btnXOR"
        Me.btnXOR.UseVisualStyleBackColor = False
        '
        'btnOR
        '
        Me.btnOR.AccessibleDescription = Nothing
        Me.btnOR.AccessibleName = Nothing
        resources.ApplyResources(Me.btnOR, "btnOR")
        Me.btnOR.BackColor = System.Drawing.Color.White
        Me.btnOR.BackgroundImage = Nothing
        Me.btnOR.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlText
        Me.btnOR.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnOR.ForeColor = System.Drawing.Color.Blue
        Me.btnOR.Name = "btnOR"
        Me.btnOR.UseVisualStyleBackColor = False
        '
        'btnAND
        '
        Me.btnAND.AccessibleDescription = Nothing
        Me.btnAND.AccessibleName = Nothing
        resources.ApplyResources(Me.btnAND, "btnAND")
        Me.btnAND.BackColor = System.Drawing.Color.White
        Me.btnAND.BackgroundImage = Nothing
        Me.btnAND.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlText
        Me.btnAND.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnAND.ForeColor = System.Drawing.Color.Blue
        Me.btnAND.Name = "btnAND"
        Me.btnAND.UseVisualStyleBackColor = False
        '
        'gbAritmetiche
        '
        Me.gbAritmetiche.AccessibleDescription = Nothing
        Me.gbAritmetiche.AccessibleName = Nothing
        resources.ApplyResources(Me.gbAritmetiche, "gbAritmetiche")
        Me.gbAritmetiche.BackgroundImage = Nothing
        Me.gbAritmetiche.Controls.Add(Me.btnPow)
        Me.gbAritmetiche.Controls.Add(Me.btnDiv)
        Me.gbAritmetiche.Controls.Add(Me.btnMult)
        Me.gbAritmetiche.Controls.Add(Me.btnSub)
        Me.gbAritmetiche.Controls.Add(Me.btnAdd)
        Me.gbAritmetiche.Font = Nothing
        Me.gbAritmetiche.Name = "gbAritmetiche"
        Me.gbAritmetiche.TabStop = False
        '
        'btnPow
        '
        Me.btnPow.AccessibleDescription = Nothing
        Me.btnPow.AccessibleName = Nothing
        resources.ApplyResources(Me.btnPow, "btnPow")
        Me.btnPow.BackColor = System.Drawing.Color.White
        Me.btnPow.BackgroundImage = Nothing
        Me.btnPow.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlText
        Me.btnPow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPow.ForeColor = System.Drawing.Color.Blue
        Me.btnPow.Name = "btnPow"
        Me.btnPow.UseVisualStyleBackColor = False
        '
        'btnDiv
        '
        Me.btnDiv.AccessibleDescription = Nothing
        Me.btnDiv.AccessibleName = Nothing
        resources.ApplyResources(Me.btnDiv, "btnDiv")
        Me.btnDiv.BackColor = System.Drawing.Color.White
        Me.btnDiv.BackgroundImage = Nothing
        Me.btnDiv.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlText
        Me.btnDiv.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDiv.ForeColor = System.Drawing.Color.Blue
        Me.btnDiv.Name = "btnDiv"
        Me.btnDiv.UseVisualStyleBackColor = False
        '
        'btnMult
        '
        Me.btnMult.AccessibleDescription = Nothing
        Me.btnMult.AccessibleName = Nothing
        resources.ApplyResources(Me.btnMult, "btnMult")
        Me.btnMult.BackColor = System.Drawing.Color.White
        Me.btnMult.BackgroundImage = Nothing
        Me.btnMult.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlText
        Me.btnMult.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMult.ForeColor = System.Drawing.Color.Blue
        Me.btnMult.Name = "btnMult"
        Me.btnMult.UseVisualStyleBackColor = False
        '
        'btnSub
        '
        Me.btnSub.AccessibleDescription = Nothing
        Me.btnSub.AccessibleName = Nothing
        resources.ApplyResources(Me.btnSub, "btnSub")
        Me.btnSub.BackColor = System.Drawing.Color.White
        Me.btnSub.BackgroundImage = Nothing
        Me.btnSub.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlText
        Me.btnSub.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSub.ForeColor = System.Drawing.Color.Blue
        Me.btnSub.Name = "btnSub"
        Me.btnSub.UseVisualStyleBackColor = False
        '
        'btnAdd
        '
        Me.btnAdd.AccessibleDescription = Nothing
        Me.btnAdd.AccessibleName = Nothing
        resources.ApplyResources(Me.btnAdd, "btnAdd")
        Me.btnAdd.BackColor = System.Drawing.Color.White
        Me.btnAdd.BackgroundImage = Nothing
        Me.btnAdd.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlText
        Me.btnAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnAdd.ForeColor = System.Drawing.Color.Blue
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'gbAnalogiche
        '
        Me.gbAnalogiche.AccessibleDescription = Nothing
        Me.gbAnalogiche.AccessibleName = Nothing
        resources.ApplyResources(Me.gbAnalogiche, "gbAnalogiche")
        Me.gbAnalogiche.BackgroundImage = Nothing
        Me.gbAnalogiche.Controls.Add(Me.btnSgn)
        Me.gbAnalogiche.Controls.Add(Me.btnInt)
        Me.gbAnalogiche.Controls.Add(Me.btnSqrt)
        Me.gbAnalogiche.Controls.Add(Me.btnLog)
        Me.gbAnalogiche.Controls.Add(Me.btnLn)
        Me.gbAnalogiche.Controls.Add(Me.btnExp)
        Me.gbAnalogiche.Controls.Add(Me.btnTan)
        Me.gbAnalogiche.Controls.Add(Me.btnCos)
        Me.gbAnalogiche.Controls.Add(Me.btnSin)
        Me.gbAnalogiche.Font = Nothing
        Me.gbAnalogiche.Name = "gbAnalogiche"
        Me.gbAnalogiche.TabStop = False
        '
        'btnSgn
        '
        Me.btnSgn.AccessibleDescription = Nothing
        Me.btnSgn.AccessibleName = Nothing
        resources.ApplyResources(Me.btnSgn, "btnSgn")
        Me.btnSgn.BackColor = System.Drawing.Color.White
        Me.btnSgn.BackgroundImage = Nothing
        Me.btnSgn.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlText
        Me.btnSgn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSgn.ForeColor = System.Drawing.Color.Blue
        Me.btnSgn.Name = "btnSgn"
        Me.btnSgn.UseVisualStyleBackColor = False
        '
        'btnInt
        '
        Me.btnInt.AccessibleDescription = Nothing
        Me.btnInt.AccessibleName = Nothing
        resources.ApplyResources(Me.btnInt, "btnInt")
        Me.btnInt.BackColor = System.Drawing.Color.White
        Me.btnInt.BackgroundImage = Nothing
        Me.btnInt.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlText
        Me.btnInt.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnInt.ForeColor = System.Drawing.Color.Blue
        Me.btnInt.Name = "btnInt"
        Me.btnInt.UseVisualStyleBackColor = False
        '
        'btnSqrt
        '
        Me.btnSqrt.AccessibleDescription = Nothing
        Me.btnSqrt.AccessibleName = Nothing
        resources.ApplyResources(Me.btnSqrt, "btnSqrt")
        Me.btnSqrt.BackColor = System.Drawing.Color.White
        Me.btnSqrt.BackgroundImage = Nothing
        Me.btnSqrt.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlText
        Me.btnSqrt.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSqrt.ForeColor = System.Drawing.Color.Blue
        Me.btnSqrt.Name = "btnSqrt"
        Me.btnSqrt.UseVisualStyleBackColor = False
        '
        'btnLog
        '
        Me.btnLog.AccessibleDescription = Nothing
        Me.btnLog.AccessibleName = Nothing
        resources.ApplyResources(Me.btnLog, "btnLog")
        Me.btnLog.BackColor = System.Drawing.Color.White
        Me.btnLog.BackgroundImage = Nothing
        Me.btnLog.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlText
        Me.btnLog.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnLog.ForeColor = System.Drawing.Color.Blue
        Me.btnLog.Name = "btnLog"
        Me.btnLog.UseVisualStyleBackColor = False
        '
        'btnLn
        '
        Me.btnLn.AccessibleDescription = Nothing
        Me.btnLn.AccessibleName = Nothing
        resources.ApplyResources(Me.btnLn, "btnLn")
        Me.btnLn.BackColor = System.Drawing.Color.White
        Me.btnLn.BackgroundImage = Nothing
        Me.btnLn.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlText
        Me.btnLn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnLn.ForeColor = System.Drawing.Color.Blue
        Me.btnLn.Name = "btnLn"
        Me.btnLn.UseVisualStyleBackColor = False
        '
        'btnExp
        '
        Me.btnExp.AccessibleDescription = Nothing
        Me.btnExp.AccessibleName = Nothing
        resources.ApplyResources(Me.btnExp, "btnExp")
        Me.btnExp.BackColor = System.Drawing.Color.White
        Me.btnExp.BackgroundImage = Nothing
        Me.btnExp.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlText
        Me.btnExp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExp.ForeColor = System.Drawing.Color.Blue
        Me.btnExp.Name = "btnExp"
        Me.btnExp.UseVisualStyleBackColor = False
        '
        'btnTan
        '
        Me.btnTan.AccessibleDescription = Nothing
        Me.btnTan.AccessibleName = Nothing
        resources.ApplyResources(Me.btnTan, "btnTan")
        Me.btnTan.BackColor = System.Drawing.Color.White
        Me.btnTan.BackgroundImage = Nothing
        Me.btnTan.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlText
        Me.btnTan.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnTan.ForeColor = System.Drawing.Color.Blue
        Me.btnTan.Name = "btnTan"
        Me.btnTan.UseVisualStyleBackColor = False
        '
        'btnCos
        '
        Me.btnCos.AccessibleDescription = Nothing
        Me.btnCos.AccessibleName = Nothing
        resources.ApplyResources(Me.btnCos, "btnCos")
        Me.btnCos.BackColor = System.Drawing.Color.White
        Me.btnCos.BackgroundImage = Nothing
        Me.btnCos.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlText
        Me.btnCos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCos.ForeColor = System.Drawing.Color.Blue
        Me.btnCos.Name = "btnCos"
        Me.btnCos.UseVisualStyleBackColor = False
        '
        'btnSin
        '
        Me.btnSin.AccessibleDescription = Nothing
        Me.btnSin.AccessibleName = Nothing
        resources.ApplyResources(Me.btnSin, "btnSin")
        Me.btnSin.BackColor = System.Drawing.Color.White
        Me.btnSin.BackgroundImage = Nothing
        Me.btnSin.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlText
        Me.btnSin.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSin.ForeColor = System.Drawing.Color.Blue
        Me.btnSin.Name = "btnSin"
        Me.btnSin.UseVisualStyleBackColor = False
        '
        'btnAnnulla
        '
        Me.btnAnnulla.AccessibleDescription = Nothing
        Me.btnAnnulla.AccessibleName = Nothing
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.BackgroundImage = Nothing
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Font = Nothing
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'frmAddFunzione
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.gbAnalogiche)
        Me.Controls.Add(Me.gbAritmetiche)
        Me.Controls.Add(Me.gbDigitali)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = Nothing
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddFunzione"
        Me.ShowInTaskbar = False
        Me.gbDigitali.ResumeLayout(False)
        Me.gbAritmetiche.ResumeLayout(False)
        Me.gbAnalogiche.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
