Namespace Finestre
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlSinistra As System.Windows.Forms.Panel
    Friend WithEvents SplitterV1 As System.Windows.Forms.Splitter
    Friend WithEvents SplitterO1 As System.Windows.Forms.Splitter
    Friend WithEvents pnlBasso As System.Windows.Forms.Panel
    Friend WithEvents IconeTV As System.Windows.Forms.ImageList
    Friend WithEvents SplitterO0 As System.Windows.Forms.Splitter
    Friend WithEvents pnlAlto As System.Windows.Forms.Panel
    Friend WithEvents tcLogDebug As System.Windows.Forms.TabControl
    Friend WithEvents tpErrori As System.Windows.Forms.TabPage
    Friend WithEvents tpDebug As System.Windows.Forms.TabPage
    Friend WithEvents pnlConnetti As System.Windows.Forms.Panel
    Friend WithEvents lblStato As System.Windows.Forms.Label
    Friend WithEvents lblComPort As System.Windows.Forms.Label
    Friend WithEvents cmbSeriali As System.Windows.Forms.ComboBox
    Friend WithEvents btnConnetti As System.Windows.Forms.Button
    Friend WithEvents txtRicezione As System.Windows.Forms.TextBox
    Friend WithEvents Timer1Secondo As System.Windows.Forms.Timer
    Friend WithEvents tvHW As System.Windows.Forms.TreeView
    Friend WithEvents tvFile As System.Windows.Forms.TreeView
    Friend WithEvents tvVariabili As System.Windows.Forms.TreeView
    Friend WithEvents IconeTV32 As System.Windows.Forms.ImageList
    Friend WithEvents fsw As System.IO.FileSystemWatcher
End Class
End Namespace
