Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports ZNET.Variabili

Namespace Finestre

    ''' <summary>
    ''' Base of the telecontrol editing panels built in code: a grid over a DataTable, with the
    ''' TextChanged signal the hosting panels listen to for "modified".
    ''' </summary>
    Public MustInherit Class ctlTabellaTelecontrollo
        Inherits UserControl

        Protected WithEvents grd As DataGridView
        Protected mTabella As DataTable
        Protected mTWS As TWS
        Private mCaricamento As Boolean

        Protected Sub New()
            mTabella = New DataTable("Tabella")
            grd = New DataGridView With {.Dock = DockStyle.Fill, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill,
                                         .RowHeadersVisible = False, .Name = "grd", .AllowUserToAddRows = False, .AllowUserToDeleteRows = False}
            Me.Controls.Add(grd)
        End Sub

        ''' <summary>Fills the table without raising the modified signal, then binds it.</summary>
        Protected Sub carica(ByVal riempi As Action)
            mCaricamento = True
            mTabella.Rows.Clear()
            riempi()
            mTabella.AcceptChanges()
            grd.DataSource = mTabella
            mCaricamento = False
        End Sub

        Private Sub grd_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grd.CellValueChanged
            If Not mCaricamento Then OnTextChanged(EventArgs.Empty)
        End Sub

        Private Sub grd_RowsChanged(ByVal sender As Object, ByVal e As EventArgs) Handles grd.UserDeletedRow, grd.UserAddedRow
            If Not mCaricamento Then OnTextChanged(EventArgs.Empty)
        End Sub

        Private Sub grd_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles grd.DataError
            e.Cancel = True
        End Sub

        Protected Shared Function testo(ByVal r As DataRow, ByVal col As String) As String
            If r.IsNull(col) Then Return String.Empty
            Return CStr(r(col)).Trim
        End Function
    End Class

    ''' <summary>
    ''' Variables of one data-log group (ctlLogDati shows one per group): name, description, the
    ''' project variable logged, unit, and the value written when reading fails.
    ''' </summary>
    Public Class ctlImpVarLog
        Inherits ctlTabellaTelecontrollo

        Private mIndex As Integer
        Private WithEvents btnSceltaVariabili As Button

        Public Sub New()
            MyBase.New()
            mTabella.Columns.Add("Nome", GetType(String))
            mTabella.Columns.Add("Descrizione", GetType(String))
            mTabella.Columns.Add("NomeVar", GetType(String))
            mTabella.Columns.Add("UdM", GetType(String))
            mTabella.Columns.Add("IsValueOnError", GetType(Boolean))
            mTabella.Columns.Add("ValueOnError", GetType(String))
            grd.AllowUserToAddRows = True
            grd.AllowUserToDeleteRows = True
            btnSceltaVariabili = New Button With {.Name = "btnSceltaVariabili", .Text = "Scelta variabili", .Dock = DockStyle.Bottom}
            Me.Controls.Add(btnSceltaVariabili)
        End Sub

        ''' <summary>
        ''' The data log's variable choice (frmSceltaVarLog) on the group as the grid holds it, which
        ''' it edits in place; the grid, bound again (Mono's grid drops rows refilled in a bound table),
        ''' then shows the group it leaves.
        ''' </summary>
        Private Sub btnSceltaVariabili_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSceltaVariabili.Click
            fromFrm()
            Using frm As New frmSceltaVarLog(mTWS, True, True, mTWS.Telecontrollo.GruppoVarLog(mIndex))
                frm.ShowDialog(Me)
            End Using
            grd.DataSource = Nothing
            Init(mTWS, mIndex)
            OnTextChanged(EventArgs.Empty)
        End Sub

        Public Sub Init(ByVal tws As TWS, ByVal index As Integer)
            mTWS = tws
            mIndex = index
            carica(Sub()
                       For Each v As VarLog In mTWS.Telecontrollo.GruppoVarLog(mIndex).Variabili
                           mTabella.Rows.Add(v.Nome, v.Descrizione, v.NomeVar, v.UdM, v.IsValueOnError, v.ValueOnError)
                       Next
                   End Sub)
        End Sub

        ''' <summary>Number of variables with a name in the group.</summary>
        Public ReadOnly Property VarsCount() As Integer
            Get
                Dim n As Integer = 0
                For Each r As DataRow In mTabella.Rows
                    If r.RowState <> DataRowState.Deleted AndAlso testo(r, "Nome").Length > 0 Then n += 1
                Next
                Return n
            End Get
        End Property

        ''' <summary>Replaces the group's variables with the named rows of the grid.</summary>
        Public Sub fromFrm()
            grd.EndEdit()
            Dim l As List(Of VarLog) = mTWS.Telecontrollo.GruppoVarLog(mIndex).Variabili
            l.Clear()
            For Each r As DataRow In mTabella.Rows
                If r.RowState = DataRowState.Deleted OrElse testo(r, "Nome").Length = 0 Then Continue For
                Dim v As New VarLog
                v.Nome = testo(r, "Nome")
                v.Descrizione = testo(r, "Descrizione")
                v.NomeVar = testo(r, "NomeVar")
                v.UdM = testo(r, "UdM")
                v.IsValueOnError = Not r.IsNull("IsValueOnError") AndAlso CBool(r("IsValueOnError"))
                v.ValueOnError = testo(r, "ValueOnError")
                l.Add(v)
            Next
        End Sub
    End Class

    ''' <summary>SMS settings: access code, service centre, phone numbers, commands and states enabled.</summary>
    Public Class ctlSettingSMS
        Inherits ctlTabellaTelecontrollo

        Private WithEvents txtCodice As TextBox
        Private WithEvents txtCentroServizi As TextBox
        Private WithEvents chkComandi As CheckBox
        Private WithEvents chkStati As CheckBox

        Public Sub New()
            MyBase.New()
            mTabella.Columns.Add("Numero", GetType(String))
            Dim pnl As New TableLayoutPanel With {.Dock = DockStyle.Top, .ColumnCount = 2, .AutoSize = True, .Name = "pnlImpostazioni"}
            txtCodice = New TextBox With {.Name = "txtCodice", .Width = 160}
            txtCentroServizi = New TextBox With {.Name = "txtCentroServizi", .Width = 160}
            chkComandi = New CheckBox With {.Name = "chkComandi", .Text = "Comandi SMS", .AutoSize = True}
            chkStati = New CheckBox With {.Name = "chkStati", .Text = "Stati SMS", .AutoSize = True}
            pnl.Controls.Add(New Label With {.Text = "Codice", .AutoSize = True})
            pnl.Controls.Add(txtCodice)
            pnl.Controls.Add(New Label With {.Text = "Centro servizi SMS", .AutoSize = True})
            pnl.Controls.Add(txtCentroServizi)
            pnl.Controls.Add(chkComandi)
            pnl.Controls.Add(chkStati)
            Me.Controls.Add(pnl)
        End Sub

        Public Sub ToCtl(ByVal tws As TWS)
            mTWS = tws
            Dim s As ImpostazioniSMS = mTWS.Telecontrollo.ImpostazioniSMS
            txtCodice.Text = s.Codice
            txtCentroServizi.Text = s.CentroServiziSMS
            chkComandi.Checked = s.AbilitazioneCmd
            chkStati.Checked = s.AbilitazioneStati
            carica(Sub()
                       For Each n As String In s.NumeriTelefonici
                           mTabella.Rows.Add(n)
                       Next
                   End Sub)
        End Sub

        Public Sub FromCtl()
            grd.EndEdit()
            Dim s As ImpostazioniSMS = mTWS.Telecontrollo.ImpostazioniSMS
            s.Codice = txtCodice.Text.Trim
            s.CentroServiziSMS = txtCentroServizi.Text.Trim
            s.AbilitazioneCmd = chkComandi.Checked
            s.AbilitazioneStati = chkStati.Checked
            For i As Integer = 0 To Math.Min(mTabella.Rows.Count, s.NumeriTelefonici.Length) - 1
                s.NumeriTelefonici(i) = testo(mTabella.Rows(i), "Numero")
            Next
        End Sub

        Private Sub campo_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles txtCodice.TextChanged, txtCentroServizi.TextChanged, chkComandi.CheckedChanged, chkStati.CheckedChanged
            OnTextChanged(EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>The eight alarm groups: enabled, description, SMS numbers and e-mail addresses (Telecontrollo.InvioAllarmi).</summary>
    Public Class ctlImpInvioAlarmi
        Inherits ctlTabellaTelecontrollo

        Public Sub New()
            MyBase.New()
            mTabella.Columns.Add("Gruppo", GetType(Integer))
            mTabella.Columns.Add("Abilitato", GetType(Boolean))
            mTabella.Columns.Add("Descrizione", GetType(String))
            mTabella.Columns.Add("NumeriSMS", GetType(String))
            mTabella.Columns.Add("Email", GetType(String))
        End Sub

        Public Sub ToCtl(ByVal tws As TWS)
            mTWS = tws
            Dim ia As InvioAllarmi = mTWS.Telecontrollo.InvioAllarmi
            carica(Sub()
                       For i As Integer = 0 To InvioAllarmi.NumGruppiALLARMI - 1
                           mTabella.Rows.Add(i + 1, ia(i), ia.DescGruppo(i), ia.NumeriSMS(i), ia.Email(i))
                       Next
                   End Sub)
            grd.Columns("Gruppo").ReadOnly = True
        End Sub

        Public Sub FromCtl()
            grd.EndEdit()
            Dim ia As InvioAllarmi = mTWS.Telecontrollo.InvioAllarmi
            For i As Integer = 0 To Math.Min(mTabella.Rows.Count, InvioAllarmi.NumGruppiALLARMI) - 1
                Dim r As DataRow = mTabella.Rows(i)
                ia(i) = Not r.IsNull("Abilitato") AndAlso CBool(r("Abilitato"))
                ia.DescGruppo(i) = testo(r, "Descrizione")
                ia.NumeriSMS(i) = testo(r, "NumeriSMS")
                ia.Email(i) = testo(r, "Email")
            Next
        End Sub

        ''' <summary>An enabled group needs at least one SMS number or e-mail address.</summary>
        Public ReadOnly Property IsOK() As Boolean
            Get
                For Each r As DataRow In mTabella.Rows
                    If Not r.IsNull("Abilitato") AndAlso CBool(r("Abilitato")) AndAlso testo(r, "NumeriSMS").Length = 0 AndAlso testo(r, "Email").Length = 0 Then Return False
                Next
                Return True
            End Get
        End Property
    End Class

    ''' <summary>The 16 SMS commands: command text and the variable it toggles.</summary>
    Public Class ctlComandiSMS
        Inherits ctlTabellaTelecontrollo

        ''' <summary>Up to 15 word characters (empty allowed).</summary>
        Private Shared ReadOnly CMD_PATTERN As New Regex("^(\w{0,15})$")
        ''' <summary>Up to 32 word characters (empty allowed).</summary>
        Private Shared ReadOnly VAR_PATTERN As New Regex("^(\w{0,32})$")

        Public Sub New()
            MyBase.New()
            mTabella.Columns.Add("Comando", GetType(String))
            mTabella.Columns.Add("Variabile", GetType(String))
        End Sub

        Public Sub ToCtl(ByVal tws As TWS)
            mTWS = tws
            Dim s As ImpostazioniSMS = mTWS.Telecontrollo.ImpostazioniSMS
            carica(Sub()
                       For i As Integer = 0 To s.Cmd.Length - 1
                           mTabella.Rows.Add(s.Cmd(i), s.Variabili(i))
                       Next
                   End Sub)
        End Sub

        Public Sub FromCtl()
            grd.EndEdit()
            Dim s As ImpostazioniSMS = mTWS.Telecontrollo.ImpostazioniSMS
            For i As Integer = 0 To Math.Min(mTabella.Rows.Count, s.Cmd.Length) - 1
                s.Cmd(i) = testo(mTabella.Rows(i), "Comando")
                s.Variabili(i) = testo(mTabella.Rows(i), "Variabile")
            Next
        End Sub

        ''' <summary>Every command and variable name matches its pattern.</summary>
        Public ReadOnly Property IsOK() As Boolean
            Get
                For Each r As DataRow In mTabella.Rows
                    If Not CMD_PATTERN.IsMatch(testo(r, "Comando")) OrElse Not VAR_PATTERN.IsMatch(testo(r, "Variabile")) Then Return False
                Next
                Return True
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Panel of the project's PLC variables (TWS.Variables): the list, adding new ones with
    ''' frmAddVarPLC and deleting the selected ones. Changes reach the project on Salva.
    ''' </summary>
    Public Class ctlVariablesPLC
        Inherits ctlTabellaTelecontrollo
        Implements IChiusura

        Private WithEvents btnAggiungi As Button
        Private WithEvents btnAggiungiDigitali As Button
        Private WithEvents btnApplica As Button
        Private mVariabili As New List(Of Variable)
        Private mModificato As Boolean

        Public Sub New(ByVal tws As TWS)
            MyBase.New()
            mTWS = tws
            ' read-only in the table, whose columns Mono's grid takes each time it binds again (when shown)
            mTabella.Columns.Add("Nome", GetType(String)).ReadOnly = True
            mTabella.Columns.Add("TipoDato", GetType(String)).ReadOnly = True
            mTabella.Columns.Add("Offset", GetType(Integer)).ReadOnly = True
            mTabella.Columns.Add("Descrizione", GetType(String))
            mTabella.Columns.Add("UdM", GetType(String))
            ' each row holds its own variable, unseen (names may repeat until the compile refuses them)
            mTabella.Columns.Add("Variabile", GetType(Variable)).ColumnMapping = MappingType.Hidden
            grd.AllowUserToDeleteRows = True
            ' a click selects the whole row, which the Delete key then removes
            grd.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            AddHandler mTabella.RowDeleting, AddressOf tabella_RowDeleting
            Dim pnl As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36, .FlowDirection = FlowDirection.RightToLeft, .Name = "pnlPulsanti"}
            btnApplica = New Button With {.Name = "btnApplica", .Text = "Applica", .AutoSize = True, .Enabled = False}
            btnAggiungiDigitali = New Button With {.Name = "btnAggiungiDigitali", .Text = "Aggiungi digitali", .AutoSize = True}
            btnAggiungi = New Button With {.Name = "btnAggiungi", .Text = "Aggiungi", .AutoSize = True}
            pnl.Controls.Add(btnApplica)
            pnl.Controls.Add(btnAggiungiDigitali)
            pnl.Controls.Add(btnAggiungi)
            Me.Controls.Add(pnl)
            mVariabili.AddRange(mTWS.Variables)
            mostra()
        End Sub

        Private Sub mostra()
            carica(Sub()
                       For Each v As Variable In mVariabili
                           mTabella.Rows.Add(v.Nome, v.TipoDato.ToString, v.Offset, v.Descrizione, v.UdM, v)
                       Next
                   End Sub)
        End Sub

        Private Sub aggiungi(ByVal digitali As Boolean)
            Using frm As New frmAddVarPLC(mTWS, digitali)
                If frm.ShowDialog(Me) = DialogResult.OK Then
                    mVariabili.AddRange(frm.VariabiliNuove)
                    ' rows for the new ones only: the rows shown keep what was typed, applied at Salva
                    For Each v As Variable In frm.VariabiliNuove
                        mTabella.Rows.Add(v.Nome, v.TipoDato.ToString, v.Offset, v.Descrizione, v.UdM, v)
                    Next
                    segnaModificato()
                End If
            End Using
        End Sub

        Private Sub segnaModificato()
            mModificato = True
            btnApplica.Enabled = True
            OnTextChanged(EventArgs.Empty)
        End Sub

        Private Sub btnAggiungi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAggiungi.Click
            aggiungi(False)
        End Sub

        Private Sub btnAggiungiDigitali_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAggiungiDigitali.Click
            aggiungi(True)
        End Sub

        Private Sub btnApplica_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnApplica.Click
            Salva()
        End Sub

        ''' <summary>
        ''' A click gives the grid the keyboard (Delete, arrows): under Mono, Escape closes a cell's editor
        ''' without handing the focus back to the grid, and a click on it does not take it.
        ''' </summary>
        Private Sub grd_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles grd.MouseDown
            grd.Focus()
        End Sub

        ''' <summary>A row deleted from the grid (by the user or by the Delete key) takes its variable out.</summary>
        Private Sub tabella_RowDeleting(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
            mVariabili.Remove(DirectCast(e.Row("Variabile"), Variable))
            segnaModificato()
        End Sub

        Private Sub ctl_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.TextChanged
            mModificato = True
            btnApplica.Enabled = True
        End Sub

        Public Property Modificato() As Boolean Implements IChiusura.Modificato
            Get
                Return mModificato
            End Get
            Set(ByVal value As Boolean)
                mModificato = value
                btnApplica.Enabled = value
            End Set
        End Property

        ''' <summary>Names are unique among the listed variables.</summary>
        Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
            Get
                Dim nomi As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
                For Each v As Variable In mVariabili
                    If Not nomi.Add(v.Nome) Then Return False
                Next
                Return True
            End Get
        End Property

        ''' <summary>Writes the list and the edited descriptions/units into the project.</summary>
        Public Sub Salva() Implements IChiusura.Salva
            grd.EndEdit()
            ' The rows left in the table (deleted ones aside) keep their own variables.
            Dim restano As New List(Of Variable)
            For Each r As DataRow In mTabella.Select()
                Dim v As Variable = DirectCast(r("Variabile"), Variable)
                v.Descrizione = testo(r, "Descrizione")
                v.UdM = testo(r, "UdM")
                restano.Add(v)
            Next
            mVariabili = restano
            mTWS.Variables.Clear()
            mTWS.Variables.AddRange(mVariabili)
            mTWS.Modificato = True
            Modificato = False
        End Sub
    End Class

End Namespace
