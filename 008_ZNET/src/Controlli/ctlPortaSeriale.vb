' A group box user control for editing the serial port settings held in a ParametriCOMSeriale.
' ToCtl copies a parameter object into the combos, radio buttons and timeout box and keeps a
' reference to it, and FromCtl later writes the edited values back into that same object. Every
' edit runs modifica, which refreshes the error marks through the shared ErrorProvider, rechecks
' the port number and raises TextChanged so a host can react. IsOK exposes the port number check.
Imports Landador.Utils.ControlUtils
Imports Landador.Extensions.ControlExtensions
Imports ZNET.Config
Namespace Controlli


Public Class ctlPortaSeriale
    Dim mParPS As ParametriCOMSeriale

    <ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always), _
     ComponentModel.Browsable(True), _
     ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible), _
     ComponentModel.Category("Appearance"), _
     ComponentModel.Description("Titolo del Group Box.")> _
    Public Overrides Property Text() As String
        Set(ByVal value As String)

            gb.Text = value

        End Set
        Get
            Return gb.Text
        End Get
    End Property


    ReadOnly Property IsOK() As Boolean
        Get
            Return portaComIsValid()
        End Get

    End Property

    ''' <summary>
    ''' Shared by modifica and portaComIsValid to flag the port combo and the timeout box.
    ''' </summary>
    Dim mEP As New ErrorProvider(Me)

    Sub New()
        ' in questo punto viene chiamata la procedura Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent

    End Sub

    Public Sub ToCtl(ByVal parPS As ParametriCOMSeriale, ByVal enableParameter As Boolean)
        With parPS
            mParPS = parPS

            cmbPortaCOM.Text = .Porta.ToString
            cmbBaudrate.Text = .BaudRate.ToString
            cmbDataBits.Text = .Lenght.ToString
            cmbStopBits.Text = .StopBit.ToString
            ' Parity is matched against the first three Costante.Parity entries; any other value
            ' leaves the radio buttons as they were.
            Select Case .Parity
                Case Costante.Parity(0)
                    rbNessuna.Checked = True
                Case Costante.Parity(1)
                    rbPari.Checked = True
                Case Costante.Parity(2)
                    rbDispari.Checked = True
            End Select
            txtTimeout.SetValue(.Timeout)

            ' I parametri vengono attivati su specifica richiesta
            cmbBaudrate.Enabled = enableParameter
            cmbDataBits.Enabled = enableParameter
            cmbStopBits.Enabled = enableParameter
            rbPari.Enabled = enableParameter
            rbNessuna.Enabled = enableParameter
            rbDispari.Enabled = enableParameter


        End With

    End Sub
    ''' <summary>
    ''' Writes into mParPS, so ToCtl must have run first. Integer.Parse throws if the port text is
    ''' not a number; check IsOK before calling. A baud rate text that is not a number keeps the stored value.
    ''' </summary>
    Public Sub FromCtl()
        With mParPS
            ' porta COM
            .Porta = Integer.Parse(cmbPortaCOM.Text)
            Dim baud As Integer
            If Integer.TryParse(cmbBaudrate.Text, baud) Then
                .BaudRate = baud
            End If


            ' Data bits and stop bits come from SelectedItem, unlike port and baud, which use
            ' Text, so they rely on an item from the lists filled in ctl_Load being selected; with
            ' nothing selected, CInt of Nothing gives 0.
            .Lenght = CInt(cmbDataBits.SelectedItem)
            .StopBit = CInt(cmbStopBits.SelectedItem)
            ' If no parity button is checked, the stored parity is left unchanged.
            If rbNessuna.Checked Then
                .Parity = Costante.Parity(0)
            ElseIf rbPari.Checked Then
                .Parity = Costante.Parity(1)
            ElseIf rbDispari.Checked Then
                .Parity = Costante.Parity(2)
            End If
            .Timeout = txtTimeout.IntegerValue
        End With
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped in the designer, so the lists are filled only at run time; the timeout box is
        ' capped at 60000.
        If Not Me.DesignMode Then
            txtTimeout.Maximum = 60000
            LoadComboBox(cmbBaudrate, Tabelle.Baudrate)

            LoadComboBox(cmbDataBits, Costante.LunghezzaDati)
            LoadComboBox(cmbStopBits, Costante.StopBit)

        End If

    End Sub


    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPortaCOM.TextChanged, _
        rbDispari.CheckedChanged, rbPari.CheckedChanged, rbNessuna.CheckedChanged, cmbStopBits.SelectedIndexChanged, _
        cmbBaudrate.SelectedIndexChanged, cmbDataBits.SelectedIndexChanged, txtTimeout.ValueChanged


        If Not Me.DesignMode Then

            ' controllo la presenza del Error Provider
            If TypeOf (sender) Is Landador.Controlli.RegExTextBox2 Then
                With DirectCast(sender, Landador.Controlli.RegExTextBox2)
                    If .IsValid Then
                        mEP.SetError(sender, String.Empty)
                    Else
                        mEP.SetError(sender, .GetErrorMessage)
                    End If
                End With
            End If
            ' test della porta COM
            portaComIsValid()

            ' Raising TextChanged on every edit lets a host detect changes without subscribing to
            ' each inner control.
            Me.OnTextChanged(e)
        End If
    End Sub


    ' Test della porta COM
    Private Function portaComIsValid() As Boolean
        Dim comValue As Integer = -1
        ' Only a positive integer passes: "3" is accepted and clears the error, while "0", "-1" or
        ' "COM3" put the PortaNonCorretta message on the combo.
        If Integer.TryParse(cmbPortaCOM.Text, comValue) AndAlso comValue > 0 Then
            mEP.SetError(cmbPortaCOM, String.Empty)
            Return True
        Else
            mEP.SetError(cmbPortaCOM, TestiNs.TestiLoc.Common.PortaNonCorretta)
            Return False
        End If
    End Function

End Class

End Namespace
