Partial Class frmRegistrazione
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodiceInstallazione As System.Windows.Forms.TextBox
    Friend WithEvents btnCopia As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCodiceRegistrazione As System.Windows.Forms.TextBox
    Friend WithEvents btnRegistra As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents lblVersioneApp As System.Windows.Forms.Label
    Friend WithEvents lblVerApp As System.Windows.Forms.Label
    Friend WithEvents lblVersioneMax As System.Windows.Forms.Label
    Friend WithEvents lblVerMax As System.Windows.Forms.Label
    Friend WithEvents lblPuntiApp As System.Windows.Forms.Label
    Friend WithEvents lblPun2 As System.Windows.Forms.Label
    Friend WithEvents lblPunti As System.Windows.Forms.Label
    Friend WithEvents lblPun As System.Windows.Forms.Label
    Friend WithEvents lblLicenceType As System.Windows.Forms.Label
    Friend WithEvents lblOption1 As System.Windows.Forms.Label
    Friend WithEvents lblLOption1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNomeUtente As System.Windows.Forms.TextBox
    Friend WithEvents btnAppuntiFrom As System.Windows.Forms.Button
    Friend WithEvents btnTipoLicenza As System.Windows.Forms.Button
    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata utilizzando Progettazione Windows Form.
    'Non modificarla con l'editor del codice
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegistrazione))
        Me.cmdOK = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCodiceInstallazione = New System.Windows.Forms.TextBox
        Me.btnCopia = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCodiceRegistrazione = New System.Windows.Forms.TextBox
        Me.btnRegistra = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnTipoLicenza = New System.Windows.Forms.Button
        Me.lblVersioneApp = New System.Windows.Forms.Label
        Me.lblVerApp = New System.Windows.Forms.Label
        Me.lblVersioneMax = New System.Windows.Forms.Label
        Me.lblVerMax = New System.Windows.Forms.Label
        Me.lblPuntiApp = New System.Windows.Forms.Label
        Me.lblPun2 = New System.Windows.Forms.Label
        Me.lblPunti = New System.Windows.Forms.Label
        Me.lblPun = New System.Windows.Forms.Label
        Me.lblLicenceType = New System.Windows.Forms.Label
        Me.lblOption1 = New System.Windows.Forms.Label
        Me.lblLOption1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtNomeUtente = New System.Windows.Forms.TextBox
        Me.btnAppuntiFrom = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.AccessibleDescription = Nothing
        Me.cmdOK.AccessibleName = Nothing
        resources.ApplyResources(Me.cmdOK, "cmdOK")
        Me.cmdOK.BackgroundImage = Nothing
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Name = "cmdOK"
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Font = Nothing
        Me.Label1.Name = "Label1"
        '
        'txtCodiceInstallazione
        '
        Me.txtCodiceInstallazione.AccessibleDescription = Nothing
        Me.txtCodiceInstallazione.AccessibleName = Nothing
        resources.ApplyResources(Me.txtCodiceInstallazione, "txtCodiceInstallazione")
        Me.txtCodiceInstallazione.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodiceInstallazione.BackgroundImage = Nothing
        Me.txtCodiceInstallazione.Name = "txtCodiceInstallazione"
        Me.txtCodiceInstallazione.ReadOnly = True
        '
        'btnCopia
        '
        Me.btnCopia.AccessibleDescription = Nothing
        Me.btnCopia.AccessibleName = Nothing
        resources.ApplyResources(Me.btnCopia, "btnCopia")
        Me.btnCopia.BackgroundImage = Nothing
        Me.btnCopia.Name = "btnCopia"
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Font = Nothing
        Me.Label2.Name = "Label2"
        '
        'txtCodiceRegistrazione
        '
        Me.txtCodiceRegistrazione.AccessibleDescription = Nothing
        Me.txtCodiceRegistrazione.AccessibleName = Nothing
        resources.ApplyResources(Me.txtCodiceRegistrazione, "txtCodiceRegistrazione")
        Me.txtCodiceRegistrazione.BackgroundImage = Nothing
        Me.txtCodiceRegistrazione.Name = "txtCodiceRegistrazione"
        '
        'btnRegistra
        '
        Me.btnRegistra.AccessibleDescription = Nothing
        Me.btnRegistra.AccessibleName = Nothing
        resources.ApplyResources(Me.btnRegistra, "btnRegistra")
        Me.btnRegistra.BackgroundImage = Nothing
        Me.btnRegistra.Name = "btnRegistra"
        '
        'btnHelp
        '
        Me.btnHelp.AccessibleDescription = Nothing
        Me.btnHelp.AccessibleName = Nothing
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.BackgroundImage = Nothing
        Me.btnHelp.Name = "btnHelp"
        '
        'btnTipoLicenza
        '
        Me.btnTipoLicenza.AccessibleDescription = Nothing
        Me.btnTipoLicenza.AccessibleName = Nothing
        resources.ApplyResources(Me.btnTipoLicenza, "btnTipoLicenza")
        Me.btnTipoLicenza.BackgroundImage = Nothing
        Me.btnTipoLicenza.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnTipoLicenza.Name = "btnTipoLicenza"
        '
        'lblVersioneApp
        '
        Me.lblVersioneApp.AccessibleDescription = Nothing
        Me.lblVersioneApp.AccessibleName = Nothing
        resources.ApplyResources(Me.lblVersioneApp, "lblVersioneApp")
        Me.lblVersioneApp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVersioneApp.Font = Nothing
        Me.lblVersioneApp.Name = "lblVersioneApp"
        '
        'lblVerApp
        '
        Me.lblVerApp.AccessibleDescription = Nothing
        Me.lblVerApp.AccessibleName = Nothing
        resources.ApplyResources(Me.lblVerApp, "lblVerApp")
        Me.lblVerApp.Font = Nothing
        Me.lblVerApp.Name = "lblVerApp"
        '
        'lblVersioneMax
        '
        Me.lblVersioneMax.AccessibleDescription = Nothing
        Me.lblVersioneMax.AccessibleName = Nothing
        resources.ApplyResources(Me.lblVersioneMax, "lblVersioneMax")
        Me.lblVersioneMax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVersioneMax.Font = Nothing
        Me.lblVersioneMax.Name = "lblVersioneMax"
        '
        'lblVerMax
        '
        Me.lblVerMax.AccessibleDescription = Nothing
        Me.lblVerMax.AccessibleName = Nothing
        resources.ApplyResources(Me.lblVerMax, "lblVerMax")
        Me.lblVerMax.Font = Nothing
        Me.lblVerMax.Name = "lblVerMax"
        '
        'lblPuntiApp
        '
        Me.lblPuntiApp.AccessibleDescription = Nothing
        Me.lblPuntiApp.AccessibleName = Nothing
        resources.ApplyResources(Me.lblPuntiApp, "lblPuntiApp")
        Me.lblPuntiApp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPuntiApp.Font = Nothing
        Me.lblPuntiApp.Name = "lblPuntiApp"
        '
        'lblPun2
        '
        Me.lblPun2.AccessibleDescription = Nothing
        Me.lblPun2.AccessibleName = Nothing
        resources.ApplyResources(Me.lblPun2, "lblPun2")
        Me.lblPun2.Font = Nothing
        Me.lblPun2.Name = "lblPun2"
        '
        'lblPunti
        '
        Me.lblPunti.AccessibleDescription = Nothing
        Me.lblPunti.AccessibleName = Nothing
        resources.ApplyResources(Me.lblPunti, "lblPunti")
        Me.lblPunti.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPunti.Font = Nothing
        Me.lblPunti.Name = "lblPunti"
        '
        'lblPun
        '
        Me.lblPun.AccessibleDescription = Nothing
        Me.lblPun.AccessibleName = Nothing
        resources.ApplyResources(Me.lblPun, "lblPun")
        Me.lblPun.Font = Nothing
        Me.lblPun.Name = "lblPun"
        '
        'lblLicenceType
        '
        Me.lblLicenceType.AccessibleDescription = Nothing
        Me.lblLicenceType.AccessibleName = Nothing
        resources.ApplyResources(Me.lblLicenceType, "lblLicenceType")
        Me.lblLicenceType.BackColor = System.Drawing.SystemColors.Window
        Me.lblLicenceType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLicenceType.Font = Nothing
        Me.lblLicenceType.Name = "lblLicenceType"
        '
        'lblOption1
        '
        Me.lblOption1.AccessibleDescription = Nothing
        Me.lblOption1.AccessibleName = Nothing
        resources.ApplyResources(Me.lblOption1, "lblOption1")
        Me.lblOption1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOption1.Font = Nothing
        Me.lblOption1.Name = "lblOption1"
        '
        'lblLOption1
        '
        Me.lblLOption1.AccessibleDescription = Nothing
        Me.lblLOption1.AccessibleName = Nothing
        resources.ApplyResources(Me.lblLOption1, "lblLOption1")
        Me.lblLOption1.Font = Nothing
        Me.lblLOption1.Name = "lblLOption1"
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = Nothing
        Me.Label5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Font = Nothing
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        Me.Label6.AccessibleDescription = Nothing
        Me.Label6.AccessibleName = Nothing
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Font = Nothing
        Me.Label6.Name = "Label6"
        '
        'txtNomeUtente
        '
        Me.txtNomeUtente.AccessibleDescription = Nothing
        Me.txtNomeUtente.AccessibleName = Nothing
        resources.ApplyResources(Me.txtNomeUtente, "txtNomeUtente")
        Me.txtNomeUtente.BackgroundImage = Nothing
        Me.txtNomeUtente.Font = Nothing
        Me.txtNomeUtente.Name = "txtNomeUtente"
        '
        'btnAppuntiFrom
        '
        Me.btnAppuntiFrom.AccessibleDescription = Nothing
        Me.btnAppuntiFrom.AccessibleName = Nothing
        resources.ApplyResources(Me.btnAppuntiFrom, "btnAppuntiFrom")
        Me.btnAppuntiFrom.BackgroundImage = Nothing
        Me.btnAppuntiFrom.Name = "btnAppuntiFrom"
        '
        'frmRegistrazione
        '
        Me.AcceptButton = Me.cmdOK
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.CancelButton = Me.btnTipoLicenza
        Me.Controls.Add(Me.btnAppuntiFrom)
        Me.Controls.Add(Me.txtNomeUtente)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblOption1)
        Me.Controls.Add(Me.lblLOption1)
        Me.Controls.Add(Me.lblLicenceType)
        Me.Controls.Add(Me.lblVersioneApp)
        Me.Controls.Add(Me.lblVerApp)
        Me.Controls.Add(Me.lblVersioneMax)
        Me.Controls.Add(Me.lblVerMax)
        Me.Controls.Add(Me.lblPuntiApp)
        Me.Controls.Add(Me.lblPun2)
        Me.Controls.Add(Me.lblPunti)
        Me.Controls.Add(Me.lblPun)
        Me.Controls.Add(Me.btnTipoLicenza)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnRegistra)
        Me.Controls.Add(Me.txtCodiceRegistrazione)
        Me.Controls.Add(Me.txtCodiceInstallazione)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnCopia)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = Nothing
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegistrazione"
        Me.ShowInTaskbar = False
        Me.Tag = "Licenza.htm"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
