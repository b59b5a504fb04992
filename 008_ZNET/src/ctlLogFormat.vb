' Edits the log date format and date separator of the telecontrol file-sending settings through
' two combo boxes: Init fills them and loads the stored values, fromFrm writes the selections
' back, and each selection change raises TextChanged.
Namespace Finestre
Public Class ctlLogFormat
    Private mTws As TWS
    Private mEP As New ErrorProvider(Me)

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub Init(ByVal tws As TWS)
        mTws = tws

        'formato data
        cmbFormatoData.Items.AddRange(InvioFile.FormatoData)
        cmbSeparatoreData.Items.AddRange(InvioFile.SeparatoriData)

        ' The lists must be filled first, because toFrm sets SelectedIndex, which throws for an
        ' index beyond the item count.
        Me.toFrm()
    End Sub


    '-------------------------- FORM <--> OGGETTO ----------
    Private Sub toFrm()
        Dim f As InvioFile = mTws.Telecontrollo.InvioFile

        ' The stored value is used directly as the list position, so it must match the order of
        ' InvioFile.FormatoData.
        cmbFormatoData.SelectedIndex = f.LogDateFormat
        cmbSeparatoreData.SelectedIndex = f.LogDateSeparator

        f = Nothing
    End Sub
    Public Sub fromFrm()
        Dim invio As InvioFile = mTws.Telecontrollo.InvioFile

        ' With nothing selected, SelectedIndex is -1 and is stored unchanged.
        invio.LogDateFormat = cmbFormatoData.SelectedIndex
        invio.LogDateSeparator = cmbSeparatoreData.SelectedIndex
    End Sub
    '------------------------------------------------------

#Region "Gestione validazione"

    Private Sub eventiValidazione(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFormatoData.SelectedIndexChanged, cmbSeparatoreData.SelectedIndexChanged
        Me.modifica()
    End Sub

    Public ReadOnly Property IsOK() As Boolean
        Get
            Return True
        End Get
    End Property

    Private Sub modifica()
        ' Raises the control's own TextChanged so a hosting form can react to a change without a
        ' dedicated event.
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

#End Region

End Class
End Namespace
