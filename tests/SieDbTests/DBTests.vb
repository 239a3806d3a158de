''' <summary>
''' Exercises the DB class against a fresh SQLite test database built for each test instance. Apri
''' opens the connection, and each test then reads through LeggiTab, LeggiCampo and the data
''' readers, and writes through EseguiQuery, ScriviTab and the SalvaDatiCornice variants. The form
''' savers take a Panel whose controls are matched to USERS columns by Tag or Name. Failures are
''' expected as Nothing or False with the text in the message argument, while SIE_Stored is expected
''' to throw.
''' </summary>
Public Class DBTests
    Private ReadOnly Db As New DB

    Public Sub New()
        Db.SIE_ConnectionString = TestDatabase.Create()
    End Sub

    Private Function Apri() As DB
        Dim Msg As String = ""
        Assert.True(Db.SIE_OpenConn(Msg), Msg)
        Return Db
    End Function

    ' A form with a text box bound by Tag and a check box bound by Name to USERS' columns.
    Private Function Maschera(Nome As String, Admin As Boolean) As Panel
        Dim P As New Panel
        P.Controls.Add(New TextBox With {.Name = "txNome", .Tag = "UserName_", .Text = Nome})
        P.Controls.Add(New CheckBox With {.Name = "IsAdmin", .Checked = Admin})
        Return P
    End Function

    <Fact>
    Public Sub ConnectionTypeFromStringThenOpenAndClose()
        Assert.Equal(DB.SIE_myConnDBType.SQLite, Db.SIE_myConnType)
        Assert.Equal("Mono.Data.Sqlite", Db.SIE_myConnTypenAME)
        ' The type is chosen from the connection string's contents, not from the connection's
        ' class: a SQLite connection whose string has an "Initial Catalog" is classed as SQL.
        Assert.Equal(DB.SIE_myConnDBType.SQL, Db(New Mono.Data.Sqlite.SqliteConnection("Data Source=x;Initial Catalog=y;Version=3")))
        Apri()
        Assert.Equal(ConnectionState.Open, Db.SIE_Connection.State)
        Db.SIE_closeConnection()
        ' Closing also drops the connection object, not just its state.
        Assert.Null(Db.SIE_Connection)
    End Sub

    <Fact>
    Public Sub LeggiTabLeggiCampoEseguiQuery()
        Apri()
        Assert.True(Db.SIE_EseguiQuery("INSERT INTO SKEYS (Description) VALUES ('Uno')"))
        Assert.True(Db.SIE_EseguiQuery("INSERT INTO SKEYS (Description) VALUES (@d)", "", New Mono.Data.Sqlite.SqliteParameter("@d", "Due")))
        Dim DT As DataTable = Db.SIE_LeggiTab("SELECT ID, Description FROM SKEYS ORDER BY ID")
        Assert.Equal({"Uno", "Due"}, DT.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Description"))))
        Assert.Equal("Due", Db.SIE_LeggiCampo("SELECT Description FROM SKEYS WHERE ID = 2"))
        ' "01.00.07" is the newest release recorded in the test database.
        Assert.Equal("01.00.07", Db.SIE_LeggiCampo("SELECT MAX(Rel) FROM RELEASE_PRG"))
    End Sub

    <Fact>
    Public Sub ScriviTabAddsChangesAndDeletes()
        Apri()
        Db.SIE_EseguiQuery("INSERT INTO SKEYS (Description) VALUES ('Vecchia'), ('Da cancellare')")
        ' skKey1 and skKey2 are computed columns, not table columns, so the write-back must ignore
        ' them.
        Dim Q As String = "Select ID, Description, STRIPECODE, '' as skKey1, '' as skKey2  From SKEYS"
        Dim DT As DataTable = Db.SIE_LeggiTab(Q)
        DT.Rows(0)("Description") = "Cambiata"
        DT.Rows(1).Delete()
        ' The ID is left as DBNull for the database to assign; only three of the five columns are
        ' given.
        DT.Rows.Add(DBNull.Value, "Nuova", "sk")
        Dim Msg As String = ""
        ' One call applies the change, the delete and the insert, leaving "Cambiata" and "Nuova".
        Assert.True(Db.SIE_ScriviTab(Q, DT, Msg), Msg)
        Dim Letti As DataTable = Db.SIE_LeggiTab("SELECT Description FROM SKEYS ORDER BY ID")
        Assert.Equal({"Cambiata", "Nuova"}, Letti.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
    End Sub

    <Fact>
    Public Sub SalvaDatiCorniceNewThenChange()
        Apri()
        Dim Q As String = "SELECT * FROM USERS WHERE ID > 0"
        Dim Msg As String = ""
        Assert.True(Db.SIE_SalvaDatiCornice(Q, Db.SIE_LeggiTab(Q), Maschera("anna", True), True, "ID", Msg), Msg)
        ' True adds a row and False changes the existing one, so after both calls one row remains,
        ' holding bruno's values.
        Assert.True(Db.SIE_SalvaDatiCornice(Q, Db.SIE_LeggiTab(Q), Maschera("bruno", False), False, "ID", Msg), Msg)
        Dim DT As DataTable = Db.SIE_LeggiTab(Q)
        Assert.Equal(1, DT.Rows.Count)
        Assert.Equal("bruno", DT.Rows(0)("UserName_"))
        Assert.Equal(False, DT.Rows(0)("IsAdmin"))
    End Sub

    <Fact>
    Public Sub DataReadersReadRows()
        Apri()
        Db.SIE_EseguiQuery("INSERT INTO SKEYS (Description) VALUES ('A'), ('B')")
        For Each Rs As Common.DbDataReader In {Db.SIE_LeggiDRead("SELECT Description FROM SKEYS ORDER BY ID"),
                                                Db.SIE_LeggiDataReader("SELECT Description FROM SKEYS ORDER BY ID")}
            Assert.True(Rs.Read())
            Assert.Equal("A", Rs(0))
            Assert.True(Rs.Read())
            Assert.Equal("B", Rs(0))
            Rs.Close()
        Next
    End Sub

    <Fact>
    Public Sub TransactionCommitKeepsRollbackDiscards()
        Dim Msg As String = ""
        ' The second argument True opens the connection with a transaction, and the last argument
        ' of EseguiQuery runs the insert inside it.
        Assert.True(Db.SIE_OpenConn(Msg, True), Msg)
        Db.SIE_EseguiQuery("INSERT INTO SKEYS (Description) VALUES ('tenuta')", "", Nothing, True)
        Db.SIE_Commit()
        Assert.True(Db.SIE_OpenConn(Msg, True), Msg)
        Db.SIE_EseguiQuery("INSERT INTO SKEYS (Description) VALUES ('scartata')", "", Nothing, True)
        Db.SIE_Rollback()
        Apri()
        ' GROUP_CONCAT would list both descriptions if the rolled-back insert had stayed; only the
        ' committed one is expected.
        Assert.Equal("tenuta", Db.SIE_LeggiCampo("SELECT GROUP_CONCAT(Description) FROM SKEYS"))
    End Sub

    <Fact>
    Public Sub LeggiMultiTabThenKeyedSaveAndSemplice()
        Apri()
        Dim Q As String = "SELECT * FROM USERS WHERE ID > 0"
        Dim Msg As String = ""
        Dim DT As DataTable = Db.SIE_LeggiMultiTab(Q, "utenti", Msg)
        Assert.True(Db.SIE_SalvaDatiCornice(DT, "utenti", Maschera("carla", False), True, "ID", Msg), Msg)
        DT = Db.SIE_LeggiMultiTab(Q, "utenti", Msg)
        Assert.True(Db.SIE_SalvaDatiCornice(DT, "utenti", Maschera("carla", True), False, "ID", Msg), Msg)
        ' IsAdmin comes back as a Boolean True, not as a number.
        Assert.Equal(True, Db.SIE_LeggiCampo("SELECT IsAdmin FROM USERS WHERE UserName_ = 'carla'"))
        Assert.True(Db.SIE_SalvaDatiCorniceSemplice(Q, Db.SIE_LeggiTab(Q), Maschera("dario", True), False, Msg), Msg)
        ' The False call changes carla's row into dario, and True adds elena, which gives the two
        ' names checked below.
        Assert.True(Db.SIE_SalvaDatiCorniceSemplice(Q, Db.SIE_LeggiTab(Q), Maschera("elena", False), True, Msg), Msg)
        Dim Nomi As DataTable = Db.SIE_LeggiTab("SELECT UserName_ FROM USERS WHERE ID > 0 ORDER BY ID")
        Assert.Equal({"dario", "elena"}, Nomi.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
    End Sub

    <Fact>
    Public Sub ErrorsComeBackAsMessages()
        Apri()
        Dim Msg As String = ""
        Assert.Null(Db.SIE_LeggiTab("SELECT * FROM NOTABLE", Msg))
        Assert.NotEqual("", Msg)
        Msg = ""
        Assert.False(Db.SIE_EseguiQuery("DELETE FROM NOTABLE", Msg))
        Assert.NotEqual("", Msg)
        Msg = ""
        Assert.Null(Db.SIE_LeggiCampo("SELECT X FROM NOTABLE", Msg))
        Assert.NotEqual("", Msg)
        ' Unlike the readers, SIE_Stored lets its error escape.
        Assert.ThrowsAny(Of Exception)(Function() Db.SIE_Stored("sp_prova", "x"))
        Dim Nuovo As New DB
        ' A DB without a connection string refuses to open, with the message below.
        Assert.False(Nuovo.SIE_OpenConn(Msg))
        Assert.Equal("Manca selezione tipo DB", Msg)
    End Sub
End Class
