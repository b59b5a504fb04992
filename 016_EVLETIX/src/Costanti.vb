''' <summary>
''' Tables of the combo lists the trend controls offer (time scales, bar frequencies, intervals,
''' normalizations), read by Config from CostantiIT.xml or CostantiEN.xml. Every table has two
''' columns: Valore (the value the code reads through SelectedValue) and Descrizione (the text shown).
''' </summary>
Public Class Costanti : Inherits DataSet

#Region " Tabelle "
    ''' <summary>Time scales of the histogram; Valore is the scale's length in days.</summary>
    Public ReadOnly Property Scale() As DataTable
        Get
            Return Me.Tables("Scale")
        End Get
    End Property

    ''' <summary>Bar widths for the daily scale; Valore is in hours.</summary>
    Public ReadOnly Property FrequenzeGiornaliere() As DataTable
        Get
            Return Me.Tables("FrequenzeGiornaliere")
        End Get
    End Property

    ''' <summary>Bar widths for the weekly scale; Valore is in hours.</summary>
    Public ReadOnly Property FrequenzeSettimanali() As DataTable
        Get
            Return Me.Tables("FrequenzeSettimanali")
        End Get
    End Property

    ''' <summary>Bar widths for the monthly scale; Valore is in hours.</summary>
    Public ReadOnly Property FrequenzeMensili() As DataTable
        Get
            Return Me.Tables("FrequenzeMensili")
        End Get
    End Property

    ''' <summary>Bar widths for the quarterly scale; Valore is in hours.</summary>
    Public ReadOnly Property FrequenzeTrimestrali() As DataTable
        Get
            Return Me.Tables("FrequenzeTrimestrali")
        End Get
    End Property

    ''' <summary>Bar widths for the yearly scale; Valore is in hours.</summary>
    Public ReadOnly Property FrequenzeAnnuali() As DataTable
        Get
            Return Me.Tables("FrequenzeAnnuali")
        End Get
    End Property

    ''' <summary>Time windows of the line chart; Valore is in seconds, 5 is the free window.</summary>
    Public ReadOnly Property Intervalli() As DataTable
        Get
            Return Me.Tables("Intervalli")
        End Get
    End Property

    ''' <summary>Normalizations; Valore is TrendControl's TipoNormalizzazione.</summary>
    Public ReadOnly Property TipiNormalizzazione() As DataTable
        Get
            Return Me.Tables("TipiNormalizzazione")
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Makes the empty tables with their typed columns, so the values read by ReadXml are Integers.
    ''' </summary>
    Public Sub New()
        MyBase.New("Costanti")
        For Each nome As String In New String() {"Scale", "FrequenzeGiornaliere", "FrequenzeSettimanali", "FrequenzeMensili", _
                                                 "FrequenzeTrimestrali", "FrequenzeAnnuali", "Intervalli", "TipiNormalizzazione"}
            Dim dt As New DataTable(nome)
            dt.Columns.Add("Valore", GetType(Integer))
            dt.Columns.Add("Descrizione", GetType(String))
            Me.Tables.Add(dt)
        Next
    End Sub
End Class
