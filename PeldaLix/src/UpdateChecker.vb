''' <summary>
''' Queries the SellaTra.SieWS service for program ID 3; when SIE_M_Aggiornamento returns True the
''' constructor copies the record ID, release, size, download folder and file name into the public
''' fields, otherwise it shows the service's error and the fields keep their defaults.
''' SIE_Scaricamento depends on those fields: it shows frmDownload, deletes any earlier temp file of
''' that name, downloads DownloadPath/DownloadFileName into the temp folder, then, if the file
''' arrived, starts it with /SILENT and ends the application.
''' </summary>
Public Class UpdateChecker
    Public UpdateRecordId As Long
    Public Release As String
    Public OccupiedSpace As Long
    Public DownloadPath As String
    Public DownloadFileName As String

    Public Sub New()
        Dim SieLic As New SellaTra.SieWS
        With SieLic
            .SIE_WebServiceUrl = WebServiceUrl
            .SIE_P_A_IDProgramma = CStr(3)
            If .SIE_M_Aggiornamento = True Then
                UpdateRecordId = .SIE_P_A_IDRecAggiornamento
                Release = .SIE_P_A_Release
                OccupiedSpace = .SIE_P_A_Occupazione
                DownloadPath = .SIE_P_A_Percorso
                DownloadFileName = .SIE_P_A_NomeFileDownload
            Else
                MessageBox.Show(SieLic.SIE_P_MessaggioErrore)
            End If
        End With
    End Sub

    Public Sub SIE_Scaricamento()
        ' Only the file name part of what the service names, so the download stays in the temp folder.
        Dim FileDownload As String = System.IO.Path.GetTempPath & System.IO.Path.GetFileName(DownloadFileName)
        Dim Dwl As New PeldaLix.frmDownload

        Dwl.Show()
        Application.DoEvents()
        If Dir(FileDownload) <> "" Then
            Kill(FileDownload)
        End If

        Dim URL_Download As String

        URL_Download = DownloadPath & "/" & DownloadFileName

        My.Computer.Network.DownloadFile(URL_Download, FileDownload)

        If Dir(FileDownload) <> "" Then
            Process.Start(FileDownload, "/SILENT")
            Dwl.Visible = False
            Dwl.Dispose()
            Dwl.Visible = False
            Dwl.Dispose()
            End
        End If
    End Sub
End Class
