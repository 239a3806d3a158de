' Acts as the entry point: the caller fills SIE_PaymentParameters, calls an operation, then reads
' SIE_ParametersOutput on success or SIE_Errors on failure. Each operation creates the shared
' StripeGateway on first use, sets its language, rebinds and validates the parameters, and turns a
' thrown exception or an empty gateway result into SIE_GenericError. SIE_CheckPayment reads the
' payment id from the output, so it depends on an earlier successful link or email call.
Imports StripePayment

Public Class StripePay
    Public Enum SIE_Languages
        Italiano = 1
        English
    End Enum
    Private DescrizioneTransazione As String

    Private _PayNowLink As String
    Private _bPaid As Boolean
    Private invoice As StripePayment.InvoiceInfo
    Private InvoiceId As String
    Private Key As String = ""
    Public SIE_PaymentParameters As New PaymentParameters
    Public SIE_Errors As New ParametersError
    Public SIE_ParametersOutput As New PaymentsParametersOutput
    Private stripe As StripePayment.StripeGateway

    Public Sub New()
        ' Binds the validator to the parameters object created above. Every operation binds it
        ' again, in case the caller has replaced SIE_PaymentParameters.
        SIE_Errors.SIE_PayParam = SIE_PaymentParameters

    End Sub
    Public Function SIE_GeneratePayNowLink() As Boolean

        StripeOn()
        SIE_Errors.SIE_PayParam = SIE_PaymentParameters
        stripe.Language = SIE_PaymentParameters.SIE_Language

        ' Reading SIE_Error runs all the field checks. Any message, including one set by the
        ' caller, stops the call before anything is sent to the gateway.
        If SIE_Errors.SIE_Error <> "" Then
            Return False
        End If

        ' Cleared so that a type matching no branch falls through to the Nothing check below,
        ' instead of reusing the invoice from an earlier call.
        invoice = Nothing
        Try
            With SIE_PaymentParameters
                If .SIE_TypePayment = PaymentParameters.TypePayment.Normal Then
                    invoice = stripe.GeneratePayNowLink(.SIE_Customer_Email, CDec(.SIE_Amount), .SIE_Currency, .SIE_Description)
                ElseIf .SIE_TypePayment = PaymentParameters.TypePayment.Invoice Then
                    ' Passes an empty string when no customer id was supplied.
                    stripe.CustomerID = IIf(.SIE_CustomerID Is Nothing, "", .SIE_CustomerID)
                    invoice = stripe.GeneratePayNowLink(.SIE_CustomerName, .SIE_CustomerAddr1, .SIE_CustomerAddr2, .SIE_CustomerCity, .SIE_CustomerCountry, .SIE_CustomerState, .SIE_CustomerPostalCode, .SIE_CustomerPec, .SIE_CustomerFeCode, .SIE_CustomerFiscalID, .SIE_Customer_Email, .SIE_CustomerTaxIdType, .SIE_CustomerTaxIdValue, .SIE_Amount, .SIE_Currency, .SIE_Description)

                ElseIf .SIE_TypePayment = PaymentParameters.TypePayment.Radar Then
                    invoice = stripe.GeneratePayNowLinkRadar(.SIE_CustomerName, .SIE_Customer_Email, .SIE_CustomerPostalCode, .SIE_Amount, .SIE_Currency, .SIE_Description)
                End If
            End With
        Catch exc As Exception
            SIE_Errors.SIE_GenericError = exc.Message
            Return False
        End Try

        ' A gateway call that returns no invoice without throwing is reported through the
        ' gateway's own Error text.
        If invoice Is Nothing Then
            SIE_Errors.SIE_GenericError = stripe.Error
            Return False
        End If

        ' The id is stored both in the output, where SIE_CheckPayment reads it, and back into the
        ' parameters.
        SIE_ParametersOutput.SIE_PayNowURL = invoice.Url
        SIE_ParametersOutput.SIE_PaymentID = invoice.Id
        SIE_ParametersOutput.SIE_CustomerID = stripe.CustomerID
        SIE_PaymentParameters.SIE_PaymentID = invoice.Id
        Return True
    End Function
    Public Function SIE_CheckPayment() As Boolean
        StripeOn()
        stripe.Language = SIE_PaymentParameters.SIE_Language
        ' The id checked is whichever operation last succeeded: the link's invoice id or the
        ' emailed invoice's id.
        Return stripe.CheckInvoicePayment(SIE_ParametersOutput.SIE_PaymentID)
    End Function

    Public Function SIE_GeneratePayNowEmailLink() As Boolean
        StripeOn()
        SIE_Errors.SIE_PayParam = SIE_PaymentParameters
        stripe.Language = SIE_PaymentParameters.SIE_Language

        If SIE_Errors.SIE_Error <> "" Then
            Return False
        End If

        Try
            With SIE_PaymentParameters
                ' Every type other than Invoice, including Radar and an unset 0, uses the short
                ' overload without customer address data.
                If .SIE_TypePayment <> PaymentParameters.TypePayment.Invoice Then
                    InvoiceId = stripe.SendInvoice(.SIE_Customer_Email, CDec(.SIE_Amount), .SIE_Currency, .SIE_Description, True)
                Else
                    stripe.CustomerID = .SIE_CustomerID
                    InvoiceId = stripe.SendInvoice(.SIE_CustomerName, .SIE_CustomerAddr1, .SIE_CustomerAddr2, .SIE_CustomerCity, .SIE_CustomerCountry, .SIE_CustomerState, .SIE_CustomerPostalCode, .SIE_CustomerPec, .SIE_CustomerFeCode, .SIE_CustomerFiscalID, .SIE_Customer_Email, .SIE_CustomerTaxIdType, .SIE_CustomerTaxIdValue, .SIE_Amount, .SIE_Currency, .SIE_Description, True)
                End If
            End With
        Catch exc As Exception
            SIE_Errors.SIE_GenericError = exc.Message
            Return False
        End Try

        If InvoiceId Is Nothing Then
            SIE_Errors.SIE_GenericError = stripe.Error

            Return False
        End If
        SIE_ParametersOutput.SIE_CustomerID = stripe.CustomerID
        SIE_ParametersOutput.SIE_PaymentID = InvoiceId
        SIE_PaymentParameters.SIE_PaymentID = InvoiceId
        Return True
    End Function

    ''' <summary>
    ''' The gateway is created once per instance and captures the key at that moment. Changing
    ''' SIE_sk_live_Key after the first operation does not change the key used.
    ''' </summary>
    Private Sub StripeOn()
        If stripe Is Nothing Then
            stripe = New StripePayment.StripeGateway(SIE_PaymentParameters.SIE_sk_live_Key)
        End If
    End Sub
    Public Function SIE_CardPay() As Boolean
        StripeOn()
        SIE_Errors.SIE_PayParam = SIE_PaymentParameters
        stripe.Language = SIE_PaymentParameters.SIE_Language

        If SIE_Errors.SIE_Error <> "" Then
            Return False
        End If

        Try
            With SIE_PaymentParameters
                _bPaid = stripe.Pay(.SIE_CreditCardNumber, .SIE_CreditCardExpirationYear, .SIE_CreditCardExpirationMonth, .SIE_CreditCardCVC, .SIE_Amount, .SIE_Currency, .SIE_Customer_Email, .SIE_Description)


            End With
        Catch exc As Exception
            SIE_Errors.SIE_GenericError = exc.Message
            Return False
        End Try

        ' Any non-empty gateway error makes the result False, even when Pay returned True.
        If stripe.Error IsNot Nothing AndAlso stripe.Error <> "" Then
            SIE_Errors.SIE_GenericError = stripe.Error
            Return False
        End If
        Return _bPaid
    End Function

End Class
