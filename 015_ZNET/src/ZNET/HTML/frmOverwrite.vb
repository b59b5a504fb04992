Namespace ZNET.HTML
Friend Class frmOverwrite
    Inherits System.Windows.Forms.Form

    Public Enum TipoEnum
        Attenzione
        Avviso
        Informazione
    End Enum

    ''' <summary>
    ''' The group caption shows the enum member name, e.g. "Attenzione".
    ''' </summary>
    Public Sub New(ByVal Tipo As TipoEnum)
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        'Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent
        GroupBox.Text = Tipo.ToString
    End Sub

End Class
End Namespace
