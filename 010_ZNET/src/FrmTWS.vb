' Declares the controls and private state of a Windows form that implements IChiusura, and
' overrides Dispose so that its component container is released along with the form. The controls
' are grouped in group boxes and a tab control: validating RegExTextBox2 text boxes for log paths,
' sizes, sample time and user and password pairs, plus three sets of three checkboxes. Control and
' state fields are shared across the partial class, so any handler or load logic in the other
' parts reads and writes them directly.
Imports LibTelelettura
Imports TD.SandBar
Imports System.ComponentModel
Imports ZNET.Utility
Imports Telerilevamento_V2.LibSit

Partial Public Class frmTWS
    Inherits System.Windows.Forms.Form
    Implements IChiusura

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents means that any handler in the class that names one of them
    ''' in a Handles clause is attached automatically when the field is assigned, and is detached
    ''' again if the field is set to another control or to Nothing.
    ''' </summary>
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' These text boxes are a custom RegExTextBox2 type rather than the standard TextBox, so their
    ''' input rules come from that control and not from this class.
    ''' </summary>
    Friend WithEvents txtFileLog As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtFileLogWEB As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtFileLogFTP As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtBufferSize As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtFileSize As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtSampleTime As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkFTPFlag1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkFTPFlag2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkFTPFlag4 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkWEBFlag4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkWEBFlag2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkWEBFlag1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As Landador.Controlli.RegExTextBox2
    ''' <summary>
    ''' The tab control comes from the imported docking library rather than from Windows Forms.
    ''' </summary>
    Friend WithEvents TC As TD.SandDock.TabControl
    Friend WithEvents txtUser As Landador.Controlli.RegExTextBox2
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtUserRead As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtPasswordRead As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtPasswordWrite As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtUserWrite As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtPasswordSys As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtUserSys As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtPasswordWrfile As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtUserWrfile As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtPasswordRdfile As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtUserRdfile As Landador.Controlli.RegExTextBox2
    Friend WithEvents pnlPulsanti As System.Windows.Forms.Panel
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents chkProfiler3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkProfiler2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkProfiler1 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' The fields from here on hold the form's own editing state rather than designer controls, so
    ''' the designer does not regenerate them.
    ''' </summary>
    Private mModificato As Boolean
    Private mTWS As TWS


    Private mSecModificata As Boolean
    Private mSecOK As Boolean
    Private mLviSecCorrente As ListViewItem
    Private mNuovo As Boolean
    ''' <summary>
    ''' Typed as the nested SecretsPPP type of TWS, so it holds a value of that nested type rather
    ''' than a whole TWS object.
    ''' </summary>
    Private mNuovoSec As TWS.SecretsPPP
    Private mPPPIndirizzoLibero As Boolean
    Private mModem As DS.dsModem

    ''' <summary>
    ''' ErrorProvider is the standard Windows Forms component that shows an error icon and message
    ''' next to a control.
    ''' </summary>
    Private mEP As ErrorProvider

    Private setting As Boolean

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, when managed objects may still be
        ' touched; from a finalizer it is False, so only the base cleanup runs.
        If disposing Then
            ' The container is Nothing when the designer created no components that need it, so
            ' the check avoids a null reference on Dispose.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call always runs, in both branches, so the form's window handle and child
        ' controls are released even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

#Region "Eventi form"


#End Region
End Class
