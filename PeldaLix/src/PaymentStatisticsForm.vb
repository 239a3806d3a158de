''' <summary>
''' Payment statistics of the current Stripe key: the payment requests of this year, read from
''' the StripePay report, counted and totalled per currency, paid and not paid.
''' </summary>
Public Class PaymentStatisticsForm
    Inherits Form

    Private dgPSStatistics As New DataGridView
    Private btnPSExit As New Button

    ''' <summary>
    ''' The controls are built in code, with no designer. Because btnPSExit has DialogResult OK,
    ''' clicking it closes the form when it is shown with ShowDialog.
    ''' </summary>
    Public Sub New()
        dgPSStatistics.Name = "dgPSStatistics"
        dgPSStatistics.SetBounds(12, 12, 560, 260)
        dgPSStatistics.ReadOnly = True
        dgPSStatistics.AllowUserToAddRows = False
        dgPSStatistics.RowHeadersVisible = False
        dgPSStatistics.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        btnPSExit.Name = "btnPSExit"
        btnPSExit.SetBounds(488, 282, 84, 30)
        btnPSExit.DialogResult = DialogResult.OK
        Controls.Add(dgPSStatistics)
        Controls.Add(btnPSExit)
        ClientSize = New Size(584, 324)
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Sub PaymentStatisticsForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = Translation.SIE_Lettura("D_000402")
        btnPSExit.Text = Translation.SIE_Lettura("btnRCExit")
        _Common.ZALVIRIO_ColoraForm(Me)

        ' The report covers 1 January of the current year through today, using the current
        ' StripeKey.
        Dim Report As New StripePay.StripeReport
        Report.SIE_PaymentParameters.SIE_sk_live_Key = StripeKey
        Report.SIE_ReportParameters.SIE_FromDate = New Date(Now.Year, 1, 1)
        Report.SIE_ReportParameters.SIE_toDate = Now.Date
        ' On failure the error is shown and the grid stays empty.
        If Not Report.SIE_GetReport() Then
            MessageBox.Show(Report.SIE_Errors.SIE_Error)
            Exit Sub
        End If

        ' Two GridReport instances with opposite SelectionType give the paid and the unpaid rows;
        ' Statistiche reads Currency and Amount from each.
        Dim Pagate As New GridReport
        Pagate.SelectionType = GridReport.SelectionType2.Payed
        Dim NonPagate As New GridReport
        NonPagate.SelectionType = GridReport.SelectionType2.Umpayed
        dgPSStatistics.DataSource = Statistiche(Pagate.ChargeData(), NonPagate.ChargeData())
    End Sub

    ''' <summary>
    ''' One row per currency: requests, paid ones and their amount, unpaid ones and their amount.
    ''' </summary>
    Private Function Statistiche(Pagate As DataTable, NonPagate As DataTable) As DataTable
        Dim DT As New DataTable
        DT.Columns.Add(Translation.SIE_Lettura("D_000007"))
        DT.Columns.Add(Translation.SIE_Lettura("D_000403"), GetType(Integer))
        DT.Columns.Add(Translation.SIE_Lettura("D_000404"), GetType(Integer))
        DT.Columns.Add(Translation.SIE_Lettura("D_000405"), GetType(Decimal))
        DT.Columns.Add(Translation.SIE_Lettura("D_000406"), GetType(Integer))
        DT.Columns.Add(Translation.SIE_Lettura("D_000407"), GetType(Decimal))
        ' Valute maps each currency to its single result row. A null Currency becomes "" through &
        ' "", so those payments share one row.
        Dim Valute As New Dictionary(Of String, DataRow)
        For Each Pagamenti As DataTable In {Pagate, NonPagate}
            ' Paid payments go to columns 2 and 3, unpaid ones to 4 and 5.
            Dim Colonna As Integer = If(Pagamenti Is Pagate, 2, 4)
            For Each Pagamento As DataRow In Pagamenti.Rows
                Dim Valuta As String = Pagamento("Currency") & ""
                If Not Valute.ContainsKey(Valuta) Then Valute(Valuta) = DT.Rows.Add(Valuta, 0, 0, 0, 0, 0)
                Dim Riga As DataRow = Valute(Valuta)
                ' Column 1 counts every request, then the paid or unpaid count and amount are
                ' increased. For example, paid EUR 10 and 5 plus unpaid EUR 7 give the EUR row 3,
                ' 2, 15, 1, 7.
                Riga(1) += 1
                Riga(Colonna) += 1
                Riga(Colonna + 1) += Pagamento("Amount")
            Next
        Next
        Return DT
    End Function
End Class
