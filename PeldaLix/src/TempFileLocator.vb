Imports System.IO

''' <summary>
''' On construction, picks a fixed-name text file path in the user's application data folder, or in
''' the temp folder when that lookup throws.
''' </summary>
Public Class TempFileLocator
    Private _TmpFilePath As String = ""
    Private _TmpFileID As String
    Private _TmpFileURL As String

    Public Sub New()
        If _TmpFilePath = "" Then
            Try
                _TmpFilePath = Path.Combine(Application.UserAppDataPath, "PeldaLix19115.txt")
            Catch ex As Exception
                _TmpFilePath = Path.GetTempPath & "PeldaLix19115.txt"
            End Try
        End If

    End Sub
End Class
