Partial Public Class frmSceltaVariabile

    ''' <summary>
    ''' Costruttore della maschera di scelta della variabile
    ''' </summary>
    ''' <param name="tws">Riferimento all'oggetto che contiene i moduli da cui caricare le variabili</param>
    ''' <param name="isVar">True se scegliere tra le variabili, False impipoffa sul dove ti schianti io comunque ti seguo</param>
    ''' <param name="isVarBit">True se scegliere tra le variabili Bit, False impipoffa sul dove ti schianti io comunque ti seguo</param>
    Public Sub New(ByVal tws As Moduli.TWS, ByVal isVar As Boolean, ByVal isVarBit As Boolean)
        InitializeComponent()

        mTWS = tws
        mIsVar = isVar
        mIsVarBit = isVarBit
    End Sub

#Region " Variabili Locali "
    ''' <summary>
    ''' Riferimento all'oggetto che contiene i moduli da cui caricare le variabili
    ''' </summary>
    Private mTWS As Moduli.TWS

    ''' <summary>
    ''' True se scegliere tra le variabili, False impipoffa sul dove ti schianti io comunque ti seguo
    ''' </summary>
    Private mIsVar As Boolean

    ''' <summary>
    ''' True se scegliere tra le variabili Bit, False impipoffa sul dove ti schianti io comunque ti seguo
    ''' </summary>
    Private mIsVarBit As Boolean
#End Region

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET

        With grd
            .Columns("Nome").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Nome
            .Columns("Descrizione").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Descrizione
            .Columns("TipoDato").Caption = TestiNs.TestiLoc.IntestazioniTabelle.TipoDato
            .Columns("UdM").Caption = TestiNs.TestiLoc.IntestazioniTabelle.UdM
        End With

        Dim m As Moduli.Modulo
        For Each m In mTws.Moduli
            ' Items follow the order of mTws.Moduli, so SelectedIndex is used directly as a module
            ' index elsewhere. Address 5 shows as " 5 - " followed by the type name.
            lbModuli.Items.Add(m.Indirizzo.ToString.PadLeft(2) + " - " + m.NomeTipo)
        Next

        If lbModuli.Items.Count > 0 Then
            ' Selecting the first module raises SelectedIndexChanged, which fills the grid.
            lbModuli.SelectedIndex = 0
        End If

        Width -= 1 : Height += 1
    End Sub

    ''' <summary>
    ''' Evento di cambiamento
    ''' </summary>
    Private Sub lbModuli_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbModuli.SelectedIndexChanged
        DsVar.Clear()

        If lbModuli.SelectedItems.Count > 0 Then
            ' When both flags are set, variables are listed before bits.
            If mIsVar Then
                Dim vars As Variabili.Variables = mTws.Moduli(lbModuli.SelectedIndex).Variables
                Dim v As Variabili.Variable
                For Each v In vars
                    With v
                        If Not .Nome = String.Empty AndAlso .IsPlcINI Then
                            DsVar.SceltaVar.AddSceltaVarRow(False, .Indirizzo, .ID, .TipoDato.ToString, .Nome, .Descrizione, .UdM, .Index)
                        End If
                    End With
                Next
            End If

            If mIsVarBit Then
                Dim bits As Variabili.VariablesBit = mTws.Moduli(lbModuli.SelectedIndex).Bits

                If Not bits Is Nothing Then
                    Dim i As Integer
                    For i = 0 To bits.Count - 1
                        Dim vb As Variabili.VariableBit = bits(i)

                        With vb
                            If Not .Nome = String.Empty AndAlso .Enabled Then
                                ' Index holds the position i in Bits, which the Bit property uses
                                ' to look the bit up again.
                                DsVar.SceltaVar.AddSceltaVarRow(True, .Indirizzo, .ID, "Boolean", .Nome, .Descrizione, "", i)
                            End If
                        End With
                    Next
                End If
            End If
        End If

        ' OK stays disabled until a grid row is selected.
        btnOK.Enabled = grd.SelectedRows.Count > 0
    End Sub

    ''' <summary>
    ''' Click sulla variabile che la seleziona
    ''' </summary>
    Private Sub selezioneVariabile(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click, grd.DoubleClick
        If grd.SelectedRows.Count > 0 Then
            DialogResult = DialogResult.OK
        End If
    End Sub

#Region " Proprietà di lettura "
    ''' <summary>
    ''' Ritorna l'indice del modulo. Il controllo dovrebbe essere fatto
    ''' prima senza uscire dalla form.
    ''' </summary>
    Public ReadOnly Property IndiceModulo() As Integer
        Get
            ' Returns -1 when no grid row is chosen, even if a module is selected.
            If grd.SelectedRows.Count > 0 Then
                Return lbModuli.SelectedIndex
            End If

            Return -1
        End Get
    End Property

    ''' <summary>
    ''' Proprietà che indica l'indice della variabile scelta
    ''' </summary>
    Public ReadOnly Property IndiceVariabile() As Integer
        Get
            If grd.SelectedRows.Count > 0 Then
                ' The grid row number is used as the SceltaVar row index, which holds only while
                ' the grid shows the rows in table order.
                Dim r As DsVariabili.SceltaVarRow = DsVar.SceltaVar(grd.SelectedRows(0))

                Return r.Index
            End If

            Return -1
        End Get
    End Property

    Public ReadOnly Property Bit() As Integer
        Get
            If grd.SelectedRows.Count > 0 Then
                Dim r As DsVariabili.SceltaVarRow = DsVar.SceltaVar(grd.SelectedRows(0))

                If r.IsPlcIni Then
                    ' This assumes the row came from the Bits list of the selected module, with
                    ' Index as its position there.
                    Return mTWS.Moduli.Item(lbModuli.SelectedIndex).Bits.Item(r.Index).Bit
                End If
            End If

            Return -1
        End Get
    End Property

    Public ReadOnly Property NomeVariabile() As String
        Get
            If grd.SelectedRows.Count > 0 Then
                Dim r As DsVariabili.SceltaVarRow = DsVar.SceltaVar(grd.SelectedRows(0))

                Return r.Nome
            End If

            Return String.Empty
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Selection is handled here: a click replaces it with the clicked row, and a click outside any
    ''' cell clears it and disables OK.
    ''' </summary>
    Private Sub grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grd.MouseUp
        Dim c, r As Integer
        With grd
            .SelectedRows.Clear()
            If .CellContaining(e.X, e.Y, r, c) Then
                .SelectedRows.Add(r)
            End If

            btnOK.Enabled = .SelectedRows.Count > 0
        End With

    End Sub

    Private Sub grd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grd.KeyUp
        With grd
            .SelectedRows.Clear()
            ' This keeps the selection on the current row after keyboard moves. Row is below zero
            ' when there is no current row.
            If .Row >= 0 Then
                .SelectedRows.Add(.Row)
            End If

            btnOK.Enabled = .SelectedRows.Count > 0
        End With
    End Sub
End Class
