' Edits an analog alarm in a modal dialog by writing straight into the AllarmeAnalogico passed to
' the constructor, and uses the TWS to look up variables by name. On load, Init copies the alarm
' into the controls, then ControlloNome decides whether SMS and e-mail can be turned on. Text and
' checkbox change events recompute btnOK.Enabled. Only btnOK calls Save, so btnAnnulla leaves the
' alarm unchanged, and DialogResult.OK tells the caller the object was edited.
Imports Landador.Utility.Config
Imports ZNET.Variabili
Public Class frmEditAllarmeAna


#Region "MyMembers"

    ''' <summary>
    ''' This is a shared reference: Save changes this object, so the caller sees the edits without
    ''' copying anything back.
    ''' </summary>
    Private mAllarme As AllarmeAnalogico
    Private mTWS As TWS
    ''' <summary>
    ''' Bound to this form as its container; validazione sets or clears each text box's error icon
    ''' through it.
    ''' </summary>
    Private EP As New System.Windows.Forms.ErrorProvider(Me)

#End Region

#Region "New"
    ''' <summary>
    ''' Usa il costruttore per assegnare l'oggetto alla form. Viene considerato un go puntatore all'oggetto che viene modificato
    ''' direttamente e non passa per il metodo set_Value della form.
    ''' </summary>
    Public Sub New(ByVal all As AllarmeAnalogico, ByVal plc As TWS)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        mAllarme = all
        mTWS = plc
    End Sub

#End Region


#Region "Form"
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
        Init()
    End Sub
#End Region

#Region "Iinizializzazione"
    Private Sub Init()
        With mAllarme
            txtNome.Text = .Nome
            txtDescrizione.Text = .Descrizione
            txtNomeVar.Text = .NomeVar
            chkEnabledSMS.Checked = .InvioSMS
            chkEnabledMAIL.Checked = .InvioEmail
            txtSogliaInf.Text = .SogliaInf.ToString
            txtSogliaSup.Text = .SogliaSup.ToString
            Landador.Extensions.SetValue(txtDurataFiltro, .DurataFiltro)
            ' Runs after the checkboxes are loaded, so it unchecks InvioSMS and InvioEmail when
            ' the variable is missing, is not IsaGraf, or has a TipoDato outside 1 to 4. Calling
            ' it explicitly also covers an empty NomeVar, where assigning the text may raise no
            ' change event.
            ControlloNome(Nothing, Nothing)
        End With
    End Sub


#End Region

#Region "Salvataggio"
    Public Sub Save()
        With mAllarme
            .InvioSMS = chkEnabledSMS.Checked
            .InvioEmail = chkEnabledMAIL.Checked
            .Nome = txtNome.Text
            .Descrizione = txtDescrizione.Text
            .NomeVar = txtNomeVar.Text
            ' Single.Parse follows the current culture, so the expected decimal separator depends
            ' on regional settings.
            .SogliaInf = Single.Parse(txtSogliaInf.Text)
            .SogliaSup = Single.Parse(txtSogliaSup.Text)
            .DurataFiltro = txtDurataFiltro.Value
        End With
    End Sub

#End Region

#Region "Validazione"

    Private Sub Modifica(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnabledSMS.CheckedChanged, chkEnabledMAIL.CheckedChanged
        btnOK.Enabled = OK()
    End Sub
    Private Sub validazione(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescrizione.TextChanged, txtSogliaInf.TextChanged, txtSogliaSup.TextChanged, txtNome.TextChanged
        Dim txt As Landador.Controlli.RegExTextBox2
        ' Every control wired to this handler must be a RegExTextBox2, or the cast throws.
        txt = CType(sender, Landador.Controlli.RegExTextBox2)
        If txt.IsValid Then
            EP.SetError(txt, "")
        Else
            EP.SetError(txt, txt.GetErrorMessage)
        End If
        btnOK.Enabled = OK()
    End Sub

    Private Sub ControlloNome(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNomeVar.TextChanged, txtNome.TextChanged
        ' Clearing the checkboxes as well as disabling them means Save writes False for both flags
        ' whenever the variable is unnamed or ineligible.
        If txtNomeVar.Text.Length > 0 Then
            Dim v As Variable = mTWS.GetVariabileFromName(txtNomeVar.Text)
            If Not v Is Nothing AndAlso v.IsIsaGraf AndAlso (v.TipoDato = 4 OrElse v.TipoDato = 3 OrElse v.TipoDato = 2 OrElse v.TipoDato = 1) Then
                chkEnabledSMS.Enabled = True
                chkEnabledMAIL.Enabled = True
            Else
                chkEnabledSMS.Enabled = False
                chkEnabledSMS.Checked = False
                chkEnabledMAIL.Enabled = False
                chkEnabledMAIL.Checked = False
            End If
        Else
            chkEnabledSMS.Enabled = False
            chkEnabledSMS.Checked = False
            chkEnabledMAIL.Enabled = False
            chkEnabledMAIL.Checked = False
        End If

    End Sub

    Private Function OK() As Boolean
        ' txtNomeVar and txtDurataFiltro play no part in this check.
        Return (txtNome.IsValid AndAlso txtDescrizione.IsValid AndAlso txtSogliaInf.IsValid AndAlso txtSogliaSup.IsValid)
    End Function

#End Region


#Region "Bottoni variabili"

    Private Sub btnSceltaVariabile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSceltaVariabile.Click
        Dim f As New Finestre.frmSceltaVar(mTWS, True, False, True)
        If f.ShowDialog() = DialogResult.OK Then
            ' Setting txtNomeVar runs ControlloNome; SMS is then checked only if that call enabled
            ' it.
            If txtNome.Text = "" Then
                txtNome.Text = f.VariabileSelezionata
            End If
            txtNomeVar.Text = f.VariabileSelezionata
            If chkEnabledSMS.Enabled Then chkEnabledSMS.Checked = True
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here
        ' after its selection has been read.
        f.Dispose()
    End Sub

#End Region

#Region "Bottoni Form"

    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Save()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

#End Region
End Class
