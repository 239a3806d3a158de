' Holds shared process-wide state (database wrapper, connection, its type, connection string,
' language file and translator) read and written by the other classes.
Imports System.Data.Common
Imports SieDb
Imports SIE_Translator

Friend Module AppState

    Friend EXPL As Object = New EvvaTor.EsplodiControlli
    Friend Database As SieDb.DB = New SieDb.DB
    Friend ConnectionType As DB.SIE_myConnDBType

    Friend _mycon As DbConnection = Nothing
    Friend _UserID As Long
    Friend Translation As Traslation
    Friend _NomeFileLingua As String
    Friend _strConn As String

End Module
