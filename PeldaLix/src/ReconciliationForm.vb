Partial Public Class ReconciliationForm
    Private ColumnTitlesCollection As Collection
    Private ColumnNameCollection As Collection
    Private _Conciliador As Long
    Private _StrCodReconciliation As String

    ''' <summary>
    ''' Number of transactions being reconciled (GridReport.ID).
    ''' </summary>
    Public WriteOnly Property Conciliador As Long
        Set(value As Long)
            _Conciliador = value
        End Set
    End Property

    ''' <summary>
    ''' Their totals per currency (GridReport.Conciliacion).
    ''' </summary>
    Public WriteOnly Property StrCodReconciliation As String
        Set(value As String)
            _StrCodReconciliation = value
        End Set
    End Property

    ''' <summary>
    ''' Takes the column names and their translated titles from the table bound to the grid;
    ''' SetReconciliation gives them to the grid once it is shown.
    ''' </summary>
    Public Sub Riconcilia()
        ColumnNameCollection = New Collection
        ColumnTitlesCollection = New Collection
        For Each Colonna As DataColumn In CType(dgRCReconciliation.DataSource, DataTable).Columns
            ColumnNameCollection.Add(Colonna.ColumnName)
            ColumnTitlesCollection.Add(Translation.SIE_Lettura(Colonna.ColumnName))
        Next
    End Sub

    ''' <summary>
    ''' Titles the grid's columns and adds the count and the totals to the form's title.
    ''' </summary>
    Private Sub SetReconciliation()
        For i As Integer = 1 To ColumnNameCollection.Count
            dgRCReconciliation.Columns(ColumnNameCollection(i)).HeaderText = ColumnTitlesCollection(i)
        Next
        dgRCReconciliation.AutoResizeColumns()
        Me.Text &= " (" & _Conciliador & ") " & _StrCodReconciliation
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnRCExport.Click

        ' The writer below opens in append mode, so an old file is deleted first or a new export
        ' would follow the previous one.
        Dim file As String = System.IO.Path.GetTempPath() & "\data.csv"
        If System.IO.File.Exists(file) Then Kill(file)

        ' EXPORT ARRAY DATAGRID VIEW SUR FICHIER CSV
        ' DECLARE NEW FILE
        Dim writer As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(file, True)

        ' ECRITURE ETITRE ENTETE
        Dim line As String = ""

        For I As Integer = 0 To dgRCReconciliation.Columns.Count - 1
            line = line + dgRCReconciliation.Columns(I).HeaderText + ";"
        Next I

        ' Drops the trailing ';'; with no columns the line is empty and Substring throws.
        line = line.Substring(0, line.Length - 1)

        writer.WriteLine(line)
        ' END OF TITLES

        For I As Integer = 0 To dgRCReconciliation.Rows.Count - 1
            line = ""
            For J As Integer = 0 To dgRCReconciliation.Columns.Count - 1
                ' The first cell is quoted; every cell ends with ';', as the titles do. The first
                ' cell's commas become Chr(254) until the file is rewritten.
                If J = 0 Then
                    ' PROCEDO AL CAMBIO DELLA COSTANTE DI SPERATORE PER SOSTITUIRE ","
                    line = "'" & dgRCReconciliation.Rows(I).Cells(J).Value.ToString.Replace(",", Chr(254)) & "';"
                Else
                    line = line + dgRCReconciliation.Rows(I).Cells(J).Value.ToString + ";"
                End If
            Next J

            line = line.Substring(0, line.Length - 1)
            writer.WriteLine(line)
        Next I

        writer.Close()

        Dim lines As String = My.Computer.FileSystem.ReadAllText(file)
        ' Turns the Chr(254) placeholders back into commas, so the first column keeps its original
        ' text in the final file.
        lines = lines.Replace(Chr(254), ",")
        My.Computer.FileSystem.WriteAllText(file, lines, False)
        ' OPEN FILE
        SIE_OpenWithSystem(file)
    End Sub
    Private Sub btnHTML_Click(sender As Object, e As EventArgs) Handles btnRCHTML.Click
        Dim lColumnTitles As Collection = New Collection
        For Each lColumn As DataGridViewColumn In dgRCReconciliation.Columns
            lColumnTitles.Add(lColumn.HeaderText)
        Next
        Dim lDataGridToHTML As ReportSection = New ReportSection()
        lDataGridToHTML.dT = dgRCReconciliation.DataSource 'INPUT: IMPORTED DATA IN DATAGRID
        lDataGridToHTML.mColumnTitles = lColumnTitles
        Translation.SIE_ParametriAdd = PaymentRequestForm.StripeKeyComboBox.Text

        ' Today's date in the current culture's short format.
        Translation.SIE_ParametriAdd = Now.Date.ToShortDateString

        lDataGridToHTML.mFolderName = Translation.SIE_Lettura("SIE_Estrazioni") 'directory
        lDataGridToHTML.SaveToHTML()

    End Sub

    Private Sub reconciliation_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' RECUPERO LINGUA
        SolteVo.SolteVo.SIE_NomeFileLingua = _NomeFileLingua
        Translation = New SIE_Translator.Traslation(CStr(ImageResources.ResourceManager.GetObject(SolteVo.SolteVo.SIE_NomeFileLingua)))
        'XML and TAGS Translation
        'SET CURRENT FORM AND TRANSLATE XML TAGS
        Translation.SIE_TraslationForm(Me)
        ' TITOLO APPLICATIVO
        Me.Text = Translation.SIE_Lettura(SIE_brsTesto1)
        'BRAVO TITLE TRASLATION
        _Common.ZALVIRIO_ColoraForm(Me)

        ' Defers SetReconciliation to the first tick, after Load returns; Interval is unset, so
        ' the default 100 ms applies.
        Timer1.Enabled = True
        Timer1.Start()

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopped before loading so SetReconciliation runs only once.
        Timer1.Stop()
        Timer1.Enabled = False
        SetReconciliation()

    End Sub

End Class
