' Stand-in for InternetConnection.CInetConnection, the Windows-only connectivity check used by
' SellaTra.ConnessioneInternet: here it asks the framework whether a network connection is up.
Namespace Global.InternetConnection

    Public Class CInetConnection

        Public Function IsConnected() As Boolean
            Return System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()
        End Function

    End Class

End Namespace
