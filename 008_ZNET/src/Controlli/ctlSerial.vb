' A WinForms user control that edits the settings of one serial port of a TWS device. Init fills
' the combo boxes and numeric ranges according to the device family and port number, then TwsToCtl
' copies the port object's values into the controls; CtlToTws writes them back. UpdateSettings
' enforces per-port mode rules and may overwrite the port's Mode and Task before they are shown.
' Every edit raises TextChanged so the host can react, and the host reports overlapping slave
' ranges back through SetModbusRangeOK. Init must run first, because it stores the port and its
' parent device used by every other method.
Imports Landador.Extensions
Imports Landador.Utils

Namespace Controlli
Public Class ctlSerial
    Inherits System.Windows.Forms.UserControl

#Region " Attributi "
    Private mSerial      As TWS.SerialTWS
    Private mTWS         As TWS
    Private mTaskTable   As DataTable
    ''' <summary>
    ''' Bound to this control and used only to flag udLastSlave when the host reports overlapping
    ''' slave ranges.
    ''' </summary>
    Private mEP          As New ErrorProvider(Me)
#End Region

#Region " Costruttore "
    Public Sub New()
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        ' Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent
    End Sub
#End Region

#Region " Load "
    Private Sub ctlLoad(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
#End Region

#Region " Inizializza "
    Public Sub Init(serial As TWS.SerialTWS)
        If Not Me.DesignMode Then
            udFirstSlave.Maximum = 250
            udLastSlave.Maximum = 250

            mSerial = serial
            mTWS = serial.Parent

            ' Works on a copy so that deleting a row for TWS5 devices does not alter the shared
            ' language table; the third task entry is removed for those devices.
            mTaskTable = Config.TabLingua.SerialTask.Copy
            If mTWS.IsTWS5 Then
                mTaskTable.Rows(2).Delete()
            End If

            ControlUtils.LoadComboBox(cmbTask, mTaskTable)
            ControlUtils.LoadComboBox(cmbBaudrate, Config.Tabelle.Baudrate)

            ' A panel that shows the port again after a target change fills it once more.
            cmbDataBit.Items.Clear()
            cmbStopBit.Items.Clear()
            cmbMode.Items.Clear()
            cmbDataBit.Items.Add(7)
            cmbDataBit.Items.Add(8)

            cmbStopBit.Items.Add(1)
            cmbStopBit.Items.Add(2)

            ControlUtils.LoadComboBox(cmbParity, Config.TabLingua.StrParity)

            ' Item positions follow the enum order, because the selected index is stored directly
            ' as Mode (index 0 RS485, index 1 RS232), except on the S6001 first port.
            cmbMode.Items.Add(TWS.ModeSerialTWS.RS485.ToString)
            cmbMode.Items.Add(TWS.ModeSerialTWS.RS232.ToString)
            ' A third item is added only in some cases: MBUS on TWS4 devices that have it,
            ' otherwise USB from port 2 on TWS4 or from port 3 on other families.
            If mSerial.Parent.IsTWS4_Family Then
                If mSerial.Parent.hasMbus Then
                    cmbMode.Items.Add("MBUS")
                Else
                    If mSerial.Number >= 2 Then cmbMode.Items.Add(TWS.ModeSerialTWS.USB.ToString)
                End If
            Else
                If mSerial.Number >= 3 Then cmbMode.Items.Add(TWS.ModeSerialTWS.USB.ToString)
            End If

            ' Parameter slots 0, 1 and 2 give the bounds for timeout, retry count and delay
            ' respectively.
            With Config.Costante.TWS
                udRetry.Minimum = .Parametro(1).Min
                udRetry.Maximum = .Parametro(1).Max

                txtTimeout.Minimum = .Parametro(0).Min
                txtTimeout.Maximum = .Parametro(0).Max

                txtDelay.Minimum = .Parametro(2).Min
                txtDelay.Maximum = .Parametro(2).Max
            End With


        End If
        ' Runs even in design mode, after the lists are filled, so the controls show the port's
        ' current values.
        TwsToCtl()
    End Sub
#End Region

#Region " Tws <-> Ctl "
    Public Sub TwsToCtl()
        ' Called first so that any mode or task forced by UpdateSettings is what gets displayed.
        UpdateSettings()
        With mSerial
            cmbTask.SelectedIndex = .Task
            cmbBaudrate.SelectedItem = .BaudRate.ToString
            cmbDataBit.SelectedItem = CInt(.Length)
            cmbStopBit.SelectedItem = CInt(.StopBit)
            cmbParity.SelectedIndex = .Parity
            ' On the S6001 first port UpdateSettings drops the first mode item, so indices shift
            ' down by one: Mode 2 is shown at index 1.
            If mTWS.IsS6001 AndAlso mSerial.Number = 0 AndAlso (.Mode > 0 OrElse cmbMode.Items.Count > 2) Then
                cmbMode.SelectedIndex = .Mode - 1
            Else
                cmbMode.SelectedIndex = .Mode
            End If

            txtTimeout.SetValue(.RequestTimeout)
            txtDelay.SetValue(.Delay)
            udRetry.SetValue(.RequestNtry)

            udFirstSlave.SetValue(.FirstSlave)
            udLastSlave.SetValue(.LastSlave)

            udSlaveAddress.SetValue(.SlaveAddress)
        End With
    End Sub
    Public Sub CtlToTws()
        With mSerial
            .Task = cmbTask.SelectedIndex
            .BaudRate = CType(cmbBaudrate.SelectedItem, Integer)
            .Length = CInt(cmbDataBit.SelectedItem)
            .StopBit = CInt(cmbStopBit.SelectedItem)
            .Parity = cmbParity.SelectedIndex
            ' Reverses the S6001 shift: index 0 is stored as Mode 1 and index 1 as Mode 2; higher
            ' indices are stored unchanged.
            If mTWS.IsS6001 AndAlso mSerial.Number = 0 AndAlso cmbMode.SelectedIndex < 2 Then
                .Mode = cmbMode.SelectedIndex + 1
            Else
                .Mode = cmbMode.SelectedIndex
            End If

            .RequestTimeout = CInt(txtTimeout.Value)
            .Delay = CInt(txtDelay.Value)
            .RequestNtry = CInt(udRetry.Value)

            .FirstSlave = udFirstSlave.Value
            .LastSlave = udLastSlave.Value

            .SlaveAddress = udSlaveAddress.Value
        End With
    End Sub
#End Region

#Region " Update "
    ''' <summary>
    ''' Writes forced modes straight into the port object, so the model changes even if CtlToTws is
    ''' never called.
    ''' </summary>
    Public Sub UpdateSettings()
        cmbTask.Enabled = True
        Visible = mSerial.Exist
        If mTWS.IsTWS4_Family Then
            If mTWS.IsMiniRTU Then
                Select Case mSerial.Number
                    Case 0
                        cmbMode.Enabled = False
                        mSerial.Mode = TWS.ModeSerialTWS.RS485
                    Case 1
                        cmbMode.Enabled = True
                    Case 2
                        cmbMode.Enabled = False
                        mSerial.Mode = TWS.ModeSerialTWS.USB
                End Select
            Else
                Select Case mSerial.Number
                    Case 0
                        cmbMode.Enabled = True
                        Select Case mTWS.Target
                            Case TWS.TargetType.S6001
                                ' The count check makes the removal happen at most once; after it
                                ' the list holds two items and later calls skip this block.
                                If cmbMode.Items.Count > 2 Then
                                    cmbMode.Items.RemoveAt(0)
                                    ' Removing the selected item leaves no selection, so it is
                                    ' restored from Mode with the same one-step offset used in
                                    ' TwsToCtl.
                                    If cmbMode.SelectedIndex = -1 Then
                                        If mSerial.Mode > 0 Then
                                            cmbMode.SelectedIndex = mSerial.Mode - 1
                                        End If
                                    End If
                                End If
                        End Select
                    Case 1, 2
                        cmbMode.Enabled = False
                        mSerial.Mode = TWS.ModeSerialTWS.RS485
                    Case 3
                        cmbMode.Enabled = False
                        mSerial.Mode = TWS.ModeSerialTWS.USB
                End Select
            End If
        Else
            Select Case mSerial.Number
                Case 0
                    cmbMode.Enabled = True
                Case 1, 2, 3
                    cmbMode.Enabled = False
                    mSerial.Mode = TWS.ModeSerialTWS.RS485
            End Select
            ' When PPP uses this port, the port is locked to the Libera task and RS232, and index
            ' 1 is the RS232 item in the list.
            With mTWS.ParametriTws5
                If .PPP AndAlso
                    .PPPSerialPort = mSerial.Number Then
                    cmbTask.Enabled = False
                    mSerial.Task = TWS.SerialTask.Libera
                    mSerial.Mode = TWS.ModeSerialTWS.RS232
                    cmbMode.SelectedIndex = 1
                    cmbMode.Enabled = False
                End If
            End With
        End If
        lblMbusDisclaimer.Visible = True
        ' The MBUS note is hidden when the device has no disclaimer, or on any port after the
        ' first whose mode is locked.
        If Not mTWS.hasMbusDisclaimer Or (cmbMode.Enabled = False AndAlso mSerial.Number > 0) Then
            lblMbusDisclaimer.Visible = False
        End If
    End Sub
    Public ReadOnly Property Task As TWS.SerialTask
        Get
            Return cmbTask.SelectedIndex
        End Get
    End Property
    ''' <summary>
    ''' An empty string clears the error icon; the host decides whether ranges overlap across ports.
    ''' </summary>
    Public Sub SetModbusRangeOK(value As Boolean)
        If value Then
            mEP.SetError(udLastSlave, String.Empty)
        Else
            mEP.SetError(udLastSlave, "Indirizzi sovrapposti!")
        End If
    End Sub
    Public ReadOnly Property FirstSlave As Integer
        Get
            Return Decimal.ToInt32(udFirstSlave.Value)
        End Get
    End Property
    Public ReadOnly Property LastSlave As Integer
        Get
            Return Decimal.ToInt32(udLastSlave.Value)
        End Get
    End Property
#End Region

#Region " Events "
    ''' <summary>
    ''' Forwards every settings change as TextChanged, which the host can use as a generic
    ''' "modified" signal.
    ''' </summary>
    Private Sub modificato(sender As Object, e As System.EventArgs) Handles udSlaveAddress.ValueChanged, txtDelay.ValueChanged, txtTimeout.ValueChanged, udRetry.ValueChanged, cmbBaudrate.SelectedIndexChanged, cmbDataBit.SelectedIndexChanged, cmbParity.SelectedIndexChanged, cmbStopBit.SelectedIndexChanged, cmbMode.SelectedIndexChanged
        OnTextChanged(e)
    End Sub
    Private Sub firstLastSlave_ValueChanged(sender As Object, e As EventArgs) Handles udFirstSlave.ValueChanged, udLastSlave.ValueChanged
        ' Keeps first ≤ last by moving the other control. Example: first 10, last 5 with first
        ' edited sets last to 10. That assignment re-enters this handler, finds no conflict, and
        ' raises TextChanged a second time.
        If udFirstSlave.Value > udLastSlave.Value Then
            If sender Is udFirstSlave Then
                udLastSlave.Value = udFirstSlave.Value
            Else
                udFirstSlave.Value = udLastSlave.Value
            End If
        End If
        OnTextChanged(e)
    End Sub
    Private Sub cmbTask_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbTask.SelectedIndexChanged
        OnTextChanged(e)
        ' Task index 1 enables the polling fields (timeout, retry, slave range, delay), index 0
        ' disables the line settings, and index 2 shows the slave address.
        Dim timeoutActive As Boolean = (cmbTask.SelectedIndex = 1)
        txtTimeout.Enabled = timeoutActive
        udRetry.Enabled = txtTimeout.Enabled
        udFirstSlave.Enabled = txtTimeout.Enabled
        udLastSlave.Enabled = txtTimeout.Enabled
        txtDelay.Enabled = txtTimeout.Enabled
        cmbBaudrate.Enabled = (cmbTask.SelectedIndex <> 0)
        cmbDataBit.Enabled = cmbBaudrate.Enabled
        cmbStopBit.Enabled = cmbBaudrate.Enabled
        cmbParity.Enabled = cmbBaudrate.Enabled
        lblSlaveAddress.Visible = (cmbTask.SelectedIndex = 2)
        udSlaveAddress.Visible = (cmbTask.SelectedIndex = 2)
    End Sub
    ''' <summary>
    ''' Reads and writes the caption of the group box around the port's controls.
    ''' </summary>
    Public Property Title As String
        Get
            Return Me.grpSeriale.Text
        End Get
        Set(value As String)
            Me.grpSeriale.Text = value
        End Set
    End Property
#End Region

#Region " Fix mouse wheel su numericUpDown "
    ''' <summary>
    ''' Marks wheel events as handled, so scrolling over the form does not change values or
    ''' selections. This relies on the event arguments being HandledMouseEventArgs.
    ''' </summary>
    Private Sub disableMouseWheel(sender As Object, e As MouseEventArgs) Handles _
        udFirstSlave.MouseWheel, udLastSlave.MouseWheel, udSlaveAddress.MouseWheel, txtTimeout.MouseWheel, txtDelay.MouseWheel, udRetry.MouseWheel, cmbParity.MouseWheel, cmbBaudrate.MouseWheel, cmbMode.MouseWheel, cmbTask.MouseWheel, cmbStopBit.MouseWheel, cmbDataBit.MouseWheel
        DirectCast(e, HandledMouseEventArgs).Handled = True
    End Sub
#End Region

End Class
End Namespace
