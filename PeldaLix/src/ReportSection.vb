Public Class ReportSection


    Private _DT As DataTable
    Private _Titles As Collection
    Private _Title As String
    Private _ByBuyer As Collection
    Private _FolderName As String = ""

    ''' <summary>
    ''' The rows of the report.
    ''' </summary>
    Public WriteOnly Property dT As DataTable
        Set(value As DataTable)
            _DT = value
        End Set
    End Property

    ''' <summary>
    ''' Lines listed under the table (the totals by buyer).
    ''' </summary>
    Public WriteOnly Property cByBuyer As Collection
        Set(value As Collection)
            _ByBuyer = value
        End Set
    End Property

    Public WriteOnly Property Tile As String
        Set(value As String)
            _Title = value
        End Set
    End Property

    ''' <summary>
    ''' Column headings; without them the table's column names are used.
    ''' </summary>
    Public WriteOnly Property mColumnTitles As Collection
        Set(value As Collection)
            _Titles = value
        End Set
    End Property

    ''' <summary>
    ''' Folder, under the temp folder, that receives the report.
    ''' </summary>
    Public WriteOnly Property mFolderName As String
        Set(value As String)
            _FolderName = value
        End Set
    End Property

    ''' <summary>
    ''' Writes the report as an HTML page (title, table, then the lines by buyer) and opens it.
    ''' </summary>
    Public Sub SaveToHTML()
        Dim Cartella As String = IO.Path.Combine(IO.Path.GetTempPath(), _FolderName)
        IO.Directory.CreateDirectory(Cartella)
        Dim Pagina As New System.Text.StringBuilder
        Pagina.Append("<html><head><meta charset=""utf-8""><title>" & Net.WebUtility.HtmlEncode(_Title) & "</title></head><body>")
        Pagina.Append("<h2>" & Net.WebUtility.HtmlEncode(_Title) & "</h2><table border=""1""><tr>")
        For i As Integer = 0 To _DT.Columns.Count - 1
            Dim Titolo As String = _DT.Columns(i).ColumnName
            If _Titles IsNot Nothing AndAlso i < _Titles.Count Then Titolo = _Titles(i + 1)
            Pagina.Append("<th>" & Net.WebUtility.HtmlEncode(Titolo) & "</th>")
        Next
        Pagina.Append("</tr>")
        For Each Riga As DataRow In _DT.Rows
            Pagina.Append("<tr>")
            For Each Valore As Object In Riga.ItemArray
                Pagina.Append("<td>" & Net.WebUtility.HtmlEncode(Valore & "") & "</td>")
            Next
            Pagina.Append("</tr>")
        Next
        Pagina.Append("</table>")
        If _ByBuyer IsNot Nothing Then
            Pagina.Append("<ul>")
            For Each Linea As String In _ByBuyer
                Pagina.Append("<li>" & Net.WebUtility.HtmlEncode(Linea) & "</li>")
            Next
            Pagina.Append("</ul>")
        End If
        Pagina.Append("</body></html>")
        Dim File As String = IO.Path.Combine(Cartella, "Report_" & Now.ToString("yyyyMMdd_HHmmss") & ".html")
        IO.File.WriteAllText(File, Pagina.ToString)
        SIE_OpenWithSystem(File)
    End Sub

    Sub New()
    End Sub
End Class
