Imports Dratefen.Driver
Imports Xunit

''' <summary>
''' The driver constants: Configuration.Load fills the constant, translated and definition tables
''' from their XML texts, and the lookups callers use to fill and read the combos.
''' </summary>
Public Class ConfigurationTests

    ''' <summary>
    ''' Constants table with three Baudrate rows, IDs 0 to 2. Each row pairs an ID with a Nome, and
    ''' the lookups below match on these two columns.
    ''' </summary>
    Private Const COSTANTI As String =
        "<ConstDS xmlns=""http://tempuri.org/ConstDS.xsd"">" &
        "<Baudrate><ID>0</ID><Nome>9600</Nome></Baudrate>" &
        "<Baudrate><ID>1</ID><Nome>19200</Nome></Baudrate>" &
        "<Baudrate><ID>2</ID><Nome>38400</Nome></Baudrate>" &
        "</ConstDS>"

    ''' <summary>
    ''' Translated texts use the same ID and Nome columns: three Parity rows and a single
    ''' TipoConnessione row.
    ''' </summary>
    Private Const LINGUE As String =
        "<LingueDS xmlns=""http://tempuri.org/LingueDS.xsd"">" &
        "<Parity><ID>0</ID><Nome>Nessuna</Nome></Parity>" &
        "<Parity><ID>1</ID><Nome>Dispari</Nome></Parity>" &
        "<Parity><ID>2</ID><Nome>Pari</Nome></Parity>" &
        "<TipoConnessione><ID>0</ID><Nome>Seriale</Nome></TipoConnessione>" &
        "</LingueDS>"

    ''' <summary>
    ''' Error definitions. MainCodes rows are keyed by Protocol and MainCode, and SubCodes rows add
    ''' a SubCode. Only protocol 1, main code 4 has a sub code, 7.
    ''' </summary>
    Private Const DEFINIZIONI As String =
        "<DefinitionDS xmlns=""http://tempuri.org/DefinitionDS.xsd"">" &
        "<MainCodes><Protocol>1</Protocol><MainCode>4</MainCode><Errors>Risposta non valida</Errors></MainCodes>" &
        "<MainCodes><Protocol>2</Protocol><MainCode>1</MainCode><Errors>Timeout</Errors></MainCodes>" &
        "<SubCodes><Protocol>1</Protocol><MainCode>4</MainCode><SubCode>7</SubCode><Errors>CRC errato</Errors></SubCodes>" &
        "</DefinitionDS>"

    ''' <summary>
    ''' Returns a new Configuration filled from the three texts, so no test sees another test's
    ''' tables.
    ''' </summary>
    Private Function Caricata() As Configuration
        Dim cfg As New Configuration()
        cfg.Load(COSTANTI, LINGUE, DEFINIZIONI)
        Return cfg
    End Function

    <Fact>
    Public Sub Load_DaBaudrateEParitaCheICallerSelezionano()
        Dim cfg As Configuration = Caricata()

        ' Three rows means each Baudrate element of the constants text became exactly one row.
        Assert.Equal(3, cfg.Baudrate.Rows.Count)
        Assert.Equal("19200", Configuration.GetNomeFromID(cfg.Baudrate, 1))
        Assert.Equal(2, Configuration.GetIDFromNome(cfg.Baudrate, "38400"))
        Assert.Equal("Pari", Configuration.GetNomeFromID(cfg.Parity, 2))
        Assert.Equal(1, Configuration.GetIDFromNome(cfg.Parity, "Dispari"))
        Assert.Equal("Seriale", Configuration.GetNomeFromID(cfg.TipoConnessione, 0))
    End Sub

    <Fact>
    Public Sub Load_RipetutoSostituisceIDati()
        Dim cfg As Configuration = Caricata()
        ' Load is called a second time on the same instance. The counts stay at three rather than
        ' six, so a reload replaces the rows instead of appending to them.
        cfg.Load(COSTANTI, LINGUE, DEFINIZIONI)

        Assert.Equal(3, cfg.Baudrate.Rows.Count)
        Assert.Equal(3, cfg.Parity.Rows.Count)
    End Sub

    <Fact>
    Public Sub Lookup_NomeOIdAssenti()
        Dim cfg As Configuration = Caricata()

        ' Misses do not throw: an unknown ID gives the empty string and an unknown Nome gives -1.
        Assert.Equal(String.Empty, Configuration.GetNomeFromID(cfg.Baudrate, 99))
        Assert.Equal(-1, Configuration.GetIDFromNome(cfg.Parity, "l'altra"))
    End Sub

    <Fact>
    Public Sub GetErrorCode_UnisceCodicePrincipaleESottocodice()
        Dim cfg As Configuration = Caricata()

        ' The main text and the sub text are joined with " - ". With sub code 8, which is
        ' undefined, only the main text comes back. Protocol 2, main code 1 has no sub codes, so
        ' it gives "Timeout". Protocol 2, main code 4 has no main row, so it gives "Undefined
        ' error", even though sub code 7 exists under protocol 1.
        Assert.Equal("Risposta non valida - CRC errato", cfg.GetErrorCode(1, 4, 7))
        Assert.Equal("Risposta non valida", cfg.GetErrorCode(1, 4, 8))
        Assert.Equal("Timeout", cfg.GetErrorCode(2, 1, 7))
        Assert.Equal("Undefined error", cfg.GetErrorCode(2, 4, 7))
    End Sub

End Class
