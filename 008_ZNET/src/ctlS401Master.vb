Imports ZNET.Moduli
Imports ZNET.TestiNs

''' <summary>
''' Configuration page of the S401 master (frmModuloMaster): its reads, functions, writes and display
''' slots, one tab each (ctlS401Letture, ctlS401Funzioni, ctlS401Scritture, ctlS401View), edited in
''' the module's DataSet; the add and delete buttons open the S401 dialogs and remove the selected
''' item. Salva writes the DataSet back into the module's registers.
''' </summary>
Public Class ctlS401
    Inherits System.Windows.Forms.UserControl
    Implements IctlModulo, IChiusura

#Region " Variabili "
    ''' <summary>
    ''' Passed on to each tab's Init and to the add dialogs.
    ''' </summary>
    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    ''' <summary>
    ''' The module being edited; its DataSetS401 is shared by all four tab controls, so an edit on
    ''' one tab is seen by the others through the same tables.
    ''' </summary>
    Private mS401 As S401
    ''' <summary>
    ''' Set by adds, deletes and any tab's Modificato event; only Salva or the Modificato setter
    ''' clears it.
    ''' </summary>
    Private mModificato As Boolean
    ''' <summary>
    ''' The tab controls are created by field initializers, before the constructor body runs, so
    ''' pagina can dock them into pages straight away.
    ''' </summary>
    Private WithEvents ctlLetture As New ctlS401Letture
    Private WithEvents ctlFunzioni As New ctlS401Funzioni
    Private WithEvents ctlScritture As New ctlS401Scritture
    Private WithEvents ctlView As New ctlS401View
#End Region

    ''' <summary>
    ''' ToDataSet fills the DataSet before the tabs' Init calls, so each tab starts from the
    ''' module's current registers.
    ''' </summary>
    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
        mTws = t
        mLog = l
        mS401 = CType(m, S401)
        mS401.ToDataSet()
        Dim tc As New System.Windows.Forms.TabControl With {.Dock = System.Windows.Forms.DockStyle.Fill, .Name = "tcS401"}
        tc.TabPages.Add(pagina("tpLetture", "Letture", ctlLetture, TestiLoc.S401.AddLettura, AddressOf addLettura, TestiLoc.S401.DeleteLettura, AddressOf deleteLettura))
        tc.TabPages.Add(pagina("tpFunzioni", "Funzioni", ctlFunzioni, TestiLoc.S401.AddFunzione, AddressOf addFunzione, TestiLoc.S401.DeleteFunzione, AddressOf deleteFunzione))
        tc.TabPages.Add(pagina("tpScritture", "Scritture", ctlScritture, TestiLoc.S401.AddScrittura, AddressOf addScrittura, TestiLoc.S401.DeleteScrittura, AddressOf deleteScrittura))
        ' Nothing for both handlers makes pagina add no button panel, so the display tab has no
        ' add or delete buttons.
        tc.TabPages.Add(pagina("tpView", "Display", ctlView, Nothing, Nothing, Nothing, Nothing))
        Me.Controls.Add(tc)
        ctlLetture.Init(t, mS401)
        ctlFunzioni.Init(t, mS401)
        ctlScritture.Init(t, mS401)
        ctlView.Init(t, mS401)
        ctlView.ObjectToControl()
    End Sub

    ''' <summary>Tab page holding ctl, with its add and delete buttons below when given.</summary>
    Private Function pagina(ByVal nome As String, ByVal testo As String, ByVal ctl As System.Windows.Forms.Control, _
                            ByVal testoAdd As String, ByVal add As EventHandler, ByVal testoDelete As String, ByVal delete As EventHandler) As System.Windows.Forms.TabPage
        Dim tp As New System.Windows.Forms.TabPage(testo) With {.Name = nome}
        ctl.Dock = System.Windows.Forms.DockStyle.Fill
        ' Adding the Fill control before the Bottom panel lets WinForms dock the panel first, so
        ' the tab control fills only the space above the buttons.
        tp.Controls.Add(ctl)
        ' Only add is checked; the delete handler is expected to be given whenever add is.
        If add IsNot Nothing Then
            Dim pnl As New System.Windows.Forms.FlowLayoutPanel With {.Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 34, .Name = "pnl" & testo}
            Dim btnAdd As New System.Windows.Forms.Button With {.Text = testoAdd, .AutoSize = True, .Name = "btnAdd" & testo}
            Dim btnDelete As New System.Windows.Forms.Button With {.Text = testoDelete, .AutoSize = True, .Name = "btnDelete" & testo}
            AddHandler btnAdd.Click, add
            AddHandler btnDelete.Click, delete
            pnl.Controls.Add(btnAdd)
            pnl.Controls.Add(btnDelete)
            tp.Controls.Add(pnl)
        End If
        Return tp
    End Function

