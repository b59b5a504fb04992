Imports System.Reflection
Imports Xunit
Imports ZNET.Variabili

''' <summary>
''' The variables of a user module (frmUSERpre): an array type takes an element count and can't be exported to Movicon
''' or IsaGraf; a scalar type has one element.
''' </summary>
Public Class FrmUSERpreTests

    <Fact>
    Public Sub TipoArray_AbilitaGliElementi_ESalvaLaVariabileArray()
        Ambiente.Prepara()
        Dim t As New ZNET.TWS(New Landador.McLog.Log("ZnetApp.Tests", IO.Path.Combine(IO.Path.GetTempPath(), "znetapp_tests.log"), Nothing))
        Dim m As New ZNET.Moduli.USER("Generico", Nothing)
        Using frm As New ZNET.frmUSERpre(t, m)
            frm.Show()
            frm.TC.SelectedIndex = 1
            frm.txtNome.Text = "Livelli"
            frm.txtDescrizione.Text = "Livelli"
            frm.txtIndirizzo.Text = "10"
            frm.cmbTipoRegistro.SelectedIndex = 2
            frm.chkMovicon.Checked = True
            frm.cmbTipoDato.SelectedItem = TipiDatoVar.ArrayInt
            Assert.True(frm.txtElementiArray.Enabled)
            Assert.False(frm.chkMovicon.Checked OrElse frm.chkMovicon.Enabled OrElse frm.chkIsaGraf.Enabled)
            frm.txtElementiArray.Value = 5
            Dim aggiorna As Button = DirectCast(GetType(ZNET.frmUSERpre).GetProperty("btnAggiornaVar", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm), Button)
            aggiorna.PerformClick()

            Dim v As Variable = m.Variables(0)
            Assert.Equal("Livelli", v.Nome)
            Assert.Equal(TipiDatoVar.ArrayInt, v.TipoDato)
            Assert.Equal(5, v.ElementiArray)
            Assert.Equal("5", v.ElementiArrayToString)
            Assert.False(v.IsMovicon)

            frm.cmbTipoDato.SelectedItem = TipiDatoVar.REAL
            Assert.False(frm.txtElementiArray.Enabled)
            Assert.Equal(1D, frm.txtElementiArray.Value)
        End Using
    End Sub

    ''' <summary>
    ''' A refresh time that is no number keeps OK off while the scan rate is valid: OK would parse it.
    ''' </summary>
    <Fact>
    Public Sub RefreshTimeNonNumerico_DisabilitaOK()
        Ambiente.Prepara()
        Dim t As New ZNET.TWS(New Landador.McLog.Log("ZnetApp.Tests", IO.Path.Combine(IO.Path.GetTempPath(), "znetapp_tests.log"), Nothing))
        Using frm As New ZNET.frmUSERpre(t, New ZNET.Moduli.USER("Generico", Nothing))
            frm.Show()
            Dim refresh = DirectCast(GetType(ZNET.frmUSERpre).GetProperty("txtRefreshTime", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm), Landador.Controlli.RegExTextBox2)
            refresh.Text = "1a"
            Assert.False(frm.btnOK.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' Adding variables to a user module (frmAddVarUser): a coil is read or written, an input status only read.
    ''' </summary>
    <Fact>
    Public Sub AggiungiVars_CoilLetturaOScrittura_InputStatusSoloLettura()
        Ambiente.Prepara()
        Dim t As New ZNET.TWS(New Landador.McLog.Log("ZnetApp.Tests", IO.Path.Combine(IO.Path.GetTempPath(), "znetapp_tests.log"), Nothing))
        Using frm As New ZNET.Finestre.frmAddVarUser(t)
            frm.Show()
            frm.cmbTipoRegistro.SelectedIndex = 0
            Assert.True(frm.chkIsInput.Enabled)
            frm.cmbTipoRegistro.SelectedIndex = 1
            Assert.True(frm.chkIsInput.Checked)
            Assert.False(frm.chkIsInput.Enabled)
        End Using
    End Sub

End Class
