Namespace McLog

    ''' <summary>
    ''' Controllo che mostra i messaggi di un Log: una lista con menu contestuale per svuotarla
    ''' e per attivare lo scorrimento automatico. Il Log creato su questo controllo vi si collega
    ''' da solo.
    ''' </summary>
    Public Class LoggerControl
        Inherits UserControl

#Region "Campi"
        ''' <summary>
        ''' The Log constructor looks for the first ListView inside the control it is given, and
        ''' this list is the only child, so every message written by a Log built on this control
        ''' lands here.
        ''' </summary>
        Friend WithEvents lvErrori As ListView
        Private WithEvents mnuCancella As ToolStripMenuItem
        Private WithEvents mnuAutoscroll As ToolStripMenuItem
        Private ReadOnly mMenu As ContextMenuStrip
        Private mLog As Log
#End Region

        Public Sub New()
            ' The three columns are added here, and Log adds its own columns only to a list that
            ' has none, so it keeps these.
            lvErrori = New ListView With {
                .Name = "lvErrori",
                .Dock = DockStyle.Fill,
                .View = View.Details,
                .FullRowSelect = True,
                .HideSelection = False,
                .HeaderStyle = ColumnHeaderStyle.Nonclickable}
            lvErrori.Columns.Add("Data/Ora", 130)
            lvErrori.Columns.Add("Tipo", 80)
            lvErrori.Columns.Add("Messaggio", 600)
            mnuCancella = New ToolStripMenuItem("Cancella")
            ' Starts checked to match the Log's default Autoscroll of True; the Log setter then
            ' copies the real value.
            mnuAutoscroll = New ToolStripMenuItem("Autoscroll") With {.Checked = True}
            mMenu = New ContextMenuStrip()
            mMenu.Items.AddRange(New ToolStripItem() {mnuCancella, mnuAutoscroll})
            ' The menu is attached to the list rather than to the UserControl, because the list
            ' fills the control and receives the right clicks.
            lvErrori.ContextMenuStrip = mMenu
            Me.Controls.Add(lvErrori)
        End Sub

        ''' <summary>Il Log che scrive in questo controllo.</summary>
        <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
        Public Property Log() As Log
            Get
                Return mLog
            End Get
            Set(ByVal value As Log)
                mLog = value
                ' The check mark follows the Autoscroll of the newly attached Log; assigning
                ' Nothing leaves it as it was.
                If mLog IsNot Nothing Then mnuAutoscroll.Checked = mLog.Autoscroll
            End Set
        End Property

        ''' <summary>Mostra o nasconde la voce Autoscroll del menu.</summary>
        <System.ComponentModel.DefaultValue(True)>
        Public Property ShowAutoscroll() As Boolean
            Get
                ' Available reads back the value that was set even while the menu is closed,
                ' whereas Visible also depends on the menu being shown.
                Return mnuAutoscroll.Available
            End Get
            Set(ByVal value As Boolean)
                mnuAutoscroll.Available = value
            End Set
        End Property

        Private Sub mnuCancella_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCancella.Click
            If mLog IsNot Nothing Then
                ' Cancella marshals to the list's thread with BeginInvoke when needed. Without a
                ' Log, the click is already on the UI thread, so the list is cleared directly.
                mLog.Cancella()
            Else
                lvErrori.Items.Clear()
            End If
        End Sub

        Private Sub mnuAutoscroll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAutoscroll.Click
            ' The check is toggled by hand because CheckOnClick is not set. The Log then uses the
            ' new value in aggiungiRiga to decide whether to call EnsureVisible.
            mnuAutoscroll.Checked = Not mnuAutoscroll.Checked
            If mLog IsNot Nothing Then mLog.Autoscroll = mnuAutoscroll.Checked
        End Sub

    End Class

End Namespace
