Namespace Finestre
Public Class ctlFileIO
	Inherits System.Windows.Forms.UserControl
	Implements IChiusura

	Public Sub New()

		MyBase.New()
		Me.InitializeComponent()
		txtOPCio.ReadOnly = True
	End Sub
	''' <summary>
	''' The text box is read-only and every key press is discarded, so the file text cannot change
	''' while it can still be selected and scrolled.
	''' </summary>
	Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOPCio.KeyPress
		e.Handled = True
	End Sub
	Private Sub updateFile()
		With PlcTWS
			txtOPCio.Text = .OPC_IO_INI.Contents
		End With
	End Sub
#Region " IChiusura "
	Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
		Get
			Return True
		End Get
	End Property
	''' <summary>
	''' Nothing here is editable, so the control never reports changes and ignores writes.
	''' </summary>
	Public Property Modificato() As Boolean Implements IChiusura.Modificato
		Get
			Return False
		End Get
		Set(ByVal Value As Boolean)
		End Set
	End Property
	Public Sub Salva() Implements IChiusura.Salva
	End Sub
	Private Sub frm_load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
		With tc.TabPages

		End With
		' Aggiorna Parametri
		updateFile()
	End Sub
#End Region
End Class
End Namespace
