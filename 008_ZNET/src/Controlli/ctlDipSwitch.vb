' A user control drawing one DIP switch: IsON moves the dark lever label between two vertical
' positions, and Num shows the switch number as text.
Namespace Controlli
Public Class ctlDipSwitch

    Public Sub New()
        ' in questo punto viene chiamata la procedura Progettazione Windows Form.
        InitializeComponent()
    End Sub

    Dim mIsON As Boolean
    <ComponentModel.DefaultValue(False)> _
    Public Property IsON() As Boolean
        Get
            Return mIsON
        End Get
        Set(ByVal Value As Boolean)
            mIsON = Value
            If mIsON Then
                lblNero.Top = 16
            Else
                lblNero.Top = 30
            End If

        End Set
    End Property


    Public Property Num() As DIP_Number
        Get
            ' The getter converts the label text, so the label must hold a number; the setter
            ' writes the enum's integer value, so Nr_3 shows "3".
            Return CInt(lblNum.Text)
        End Get
        Set(ByVal Value As DIP_Number)
            lblNum.Text = CInt(Value).ToString
        End Set
    End Property


    Public Enum DIP_Number
        Nr_1 = 1
        Nr_2 = 2
        Nr_3 = 3
        Nr_4 = 4
        Nr_5 = 5
        Nr_6 = 6
        Nr_7 = 7
        Nr_8 = 8
    End Enum


End Class
End Namespace
