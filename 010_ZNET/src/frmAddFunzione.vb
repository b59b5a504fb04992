' Dialog for choosing one function by clicking its button: the button's caption and its group box
' set Funzione and Tipo, and the dialog ends with OK, while Annulla ends it with Cancel.
Partial Public Class frmAddFunzione

#Region " Codice Scrittura Utente "

    Private mFunzione As String
    Private mTipo As TipoFunzione

    Friend ReadOnly Property Funzione() As String
        Get
            Return mFunzione
        End Get
    End Property

    Friend ReadOnly Property Tipo() As TipoFunzione
        Get
            Return mTipo
        End Get
    End Property

    Friend Enum TipoFunzione
        aritmetica
        digitale
        analogica
    End Enum

    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' One handler serves all eighteen function buttons, so the function is identified only by the
    ''' clicked button's caption.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click, btnDiv.Click, btnMult.Click, btnSub.Click, btnAND.Click, btnOR.Click, btnXOR.Click, btnNOT.Click, btnSgn.Click, btnInt.Click, btnSqrt.Click, btnLog.Click, btnLn.Click, btnExp.Click, btnTan.Click, btnCos.Click, btnSin.Click, btnPow.Click
        mFunzione = CType(sender, Button).Text
        ' The category comes from the name of the button's parent container; an unmatched name
        ' leaves mTipo unchanged, which is aritmetica on a fresh form.
        Select Case CType(sender, Button).Parent.Name
            Case "gbAritmetiche"
                mTipo = TipoFunzione.aritmetica
            Case "gbDigitali"
                mTipo = TipoFunzione.digitale
            Case "gbAnalogiche"
                mTipo = TipoFunzione.analogica
        End Select
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
    End Sub
#End Region

End Class
