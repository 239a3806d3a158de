' Wraps one ADO.NET connection behind provider-neutral calls, choosing a database kind from the
' connection string and using it to pick a provider name and a DbProviderFactory for commands,
' adapters and command builders. Callers set SIE_ConnectionString or SIE_Connection, then call
' SIE_OpenConn, then read (DataTable, reader, single value) or write (non-query, DataTable updates
' through a command builder) against the shared _myConn. The Trans field holds an optional
' long-lived transaction: SIE_OpenConn and the query-based SIE_SalvaDatiCornice start it,
' SIE_Commit and SIE_Rollback end it, and some readers join it. CollDA carries data adapters
' between SIE_LeggiMultiTab and the keyed SIE_SalvaDatiCornice. SIE_closeConnection releases the
' connection.
Imports EvvaTor

Imports SieDb.DB.SIE_myConnDBType
Imports System.Data.Common
Imports System.Windows.Forms

Public Class DB
    Private _myConn As DbConnection
    ''' <summary>
    ''' Adapters keyed by caller-chosen strings; each is the adapter that filled a table in
    ''' SIE_LeggiMultiTab, kept so a later save can build insert/update commands from the same
    ''' select.
    ''' </summary>
    Private CollDA As IDictionary = New Hashtable
    ''' <summary>
    ''' Drives provider selection and the SQL dialect helpers; while it is NonSpecificata,
    ''' GetProviderName returns "" and every guarded method stops with "Manca selezione tipo DB".
    ''' </summary>
    Private _myConnType As SIE_myConnDBType
    Private _IDAzienda As Long = 0
    Private _IDUtente As Long = 0
    Private _ConnectionString As String

    Private factory As DbProviderFactory
    Private providerName As String = ""
    ''' <summary>
    ''' Shared transaction; SIE_LeggiCampo and SIE_LeggiDataReader attach it only when its
    ''' Connection is the current _myConn.
    ''' </summary>
    Private Trans As DbTransaction = Nothing
    ''' <summary>
    ''' When no marker matches in DetectConnectionType, the previous value is kept rather than reset
    ''' to NonSpecificata.
    ''' </summary>
    Enum SIE_myConnDBType
        NonSpecificata
        Access
        SQL
        SQLite
        Firebird
    End Enum
    WriteOnly Property SIE_ConnectionString As String
        Set(value As String)
            _ConnectionString = value
            ' Order matters: GetProviderName reads _myConnType, so detection must run first, and
            ' the factory is looked up from the resulting name.
            DetectConnectionType(_ConnectionString)
            providerName = GetProviderName()
            factory = DbProviderFactories.GetFactory(providerName)

        End Set
    End Property
    Property SIE_Connection As DbConnection
        Get
            Return _myConn
        End Get
        Set(value As DbConnection)
            _myConn = value
            ' The string is copied so that SIE_OpenConn, which always creates a fresh connection,
            ' can reopen with the same settings.
            _ConnectionString = _myConn.ConnectionString
            DetectConnectionType(_ConnectionString)
            providerName = GetProviderName()
            factory = DbProviderFactories.GetFactory(providerName)

        End Set
    End Property
    ''' <summary>
    ''' Side effect: overwrites _myConnType with the type of the given connection but leaves
    ''' providerName and factory unchanged.
    ''' </summary>
    Default ReadOnly Property SIE_ConnectionType(Connessione As DbConnection) As SIE_myConnDBType
        Get
            DetectConnectionType(Connessione.ConnectionString)
            Return _myConnType
        End Get
    End Property
    Property SIE_myConnType As SIE_myConnDBType
        Get
            Return _myConnType
        End Get
        Set(value As SIE_myConnDBType)
            _myConnType = value
            ' Updates providerName but not factory; only SIE_LeggiDataReader uses the cached
            ' factory, while the other methods call GetFactory(providerName) each time.
            providerName = GetProviderName()

        End Set
    End Property
    ReadOnly Property SIE_myConnTypenAME As String
        Get
            Return providerName
        End Get
    End Property
    WriteOnly Property SIE_IDAzienda() As Long
        Set(value As Long)
            _IDAzienda = value
        End Set
    End Property

    WriteOnly Property SIE_IDUtente() As Long

        Set(value As Long)
            _IDUtente = value
        End Set
    End Property
    ''' <summary>
    ''' Returns False with Messaggio set when no provider is chosen or when creating, opening or
    ''' starting the transaction throws; on success _myConn is replaced by a new open connection
    ''' built from _ConnectionString.
    ''' </summary>
    Function SIE_OpenConn(Optional ByRef Messaggio As String = "", Optional Transaction As Boolean = False) As Boolean
        If providerName = "" Then
            Messaggio = "Manca selezione tipo DB"
            Return False
        End If
        Try
            Dim provider As DbProviderFactory = DbProviderFactories.GetFactory(providerName)

            _myConn = provider.CreateConnection()
            With _myConn
                .ConnectionString = _ConnectionString
                .Open()
                ' With Transaction True the transaction goes into Trans, to be joined by
                ' SIE_EseguiQuery(Transaction:=True) and ended by SIE_Commit or SIE_Rollback.
                If Transaction Then
                    Trans = _myConn.BeginTransaction
                End If
            End With
            provider = Nothing
        Catch ex As Exception
            Messaggio = ex.Message
            Return False
        Finally

        End Try
        Return True
    End Function
    ''' <summary>
    ''' Precondition: Trans must hold a transaction started by SIE_OpenConn(Transaction:=True) or
    ''' the query-based SIE_SalvaDatiCornice.
    ''' </summary>
    Public Sub SIE_Commit()
        Trans.Commit()

    End Sub
    Public Sub SIE_Rollback()
        Trans.Rollback()

    End Sub
    ''' <summary>
    ''' Errors are shown in a message box rather than returned; after disposing, a full garbage
    ''' collection runs and waits for pending finalizers.
    ''' </summary>
    Sub SIE_closeConnection()
        Try
            With _myConn
                .Close()
                .Dispose()
            End With
            _myConn = Nothing
            GC.Collect()
            GC.WaitForPendingFinalizers()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' On any failure returns Nothing rather than an empty table; if the adapter could not be
    ''' created, Fill on Nothing throws and that message replaces the one set by
    ''' SIE_CreaaDataAdapter.
    ''' </summary>
    Function SIE_LeggiTab(ByVal TestoQuery As String, Optional ByRef Messaggio As String = "") As DataTable
        Dim DT As New DataTable
        Try
            Dim da As DbDataAdapter = SIE_CreaaDataAdapter(TestoQuery, Messaggio)
            da.Fill(DT)


        Catch ex As Exception
            Messaggio = ex.Message
            Return Nothing

        End Try
        Return DT

    End Function
    ''' <summary>
    ''' No provider check and no Try, so errors propagate; the command does not join Trans, and the
    ''' open reader keeps _myConn busy until the caller closes it.
    ''' </summary>
    Public Function SIE_LeggiDRead(ByVal TestoQuery As String, Optional ByRef Messaggio As String = "") As DbDataReader
        Dim cmd As DbCommand = DbProviderFactories.GetFactory(providerName).CreateCommand()
        cmd.CommandText = TestoQuery
        cmd.Connection = _myConn

        Return cmd.ExecuteReader
    End Function
    ''' <summary>
    ''' Builds a fresh adapter from QuerySelezione and lets the command builder derive insert,
    ''' update and delete commands from it, then sends DT's pending row changes; command generation
    ''' sits outside the Try, so its errors propagate instead of filling Messaggio.
    ''' </summary>
    Function SIE_ScriviTab(ByVal QuerySelezione As String, ByRef DT As DataTable, ByRef Messaggio As String) As Boolean
        If providerName = "" Then
            Messaggio = "Manca selezione tipo DB"
            Return False
        End If

        Dim _DA As DbDataAdapter

        _DA = SIE_CreaaDataAdapter(QuerySelezione)

        Dim cb As DbCommandBuilder = DbProviderFactories.GetFactory(providerName).CreateCommandBuilder()
        cb.DataAdapter = _DA
        ' create the insert, update and delete commands
        _DA.InsertCommand = cb.GetInsertCommand()
        _DA.UpdateCommand = cb.GetUpdateCommand()
        _DA.DeleteCommand = cb.GetDeleteCommand()
        Dim _trans As DbTransaction = Nothing

        Try
            ' For SQLite no transaction is started; _trans stays Nothing and the commands run
            ' without one.
            If _myConnType <> SIE_myConnDBType.SQLite Then
                _trans = _myConn.BeginTransaction()
            End If
            ' associate the commands with the transaction
            _DA.InsertCommand.Transaction = _trans
            _DA.UpdateCommand.Transaction = _trans
            _DA.DeleteCommand.Transaction = _trans
            ' With False the first failing row throws, so the Catch rolls back the rows already
            ' sent.
            _DA.ContinueUpdateOnError = False

            ' update the data source 
            _DA.Update(DT)

            ' finally, terminate the transaction
            If _myConnType <> SIE_myConnDBType.SQLite Then
                _trans.Commit()
            End If
        Catch ex As Exception
            ' rollback the transaction
            If _myConnType <> SIE_myConnDBType.SQLite Then
                _trans.Rollback()
            End If
            Messaggio = ex.Message
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' A second call with the same Key discards the earlier adapter; the Add runs only after a
    ''' successful Fill, so a failed read leaves no entry under Key.
    ''' </summary>
    Public Function SIE_LeggiMultiTab(ByVal TestoQuery As String, ByVal Key As String, Optional ByRef Messaggio As String = "") As DataTable
        Dim DT As New DataTable
        Dim da As DbDataAdapter
        Try
            Try
                ' Hashtable.Remove does nothing for a missing key, so the first call with a new
                ' Key passes through.
                CollDA.Remove(Key)
            Catch ex As Exception

            End Try
            da = SIE_CreaaDataAdapter(TestoQuery, Messaggio)
            da.Fill(DT)
            CollDA.Add(Key, da)
        Catch ex As Exception
            Messaggio = ex.Message
            Return Nothing

        End Try
        Return DT

    End Function
    Sub SIE_DeleteDataAdapter(Key As String)
        Try
            CollDA.Remove(Key)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns True once ExecuteNonQuery completes; the affected-row count is discarded.
    ''' </summary>
    Public Function SIE_EseguiQuery(ByVal TestoQuery As String, Optional ByRef Messaggio As String = "", Optional Parametro As DbParameter = Nothing, Optional Transaction As Boolean = False) As Boolean
        If providerName = "" Then
            Messaggio = "Manca selezione tipo DB"

            Return False
        End If
        Try
            Dim provider As DbProviderFactory = DbProviderFactories.GetFactory(providerName)
            Dim cmd As DbCommand = provider.CreateCommand()
            cmd.CommandText = TestoQuery
            cmd.Connection = _myConn
            ' The single optional parameter is added only when it exists and its ToString text is
            ' non-empty.
            If Not Parametro Is Nothing Then
                If Parametro.ToString.Length > 0 Then
                    cmd.Parameters.Add(Parametro)
                End If
            End If
            ' Joins the shared Trans without checking that one was started.
            If Transaction Then
                cmd.Transaction = Trans

            End If
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Messaggio = ex.Message
            Return False
        Finally

        End Try
        Return True

    End Function
    ''' <summary>
    ''' Uses SqlClient directly whatever the chosen provider, so _myConn must be a SqlConnection for
    ''' the assignment to the command to succeed.
    ''' </summary>
    Public Function SIE_Stored(ByVal sSql As String, ByVal ParametroIN As String) As String
        Dim strret As String = ""
        Try
            Dim cmd As New SqlClient.SqlCommand
            cmd.CommandText = sSql
            cmd.Connection = _myConn
            cmd.CommandType = CommandType.StoredProcedure

            cmd.Parameters.Add(NativeStrings.SettingText02, SqlDbType.VarChar).Value = ParametroIN
            cmd.Parameters(NativeStrings.SettingText03).Direction = ParameterDirection.Input

            cmd.Parameters.Add(NativeStrings.SettingText04, SqlDbType.VarChar)
            ' The output parameter gets a large fixed size so long returned strings are not
            ' truncated.
            cmd.Parameters(NativeStrings.SettingText05).Size = 100000
            cmd.Parameters(NativeStrings.SettingText06).Direction = ParameterDirection.Output

            cmd.ExecuteNonQuery()
            ' The result is read from the output parameter named @RetVal; any exception is
            ' rethrown unchanged to the caller.
            strret = CStr(cmd.Parameters("@RetVal").Value)
        Catch ex As Exception
            Throw
        End Try
        Return strret
    End Function
    ''' <summary>
    ''' Returns the first column of the first row, or Nothing when the query yields no rows, no
    ''' provider is chosen, or execution throws.
    ''' </summary>
    Public Function SIE_LeggiCampo(ByVal TestoQuery As String, Optional ByRef Messaggio As String = "") As Object
        Dim val As Object = Nothing
        If providerName = "" Then
            Messaggio = "Manca selezione tipo DB"
            Return Nothing
        End If
        Try
            Dim provider As DbProviderFactory = DbProviderFactories.GetFactory(providerName)
            Dim cmd As DbCommand = provider.CreateCommand()
            cmd.CommandText = TestoQuery
            cmd.Connection = _myConn
            ' Checking Trans.Connection skips a transaction that belongs to an earlier connection
            ' or has already finished; with SqlClient a command on a connection with an open local
            ' transaction must carry it or it fails.
            If Not Trans Is Nothing AndAlso Trans.Connection Is _myConn Then
                cmd.Transaction = Trans

            End If
            Dim Rs As DbDataReader = cmd.ExecuteReader()
            If Rs.Read Then
                val = Rs(0)
            End If
            Rs.Close()
            Rs = Nothing
            cmd = Nothing

        Catch ex As Exception
            Messaggio = ex.Message
            Return Nothing
        End Try
        Return val
    End Function
    ''' <summary>
    ''' Unlike the other readers this uses the cached factory; if creating the command fails the
    ''' error is swallowed and the next Try fails on the Nothing command, returning Nothing with
    ''' that message.
    ''' </summary>
    Function SIE_LeggiDataReader(ByVal TestoQuery As String, Optional ByRef Messaggio As String = "") As DbDataReader
        If providerName = "" Then
            Messaggio = "Manca selezione tipo DB"
            Return Nothing
        End If
        Dim cmd As DbCommand = Nothing
        Try
            cmd = factory.CreateCommand()
            If Not Trans Is Nothing AndAlso Trans.Connection Is _myConn Then

                cmd.Transaction = Trans

            End If
        Catch ex As Exception

        End Try
        Try
            cmd.CommandText = TestoQuery
            cmd.Connection = _myConn
            ' The reader is returned open; the caller must close it before running other commands
            ' on _myConn.
            Return cmd.ExecuteReader()
        Catch ex As Exception
            Messaggio = ex.Message
            Return Nothing

        End Try
    End Function

    ''' <summary>
    ''' The adapter holds only a SelectCommand bound to _myConn with no transaction; callers add
    ''' insert, update or delete commands and enlist them as needed.
    ''' </summary>
    Public Function SIE_CreaaDataAdapter(ByVal TestoQuery As String, Optional ByRef Messaggio As String = "") As DbDataAdapter
        If providerName = "" Then
            Messaggio = "Manca selezione tipo DB"
            Return Nothing
        End If
        Dim da As DbDataAdapter
        Try
            Dim provider As DbProviderFactory = DbProviderFactories.GetFactory(providerName)
            Dim cmd As DbCommand = provider.CreateCommand()
            cmd.CommandText = TestoQuery
            cmd.Connection = _myConn
            da = provider.CreateDataAdapter()
            da.SelectCommand = cmd
        Catch ex As Exception
            Messaggio = ex.Message
            Return Nothing
        End Try
        Return da
    End Function
    ''' <summary>
    ''' Copies control values into DT, runs EsplodoControlli on CntrlGen, then saves DT through the
    ''' adapter stored under Key by SIE_LeggiMultiTab, inserting when FlagNuovo is True and updating
    ''' otherwise, inside a local transaction.
    ''' </summary>
    Public Function SIE_SalvaDatiCornice(ByRef DT As DataTable, ByVal Key As String, CntrlGen As Control, ByVal FlagNuovo As Boolean, NomeIDTabella As String, Optional ByRef Messaggio As String = "") As Boolean
        Dim econtrl As New EsplodiControlli
        If providerName = "" Then
            Messaggio = "Manca selezione tipo DB"
            Return False
        End If

        Dim _DA As DbDataAdapter
        Dim cmb As DbCommandBuilder

        Dim _trans As DbTransaction = Nothing

        With New SieFormLib.FormLib
            .CaricaValoriCampidInDataTable(DT, CntrlGen, FlagNuovo)
            With econtrl
                .EsplodoControlli(CntrlGen, EsplodiControlli.TipoControllo.TipoCheckBox)
                .EsplodoControlli(CntrlGen, EsplodiControlli.TipoControllo.Bit)


            End With

            Try
                _DA = CollDA(Key)
            Catch ex As Exception
                Messaggio = "Manca DataAdapter"
                Return False
            End Try
            cmb = DbProviderFactories.GetFactory(providerName).CreateCommandBuilder()
            cmb.DataAdapter = _DA
            If FlagNuovo Then
                _DA.InsertCommand = cmb.GetInsertCommand()
            Else
                _DA.UpdateCommand = cmb.GetUpdateCommand()
            End If
            Try
                _trans = _myConn.BeginTransaction
                If FlagNuovo Then
                    _DA.InsertCommand.Transaction = _trans
                Else
                    _DA.UpdateCommand.Transaction = _trans
                End If
                _DA.ContinueUpdateOnError = False
                _DA.Update(DT)
                ' After an insert the new ID is read with a provider-specific query; for SQL,
                ' @@IDENTITY gives the last identity generated on this connection, which is the
                ' row just written by Update.
                If FlagNuovo Then
                    Dim StrSel As String = ""
                    Select Case _myConnType
                        Case Access
                            StrSel = NativeStrings.SettingText08
                        Case SQL
                            StrSel = " SELECT @@IDENTITY"
                    End Select
                    Dim _lngID As Long
                    _lngID = SIE_LeggiCampo(StrSel)

                Else
                    ' In update mode DT must have at least one row with a numeric value in column
                    ' NomeIDTabella; otherwise the conversion throws and the already-applied
                    ' update is rolled back.
                    Dim _lngID As Long = CLng(DT.Rows(0).Item(NomeIDTabella))
                End If

                _trans.Commit()
            Catch ex As Exception
                _trans.Rollback()
                Messaggio = ex.Message
                Return False
            End Try
        End With
        Return True

    End Function
    ''' <summary>
    ''' Builds a fresh adapter from QuerySelezione and keeps its transaction in the shared Trans, so
    ''' the identity query through SIE_LeggiCampo runs inside it; in update mode a delete command is
    ''' added, so rows deleted in DT are removed too.
    ''' </summary>
    Public Function SIE_SalvaDatiCornice(QuerySelezione As String, ByRef DT As DataTable, CntrlGen As Control, ByVal FlagNuovo As Boolean, NomeIDTabella As String, Optional ByRef Messaggio As String = "") As Boolean
        Dim econtrl As New EsplodiControlli
        If providerName = "" Then
            Messaggio = "Manca selezione tipo DB"
            Return False
        End If


        With New SieFormLib.FormLib
            .CaricaValoriCampidInDataTable(DT, CntrlGen, FlagNuovo)
            With econtrl
                .EsplodoControlli(CntrlGen, EsplodiControlli.TipoControllo.DateControl)
                .EsplodoControlli(CntrlGen, EsplodiControlli.TipoControllo.Bit)


            End With

            ' Started outside the Try, so a failure here propagates to the caller instead of
            ' setting Messaggio.
            Trans = _myConn.BeginTransaction
            Try
                Dim _DA As DbDataAdapter = SIE_CreaaDataAdapter(QuerySelezione)
                ' The select command is enlisted as well, because the command builder may execute
                ' it to read the schema while the transaction is open.
                _DA.SelectCommand.Transaction = Trans


                Dim cb As DbCommandBuilder = DbProviderFactories.GetFactory(providerName).CreateCommandBuilder()
                cb.DataAdapter = _DA

                If FlagNuovo Then
                    _DA.InsertCommand = cb.GetInsertCommand()
                    _DA.InsertCommand.Transaction = Trans

                Else
                    _DA.UpdateCommand = cb.GetUpdateCommand()
                    _DA.UpdateCommand.Transaction = Trans
                    _DA.DeleteCommand = cb.GetDeleteCommand()
                    _DA.DeleteCommand.Transaction = Trans

                End If

                _DA.ContinueUpdateOnError = False

                _DA.Update(DT)
                ' An empty NomeIDTabella skips the ID lookup entirely.
                If NomeIDTabella <> "" Then
                    If FlagNuovo Then
                        Dim StrSel As String = ""
                        Select Case _myConnType
                            Case Access
                                StrSel = NativeStrings.SettingText09
                            Case SQL
                                StrSel = " SELECT @@IDENTITY"
                        End Select
                        Dim _lngID As Long
                        _lngID = SIE_LeggiCampo(StrSel)

                    Else
                        Dim _lngID As Long = CLng(DT.Rows(0).Item(NomeIDTabella))
                    End If
                End If
                Trans.Commit()
            Catch ex As Exception
                Trans.Rollback()
                Messaggio = ex.Message
                Return False
            End Try
        End With
        Return True

    End Function
    ''' <summary>
    ''' Same flow as SIE_SalvaDatiCornice with a query, but without the EsplodoControlli step, the
    ''' ID lookup or a delete command, and with a local transaction instead of Trans.
    ''' </summary>
    Public Function SIE_SalvaDatiCorniceSemplice(QuerySelezione As String, ByRef DT As DataTable, CntrlGen As Control, ByVal FlagNuovo As Boolean, Optional ByRef Messaggio As String = "") As Boolean
        If providerName = "" Then
            Messaggio = "Manca selezione tipo DB"
            Return False
        End If


        With New SieFormLib.FormLib
            .CaricaValoriCampidInDataTable(DT, CntrlGen, FlagNuovo)

            Dim _DA As DbDataAdapter = SIE_CreaaDataAdapter(QuerySelezione)


            Dim cb As DbCommandBuilder = DbProviderFactories.GetFactory(providerName).CreateCommandBuilder()
            cb.DataAdapter = _DA
            If FlagNuovo Then
                _DA.InsertCommand = cb.GetInsertCommand()
            Else
                _DA.UpdateCommand = cb.GetUpdateCommand()
            End If
            Dim _trans As DbTransaction = Nothing
            Try
                _trans = _myConn.BeginTransaction
                If FlagNuovo Then
                    _DA.InsertCommand.Transaction = _trans
                Else
                    _DA.UpdateCommand.Transaction = _trans

                End If
                _DA.ContinueUpdateOnError = False
                _DA.Update(DT)
                _trans.Commit()
            Catch ex As Exception
                _trans.Rollback()
                Messaggio = ex.Message
                Return False
            End Try
        End With
        Return True

    End Function

    ''' <summary>
    ''' Returns a provider-specific constant for Access or SQL; for any other type the getter ends
    ''' without a Return and yields Nothing.
    ''' </summary>
    ReadOnly Property SIE_Normalizzadelete As Object
        Get
            If _myConnType = Access Then

                Return NativeStrings.SettingText10
            ElseIf _myConnType = SQL Then

                Return NativeStrings.SettingText11
            End If
        End Get
    End Property
    ReadOnly Property SIE_NormalizzaTrue As Object
        Get
            If _myConnType = Access Then

                Return NativeStrings.SettingText12
            ElseIf _myConnType = SQL Then

                ' For any type other than Access or SQL this property yields Nothing.
                Return "1"
            End If
        End Get
    End Property
    ''' <summary>
    ''' Builds a date literal for inline SQL text and drops the time part; Right("0" &amp; Month, 2)
    ''' pads month 3 to "03" and cuts "012" to "12", giving #yyyy/MM/dd# for Access and 'yyyyMMdd'
    ''' for SQL, and Nothing for other types.
    ''' </summary>
    ReadOnly Property SIE_NormalizzaData(ByVal Data As Date) As Object
        Get
            If _myConnType = Access Then

                Return "#" & Year(Data) & "/" & Right("0" & Month(Data), 2) & "/" & Right("0" & DateAndTime.Day(Data), 2) & "#"
            ElseIf _myConnType = SQL Then

                Return "'" & Year(Data) & Right("0" & Month(Data), 2) & Right("0" & DateAndTime.Day(Data), 2) & "'"
            End If
        End Get
    End Property
    ''' <summary>
    ''' Maps the current type to the invariant provider name used by DbProviderFactories;
    ''' NonSpecificata yields "", the value every guard checks for.
    ''' </summary>
    Private Function GetProviderName() As String
        Select Case _myConnType
            Case SIE_myConnDBType.Access
                Return NativeStrings.SettingText13
            Case SIE_myConnDBType.SQL
                Return NativeStrings.SettingText14
            Case SIE_myConnDBType.SQLite
                Return NativeStrings.SettingText15
            Case SIE_myConnDBType.Firebird
                Return NativeStrings.SettingText16
            Case Else
                Return ""
        End Select

    End Function
    ''' <summary>
    ''' Markers are tested in the order SQL, Access, SQLite, Firebird and the first match wins, so a
    ''' string containing more than one marker takes the earliest type in that order.
    ''' </summary>
    Private Sub DetectConnectionType(ConnectionString As String)
        If InStr(ConnectionString, NativeStrings.SettingText17) > 0 Then
            _myConnType = SIE_myConnDBType.SQL
            Return
        End If
        If InStr(ConnectionString, NativeStrings.SettingText18) > 0 Then
            _myConnType = SIE_myConnDBType.Access
            Return
        End If
        If InStr(ConnectionString, NativeStrings.SettingText19) > 0 Then
            _myConnType = SIE_myConnDBType.SQLite
            Return
        End If
        If InStr(ConnectionString, NativeStrings.SettingText20) > 0 Then
            _myConnType = SIE_myConnDBType.Firebird
        End If

    End Sub


End Class
