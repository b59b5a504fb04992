' Exposes helper functions for the parser through one shared instance created when the class is
' first used. It computes a fluid's saturation temperature with CoolProp and reads a single bit of
' an integer.
Imports Landador.Utility
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Color
Imports ZNET.DataRec
Imports ZNET.Costanti
Imports Landador.Extensions

Namespace Global.ZNET.Parser.Functions
    Public Class ZnetFunctions

        Private Shared mDefault As New ZnetFunctions
        Public Shared ReadOnly Property [Default]() As ZnetFunctions
            Get
                Return mDefault
            End Get
        End Property

        Public Function TSat(v As Double, fluidName As String) As Double
            ' CoolProp returns the temperature at pressure v with vapour quality 0, that is the
            ' saturated-liquid point, in SI units.
            Return CoolProp.CoolProp.PropsSI("T", "P", v, "Q", 0.0, fluidName)
        End Function


        Public Function Bit(V As Integer, numeroBit As Integer) As Boolean
            Return V.Bit(numeroBit)
        End Function

    End Class ' ZnetFunctions
End Namespace
