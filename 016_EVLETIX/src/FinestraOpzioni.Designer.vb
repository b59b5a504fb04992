Partial Class FinestraOpzioni
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'E' possibile modificarla avvalendosi di Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    Friend WithEvents lblMedia As System.Windows.Forms.Label
    Friend WithEvents lblMax As System.Windows.Forms.Label
    Friend WithEvents lblMin As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblMaxUM As System.Windows.Forms.Label
    Friend WithEvents lblMedUM As System.Windows.Forms.Label
    Friend WithEvents lblMinUM As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblColore As System.Windows.Forms.Label
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents lblDataStop As System.Windows.Forms.Label
    Friend WithEvents lblDataStart As System.Windows.Forms.Label
    Friend WithEvents OpzAnalogiche As System.Windows.Forms.GroupBox
    Friend WithEvents OpzDigitali As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblBeginScale As System.Windows.Forms.Label
    Friend WithEvents lblEndScale As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblDeviazioneNum As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FinestraOpzioni))
        Me.OpzAnalogiche = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblEndScale = New System.Windows.Forms.Label
        Me.lblBeginScale = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblDesc = New System.Windows.Forms.Label
        Me.lblDataStop = New System.Windows.Forms.Label
        Me.lblDataStart = New System.Windows.Forms.Label
        Me.btnChiudi = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblMinUM = New System.Windows.Forms.Label
        Me.lblMedUM = New System.Windows.Forms.Label
        Me.lblMaxUM = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblMin = New System.Windows.Forms.Label
        Me.lblMax = New System.Windows.Forms.Label
        Me.lblDeviazioneNum = New System.Windows.Forms.Label
        Me.lblMedia = New System.Windows.Forms.Label
        Me.lblColore = New System.Windows.Forms.Label
        Me.OpzDigitali = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.OpzAnalogiche.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.OpzDigitali.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpzAnalogiche
        '
        Me.OpzAnalogiche.BackColor = System.Drawing.SystemColors.Control
        Me.OpzAnalogiche.Controls.Add(Me.GroupBox1)
        Me.OpzAnalogiche.Controls.Add(Me.Label8)
        Me.OpzAnalogiche.Controls.Add(Me.lblDesc)
        Me.OpzAnalogiche.Controls.Add(Me.lblDataStop)
        Me.OpzAnalogiche.Controls.Add(Me.lblDataStart)
        Me.OpzAnalogiche.Controls.Add(Me.btnChiudi)
        Me.OpzAnalogiche.Controls.Add(Me.Label7)
        Me.OpzAnalogiche.Controls.Add(Me.Label6)
        Me.OpzAnalogiche.Controls.Add(Me.lblMinUM)
        Me.OpzAnalogiche.Controls.Add(Me.lblMedUM)
        Me.OpzAnalogiche.Controls.Add(Me.lblMaxUM)
        Me.OpzAnalogiche.Controls.Add(Me.Label5)
        Me.OpzAnalogiche.Controls.Add(Me.Label4)
        Me.OpzAnalogiche.Controls.Add(Me.Label3)
        Me.OpzAnalogiche.Controls.Add(Me.Label2)
        Me.OpzAnalogiche.Controls.Add(Me.lblMin)
        Me.OpzAnalogiche.Controls.Add(Me.lblMax)
        Me.OpzAnalogiche.Controls.Add(Me.lblDeviazioneNum)
        Me.OpzAnalogiche.Controls.Add(Me.lblMedia)
        Me.OpzAnalogiche.Controls.Add(Me.lblColore)
        resources.ApplyResources(Me.OpzAnalogiche, "OpzAnalogiche")
        Me.OpzAnalogiche.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.OpzAnalogiche.ForeColor = System.Drawing.Color.Black
        Me.OpzAnalogiche.Name = "OpzAnalogiche"
        Me.OpzAnalogiche.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.lblEndScale)
        Me.GroupBox1.Controls.Add(Me.lblBeginScale)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'lblEndScale
        '
        resources.ApplyResources(Me.lblEndScale, "lblEndScale")
        Me.lblEndScale.BackColor = System.Drawing.Color.White
        Me.lblEndScale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEndScale.Name = "lblEndScale"
        '
        'lblBeginScale
        '
        resources.ApplyResources(Me.lblBeginScale, "lblBeginScale")
        Me.lblBeginScale.BackColor = System.Drawing.Color.White
        Me.lblBeginScale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBeginScale.Name = "lblBeginScale"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'lblDesc
        '
        resources.ApplyResources(Me.lblDesc, "lblDesc")
        Me.lblDesc.BackColor = System.Drawing.Color.White
        Me.lblDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesc.Name = "lblDesc"
        '
        'lblDataStop
        '
        resources.ApplyResources(Me.lblDataStop, "lblDataStop")
        Me.lblDataStop.BackColor = System.Drawing.Color.White
        Me.lblDataStop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDataStop.Name = "lblDataStop"
        '
        'lblDataStart
        '
        resources.ApplyResources(Me.lblDataStart, "lblDataStart")
        Me.lblDataStart.BackColor = System.Drawing.Color.White
        Me.lblDataStart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDataStart.Name = "lblDataStart"
        '
        'btnChiudi
        '
        resources.ApplyResources(Me.btnChiudi, "btnChiudi")
        Me.btnChiudi.Name = "btnChiudi"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'lblMinUM
        '
        resources.ApplyResources(Me.lblMinUM, "lblMinUM")
        Me.lblMinUM.Name = "lblMinUM"
        '
        'lblMedUM
        '
        resources.ApplyResources(Me.lblMedUM, "lblMedUM")
        Me.lblMedUM.Name = "lblMedUM"
        '
        'lblMaxUM
        '
        resources.ApplyResources(Me.lblMaxUM, "lblMaxUM")
        Me.lblMaxUM.Name = "lblMaxUM"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'lblMin
        '
        resources.ApplyResources(Me.lblMin, "lblMin")
        Me.lblMin.BackColor = System.Drawing.Color.White
        Me.lblMin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMin.Name = "lblMin"
        '
        'lblMax
        '
        resources.ApplyResources(Me.lblMax, "lblMax")
        Me.lblMax.BackColor = System.Drawing.Color.White
        Me.lblMax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMax.Name = "lblMax"
        '
        'lblDeviazioneNum
        '
        resources.ApplyResources(Me.lblDeviazioneNum, "lblDeviazioneNum")
        Me.lblDeviazioneNum.BackColor = System.Drawing.Color.White
        Me.lblDeviazioneNum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDeviazioneNum.Name = "lblDeviazioneNum"
        '
        'lblMedia
        '
        resources.ApplyResources(Me.lblMedia, "lblMedia")
        Me.lblMedia.BackColor = System.Drawing.Color.White
        Me.lblMedia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMedia.Name = "lblMedia"
        '
        'lblColore
        '
        resources.ApplyResources(Me.lblColore, "lblColore")
        Me.lblColore.BackColor = System.Drawing.Color.White
        Me.lblColore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColore.Name = "lblColore"
        '
        'OpzDigitali
        '
        Me.OpzDigitali.Controls.Add(Me.Button1)
        Me.OpzDigitali.Controls.Add(Me.Label12)
        Me.OpzDigitali.Controls.Add(Me.Label13)
        Me.OpzDigitali.Controls.Add(Me.Label14)
        Me.OpzDigitali.Controls.Add(Me.Label15)
        Me.OpzDigitali.Controls.Add(Me.Label1)
        Me.OpzDigitali.Controls.Add(Me.Label9)
        Me.OpzDigitali.Controls.Add(Me.Label10)
        Me.OpzDigitali.Controls.Add(Me.Label11)
        resources.ApplyResources(Me.OpzDigitali, "OpzDigitali")
        Me.OpzDigitali.Name = "OpzDigitali"
        Me.OpzDigitali.TabStop = False
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Name = "Label14"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.BackColor = System.Drawing.Color.White
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Name = "Label15"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Name = "Label1"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Name = "Label9"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'FinestraOpzioni
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.OpzAnalogiche)
        Me.Controls.Add(Me.OpzDigitali)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FinestraOpzioni"
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.OpzAnalogiche.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.OpzDigitali.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