#Region " Aggiunta e cancellazione "
    Private Sub addLettura(ByVal sender As Object, ByVal e As EventArgs)
        aggiungi(New frmS401Letture(mTws, mS401, -1))
    End Sub

    Private Sub addFunzione(ByVal sender As Object, ByVal e As EventArgs)
        aggiungi(New frmS401Funzioni(mTws, mS401, -1))
    End Sub

    Private Sub addScrittura(ByVal sender As Object, ByVal e As EventArgs)
        aggiungi(New frmS401Scritture(mTws, mS401, -1))
    End Sub

    ''' <summary>
    ''' The list and display are refreshed only when the dialog returns OK; Dispose runs either way,
    ''' because a form shown with ShowDialog is not disposed when it closes.
    ''' </summary>
    Private Sub aggiungi(ByVal frm As System.Windows.Forms.Form)
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            aggiorna()
            mModificato = True
        End If
        frm.Dispose()
    End Sub

    Private Sub deleteLettura(ByVal sender As Object, ByVal e As EventArgs)
        ' The row count is read at click time, so a click on an empty list never reaches the tab's
        ' delete method.
        cancella(mS401.DataSetS401.Letture.Count, AddressOf ctlLetture.CancellaLettura)
    End Sub

    Private Sub deleteFunzione(ByVal sender As Object, ByVal e As EventArgs)
        cancella(mS401.DataSetS401.Funzioni.Count, AddressOf ctlFunzioni.CancellaFunzione)
    End Sub

    Private Sub deleteScrittura(ByVal sender As Object, ByVal e As EventArgs)
        cancella(mS401.DataSetS401.Scritture.Count, AddressOf ctlScritture.CancellaScrittura)
    End Sub

    ''' <summary>Removes the selected item of a list that has any.</summary>
    Private Sub cancella(ByVal righe As Integer, ByVal cancellazione As Action)
        ' Returning early also leaves mModificato unchanged.
        If righe = 0 Then Return
        cancellazione()
        aggiorna()
        mModificato = True
    End Sub

    ''' <summary>The operand lists and the display order follow the reads and functions now in the DataSet.</summary>
    Private Sub aggiorna()
        ' UpdateDataSet must run before the two ObjectToControl calls; otherwise the functions tab
        ' and the display tab would show the input lists and display order as they were before the
        ' change.
        mS401.UpdateDataSet()
        ctlFunzioni.ObjectToControl()
        ctlView.ObjectToControl()
    End Sub

    Private Sub ctl_Modificato(ByVal sender As Object, ByVal e As EventArgs) Handles ctlLetture.Modificato, ctlFunzioni.Modificato, ctlScritture.Modificato, ctlView.Modificato
        mModificato = True
        ' Changes from the display tab skip aggiorna, which would reload ctlView from the DataSet
        ' it has just edited.
        If sender IsNot ctlView Then aggiorna()
    End Sub
#End Region

#Region " IctlModulo, IChiusura "
    ''' <summary>
    ''' Reuses the existing tab controls with a new module; mModificato keeps its current value.
    ''' </summary>
    Public Sub ModuloToCtl(ByVal m As Modulo) Implements IctlModulo.ModuloToCtl
        mS401 = CType(m, S401)
        mS401.ToDataSet()
        ctlLetture.Init(mTws, mS401)
        ctlFunzioni.Init(mTws, mS401)
        ctlScritture.Init(mTws, mS401)
        ctlView.Init(mTws, mS401)
        ctlView.ObjectToControl()
    End Sub

    ''' <summary>Writes the DataSet into the page's module, and copies its registers into m when m is another module.</summary>
    Public Sub CtlToModulo(ByVal m As Modulo) Implements IctlModulo.CtlToModulo
        ' The display tab copies its edits into the DataSet first, so FromDataSet writes them into
        ' the registers too.
        ctlView.ControlToObject()
        mS401.FromDataSet()
        ' Registers are copied by index over m's count, so m must have no more registers than the
        ' page's module or the index fails.
        If m IsNot mS401 Then
            For i As Integer = 0 To m.Registri.Count - 1
                m.Registri(i).Valore = mS401.Registri(i).Valore
            Next
        End If
    End Sub

    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            ' Every tab must report OK for the page to be OK.
            Return ctlLetture.IsOK AndAlso ctlFunzioni.IsOK AndAlso ctlScritture.IsOK AndAlso ctlView.IsOK
        End Get
    End Property

    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            Return IsOK
        End Get
    End Property

    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Return mModificato
        End Get
        Set(ByVal value As Boolean)
            mModificato = value
        End Set
    End Property

    Public Sub Salva() Implements IChiusura.Salva
        ' Passing the page's own module makes CtlToModulo skip the register copy.
        CtlToModulo(mS401)
        mModificato = False
    End Sub
#End Region

End Class
