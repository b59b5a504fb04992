' Lazily loads a typed constants dataset from an XML resource embedded in the executing assembly,
' picking the Italian or English file from the current thread's UI culture. Every public property
' calls init before returning its table, so whichever property is read first decides the language
' for the rest of the process. All properties return tables from the single dataset held in the
' module field.
Imports System.IO
Imports Microsoft.VisualBasic.Strings
Imports System.Threading
Imports System.Reflection

Namespace ZNET.DataRec

    Public Module Configuration

        ''' <summary>
        ''' Shared cache of every constant table; Nothing until the first property read, then filled
        ''' once by init and reused.
        ''' </summary>
        Private mTabLingua As dsConstants

        Private Enum Languages
            Italiano
            English
        End Enum

        ''' <summary>
        ''' Any English culture ("en", "en-US", "en-GB", ...) selects English; every other
        ''' culture gets the Italian lists.
        ''' </summary>
        Private Function getLanguage() As Languages
            Dim la As String = Thread.CurrentThread.CurrentUICulture.TwoLetterISOLanguageName
            Select Case la
                Case "en"
                    Return Languages.English
                Case Else
                    Return Languages.Italiano
            End Select
        End Function

        ''' <summary>
        ''' The resource is looked up under the first segment of this module's namespace, e.g.
        ''' "ZNET.CostantiIT.xml". The namespace must contain a dot; otherwise IndexOf gives -1
        ''' and Substring throws.
        ''' </summary>
        Private Function getResourceStream(ByVal nome As String) As Stream
            Dim asm As [Assembly] = [Assembly].GetExecutingAssembly()
            Dim root As String = GetType(Configuration).Namespace
            root = root.Substring(0, root.IndexOf("."c))
            Return asm.GetManifestResourceStream(root & "." & nome)
        End Function

        Private Sub init()
            ' The Nothing check makes every call after the first do nothing, so a later change of
            ' UI culture does not reload the lists.
            If mTabLingua Is Nothing Then
                Dim stream As Stream = Nothing

                mTabLingua = New dsConstants

                ' For example, UI culture "en-GB" gives "en" and loads CostantiEN.xml, while
                ' "it-IT" or "de-DE" both load CostantiIT.xml.
                Select Case getLanguage()
                    Case Languages.Italiano
                        stream = getResourceStream("CostantiIT.xml")
                    Case Languages.English
                        stream = getResourceStream("CostantiEN.xml")
                End Select

                ' ReadXml fills all the typed tables of the dataset at once from the resource, and
                ' the stream is closed only after that read has consumed it.
                mTabLingua.ReadXml(stream)
                stream.Close()
            End If
        End Sub

        Public ReadOnly Property SamplingTime() As dsConstants.SamplingTimeDataTable
            Get
                ' Each property follows the same pattern: init first, then return the table from
                ' the shared dataset, so repeated calls hand back the same table instance.
                init()
                Return mTabLingua.SamplingTime
            End Get
        End Property

        Public ReadOnly Property SavingTime() As dsConstants.SavingTimeDataTable
            Get
                init()
                Return mTabLingua.SavingTime
            End Get
        End Property

        Public ReadOnly Property GraphDurations() As dsConstants.GraphDurationsDataTable
            Get
                init()
                Return mTabLingua.GraphDurations
            End Get
        End Property

        Public ReadOnly Property Orientamento() As dsConstants.OrientamentoDataTable
            Get
                init()
                Return mTabLingua.Orientamento
            End Get
        End Property

        Public ReadOnly Property StrParity() As dsConstants.StrParityDataTable
            Get
                init()
                Return mTabLingua.StrParity
            End Get
        End Property

        ''' <summary>
        ''' The property name and the dataset table name differ here; the table returned is
        ''' AlarmTypes.
        ''' </summary>
        Public ReadOnly Property TipiAllarme() As dsConstants.AlarmTypesDataTable
            Get
                init()
                Return mTabLingua.AlarmTypes
            End Get
        End Property

        Public ReadOnly Property TipiPagina() As dsConstants.PageTypesDataTable
            Get
                init()
                Return mTabLingua.PageTypes
            End Get
        End Property

        Public ReadOnly Property Periodo() As dsConstants.PeriodoDataTable
            Get
                init()
                Return mTabLingua.Periodo
            End Get
        End Property

        Public ReadOnly Property Baudrate() As dsConstants.BaudrateDataTable
            Get
                init()
                Return mTabLingua.Baudrate
            End Get
        End Property

        ''' <summary>
        ''' Like the other properties, reading Protocol first is enough to trigger loading of all
        ''' tables.
        ''' </summary>
        Public ReadOnly Property Protocol() As dsConstants.ProtocolDataTable
            Get
                init()
                Return mTabLingua.Protocol
            End Get
        End Property

    End Module

End Namespace
