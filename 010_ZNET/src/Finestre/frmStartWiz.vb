' Wizard for building a list of module batches, each with a type, a starting address and a count.
' On Finish or Cancel it creates those modules in PlcTWS and in the main form. The type combo
' lists the built-in types from the configuration, then "Generico", then the user module names.
' That order decides the type stored in each list item's Tag. Each batch fills consecutive
' addresses, and addresses already in use are skipped with a warning.
Imports System.Windows.Forms

Imports Landador.Extensions

Imports ZNET.TestiNs

Namespace Finestre
''' <summary>
''' Questa finestra dovrebbe permettere di configurare un impianto da zero,
''' senza dover utilizzare il configuratore locale o remoto.
''' </summary>
Partial Public Class frmStartWiz

#Region " Fields "

	Private mEP As New ErrorProvider(Me)

#End Region ' Fields


#Region " Methods "

	Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Icon = Res.CommonRes.IconZNET

        For i As Integer = 0 To Config.ImpostazioniModuli.Moduli.Count - 1
            cmbTipiModuli.Items.Add(Config.ImpostazioniModuli.Moduli(i).NomeTipo)
        Next

        ' Aggiunge il modulo generico.
        cmbTipiModuli.Items.Add("Generico")

        ' Aggiunge i moduli utente.
        For i As Integer = 0 To Config.NomiModuliUser.Count - 1
            cmbTipiModuli.Items.Add(Config.NomiModuliUser(i))
        Next

        ' Index 0 always exists, because "Generico" is added even when there are no configured or
        ' user modules.
        cmbTipiModuli.SelectedIndex = 0
    End Sub

	Private Sub btnAggiungi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAggiungi.Click
		Dim nuovoElemento As System.Windows.Forms.ListViewItem = lv.Items.Add(cmbTipiModuli.Text)
		nuovoElemento.SubItems.Add(txtIndirizzo.Text)
		nuovoElemento.SubItems.Add(txtNumero.Text)

		' The selected index maps to a type as follows. Indices below the built-in count are
		' built-in types, the next index is "Generico", and any later one is a user module tagged
		' as the value after ModuloGenerico. With 3 built-ins, index 3 is Generico and index 5 is
		' a user module.
		If (cmbTipiModuli.SelectedIndex < Config.ImpostazioniModuli.Moduli.Count) Then
			nuovoElemento.Tag = Config.ImpostazioniModuli.GetImpostazioniModulo(cmbTipiModuli.Text).Tipo
		ElseIf cmbTipiModuli.SelectedIndex = Config.ImpostazioniModuli.Moduli.Count Then
			nuovoElemento.Tag = Config.TipoModulo.ModuloGenerico
		Else
			nuovoElemento.Tag = CType(Config.TipoModulo.ModuloGenerico + 1, Config.TipoModulo)
		End If

        ' Moves the start address past the batch just added: start 10 with count 4 gives 14. If
        ' that exceeds Maximum, the address stays as it is.
        Dim newValue As Integer = CInt(txtIndirizzo.Value + txtNumero.Value)
        If newValue <= txtIndirizzo.Maximum Then
            txtIndirizzo.SetValue(newValue)
        End If
        txtNumero.Value = 1
	End Sub

	Private Sub lv_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lv.SelectedIndexChanged
		Me.btnElimina.Enabled = lv.SelectedItems.Count > 0
	End Sub

	Private Sub btnElimina_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnElimina.Click
		If lv.SelectedItems.Count > 0 Then
			' Only the first selected item is removed.
			lv.SelectedItems(0).Remove()
		End If
	End Sub

	''' <summary>
	''' Cancel and Finish are handled identically: every listed batch is created before the form
	''' closes.
	''' </summary>
	Private Sub wizard_ClickCancel(ByVal sender As Object, ByVal e As EventArgs) Handles wizard.ClickCancel, wizard.ClickFinish
        Dim index As Integer
        Dim num As Integer
        Dim tipo As Integer
        Dim nomeTipo As String
        Dim m As Moduli.Modulo
		Dim numModulo As Integer

		For Each lvi As ListViewItem In lv.Items
            ' Address and count are parsed back from the sub-item text, in the order
            ' btnAggiungi_Click added them.
            index = Integer.Parse(lvi.SubItems(1).Text)
            num = Integer.Parse(lvi.SubItems(2).Text)
            tipo = CInt(lvi.Tag)
            nomeTipo = lvi.SubItems(0).Text

            For numModulo = 1 To num
                Try

					' Module n of a batch goes at index + n - 1, so start 10 with count 3 gives
					' addresses 10, 11 and 12.
					If PlcTWS.IsIndirizzoPresente(index + numModulo - 1) Then
						MainLog.WriteAvviso(TestiLoc.Common.IndirizzoPresente.FormatWith(index + numModulo - 1))
                    Else
						m = PlcTWS.AggiungiModulo(tipo, index + numModulo - 1, 0, nomeTipo)
                        FormMain.AggiungiModulo(m)
					End If

				Catch ex As Exception
					' A failure on one address is only logged, and the loop continues with the
					' next module.
					MainLog.WriteError(ex.Message)
				End Try

			Next
		Next

		' The main form's module list is refreshed once, after all additions.
		FormMain.AggiornaModuli()
		Me.Close()
	End Sub

#End Region ' Methods

End Class
End Namespace
