Imports ZNET.Moduli

Namespace Finestre
''' <summary>
''' What the DataRecorder channel editor (frmEditCanale) reads of the choice: the module the variable
''' belongs to, the chosen rows and, for a bit, its bit number.
''' </summary>
Partial Public Class frmSceltaVar

    ''' <summary>
    ''' The chosen source as the channel's module number: -1 the PLC variables, -2 the RTU1 module,
    ''' otherwise the index in the TWS's Moduli (the calculated variables are never offered here).
    ''' </summary>
    Public ReadOnly Property IndiceModulo() As Integer
        Get
            If Me.lbModuli.SelectedIndex = 0 Then Return -1
            If mTWS.IsRTU1 AndAlso Me.lbModuli.SelectedIndex = 1 Then Return -2
            Return Me.lbModuli.SelectedIndex - If(mTWS.IsRTU1, 2, 1)
        End Get
    End Property

    ''' <summary>
    ''' The selected grid rows; each row's Index is the position of its variable (or bit) in the list
    ''' it was taken from.
    ''' </summary>
    Public ReadOnly Property RigheSelezionate() As List(Of DS.DsVariabili.SceltaVarRow)
        Get
            Dim righe As New List(Of DS.DsVariabili.SceltaVarRow)
            For Each i As Integer In Me.grd.SelectedRows
                righe.Add(CType(Me.mDsVar.SceltaVar.DefaultView(i).Row, DS.DsVariabili.SceltaVarRow))
            Next
            Return righe
        End Get
    End Property

    ''' <summary>
    ''' The bit number of the i-th selected row, or -1 when that row is a whole variable.
    ''' </summary>
    Default Public ReadOnly Property Bit(ByVal i As Integer) As Integer
        Get
            Dim riga As DS.DsVariabili.SceltaVarRow = RigheSelezionate(i)
            If riga.TipoDato <> "Boolean" Then Return -1
            Dim m As Modulo = If(IndiceModulo = -2, mTWS.ModuloRTU1, mTWS.Moduli(IndiceModulo))
            Return m.Bits(riga.Index).Bit
        End Get
    End Property

End Class
End Namespace
