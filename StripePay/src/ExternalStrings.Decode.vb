Partial Public Class ExternalStrings
    ''' <summary>
    ''' Takes the strings of Ext_D11.dll as they are: nothing is decoded.
    ''' </summary>
    Private Shared Function aj(s As String) As String
        Return s
    End Function
End Class
