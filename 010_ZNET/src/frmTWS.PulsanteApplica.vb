' Adds a protected button field to this form, which implements IChiusura.
Partial Public Class frmTWS
    Inherits System.Windows.Forms.Form
    Implements IChiusura

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses receive this button's events.
    ''' </summary>
    Protected WithEvents btnApplica As System.Windows.Forms.Button

End Class
