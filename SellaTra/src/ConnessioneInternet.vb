' Reports whether the PC is online and, when asked, brings a connection up by dialing a RAS entry.
' IsConnect only checks. Connessione checks, and if offline it loads the entry name from
' resources, probes a web address over HTTP, and dials only when that probe fails. The two private
' fields carry this state from one call to the next, and Disconnect reads the second one, so
' Connessione must run first for Disconnect to hang up.
Imports System
Imports Microsoft.Win32
Imports System.Net
Imports System.IO
Imports Dailup.RAS
Imports Dailup.RAS.Utility


''' <summary>
''' Classe di gestione della connessione internet
''' </summary>
Public Class ConnessioneInternet


    Private Declare Function InternetGetConnectedState Lib "wininet.dll" Alias _
      "InternetGetConnectedState" (ByRef lpdwFlags As Long, _
      ByVal dwReserved As Long) As Long
    Private Const INTERNET_CONNECTION_MODEM As Long = &H1
    Private Const INTERNET_CONNECTION_LAN As Long = &H2
    Private Const INTERNET_CONNECTION_PROXY As Long = &H4
    Private Const INTERNET_CONNECTION_MODEM_BUSY As Long = &H8
    Private Const INTERNET_RAS_INSTALLED As Long = &H10
    Private Const INTERNET_CONNECTION_OFFLINE As Long = &H20
    Private Const INTERNET_CONNECTION_CONFIGURED As Long = &H40

    Private sNumeConnessionePredefinita As String
    ''' <summary>
    ''' Set to False only when the HTTP probe in alzaConnessione throws, and set back to True when
    ''' the probe succeeds.
    ''' </summary>
    Private ConnessionePreesistente As Boolean = True

    WriteOnly Property NumeConnessionePredefinita() As String
        Set(ByVal value As String)


        End Set

    End Property

    ReadOnly Property IsConnect() As Boolean
        Get

            Return chkConnessione()

        End Get

    End Property

    ReadOnly Property Connessione() As Boolean
        Get

            If chkConnessione() = False Then

                ' The entry name is reloaded from resources before every dial attempt.
                sNumeConnessionePredefinita = ResourceStrings.abu

                Call alzaConnessione()

            End If

            ' chkConnessione runs again here, so the returned value reflects the state after any
            ' dial attempt rather than the first check.
            Return chkConnessione()

        End Get

    End Property

    ''' <summary>
    ''' Check della connessione a internet
    ''' </summary>
    Private Function chkConnessione() As Boolean

        Dim objInet As New InternetConnection.CInetConnection

        chkConnessione = objInet.IsConnected()

    End Function

    ''' <summary>
    ''' Monta la connessione internet
    ''' </summary>
    Private Sub alzaConnessione()

        Dim ras As New RASDisplay
        Dim response As WebResponse

        Try

            ' Any exception here, such as a name-resolution failure, a timeout or an error status,
            ' counts as offline. On success the response is closed and the method returns without
            ' dialing.
            response = HttpWebRequest.Create(ResourceStrings.abw).GetResponse
            response.Close()

            ConnessionePreesistente = True

            Exit Sub

        Catch ex As Exception

            ConnessionePreesistente = False

        End Try

        With ras
            ' Dials the same entry up to once per listed connection and stops at the first Connect
            ' that returns 0. With no listed connections, nothing is dialed.
            For i As Integer = 1 To .Connections.Length
                If .Connect(sNumeConnessionePredefinita, _
                 RASDisplay.INTERNET_DIAL_UNATTENDED) = 0 Then Exit For
            Next
        End With

    End Sub

    ''' <summary>
    ''' Chiude la connessione
    ''' </summary>
    Public Sub Disconnect()

        Dim ras As New RASDisplay

        ' The flag starts True, so Disconnect hangs up only a line that Connessione dialed.
        If ConnessionePreesistente = False Then

            ras.Disconnect()

        End If

    End Sub

#Region "Non use"

    Private Structure Internet
        Dim Lan As Boolean
        Dim Modem As Boolean
        Dim Proxy As Boolean
        Dim Attiva As Boolean
        Dim Ras As Boolean
    End Structure

    Private Function IsNetConnectViaLAN() As Boolean
        Dim flags As Long
        InternetGetConnectedState(flags, 0&)
        ' A set bit gives a nonzero result, which converts to True. For example, flags &H3 And &H2
        ' gives 2, so the result is True.
        Return flags And INTERNET_CONNECTION_LAN
    End Function

    Private Function IsNetConnectViaModem() As Boolean
        Dim flags As Long
        InternetGetConnectedState(flags, 0&)
        Return flags And INTERNET_CONNECTION_MODEM
    End Function

    Private Function IsNetConnectViaProxy() As Boolean
        Dim flags As Long
        InternetGetConnectedState(flags, 0&)
        Return flags And INTERNET_CONNECTION_PROXY
    End Function

    Private Function IsNetConnectOnline() As Boolean
        Dim flags As Long = 0
        Return InternetGetConnectedState(flags, 0&)
    End Function

    Private Function IsNetRASInstalled() As Boolean
        Dim flags As Long
        InternetGetConnectedState(flags, 0&)
        Return flags And INTERNET_RAS_INSTALLED
    End Function

#End Region
End Class
