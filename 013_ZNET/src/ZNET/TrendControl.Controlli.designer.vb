Namespace ZNET
Partial Class TrendControl
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents cms As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents miCancella As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents pnlIntestazionePenne As System.Windows.Forms.Panel
    Friend WithEvents ZnetImageList As Dratefen.Controlli.ZnetImageList
    Friend WithEvents btnAddPen As System.Windows.Forms.Button
    Friend WithEvents pnlTimeSelect As System.Windows.Forms.Panel
    Friend WithEvents gbAvantiIndietro As Landador.Controlli.GroupBoxEx
    Friend WithEvents btnIndietroVeloce As System.Windows.Forms.Button
    Friend WithEvents btnAvantiVeloce As System.Windows.Forms.Button
    Friend WithEvents btnAvanti As System.Windows.Forms.Button
    Friend WithEvents btnIndietro As System.Windows.Forms.Button
    Friend WithEvents gbIntervallo As Landador.Controlli.GroupBoxEx
    Friend WithEvents cmbIntervallo As System.Windows.Forms.ComboBox
    Friend WithEvents gbDataFinale As Landador.Controlli.GroupBoxEx
    Private WithEvents dtpTimeEnd As System.Windows.Forms.DateTimePicker
    Private WithEvents dtpDateEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents gbDataIniziale As Landador.Controlli.GroupBoxEx
    Private WithEvents dtpTimeStart As System.Windows.Forms.DateTimePicker
    Private WithEvents dtpDateStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblNome As System.Windows.Forms.Label
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents pnlBottomDx As System.Windows.Forms.Panel
    Friend WithEvents btnEsporta1 As System.Windows.Forms.Button
    Friend WithEvents btnEsporta2 As System.Windows.Forms.Button
    Friend WithEvents chkVisible As System.Windows.Forms.CheckBox
    Friend WithEvents grdPenne As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnToDataFinale As System.Windows.Forms.Button
    Friend WithEvents btnToDataIniziale As System.Windows.Forms.Button
    Friend WithEvents bsPenne As System.Windows.Forms.BindingSource
    Friend WithEvents cmbCanale As System.Windows.Forms.ComboBox
    Friend WithEvents bsChannels As System.Windows.Forms.BindingSource
    Friend WithEvents btnAddAll As System.Windows.Forms.Button
    Friend WithEvents chkShowGraphLabel As System.Windows.Forms.CheckBox
    Friend WithEvents lblSamplingTime As System.Windows.Forms.Label
    Friend WithEvents lblSamplingTimeLbl As System.Windows.Forms.Label
    Friend WithEvents lblNumeroCanaliLbl As System.Windows.Forms.Label
    Friend WithEvents lblNumeroCanali As System.Windows.Forms.Label
    Friend WithEvents btnPrintCanali As System.Windows.Forms.Button
    Friend WithEvents btnPrintGraph As System.Windows.Forms.Button
    Friend WithEvents btnPrintValue As System.Windows.Forms.Button
    Friend WithEvents chkAutoIS1 As System.Windows.Forms.CheckBox
    Friend WithEvents neFS1 As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents neIS1 As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents chkAutoFS1 As System.Windows.Forms.CheckBox
    Friend WithEvents gbAssi As Landador.Controlli.GroupBoxEx
    Friend WithEvents gbIS2 As Landador.Controlli.GroupBoxEx
    Friend WithEvents neIS2 As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents chkAutoIS2 As System.Windows.Forms.CheckBox
    Friend WithEvents gbFS2 As Landador.Controlli.GroupBoxEx
    Friend WithEvents chkAutoFS2 As System.Windows.Forms.CheckBox
End Class
End Namespace
