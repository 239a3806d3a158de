Partial Public Class ResourceStrings

    ''' <summary>
    ''' The strings of Ext_D03.dll are used as they come: nothing is decoded here.
    ''' </summary>
    Private Shared Function ad(ByVal Testo As String) As String
        Return Testo
    End Function

End Class
