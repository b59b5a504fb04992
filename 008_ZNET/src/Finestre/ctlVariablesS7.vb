' Edits the S7 part of a TWS configuration, which is a set of connections, each holding data
' areas, each holding variables. A tree view mirrors the connection and data-area levels.
' Selecting a node rebinds three grids, through binding sources, to the connection list, to the
' selected connection's data areas and to the selected data area's variables. The add and edit
' dialogs receive the TWS and the tree. On OK this form only resets the affected binding source
' and sets TWS.Modificato. Grid clicks move the tree selection back to the matching node, and a
' data area's variables can be exported to, or wholesale replaced from, a semicolon-separated CSV
' file.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Util
Imports Landador.Utils
Imports Landador.Testi
Imports Landador.Extensions
Imports ZNET.Config
Imports System.Drawing.Printing
Imports System.ComponentModel

Namespace Finestre
''' <summary>
''' Hosted through IChiusura. The interface members below are fixed answers, and edits are recorded
''' on mTWS rather than on this control.
''' </summary>
Public Class ctlVariablesS7
    Implements IChiusura

#Region " Costruttore"

    ''' <summary>
    ''' The TWS must be stored here before Load fires, because frmLoad and toForm read
    ''' mTWS.ConnessioniS7 immediately.
    ''' </summary>
    Public Sub New(ByVal tws As TWS)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.mTWS = tws
    End Sub

#End Region 'Costruttore

#Region "Strutture dati locali"

    ''' <summary>
    ''' Indexes into the tree view's image list: connection nodes show image 0 and data-area nodes
    ''' show image 1, both when normal and when selected.
    ''' </summary>
    Private Enum elencoImmagini
        CPU = 0
        DataBlock = 1
    End Enum

    ''' <summary>
    ''' Values are grid column indexes. Nome starts at 1, so column 0 has no member, and the
    ''' unnumbered members count on: NumeroByte 3, Udm 4, InitialValue 5, OPC 6, Offset 7, OffsetS7
    ''' 8, Descrizione 9. BeforeSort casts the clicked column to this enum, so any column outside
    ''' the three sortable members is refused.
    ''' </summary>
    Private Enum grdVariabiliCols
        ''' <summary>
        ''' Colonna ordinabile
        ''' </summary>
        Nome = 1
        ''' <summary>
        ''' Colonna ordinabile
        ''' </summary>
        TipoDato = 2
        ''' <summary>
        ''' Colonna solo informativa, non ordinabile
        ''' </summary>
        NumeroByte
        ''' <summary>
        '''  Colonna non ordinabile
        ''' </summary>
        Udm
        ''' <summary>
        '''  Colonna non ordinabile
        ''' </summary>
        InitialValue
        ''' <summary>
        '''  Colonna non ordinabile
        ''' </summary>
        OPC
        ''' <summary>
        ''' Colonna solo informativa, non ordinabile
        ''' </summary>
        Offset
        ''' <summary>
        ''' Colonna ordinabile
        ''' </summary>
        OffsetS7
        ''' <summary>
        '''  Colonna non ordinabile
        ''' </summary>
        Descrizione
    End Enum

#End Region 'Strutture dati locali

#Region "Oggetti locali"

#Region "Costanti"

    ''' <summary>
    ''' Shared by the export SaveFileDialog and the import OpenFileDialog, so both offer only .csv
    ''' files.
    ''' </summary>
    Const FilterCSV As String = "File CSV (*.csv)|*.csv"

    ''' <summary>
    ''' Intestazione del file per l'importazione e/o l'esportazione delle variabili
    ''' </summary>
    Const IMP_EXP_INTESTAZIONE As String = "Name;DataType;Lenght;UdM;OPC;Offset;OffsetS7;InitialValue;Description"

    ''' <summary>
    ''' Carattere che separa i campi del file per l'importazione e/o l'esportazione delle variabili
    ''' </summary>
    Const IMP_EXP_SEP As String = ";"

#End Region 'Costanti

    ' Dichiarazioni di include
    Private mTWS As TWS

#End Region 'Oggetti locali

#Region "Funzionalita varie"

    ''' <summary>
    ''' Order matters. Captions are set first, then the tree is built from mTWS, then the connection
    ''' grid is bound. Selecting the first node last raises AfterSelect, which runs AggiornaGrids
    ''' against a fully built tree.
    ''' </summary>
    Private Sub frmLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        setGridCaptionName()

        toForm()

        bsS7Connection.DataSource = mTWS.ConnessioniS7

        ' With no connections the tree stays empty, no node is selected and AggiornaGrids is not
        ' run from here.
        If tv.Nodes.Count > 0 Then tv.SelectedNode = tv.Nodes(0)
        tc.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' The connection and data-area grids address columns by their bound field names, while
    ''' grdVariabili addresses them by grdVariabiliCols indexes, so that enum must match the grid's
    ''' column layout.
    ''' </summary>
    Private Sub setGridCaptionName()
        Dim g As C1.Win.C1FlexGrid.C1FlexGrid

        miCancella.Text = TestiNs.TestiLoc.Common.cmCancella
        miEsporta.Text = TestiNs.TestiLoc.Common.cmEsporta
        miImporta.Text = TestiNs.TestiLoc.Common.cmImporta

        g = Me.grdConn
        g.Cols("Name").Caption = TestiComuni.Nome
        g.Cols("IpAddress").Caption = TestiNs.TestiLoc.Common.IndirizzoIP

        g = Me.grdDataArea
        g.Cols("Name").Caption = TestiComuni.Nome
        g.Cols("Size").Caption = TestiNs.TestiLoc.Common.Dimensione
        g.Cols("Type").Caption = TestiComuni.Tipo
        g.Cols("DataBlockIndex").Caption = TestiNs.TestiLoc.Common.DataBlockIndex
        g.Cols("ScanFrequency").Caption = TestiNs.TestiLoc.Common.ScanFrequency

        g = Me.grdVariabili
        g.Cols(grdVariabiliCols.Nome).Caption = TestiNs.TestiLoc.IntestazioniTabelle.Nome
        g.Cols(grdVariabiliCols.TipoDato).Caption = TestiNs.TestiLoc.IntestazioniTabelle.TipoDato
        g.Cols(grdVariabiliCols.NumeroByte).Caption = TestiNs.TestiLoc.IntestazioniTabelle.Lunghezza
        g.Cols(grdVariabiliCols.InitialValue).Caption = TestiNs.TestiLoc.IntestazioniTabelle.InitialValue
        g.Cols(grdVariabiliCols.Udm).Caption = TestiNs.TestiLoc.IntestazioniTabelle.UdM
        g.Cols(grdVariabiliCols.Descrizione).Caption = TestiNs.TestiLoc.IntestazioniTabelle.Descrizione
        g.Cols(grdVariabiliCols.Offset).Caption = TestiNs.TestiLoc.IntestazioniTabelle.Offset


    End Sub

#End Region 'Funzionalita varie

#Region "Aspetto delle form"

    ''' <summary>
    ''' Name is set equal to the displayed text so that tv.Nodes(key) lookups in GetNodoConnessione
    ''' find the node by connection name. Tag holds the connection object so handlers can get back
    ''' to the model from a node.
    ''' </summary>
    Public Shared Function NewNodoConnessione(ByVal connection As S7.S7_Connection) As TreeNode
        Dim n As TreeNode
        n = New TreeNode(connection.Name)
        n.ImageIndex = elencoImmagini.CPU
        n.SelectedImageIndex = n.ImageIndex
        n.Name = n.Text
        n.Tag = connection
        Return n
    End Function

    Public Shared Function NewNodoDataArea(ByVal dataarea As S7.S7_DataArea) As TreeNode
        Dim n As TreeNode
        n = New TreeNode(dataarea.Name)
        n.ImageIndex = elencoImmagini.DataBlock
        n.SelectedImageIndex = n.ImageIndex
        n.Name = n.Text
        n.Tag = dataarea
        Return n
    End Function

    ''' <summary>
    ''' Nodes are added in the order of mTWS.ConnessioniS7 and conn.DataAreas, the same lists the
    ''' grids are bound to. AggiornaGrids relies on this when it maps a node's Index to a grid row.
    ''' </summary>
    Private Sub toForm()
        Dim nodoConn As TreeNode
        Dim nodoDA As TreeNode

        For Each conn As S7.S7_Connection In mTWS.ConnessioniS7
            ' Creo il nodo per la connessione
            nodoConn = NewNodoConnessione(conn)
            tv.Nodes.Add(nodoConn)
            For Each da As S7.S7_DataArea In conn.DataAreas
                ' Creo il nodo per la dataArea
                nodoDA = NewNodoDataArea(da)
                nodoConn.Nodes.Add(nodoDA)
            Next
        Next

        tv.ExpandAll()
    End Sub

