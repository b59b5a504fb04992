' Lets the user pick one variable from a grid after first choosing a source in the list box. The
' sources are the PLC variables, then optionally the calculated variables, then optionally the
' RTU1 module, then each module in order. Choosing a source clears the SceltaVar table and refills
' it with IsOK variables, filtered into boolean and non-boolean by the constructor flags. The
' mouse and key handlers keep at most one grid row selected and enable OK only when one is. OK or
' a double-click closes with DialogResult.OK, after which the caller reads VariabileSelezionata.
Imports ZNET.TestiNs
Imports ZNET.Variabili
Imports ZNET.Moduli
Imports C1.Win.C1TrueDBGrid
Imports System.Windows.Forms

Namespace Finestre
Public Class frmSceltaVar
    Dim mTWS As TWS
    Dim mBool As Boolean
    Dim mAna As Boolean
    Dim mCalcolate As Boolean

    Sub New(tws As TWS, ana As Boolean, bool As Boolean, calcolate As Boolean)
        InitializeComponent()
        Me.mTWS = tws
        Me.mBool = bool
        Me.mAna = ana
        ' Calculated variables are offered only when requested and the options enable telecontrol.
        ' The list box order in frm_Load and the index arithmetic in lbModuli_SelectedIndexChanged
        ' both depend on this flag.
        mCalcolate = calcolate AndAlso tws.Opzioni.IsTelecontrollo
    End Sub

    Private Sub setColumnsCaptionName()
        With Me.grd
            .Columns("Nome").Caption = TestiLoc.IntestazioniTabelle.Nome
            .Columns("Descrizione").Caption = TestiLoc.IntestazioniTabelle.Descrizione
            .Columns("UdM").Caption = TestiLoc.IntestazioniTabelle.UdM
            .Columns("TipoDato").Caption = TestiLoc.IntestazioniTabelle.TipoDato
        End With
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
        setColumnsCaptionName()
        'scelta moduli
        Me.lbModuli.Items.Add(TestiLoc.frmMain.VariabiliPLC)
        ' The order of these entries must match the index arithmetic in
        ' lbModuli_SelectedIndexChanged.
        If mCalcolate Then
            Me.lbModuli.Items.Add(TestiLoc.frmMain.VariabiliCalcolate)
        End If
        If Me.mTWS.IsRTU1 Then Me.lbModuli.Items.Add(mTWS.ModuloRTU1.NomeTipo)
        For Each moduloCorrente As Modulo In mTWS.Moduli
            Me.lbModuli.Items.Add(moduloCorrente.Indirizzo.ToString.PadLeft(2) & " - " & moduloCorrente.NomeTipo)
        Next
        Me.lbModuli.SelectedIndex = 0

        Me.Width -= 1
        Me.Height += 1
    End Sub

    Private Sub lbModuli_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbModuli.SelectedIndexChanged
        Me.mDsVar.Clear()

        Dim varLista As Variables = Nothing
        Dim varListaBit As VariablesBit = Nothing

        If Me.lbModuli.SelectedItems.Count > 0 Then
            If Me.lbModuli.SelectedIndex = 0 Then 'Variabili PLC
                varLista = mTWS.Variables
                varListaBit = Nothing
            Else
                ' i counts the fixed entries before RTU1, and k adds the RTU1 entry, so module n
                ' sits at list index n+i+k. Example with calculated variables and RTU1: PLC is 0,
                ' calculated is 1, RTU1 is 2, and the first module is 3, so 3-2-1 gives module 0.
                Dim i As Integer = 1

                Dim k As Integer = 0
                If mCalcolate Then
                    i += 1
                    If Me.lbModuli.SelectedIndex = 1 Then
                        For Each var As Variable In mTWS.Telecontrollo.VariabiliCalcolate
                            ' Calculated variables are listed only for non-boolean requests. They
                            ' are always marked enabled and get position 0, and the boolean flag
                            ' plays no role here.
                            If var.IsOK AndAlso mAna Then Me.mDsVar.SceltaVar.AddSceltaVarRow(True, var.Indirizzo, var.ID, var.TipoDato.ToString, var.Nome, var.Descrizione, var.UdM, 0)
                        Next
                        Me.btnOK.Enabled = Me.grd.SelectedRows.Count > 0
                        ' Leaving here skips the generic fill below, which needs varLista.
                        Exit Sub
                    End If
                End If

                If mTWS.IsRTU1 Then
                    k += 1
                End If

                If mTWS.IsRTU1 AndAlso Me.lbModuli.SelectedIndex = i Then
                    varLista = mTWS.ModuloRTU1.Variables
                    varListaBit = mTWS.ModuloRTU1.Bits
                Else
                    varLista = mTWS.Moduli(Me.lbModuli.SelectedIndex - i - k).Variables
                    varListaBit = mTWS.Moduli(Me.lbModuli.SelectedIndex - i - k).Bits
                End If
            End If

            For Each var As Variable In varLista
                If var.IsOK Then
                    ' A variable passes at most one of these two tests, so it is added once. The
                    ' last value is its position within its own list.
                    If Me.mBool AndAlso var.TipoDato = TipiDatoVar.Bool Then Me.mDsVar.SceltaVar.AddSceltaVarRow(var.Enabled, var.Indirizzo, var.ID, var.TipoDato.ToString, var.Nome, var.Descrizione, var.UdM, varLista.IndexOf(var))
                    If Me.mAna AndAlso var.TipoDato <> TipiDatoVar.Bool Then Me.mDsVar.SceltaVar.AddSceltaVarRow(var.Enabled, var.Indirizzo, var.ID, var.TipoDato.ToString, var.Nome, var.Descrizione, var.UdM, varLista.IndexOf(var))
                End If
            Next


            ' Bit lists are set only for RTU1 and the modules. Bits are shown as Boolean with no
            ' unit.
            If Me.mBool AndAlso varListaBit IsNot Nothing Then
                For Each var As VariableBit In varListaBit
                    If var.IsOK Then
                        Me.mDsVar.SceltaVar.AddSceltaVarRow(True, var.Indirizzo, var.ID, "Boolean", var.Nome, var.Descrizione, String.Empty, varListaBit.IndexOf(var))

                    End If

                Next
            End If

        End If

        Me.btnOK.Enabled = Me.grd.SelectedRows.Count > 0

    End Sub

    Private Sub selezioneVariabile(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grd.DoubleClick, btnOK.Click
        ' A double-click with no selected row leaves the dialog open.
        If Me.grd.SelectedRows.Count > 0 Then
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Public ReadOnly Property VariabileSelezionata() As String
        Get
            If Me.grd.SelectedRows.Count > 0 Then
                ' Reads the first column at the grid's current row, which the mouse and key
                ' handlers keep in step with the single selected row.
                Return Me.grd.Columns(0).Text
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Private Sub grd_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grd.MouseUp
        With Me.grd
            .SelectedRows.Clear()
            Dim col As Integer
            Dim row As Integer
            ' A click outside any cell leaves no row selected, which disables OK.
            If .CellContaining(e.X, e.Y, row, col) Then
                .SelectedRows.Add(row)
            End If

            Me.btnOK.Enabled = .SelectedRows.Count > 0
        End With
    End Sub

    Private Sub grd_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grd.KeyUp
        With Me.grd
            .SelectedRows.Clear()
            ' A negative Row means there is no current row, so nothing is selected.
            If .Row >= 0 Then
                .SelectedRows.Add(.Row)
            End If
            Me.btnOK.Enabled = .SelectedRows.Count > 0
        End With
    End Sub
End Class
End Namespace
