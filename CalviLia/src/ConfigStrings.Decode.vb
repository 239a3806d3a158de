Partial Public Class ConfigStrings
    ' The strings read from Ext_D02 are not decoded: each value is returned as it was read.
    Private Shared Function Decrypt(s As String) As String
        Return s
    End Function
End Class
