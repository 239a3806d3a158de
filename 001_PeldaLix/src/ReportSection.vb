Public Class ReportSection


    Private _DT As DataTable
    Private _Titles As Collection
    Private _Title As String

    Sub New()
    End Sub
End Class
