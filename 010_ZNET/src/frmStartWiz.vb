''' <summary>
''' A wizard form that collects rows of module type, starting address and count in a list view, then
''' adds the matching modules to the PLC and the main form. On load, the type combo is filled in a
''' fixed order that the add button relies on to pick each row's type code. Rows can be added and
''' removed freely until the wizard ends. The same handler runs for both finish and cancel, so the
''' listed rows are committed either way.
''' </summary>
Public Class frmStartWiz

    Private mEP As New ErrorProvider(Me)

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Icon = Res.CommonRes.IconZNET
        'la ripulisco dal tws
        Me.page2.SubHeaderCaption = Me.page2.SubHeaderCaption.Replace("TWS", Res.CommonRes.PLCName)

        With Config.ImpostazioniModuli.Moduli
            For i As Integer = 0 To .Count - 1
                Me.cmbTipiModuli.Items.Add(.Item(i).NomeTipo)
            Next

        End With
        'aggiungo il generico
        Me.cmbTipiModuli.Items.Add("Generico")
        ' User-defined names come after "Generico", so their combo indices are greater than the
        ' configured module count.
        For i As Integer = 0 To Config.NomiModuliUser.Length - 1
            Me.cmbTipiModuli.Items.Add(Config.NomiModuliUser(i))
        Next

        Me.cmbTipiModuli.SelectedIndex = 0
    End Sub


    Private Sub btnAggiungi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiungi.Click
        Dim lvi As ListViewItem = Me.lv.Items.Add(Me.cmbTipiModuli.Text)
        lvi.SubItems.Add(Me.txtIndirizzo.Text)
        lvi.SubItems.Add(Me.txtNumero.Text)
        ' The type is chosen by combo position: with 3 configured types, index 2 is looked up by
        ' name, 3 gives TipoGenerico, and 4 or more gives TipoGenericoUtente.
        If Me.cmbTipiModuli.SelectedIndex < Config.ImpostazioniModuli.Moduli.Count Then
            lvi.Tag = Config.ImpostazioniModuli.GetImpostazioniModulo(Me.cmbTipiModuli.Text).Tipo
        Else
            If Me.cmbTipiModuli.SelectedIndex = Config.ImpostazioniModuli.Moduli.Count Then
                lvi.Tag = Config.TipoModulo.TipoGenerico
            Else
                lvi.Tag = Config.TipoModulo.TipoGenericoUtente
            End If
        End If


        ' Moves the address on past the added block: address 10 with count 4 becomes 14, or stays
        ' at 10 if 14 exceeds the maximum.
        Dim nextAddress As Integer = Me.txtIndirizzo.Value + Me.txtNumero.Value
        If nextAddress <= Me.txtIndirizzo.Maximum Then
            Config.SetNumericUpDownValue(Me.txtIndirizzo, nextAddress)
        End If

        Me.txtNumero.Value = 1
    End Sub
    Private Sub lv_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lv.SelectedIndexChanged
        Me.btnElimina.Enabled = Me.lv.SelectedItems.Count > 0
    End Sub
    Private Sub btnElimina_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnElimina.Click
        If Me.lv.SelectedItems.Count > 0 Then
            Me.lv.SelectedItems(0).Remove()
        End If
    End Sub
    Private Sub wizard_ClickCancel(ByVal sender As Object, ByVal e As EventArgs) Handles wizard.ClickCancel, wizard.ClickFinish
        Dim lvi As ListViewItem

        For Each lvi In Me.lv.Items
            ' Address and count are read back from the row text, outside the Try.
            Dim ind As Integer = Integer.Parse(lvi.SubItems(1).Text)
            Dim num As Integer = Integer.Parse(lvi.SubItems(2).Text)
            Dim tipo As Integer = CInt(lvi.Tag)
            Dim descr As String = lvi.SubItems(0).Text

            ' Each row becomes num modules at consecutive addresses: ind 5 and num 3 give 5, 6 and
            ' 7. Taken addresses and failures are logged, and the loop carries on.
            For i As Integer = 1 To num
                Try
                    'PATCH: controllo se non c'è già
                    If PlcTWS.IsIndirizzoPresente(ind + i - 1) Then
                        MainLog.WriteAvviso(TestiNs.TestiLoc.Common.IndirizzoPresenteFormat(ind + i - 1))
                    Else
                        Dim m As Moduli.Modulo = PlcTWS.AggiungiModulo(tipo, 0, descr)
                        m.Indirizzo = ind + i - 1
                        FormMain.AggiungiModulo(m)
                    End If
                Catch ex As Exception
                    MainLog.WriteError(ex.Message)
                End Try
            Next
        Next

        ' The main form is refreshed once, after every module has been added.
        FormMain.AggiornaModuli()
        Me.Close()
    End Sub

End Class
