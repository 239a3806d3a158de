' Public entry point where callers supply the connection, user ID and language file name, which go
' into shared module state, then open the colour configurator as a modal dialog.
Imports System.Data.Common

Public Class RenveZa

    Public WriteOnly Property SIE_Connessione As DbConnection
        Set(value As DbConnection)
            _mycon = value
            _strConn = _mycon.ConnectionString
            ' Derives the type from the connection itself, so callers need not supply it.
            ConnectionType = Database.SIE_ConnectionType(_mycon)
            Database.SIE_Connection = _mycon
            Database.SIE_myConnType = ConnectionType
        End Set
    End Property

    Public WriteOnly Property SIE_UserID As Long
        Set(value As Long)
            _UserID = value
        End Set
    End Property

    Public Sub SIE_VisualizzaConfiguratore()
        ' Only the user ID is passed directly; the connection and language file reach the form
        ' through module state.
        Dim frm As New Configuratore With {.SIE_UserID = _UserID}
        frm.ShowDialog()
    End Sub

    Public WriteOnly Property SIE_FileLingua As String
        Set(value As String)
            _NomeFileLingua = value
        End Set
    End Property

End Class
