' Lets the user pick the modem's serial port and line settings and saves them to the global
' configuration. On load, modems are read from WMI into modemDT, which then fills the modem list
' and filters the COM port list, so it must be filled before either is built. The port box and the
' modem box follow each other through their change handlers. OK parses the fields back into
' Config.ParametriPsModem and saves the global settings.
Imports System.Management
Imports System
Imports C1.Win.C1List

Public Class frmSetComModem
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One row per detected modem, with its COM port number as ID and its caption; used by the load
    ''' code, portIsModem and both combo handlers.
    ''' </summary>
    Private modemDT As ZNET.DS.TabelleDS.ModemDataTable
    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.F1 Then
            Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim parametri As ParametriCOMSeriale

        Me.Icon = Res.CommonRes.IconZNET

        modemDT = findModem()

        Config.CaricaCombo(cmbBaudrate, Config.Tabelle.Baudrate)

        With cmbModem
            .HoldFields()
            ' Column 0 (the port ID) is the value and column 1 (the caption) is the text shown, so
            ' SelectedValue is a COM port number.
            .ValueMember = modemDT.Columns(0).ToString()
            .DisplayMember = modemDT.Columns(1).ToString()
            .DataSource = modemDT

        End With

        ' Only ports 1 to 16 are probed, and a port is listed only if it is available and a
        ' detected modem is attached to it; with no modems found the list stays empty.
        For i = 1 To 16
            If Landador.DriverIO.RS232.IsPortAvailable(i) AndAlso portIsModem(i) Then
                cmbPortaCOM.Items.Add(i)
            End If
        Next

        For i = 0 To Config.Costante.LunghezzaDati.Length - 1
            cmbDataBits.Items.Add(Config.Costante.LunghezzaDati(i))
        Next
        For i = 0 To Config.Costante.StopBit.Length - 1
            cmbStopBits.Items.Add(Config.Costante.StopBit(i))
        Next

        parametri = Config.ParametriPsModem

        cmbPortaCOM.Text = parametri.Porta.ToString()
        ' A saved port with no detected modem clears the modem selection rather than leaving an
        ' unrelated modem shown.
        If (portIsModem(parametri.Porta) = False) Then : cmbModem.SelectedIndex = -1
        Else : cmbModem.SelectedValue = parametri.Porta
        End If

        cmbBaudrate.Text = parametri.BaudRate.ToString()
        cmbDataBits.SelectedItem = parametri.Lenght
        cmbStopBits.SelectedItem = parametri.StopBit


        ' A saved parity that matches none of the three constants leaves the radio buttons as they
        ' were.
        Select Case parametri.Parity
            Case Config.Costante.Parity(0)
                rbNessuna.Checked = True
            Case Config.Costante.Parity(1)
                rbPari.Checked = True
            Case Config.Costante.Parity(2)
                rbDispari.Checked = True
        End Select

        txtTimeout.Text = parametri.Timeout.ToString

        parametri = Nothing

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim parametri As ParametriCOMSeriale

        parametri = Config.ParametriPsModem

        Try
            ' A non-numeric port shows an error and returns before anything is saved or the form
            ' closes.
            parametri.Porta = Integer.Parse(cmbPortaCOM.Text)
        Catch
            MessageBox.Show(TestiNs.TestiLoc.Common.PortaNonCorretta, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        parametri.BaudRate = Integer.Parse(cmbBaudrate.Text)
        parametri.Lenght = CInt(cmbDataBits.SelectedItem)
        parametri.StopBit = CInt(cmbStopBits.SelectedItem)

        If rbNessuna.Checked Then
            parametri.Parity = Config.Costante.Parity(0)
        ElseIf rbPari.Checked Then
            parametri.Parity = Config.Costante.Parity(1)
        ElseIf rbDispari.Checked Then
            parametri.Parity = Config.Costante.Parity(2)
        End If

        Try
            ' If the timeout fails to parse, the method returns before SalvaImpostazioniGlobali,
            ' so nothing is saved.
            parametri.Timeout = Integer.Parse(txtTimeout.Text)
        Catch
            MessageBox.Show(TestiNs.TestiLoc.Common.TimeoutNonCorretto, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        parametri = Nothing

        Config.SalvaImpostazioniGlobali()

        Me.Close()

    End Sub

    Private Sub validazione(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeout.TextChanged
        ' OK stays disabled while the timeout box reports invalid input.
        btnOK.Enabled = txtTimeout.IsValid
    End Sub

    Private Function portIsModem(ByVal port As Integer) As Boolean
        ' Linear scan by ID; needs findModem to have filled modemDT first.
        For Each riga As ZNET.DS.TabelleDS.ModemRow In modemDT.Rows
            If riga.ID = port Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Function findModem() As ZNET.DS.TabelleDS.ModemDataTable
        Dim modemDT As New ZNET.DS.TabelleDS.ModemDataTable
        Try
            Using searcher As New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_POTSModem")
                Using risultati As ManagementObjectCollection = searcher.Get
                For Each obj As ManagementObject In risultati
                    ' Only modems whose StatusInfo is 3 are listed. An AttachedTo of "COM3"
                    ' becomes ID 3; any other form makes CInt throw, and only that modem is
                    ' skipped.
                    If CInt(obj.Item("StatusInfo")) = 3 Then
                        Try
                            modemDT.AddModemRow(CInt(obj.Item("AttachedTo").ToString.Replace("COM", String.Empty)), obj.Item("Caption").ToString)
                        Catch ex As Exception

                        End Try
                    End If
                Next
                End Using
            End Using
        Catch excpt As ManagementException

        Catch excpt As NotImplementedException
            ' Mono has no WMI: the query is not available and the list stays empty, as for a
            ' failed query.
        End Try

        ' Rows added before a ManagementException are still returned; without WMI the table is
        ' empty.
        Return modemDT
    End Function
    Private Sub cmbModem_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbModem.SelectedValueChanged
        ' Index -1 is set by the port handler when the port has no modem; returning keeps the
        ' typed port text from being overwritten.
        If cmbModem.SelectedIndex < 0 Then Return
        cmbPortaCOM.Text = cmbModem.SelectedValue.ToString
    End Sub

    Private Sub cmbPortaCOM_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPortaCOM.TextChanged
        Dim port As Integer = -1

        Try
            ' Text that is not an integer leaves port at -1, which is then looked up like any
            ' other number.
            port = Integer.Parse(cmbPortaCOM.Text)
        Catch ex As Exception
        End Try

        If portIsModem(port) = False Then : cmbModem.SelectedIndex = -1
        Else : cmbModem.SelectedValue = port
        End If
    End Sub

End Class
