' Lets the user pick one variable or bit from the modules of a TWS. On load, the list gets one
' entry per module in the order of mTWS.Moduli, and the first entry is selected. Each selection
' change refills the DsVar grid with that module's named, enabled variables and/or bits, as the
' constructor flags allow. The mouse and key handlers keep at most one grid row selected and
' enable OK only while one is. After OK, the caller reads the read-only properties, which return
' -1 or an empty string when no row is selected.
Namespace Finestre
Public Class frmSceltaVariabile

    Private mTWS As TWS
    Private mIsVar As Boolean
    Private mIsVarBit As Boolean

    Public Sub New(ByVal tws As TWS, ByVal isVar As Boolean, ByVal isVarBit As Boolean)

        InitializeComponent()

        mTWS = tws
        mIsVar = isVar
        mIsVarBit = isVarBit

    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Me.Icon = Res.CommonRes.IconZNET

        With grd

            .Columns("Nome").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Nome
            .Columns("Descrizione").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Descrizione
            .Columns("TipoDato").Caption = TestiNs.TestiLoc.IntestazioniTabelle.TipoDato
            .Columns("UdM").Caption = TestiNs.TestiLoc.IntestazioniTabelle.UdM

        End With

        For Each m As Moduli.Modulo In mTWS.Moduli
            ' For example, address 3 gives " 3 - " followed by the type name. Each list position
            ' matches the module's position in Moduli, which the later lookups by SelectedIndex
            ' rely on.
            lbModuli.Items.Add(m.Indirizzo.ToString.PadLeft(2) & " - " & m.NomeTipo)
        Next
        If lbModuli.Items.Count > 0 Then
            lbModuli.SelectedIndex = 0
        End If

        ' Setting Width and Height raises the form's resize handling after the list and grid are
        ' filled; the net change is one pixel each way.
        Me.Width -= 1
        Me.Height += 1

    End Sub

    Private Sub lbModuli_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lbModuli.SelectedIndexChanged

        DsVar.Clear()

        If lbModuli.SelectedItems.Count > 0 Then
            If mIsVar Then
                For Each v As Variabili.Variable In mTWS.Moduli(lbModuli.SelectedIndex).Variables
                    If v.Nome <> String.Empty AndAlso v.Enabled Then
                        ' The first argument marks the row as a bit. For a variable, the stored
                        ' Index comes from the variable itself.
                        DsVar.SceltaVar.AddSceltaVarRow(False, v.Indirizzo, v.ID, v.TipoDato.ToString, v.Nome, v.Descrizione, v.UdM, v.Index)
                    End If
                Next
            End If

            If mIsVarBit Then
                Dim colBit As Variabili.VariablesBit = mTWS.Moduli(lbModuli.SelectedIndex).Bits
                If Not colBit Is Nothing Then
                    For i As Integer = 0 To colBit.Count - 1
                        With colBit(i)
                            If .Nome <> String.Empty AndAlso .Enabled Then
                                ' For a bit, the stored Index is its position i in Bits, which the
                                ' Bit property uses to find the entry again.
                                DsVar.SceltaVar.AddSceltaVarRow(True, .Indirizzo, .ID, "Boolean", .Nome, .Descrizione, "", i)
                            End If
                        End With
                    Next
                End If
            End If
        End If
        ' Refilling the grid can leave no row selected, so OK stays disabled until a row is
        ' picked.
        btnOK.Enabled = grd.SelectedRows.Count > 0
    End Sub

    Private Sub selezioneVariabile(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click, grd.DoubleClick
        If grd.SelectedRows.Count > 0 Then
            DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Public ReadOnly Property IndiceModulo() As Integer
        Get
            If grd.SelectedRows.Count > 0 Then
                Return lbModuli.SelectedIndex
            End If
            Return -1
        End Get
    End Property

    Public ReadOnly Property IndiceVariabile() As Integer
        Get
            If grd.SelectedRows.Count > 0 Then
                Return DsVar.SceltaVar(grd.SelectedRows(0)).Index
            End If
            Return -1
        End Get
    End Property

    Public ReadOnly Property Bit() As Integer
        Get
            If grd.SelectedRows.Count > 0 Then
                With DsVar.SceltaVar(grd.SelectedRows(0))
                    If .Enabled Then
                        ' The row's Index is used as a position in Bits, and only when the row's
                        ' Enabled field is set; otherwise the property falls through to -1.
                        Return mTWS.Moduli(lbModuli.SelectedIndex).Bits(.Index).Bit
                    End If
                End With
            End If
            Return -1
        End Get
    End Property

    Public ReadOnly Property NomeVariabile() As String
        Get
            If grd.SelectedRows.Count > 0 Then
                Return DsVar.SceltaVar(grd.SelectedRows(0)).Nome
            End If
            Return String.Empty
        End Get
    End Property

    Private Sub grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grd.MouseUp
        Dim col As Integer
        Dim row As Integer
        With grd
            .SelectedRows.Clear()
            ' Clicking outside any cell leaves no row selected, which disables OK.
            If .CellContaining(e.X, e.Y, row, col) Then
                .SelectedRows.Add(row)
            End If
            btnOK.Enabled = .SelectedRows.Count > 0
        End With
    End Sub

    Private Sub grd_KeyUp(ByVal sender As Object, ByVal e As Windows.Forms.KeyEventArgs) Handles grd.KeyUp
        With grd
            .SelectedRows.Clear()
            If .Row >= 0 Then
                .SelectedRows.Add(.Row)
            End If
            btnOK.Enabled = .SelectedRows.Count > 0
        End With
    End Sub

End Class
End Namespace
