Namespace Finestre
''' <summary>
''' What the older variables screen (frmVariabili) reads of the choice: the source picked in the list
''' and the chosen variable itself.
''' </summary>
Partial Public Class frmSceltaVar

    ''' <summary>Position of the chosen source in the list: 0 the PLC variables, then the modules.</summary>
    Public ReadOnly Property IndexModulo() As Integer
        Get
            Return Me.lbModuli.SelectedIndex
        End Get
    End Property

    ''' <summary>The chosen variable (Nothing when none is chosen or the choice is a bit).</summary>
    Public ReadOnly Property Variabile() As Variabili.Variable
        Get
            Return mTWS.GetVariabileFromName(VariabileSelezionata)
        End Get
    End Property

End Class
End Namespace