#End Region 'Aspetto delle form

#Region "IChiusura"

    ''' <summary>
    ''' Disposes the control itself; nothing is copied back here, because the dialogs already worked
    ''' on the TWS objects.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' F1 and the Help button open the same topic. Me.Tag must hold the topic name, since it is
    ''' converted with ToString.
    ''' </summary>
    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.F1 Then HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ' Finestra di help
        HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
    End Sub

#End Region 'IChiusura

    ''' <summary>
    ''' The context menu acts on whichever grid holds focus. grd_MouseDown focuses the grid on
    ''' right-click so that ActiveControl is that grid when the menu opens.
    ''' </summary>
    Private Sub cms_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cms.Opening
        Dim grd As C1.Win.C1FlexGrid.C1FlexGrid
        Dim n As TreeNode

        grd = Me.ActiveControl

        miCancella.Enabled = grd.Selection.IsValid

        n = tv.SelectedNode
        ' Export and import are offered only from the variables grid while a data area (child)
        ' node is selected, since both work on that data area's variable list.
        miEsporta.Enabled = grd Is grdVariabili AndAlso IsNodoDataArea(n)
        miImporta.Enabled = miEsporta.Enabled
    End Sub

    ''' <summary>
    ''' Removes the current row of the focused grid. Variable rows only set the modified flag.
    ''' Connection and data-area rows first drop their tree node.
    ''' </summary>
    Private Sub miCancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCancella.Click
        Dim grd As C1.Win.C1FlexGrid.C1FlexGrid
        Dim r As Integer

        grd = Me.ActiveControl

        ' Requires a data row to be current. With one fixed header row, grd.Row must be at least
        ' 1, so a header row or Row = -1 does nothing.
        If (grd.Row > grd.Rows.Fixed - 1) Then
            If (grd Is grdVariabili) Then
                grd.Rows.Remove(grd.Row)
                mTWS.Modificato = True
            Else
                r = grd.Row
                ' Called before Rows.Remove because beforeDeleteRow reads the row's bound object
                ' to find the tree node; after removal that row would no longer refer to it.
                beforeDeleteRow(grd, r)
                grd.Rows.Remove(r)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the selected data area's variables to the chosen file. A write failure is only logged
    ''' to mTWS.Log, and the user gets no message.
    ''' </summary>
    Private Sub miEsporta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miEsporta.Click
        Dim n As TreeNode
        Dim s7DataArea As S7.S7_DataArea
        Dim dlg As SaveFileDialog

        n = tv.SelectedNode
        If IsNodoDataArea(n) Then

            s7DataArea = n.Tag
            dlg = New SaveFileDialog
            dlg.Filter = FilterCSV
            dlg.FilterIndex = 1
            dlg.RestoreDirectory = True

            If dlg.ShowDialog() = DialogResult.OK Then
                Try
                    FileUtils.WriteToFile(getExportStr(s7DataArea), dlg.FileName, True)
                Catch ex As Exception
                    mTWS.Log.WriteError(ex.Message)
                End Try
            End If

            dlg = Nothing
        End If
    End Sub


    ''' <summary>
    ''' TipoDato is written as its integer value and IsOPC as True or False. On import, Enum.Parse
    ''' accepts the number and Boolean.TryParse accepts the True/False text, so an export reads
    ''' back. Values are not escaped: a semicolon reads back only in the Description, the last field.
    ''' </summary>
    Private Function getExportStr(ByVal dataArea As S7.S7_DataArea) As String
        Dim s As String

        ' Header first, then one CRLF-terminated line per variable in header order. A data area
        ' without variables produces only the header, which doImport later ignores because it
        ' needs at least two lines.
        s = IMP_EXP_INTESTAZIONE & vbCrLf
        For Each var As Variabili.Variable In dataArea.Variables
            ' Stringa con testi non localizzati per l'import/export delle variabili
            s = s & var.Nome & IMP_EXP_SEP _
                & CInt(var.TipoDato) & IMP_EXP_SEP _
                & var.Lunghezza & IMP_EXP_SEP _
                & var.UdM & IMP_EXP_SEP _
                & var.IsOPC & IMP_EXP_SEP _
                & var.Offset & IMP_EXP_SEP _
                & var.OffsetS7 & IMP_EXP_SEP _
                & var.InitialValue & IMP_EXP_SEP _
                & var.Descrizione & vbCrLf
        Next

        Return s
    End Function

    ''' <summary>
    ''' Reads the chosen file and hands its whole text to doImport. Read or parse exceptions are
    ''' logged.
    ''' </summary>
    Private Sub miImporta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miImporta.Click
        Dim n As TreeNode
        Dim s7DataArea As S7.S7_DataArea
        Dim dlg As OpenFileDialog
        Dim s As String

        n = tv.SelectedNode
        If IsNodoDataArea(n) Then

            s7DataArea = n.Tag
            dlg = New OpenFileDialog
            dlg.Filter = FilterCSV
            dlg.FilterIndex = 1
            dlg.RestoreDirectory = True
            dlg.CheckFileExists = True
            dlg.Multiselect = False

            If dlg.ShowDialog() = DialogResult.OK Then
                Try
                    s = FileUtils.ReadFromFile(dlg.FileName)
                    doImport(s7DataArea, s)
                Catch ex As Exception
                    mTWS.Log.WriteError(ex.Message)
                End Try

                ' Forzo l'aggiornamento del grid Variabili
                bsVariable.ResetBindings(False)
                ' The refresh and the modified flag run even when the import failed.
                mTWS.Modificato = True
            End If

            dlg = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Replace-all import. Each row after the header is parsed into a new variable. Invalid rows
    ''' are logged and skipped, and the data area's list is swapped only at the end, so a file with
    ''' no usable row leaves the existing variables untouched.
    ''' </summary>
    Private Sub doImport(ByVal dataArea As S7.S7_DataArea, ByVal s As String)
        Dim sep(0) As String
        Dim lines() As String
        Dim cols() As String
        Dim nCols As Integer
        Dim errStr As String
        Dim var As Variabili.Variable
        Dim nuove As New List(Of Variabili.Variable)

        sep(0) = vbCrLf
        ' The text is split on CRLF only and blank lines are dropped, so a file with LF-only
        ' endings yields one line and imports nothing. The variables are replaced only when the
        ' header matches and at least one data row is valid.
        lines = s.Split(sep, StringSplitOptions.RemoveEmptyEntries)

        sep(0) = IMP_EXP_SEP
        ' An empty file, or one holding only the header, gives fewer than two non-blank lines and
        ' returns without any log entry.
        If lines.Length >= 2 Then
            ' The header must equal IMP_EXP_INTESTAZIONE exactly after trimming, including letter
            ' case. Otherwise only the first line is logged and no row is read.
            If lines(0).Trim = IMP_EXP_INTESTAZIONE Then
                ' Counting the header's fields gives nCols = 9, which is both the split limit and
                ' the required field count for every data row.
                nCols = IMP_EXP_INTESTAZIONE.Split(sep, StringSplitOptions.None).Length
                For i As Integer = 1 To lines.Length - 1
                    cols = lines(i).Trim.Split(sep, nCols, StringSplitOptions.None)
                    ' Fields are not quoted: the last one, Description, takes the rest of the row,
                    ' semicolons included; a semicolon in an earlier value shifts the fields after
                    ' it, whose checks then mostly fail, and the row is logged and skipped.
                    If cols.Length = nCols Then
                        errStr = String.Empty
                        var = Nothing
                        ' var and errStr are reset for each row, so a failed row cannot carry a
                        ' variable or a message over from the previous one.
                        If Me.tryGetVarFromRow(cols, var, errStr) Then
                            nuove.Add(var)
                        Else
                            mTWS.Log.WriteError(TestiNs.TestiLoc.Common.ImportErrorCSV & " - " & errStr & ": <<" & lines(i).Trim & ">>")
                        End If
                    Else
                        ' Rows with fewer than nine fields land here. For example,
                        ' "A;1;0;;False;0;0;x" splits into 8 parts and is logged as an import
                        ' error without a field name.
                        mTWS.Log.WriteError(TestiNs.TestiLoc.Common.ImportErrorCSV & ": <<" & lines(i).Trim & ">>")
                    End If
                Next
                ' When every row failed, nuove is empty and the data area keeps its current
                ' variables.
                If nuove.Count > 0 Then
                    ' Cancello tutte le var. presenti
                    dataArea.Variables.Clear()
                    For Each v As Variabili.Variable In nuove
                        dataArea.Variables.Add(v)
                    Next
                End If
            Else
                mTWS.Log.WriteError(TestiNs.TestiLoc.Common.ImportErrorCSV & ": <<" & lines(0).Trim & ">>")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds one variable from the nine split fields, checking them in file order. It returns
    ''' False at the first bad field, with errorStr naming that field and its text, and sets var
    ''' only on success. Length is settled before the initial value because that check uses both
    ''' TipoDato and Lunghezza.
    ''' </summary>
    Private Function tryGetVarFromRow(ByVal cols() As String, ByRef var As Variabili.Variable, ByRef errorStr As String) As Boolean
        Dim _result As Boolean
        Dim myVar As Variabili.Variable

        myVar = New Variabili.Variable

        With myVar
            ' Name
            .Nome = cols(0).Trim
            ' A blank name, or one Variable.IsValidName refuses, rejects the whole row.
            If .Nome.IsEmptyOrWhiteSpace OrElse Not Variabili.Variable.IsValidName(.Nome) Then
                errorStr = "Name <<" & cols(0).Trim & ">>"
                Return False
            End If

            ' Every imported variable is enabled; the file has no column for this flag.
            .Enabled = True

            ' DataType
            Dim e As Variabili.TipiDatoVar
            Try
                ' Enum.Parse accepts a member name or its integer text, as written by the export.
                ' It is case-sensitive here, and any parse failure is caught and reported as a
                ' DataType error.
                e = [Enum].Parse(GetType(Variabili.TipiDatoVar), cols(1).Trim)
            Catch ex As Exception
                errorStr = "Datatype <<" & cols(1).Trim & ">>"
                Return False
            End Try
            myVar.TipoDato = e

            ' Length
            Dim l As Integer
            l = 0
            ' Only STRING variables keep a length, clamped to 2..255. For example, "300" becomes
            ' 255 and "1" becomes 2, while text that is not a number rejects the row. For every
            ' other type the Lenght column is ignored and the length is 0.
            If myVar.TipoDato = Variabili.TipiDatoVar.STRING Then
                If Integer.TryParse(cols(2).Trim, l) Then
                    If l < 2 Then l = 2
                    If l > 255 Then l = 255
                Else
                    errorStr = "Length <<" & cols(2).Trim & ">>"
                    Return False
                End If
            End If
            myVar.Lunghezza = l

            ' UdM
            myVar.UdM = cols(3).Trim

            ' Opc
            Dim b As Boolean
            b = False
            ' Boolean.TryParse accepts True or False in any letter case, so a value such as "1" or
            ' "yes" rejects the row.
            If Boolean.TryParse(cols(4).Trim, b) Then
                myVar.IsOPC = b
            Else
                errorStr = "OPC <<" & cols(4).Trim & ">>"
                Return False
            End If

            ' Offset
            Dim os As Integer
            os = 0
            ' Offset must be an integer from 0 to 65535. For example, "-1" and "70000" each reject
            ' the row with a message that names the bound.
            If Integer.TryParse(cols(5).Trim, os) Then
                If os < 0 Then
                    errorStr = "Offset < 0 - <<" & cols(5).Trim & ">>"
                    Return False
                End If
                If os > 65535 Then
                    errorStr = "Offset > " & 65535UI & " - <<" & cols(5).Trim & ">>"
                    Return False
                End If
                myVar.Offset = os
            Else
                errorStr = "Offset <<" & cols(5).Trim & ">>"
                Return False
            End If

            ' OffsetS7
            Dim o As Integer
            o = 0
            ' OffsetS7 is checked against the same 0..65535 range as Offset, with its own error
            ' texts.
            If Integer.TryParse(cols(6).Trim, o) Then
                If o < 0 Then
                    errorStr = "Offset S7 < 0 - <<" & cols(6).Trim & ">>"
                    Return False
                End If
                If o > 65535 Then
                    errorStr = "Offset S7 > " & 65535UI & " - <<" & cols(6).Trim & ">>"
                    Return False
                End If
                myVar.OffsetS7 = o
            Else
                errorStr = "Offset S7 <<" & cols(6).Trim & ">>"
                Return False
            End If

            ' Initial Value
            Dim s As String
            s = cols(7).Trim
            ' Checked against the type and the length that are already clamped, so a STRING
            ' initial value is validated against, for example, 255 rather than a larger length
            ' from the file.
            If Variabili.Variable.IsInitialValueOK(s, myVar.TipoDato, myVar.Lunghezza) Then
                myVar.InitialValue = s
            Else
                errorStr = "Initial Value <<" & cols(7).Trim & ">>"
                Return False
            End If

            ' Description
            myVar.Descrizione = cols(8).Trim
        End With

        var = myVar
        _result = True


        Return _result
    End Function

#Region "Implementazione di IChiusura"

    ''' <summary>
    ''' Always reports the data as valid, so closing is never blocked.
    ''' </summary>
    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Always False, and assignments are ignored. The real change flag is mTWS.Modificato, which
    ''' every edit path in this control sets.
    ''' </summary>
    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Saving is the same as pressing OK, which disposes the control.
    ''' </summary>
    Public Sub Salva() Implements IChiusura.Salva
        Me.btnOK.PerformClick()
    End Sub

#End Region 'Implementazione di IChiusura

    ''' <summary>
    ''' Presses OK first, which disposes this control, then asks the TWS to recompute offsets. mTWS
    ''' is still referenced, so the call runs after the control is gone.
    ''' </summary>
    Private Sub btnResetOffset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetOffset.Click

        Me.btnOK.PerformClick()

        mTWS.RicalcolaOffset()

    End Sub

#Region "[Tab Connessioni]"

    ''' <summary>
    ''' Passes Nothing where TV_Proprieta passes the selected node, so the dialog opens for a new
    ''' connection.
    ''' </summary>
    Private Sub btnAddConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddConnection.Click
        Dim frm As frmAddConnectionS7
        frm = New frmAddConnectionS7(mTWS, tv, Nothing)
        If frm.ShowDialog(Me) = DialogResult.OK Then
            bsS7Connection.ResetBindings(False)
            mTWS.Modificato = True
        End If
    End Sub

#End Region ' [Tab Connessioni]

#Region "[Tab Data Area]"

    ''' <summary>
    ''' Needs a selected node. When a data area is selected, its parent connection is passed
    ''' instead, so the new area goes under the connection the user is inside.
    ''' </summary>
    Private Sub btnAddDataArea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddDataArea.Click
        Dim frm As frmAddDataArea
        Dim n As TreeNode

        n = tv.SelectedNode
        If n IsNot Nothing Then

            ' Verifico di aver selezionato una connessione
            If Not IsNodoConnessione(n) Then
                n = n.Parent
            End If

            ' Aggiungo una nuova data area
            frm = New frmAddDataArea(mTWS, tv, n, Nothing)
            If frm.ShowDialog(Me) = DialogResult.OK Then
                bsS7DataArea.ResetBindings(False)
                mTWS.Modificato = True
            End If
        End If

    End Sub

#End Region ' [Tab Data Area]

#Region "[Tab Variabili]"

    ''' <summary>
    ''' Variables can be added only while a data area is selected. The node's parent is its
    ''' connection, passed together with the data-area node.
    ''' </summary>
    Private Sub btnAddVariable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddVariable.Click
        Dim n As TreeNode
        Dim frm As frmAddVariableS7

        n = tv.SelectedNode
        If n IsNot Nothing Then

            ' Verifico di avere selezionata una data area
            If IsNodoDataArea(n) Then

                ' Creo la nuova variabile
                frm = New frmAddVariableS7(mTWS, tv, n.Parent, n, Nothing)
                If frm.ShowDialog(Me) = DialogResult.OK Then
                    bsVariable.ResetBindings(False)
                    mTWS.Modificato = True
                End If
            End If
        End If
    End Sub

#End Region ' [Tab Variabili]

#Region "Tree Data Aree"

    Private Sub TV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tv.DoubleClick

        TV_Proprieta()

    End Sub

    ''' <summary>
    ''' Forces focus to the tree so that ActiveControl reflects it. A right-click over a node
    ''' selects it, which also refreshes the grids through AfterSelect.
    ''' </summary>
    Private Sub tv_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tv.MouseDown
        Dim n As TreeNode
        Dim p As Point

        ' Forzo il focus sul control altrimenti non verrebbe fatto in automatico
        Me.ActiveControl = tv

        ' Gestisco il tasto destro
        If tv.Nodes.Count <> 0 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' Ritorna il nodo in corrispondenza della posizione del mouse
                p.X = e.X
                p.Y = e.Y
                n = tv.GetNodeAt(p)
                If n IsNot Nothing Then
                    tv.SelectedNode = n
                End If
            End If
        End If

    End Sub

    Private Sub TV_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv.AfterSelect
        ' Aggiorno i grid in funz. del nodo selezionato
        AggiornaGrids()
    End Sub

    ''' <summary>
    ''' Opens the edit dialog for the selected node. The tree has only two levels, so a node that is
    ''' not a connection is handled as a data area.
    ''' </summary>
    Private Sub TV_Proprieta()
        Dim n As TreeNode
        Dim frm As frmAddConnectionS7
        Dim frmDA As frmAddDataArea

        ' Verifico la casella che ho selezionato
        n = tv.SelectedNode

        If n IsNot Nothing Then

            ' Se ho selezionato una connessione
            If IsNodoConnessione(n) Then

                frm = New frmAddConnectionS7(mTWS, tv, n)
                If frm.ShowDialog(Me) = DialogResult.OK Then
                    bsS7Connection.ResetBindings(False)
                    mTWS.Modificato = True
                End If

                ' Se ho selezionato una data area
            Else
                frmDA = New frmAddDataArea(mTWS, tv, n.Parent, n)
                If frmDA.ShowDialog(Me) = DialogResult.OK Then
                    bsS7DataArea.ResetBindings(False)
                    mTWS.Modificato = True
                End If
            End If

        End If

    End Sub

#End Region ' Tree Data Aree

#Region "Nodo selezionato"

    ''' <summary>
    ''' Finds a root node by key, which NewNodoConnessione set to the connection name. With
    ''' duplicate names the first match is returned, and an unknown name gives Nothing.
    ''' </summary>
    Public Function GetNodoConnessione(ByVal conn As S7.S7_Connection) As TreeNode
        Dim n As TreeNode

        n = tv.Nodes(conn.Name)
        If n Is Nothing Then
            Return Nothing
        End If
        Return n
    End Function

    ''' <summary>
    ''' Two-step key lookup: the connection node by disp.Connection.Name, then the child by the data
    ''' area's name. It returns Nothing when the area has no connection or either node is missing.
    ''' </summary>
    Public Function GetNodoDataArea(ByVal disp As S7.S7_DataArea) As TreeNode
        Dim n As TreeNode

        If disp.Connection IsNot Nothing Then
            n = tv.Nodes(disp.Connection.Name)
            If n IsNot Nothing Then
                n = n.Nodes(disp.Name)
                Return n
            End If
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Connections are exactly the root nodes. Nothing gives False.
    ''' </summary>
    Public Function IsNodoConnessione(ByVal n As TreeNode) As Boolean
        Return (n IsNot Nothing) AndAlso (n.Parent Is Nothing)
    End Function

    ''' <summary>
    ''' Any node with a parent counts as a data area, which holds while the tree is only two levels
    ''' deep. Nothing gives False.
    ''' </summary>
    Public Function IsNodoDataArea(ByVal n As TreeNode) As Boolean
        Return (n IsNot Nothing) AndAlso (n.Parent IsNot Nothing)
    End Function

