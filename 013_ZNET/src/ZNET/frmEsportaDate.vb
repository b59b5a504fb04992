' Shows a dialog where the user can choose a start and end date-time inside a range given by the
' caller, and returns the result once the dialog closes. The constructor limits both date pickers
' to the range and sets the selection to the whole range. OK joins each date picker with its time
' picker and orders the two values. The checkbox turns the two group boxes on or off. The caller
' reads SelezionaDate together with DataIniziale and DataFinale.
Imports Landador
Imports Landador.Controlli
Imports Landador.Classi
Imports Landador.Controlli.Input

Namespace ZNET
Friend Class frmEsportaDate

    Public Sub New(dateMin As Date, dateMax As Date)
        InitializeComponent()
        ' The date pickers are limited to the range, but the time pickers are not. Any time of day
        ' can be combined with a permitted date.
        Funzioni.SetDateTimePikerMinMax(dtpDateStart, dateMin, dateMax)
        Funzioni.SetDateTimePikerMinMax(dtpDateEnd, dateMin, dateMax)
        dtpDateStart.Value = dateMin
        dtpTimeStart.Value = dateMin
        dtpDateEnd.Value = dateMax
        dtpTimeEnd.Value = dateMax
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.Icon = Res.CommonRes.IconDataRecorder
    End Sub

    Private mDataIniziale As Date
    Private mDataFinale As Date

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' The date comes from the date picker and the time from the time picker, to whole seconds.
        ' For example, 5 March plus 14:30:15.700 gives 5 March 14:30:15.
        mDataIniziale = New Date(dtpDateStart.Value.Year, dtpDateStart.Value.Month, dtpDateStart.Value.Day, dtpTimeStart.Value.Hour, dtpTimeStart.Value.Minute, dtpTimeStart.Value.Second)
        mDataFinale = New Date(dtpDateEnd.Value.Year, dtpDateEnd.Value.Month, dtpDateEnd.Value.Day, dtpTimeEnd.Value.Hour, dtpTimeEnd.Value.Minute, dtpTimeEnd.Value.Second)
        ' The values are swapped if reversed, so DataIniziale is never later than DataFinale.
        If mDataIniziale > mDataFinale Then
            Dim tmp As Date = mDataFinale
            mDataFinale = mDataIniziale
            mDataIniziale = tmp
        End If
        Me.Close()
    End Sub

    Private Sub chkSelezionaDate_CheckedChanged(sender As Object, e As EventArgs) Handles chkSelezionaDate.CheckedChanged
        ' OK fills both dates whatever this checkbox is set to, so callers must check
        ' SelezionaDate to know whether the dates apply.
        gbDataIniziale.Enabled = chkSelezionaDate.Checked
        gbDataFinale.Enabled = chkSelezionaDate.Checked
    End Sub

    ''' <summary>
    ''' Until OK is clicked, this holds the default Date value and not the range passed to the
    ''' constructor.
    ''' </summary>
    Public ReadOnly Property DataIniziale As Date
        Get
            Return mDataIniziale
        End Get
    End Property

    Public ReadOnly Property DataFinale As Date
        Get
            Return mDataFinale
        End Get
    End Property

    Public ReadOnly Property SelezionaDate As Boolean
        Get
            Return chkSelezionaDate.Checked
        End Get
    End Property

End Class
End Namespace
