' A user control for editing the parameters of a serial COM port. ToCtl keeps a reference to a
' ParametriCOMSeriale object and fills the combos, parity radio buttons and timeout box from it.
' FromCtl writes the edited values back into that same object, so ToCtl must run first. Every edit
' goes through modifica, which refreshes the error icons and raises TextChanged so the host can
' re-read IsOK.
Imports Landador.DriverIO

Imports TestiLoc = ZNET.TestiNs.TestiLoc
Imports Mdl = Landador.DriverIO

Public Class ctlPortaSeriale

    ''' <summary>
    ''' Holds the object given to ToCtl; FromCtl writes into it, so it is Nothing until ToCtl runs.
    ''' </summary>
    Private mParPS As ParametriCOMSeriale
    Private EP As New System.Windows.Forms.ErrorProvider(Me)

    <System.ComponentModel.Category("Appearance"), System.ComponentModel.Browsable(True), _
    System.ComponentModel.Description("Titolo del Group Box."), System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property Text() As String
        Get
            Return gb.Text
        End Get
        Set(ByVal Value As String)
            gb.Text = Value
        End Set
    End Property


    Public ReadOnly Property IsOK() As Boolean
        Get
            ' Stop bits and parity are not checked here. Calling PortaComIsValid also refreshes
            ' the port error icon as a side effect.
            Return txtTimeout.IsValid AndAlso PortaComIsValid() AndAlso cmbBaudrate.SelectedIndex >= 0 AndAlso cmbDataBits.SelectedIndex >= 0
        End Get
    End Property

    ''' <summary>
    ''' Trasferisce del controllo
    ''' finestra di dialogo
    ''' </summary>
    ''' <param name="parPS">Variabile con i parametri</param>
    ''' <param name="enableParameter">Indica se i parametri sono modificabili oppure no</param>
    Public Sub ToCtl(ByVal parPS As ParametriCOMSeriale, ByVal enableParameter As Boolean)
        mParPS = parPS

        With mParPS
            cmbPortaCOM.Text = .Porta.ToString
            cmbBaudrate.Text = .BaudRate.ToString
            cmbDataBits.Text = .Lenght.ToString
            cmbStopBits.Text = .StopBit.ToString
            ' If the value matches none of the first three Parity entries, no radio button is
            ' changed and the previous choice stays.
            Select Case .Parity
                Case ZNET.Config.Costante.Parity(0)
                    rbNessuna.Checked = True
                Case ZNET.Config.Costante.Parity(1)
                    rbPari.Checked = True
                Case ZNET.Config.Costante.Parity(2)
                    rbDispari.Checked = True
            End Select
            ' Only baud rate, data bits, stop bits and parity follow enableParameter below; the
            ' port and timeout stay editable.
            txtTimeout.Text = .Timeout.ToString
            ' Serve per il TreeDriver
            cmbBaudrate.Enabled = enableParameter
            cmbDataBits.Enabled = enableParameter
            cmbStopBits.Enabled = enableParameter
            rbPari.Enabled = enableParameter
            rbNessuna.Enabled = enableParameter
            rbDispari.Enabled = enableParameter

        End With
    End Sub

    ''' <summary>
    ''' Trasferisce del form
    ''' finestra di dialogo
    ''' </summary>
    Public Sub FromCtl()
        With mParPS
            ' Integer.Parse throws on non-numeric text, so IsOK should be true before calling
            ' this. With no data or stop bit item selected, CInt(Nothing) gives 0.
            .Porta = Integer.Parse(cmbPortaCOM.Text)
            .BaudRate = Integer.Parse(cmbBaudrate.Text)
            .Lenght = CInt(cmbDataBits.SelectedItem)
            .StopBit = CInt(cmbStopBits.SelectedItem)
            ' With no radio button checked, Parity keeps its earlier value.
            If rbNessuna.Checked Then
                .Parity = ZNET.Config.Costante.Parity(0)
            ElseIf rbPari.Checked Then
                .Parity = ZNET.Config.Costante.Parity(1)
            ElseIf rbDispari.Checked Then
                .Parity = ZNET.Config.Costante.Parity(2)
            End If
            ' Half_Duplex is always reset to the first HalfDuplex entry, whatever it held before.
            .Half_Duplex = ZNET.Config.Costante.HalfDuplex(0)
            .Timeout = Integer.Parse(txtTimeout.Text)
        End With
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Esce subito se e’ in esecuzione Designer 
        If Me.DesignMode Then Exit Sub
        ' Baudrate
        Config.CaricaCombo(cmbBaudrate, ZNET.Config.Tabelle.Baudrate)
        ' cmbPortaCOM
        For CP As Integer = 1 To 32
            ' Only ports 1 to 32 that IsPortAvailable reports are listed, but ToCtl can still set
            ' a port number that is not in the list.
            If Mdl.RS232.IsPortAvailable(CP) Then cmbPortaCOM.Items.Add(CP)
        Next
        ' cmbDataBits
        Config.CaricaCombo(cmbDataBits, ZNET.Config.Costante.LunghezzaDati)
        ' cmbStopBits
        Config.CaricaCombo(cmbStopBits, ZNET.Config.Costante.StopBit)
    End Sub

    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPortaCOM.TextChanged, cmbBaudrate.SelectedIndexChanged, txtTimeout.TextChanged, rbDispari.CheckedChanged, rbNessuna.CheckedChanged, rbPari.CheckedChanged, cmbDataBits.SelectedIndexChanged, cmbStopBits.SelectedIndexChanged
        ' Esce subito se e’ in esecuzione Designer 
        If Me.DesignMode Then Exit Sub

        ' The timeout box is the only sender that carries its own validation message.
        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            Dim txt As Landador.Controlli.RegExTextBox2 = CType(sender, Landador.Controlli.RegExTextBox2)
            If txt.IsValid Then
                EP.SetError(txt, String.Empty)
            Else
                EP.SetError(txt, txt.GetErrorMessage)
            End If
        End If

        ' The result is discarded; the call only updates the port error icon.
        PortaComIsValid()

        ' Raising TextChanged after each edit lets the container re-check IsOK.
        Me.OnTextChanged(e)
    End Sub

    Private Function PortaComIsValid() As Boolean
        Dim Porta As Integer = -1
        ' For example, "3" passes, while "0", "-1" or "COM3" show the error.
        If Not Integer.TryParse(cmbPortaCOM.Text, Porta) OrElse Porta <= 0 Then
            EP.SetError(cmbPortaCOM, ZNET.TestiNs.TestiLoc.Common.PortaNonCorretta)
            Return False
        Else
            EP.SetError(cmbPortaCOM, String.Empty)
            Return True
        End If
    End Function

End Class
