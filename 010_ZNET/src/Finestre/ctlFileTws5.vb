' Loads four configuration files (protocols.xml, Tags.xml, UniGateway.cfg and zGateway.cfg) from
' the JMobile folder in the Tws5 parameters into four text boxes when the control loads. Its
' IChiusura members always report the data as valid and unmodified, and Salva does nothing, so
' edits made in the boxes are never flagged or written back.
Imports System.Windows.Forms
Imports ZNET.Utility
Imports C1.C1Zip
Imports Landador
Imports Landador.Utils
Imports Landador.Res.Rosetta
Imports ZNET.DI.Ateco
Imports Landador.Comunicazione
Imports Landador.Comunicazione.Messaggio
Imports ZNET.DI.Ateco.Entity
Imports Landador.IO
Namespace Finestre
Public Class ctlFileTws5
    Implements IChiusura

    Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        txtProtocolsXml.KeyPress, txtTagsXml.KeyPress
    End Sub

    ''' <summary>
    ''' Each path is plain string concatenation, so JMobileFolder must already end with a directory
    ''' separator for the file names to land inside that folder.
    ''' </summary>
    Private Sub updateFile()
        Dim folder As String = PlcTWS.ParametriTws5.JMobileFolder
        txtProtocolsXml.Text = FileUtils.ReadFromFile(folder & "protocols.xml")
        txtTagsXml.Text = FileUtils.ReadFromFile(folder & "Tags.xml")
        txtUniGatewayCfg.Text = FileUtils.ReadFromFile(folder & "UniGateway.cfg")
        txtZGatewayCfg.Text = FileUtils.ReadFromFile(folder & "zGateway.cfg")
    End Sub

    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            Return True
        End Get
    End Property


    ''' <summary>
    ''' The getter is fixed at False and the setter discards its value.
    ''' </summary>
    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Sub Salva() Implements IChiusura.Salva
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        updateFile()
    End Sub

End Class
End Namespace
