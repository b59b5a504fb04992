''' <summary>
''' Lets the user pick a start date, a time scale and a sampling frequency for a histogram period.
''' The scale combo's value is a day count. Changing the scale reloads the frequency list that fits
''' it. Scale and date changes push start and end dates into TrendControl. Frequency and date
''' changes are reported to the host through TextChanged, and the back and forward buttons shift the
''' start date by one period.
''' </summary>
Friend Class ctlSTIstogramma

    ''' <summary>
    ''' Exposes the list position of the chosen frequency rather than its bound value, so it depends
    ''' on the row order of the loaded frequency table.
    ''' </summary>
    Friend Property Intervallo() As Integer
        Get
            Return cbFrequenza.SelectedIndex
        End Get
        Set(ByVal Value As Integer)
            cbFrequenza.SelectedIndex = Value
        End Set
    End Property

    Friend Property Scala() As Integer
        Get
            Return cbScalaTemp.SelectedIndex
        End Get
        Set(ByVal Value As Integer)
            cbScalaTemp.SelectedIndex = Value
        End Set
    End Property

    Friend Property DataInizio() As System.DateTime
        Get
            Return dateStart.Value
        End Get
        Set(ByVal Value As System.DateTime)
            dateStart.Value = Value
        End Set
    End Property

    ''' <summary>
    ''' The end is the start plus the scale's day count; for example, a 7-day scale starting on the
    ''' 1st ends on the 8th.
    ''' </summary>
    Friend ReadOnly Property DataFine() As System.DateTime
        Get
            Return DateStart.Value.AddDays(CInt(cbScalaTemp.SelectedValue))
        End Get
    End Property

    ''' <summary>
    ''' Each member equals the period length in days and is compared with the values bound in the
    ''' scale combo.
    ''' </summary>
    Private Enum EnumScale
        Giornaliera = 1
        Settimanale = 7
        Mensile = 30
        Trimestrale = 90
        Annuale = 365
    End Enum

    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        'Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent()
        Funzioni.SetDataSourceCombo(cbScalaTemp, Config.Tabelle.Scale)
        cbScalaTemp.SelectedValue = CInt(EnumScale.Giornaliera)
        Funzioni.SetDataSourceCombo(cbFrequenza, Config.Tabelle.FrequenzeGiornaliere)

        ' The handler is attached only after the default selection is set, so loading the defaults
        ' does not run it.
        AddHandler cbScalaTemp.SelectedValueChanged, AddressOf cbScalaTemp_SelectedValueChanged
    End Sub

    Private Sub cbScalaTemp_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A value outside the enum leaves the frequency list unchanged but still updates the end
        ' date.
        Select Case CType(cbScalaTemp.SelectedValue, EnumScale)
            Case EnumScale.Giornaliera
                Funzioni.SetDataSourceCombo(cbFrequenza, Config.Tabelle.FrequenzeGiornaliere)
            Case EnumScale.Settimanale
                Funzioni.SetDataSourceCombo(cbFrequenza, Config.Tabelle.FrequenzeSettimanali)
            Case EnumScale.Mensile
                Funzioni.SetDataSourceCombo(cbFrequenza, Config.Tabelle.FrequenzeMensili)
            Case EnumScale.Trimestrale
                Funzioni.SetDataSourceCombo(cbFrequenza, Config.Tabelle.FrequenzeTrimestrali)
            Case EnumScale.Annuale
                Funzioni.SetDataSourceCombo(cbFrequenza, Config.Tabelle.FrequenzeAnnuali)
        End Select
        TrendControl.mDataEnd = (DateStart.Value).AddDays(CInt(cbScalaTemp.SelectedValue))
    End Sub

    Private Sub cbFrequenza_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbFrequenza.SelectedValueChanged
        Me.OnTextChanged(e)
    End Sub


    Private Sub DateStart_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateStart.ValueChanged
        ' Keeps TrendControl's window in step with the picker before notifying the host.
        TrendControl.mDataStart = dateStart.Value
        TrendControl.mDataEnd = (DateStart.Value).AddDays(CInt(cbScalaTemp.SelectedValue))
        Me.OnTextChanged(e)
    End Sub

    Private Sub btnIndietro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIndietro.Click
        If (DateStart.Value.AddMonths(-1) >= Date.MinValue) AndAlso (DateStart.Value.AddDays(-CInt(cbScalaTemp.SelectedValue)) >= Date.MinValue) Then
            ' Scales longer than a week (30, 90, 365) step one calendar month, while daily and
            ' weekly step their own length; for example, weekly goes from the 10th back to the
            ' 3rd.
            If CInt(cbScalaTemp.SelectedValue) > EnumScale.Settimanale Then
                DateStart.Value = DateStart.Value.AddMonths(-1)
            Else
                DateStart.Value = DateStart.Value.AddDays(-CInt(cbScalaTemp.SelectedValue))
            End If
        End If
    End Sub

    Private Sub btnAvanti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAvanti.Click
        If (DateStart.Value.AddMonths(1) <= Date.MaxValue) AndAlso (DateStart.Value.AddDays(CInt(cbScalaTemp.SelectedValue)) <= Date.MaxValue) Then
            If CInt(cbScalaTemp.SelectedValue) > EnumScale.Settimanale Then
                ' Assigning the date fires DateStart_ValueChanged, which refreshes TrendControl's
                ' dates and raises TextChanged.
                DateStart.Value = DateStart.Value.AddMonths(1)
            Else
                DateStart.Value = DateStart.Value.AddDays(CInt(cbScalaTemp.SelectedValue))
            End If
        End If
    End Sub

End Class
