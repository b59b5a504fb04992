' Shows one switch of a DIP bank: IsON moves the lblNero label up or down, and Num keeps the
' switch number as text in lblNum.
Imports System.ComponentModel

Public Class ctlDipSwitch

    Private mIsON As Boolean

    <DefaultValue(False)> _
    Public Property IsON() As Boolean
        Get
            Return mIsON
        End Get
        Set(ByVal value As Boolean)
            mIsON = value
            ' On puts lblNero at Top 16, off at Top 30.
            If mIsON Then
                Me.lblNero.Top = 16
            Else
                Me.lblNero.Top = 30
            End If
        End Set
    End Property

    Public Enum DIP_Number
        Nr_1 = 1
        Nr_2
        Nr_3
        Nr_4
        Nr_5
        Nr_6
        Nr_7
        Nr_8
    End Enum

    Public Property Num() As DIP_Number
        Get
            ' Num is read back by parsing lblNum.Text, so any text that is not an integer makes
            ' CInt throw.
            Return CType(CInt(Me.lblNum.Text), DIP_Number)
        End Get
        Set(ByVal value As DIP_Number)
            Me.lblNum.Text = CInt(value).ToString()
        End Set
    End Property
End Class
