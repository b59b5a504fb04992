' Declares the pieces of a Windows Forms user control that implements IChiusura. First come the
' child controls the designer builds, grouped into web server, file transfer, firmware, operator,
' UPS mode and tab-page sections, and then the control's private working state. Each child control
' is a Friend WithEvents field, so other parts of the partial class can attach handlers with
' Handles clauses, and those handlers move to any new instance assigned to the field.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports ZNET.FiltroNumeri
Imports PelleTra
Imports ZNET.FiltroNumeri.FiltroLunghezza
Imports System.Net.Sockets
Imports ZNET.UDP_Sniffer
Imports ZNET.Controlli
Imports System.Collections.Generic
Imports Dratefen.Win32

Namespace Finestre
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Public Class ctlTWS4
        Inherits System.Windows.Forms.UserControl
        Implements IChiusura

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        Friend WithEvents gbWebServer As GroupBox
        Friend WithEvents txtWebServerHttpsPort As Landador.Controlli.NumericUpDownEx
        Friend WithEvents lblWebServerHttpsPort As Label
        Friend WithEvents txtWebServerHttpUserPort As Landador.Controlli.NumericUpDownEx
        Friend WithEvents lblWebServerHttpUserPort As Label
        Friend WithEvents cmbWebServerProtocol As ComboBox
        Friend WithEvents lblWebServerProtocol As Label
        Friend WithEvents gbFileTransfer As GroupBox
        Friend WithEvents txtSftpPort As Landador.Controlli.NumericUpDownEx
        Friend WithEvents lblSftpPort As Label
        Friend WithEvents txtFtpPort As Landador.Controlli.NumericUpDownEx
        Friend WithEvents lblFtpPort As Label
        Friend WithEvents cmbFileTransferProtocol As ComboBox
        Friend WithEvents lblFileTransferProtocol As Label
        Friend WithEvents tpIO As TabPage
        Friend WithEvents ctlZ_PASS2S_2 As Controlli.ctlZ_PASS2S_2
        Friend WithEvents ctlTWS4_IO As Controlli.ctlTWS4_IO
        Friend WithEvents gbFwRelease As GroupBox
        Friend WithEvents lblFwRelease As Label
        Friend WithEvents gbOperator As GroupBox
        ''' <summary>
        ''' Both operator values are Labels despite the txt prefix, so they only display text and
        ''' the user cannot edit them.
        ''' </summary>
        Friend WithEvents txtOperatorName As Label
        Friend WithEvents txtOperatorMode As Label
        Friend WithEvents lblOperatorName As Label
        Friend WithEvents lblOperatorMode As Label
        Friend WithEvents tpDDNS As TabPage
        Friend WithEvents ctlDDNS As Controlli.ctlTWS4_DDNS
        Friend WithEvents ctlR_PASS_S As Controlli.ctlR_PASS_S
        Friend WithEvents ctlZ_TWS4_RT As Controlli.ctlZ_TWS4_RT
        Friend WithEvents ctlZ_PASS2S_RT As Controlli.ctlZ_PASS2S_RT
        Friend WithEvents gbUpsMode As GroupBox
        Friend WithEvents cmbUpsMode As ComboBox
        Friend WithEvents lbUpsMode As Label

        ''' <summary>
        ''' At class level, Dim makes these fields Private, and without WithEvents their events
        ''' cannot be bound through Handles clauses.
        ''' </summary>
        Dim mTWS As TWS
        Dim mDT As DataTable

        Dim mCtlSerial As List(Of ctlSerial)
        ''' <summary>
        ''' Like any unassigned Integer field, this starts at zero until code sets it.
        ''' </summary>
        Dim availableSerials As Integer

        Dim mCtlPortMapping As List(Of ctlPortMapping)
        ''' <summary>
        ''' These TabPage references are fields separate from the designer's tpIO and tpDDNS.
        ''' </summary>
        Dim mTpIO As TabPage
        Dim mTpDDNS As TabPage

    End Class
End Namespace
