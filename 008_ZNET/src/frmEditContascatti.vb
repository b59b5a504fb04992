' Lets the user edit one ContascattiRow through six regex-checked text boxes (Ore, Min, Sec,
' Avviamenti, Reset, Input) and writes them back to that row. On load the row's values fill the
' boxes. Each edit re-runs validation, which sets an ErrorProvider message and toggles btnOK. Each
' field's button can fill its box from a frmSceltaVar picker built on the stored TWS. Only btnOK
' copies the boxes back into the row.
Option Explicit On
Option Strict On

Imports ZNET.Classi
Imports Landador.Utility
Imports Landador.Utility.StringUtil
Imports Landador.RegularExpressions
Imports Landador.Controlli.CommonDialogs

Public Class frmEditContascatti
    'ZNET.frmEditContascatti
    Private mTWS As TWS
    ''' <summary>
    ''' The caller's row itself; Save writes into it directly, so the caller sees changes without
    ''' any copy step.
    ''' </summary>
    Private mRow As DS.DsVariabili.ContascattiRow
    ''' <summary>
    ''' Shows the per-box error message that validazione sets or clears.
    ''' </summary>
    Private EP As New ErrorProvider(Me)

    ''' <summary>
    ''' Only stores the row and TWS; the boxes are filled later, when Load runs Init.
    ''' </summary>
    Public Sub New(ByVal row As DS.DsVariabili.ContascattiRow, ByVal plc As TWS)

        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        mRow = row
        mTWS = plc

    End Sub
#Region " Private methods "


#End Region

#Region " Event handler "

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
        Init()

    End Sub

    ''' <summary>
    ''' Assigning each Text raises TextChanged, so validazione marks invalid stored values before
    ''' the final OK check.
    ''' </summary>
    Private Sub Init()
        With mRow
            Me.txtOre.Text = .Ore
            Me.txtMin.Text = .Min
            Me.txtSec.Text = .Sec
            Me.txtAvviamenti.Text = .Avviamenti
            Me.txtReset.Text = .Reset
            Me.txtInput.Text = .Input
        End With
        Me.btnOK.Enabled = OK()

    End Sub

    ''' <summary>
    ''' Does no validation of its own; btnOK_Click reaches it only while OK has enabled the button.
    ''' </summary>
    Public Sub Save()
        With mRow
            .Ore = Me.txtOre.Text
            .Min = Me.txtMin.Text
            .Sec = Me.txtSec.Text
            .Avviamenti = Me.txtAvviamenti.Text
            .Reset = Me.txtReset.Text
            .Input = Me.txtInput.Text
        End With

    End Sub

    Private Sub Modifica(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.btnOK.Enabled = OK()
    End Sub

    ''' <summary>
    ''' Assumes every handled sender is a RegExTextBox2; an empty error string clears the icon.
    ''' </summary>
    Private Sub validazione(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAvviamenti.TextChanged, txtInput.TextChanged, txtReset.TextChanged, txtMin.TextChanged, txtOre.TextChanged, txtSec.TextChanged
        Dim tb As Landador.Controlli.RegExTextBox2 = DirectCast(sender, Landador.Controlli.RegExTextBox2)
        If tb.IsValid Then
            EP.SetError(tb, "")
        Else
            EP.SetError(tb, tb.GetErrorMessage())
        End If
        btnOK.Enabled = OK()
    End Sub

    ''' <summary>
    ''' Every box must pass its regex, and all but txtReset must also be non-empty. For example, an
    ''' empty but valid txtReset still gives True, while an empty txtSec gives False.
    ''' </summary>
    Private Function OK() As Boolean
        Dim enable As Boolean = True
        If Not ((txtOre.IsValid AndAlso Me.txtOre.Text.Length > 0) AndAlso _
            (txtMin.IsValid AndAlso Me.txtMin.Text.Length > 0) AndAlso _
            (txtSec.IsValid AndAlso Me.txtSec.Text.Length > 0) AndAlso _
            (txtAvviamenti.IsValid AndAlso Me.txtAvviamenti.Text.Length > 0) AndAlso _
            (txtInput.IsValid AndAlso Me.txtInput.Text.Length > 0) AndAlso _
            (txtReset.IsValid)) Then
            enable = False
        End If
        Return enable
    End Function

    ''' <summary>
    ''' Picks the target box by the clicked button's Name. Ore, Min, Sec and Avviamenti open the
    ''' picker with (True, False, True), while Reset and Input use (False, True, True). Cancelling
    ''' leaves the box unchanged; a selection raises TextChanged and so revalidates.
    ''' </summary>
    Private Sub btnSceltaVariabile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAvviamenti.Click, btnInput.Click, btnMin.Click, btnOre.Click, btnReset.Click, btnSec.Click
        Dim btnName As String = CType(sender, Button).Name

        If btnName = "btnOre" Then
            Dim A As New Finestre.frmSceltaVar(mTWS, True, False, True)
            If A.ShowDialog = DialogResult.OK Then
                Me.txtOre.Text = A.VariabileSelezionata
            End If
            A.Dispose()
        ElseIf btnName = "btnMin" Then
            Dim A As New Finestre.frmSceltaVar(mTWS, True, False, True)
            If A.ShowDialog = DialogResult.OK Then
                Me.txtMin.Text = A.VariabileSelezionata
            End If
            A.Dispose()
        ElseIf btnName = "btnSec" Then
            Dim A As New Finestre.frmSceltaVar(mTWS, True, False, True)
            If A.ShowDialog = DialogResult.OK Then
                Me.txtSec.Text = A.VariabileSelezionata
            End If
            A.Dispose()
        ElseIf btnName = "btnAvviamenti" Then
            Dim A As New Finestre.frmSceltaVar(mTWS, True, False, True)
            If A.ShowDialog = DialogResult.OK Then
                Me.txtAvviamenti.Text = A.VariabileSelezionata
            End If
            A.Dispose()
        ElseIf btnName = "btnReset" Then
            Dim A As New Finestre.frmSceltaVar(mTWS, False, True, True)
            If A.ShowDialog = DialogResult.OK Then
                Me.txtReset.Text = A.VariabileSelezionata
            End If
            A.Dispose()
        ElseIf btnName = "btnInput" Then
            Dim A As New Finestre.frmSceltaVar(mTWS, False, True, True)
            If A.ShowDialog = DialogResult.OK Then
                Me.txtInput.Text = A.VariabileSelezionata
            End If
            A.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Closes without Save, so the row keeps its old values.
    ''' </summary>
    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Save runs before Close, so the row is already updated when the caller gets OK.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Save()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

#End Region

End Class
