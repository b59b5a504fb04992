' A modal picker for one variable or one single bit from a module of the TWS passed to the
' constructor. On load the module list is filled, and its first entry is selected. Each module
' selection refills the DsVar table behind the grid. Mouse and keyboard handlers keep at most one
' grid row selected and enable OK only while one is. After the dialog closes, the caller reads the
' read-only properties, which return -1 or an empty string when no row is selected.
Option Strict On

Public Class frmSceltaVarDR
    ''' <summary>
    ''' The list position is used directly as an index into mTWS.Moduli, so list order must match
    ''' the collection order.
    ''' </summary>
    Dim mTWS As TWS
    Sub New(ByVal tws As TWS)
        MyBase.New()
        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        mTWS = tws
    End Sub
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET

        With grd
            .Columns("Nome").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Nome
            .Columns("Descrizione").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Descrizione
            .Columns("TipoDato").Caption = TestiNs.TestiLoc.IntestazioniTabelle.TipoDato
        End With

        Dim modulo As ZNET.Moduli.Modulo
        For Each modulo In mTWS.Moduli
            ' Each address is padded to width 2, so module 3 of type X appears as " 3 - X". The
            ' text is never parsed back; only SelectedIndex is used.
            lbModuli.Items.Add(modulo.Indirizzo.ToString.PadLeft(2) & " - " & modulo.NomeTipo)
        Next
        If lbModuli.Items.Count > 0 Then
            ' Setting the index raises SelectedIndexChanged, which fills the grid straight away.
            lbModuli.SelectedIndex = 0
        End If
        Me.Width -= 1
        Me.Height += 1
    End Sub
    Private Sub lbModuli_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbModuli.SelectedIndexChanged
        Dim variabile As ZNET.Variabili.Variable
        ' Clearing first means a module with no qualifying entries shows an empty grid.
        DsVar.Clear()
        If lbModuli.SelectedItems.Count > 0 Then

            Dim vars As ZNET.Variabili.Variables = _
               mTWS.Moduli.Item(lbModuli.SelectedIndex).Variables
            For Each variabile In vars
                With variabile
                    ' Only named variables flagged IsPlcINI are offered. The first field False
                    ' marks a word variable row, which keeps the variable's own Index.
                    If Not .Nome = String.Empty AndAlso .IsPlcINI Then
                        DsVar.SceltaVar.AddSceltaVarRow(False, variabile.Indirizzo, _
                                .ID, .TipoDato.ToString, .Nome, .Descrizione, .UdM, _
                                variabile.Index)
                    End If
                End With
            Next
            Dim bits As ZNET.Variabili.VariablesBit = mTWS.Moduli(lbModuli.SelectedIndex).Bits
            ' Bits may be Nothing, and then only word variables are listed.
            If Not bits Is Nothing Then
                For i As Integer = 0 To bits.Count - 1
                    With bits.Item(i)
                        If Not .Nome = String.Empty AndAlso .Enabled Then
                            ' Bit rows are marked True and store the position i within Bits, so
                            ' the Bit property can look up the bit number again.
                            DsVar.SceltaVar.AddSceltaVarRow(True, .Indirizzo, .ID, _
                                    "Boolean", .Nome, .Descrizione, "", i)
                        End If
                    End With
                Next
            End If
        End If
        btnOK.Enabled = grd.SelectedRows.Count > 0
    End Sub

    Private Sub selezioneVariabile(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click, grd.DoubleClick
        If grd.SelectedRows.Count > 0 Then
            ' Setting DialogResult on a modal form closes it. A double-click with no selected row
            ' leaves the dialog open.
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    ReadOnly Property IndiceModulo() As Integer
        Get
            If grd.SelectedRows.Count > 0 Then
                Return lbModuli.SelectedIndex
            Else
                Return -1
            End If
        End Get
    End Property

    ReadOnly Property IndiceVariabile() As Integer
        Get
            If grd.SelectedRows.Count > 0 Then
                ' Only the first selected row counts.
                Dim r As ZNET.DS.DsVariabili.SceltaVarRow = DsVar.SceltaVar(grd.SelectedRows(0))
                Return r.Index
            Else
                Return -1
            End If
        End Get
    End Property

    ReadOnly Property Bit() As Integer
        Get
            If grd.SelectedRows.Count > 0 Then
                Dim r As ZNET.DS.DsVariabili.SceltaVarRow = DsVar.SceltaVar(grd.SelectedRows(0))
                ' This flag is True only for bit rows, so a word variable returns -1.
                If r.Enabled Then
                    Return mTWS.Moduli(lbModuli.SelectedIndex).Bits(r.Index).Bit
                End If
            End If
            Return -1
        End Get
    End Property

    ReadOnly Property NomeVariabile() As String
        Get
            If grd.SelectedRows.Count > 0 Then
                Dim r As ZNET.DS.DsVariabili.SceltaVarRow = DsVar.SceltaVar(grd.SelectedRows(0))
                Return r.Nome
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Private Sub grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grd.MouseUp
        With grd
            Dim colIndex, rowIndex As Integer
            .SelectedRows.Clear()
            ' A click outside any cell leaves no row selected and disables OK.
            If .CellContaining(e.X, e.Y, rowIndex, colIndex) Then
                .SelectedRows.Add(rowIndex)
            End If
            btnOK.Enabled = .SelectedRows.Count > 0
        End With
    End Sub

    Private Sub grd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grd.KeyUp
        With grd
            .SelectedRows.Clear()
            ' Row follows keyboard navigation, and a negative value means there is no current row.
            If .Row >= 0 Then
                .SelectedRows.Add(.Row)
            End If
            btnOK.Enabled = .SelectedRows.Count > 0
        End With
    End Sub

End Class
