Imports System.ComponentModel

Namespace Moduli.Controlli

    ''' <summary>
    ''' Configuration page of a module as a table of its EEPROM registers (name, value, limits):
    ''' the page of the module kinds that have no dedicated page. ModuloToCtl/CtlToModulo copy the
    ''' values, the buttons read the configuration from the module and write it back through the
    ''' asynchronous operations, as the dedicated pages do.
    ''' </summary>
    Public Class ctlRegistriModulo
        Inherits UserControl
        Implements IctlModulo

#Region "Membri"
        ''' <summary>
        ''' Kept from Init so that the Leggi/Invia buttons can act on the project's module. It stays
        ''' Nothing on a page built with the parameterless constructor until Init runs.
        ''' </summary>
        Protected mTws As TWS
        Protected mLog As Landador.McLog.Log
        Protected mModulo As Modulo
        Private WithEvents grd As DataGridView
        Private WithEvents btnLeggiConfig As Button
        Private WithEvents btnInviaConfig As Button
        ''' <summary>
        ''' One row per EEPROM register of the module. Indice is the register's position in
        ''' Modulo.Registri, so rows can be written back after registers without the EEPROM flag are
        ''' skipped.
        ''' </summary>
        Private mTabella As DataTable
        ''' <summary>
        ''' Set while ModuloToCtl fills the table, so that grd_CellValueChanged does not report the
        ''' loaded values as user edits.
        ''' </summary>
        Private mCaricamento As Boolean
#End Region

#Region "Costruttore"
        ''' <summary>Page without a module (a designer places it and Init gives it one).</summary>
        Public Sub New()
            ' Builds the grid and buttons only. Init must supply a module before either button is
            ' clicked, because both handlers use mModulo.
            creaControlli()
        End Sub

        Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
            Me.New()
            Init(t, m, l)
        End Sub

        Private Sub creaControlli()
            mTabella = New DataTable("Registri")
            mTabella.Columns.Add("Indice", GetType(Integer))
            mTabella.Columns.Add("Nome", GetType(String))
            mTabella.Columns.Add("Valore", GetType(Integer))
            mTabella.Columns.Add("Min", GetType(Integer))
            mTabella.Columns.Add("Max", GetType(Integer))

            ' The grid is bound to mTabella, so its columns are generated from the table's five
            ' columns.
            grd = New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
                                         .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill, .RowHeadersVisible = False,
                                         .Name = "grd", .DataSource = mTabella}
            ' Right-to-left flow puts the first button added (Invia) at the right edge and Leggi
            ' to its left.
            Dim pnl As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36, .FlowDirection = FlowDirection.RightToLeft, .Name = "pnlPulsanti"}
            btnInviaConfig = New Button With {.Name = "btnInviaConfig", .AutoSize = True, .Text = TestiNs.TestiLoc.frmModuli.InviaConfig}
            btnLeggiConfig = New Button With {.Name = "btnLeggiConfig", .AutoSize = True, .Text = TestiNs.TestiLoc.frmModuli.LeggiConfig}
            pnl.Controls.Add(btnInviaConfig)
            pnl.Controls.Add(btnLeggiConfig)
            ' The Fill grid is added before the Bottom panel, so docking gives the panel the
            ' bottom strip first and the grid fills what is left.
            Me.Controls.Add(grd)
            Me.Controls.Add(pnl)
        End Sub
#End Region

