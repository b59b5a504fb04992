' Lets the user edit the scaling bounds and the scaling flag of one variable row. Init copies the
' row's values into four text boxes and a check box. Each text change re-validates its box and
' recomputes whether OK may be pressed. Only the OK button calls Save, which parses the boxes back
' into the same row object, so Cancel leaves the row unchanged.
Namespace Finestre
Public Class frmEditScalamento

    ''' <summary>
    ''' The row passed in by the caller; Save writes into it directly.
    ''' </summary>
    Private mRow As DS.DsVariabili.VarTableRow
    Private EP As New ErrorProvider(Me)
    Public Sub New(ByVal row As DS.DsVariabili.VarTableRow)
        InitializeComponent()
        mRow = row
    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
        Init()
    End Sub

    ''' <summary>
    ''' The values are formatted with ToString in the current culture, which matches the culture
    ''' Single.Parse uses later.
    ''' </summary>
    Private Sub Init()
        With mRow
            txtISIng.Text = .ISIng.ToString()
            txtFSIng.Text = .FSIng.ToString()
            txtISTec.Text = .ISTec.ToString()
            txtFSTec.Text = .FSTec.ToString()
            chkEnabled.Checked = .Scaled
        End With
    End Sub

    ''' <summary>
    ''' Expects every box to hold text that Single.Parse accepts, which OK checks before the OK
    ''' button is enabled.
    ''' </summary>
    Public Sub Save()
        With mRow
            .Scaled = chkEnabled.Checked
            .ISTec = Single.Parse(txtISTec.Text)
            .FSTec = Single.Parse(txtFSTec.Text)
            .ISIng = Single.Parse(txtISIng.Text)
            .FSIng = Single.Parse(txtFSIng.Text)
        End With
    End Sub

    Private Sub Modifica(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnOK.Enabled = OK()
    End Sub

    ''' <summary>
    ''' Shared by all four boxes; sender is cast to RegExTextBox2, so it must be one of them.
    ''' </summary>
    Private Sub ValidazioneNome(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtISIng.TextChanged, txtFSIng.TextChanged, txtISTec.TextChanged, txtFSTec.TextChanged
        Dim txt As Landador.Controlli.RegExTextBox2 = sender
        If txt.IsValid Then
            EP.SetError(txt, String.Empty)
        Else
            EP.SetError(txt, txt.GetErrorMessage())
        End If
        btnOK.Enabled = OK()
    End Sub

    ''' <summary>
    ''' Needs all boxes filled and valid, and each final value at least 0.001 above its initial one.
    ''' For example, with ISTec 0 and FSTec 0.0005 the gap is 0.0005, so OK returns False.
    ''' </summary>
    Private Function OK() As Boolean
        If (txtISIng.Text.Length > 0 AndAlso _
            txtFSIng.Text.Length > 0 AndAlso _
            txtISTec.Text.Length > 0 AndAlso _
            txtFSTec.Text.Length > 0) = False Then
            Return False
        End If
        If txtISIng.IsValid = False OrElse _
            txtFSIng.IsValid = False OrElse _
            txtISTec.IsValid = False OrElse _
            txtFSTec.IsValid = False Then
            Return False
        End If
        ' Any parse failure disables OK rather than throwing.
        Try
            Return Single.Parse(txtFSTec.Text) - Single.Parse(txtISTec.Text) >= 0.001 AndAlso _
                    Single.Parse(txtFSIng.Text) - Single.Parse(txtISIng.Text) >= 0.001
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Save()
        ' Setting the result before closing makes ShowDialog return OK to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub
End Class
End Namespace
