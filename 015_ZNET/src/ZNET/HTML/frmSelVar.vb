' Shows a dialog that lets the user pick one variable from the module list held in
' modMain.mVarZNET. On load, the module list box gets each module type that has at least one
' variable, with no duplicates. Choosing a module refills the grid's data table with that module's
' variables, filtered by the applet kind passed to the constructor. A mouse-up on a cell selects
' just that row and enables OK. OK or a double-click copies the row into a new Variabile and
' closes with DialogResult.OK.
Namespace ZNET.HTML
Public Class frmSelVar

#Region "Dichiarazioni"
    ''' <summary>
    ''' Stays Nothing until a row is confirmed, so callers read it only after an OK result.
    ''' </summary>
    Private mVariabile As Variabile
    ''' <summary>
    ''' Applet kind fixed at construction; it decides which variables riempiTabella admits.
    ''' </summary>
    Private mTipo As tipoApplet
#End Region

#Region "Costruttori"
    Public Sub New(ByVal tipo As tipoApplet)
        InitializeComponent()
        mTipo = tipo
    End Sub
#End Region

#Region "Proprietà"
    Public ReadOnly Property Variabile() As Variabile
        Get
            Return mVariabile
        End Get
    End Property
#End Region

#Region "metodi privati"
    Private Sub riempiTabella()
        Dim moduloAttivo As Modulo
        Dim varAttiva As VariabileZNET
        Dim sTempType As String = String.Empty
        ' Cleared first so switching modules never mixes in rows from the previously chosen one.
        DatiVariabili.tDati.Clear()
        If Not DesignMode Then
            For Each moduloAttivo In modMain.mVarZNET.Moduli()
                ' Matches on the module type text, so several modules sharing a type all
                ' contribute rows.
                If moduloAttivo.Tipo = lbModuli.SelectedItem.ToString Then
                    For Each varAttiva In moduloAttivo.Variabili
                        ' Verifichiamo se è Invertito
                        sTempType = varAttiva.VarType
                        ' Only the displayed type changes: FLOAT becomes INV_FLOAT and LONG
                        ' becomes INV_LONG, while the filters below still test the original
                        ' VarType.
                        If moduloAttivo.Inverted Then
                            Select Case sTempType
                                Case "FLOAT" : sTempType = "INV_FLOAT"
                                Case "LONG" : sTempType = "INV_LONG"
                            End Select
                        End If
                        Select Case mTipo
                            ' Trend panels take trend variables that are not bits.
                            Case tipoApplet.TrendPanel
                                If varAttiva.IsTrend _
                                    AndAlso varAttiva.VarType <> "BIT" Then
                                    DatiVariabili.tDati.AddtDatiRow( _
                                        varAttiva.VarName, varAttiva.VarAddress, varAttiva.Descrizione, _
                                        sTempType, varAttiva.Bit)
                                End If
                            ' Leds and label panels take only BIT variables, whether trend or not.
                            Case tipoApplet.Led, tipoApplet.LabelPanel
                                If varAttiva.VarType = "BIT" Then
                                    DatiVariabili.tDati.AddtDatiRow( _
                                        varAttiva.VarName, varAttiva.VarAddress, varAttiva.Descrizione, _
                                        sTempType, varAttiva.Bit)
                                End If
                            ' Toggle buttons accept every variable with no filter.
                            Case tipoApplet.ButtonToggle
                                DatiVariabili.tDati.AddtDatiRow( _
                                        varAttiva.VarName, varAttiva.VarAddress, varAttiva.Descrizione, _
                                        sTempType, varAttiva.Bit)
                            ' Any other applet takes non-trend, non-bit variables, for example a
                            ' FLOAT that is not marked as trend.
                            Case Else
                                If Not varAttiva.IsTrend _
                                    AndAlso varAttiva.VarType <> "BIT" Then
                                    DatiVariabili.tDati.AddtDatiRow( _
                                        varAttiva.VarName, varAttiva.VarAddress, varAttiva.Descrizione, _
                                        sTempType, varAttiva.Bit)
                                End If
                        End Select
                    Next
                End If
            Next
        End If
    End Sub
#End Region

#Region "gestione eventi dei controlli"
    Private Sub lbModuli_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbModuli.SelectedIndexChanged
        If lbModuli.SelectedIndex <> -1 Then
            riempiTabella()
        End If
    End Sub
    Private Sub grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grd.MouseUp
        Dim gr As C1.Win.C1TrueDBGrid.C1TrueDBGrid = DirectCast(sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid)
        Dim r As Integer, c As Integer
        ' Selection is cleared before the hit test, so a click outside any cell leaves no row
        ' selected and OK disabled.
        gr.SelectedRows.Clear()
        If gr.CellContaining(e.X, e.Y, r, c) Then
            gr.SelectedRows.Add(r)
        End If
        btnOK.Enabled = (gr.SelectedRows.Count > 0)
    End Sub
    Private Sub selezioneVariabile(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click, grd.DoubleClick
        ' Columns(n).Text reads the current row in table order: name, address, description, type,
        ' bit. The address goes into VarLabel, and the type may carry the INV_ prefix;
        ' Integer.Parse raises an exception on non-numeric bit text.
        If grd.SelectedRows.Count > 0 Then
            mVariabile = New Variabile()
            mVariabile.VarName = grd.Columns(0).Text
            mVariabile.VarLabel = grd.Columns(1).Text
            mVariabile.Descrizione = grd.Columns(2).Text
            mVariabile.Tipo = grd.Columns(3).Text
            mVariabile.Bit = Integer.Parse(grd.Columns(4).Text)
            Me.DialogResult = DialogResult.OK
        End If
    End Sub
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim moduloAttivo As Modulo
        Dim varAttiva As VariabileZNET
        With grd
            .Columns("VarName").Caption = My.Resources.IntestazioniTabelle.Nome
            .Columns("VarAddress").Caption = My.Resources.IntestazioniTabelle.Indirizzo
            .Columns("Descrizione").Caption = My.Resources.IntestazioniTabelle.Descrizione
            .Columns("VarType").Caption = My.Resources.IntestazioniTabelle.Type
        End With
        ' Carichiamo la lista dei moduli
        For Each moduloAttivo In modMain.mVarZNET.Moduli()
            For Each varAttiva In moduloAttivo.Variabili
                ' Modules with no variables never enter the inner loop, so they are never listed;
                ' Contains keeps each type once.
                If Not lbModuli.Items.Contains(moduloAttivo.Tipo) Then
                    lbModuli.Items.Add(moduloAttivo.Tipo)
                End If
            Next
        Next
    End Sub

    Private Sub frmSelVar_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps the module list as tall as the grid whenever the form is resized.
        lbModuli.Height = grd.Height
    End Sub

#End Region

End Class

End Namespace
