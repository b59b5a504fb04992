Namespace EVLETIX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOpzioniPenna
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
    Friend WithEvents lblMedia As System.Windows.Forms.Label
    Friend WithEvents lblMax As System.Windows.Forms.Label
    Friend WithEvents lblMin As System.Windows.Forms.Label
    Friend WithEvents lblColore As System.Windows.Forms.Label
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents lblDataStop As System.Windows.Forms.Label
    Friend WithEvents lblDataStart As System.Windows.Forms.Label
    Friend WithEvents lblUdm As System.Windows.Forms.Label
    Friend WithEvents lblBeginScale As System.Windows.Forms.Label
    Friend WithEvents lblEndScale As System.Windows.Forms.Label
    Friend WithEvents lblDataStartLbl As System.Windows.Forms.Label
    Friend WithEvents lblDeviazioneNum As System.Windows.Forms.Label

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mendiante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOpzioniPenna))
        Me.lblDataStartLbl = New System.Windows.Forms.Label
        Me.lblEndScale = New System.Windows.Forms.Label
        Me.lblBeginScale = New System.Windows.Forms.Label
        Me.lblUdm = New System.Windows.Forms.Label
        Me.lblDataStop = New System.Windows.Forms.Label
        Me.lblDataStart = New System.Windows.Forms.Label
        Me.btnChiudi = New System.Windows.Forms.Button
        Me.lblMin = New System.Windows.Forms.Label
        Me.lblMax = New System.Windows.Forms.Label
        Me.lblDeviazioneNum = New System.Windows.Forms.Label
        Me.lblMedia = New System.Windows.Forms.Label
        Me.lblColore = New System.Windows.Forms.Label
        Me.lblDescrizione = New System.Windows.Forms.Label
        Me.lblDataStopLbl = New System.Windows.Forms.Label
        Me.lblDescrizioneLbl = New System.Windows.Forms.Label
        Me.lblUdmLbl = New System.Windows.Forms.Label
        Me.lblBeginScaleLbl = New System.Windows.Forms.Label
        Me.lblEndScaleLbl = New System.Windows.Forms.Label
        Me.lblColoreLbl = New System.Windows.Forms.Label
        Me.lblMaxLbl = New System.Windows.Forms.Label
        Me.lblMediaLbl = New System.Windows.Forms.Label
        Me.lblMinLbl = New System.Windows.Forms.Label
        Me.lblDeviazioneNumLbl = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblDataStartLbl
        '
        resources.ApplyResources(Me.lblDataStartLbl, "lblDataStartLbl")
        Me.lblDataStartLbl.Name = "lblDataStartLbl"
        '
        'lblEndScale
        '
        Me.lblEndScale.BackColor = System.Drawing.Color.White
        Me.lblEndScale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEndScale, "lblEndScale")
        Me.lblEndScale.Name = "lblEndScale"
        '
        'lblBeginScale
        '
        Me.lblBeginScale.BackColor = System.Drawing.Color.White
        Me.lblBeginScale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblBeginScale, "lblBeginScale")
        Me.lblBeginScale.Name = "lblBeginScale"
        '
        'lblUdm
        '
        Me.lblUdm.BackColor = System.Drawing.Color.White
        Me.lblUdm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblUdm, "lblUdm")
        Me.lblUdm.Name = "lblUdm"
        '
        'lblDataStop
        '
        Me.lblDataStop.BackColor = System.Drawing.Color.White
        Me.lblDataStop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblDataStop, "lblDataStop")
        Me.lblDataStop.Name = "lblDataStop"
        '
        'lblDataStart
        '
        Me.lblDataStart.BackColor = System.Drawing.Color.White
        Me.lblDataStart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblDataStart, "lblDataStart")
        Me.lblDataStart.Name = "lblDataStart"
        '
        'btnChiudi
        '
        resources.ApplyResources(Me.btnChiudi, "btnChiudi")
        Me.btnChiudi.Name = "btnChiudi"
        '
        'lblMin
        '
        Me.lblMin.BackColor = System.Drawing.Color.White
        Me.lblMin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMin, "lblMin")
        Me.lblMin.Name = "lblMin"
        '
        'lblMax
        '
        Me.lblMax.BackColor = System.Drawing.Color.White
        Me.lblMax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMax, "lblMax")
        Me.lblMax.Name = "lblMax"
        '
        'lblDeviazioneNum
        '
        Me.lblDeviazioneNum.BackColor = System.Drawing.Color.White
        Me.lblDeviazioneNum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblDeviazioneNum, "lblDeviazioneNum")
        Me.lblDeviazioneNum.Name = "lblDeviazioneNum"
        '
        'lblMedia
        '
        Me.lblMedia.BackColor = System.Drawing.Color.White
        Me.lblMedia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMedia, "lblMedia")
        Me.lblMedia.Name = "lblMedia"
        '
        'lblColore
        '
        Me.lblColore.BackColor = System.Drawing.Color.White
        Me.lblColore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblColore, "lblColore")
        Me.lblColore.Name = "lblColore"
        '
        'lblDescrizione
        '
        Me.lblDescrizione.BackColor = System.Drawing.Color.White
        Me.lblDescrizione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblDescrizione, "lblDescrizione")
        Me.lblDescrizione.Name = "lblDescrizione"
        '
        'lblDataStopLbl
        '
        resources.ApplyResources(Me.lblDataStopLbl, "lblDataStopLbl")
        Me.lblDataStopLbl.Name = "lblDataStopLbl"
        '
        'lblDescrizioneLbl
        '
        resources.ApplyResources(Me.lblDescrizioneLbl, "lblDescrizioneLbl")
        Me.lblDescrizioneLbl.Name = "lblDescrizioneLbl"
        '
        'lblUdmLbl
        '
        resources.ApplyResources(Me.lblUdmLbl, "lblUdmLbl")
        Me.lblUdmLbl.Name = "lblUdmLbl"
        '
        'lblBeginScaleLbl
        '
        resources.ApplyResources(Me.lblBeginScaleLbl, "lblBeginScaleLbl")
        Me.lblBeginScaleLbl.Name = "lblBeginScaleLbl"
        '
        'lblEndScaleLbl
        '
        resources.ApplyResources(Me.lblEndScaleLbl, "lblEndScaleLbl")
        Me.lblEndScaleLbl.Name = "lblEndScaleLbl"
        '
        'lblColoreLbl
        '
        resources.ApplyResources(Me.lblColoreLbl, "lblColoreLbl")
        Me.lblColoreLbl.Name = "lblColoreLbl"
        '
        'lblMaxLbl
        '
        resources.ApplyResources(Me.lblMaxLbl, "lblMaxLbl")
        Me.lblMaxLbl.Name = "lblMaxLbl"
        '
        'lblMediaLbl
        '
        resources.ApplyResources(Me.lblMediaLbl, "lblMediaLbl")
        Me.lblMediaLbl.Name = "lblMediaLbl"
        '
        'lblMinLbl
        '
        resources.ApplyResources(Me.lblMinLbl, "lblMinLbl")
        Me.lblMinLbl.Name = "lblMinLbl"
        '
        'lblDeviazioneNumLbl
        '
        resources.ApplyResources(Me.lblDeviazioneNumLbl, "lblDeviazioneNumLbl")
        Me.lblDeviazioneNumLbl.Name = "lblDeviazioneNumLbl"
        '
        'frmOpzioniPenna
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.lblDeviazioneNumLbl)
        Me.Controls.Add(Me.lblMinLbl)
        Me.Controls.Add(Me.lblMediaLbl)
        Me.Controls.Add(Me.lblMaxLbl)
        Me.Controls.Add(Me.lblColoreLbl)
        Me.Controls.Add(Me.lblEndScaleLbl)
        Me.Controls.Add(Me.lblBeginScaleLbl)
        Me.Controls.Add(Me.lblUdmLbl)
        Me.Controls.Add(Me.lblDescrizioneLbl)
        Me.Controls.Add(Me.lblDataStopLbl)
        Me.Controls.Add(Me.lblDataStartLbl)
        Me.Controls.Add(Me.lblDescrizione)
        Me.Controls.Add(Me.lblEndScale)
        Me.Controls.Add(Me.lblBeginScale)
        Me.Controls.Add(Me.lblUdm)
        Me.Controls.Add(Me.btnChiudi)
        Me.Controls.Add(Me.lblColore)
        Me.Controls.Add(Me.lblDataStop)
        Me.Controls.Add(Me.lblMedia)
        Me.Controls.Add(Me.lblDeviazioneNum)
        Me.Controls.Add(Me.lblDataStart)
        Me.Controls.Add(Me.lblMax)
        Me.Controls.Add(Me.lblMin)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmOpzioniPenna"
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblDescrizione As System.Windows.Forms.Label
    Friend WithEvents lblDataStopLbl As System.Windows.Forms.Label
    Friend WithEvents lblDescrizioneLbl As System.Windows.Forms.Label
    Friend WithEvents lblUdmLbl As System.Windows.Forms.Label
    Friend WithEvents lblBeginScaleLbl As System.Windows.Forms.Label
    Friend WithEvents lblEndScaleLbl As System.Windows.Forms.Label
    Friend WithEvents lblColoreLbl As System.Windows.Forms.Label
    Friend WithEvents lblMaxLbl As System.Windows.Forms.Label
    Friend WithEvents lblMediaLbl As System.Windows.Forms.Label
    Friend WithEvents lblMinLbl As System.Windows.Forms.Label
    Friend WithEvents lblDeviazioneNumLbl As System.Windows.Forms.Label
End Class
End Namespace