#End Region ' Nodo selezionato

#Region "Grid"

#Region "Colonna ordinabile"

    ''' <summary>
    ''' Shared by all three grids. A right-click focuses the grid and moves the cursor to the
    ''' clicked data row. Then a click in the data-area or connection grid selects the matching tree
    ''' node, which raises AfterSelect and rebinds the grids.
    ''' </summary>
    Private Sub grd_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdConn.MouseDown, grdDataArea.MouseDown, grdVariabili.MouseDown
        Dim grd As C1.Win.C1FlexGrid.C1FlexGrid
        Dim c As C1.Win.C1FlexGrid.C1FlexGrid
        Dim ht As C1.Win.C1FlexGrid.HitTestInfo

        grd = sender

        ' Gestione Right Mouse Button
        If e.Button = Windows.Forms.MouseButtons.Right Then
            c = grd
            c.Focus()
            ht = c.HitTest(e.X, e.Y)
            If ht.Row >= c.Rows.Fixed Then
                ' If the clicked row is already inside the selection, the cursor is left alone so
                ' that a multi-row selection survives for the context menu.
                If Not c.Selection.ContainsRow(ht.Row) Then
                    c.Col = ht.Column
                    c.Row = ht.Row
                End If
            End If
        End If

        '  Aggiorno il nodo
        If grd IsNot Nothing Then
            ' The row's DataSource is the bound model object, and it is used to find the tree node
            ' that holds the same object.
            If grd.Row > -1 AndAlso grd Is grdDataArea Then
                tv.SelectedNode = GetNodoDataArea(grdDataArea.Rows(grdDataArea.Row).DataSource)
            End If
            If grd.Row > -1 AndAlso grd Is grdConn Then
                tv.SelectedNode = GetNodoConnessione(grdConn.Rows(grdConn.Row).DataSource)
            End If
        End If

    End Sub

    ''' <summary>
    ''' A double-click on a cell cancels the grid's own handling and opens the property dialog for
    ''' that row's object instead.
    ''' </summary>
    Private Sub grd_BeforeDoubleClick(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.BeforeMouseDownEventArgs) Handles grdConn.BeforeDoubleClick, grdDataArea.BeforeDoubleClick, grdVariabili.BeforeDoubleClick
        Dim grd As C1.Win.C1FlexGrid.C1FlexGrid
        Dim ht As C1.Win.C1FlexGrid.HitTestInfo

        grd = sender

        ht = grd.HitTest(e.X, e.Y)
        If ht.Type = C1.Win.C1FlexGrid.HitTestTypeEnum.Cell Then
            ' Annullo l'evento
            e.Cancel = True
            ' The connection grid goes through TV_Proprieta, which uses the tree selection;
            ' grd_MouseDown has already moved that selection to the clicked connection.
            If grd Is grdConn Then

                'Richiamo direttamente le proprietà della connesione
                TV_Proprieta()
            Else

                ' Ricavo il tipo di oggetto e richiamo le proprietà
                If grd Is grdDataArea Then
                    dispPropertyFromRow(ht.Row)
                Else
                    varPropertyFromRow(ht.Row)
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Edits the data area bound to the given row. Its tree node supplies both the node and its
    ''' parent connection to the dialog.
    ''' </summary>
    Private Sub dispPropertyFromRow(ByVal row As Integer)
        Dim da As S7.S7_DataArea
        Dim n As TreeNode
        Dim frm As frmAddDataArea

        da = grdDataArea.Rows(row).DataSource

        ' Apro una nuova form per la modifica della data area
        n = GetNodoDataArea(da)
        frm = New frmAddDataArea(mTWS, tv, n.Parent, n)
        If frm.ShowDialog(Me) = DialogResult.OK Then
            ' Forzo la rilettura dei dati per l'aspetto del grid
            bsS7DataArea.ResetBindings(False)
            mTWS.Modificato = True
        End If
    End Sub

    ''' <summary>
    ''' The variables grid is bound only while a data area node is selected, so the selected node is
    ''' that data area and its parent is the connection.
    ''' </summary>
    Private Sub varPropertyFromRow(ByVal row As Integer)
        Dim var As Variabili.Variable
        Dim n As TreeNode
        Dim frm As frmAddVariableS7

        var = grdVariabili.Rows(row).DataSource

        ' Apro una nuova form per la modifica della variabile
        n = tv.SelectedNode
        frm = New frmAddVariableS7(Me.mTWS, tv, n.Parent, n, var)
        If frm.ShowDialog(Me) = DialogResult.OK Then
            Me.bsVariable.ResetBindings(False)
            mTWS.Modificato = True
        End If
    End Sub

    ''' <summary>
    ''' Rebinds the grids to the tree selection. A data-area node binds its connection's areas and
    ''' its own variables. A connection node binds its areas and clears the variables. No selection
    ''' clears both. It then moves the grid cursors to the matching rows. Any exception is only
    ''' logged.
    ''' </summary>
    Public Sub AggiornaGrids()
        Dim s7da As S7.S7_DataArea
        Dim s7conn As ZNET.S7.S7_Connection
        Dim n As TreeNode
        Dim nConn, nDA As TreeNode

        Try
            bsS7Connection.ResetBindings(False)
            ' The data-area grid is set read-only on every refresh; areas are changed only through
            ' frmAddDataArea.
            grdDataArea.AllowEditing = False
            If tv.SelectedNode Is Nothing Then
                bsS7Connection.DataSource = Nothing
                bsS7DataArea.DataSource = Nothing
            Else
                If IsNodoDataArea(tv.SelectedNode) Then
                    s7conn = CType(tv.SelectedNode.Parent.Tag, ZNET.S7.S7_Connection)
                    s7da = CType(tv.SelectedNode.Tag, ZNET.S7.S7_DataArea)
                    ' BindingSource.DataSource ignores an assignment of the list it already holds,
                    ' so it is cleared first to force the grid to rebind, for example after a
                    ' dialog changed the same connection's areas.
                    If bsS7DataArea.DataSource Is s7conn.DataAreas Then
                        bsS7DataArea.DataSource = Nothing
                    End If
                    bsS7DataArea.DataSource = s7conn.DataAreas

                    If bsVariable.DataSource Is s7da.Variables Then
                        bsVariable.DataSource = Nothing
                    End If
                    bsVariable.DataSource = s7da.Variables
                Else
                    s7conn = CType(tv.SelectedNode.Tag, ZNET.S7.S7_Connection)
                    If bsS7DataArea.DataSource Is s7conn.DataAreas Then
                        bsS7DataArea.DataSource = Nothing
                    End If
                    bsS7DataArea.DataSource = s7conn.DataAreas
                    bsVariable.DataSource = Nothing
                End If
            End If

            ' Seleziono le caselle corrette per i due grid
            n = tv.SelectedNode
            nConn = Nothing
            nDA = Nothing
            If IsNodoConnessione(n) Then
                nConn = n
            ElseIf IsNodoDataArea(n) Then
                nConn = n.Parent
                nDA = n
            End If
            If nConn IsNot Nothing Then
                ' The +1 skips one fixed header row, assuming grid rows follow the list order the
                ' tree was built from. For example, the second connection node (Index 1) selects
                ' grid row 2.
                grdConn.Select(nConn.Index + 1, 1, True)
            End If
            If nDA IsNot Nothing Then
                grdDataArea.Select(nDA.Index + 1, 1, True)
            End If
        Catch ex As Exception
            mTWS.Log.WriteException(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Single-row form of the overload below; it selects just topRow.
    ''' </summary>
    Private Sub gridSelection(ByVal grd As C1.Win.C1FlexGrid.C1FlexGrid, ByVal topRow As Integer)
        gridSelection(grd, topRow, topRow)
    End Sub

    ''' <summary>
    ''' Selects rows topRow..bottomRow, clamping both to the last row. For example, with Rows.Count
    ''' 7 the range 5..8 becomes 5..6. Nothing happens if topRow &gt; bottomRow, if topRow is 0 or
    ''' less, or if the grid has only fixed rows.
    ''' </summary>
    Private Sub gridSelection(ByVal grd As C1.Win.C1FlexGrid.C1FlexGrid, ByVal topRow As Integer, ByVal bottomRow As Integer)
        With grd
            If (topRow <= bottomRow) AndAlso topRow > 0 AndAlso .Rows.Count <> .Rows.Fixed Then
                If topRow > .Rows.Count - 1 Then topRow = .Rows.Count - 1
                If bottomRow > .Rows.Count - 1 Then bottomRow = .Rows.Count - 1
                .Row = topRow
                .RowSel = bottomRow
            End If
        End With
    End Sub

#End Region ' Colonna ordinabile

#Region "Cancella riga"

    ''' <summary>
    ''' Routes the grids' own delete-row event into the same cleanup that miCancella calls
    ''' explicitly.
    ''' </summary>
    Private Sub grd_BeforeDeleteRow(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdConn.BeforeDeleteRow, grdDataArea.BeforeDeleteRow, grdVariabili.BeforeDeleteRow
        beforeDeleteRow(sender, e.Row)
    End Sub

    ''' <summary>
    ''' Removes the tree node of a connection or data-area row while the row still exposes its bound
    ''' object. For every grid, including variables, which have no tree node, it marks the TWS as
    ''' modified.
    ''' </summary>
    Private Sub beforeDeleteRow(ByVal grd As C1.Win.C1FlexGrid.C1FlexGrid, ByVal row As Integer)
        Dim s7conn As S7.S7_Connection
        Dim s7da As S7.S7_DataArea
        Dim n As TreeNode

        If grd Is grdConn Then
            s7conn = grdConn.Rows(row).DataSource
            ' Cancello il nodo corrispondente senza chiedere conferma
            n = GetNodoConnessione(s7conn)
            tv.Nodes.Remove(n)
        End If

        If grd Is grdDataArea Then
            s7da = grdDataArea.Rows(row).DataSource
            ' Cancello il nodo corrispondente senza chiedere conferma
            n = GetNodoDataArea(s7da)
            n.Parent.Nodes.Remove(n)
        End If

        ' Cancello dalla mTWS
        mTWS.Modificato = True
    End Sub

