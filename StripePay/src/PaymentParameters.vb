''' <summary>
''' Carries the inputs for one payment request, plus the ids that come back, as public fields the
''' caller fills before calling StripePay. ParametersError wraps one instance and rebuilds its error
''' text on every read of SIE_Error. PaymentsParametersOutput receives the link, payment id and
''' customer id. Which customer fields matter depends on SIE_TypePayment.
''' </summary>
Public Class PaymentParameters
    ''' <summary>
    ''' Numbering starts at 1, so the default 0 of a new instance matches no member.
    ''' </summary>
    Public Enum SIE_Languages
        Italiano = 1
        English
    End Enum

    ''' <summary>
    ''' A new instance defaults to 0. In SIE_GeneratePayNowLink, 0 matches no branch, so no link is
    ''' made. In SIE_GeneratePayNowEmailLink, 0 counts as "not Invoice" and takes the short
    ''' overload.
    ''' </summary>
    Public Enum TypePayment
        Normal = 1
        Radar
        Invoice
    End Enum

    ''' <summary>
    ''' A value of 0 fails validation. StripePay passes this value through CDec for some gateway
    ''' calls and unchanged for others.
    ''' </summary>
    Public SIE_Amount As Double
    Public SIE_Currency As String
    Public SIE_Description As String
    Public SIE_Customer_Email As String
    Public SIE_sk_live_Key As String
    Public SIE_CreditCardNumber As String
    Public SIE_CreditCardCVC As String
    Public SIE_CreditCardExpirationYear As Integer
    Public SIE_CreditCardExpirationMonth As Integer
    Public SIE_Language As SIE_Languages

    ''' <summary>
    ''' Read only for the Invoice type, except that the Radar type also uses the name and postal
    ''' code.
    ''' </summary>
    Public SIE_CustomerName As String
    Public SIE_CustomerAddr1 As String
    Public SIE_CustomerAddr2 As String
    Public SIE_CustomerPostalCode As String
    Public SIE_CustomerPec As String
    Public SIE_CustomerFeCode As String
    Public SIE_CustomerFiscalID As String
    Public SIE_CustomerTaxIdType As String
    Public SIE_CustomerTaxIdValue As String
    Public SIE_CustomerCity As String
    Public SIE_CustomerCountry As String
    Public SIE_CustomerState As String
    Public SIE_CustomerID As String


    Public SIE_TypePayment As TypePayment

    Public SIE_PayNowURL As String
    Public SIE_PaymentID As String
    Public SIE_InvoiceID As String
End Class
Public Class ParametersError
    Private Dummy As String
    Private _Error As String
    Private _PayParam As New PaymentParameters
    Public SIE_GenericError As String
    ''' <summary>
    ''' Assigning a parameters object also clears SIE_GenericError, so each StripePay operation
    ''' starts with no message left over from an earlier failure.
    ''' </summary>
    Public Property SIE_PayParam As PaymentParameters
        Get
            Return _PayParam
        End Get

        Set(value As PaymentParameters)
            _PayParam = value
            SIE_GenericError = ""
        End Set
    End Property
    ''' <summary>
    ''' Rebuilt from scratch on every read, with no caching. For example, an amount of 0 and an
    ''' empty currency give AmountError followed by CurrencyError, with any generic text appended
    ''' last. In VB, comparing a string with "" is also true for Nothing, so an unset field adds its
    ''' message.
    ''' </summary>
    Public Property SIE_Error As String
        Get
            SIE_Error = ""
            With _PayParam
                If .SIE_Amount = 0 Then
                    SIE_Error &= ExternalStrings.AmountError
                End If
                If .SIE_Currency Is DBNull.Value Then
                    SIE_Error &= "Currency field Is empty" & vbCr
                ElseIf .SIE_Currency = "" Then
                    SIE_Error &= ExternalStrings.CurrencyError
                End If
                If .SIE_Description Is DBNull.Value Then
                    SIE_Error &= "Description field Is empty" & vbCr
                ElseIf .SIE_Description = "" Then
                    SIE_Error &= ExternalStrings.DescriptionError
                End If
                If .SIE_Customer_Email Is DBNull.Value Then
                    SIE_Error &= "Customer Email field Is empty" & vbCr
                ElseIf .SIE_Customer_Email = "" Then
                    SIE_Error &= ExternalStrings.EmailError
                End If
                If .SIE_sk_live_Key Is DBNull.Value Then
                    SIE_Error &= "sk_live_Key field Is empty" & vbCr
                ElseIf .SIE_sk_live_Key = "" Then
                    SIE_Error &= "sk_live_Key field Is empty" & vbCr
                End If
            End With
            SIE_Error &= SIE_GenericError
        End Get
        Set(value As String)
            SIE_GenericError = value
        End Set
    End Property
End Class

Public Class PaymentsParametersOutput
    Public SIE_PayNowURL As String
    Public SIE_PaymentID As String
    Public SIE_InvoiceID As String
    Public SIE_ReportFile As String
    Public SIE_CustomerID As String
End Class
