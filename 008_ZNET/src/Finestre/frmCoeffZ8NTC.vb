' Computes the three thermistor coefficients of the Steinhart–Hart relation 1/T = A + B·ln R +
' C·(ln R)^3. They come either from a Beta value and R25 over a temperature range or from three
' measured temperature/resistance pairs. Both calculations write the coefficients as Single text
' into three boxes, and the A, B and C properties parse that text back, so the boxes are the only
' store of the result. coefficientiNonValidi is the shared failure path. The assign buttons set
' ToAllChannels and close with OK, leaving A, B, C, CH, ChannelIndex and FromBeta to be read after
' the dialog closes.
Imports ZNET.Finestre
Imports Landador.Extensions

Namespace Finestre
Public Class frmCoeffZ8NTC
    ''' <summary>
    ''' Starts True and changes only when the selected tab changes.
    ''' </summary>
    Private _calculationFromBeta As Boolean = True
    ''' <summary>
    ''' Starts True and is overwritten by whichever assign button closes the dialog.
    ''' </summary>
    Private _toAllChannels As Boolean = True

    Public Property FromBeta() As Boolean
        Get
            Return _calculationFromBeta
        End Get
        Set(ByVal value As Boolean)
            _calculationFromBeta = value
        End Set
    End Property
    Public Property ToAllChannels() As Boolean
        Get
            Return _toAllChannels
        End Get
        Set(ByVal value As Boolean)
            _toAllChannels = value
        End Set
    End Property

    ''' <summary>
    ''' Text that is neither empty nor exactly "NAN" goes to Convert.ToSingle, which uses the
    ''' current culture and throws on text it cannot parse.
    ''' </summary>
    Public ReadOnly Property A() As Single
        Get
            If StringExtensions.IsEmpty(textBoxCoeffA.Text) Or (textBoxCoeffA.Text = "NAN") Then
                Return Single.NaN
            End If
            Return Convert.ToSingle(textBoxCoeffA.Text)
        End Get
    End Property
    Public ReadOnly Property B() As Single
        Get
            If StringExtensions.IsEmpty(textBoxCoeffB.Text) Or (textBoxCoeffB.Text = "NAN") Then
                Return Single.NaN
            End If
            Return Convert.ToSingle(textBoxCoeffB.Text)
        End Get
    End Property
    Public ReadOnly Property C() As Single
        Get
            If StringExtensions.IsEmpty(textBoxCoeffC.Text) Or (textBoxCoeffC.Text = "NAN") Then
                Return Single.NaN
            End If
            Return Convert.ToSingle(textBoxCoeffC.Text)
        End Get
    End Property

    ''' <summary>
    ''' Gives -1 when nothing is selected in the list.
    ''' </summary>
    Public Property CH() As Integer
        Get
            Return cbEnableChResX.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            cbEnableChResX.SelectedIndex = value
        End Set
    End Property
    Public Property ChannelIndex() As Integer
        Get
            Return cbChannels.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            cbChannels.SelectedIndex = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btCalcolaDaBeta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCalcolaDaBeta.Click
        ' Phase I: Calculation of the three temperature from the two temperatures and the Beta param
        Dim Tmin As Double = udLowRange.Value + 273.15 ' Limite minimo del range
        Dim T0 As Double
        Dim Tmax As Double = udHighRange.Value + 273.15 ' Limite massimo del range
        ' T0 is the midpoint of the range. For example, 0 to 50 °C gives Tmin 273.15, Tmax 323.15
        ' and T0 298.15 K.
        T0 = (Tmax - Tmin) / 2 + Tmin
        ' True only when the upper limit is strictly above the lower one; an equal or reversed
        ' range writes NAN instead.
        If ((Tmax > T0) And (T0 > Tmin)) Then
            ' Phase II: calculation of the three resistance
            Dim Rin As Double = udR25.Value * Math.Exp(udBeta.Value * ((1 / Tmin) - (1 / 298.15)))
            Dim R0 As Double
            Dim Rmax As Double = udR25.Value * Math.Exp(udBeta.Value * ((1 / Tmax) - (1 / 298.15)))
            ' This is the same Beta model, written as a division by the reversed exponent. When T0
            ' is 298.15 the exponent is 0, so R0 equals R25.
            R0 = udR25.Value / Math.Exp(udBeta.Value * ((1 / 298.15) - (1 / T0)))


            ' Phase III: calculation of the coefficients 
            Dim Rx As Double = Math.Log(Rin)
            Dim Ry As Double = Math.Log(Rmax)
            Dim Rz As Double = Math.Log(R0)
            Dim invTmin As Double = 1 / Tmin
            Dim invT0 As Double = 1 / T0
            Dim invTmax As Double = 1 / Tmax


            Dim A As Double
            Dim B As Double
            Dim C As Double
            ' The three equations invT = A + B·L + C·L^3 are solved by eliminating A, then B. The
            ' denominators become zero when two of the log-resistances are equal.
            C = ((invTmin - invT0 - ((Rx - Rz) * (invTmin - invTmax)) / (Rx - Ry)) / (Rx ^ 3 - Rz ^ 3 - ((Rx - Rz) * (Rx ^ 3 - Ry ^ 3)) / (Rx - Ry)))
            ' B comes back from the first and third points once C is known, and A comes from the
            ' first point alone.
            B = ((invTmin - invT0 - (C * (Rx ^ 3 - Rz ^ 3))) / (Rx - Rz))
            A = invTmin - C * Rx * Rx * Rx - B * Rx

            ' On NaN the boxes get "NAN", so A, B and C then return NaN and nothing can be assigned.
            If Double.IsNaN(A) Or Double.IsNaN(B) Or Double.IsNaN(C) Then
                coefficientiNonValidi()
            Else
                ' Storing Single text rounds the coefficients, and every later reader (the
                ' properties and Test) sees only the rounded values.
                textBoxCoeffA.Text = CType(A, Single).ToString
                textBoxCoeffB.Text = CType(B, Single).ToString
                textBoxCoeffC.Text = CType(C, Single).ToString

                btTest.Enabled = True
                ' With no channel selected yet, the one-channel button is enabled later by
                ' cbChannels_SelectedIndexChanged.
                If cbChannels.SelectedIndex >= 0 Then
                    btAssignAllChannels.Enabled = True
                    btAssignOneChannel.Enabled = True
                End If
            End If
        Else
            coefficientiNonValidi()
        End If
    End Sub
    ''' <summary>The boxes get "NAN", so A, B and C return NaN, and Test and both Assign buttons are disabled.</summary>
    Private Sub coefficientiNonValidi()
        textBoxCoeffA.Text = "NAN"
        textBoxCoeffB.Text = "NAN"
        textBoxCoeffC.Text = "NAN"
        btTest.Enabled = False
        btAssignAllChannels.Enabled = False
        btAssignOneChannel.Enabled = False
    End Sub
    ''' <summary>
    ''' Each resistance must be positive, since Math.Log gives -Infinity for 0 and NaN for
    ''' negatives. The three resistances must also differ. Here B is eliminated through the first
    ''' and second points instead of the first and third.
    ''' </summary>
    Private Sub btCalcolaDaMisura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCalcolaDaMisura.Click
        ' Phase I: calculation of the three temperature
        Dim T1 As Double = udMisuraTemp1.Value + 273.15
        Dim T2 As Double = udMisuraTemp2.Value + 273.15
        Dim T3 As Double = udMisuraTemp3.Value + 273.15

        Dim R1 As Double = udMisuraR1.Value
        Dim R2 As Double = udMisuraR2.Value
        Dim R3 As Double = udMisuraR3.Value

        Dim Rx As Double = Math.Log(R1)
        Dim Ry As Double = Math.Log(R2)
        Dim Rz As Double = Math.Log(R3)
        Dim invT1 As Double = 1 / T1
        Dim invT2 As Double = 1 / T2
        Dim invT3 As Double = 1 / T3


        Dim A As Double
        Dim B As Double
        Dim C As Double
        C = ((invT1 - invT2 - ((Rx - Ry) * (invT1 - invT3)) / (Rx - Rz)) / (Rx ^ 3 - Ry ^ 3 - ((Rx - Ry) * (Rx ^ 3 - Rz ^ 3)) / (Rx - Rz)))
        B = ((invT1 - invT2 - (C * (Rx ^ 3 - Ry ^ 3))) / (Rx - Ry))
        A = invT1 - C * Rx * Rx * Rx - B * Rx


        If Double.IsNaN(A) Or Double.IsNaN(B) Or Double.IsNaN(C) Then
            coefficientiNonValidi()
        Else
            textBoxCoeffA.Text = CType(A, Single).ToString
            textBoxCoeffB.Text = CType(B, Single).ToString
            textBoxCoeffC.Text = CType(C, Single).ToString

            btTest.Enabled = True
            If cbChannels.SelectedIndex >= 0 Then
                btAssignAllChannels.Enabled = True
                btAssignOneChannel.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Evaluates the relation at the test resistance and converts Kelvin to Celsius. Because the
    ''' fit passes through its three points, a range of 0 to 50 °C tested at R25 returns about 25,
    ''' give or take Single rounding.
    ''' </summary>
    Private Sub btTest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btTest.Click

        Dim currA As Double = Convert.ToSingle(textBoxCoeffA.Text)
        Dim currB As Double = Convert.ToSingle(textBoxCoeffB.Text)
        Dim currC As Double = Convert.ToSingle(textBoxCoeffC.Text)
        Dim resTestTemp As Double
        Dim currR1T1 As Double = CType(udTestR1.Value, Single)
        resTestTemp = (1 / (currA + currB * Math.Log(currR1T1) + (currC * Math.Log(currR1T1) ^ 3))) - 273.15
        txtT1Test.Text = CType(resTestTemp, Single).ToString


    End Sub

    ''' <summary>
    ''' Sets DialogResult to OK before Close so the caller of ShowDialog sees the assignment as
    ''' accepted.
    ''' </summary>
    Private Sub btAssignAllChannels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAssignAllChannels.Click
        ToAllChannels = True
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btAssignOneChannel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAssignOneChannel.Click
        ' False tells the dialog's reader to use ChannelIndex as the single target channel.
        ToAllChannels = False
        If Not StringExtensions.IsEmpty(cbChannels.SelectedIndex.ToString) Then
            ChannelIndex = cbChannels.SelectedIndex
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Handles both events. Any tab other than these two leaves FromBeta at its previous value.
    ''' </summary>
    Private Sub tcCalcoloCoefficienti_TabIndexChanged(sender As Object, e As System.EventArgs) Handles tcCalcoloCoefficienti.TabIndexChanged, tcCalcoloCoefficienti.SelectedIndexChanged
        If tcCalcoloCoefficienti.SelectedTab Is TabPageDaBeta Then
            FromBeta = True
        ElseIf tcCalcoloCoefficienti.SelectedTab Is TabPageDaPunti Then
            FromBeta = False
        End If
    End Sub

    Private Sub cbChannels_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cbChannels.SelectedIndexChanged
        ' A, B and C are read through the properties, so this parses the box text and sees NaN
        ' until a calculation succeeds.
        If Not (Double.IsNaN(A) Or Double.IsNaN(B) Or Double.IsNaN(C)) Then
            ChannelIndex = cbChannels.SelectedIndex
            btAssignOneChannel.Enabled = True
        End If
    End Sub

    Private Sub cbEnableChResX_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cbEnableChResX.SelectedIndexChanged
        ' The channel list stays unusable until a CH choice has been made.
        cbChannels.Enabled = True
        ' Assigning to all channels needs calculated coefficients, as for a single channel.
        btAssignAllChannels.Enabled = Not (Double.IsNaN(A) Or Double.IsNaN(B) Or Double.IsNaN(C))
    End Sub
End Class
End Namespace
