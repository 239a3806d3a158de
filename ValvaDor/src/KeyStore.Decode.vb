Partial Public Class KeyStore
    ' The key fragments read from Ext_D01 are not decoded: each value is returned as it was read.
    Private Shared Function DecodeKey(s As String) As String
        Return s
    End Function
End Class
