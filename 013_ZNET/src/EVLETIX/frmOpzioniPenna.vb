Namespace EVLETIX
''' <summary>
''' Read-only window for one pen. Its fields are filled once, in the constructor, and are never
''' refreshed.
''' </summary>
Friend Class frmOpzioniPenna

  Private mCanale As String
  Private mPenna As ctlPenna

  ''' <summary>
  ''' This constructor leaves Canale and the pen unset.
  ''' </summary>
  Sub New()
    ' Chiamata richiesta da Progettazione Windows Form.
    InitializeComponent()
  End Sub

  Property Canale() As String
    Get
      Return mCanale
    End Get
    Set(ByVal value As String)
      mCanale = value
    End Set
  End Property

  Sub New(ByVal trendControl As TrendControl, ByVal penna As ctlPenna)
    ' Chiamata richiesta da Progettazione Windows Form.
    InitializeComponent()

    Dim canaleRow As ChannelTable = penna.ChannelRow

    ' Three fixed decimals, so 12.3456 is shown as 12.346.
    Dim Formato As String = "0.000"

    ' Impostazione della label al colore in questione
    Me.Text = canaleRow.Name
    Me.lblColore.BackColor = penna.Colore

    mCanale = canaleRow.Name
    mPenna = penna

    '' Impostazione delle labels
    lblDescrizione.Text = canaleRow.Description
    lblUdm.Text = canaleRow.UdM
    lblBeginScale.Text = canaleRow.BeginningScale.ToString(Formato)
    lblEndScale.Text = canaleRow.EndScale.ToString(Formato)

    lblDataStart.Text = trendControl.DateStart.ToString()
    lblDataStop.Text = trendControl.DateEnd.ToString()

    '' Calcolo di MIN, MED, MAX e carico le labels....
    Dim datiCalcolati() As Double = Funzioni.Calcoli(canaleRow.Name, trendControl.mDati)
    ' These labels assume index 0 is the maximum, 1 the mean, 2 the minimum and 3 the standard
    ' deviation.
    lblMax.Text = datiCalcolati(0).ToString(Formato)
    lblMedia.Text = datiCalcolati(1).ToString(Formato)
    lblMin.Text = datiCalcolati(2).ToString(Formato)
    lblDeviazioneNum.Text = datiCalcolati(3).ToString(Formato)

    canaleRow = Nothing
  End Sub

  Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
    Me.Close()
  End Sub
End Class
End Namespace
