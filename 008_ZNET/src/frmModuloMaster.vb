' Hosts a module's editor control in a borderless form, picking the control from the module's
' type, and forwards the close checks (data validity, modified flag, save) to it. The constructor
' links module and form both ways, and the Closed handler undoes that link. With no matching
' control, the form reports valid and unmodified data and saving does nothing.
Imports ZNET.Moduli

Partial Public Class frmModuloMaster
    Implements IChiusura

    Private mTws As TWS
    Private mLog As Landador.McLog.Log


#Region " Sub Form "
    Private ctlMod As Windows.Forms.UserControl

    Private mRefModulo As Moduli.Modulo
    Public ReadOnly Property RefModulo() As Moduli.Modulo
        Get
            Return mRefModulo
        End Get
    End Property

    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            If ctlMod IsNot Nothing Then
                ' The hosted control must also implement IctlModulo, or this cast throws.
                Return CType(ctlMod, IctlModulo).IsOK
            End If

            Return True
        End Get
    End Property

    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            If ctlMod IsNot Nothing Then
                Return CType(ctlMod, IChiusura).Modificato
            End If

            Return False
        End Get
        Set(ByVal Value As Boolean)
            If ctlMod IsNot Nothing Then
                CType(ctlMod, IChiusura).Modificato = Value
            End If
        End Set
    End Property

    Public Sub Salva() Implements IChiusura.Salva
        If ctlMod IsNot Nothing Then
            CType(ctlMod, IChiusura).Salva()
        End If
    End Sub

#End Region

    Public Sub New(ByVal t As TWS, ByVal m As Moduli.Modulo, ByVal l As Landador.McLog.Log)
        InitializeComponent()

        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None

        mRefModulo = m
        m.RefForm = Me
        mTws = t
        mLog = l

        ' Only the S401s type gets a control; any other type leaves ctlMod as Nothing and the form
        ' empty.
        Select Case m.Tipo
            Case Config.TipoModulo.S401s
                ctlMod = New ctlS401(t, m, l)
        End Select

        If ctlMod IsNot Nothing Then
            ctlMod.Dock = DockStyle.Fill
            Me.Controls.Add(ctlMod)
        End If
    End Sub

    Protected Sub frm_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Config.IsJack = False
        ' Clears the back-reference set in the constructor, so the module no longer points at a
        ' closed form.
        RefModulo.RefForm = Nothing
    End Sub

    ''' <summary>
    ''' Evento di caricamento della maschera
    ''' </summary>
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
End Class