#Region "Proprieta'"
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property OpAsincrona() As AsyncOp
            Get
                ' In the designer there are no asynchronous operations to return, so the global
                ' Config object is not touched.
                If DesignMode Then Return Nothing
                Return Config.OperazioniAsincrone
            End Get
        End Property

        ''' <summary>True when every value lies within its register's limits.</summary>
        Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
            Get
                ' An empty table (no EEPROM registers) has no rows to check and counts as valid.
                For Each r As DataRow In mTabella.Rows
                    Dim v As Integer = CInt(r("Valore"))
                    If v < CInt(r("Min")) OrElse v > CInt(r("Max")) Then Return False
                Next
                Return True
            End Get
        End Property
#End Region

#Region "Metodi pubblici"
        ''' <summary>
        ''' A Nothing module only stores the references and leaves the table as it was.
        ''' </summary>
        Public Overridable Sub Init(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
            mTws = t
            mModulo = m
            mLog = l
            If m IsNot Nothing Then ModuloToCtl(m)
        End Sub

        ''' <summary>Shows the EEPROM registers of the module.</summary>
        Public Overridable Sub ModuloToCtl(ByVal m As Modulo) Implements IctlModulo.ModuloToCtl
            ' The table is rebuilt from scratch each time. For registers 0 to 5 with EEPROM set
            ' only on 2 and 5, it gets two rows, with Indice 2 and 5.
            mCaricamento = True
            mTabella.Rows.Clear()
            For i As Integer = 0 To m.Registri.Count - 1
                Dim r As Registro = m.Registri(i)
                If r.EEprom Then mTabella.Rows.Add(i, r.Nome, CInt(r.Valore), r.Min, r.Max)
            Next
            ' Marks the loaded rows as unchanged, so only later edits show as changes.
            mTabella.AcceptChanges()
            mCaricamento = False
        End Sub

        ''' <summary>Copies the edited values into the module's registers.</summary>
        Public Overridable Sub CtlToModulo(ByVal m As Modulo) Implements IctlModulo.CtlToModulo
            ' Commits the cell still being edited, so a value typed but not yet confirmed is
            ' copied too.
            grd.EndEdit()
            For Each r As DataRow In mTabella.Rows
                Dim i As Integer = CInt(r("Indice"))
                ' Rows whose Indice lies beyond the target module's registers are skipped. Values
                ' are clamped to the Short range before conversion: 40000 becomes 32767 and -40000
                ' becomes -32768.
                If i < m.Registri.Count Then m.Registri(i).Valore = CShort(Math.Max(Short.MinValue, Math.Min(Short.MaxValue, CInt(r("Valore")))))
            Next
        End Sub
#End Region

#Region "Eventi"
        Private Sub grd_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grd.CellValueChanged
            ' Raises TextChanged, the signal the hosting form gets for any change on this page.
            If Not mCaricamento Then OnTextChanged(EventArgs.Empty)
        End Sub

        Private Sub grd_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles grd.DataError
            ' Handling the event suppresses the grid's default error dialog when typed text does
            ' not convert to Integer.
            e.Cancel = True
        End Sub

        Private Sub btnLeggiConfig_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLeggiConfig.Click
            ' ErrorOrCancel and ModuloResult are read straight after the call, so this handler
            ' relies on the read having finished when it returns. The fresh module from
            ' GetNewModulo receives the values read.
            OpAsincrona.BeginReadConfigModulo(mModulo, mModulo.GetNewModulo)
            If Not OpAsincrona.ErrorOrCancel AndAlso OpAsincrona.ModuloResult IsNot Nothing Then
                ' Only the table is updated. mModulo keeps its old values until the host calls
                ' CtlToModulo.
                ModuloToCtl(OpAsincrona.ModuloResult)
                OnTextChanged(EventArgs.Empty)
            End If
        End Sub

        Private Sub btnInviaConfig_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInviaConfig.Click
            ' The edited values go into a fresh module rather than into mModulo. Sending the
            ' configuration therefore leaves the project's module unchanged.
            Dim m As Modulo = mModulo.GetNewModulo
            CtlToModulo(m)
            OpAsincrona.BeginWriteConfigModulo(mModulo, m)
        End Sub
#End Region

    End Class

    ''' <summary>
    ''' Live test page of a module as a table of all its registers: while the test runs the
    ''' module is read in a loop (AsyncOp.BeginAggiornaDatiModulo2) and a value edited in the
    ''' table is written to the module on the next cycle.
    ''' </summary>
    Public Class ctlRegistriModulo_Test
        Inherits UserControl
        Implements IctlModuloTest

#Region "Membri"
        Protected mTws As TWS
        Protected mLog As Landador.McLog.Log
        Protected mModulo As Modulo
        Private WithEvents grd As DataGridView
        Private WithEvents chkAggiorna As CheckBox
        Private mTabella As DataTable
        ''' <summary>
        ''' Edits waiting to be sent, keyed by register index. A second edit to the same register
        ''' before the next cycle replaces the first.
        ''' </summary>
        Private mScrittura As New Dictionary(Of Integer, Integer)
        Private mCaricamento As Boolean
#End Region

#Region "Costruttore"
        ''' <summary>
        ''' The table and grid are built here and filled at once from the module, so the page shows
        ''' the project's values before the test starts.
        ''' </summary>
        Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
            mTws = t
            mModulo = m
            mLog = l
            mTabella = New DataTable("Registri")
            mTabella.Columns.Add("Indice", GetType(Integer))
            mTabella.Columns.Add("Nome", GetType(String))
            mTabella.Columns.Add("Valore", GetType(Integer))
            grd = New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
                                         .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill, .RowHeadersVisible = False,
                                         .Name = "grd", .DataSource = mTabella}
            chkAggiorna = New CheckBox With {.Name = "chkAggiorna", .Appearance = Appearance.Button, .Dock = DockStyle.Top, .Height = 30,
                                             .Text = TestiNs.TestiLoc.frmModuli.InizioTest, .TextAlign = ContentAlignment.MiddleCenter}
            Me.Controls.Add(grd)
            Me.Controls.Add(chkAggiorna)
            mostra(m)
        End Sub
#End Region

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property OpAsincrona() As AsyncOp
            Get
                If DesignMode Then Return Nothing
                Return Config.OperazioniAsincrone
            End Get
        End Property

        Private Sub mostra(ByVal m As Modulo)
            mCaricamento = True
            ' On the first call the table is empty, so it is built whenever the module has
            ' registers. It is rebuilt again only if a result has a different register count.
            If mTabella.Rows.Count <> m.Registri.Count Then
                mTabella.Rows.Clear()
                For i As Integer = 0 To m.Registri.Count - 1
                    mTabella.Rows.Add(i, m.Registri(i).Nome, CInt(m.Registri(i).Valore))
                Next
            Else
                For i As Integer = 0 To m.Registri.Count - 1
                    ' Row i holds register i because the rows were added in register order. A
                    ' register with a pending edit keeps the user's value until it has been sent.
                    If Not mScrittura.ContainsKey(i) Then mTabella.Rows(i)("Valore") = CInt(m.Registri(i).Valore)
                Next
            End If
            mTabella.AcceptChanges()
            mCaricamento = False
        End Sub

        Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAggiorna.CheckedChanged
            If chkAggiorna.Checked Then
                chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
                ' The handler is added once per start. The button stays disabled after unchecking
                ' until OA_Completed removes it, so a second start cannot subscribe twice.
                AddHandler OpAsincrona.Completed, AddressOf OA_Completed
                ' The first read goes into a fresh module. Every later step of the loop is started
                ' from OA_Completed.
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, mModulo.GetNewModulo)
            Else
                ' Stays disabled until the running cycle has completed.
                chkAggiorna.Enabled = False
                chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
                OpAsincrona.Cancel()
            End If
        End Sub

        Private Sub OA_Completed(ByVal sender As Object, ByVal e As EventArgs)
            ' Unchecking here runs chkAggiorna_CheckedChanged, which disables the button and
            ' cancels. Re-enabling must therefore come after it, or the button would stay
            ' disabled.
            If OpAsincrona.ErrorOrCancel Then
                RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
                chkAggiorna.Checked = False
                chkAggiorna.Enabled = True
                Exit Sub
            End If
            ' Shows the result of the cycle that has just completed, whether it was a read or a
            ' write.
            If OpAsincrona.ModuloResult IsNot Nothing Then mostra(OpAsincrona.ModuloResult)
            ' Each completed cycle starts the next one while the button is checked: a write if
            ' edits are pending, otherwise a read.
            If chkAggiorna.Checked Then
                If mScrittura.Count > 0 Then
                    ' Edited values go to the module instead of the next read.
                    For Each kv As KeyValuePair(Of Integer, Integer) In mScrittura
                        ' Pending values are clamped to the Short range and stored in mModulo
                        ' itself, which is the module that gets written. For a Z-MINIRTU, an edit
                        ' to register 11 sets the flag of 10, an edit to 30 sets its own flag, and
                        ' edits from 38 up set none.
                        mModulo.Registri(kv.Key).Valore = CShort(Math.Max(Short.MinValue, Math.Min(Short.MaxValue, kv.Value)))
                        ' A Z-MINIRTU's writer sends the registers whose flag is set, a 32-bit pair (10-25) by its first flag.
                        If TypeOf mModulo Is miniRTU AndAlso kv.Key < 38 Then CType(mModulo, miniRTU).ToWrite(If(kv.Key >= 10 AndAlso kv.Key < 26, kv.Key And Not 1, kv.Key)) = True
                    Next
                    ' The queue is emptied before the write starts, so edits made during the write
                    ' wait for a later cycle.
                    mScrittura.Clear()
                    OpAsincrona.BeginScriviUsciteModulo2(mModulo, mModulo)
                Else
                    ' A read goes into a fresh module each time, so mModulo is changed only by the
                    ' writes above.
                    OpAsincrona.BeginAggiornaDatiModulo2(mModulo, mModulo.GetNewModulo)
                End If
            Else
                ' The cycle that was running when the test was stopped has now ended. Removing the
                ' handler ends the loop, and re-enabling lets a new test start.
                RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
                chkAggiorna.Enabled = True
            End If
        End Sub

        Private Sub grd_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grd.CellValueChanged
            ' RowIndex is negative for the header row, which has no data row behind it.
            If mCaricamento OrElse e.RowIndex < 0 Then Exit Sub
            Dim r As DataRow = mTabella.Rows(e.RowIndex)
            ' The key is the row's Indice rather than its position, so the write targets the right
            ' register.
            mScrittura(CInt(r("Indice"))) = CInt(r("Valore"))
        End Sub

        Private Sub grd_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles grd.DataError
            e.Cancel = True
        End Sub

        ''' <summary>
        ''' Unchecking stops the loop through chkAggiorna_CheckedChanged only if the button was
        ''' checked. The IsRunning check also cancels an operation still running when it was already
        ''' unchecked.
        ''' </summary>
        Public Sub CancelTest() Implements IctlModuloTest.CancelTest
            chkAggiorna.Checked = False
            If OpAsincrona.IsRunning Then OpAsincrona.Cancel()
        End Sub

    End Class

#Region "Pagine dei moduli senza pagina dedicata"

    ''' <summary>Configuration page of the ZDOUT module (register table).</summary>
    Public Class ctlZDOUT
        Inherits ctlRegistriModulo
        ''' <summary>
        ''' These page classes only forward to the base constructor. Their behaviour is entirely
        ''' that of the register table.
        ''' </summary>
        Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
            MyBase.New(t, m, l)
        End Sub
    End Class

    ''' <summary>Configuration page of the Z4AI module (register table).</summary>
    Public Class ctlZ4AI
        Inherits ctlRegistriModulo
        Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
            MyBase.New(t, m, l)
        End Sub
    End Class

    ''' <summary>
    ''' Configuration of the local RTU module of a TWS4 mini target (placed by ctlTWS4_Mini, which
    ''' calls Init with the project's ModuloRTU1).
    ''' </summary>
    Public Class ctlMiniRTU
        Inherits ctlRegistriModulo

        ''' <summary>
        ''' Stored only for the Target property. The page's own code does not read it otherwise.
        ''' </summary>
        Private mTarget As TWS.TargetType

        ''' <summary>
        ''' Parameterless so that ctlTWS4_Mini can place it in the designer. The module arrives
        ''' later through Init.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>Target the module belongs to (Z_MINIRTU or Z_TWS11).</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property Target() As TWS.TargetType
            Get
                Return mTarget
            End Get
            Set(ByVal value As TWS.TargetType)
                mTarget = value
            End Set
        End Property

        Public Overrides Sub Init(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
            ' The target is taken before the base Init fills the table. A Nothing TWS keeps
            ' whatever Target was set through the property.
            If t IsNot Nothing Then mTarget = t.Target
            MyBase.Init(t, m, l)
        End Sub
    End Class

    ''' <summary>
    ''' Live test of the local RTU module. Writes to registers below 38 also set the module's
    ''' ToWrite flags in OA_Completed.
    ''' </summary>
    Public Class ctlMiniRTU_Test
        Inherits ctlRegistriModulo_Test
        Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
            MyBase.New(t, m, l)
        End Sub
    End Class

    Public Class ctlZ4TC_Test
        Inherits ctlRegistriModulo_Test
        Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
            MyBase.New(t, m, l)
        End Sub
    End Class

    Public Class ctlS401s_Test
        Inherits ctlRegistriModulo_Test
        Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
            MyBase.New(t, m, l)
        End Sub
    End Class

    Public Class ctlZDIN_1_Test
        Inherits ctlRegistriModulo_Test
        Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
            MyBase.New(t, m, l)
        End Sub
    End Class

    Public Class ctlZ8AI_1_Test
        Inherits ctlRegistriModulo_Test
        Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
            MyBase.New(t, m, l)
        End Sub
    End Class

    Public Class ctlZ4DI2AI2DO_1_Test
        Inherits ctlRegistriModulo_Test
        Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
            MyBase.New(t, m, l)
        End Sub
    End Class

    Public Class ctlZ5DI2DO_Test
        Inherits ctlRegistriModulo_Test
        Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
            MyBase.New(t, m, l)
        End Sub
    End Class

    ''' <summary>Configuration page of the S203TA module (register table), opened by frmModulo.</summary>
    Public Class ctlS203TA
        Inherits ctlRegistriModulo
        Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
            MyBase.New(t, m, l)
        End Sub
    End Class

    ''' <summary>Configuration page of the S311 module (register table), opened by frmModulo.</summary>
    Public Class ctlS311
        Inherits ctlRegistriModulo
        Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
            MyBase.New(t, m, l)
        End Sub
    End Class

    ''' <summary>Configuration page of the S311D module (register table), opened by frmModulo.</summary>
    Public Class ctlS311D
        Inherits ctlRegistriModulo
        Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
            MyBase.New(t, m, l)
        End Sub
    End Class

    ''' <summary>Test page of the S203T module (register table), opened by frmModulo.</summary>
    Public Class ctlS203T_Test
        Inherits ctlRegistriModulo_Test
        Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
            MyBase.New(t, m, l)
        End Sub
    End Class

    ''' <summary>Test page of the S203TA module (register table), opened by frmModulo.</summary>
    Public Class ctlS203TA_Test
        Inherits ctlRegistriModulo_Test
        Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
            MyBase.New(t, m, l)
        End Sub
    End Class

#End Region

End Namespace
