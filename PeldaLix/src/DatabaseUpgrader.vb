''' <summary>
''' Upgrades a database schema in order, running each numbered step whose release is newer than the
''' one in dbRelease. Convert compares release strings with &lt;, so they must keep the fixed
''' zero-padded form: with dbRelease "01.00.04", steps 01.00.05 to 01.00.07 run, but 01.00.02 to
''' 01.00.04 do not. Each step ends by inserting its own release into RELEASE_PRG, and RelDB returns
''' the MAX of that column, so the last step run becomes the new dbRelease. All steps share the sSql
''' field and run their SQL through QueryExecute.
''' </summary>
Public Class DatabaseUpgrader
    Public Sub New()
    End Sub

    Dim _rel As String
    Dim Mex As String
    Dim sSql As String
    Dim _Release As String

    ''' <summary>
    ''' The database's release: set it before Convert, which leaves the upgraded one here.
    ''' </summary>
    Public Property dbRelease As String
        Get
            Return _rel
        End Get
        Set(value As String)
            _rel = value
        End Set
    End Property

    ''' <summary>
    ''' Runs, in one transaction, every step newer than dbRelease, then reads the release back.
    ''' </summary>
    Public Sub Convert()
        SIE_OpenConnection(True)
        If _rel < GotoSwapLoop.UpgradeRelease010001 Then Convert01_00_01()
        If _rel < "01.00.02" Then Convert01_00_02()
        If _rel < "01.00.03" Then Convert01_00_03()
        If _rel < "01.00.04" Then Convert01_00_04()
        If _rel < "01.00.05" Then Convert01_00_05()
        If _rel < "01.00.06" Then Convert01_00_06()
        If _rel < "01.00.07" Then Convert01_00_07()
        Database.SIE_Commit()
        SIE_CloseConnection()
        ' The release is read back after the connection is closed, so dbRelease ends up holding
        ' what was committed rather than the starting value.
        _rel = RelDB()
    End Sub

    Private Function Convert01_00_01() As String
        _Release = GotoSwapLoop.UpgradeRelease010001

        sSql = "ALTER TABLE CONFIGURATION ADD MemoDescrizioni SmallInt"
        QueryExecute(sSql)

        '05/08/2020

        sSql = "ALTER TABLE CONFIGURATION ADD SelezioneRapidaDescrizioni BOOLEAN"
        QueryExecute(sSql)

        ' The two columns were just added, and ALTER TABLE leaves them empty on existing rows, so
        ' every CONFIGURATION row gets these starting values.
        sSql = "UPDATE CONFIGURATION SET SelezioneRapidaDescrizioni = True, MemoDescrizioni = 2"
        QueryExecute(sSql)

        ' Recording the release comes last in the step, and RelDB's MAX relies on this row.
        sSql = "INSERT INTO RELEASE_PRG(Rel) VALUES('01.00.01')"
        QueryExecute(sSql)

        Return _Release
    End Function
    Private Function Convert01_00_02() As String
        _Release = "01_00_02"

        '05/08/2020

        sSql = "UPDATE CONFIGURATION SET SelezioneRapidaDescrizioni = True, MemoDescrizioni = 2"
        QueryExecute(sSql)

        sSql = "INSERT INTO RELEASE_PRG(Rel) VALUES('01.00.02')"
        QueryExecute(sSql)

        Return _Release
    End Function
    Private Function Convert01_00_03() As String
        sSql = "INSERT INTO RELEASE_PRG(Rel) VALUES('01.00.03')"
        QueryExecute(sSql)

        Return "01.00.03"

    End Function
    Private Function Convert01_00_04() As String
        sSql = "INSERT INTO RELEASE_PRG(Rel) VALUES('01.00.04')"
        QueryExecute(sSql)

        Return "01.00.04"

    End Function
    Private Function Convert01_00_05() As String
        sSql = "INSERT INTO RELEASE_PRG(Rel) VALUES('01.00.05')"
        QueryExecute(sSql)

        Return "01.00.05"

    End Function
    Private Function Convert01_00_06() As String
        sSql = "INSERT INTO RELEASE_PRG(Rel) VALUES('01.00.06')"
        QueryExecute(sSql)

        Return "01.00.06"

    End Function
    Private Function Convert01_00_07() As String
        sSql = "INSERT INTO RELEASE_PRG(Rel) VALUES('01.00.07')"
        QueryExecute(sSql)

        Return "01.00.07"

    End Function
    Private Sub QueryExecute(sSql As String)
        Database.SIE_EseguiQuery(sSql, "", Nothing, True)
    End Sub
    Private Function RelDB() As String
        Dim Ret As String = ""
        ' MAX compares Rel as text; this gives the newest release only because every release has
        ' the same zero-padded width.
        Dim sSql As String = "SELECT MAX(Rel) FROM RELEASE_PRG"

        SIE_OpenConnection(False)
        Dim Versione As String = CStr(Database.SIE_LeggiCampo(sSql, Ret))
        SIE_CloseConnection()

        Return Versione
    End Function
End Class
