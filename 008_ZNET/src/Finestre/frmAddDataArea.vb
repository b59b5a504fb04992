' Provides a dialog that either creates a new S7 data area under a connection node in a tree view
' or edits the area already attached to a given data-area node. The constructor reads the
' connection and the optional data area from the nodes' Tag values, and a missing data area
' selects creation mode. On load, control limits and defaults are set first, then existing values
' are copied in. Pressing OK writes the values back and, when creating, registers the area with
' the connection and adds its tree node.
Imports Landador.Extensions
Imports ZNET.S7

Namespace Finestre
Public Class frmAddDataArea

    Private mTWS As TWS
    Private mTV As TreeView
    Private mNodoConnessione As TreeNode
    Private mNodoDataArea As TreeNode
    Private mConnessione As S7_Connection
    Private mDataArea As S7_DataArea
    Private mEP As New ErrorProvider(Me)
    Private mNuova As Boolean

    Public Sub New(ByVal t As TWS, ByVal tv As TreeView, ByVal nodoConnessione As TreeNode, ByVal nodoDataArea As TreeNode)
        InitializeComponent()

        mTWS = t
        mTV = tv
        mNodoConnessione = nodoConnessione
        mConnessione = mNodoConnessione.Tag
        mNodoDataArea = nodoDataArea
        If mNodoDataArea Is Nothing Then
            mDataArea = Nothing
        Else
            mDataArea = mNodoDataArea.Tag
        End If
        ' The mode is decided once here, and fromForm clears it after the first save, so any later
        ' save updates the same area instead of adding it again.
        mNuova = mDataArea Is Nothing
    End Sub

    Private Sub frmLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET

        init()
        toForm()
    End Sub
    ''' <summary>
    ''' This must run before toForm so that each control's range exists before a stored value is
    ''' applied. Only DB is listed, so index 0 is always DB.
    ''' </summary>
    Private Sub init()
        cmbTipo.Items.Add(DataAreaType.DB.ToString)
        With txtSize
            .Minimum = 1
            .Maximum = 65535
            .Value = 4096
        End With
        With txtIndice
            .Minimum = 1
            .Maximum = 65535
            .Value = 1
        End With
        With txtFreqScansione
            .Minimum = 0
            .Maximum = 2147483647
            .Value = 5000
        End With
    End Sub
    Private Sub toForm()
        cmbTipo.SelectedIndex = 0 '(0=DB)
        If Not mDataArea Is Nothing Then
            With mDataArea
                txtNome.Text = .Name
                txtSize.SetValue(.Size)
                cmbTipo.SelectedIndex = 0 '(0=DB)
                txtIndice.SetValue(.DataBlockIndex)
                txtFreqScansione.SetValue(.ScanFrequency)
            End With
        End If
    End Sub
    Private Sub fromForm()
        If mNuova Then
            mDataArea = New S7_DataArea(mTWS)
        End If
        With mDataArea
            .Name = txtNome.Text
            .Size = txtSize.Value
            .Type = DataAreaType.DB '(0=DB)
            .DataBlockIndex = txtIndice.Value
            .ScanFrequency = txtFreqScansione.Value
        End With
        ' In creation mode, the area joins the connection's list and receives its back-reference
        ' before its node is built and attached.
        If mNuova Then
            mConnessione.DataAreas.Add(mDataArea)
            mDataArea.Connection = mConnessione
            mNodoDataArea = ctlVariablesS7.NewNodoDataArea(mDataArea)
            mNodoConnessione.Nodes.Add(mNodoDataArea)
            mNodoDataArea.Expand()
            mNuova = False
        End If
        ' This runs on every save, so renaming an area also updates its tree label and node key.
        mNodoDataArea.Text = mDataArea.Name
        mNodoDataArea.Name = mNodoDataArea.Text
    End Sub

    Private Sub validazione(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNome.TextChanged
        Dim ctl As Landador.Controlli.RegExTextBox2 = DirectCast(sender, Landador.Controlli.RegExTextBox2)
        If ctl.IsValid Then
            mEP.SetError(ctl, [String].Empty)
        Else
            mEP.SetError(ctl, ctl.GetErrorMessage())
        End If
        ' isOK runs after the pattern error is set, so a duplicate-name error from isNomeValido
        ' replaces the empty one.
        btnOK.Enabled = isOK()
    End Sub

    Private Function isOK() As Boolean
        Return isNomeValido()
    End Function
    Private Function isNomeValido() As Boolean
        If Not txtNome.IsValid Then Return False
        ' Keeping the current name of the area being edited is accepted without a scan. The loop
        ' also skips that area by reference, so it never conflicts with itself.
        If Not mDataArea Is Nothing AndAlso txtNome.Text = mDataArea.Name Then Return True
        'cerco se il nome c'è già
        For Each dataArea In mConnessione.DataAreas
            If dataArea Is mDataArea Then Continue For
            If txtNome.Text = dataArea.Name Then
                mEP.SetError(txtNome, "Nome duplicato!")
                Return False
            End If
        Next
        Return True
    End Function

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Saving happens before DialogResult is set, so the caller sees OK only after the model
        ' and tree are updated.
        fromForm()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
End Namespace
