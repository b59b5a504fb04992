''' <summary>
''' Window of the older main form that holds one of the program's panels (a UserControl with
''' IChiusura, such as Finestre.frmViewAllarmi) as an MDI child, and answers IChiusura for it.
''' </summary>
Public Class frmPannello
    Inherits Form
    Implements IChiusura

    Private mPannello As IChiusura

    Public Sub New(ByVal pannello As Control)
        mPannello = DirectCast(pannello, IChiusura)
        pannello.Dock = DockStyle.Fill
        Me.Controls.Add(pannello)
        Me.Text = pannello.Text
        Me.Size = New Drawing.Size(800, 500)
    End Sub

    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Return mPannello.Modificato
        End Get
        Set(ByVal value As Boolean)
            mPannello.Modificato = value
        End Set
    End Property

    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            Return mPannello.DatiOK
        End Get
    End Property

    Public Sub Salva() Implements IChiusura.Salva
        mPannello.Salva()
    End Sub

End Class
