' Dialog for choosing a new module address. On load it proposes the first free address from the
' TWS object. Each time the value changes, it checks whether that address is already taken, flags
' the field and disables OK when it is.
Imports System.Windows.Forms

Imports Landador.McLog

Namespace Finestre
Partial Public Class frmNewAddress

#Region " Fields "

	Private mEP As New ErrorProvider(Me)
	Private mTWS As TWS
	Private mLog As Log

#End Region ' Fields


#Region " New "

    Public Sub New(ByVal tws As TWS, ByVal log As Log)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        mTWS = tws
        mLog = log
    End Sub

#End Region ' New


#Region " Methods "

	Private Sub txtIndirizzoIniziale_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
		If mTWS.IsIndirizzoPresente(Address) Then
			mEP.SetError(txtIndirizzo, TestiNs.TestiLoc.frmMain.IndirizzoPresente)
			btnOK.Enabled = False
		Else
			' An empty error string clears the ErrorProvider icon next to the field.
			mEP.SetError(txtIndirizzo, String.Empty)
			btnOK.Enabled = True
		End If
	End Sub

	Public ReadOnly Property Address() As Integer
		Get
			' Decimal.ToInt32 drops any fractional part of the up-down value.
			Return Decimal.ToInt32(txtIndirizzo.Value)
		End Get
	End Property

	Private Sub frmLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Icon = Res.CommonRes.IconZNET

        ' The handler is attached before the proposed address is assigned, so that assignment also
        ' runs the duplicate check.
        AddHandler txtIndirizzo.ValueChanged, AddressOf txtIndirizzoIniziale_ValueChanged

		' Va prelevato quello disponibile
        txtIndirizzo.Value = mTWS.PrimoIndirizzoLibero
    End Sub

	Private Sub frmClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

	End Sub

#End Region ' Methods

End Class
End Namespace
