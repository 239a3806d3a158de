Public Class GridReport
    Private _ColGridName As Collection
    Private _ColGridTitle As Collection
    Public Enum SelectionType2
        All = 1
        Payed = 2
        Umpayed = 3
    End Enum
    Private _SelectionType As SelectionType2
    Private _EasyReport As Boolean
    Private _Titles As Collection
    Sub New()
        _ColGridName = New Collection()
        _ColGridTitle = New Collection()
        _EasyReport = False
        _Titles = New Collection()
    End Sub
End Class