#End Region ' Cancella riga

#Region "grid Variabili"

    ''' <summary>
    ''' Redraws the sort glyph for the column and direction just sorted.
    ''' </summary>
    Private Sub grdVariabili_AfterSort(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs) Handles grdVariabili.AfterSort
        ' Forzo l'aspetto per l'ordinamento delle colonne
        grdVariabili.ShowSortAt(e.Order, e.Col)

    End Sub

    ''' <summary>
    ''' Only Nome, TipoDato and OffsetS7 can sort; every other column cancels the grid's sort. The
    ''' bound variable list itself is reordered, so the new order is also the order the data area
    ''' keeps.
    ''' </summary>
    Private Sub grdVariabili_BeforeSort(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs) Handles grdVariabili.BeforeSort
        Dim comp As Variabili.ComparaVariable

        ' Default is a single shared comparer: OrdinaPer sets its key on this instance, and the
        ' later Sort call passes the same Default instance, so the chosen key applies there.
        comp = Variabili.ComparaVariable.Default

        Select Case CType(e.Col, grdVariabiliCols)
            Case grdVariabiliCols.Nome
                comp.OrdinaPer(Variabili.ComparaVariable.TipoComparazione.Nome)

            Case grdVariabiliCols.TipoDato
                comp.OrdinaPer(Variabili.ComparaVariable.TipoComparazione.TipoDato)

            Case grdVariabiliCols.OffsetS7
                comp.OrdinaPer(Variabili.ComparaVariable.TipoComparazione.OffsetS7)

            Case Else
                ' Cancelling here leaves both the list and the grid in their current order for
                ' non-sortable columns.
                e.Cancel = True
                Exit Sub
        End Select

        ' Ordino la collection
        CType(bsVariable.DataSource, List(Of Variabili.Variable)).Sort(Variabili.ComparaVariable.Default)

        ' Forzo l'aggionamento del griglia
        bsVariable.ResetBindings(False)


    End Sub

#End Region ' grid Variabili

#End Region ' Grid

End Class
End Namespace
