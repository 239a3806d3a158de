Public Class DatabaseUpgrader
    Public Sub New()
    End Sub

    Dim _rel As String
    Dim Mex As String
    Dim sSql As String
    Dim _Release As String

    Private Function Convert01_00_01() As String
        _Release = GotoSwapLoop.UpgradeRelease010001

        sSql = "ALTER TABLE CONFIGURATION ADD MemoDescrizioni SmallInt"
        QueryExecute(sSql)

        '05/08/2020

        sSql = "ALTER TABLE CONFIGURATION ADD SelezioneRapidaDescrizioni BOOLEAN"
        QueryExecute(sSql)

        sSql = "UPDATE CONFIGURATION SET SelezioneRapidaDescrizioni = True, MemoDescrizioni = 2"
        QueryExecute(sSql)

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
        Dim sSql As String = "SELECT MAX(Rel) FROM RELEASE_PRG"

        SleepGo(False)
        Dim Versione As String = CStr(Database.SIE_LeggiCampo(sSql, Ret))
        WakeUp()

        Return Versione
    End Function
End Class
