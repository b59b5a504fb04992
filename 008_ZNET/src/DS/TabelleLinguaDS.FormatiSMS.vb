Option Strict Off
Option Explicit On

Namespace DS
''' <summary>
''' The SMS formats the alarm-sending panel offers (ctlSMSAlarm binds it by ID and Nome); its rows are
''' in TabelleIT.xml / TabelleEN.xml (tools/dsgen/tabgen.py), the other members in TabelleLinguaDS.Gen.vb.
''' </summary>
Partial Public Class TabelleLinguaDS
    Inherits Global.System.Data.DataSet

    Partial Public Class FormatiSMSDataTable
        Inherits Global.System.Data.TypedTableBase(Of FormatiSMSRow)

        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnNome = New Global.System.Data.DataColumn("Nome", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNome)
            Me.columnID.AllowDBNull = false
            Me.columnNome.AllowDBNull = false
        End Sub
    End Class
End Class
End Namespace
