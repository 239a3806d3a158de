' Stand-in for Dailup.RAS.RASDisplay, the Windows dial-up (RAS/wininet) helper used by SellaTra.ConnessioneInternet.
' This platform has no dial-up: there are no RAS connections, dialing fails and hanging up has nothing to close.
Namespace Global.Dailup.RAS

    Public Class RASDisplay

        ''' <summary>InternetDial flag of wininet: dial without asking the user.</summary>
        Public Const INTERNET_DIAL_UNATTENDED As Integer = &H8000

        ''' <summary>RAS error 623: the phone-book entry cannot be found.</summary>
        Private Const ERROR_CANNOT_FIND_PHONEBOOK_ENTRY As Integer = 623

        ''' <summary>Open RAS connections: none without dial-up.</summary>
        Public ReadOnly Property Connections As String()
            Get
                Return New String() {}
            End Get
        End Property

        ''' <summary>Dials the entry; 0 means connected, else a RAS error code.</summary>
        Public Function Connect(ByVal Entry As String, ByVal Flags As Integer) As Integer
            Return ERROR_CANNOT_FIND_PHONEBOOK_ENTRY
        End Function

        ''' <summary>Hang-ups asked for, counted for the tests.</summary>
        Public Shared HangUps As Integer

        Public Sub Disconnect()
            HangUps += 1
        End Sub

    End Class

End Namespace
