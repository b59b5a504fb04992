' A user control that shows the project's unit-of-measure table in a grid and allows editing of
' names and descriptions only while the project is not recording. Init binds the grid and captures
' the project, then the project's StateChanged event re-evaluates editability. Table edits and
' deletions raise TextChanged so a container can react.
Imports Landador.Utility
Imports Landador.Controlli
Imports Landador
Imports ZNET.DataRec
Imports Landador.Grid
Imports System.Math
Imports ZNET.Costanti
Imports ZNET.Global
Imports ZNET.Risorse

Namespace ZNET
Public Class ctlUdm
    Friend WithEvents mDataRecDS As DataRecDS

    Private mTables As DataRecDS
    Private WithEvents mPrj As Project
    Private WithEvents mUdMDataTable As DataRecDS.UdMDataTable

    'Nomi delle Colonne della griglia delle unità di misura
    Private Enum columnName
        Selector
        IDUdm
        Name
        Description
    End Enum

    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

    End Sub

    Public Sub Init(ByVal tables As DataRecDS)
        ' Binding happens only on the first call, and later calls just refresh editability.
        If mTables Is Nothing Then
            mPrj = Progetto
            mTables = tables
            With grd
                .SetDataBinding(mTables, "UdM", True)
                mUdMDataTable = mTables.UdM
                If .Rows.Count > 1 Then .Select(1, 1)
            End With
        End If
        enableButtons()
    End Sub

    Private Sub enableButtons()
        ' Init may run before the handle exists, and the columns then keep their current editing
        ' state.
        If Not Me.IsHandleCreated Then Return
        Dim enabled As Boolean = (mPrj IsNot Nothing) AndAlso (Not mPrj.Recording)
        grd.Cols(columnName.Name).AllowEditing = enabled
        grd.Cols(columnName.Description).AllowEditing = enabled
    End Sub

    Private Sub mPrj_StateChanged(sender As Object, e As StateChangedEventArgs) Handles mPrj.StateChanged
        enableButtons()
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        ' Clearing a WithEvents field also detaches the StateChanged handler.
        mPrj = Nothing
        Me.Dispose()
    End Sub

    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim vBlend As BlendFill = bp.Style.Blend
        vBlend.Style = BlendStyle.Diagonal
        vBlend.StartColor = GradientColor2
        vBlend.FinishColor = GradientColor1
        grd.Styles("Fixed").BackColor = GradientColor1
        setHeaderText()
    End Sub

    Private Sub setHeaderText()
        With Me.grd
            .Cols(columnName.Name).Caption = Testi.Name
            .Cols(columnName.Description).Caption = Landador.Testi.TestiComuni.Descrizione

        End With
    End Sub

    Private Sub mUdMDataTable_RowChanged(sender As Object, e As DataRowChangeEventArgs) Handles mUdMDataTable.RowChanged, mUdMDataTable.RowDeleted
        Me.OnTextChanged(EventArgs.Empty)
    End Sub
End Class
End Namespace
