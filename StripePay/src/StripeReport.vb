' Exports the payments for one period to a CSV file in the temp folder. The caller sets one flag,
' or both dates, in SIE_ReportParameters and then calls SIE_GetReport. Flags are tested in the
' order Today, Last7Days, CurrentMonth, Last30Days, then the custom range, so the first true flag
' wins. On success the file path goes to SIE_ParametersOutput.SIE_ReportFile; failures set
' SIE_Errors.SIE_GenericError. Reading SIE_Error here would also run the payment-field checks
' against SIE_PaymentParameters.
Imports System.IO
Imports System.Security.Cryptography

Public Class ReportParameters
    Public SIE_Today As Boolean
    Public SIE_Last7Days As Boolean
    Public SIE_CurrentMonth As Boolean
    Public SIE_Last30Days As Boolean
    Public SIE_FromDate As Date
    Public SIE_toDate As Date
End Class
Public Class ReportError
    Private Dummy As String
    Private _Error As String
    Private _ReportParam As New ReportParameters
    Public SIE_GenericError As String
    Public Property SIE_ReportParam As ReportParameters
        Get
            Return _ReportParam
        End Get

        Set(value As ReportParameters)
            _ReportParam = value
            SIE_GenericError = ""
        End Set
    End Property
End Class
Public Class StripeReport
    Public SIE_PaymentParameters As New PaymentParameters
    Public SIE_Errors As New ParametersError
    Public SIE_ReportParameters As New ReportParameters
    Public SIE_ParametersOutput As New PaymentsParametersOutput
    Private stripe As StripePayment.StripeGateway

    Public Function SIE_GetReport() As Boolean
        ' Every branch that continues to the export replaces this empty list.
        Dim report As New List(Of StripePayment.Payment)
        StripeOn()
        stripe.Language = SIE_PaymentParameters.SIE_Language

        With SIE_ReportParameters
            If .SIE_Today Then
                report = stripe.ExportPaymentToday

                ' Only the Today branch compares the gateway error with the NoErrorValue sentinel;
                ' the other periods go straight to the export.
                If stripe.Error <> ExternalStrings.NoErrorValue Then
                    SIE_Errors.SIE_GenericError = ExternalStrings.TodayError
                    Return False
                End If


            ElseIf .SIE_Last7Days Then
                report = stripe.ExportPaymentLast7days

            ElseIf .SIE_CurrentMonth Then
                report = stripe.ExportPaymentCurrentMonth
            ElseIf .SIE_Last30Days Then
                report = stripe.ExportPaymentLast30days
            ' Comparing a Date with Nothing compares it with Date.MinValue, so both dates must
            ' have been set. And evaluates both sides.
            ElseIf .SIE_FromDate <> Nothing And .SIE_toDate <> Nothing Then
                ' Drops the time of day, so a FromDate at 15:30 becomes midnight of the same day.
                Dim dateFrom As New Date(.SIE_FromDate.Year, .SIE_FromDate.Month, .SIE_FromDate.Day)
                Dim dateTo As New Date(.SIE_toDate.Year, .SIE_toDate.Month, .SIE_toDate.Day)
                report = stripe.ExportPaymentCustomRange(dateFrom, dateTo)
            Else
                SIE_Errors.SIE_GenericError = ExternalStrings.NoRangeError
                Return False
            End If
        End With

        ' Path.GetTempPath ends with a directory separator, so plain concatenation gives a valid
        ' file path.
        Dim bresult As Boolean = stripe.WritePaymentToCSV(report, Path.GetTempPath() & ExternalStrings.CsvFileName)

        If bresult = True Then
            SIE_ParametersOutput.SIE_ReportFile = Path.GetTempPath() & ExternalStrings.CsvFileName
        Else
            ' An empty path tells the caller that no file was written.
            SIE_ParametersOutput.SIE_ReportFile = ""
        End If

        Return bresult
    End Function

    ''' <summary>
    ''' Same lazy creation as in StripePay: the key is read only on first use.
    ''' </summary>
    Private Sub StripeOn()
        If stripe Is Nothing Then
            stripe = New StripePayment.StripeGateway(SIE_PaymentParameters.SIE_sk_live_Key)
        End If
    End Sub

    Public Sub New()
        ' Binds the validator so that it checks this instance's payment parameters.
        SIE_Errors.SIE_PayParam = SIE_PaymentParameters

    End Sub


End Class
