' Shows live readings and fault/alarm states of an S311 module, and runs a repeated read loop
' while the check box is checked. Checking the box attaches OA_Completed to the shared
' asynchronous operation and starts a read. Each completion refreshes the labels and LEDs and, if
' the box is still checked, starts the next read. Unchecking cancels the operation and disables
' the box until the final completion detaches the handler and re-enables it. On Enter, the label
' for the module's input type is highlighted and the temperature unit is set.
Imports System.ComponentModel
Imports ZNET.Risorse
Imports ZNET.Moduli
Imports ZNET.TestiNs

Public Class ctlS311_Test
    Inherits UserControl
    Implements IctlModuloTest

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo

    Private mUsciteModificate As Boolean = False

    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
        MyBase.New()

        InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m

    End Sub

    ''' <summary>
    ''' At design time this returns Nothing. At run time it returns the shared operation from
    ''' Config, so every use below goes through that single object.
    ''' </summary>
    <Browsable(False), _
        EditorBrowsable(EditorBrowsableState.Never), _
        DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            If Me.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

    Private Sub scriviUscite()
        ' Non ci sono uscite
    End Sub

    Private Sub aggiornaDati(ByVal m As Modulo)

        ' The cast is outside the Try, so a module that is not an S311 throws here instead of
        ' being logged.
        Dim ms As S311 = DirectCast(m, S311)
        ' Two decimals are shown, so 3.14159 displays as "3.14".
        Dim formato As String = "0.00"
        Try
            lblValoreDisplay.Text = ms.ValoreDisplay.ToString(formato)
            lblValoreIntegrale.Text = ms.ValoreIntegrale.ToString(formato)
            lblMisPotenziometro.Text = ms.MisuraPotenziometro.ToString(formato)
            lblMisPT100.Text = ms.TemperaturaPT100.ToString(formato)
            lblMisTermocoppia.Text = ms.TemperaturaTermocoppia.ToString(formato)
            lblMisTensione.Text = ms.mVolt.ToString(formato)
            lblMisCorrente.Text = ms.MicroAmpere.ToString(formato)
            lblTempGiuntoFreddo.Text = ms.TemperaturaGiuntoFreddo.ToString(formato)
            lblResistenzaPT100.Text = ms.ResistenzaPT100.ToString(formato)

            ledErroreEEPROM.ColoreRosso = ms.ErroreEEPROM
            ledAvariaTermometro.ColoreRosso = ms.AvariaTermometro
            ledAvariaTermometroInit.ColoreRosso = ms.AvariaTermometroInit
            ledAvariaIntegratore.ColoreRosso = ms.AvariaIntegratore
            ledBurnOut.ColoreRosso = ms.BurnOut
            ledFuoriRangeAlto.ColoreRosso = ms.FuoriRangeAlto
            ledFuoriRangeBasso.ColoreRosso = ms.FuoriRangeBasso
            ledAllarme1.ColoreRosso = ms.Allarme1
            ledAllarme2.ColoreRosso = ms.Allarme2

        Catch exc As Exception
            mLog.WriteError(exc.Message)
        End Try
    End Sub

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked

        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiLoc.frmModuli.FineTest
            ' The handler is attached before the first read starts, so its completion is handled.
            ' It is removed only in OA_Completed, after the box is unchecked.
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, mModulo.GetNewModulo)
        Else
            ' The box stays disabled until OA_Completed runs after the cancel. This prevents a
            ' restart while the old operation is still pending.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Only a non-null result refreshes the display; otherwise the last shown values remain.
        If Not OpAsincrona.ModuloResult Is Nothing Then
            aggiornaDati(OpAsincrona.ModuloResult)
        End If

        If chkAggiorna.Checked Then
            If mUsciteModificate Then
                mUsciteModificate = False
                scriviUscite()
            Else
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, mModulo.GetNewModulo)
            End If
        Else
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Enabled = True
        End If
    End Sub

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As System.EventArgs)
        mUsciteModificate = True
    End Sub

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        ' When the box was checked, clearing it runs CheckedChanged, which already cancels. The
        ' IsRunning check cancels only an operation that is still active.
        chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then OpAsincrona.Cancel()
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkAggiorna.Image = AppRes.Z_Online
        chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        With DirectCast(mModulo, S311)
            lblMisPotenziometro.BackColor = SystemColors.Control
            lblMisPT100.BackColor = SystemColors.Control
            lblMisTensione.BackColor = SystemColors.Control
            lblMisTermocoppia.BackColor = SystemColors.Control
            lblMisCorrente.BackColor = SystemColors.Control
            ' Only one measurement label ends with the Window background, because all were first
            ' reset to Control. For example, 1 selects tension, 2 current, 3 potentiometer, and 4
            ' to 11 thermocouple. Any other value, including 0, selects PT100.
            Select Case .TipoIngresso
                Case 1
                    lblMisTensione.BackColor = SystemColors.Window
                Case 2
                    lblMisCorrente.BackColor = SystemColors.Window
                Case 3
                    lblMisPotenziometro.BackColor = SystemColors.Window
                Case 4, 5, 6, 7, 8, 9, 10, 11
                    lblMisTermocoppia.BackColor = SystemColors.Window
                Case Else
                    lblMisPT100.BackColor = SystemColors.Window
            End Select

            If (.IsFahrenheit) Then
                lblUdmTermocoppia.Text = "°F"
            Else
                lblUdmTermocoppia.Text = "°C"
            End If

            ' The PT100 unit copies the thermocouple unit, so both follow IsFahrenheit.
            lblUdmPT100.Text = lblUdmTermocoppia.Text

        End With

    End Sub

End Class
