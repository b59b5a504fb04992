' Holds the declarations of a Windows Forms user control. It declares designer-created child
' controls, including group boxes, radio buttons, combo boxes, buttons and a C1Chart. It also
' declares private state for pens, channel lists, a data table, an SQLite connection, zoom
' coordinates, chart axes and export settings. With Option Explicit On, every variable used in the
' class must be declared first.
Option Explicit On
Imports ZNetDataRec
Imports ZNET.Utility
Imports ZNET.Resources
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Chart
Imports System.Data.SQLite
Imports C1.Win.C1Document
Imports Landador.Utility

Namespace ZNET
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class TrendControl
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets any method of the class handle their events through a
    ''' Handles clause, and Friend makes them reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents gbSelezGrafico As Landador.Controlli.GroupBoxEx
    Friend WithEvents gbPenne As Landador.Controlli.GroupBoxEx
    Friend WithEvents gbOrientamento As Landador.Controlli.GroupBoxEx
    Friend WithEvents rbOrizzontale As System.Windows.Forms.RadioButton
    Friend WithEvents rbVerticale As System.Windows.Forms.RadioButton
    Friend WithEvents cmbNormalizzazione As System.Windows.Forms.ComboBox
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents pnlExt As System.Windows.Forms.Panel
    Friend WithEvents pnlInt As System.Windows.Forms.Panel
    Friend WithEvents gbTipoCanali As Landador.Controlli.GroupBoxEx
    Friend WithEvents rbDigital As System.Windows.Forms.RadioButton
    Friend WithEvents rbAnalog As System.Windows.Forms.RadioButton
    Friend WithEvents Chart As C1.Win.C1Chart.C1Chart
    Friend WithEvents btnOraDx As System.Windows.Forms.Button
    Friend WithEvents btnOraSx As System.Windows.Forms.Button
    Friend WithEvents pnlLegenda As System.Windows.Forms.Panel
    Friend WithEvents csTop As Landador.Controlli.CollapsibleSplitter
    Friend WithEvents btnRipristina As System.Windows.Forms.Button
    Friend WithEvents neFS2 As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents gbIS1 As Landador.Controlli.GroupBoxEx
    Friend WithEvents gbFS1 As Landador.Controlli.GroupBoxEx
    Friend WithEvents lblUdm2 As System.Windows.Forms.Label
    Friend WithEvents cmbUdm2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUdm1 As System.Windows.Forms.Label
    Friend WithEvents cmbUdm1 As System.Windows.Forms.ComboBox
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
    Friend WithEvents gbPosizioneCursore As Landador.Controlli.GroupBoxEx
    Friend WithEvents chkShowVIVF As System.Windows.Forms.CheckBox
    Friend WithEvents lblAggiornamento As System.Windows.Forms.Label
    Friend WithEvents lblAggiornamentoLbl As System.Windows.Forms.Label

    ''' <summary>
    ''' Custom numeric format with three fixed decimals, so 2.5 formats as "2.500" and 1.23456
    ''' rounds to "1.235".
    ''' </summary>
    Private Const FORMAT_DOUBLE As String = "0.000"

    Private mPenne As List(Of Penna)
    Private mAllChannels As List(Of Channel)
    Private mChannels As List(Of Channel)
    Private mFile As String
    Private mShowMinMax As Boolean

    Private mDataStart As Date
    Private mDataEnd As Date
    ''' <summary>
    ''' Unlike the neighbouring data fields, this table is Friend, so other code in the assembly can
    ''' read or replace it directly.
    ''' </summary>
    Friend mDati As DataTable

    Private mMinDate As Date
    Private mMaxDate As Date

    Private mConn As SQLiteConnection
    Private mSampling As Integer

    Private mValueLabel As ValueLabel

    'variabili per lo zoom
    Private mStartPointX As Double
    ''' <summary>
    ''' The zoom state keeps a single X value but two Y values, Y1 and Y2, for both the start point
    ''' and the end point.
    ''' </summary>
    Private mStartPointY1 As Double
    Private mStartPointY2 As Double
    Private mEndPointX As Double
    Private mEndPointY1 As Double
    Private mEndPointY2 As Double
    Private mZoom As Integer
    Private mMousePosition As Drawing.Point
    Private mRectSize As Drawing.Size
    Private mDragging As Boolean

    Private mIntervalloPrecedente As Integer
    Private mDataInizioPrecedente As Date
    Private mDataFinePrecedente As Date

    Private mOnlyDigital As Boolean
    Private mOnlyAnalog As Boolean

    Private mNumeroPenne As Integer
    Private mDataTableNames As List(Of String)
    Private mDstt As String

    'dati per il grafico
    Private mSeriesList1 As ChartDataSeriesCollection
    Private mSeriesList2 As ChartDataSeriesCollection

    Private mUpdateCtl As Boolean

    Private mSetting As TrendSettings
    Private mRnd As Random

    ''' <summary>
    ''' In Visual Basic one As clause applies to every name in the list, so all three fields are
    ''' Axis, and the next line likewise makes both fields Boolean.
    ''' </summary>
    Private mAsseY1, mAsseY2, mAsseX As Axis
    Private mPrimoAsse, mSecondoAsse As Boolean
    Private mFileInAggiornamento As Boolean

    Private Const MAX_NUMERO_COLONNE_PER_REPORT As Integer = 4
    Private Const NUM_CAMPIONI_MAX As Integer = 1000


    ''' <summary>
    ''' The ! type character makes 0.2 a Single literal, matching the constant's declared type
    ''' without a conversion.
    ''' </summary>
    Private Const DigOffset As Single = 0.2!
    Private Const DATA_TABLE_NAME As String = "DataTable"

    Private Const CHANNELxDATA_TABLE As Integer = 64
    Private Const MAX_NUMERO_PENNE As Integer = 20

    Private mAggiornaGraficoGlobale As Boolean
    Private mNoEventi As Boolean

    ''' <summary>
    ''' A semicolon, rather than a comma, is the field separator defined for CSV text.
    ''' </summary>
    Private Const CSV_SEPARATOR As String = ";"
    ''' <summary>
    ''' WithEvents lets this form's events be handled with Handles clauses, and the field stays
    ''' Nothing until an instance is assigned.
    ''' </summary>
    Friend WithEvents mFrmEsporta As frmEsporta

    Private mVisibleCheckAll As Boolean
End Class
End Namespace
