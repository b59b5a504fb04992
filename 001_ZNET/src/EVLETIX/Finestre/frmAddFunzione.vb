' Modal dialog that lets the user pick a function for an expression. Each button handler stores a
' text and a category in private fields, then sets DialogResult, which closes the dialog when it
' is shown with ShowDialog. After OK, the caller reads Funzione and Tipo; Cancel leaves both
' fields unchanged.
Imports Res

Namespace EVLETIX.Finestre
Public Class frmAddFunzione

    Private mFunzione As String
    Friend ReadOnly Property Funzione As String
        Get
            Return mFunzione
        End Get
    End Property
    Private mTipo As TipoFunzione
    Friend ReadOnly Property Tipo As TipoFunzione
        Get
            Return mTipo
        End Get
    End Property

    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' One handler serves every plain function button, so each button's caption becomes the
    ''' returned text.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPow.Click, btnAdd.Click, btnSin.Click, btnCos.Click, btnTan.Click, btnExp.Click, btnLn.Click, btnLog.Click, btnSqrt.Click, btnInt.Click, btnSgn.Click, btnAND.Click, btnOR.Click, btnXOR.Click, btnNOT.Click, btnSub.Click, btnMult.Click, btnDiv.Click
        Dim btn As Button = DirectCast(sender, Button)
        mFunzione = btn.Text
        ' The category comes from the name of the button's container. A container with any other
        ' name keeps the previous mTipo, which starts as aritmetica (0).
        Select Case btn.Parent.Name
            Case "gbAritmetiche"
                mTipo = TipoFunzione.aritmetica
            Case "gbDigitali"
                mTipo = TipoFunzione.digitale
            Case "gbAnalogiche"
                mTipo = TipoFunzione.analogica
        End Select
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frmLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = CommonRes.IconEVLETIX
    End Sub

    Friend Enum TipoFunzione
        aritmetica = 0
        digitale = 1
        analogica = 2
    End Enum

    Private Sub btnTdS_Click(sender As Object, e As EventArgs) Handles btnTdS.Click
        mTipo = TipoFunzione.analogica
        ' Returns a template with empty argument slots instead of the button caption.
        mFunzione = "TSat(, """")"
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnBit_Click(sender As Object, e As EventArgs) Handles btnBit.Click
        mTipo = TipoFunzione.digitale
        mFunzione = "Bit(,)"
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
End Namespace
