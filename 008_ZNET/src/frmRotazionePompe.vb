' Declares control fields for a Windows Forms window that also implements IChiusura. Every field
' is WithEvents, so a method in this class with a Handles clause naming a field receives that
' control's events.
Partial Public Class frmRotazionePompe
    Inherits System.Windows.Forms.Form
    Implements IChiusura

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The txtSogliaDigON fields here are numbered 6 to 8 and the txtSogliaDigOFF fields 0 to 7,
    ''' all of type RegExTextBox2, so code that builds these names from a number must stay within
    ''' those ranges.
    ''' </summary>
    Friend WithEvents txtSogliaDigON6 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaDigON7 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaDigON8 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaDigOFF0 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaDigOFF1 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaDigOFF2 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaDigOFF3 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaDigOFF4 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaDigOFF5 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaDigOFF6 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaDigOFF7 As Landador.Controlli.RegExTextBox2
    ''' <summary>
    ''' The two Button fields share the suffixes OFF and ON with the txtVarRitardoOFF and
    ''' txtVarRitardoON boxes declared just below.
    ''' </summary>
    Friend WithEvents btnVarRitardoOFF As System.Windows.Forms.Button
    Friend WithEvents btnVarRitardoON As System.Windows.Forms.Button
    Friend WithEvents txtVarRitardoOFF As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtVarRitardoON As Landador.Controlli.RegExTextBox2
    ''' <summary>
    ''' gbGenerali is a GroupBox, a container that can hold other controls.
    ''' </summary>
    Friend WithEvents gbGenerali As System.Windows.Forms.GroupBox
#End Region

End Class 'frmRotazionePompe
