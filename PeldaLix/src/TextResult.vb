''' <summary>
''' Stores private _File, _ReturnString, _Tipo and a counter starting at zero.
''' </summary>
Public Class TextResult
    Private _File As String
    Private _ReturnString As String = ""
    Private _Tipo As Integer
    Private _counter As Integer = 0
End Class
