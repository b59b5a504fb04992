' Shows a dialog that creates or edits one variable inside an S7 data area. The constructor takes
' the objects held in the Tag of the connection and data-area tree nodes, and a Nothing variable
' means a new one is being added. On Load, init sets control ranges and defaults, then toForm
' copies an existing variable into the controls. Change events rerun isOK to enable OK: the name
' must match the pattern and be unique, the initial value must suit the type, and the byte range
' must fit the data area without overlapping another variable. OK calls fromForm, which writes the
' fields back and appends a new variable to the area's list.
Imports ZNET.S7
Imports ZNET.Variabili
Imports Landador.Extensions

Namespace Finestre

Public Class frmAddVariableS7

#Region "Dichiarazioni"
    Private mTWS As TWS
    Private mTV As TreeView
    Private mNodoConnessione As TreeNode
    Private mNodoDataArea As TreeNode

    Private mConnessione As S7_Connection
    Private mDataArea As S7_DataArea
    Private mVariable As Variable

    Private mEP As New ErrorProvider(Me)

    Private mNuova As Boolean
#End Region

#Region "Costruttori e funzioni di new"

    Sub New(t As TWS, tv As TreeView, nodoConnessione As TreeNode, nodoDataArea As TreeNode, variable As Variable)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mTWS = t
        mTV = tv
        mNodoConnessione = nodoConnessione
        ' The node Tag must hold an S7_Connection, since the assignment converts it at run time;
        ' the same holds for the data-area node below.
        mConnessione = mNodoConnessione.Tag
        mNodoDataArea = nodoDataArea
        mDataArea = mNodoDataArea.Tag
        mVariable = variable
        ' This flag decides whether fromForm creates and appends a Variable. fromForm clears it
        ' afterwards so that a second call cannot add the same variable twice.
        mNuova = (mVariable Is Nothing)

    End Sub

    Private Sub frmLoad(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = Res.CommonRes.IconZNET

        init()
        toForm()
    End Sub

    Private Sub init()

        ' The name must start with a letter or underscore, followed by at most 63 word characters,
        ' so it is 1 to 64 characters long.
        txtNome.Pattern = "^([a-zA-Z_]\w{0,63})$"

        With cmbTipoDato
            .Items.Clear()
            .Items.Add(TipiDatoVar.SINT)
            .Items.Add(TipiDatoVar.USINT)
            .Items.Add(TipiDatoVar.INT)
            .Items.Add(TipiDatoVar.UINT)
            .Items.Add(TipiDatoVar.DINT)
            .Items.Add(TipiDatoVar.UDINT)
            .Items.Add(TipiDatoVar.REAL)
            .Items.Add(TipiDatoVar.STRING)
            .Items.Add(TipiDatoVar.TIME)

            ' Index 2 is INT in the list above. Because Clear left no selection, setting it raises
            ' SelectedIndexChanged, which sets the length limits for that type.
            .SelectedIndex = 2 'default INT
        End With
        txtOffset.Value = 0

        With txtLunghezza
            .Minimum = 0
            .Maximum = 255
            .Value = 2
        End With

        With txtOffset
            .Minimum = 0
            .Maximum = 65535
            .Value = 0
        End With

        With txtOffsetS7
            .Minimum = 0
            .Maximum = 65535
            .Value = 0
        End With

    End Sub

    Private Function getTipoDato() As TipiDatoVar
        Return cmbTipoDato.SelectedItem
    End Function

    ''' <summary>
    ''' For example, a STRING of length 10 occupies 12 bytes. Every other type gets its size from
    ''' Functions.GetNumeroByte.
    ''' </summary>
    Private Function getLunghezzaTotale(td As TipiDatoVar, len As Integer) As Integer
        Dim res As Integer
        If td = TipiDatoVar.STRING Then
            res = len + 2
        Else
            res = Functions.GetNumeroByte(td, len)
        End If
        Return res
    End Function

    Private Sub toForm()
        If mVariable IsNot Nothing Then
            With mVariable
                txtNome.Text = .Nome
                cmbTipoDato.SelectedItem = .TipoDato
                ' Only strings restore a length, because selecting any other type already fixed
                ' the length in the type-change handler.
                If .TipoDato = TipiDatoVar.STRING Then txtLunghezza.SetValue(.Lunghezza)
                txtUdm.Text = .UdM
                txtInitialValue.Text = .InitialValue
                txtOffsetS7.SetValue(.OffsetS7)
                chkOPC.Checked = .IsOPC
                ' This runs after chkOPC is set, because checking the box fires its handler, which
                ' overwrites txtOffset with a fresh index. Running it afterwards restores the
                ' stored value.
                txtOffset.SetValue(.Offset)
                txtDescrizione.Text = .Descrizione
            End With
        End If
    End Sub

    Private Sub fromForm()
        If mNuova Then mVariable = New Variable
        With mVariable
            .Enabled = True
            .Nome = txtNome.Text
            .TipoDato = getTipoDato()
            ' For types other than STRING this stores the fixed byte count that the type-change
            ' handler placed in the box.
            .Lunghezza = txtLunghezza.IntegerValue()
            .UdM = txtUdm.Text
            .InitialValue = txtInitialValue.Text
            .OffsetS7 = txtOffsetS7.IntegerValue()
            .Offset = txtOffset.IntegerValue
            .IsOPC = chkOPC.Checked
            .Descrizione = txtDescrizione.Text
        End With
        If mNuova Then
            mDataArea.Variables.Add(mVariable)
            mNuova = False
        End If
    End Sub

#End Region

#Region "Events"

    Private Sub validazione(sender As Object, e As EventArgs) Handles txtNome.TextChanged
        Dim txt As Landador.Controlli.RegExTextBox2 = sender
        If txt.IsValid Then
            mEP.SetError(txt, String.Empty)
        Else
            mEP.SetError(txt, txt.GetErrorMessage())
        End If
        btnOK.Enabled = isOK()
    End Sub

    Private Function isOK() As Boolean
        ' AndAlso stops at the first failing check, so the error icons of later checks are not
        ' refreshed until the earlier ones pass.
        Return isNomeValido() AndAlso isInitialValueOK() AndAlso isOffsetS7OK()
    End Function

    Private Function isNomeValido() As Boolean
        If Not txtNome.IsValid Then
            Return False
        End If
        For Each item In mDataArea.Variables
            ' The variable being edited is skipped so it doesn't clash with itself. For a new
            ' variable mVariable is Nothing, so every existing entry is compared.
            If item IsNot mVariable AndAlso txtNome.Text = item.Nome Then
                mEP.SetError(txtNome, "Nome duplicato!")
                Return False
            End If
        Next
        Return True
    End Function

    Private Function isOffsetS7OK() As Boolean
        mEP.SetError(txtOffsetS7, String.Empty)

        Dim occOffsetS7 As Integer = txtOffsetS7.IntegerValue
        Dim lengthByte As Integer = getLunghezzaTotale(getTipoDato(), txtLunghezza.IntegerValue)

        ' The last occupied byte must lie below Size. For example, with Size 100, a 12-byte string
        ' at offset 90 ends at byte 101 and is rejected.
        If occOffsetS7 + lengthByte - 1 >= mDataArea.Size Then
            mEP.SetError(txtOffsetS7, "Limiti Data Area superati!")
            Return False
        End If

        For Each item In mDataArea.Variables
            If item IsNot mVariable Then
                ' Two inclusive byte ranges overlap when each starts no later than the other ends.
                ' For example, an existing variable at 10 with 4 bytes covers 10..13, so a 2-byte
                ' variable at 12 clashes, while one at 14 does not.
                If occOffsetS7 + lengthByte - 1 >= item.OffsetS7 AndAlso
                    occOffsetS7 <= item.OffsetS7 + getLunghezzaTotale(item.TipoDato, item.Lunghezza) - 1 Then
                    mEP.SetError(txtOffsetS7, "Variabile sovrapposta con un'altra variabile esistente!")
                    Return False
                End If
            End If
        Next

        Return True

    End Function

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        fromForm()
        ' Setting OK lets the caller tell a confirmed edit from Annulla, which closes without
        ' setting a result.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub chkOPC_CheckedChanged(sender As Object, e As EventArgs) Handles chkOPC.CheckedChanged
        Dim td As TipiDatoVar = cmbTipoDato.SelectedItem
        If chkOPC.Checked Then
            ' With OPC checked, the offset comes from mTWS.GetNewOffsetIndex for the current type
            ' and length. Unchecking resets it to 0 and disables the box.
            txtOffset.SetValue(mTWS.GetNewOffsetIndex(td, Decimal.ToInt32(txtLunghezza.Value)))
        Else
            txtOffset.SetValue(0)
        End If
        txtOffset.Enabled = chkOPC.Checked
        checkOffset()
    End Sub

    Private Sub checkOffset()
        Dim L As Integer = Decimal.ToInt32(txtLunghezza.Value)
        If Not txtOffset.Enabled Then
            Exit Sub
        End If
        ' The adjustment applies only to types that Functions.GetNumeroRegistri counts as two
        ' registers, where an even offset is moved to the next odd one; for example, 4 becomes 5.
        If Functions.GetNumeroRegistri(getTipoDato(), L) <> 2 Then
            Exit Sub
        End If
        If (Decimal.ToInt32(txtOffset.Value) Mod 2) = 0 Then
            txtOffset.Value += 1
        End If
    End Sub

    Private Sub doCheckOffset(sender As Object, e As EventArgs) Handles txtOffset.Leave
        checkOffset()
    End Sub

    Private Sub cmbTipoDato_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipoDato.SelectedIndexChanged

        checkOffset()

        Dim tipoDato As TipiDatoVar = getTipoDato()
        txtLunghezza.Enabled = (tipoDato = TipiDatoVar.STRING)
        If Not txtLunghezza.Enabled Then
            txtLunghezza.Minimum = 0
            ' Non-string types get a fixed, read-only length. STRING unlocks the box with a
            ' minimum of 2 and starts it at 255.
            txtLunghezza.Value = Functions.GetNumeroByte(tipoDato, 0)
        Else
            txtLunghezza.Minimum = 2
            txtLunghezza.Value = 255
        End If
        btnOK.Enabled = isOK()

    End Sub

    Private Sub txtInitialValue_TextChanged(sender As Object, e As EventArgs) Handles txtInitialValue.TextChanged
        btnOK.Enabled = isOK()
    End Sub

    Private Function isInitialValueOK() As Boolean

        Dim ok As Boolean
        Dim initialValue As String

        mEP.SetError(txtInitialValue, String.Empty)

        Dim tipoDato As TipiDatoVar = getTipoDato()
        initialValue = txtInitialValue.Text
        Dim len As Integer = Decimal.ToInt32(txtLunghezza.Value)
        ' Variable.IsInitialValueOK judges the text against the selected type and the current
        ' length.
        ok = Variable.IsInitialValueOK(initialValue, tipoDato, len)
        If Not ok Then
            mEP.SetError(txtInitialValue, "Valore iniziale non corretto!")
        Else
            If tipoDato = TipiDatoVar.STRING Then
                txtInitialValue.Text = initialValue
            End If
        End If

        Return ok

    End Function

    Private Sub txtLunghezza_ValueChanged(sender As Object, e As EventArgs) Handles txtLunghezza.ValueChanged
        ' The validity of the initial value depends on the length, so it is checked again here to
        ' refresh its error icon before OK is re-evaluated.
        isInitialValueOK()
        btnOK.Enabled = isOK()
    End Sub

    Private Sub txtOffsetS7_ValueChanged(sender As Object, e As EventArgs) Handles txtOffsetS7.ValueChanged
        ' Moving the S7 offset can make the range overlap another variable or exceed the data
        ' area, so OK is re-evaluated.
        btnOK.Enabled = isOK()
    End Sub

#End Region

End Class

End Namespace
