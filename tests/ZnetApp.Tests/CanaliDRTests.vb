Imports System.Reflection
Imports Xunit
Imports ZNET.DataRec

''' <summary>
''' The data recorder's channel pages of the older main window (frmCanali, frmCanaliCalcolati) and the
''' channel editors they open on the TWS's DataRecorder tables.
''' </summary>
Public Class CanaliDRTests

    ''' <summary>
    ''' Finds a control by name through reflection, first as a property and then as a field, public
    ''' or not. A name that is neither makes GetField return Nothing, and the call then fails.
    ''' </summary>
    Private Shared Function membro(Of T)(ByVal frm As Object, ByVal nome As String) As T
        Dim f As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim p As PropertyInfo = frm.GetType.GetProperty(nome, f)
        If p IsNot Nothing Then Return DirectCast(p.GetValue(frm), T)
        Return DirectCast(frm.GetType.GetField(nome, f).GetValue(frm), T)
    End Function

    <Fact>
    Public Sub CanaleCalcolato_NuovaFormula_EntraNeiCanaliCalcolatiConIlTipoScelto()
        Ambiente.Prepara()
        Dim t As New ZNET.TWS(New Landador.McLog.Log("ZnetApp.Tests", IO.Path.Combine(IO.Path.GetTempPath(), "znetapp_tests.log"), Nothing))
        Dim ds As DataRecDS = t.DR.Tabelle
        ' Passing Nothing as the row opens the editor for a new channel; passing an existing row
        ' edits that row in place.
        Using frm As New ZNET.Finestre.frmEditCanaleCalcolato(ds, Nothing)
            frm.Show()
            Dim ok As Button = membro(Of Button)(frm, "btnOK")
            membro(Of TextBox)(frm, "txtEspressione").Text = "2 * (3 + 1)"
            ' An expression alone is not enough: OK stays disabled until a name is typed too.
            Assert.False(ok.Enabled)
            membro(Of Landador.Controlli.RegExTextBox2)(frm, "txtNome").Text = "Somma"
            Assert.True(ok.Enabled)
            ok.PerformClick()
        End Using
        ' The first row of Channels is the one just added.
        Dim r As DataRecDS.ChannelsRow = ds.Channels(0)
        Assert.True(r.ISFormula)
        Assert.Equal("2 * (3 + 1)", r.Formula)
        ' No data type was picked here, and the channel gets REAL.
        Assert.Equal("REAL", r.DataTypeRow.Name)
        ' The view filtered with True counts this one formula channel.
        Assert.Equal(1, t.DR.GetChannelsView(True).Count)

        Using frm As New ZNET.Finestre.frmEditCanaleCalcolato(ds, r)
            frm.Show()
            ' An incomplete expression disables OK, even on an existing channel.
            membro(Of TextBox)(frm, "txtEspressione").Text = "2 *"
            Assert.False(membro(Of Button)(frm, "btnOK").Enabled)
            membro(Of TextBox)(frm, "txtEspressione").Text = "1"
            ' Choosing digital changes the type to DIGIT on confirm.
            membro(Of RadioButton)(frm, "rbDigital").Checked = True
            membro(Of Button)(frm, "btnOK").PerformClick()
        End Using
        Assert.Equal("DIGIT", r.DataTypeRow.Name)
        ' Editing updates the same row, so no second channel is added.
        Assert.Equal(1, ds.Channels.Count)
    End Sub

    ''' <summary>
    ''' A new calculated channel named as one that exists: OK shows the table's refusal (answered by a timer), and
    ''' OK again after a new name adds it.
    ''' </summary>
    <Fact>
    Public Sub CanaleCalcolato_NomeGiaUsato_SecondoOKConUnNuovoNomeLoAggiunge()
        Ambiente.Prepara()
        Dim t As New ZNET.TWS(New Landador.McLog.Log("ZnetApp.Tests", IO.Path.Combine(IO.Path.GetTempPath(), "znetapp_tests.log"), Nothing))
        Dim ds As DataRecDS = t.DR.Tabelle
        Dim messaggi As Integer = 0
        Using frm As New ZNET.Finestre.frmEditCanaleCalcolato(ds, Nothing)
            frm.Show()
            membro(Of TextBox)(frm, "txtEspressione").Text = "1"
            membro(Of Landador.Controlli.RegExTextBox2)(frm, "txtNome").Text = "Somma"
            membro(Of Button)(frm, "btnOK").PerformClick()
        End Using
        ' The timer polls every 100 ms for the message box opened by the refused OK, which would
        ' otherwise wait for a user.
        Using frm As New ZNET.Finestre.frmEditCanaleCalcolato(ds, Nothing), tm As New Timer With {.Interval = 100}
            AddHandler tm.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        ' The Tag marks a box as handled, so each message counts
                                        ' once even if it stays open across several ticks.
                                        If f.Visible AndAlso f.GetType().Name = "MessageBoxForm" AndAlso f.Tag Is Nothing Then
                                            f.Tag = tm
                                            messaggi += 1
                                            ' BeginInvoke sets the result on the box's own message
                                            ' loop, which closes it.
                                            f.BeginInvoke(Sub() f.DialogResult = DialogResult.OK)
                                        End If
                                    Next
                                End Sub
            tm.Start()
            frm.Show()
            membro(Of TextBox)(frm, "txtEspressione").Text = "2"
            membro(Of Landador.Controlli.RegExTextBox2)(frm, "txtNome").Text = "Somma"
            membro(Of Button)(frm, "btnOK").PerformClick()
            ' The duplicate name produced exactly one message.
            Assert.Equal(1, messaggi)
            membro(Of Landador.Controlli.RegExTextBox2)(frm, "txtNome").Text = "Somma2"
            membro(Of Button)(frm, "btnOK").PerformClick()
        End Using
        ' The second OK, with a free name, raised no further message.
        Assert.Equal(1, messaggi)
        ' "Somma" appears only once, so the refused attempt added no row.
        Assert.Equal({"Somma", "Somma2"}, ds.Channels.Select(Function(r) r.Name))
        ' The second row holds the formula typed in the second editor.
        Assert.Equal("2", ds.Channels(1).Formula)
    End Sub

    <Fact>
    Public Sub AggiungiCanali_VariabiliINTUINTREAL_PrendonoIlTipoDelRegistratore()
        Ambiente.Prepara()
        Dim t As New ZNET.TWS(New Landador.McLog.Log("ZnetApp.Tests", IO.Path.Combine(IO.Path.GetTempPath(), "znetapp_tests.log"), Nothing))
        ' A user module whose variables feed the add-channels form.
        Dim m As New ZNET.Moduli.USER("Generico", Nothing)
        For Each tipo As ZNET.Variabili.TipiDatoVar In {ZNET.Variabili.TipiDatoVar.INT, ZNET.Variabili.TipiDatoVar.UINT, ZNET.Variabili.TipiDatoVar.REAL}
            m.Variables.Add(New ZNET.Variabili.Variable With {.Nome = tipo.ToString, .TipoDato = tipo, .IsPlcINI = True})
        Next
        t.Moduli.Add(m)
        Using frm As New ZNET.frmAddChannels(t)
            frm.Show()
            ' OK with the form's defaults adds channels for the module's variables, found
            ' afterwards by name.
            membro(Of Button)(frm, "btnOK").PerformClick()
        End Using
        For Each nome As String In {"INT", "UINT", "REAL"}
            ' Each channel's type name equals the type name of its variable.
            Assert.Equal(nome, t.DR.FindChannelByName(nome).DataTypeRow.Name)
        Next
    End Sub

End Class
