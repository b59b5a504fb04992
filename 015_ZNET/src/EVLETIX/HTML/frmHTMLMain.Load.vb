Namespace EVLETIX.HTML
Partial Public Class frmHTMLMain

    ''' <summary>
    ''' Applies the settings that modMain.Main restored before the form opens: window bounds and
    ''' layouts, recent files and grid size. Without saved settings the designer layout stays.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If DesignMode OrElse modMain.Setting Is Nothing Then Return
        With modMain.Setting
            If .SettingsFinestra IsNot Nothing AndAlso .SettingsFinestra.Width > 0 AndAlso .SettingsFinestra.Height > 0 Then
                Me.Impostazioni = .SettingsFinestra
            End If
            If .FileRecenti IsNot Nothing Then Me.FileRecenti = .FileRecenti
            If Not .GridSize.IsEmpty Then modMain.DimensioneGriglia = .GridSize
        End With
    End Sub

End Class
End Namespace
