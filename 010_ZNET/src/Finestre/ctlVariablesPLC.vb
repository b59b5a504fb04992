Imports ZNET.Variabili
Imports ZNET.TestiNs

Namespace Finestre
    ''' <summary>
    ''' Panel of the PLC variables of the project (TWS.Variables), opened from the "Variabili PLC"
    ''' node of tvVariabili: one row a variable; name, description, unit and retain are edited in
    ''' the grid and written back to the variables by Applica or Salva.
    ''' </summary>
    Public Class ctlVariablesPLC
        Inherits System.Windows.Forms.UserControl
        Implements IChiusura

#Region "Campi"
        Private mTWS As TWS
        Private mModificato As Boolean
        Private mCaricamento As Boolean
        Private mTabella As New DataTable("VariabiliPLC")
        Private WithEvents grd As New DataGridView
        Private WithEvents btnApplica As New Button
#End Region

#Region "Costruttori"
        Public Sub New(ByVal PlcTWS As TWS)
            mTWS = PlcTWS

            mTabella.Columns.Add("Nome", GetType(String))
            mTabella.Columns.Add("Descrizione", GetType(String))
            mTabella.Columns.Add("TipoDato", GetType(String))
            mTabella.Columns.Add("UdM", GetType(String))
            mTabella.Columns.Add("Retain", GetType(Boolean))

            grd.Dock = DockStyle.Fill
            grd.AllowUserToAddRows = False
            grd.AllowUserToDeleteRows = False
            grd.DataSource = mTabella
            btnApplica.Dock = DockStyle.Bottom
            btnApplica.Enabled = False
            Controls.Add(grd)
            Controls.Add(btnApplica)
            carica()
        End Sub
#End Region

#Region "Membri"
        ''' <summary>
        ''' Rows follow TWS.Variables one to one, in list order.
        ''' </summary>
        Private Sub carica()
            mCaricamento = True
            mTabella.Rows.Clear()
            For Each v As Variable In mTWS.Variables
                mTabella.Rows.Add(v.Nome, v.Descrizione, v.TipoDato.ToString, v.UdM, v.Retain)
            Next
            mTabella.AcceptChanges()
            mCaricamento = False
            Modificato = False
        End Sub

        Private Sub applica()
            grd.EndEdit()
            Dim i As Integer = 0
            For Each v As Variable In mTWS.Variables
                Dim r As DataRow = mTabella.Rows(i)
                v.Nome = CStr(r("Nome"))
                v.Descrizione = If(IsDBNull(r("Descrizione")), String.Empty, CStr(r("Descrizione")))
                v.UdM = If(IsDBNull(r("UdM")), String.Empty, CStr(r("UdM")))
                v.Retain = Not IsDBNull(r("Retain")) AndAlso CBool(r("Retain"))
                i += 1
            Next
            mTabella.AcceptChanges()
            mTWS.Modificato = True
            Modificato = False
        End Sub
#End Region

#Region "Eventi"
        Private Sub ctl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            btnApplica.Text = "Applica"
            grd.Columns("TipoDato").ReadOnly = True
            grd.Columns("Nome").HeaderText = TestiLoc.IntestazioniTabelle.Nome
            grd.Columns("Descrizione").HeaderText = TestiLoc.IntestazioniTabelle.Descrizione
            grd.Columns("TipoDato").HeaderText = TestiLoc.IntestazioniTabelle.TipoDato
            grd.Columns("UdM").HeaderText = TestiLoc.IntestazioniTabelle.UdM
            grd.Columns("Retain").HeaderText = TestiLoc.IntestazioniTabelle.Retain
        End Sub

        Private Sub grd_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grd.CellValueChanged
            If Not mCaricamento Then Modificato = True
        End Sub

        Private Sub btnApplica_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnApplica.Click
            If DatiOK Then applica()
        End Sub
#End Region

#Region "IChiusura"
        ''' <summary>
        ''' Every variable keeps a name.
        ''' </summary>
        Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
            Get
                For Each r As DataRow In mTabella.Rows
                    If IsDBNull(r("Nome")) OrElse CStr(r("Nome")).Trim.Length = 0 Then Return False
                Next
                Return True
            End Get
        End Property

        Public Property Modificato() As Boolean Implements IChiusura.Modificato
            Get
                Return mModificato
            End Get
            Set(ByVal value As Boolean)
                mModificato = value
                btnApplica.Enabled = value
            End Set
        End Property

        Public Sub Salva() Implements IChiusura.Salva
            applica()
        End Sub
#End Region

    End Class
End Namespace
