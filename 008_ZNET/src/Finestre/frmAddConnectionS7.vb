' Dialog that creates a new S7 connection or edits the one attached to a tree node. The
' constructor picks the mode from the node's Tag. On load, the numeric fields get their ranges and
' defaults, and then an existing connection's values are copied in. Each edit of the name or
' address rechecks both fields and enables OK only when both are valid and the name is unique in
' the workspace. OK writes the fields back and registers a new connection in the workspace and
' tree, while Annulla closes without touching the connection.
Imports Landador.Extensions

Namespace Finestre
Partial Public Class frmAddConnectionS7

#Region "Property"
    Private mTWS As TWS
    Private mTV As TreeView
    Private mTN As TreeNode
    ''' <summary>
    ''' Connection being edited; in new mode it stays Nothing until OK is pressed.
    ''' </summary>
    Private mConnessione As S7.S7_Connection
    Private mEP As New ErrorProvider(Me)
    ''' <summary>
    ''' True until fromForm has registered a new connection.
    ''' </summary>
    Private mNuova As Boolean
#End Region

#Region "Constructor"
    Public Sub New(ByVal t As TWS, ByVal tv As TreeView, ByVal nodoConnessione As TreeNode)
        InitializeComponent()
        mTWS = t
        mTV = tv
        mTN = nodoConnessione
        ' A missing node, or a node whose Tag holds no connection, puts the dialog in new mode.
        If mTN Is Nothing Then
            mConnessione = Nothing
        Else
            mConnessione = CType(mTN.Tag, S7.S7_Connection)
        End If
        mNuova = (mConnessione Is Nothing)
    End Sub
#End Region

#Region "Form"
    Private Sub frmLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Icon = Res.CommonRes.IconZNET
        ' init must run before toForm, because toForm overwrites init's defaults for an existing
        ' connection.
        init()
        toForm()
    End Sub

    Private Sub init()
        With txtRack
            .Minimum = 0
            .Maximum = 7
            .Value = 0
        End With
        With txtSlot
            .Minimum = 0
            .Maximum = 31
            .Value = 2
        End With
        With txtReadTimeout
            .Minimum = 0
            .Maximum = 65535
            .Value = 30
        End With
        With txtWriteTimeout
            .Minimum = 0
            .Maximum = 65535
            .Value = 30
        End With
    End Sub

    Private Sub toForm()
        ' In new mode the init defaults stay: rack 0, slot 2, both timeouts 30.
        If mConnessione Is Nothing Then Exit Sub
        With mConnessione
            txtNome.Text = .Name
            txtIndirizzoIP.Text = .IpAddress
            txtSlot.SetValue(.Slot)
            txtRack.SetValue(.Rack)
            txtReadTimeout.SetValue(.ReadTimeout)
            txtWriteTimeout.SetValue(.WriteTimeout)
        End With
    End Sub

    Private Sub fromForm()
        If mNuova Then mConnessione = New S7.S7_Connection(mTWS)
        With mConnessione
            .Name = txtNome.Text
            .IpAddress = txtIndirizzoIP.Text
            .Rack = Decimal.ToInt32(txtRack.Value)
            .Slot = Decimal.ToInt32(txtSlot.Value)
            .ReadTimeout = Decimal.ToInt32(txtReadTimeout.Value)
            .WriteTimeout = Decimal.ToInt32(txtWriteTimeout.Value)
        End With
        ' Clearing mNuova after the first add keeps the connection from being added to the
        ' workspace and tree twice.
        If mNuova Then
            mTWS.ConnessioniS7.Add(mConnessione)
            mTN = ctlVariablesS7.NewNodoConnessione(mConnessione)
            mTV.Nodes.Add(mTN)
            mNuova = False
        End If
        ' Node text and key follow the name, so a renamed connection is relabelled in the tree.
        mTN.Text = mConnessione.Name
        mTN.Name = mTN.Text
    End Sub

#End Region

#Region "Gestione dati di input"

    Private Sub validazione(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNome.TextChanged, _
                                                                                            txtIndirizzoIP.TextChanged
        Dim ctl As Landador.Controlli.RegExTextBox2 = CType(sender, Landador.Controlli.RegExTextBox2)
        If ctl.IsValid Then
            mEP.SetError(ctl, String.Empty)
        Else
            mEP.SetError(ctl, ctl.GetErrorMessage())
        End If
        ' isNomeValido runs after the error above is set, so a duplicate-name message on txtNome
        ' replaces a cleared error.
        btnOK.Enabled = isOK()
    End Sub

    Private Function isOK() As Boolean
        isOK = isNomeValido() And txtIndirizzoIP.IsValid
    End Function

    Private Function isNomeValido() As Boolean
        If Not txtNome.IsValid Then Return False
        ' Keeping the edited connection's own name is accepted without scanning.
        If mConnessione IsNot Nothing AndAlso txtNome.Text = mConnessione.Name Then Return True
        For Each c As S7.S7_Connection In mTWS.ConnessioniS7
            ' Example: with connections A and B, editing A and typing B fails here, while retyping
            ' A passed above.
            If c IsNot mConnessione Then
                If txtNome.Text = c.Name Then
                    mEP.SetError(txtNome, "Nome duplicato!")
                    Return False
                End If
            End If
        Next
        Return True
    End Function

#End Region

    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The connection is updated only on OK.
        fromForm()
        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
    End Sub
End Class
End Namespace
