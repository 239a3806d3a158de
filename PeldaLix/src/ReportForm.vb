' A dialog where the user picks a period and a payment status, then asks a StripeReport for a
' report with the given key and language. StripeKey and Titolo are only read in Confirm and Load,
' so the caller sets them before showing the form. Load translates and titles the form. Confirm
' copies the chosen period into the report's parameters and calls SIE_GetReport. The outcome is
' kept in _Result for bCreateReport.
Imports StripePay


Partial Public Class ReportForm
#Region "PRIVATE MEMBER"
    ''' <summary>
    ''' Copied into the report's payment parameters on each Confirm; empty until the caller sets it.
    ''' </summary>
    Private _StripeKey As String
    ''' <summary>
    ''' Stays False until a Confirm whose report call succeeds.
    ''' </summary>
    Private _Result As Boolean
    ''' <summary>
    ''' Empty means the translated default title is kept.
    ''' </summary>
    Private _Titolo As String = ""

#End Region

    Public WriteOnly Property StripeKey As String
        Set(value As String)
            _StripeKey = value
        End Set
    End Property

    ''' <summary>
    ''' Title of the dialog, shown in place of the default one when given.
    ''' </summary>
    Public WriteOnly Property Titolo As String
        Set(value As String)
            _Titolo = value
        End Set
    End Property

    ''' <summary>
    ''' The payments the user chose to see.
    ''' </summary>
    Public ReadOnly Property SelectionType As PaymentStatus
        Get
            ' Paid is tested first; with neither paid nor unpaid checked the result is All.
            If rbRPstPayed.Checked Then Return PaymentStatus.Payed
            If rbRPstUmpayed.Checked Then Return PaymentStatus.Umpayed
            Return PaymentStatus.All
        End Get
    End Property

    ''' <summary>
    ''' True when the report was written.
    ''' </summary>
    Public ReadOnly Property bCreateReport As Boolean
        Get
            Return _Result
        End Get
    End Property

#Region "ENUM"

    Public Enum PaymentStatus
        All = 1
        Payed = 2
        Umpayed = 3
    End Enum

#End Region

#Region "EVENT"

    Private Sub FromToDate_CheckedChanged(sender As Object, e As EventArgs) Handles rbRPFromToDate.CheckedChanged
        ' The date boxes can be edited only while the custom range option is checked.
        If rbRPFromToDate.Checked Then
            txtRPFromDate.Enabled = True
            txtRPToDate.Enabled = True
        Else
            txtRPFromDate.Enabled = False
            txtRPToDate.Enabled = False
        End If


    End Sub


#End Region

#Region "SUB FORM METHODS"

    Private Sub FromDate_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtRPFromDate.Validating, txtRPToDate.Validating
        ' Cancelling keeps focus in the box until SIE_ControlloFormato accepts its text.
        If SIE_ControlloFormato(CType(sender, TextBox)) Then
            e.Cancel = False
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub btnConfirm_Click(sender As Object, e As EventArgs) Handles btnRPConfirm.Click
        Dim Report As New StripeReport
        Report.SIE_PaymentParameters.SIE_sk_live_Key = _StripeKey

        With Report.SIE_ReportParameters
            ' Only the first checked option sets a value; with none checked, no period parameter
            ' is set.
            If rbRPToday.Checked = True Then
                .SIE_Today = True
            ElseIf rbRPLast7Days.Checked = True Then
                .SIE_Last7Days = True
            ElseIf rbRPCurrentMonth.Checked = True Then
                .SIE_CurrentMonth = True
            ElseIf rbRPLast30days.Checked = True Then
                .SIE_Last30Days = True
            ElseIf rbRPFromToDate.Checked = True Then
                ' CDate parses with the current culture and throws on text it cannot read as a
                ' date.
                .SIE_FromDate = CDate(txtRPFromDate.Text)
                .SIE_toDate = CDate(txtRPToDate.Text)
            End If

        End With

        With Report.SIE_PaymentParameters
            ' Italian only when LicenseCode equals SIE_Italiano; any other value gives English.
            If LicenseCode = SIE_Italiano Then .SIE_Language = StripePay.PaymentParameters.SIE_Languages.Italiano Else .SIE_Language = StripePay.PaymentParameters.SIE_Languages.English
        End With

        ' On failure the report's error text is shown and bCreateReport reads False.
        If Report.SIE_GetReport() = False Then
            MessageBox.Show(Report.SIE_Errors.SIE_Error)
            _Result = False
        Else
            _Result = True
        End If


    End Sub

    Private Sub frmReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' RECUPERO LINGUA
        SolteVo.SolteVo.SIE_NomeFileLingua = _NomeFileLingua
        Translation = New SIE_Translator.Traslation(CStr(ImageResources.ResourceManager.GetObject(SolteVo.SolteVo.SIE_NomeFileLingua)))
        'XML and TAGS Translation
        'SET CURRENT FORM AND TRANSLATE XML TAGS
        Translation.SIE_TraslationForm(Me)
        ' TITOLO APPLICATIVO
        Me.Text = Translation.SIE_Lettura(SIE_strTitle1)
        ' A Titolo given before load replaces the translated title.
        If _Titolo <> "" Then Me.Text = _Titolo
        'BRAVO TITLE TRASLATION
        _Common.ZALVIRIO_ColoraForm(Me)
    End Sub

#End Region

End Class
