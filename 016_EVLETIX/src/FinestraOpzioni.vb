''' <summary>
''' Shows a window that summarises one trend channel: its colour, description, unit, scale limits,
''' the time span read from TrendControl, and the statistics that Funzioni.Calcoli computes from the
''' data table. The parameterised constructor fills every label after InitializeComponent has
''' created them, while the empty constructor leaves the designer defaults.
''' </summary>
Class FinestraOpzioni

    Private mCanale As String
    Public Property Canale() As String
        Get
            Return mCanale
        End Get
        Set(ByVal Value As String)
            mCanale = Value
        End Set
    End Property

    Private mPenna As ctlPenna

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Sub New(ByVal tDati As DataTable, ByVal canale As String, ByVal colore As Color, ByVal penna As ctlPenna, _
                   ByVal Desc As String, ByVal UdM As String, ByVal BeginScale As Double, ByVal EndScale As Double)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        lblColore.BackColor = colore
        mCanale = canale
        OpzAnalogiche.Text = canale
        mPenna = penna
        lblDataStart.Text = TrendControl.mDataStart.ToString
        lblDataStop.Text = TrendControl.mDataEnd.ToString
        ' The same bracketed unit, such as "[ bar ]", labels all three statistics.
        lblMaxUM.Text = "[ " & UdM & " ]"
        lblMedUM.Text = "[ " & UdM & " ]"
        lblMinUM.Text = "[ " & UdM & " ]"

        lblDesc.Text = Desc
        lblBeginScale.Text = BeginScale.ToString
        lblEndScale.Text = EndScale.ToString

        Dim values() As String
        ' The result is read by position (0 maximum, 1 mean, 2 minimum, 3 deviation), so Calcoli
        ' must return at least four strings.
        values = Funzioni.Calcoli(canale, tDati)

        lblMax.Text = values(0)
        lblMedia.Text = values(1)
        lblMin.Text = values(2)
        lblDeviazioneNum.Text = values(3)
    End Sub

#Region " Loader "

    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

#End Region

End Class
