' Provides a search-as-you-type picker: words typed in the Input box become a SELECT over one
' column of one table, and the matches fill the Data list. The DB object, connection string, table
' and column come in through write-only properties and must be set before any reload. A reload
' runs on typing, on focus, from SIE_Fill and from SIE_InputClear. Each reload opens the
' connection, queries, closes it, and keeps the raw values in RecordCopy in step with the list
' rows. Clicking a row copies it into Input, and double-clicking raises SIE_ReturnItem; text
' holding a CRLF switches to a tall multi-row editor that hides the list.
Imports SieDb

Public Class InputSelGrid

    Event SIE_ReturnItem(ByVal _SelectedItem As String)
    Event SIE_Exit()
    Event SIE_ContainsCRLF(ByVal _SelectedItem As String)
    Event SIE_TextChanged()
    Event SIE_MouseEnter()
    Event SIE_MouseLeave()


    Dim _strConn As String
    Dim _mycon

    Private _Tab As String
    Private _Field As String

    Public WriteOnly Property SIE_XDB As DB
        Set(value As DB)
            xdb = value
        End Set
    End Property

    Public WriteOnly Property SIE_ConnectionString As String
        Set(value As String)
            _strConn = value
        End Set
    End Property

    Public WriteOnly Property SIE_Tab As String
        Set(value As String)
            _Tab = value
        End Set
    End Property

    Public WriteOnly Property SIE_Field As String
        Set(value As String)
            _Field = value
        End Set
    End Property

    Public ReadOnly Property SIE_SelectedItem As String
        Get
            Return _SelectedItem
        End Get

    End Property

    Public Property SIE_InsertedText As String
        Get
            Return Input.Text
        End Get


        Set(value As String)
            ' Assigning Input.Text raises TextChanged when the text differs, so the list reloads
            ' before the layout is chosen from whether the new text holds a CRLF.
            Input.Text = value
            If InStr(Input.Text, vbCrLf) > 0 Then
                MultiRowDescription(True)
            Else
                MultiRowDescription(False)
            End If
        End Set

    End Property

    Public Sub SIE_InputClear()
        Input.Text = ""
        Carica()
        MultiRowDescription(False)
    End Sub

    Private _SelectedItem As String
    Public xdb As DB
    Dim TP As New ToolTip
    ''' <summary>
    ''' Holds the unaltered column values, one per list row in the same order; the list shows CR
    ''' replaced by a space, so selections are read back from here to keep line breaks.
    ''' </summary>
    Private RecordCopy As New Collection

    Dim _Input_Height As Integer

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        TP.AutoPopDelay = 5000
        TP.InitialDelay = 1000
        TP.ReshowDelay = 500

        ' The designer height is kept so MultiRowDescription can shrink Input back after a
        ' multi-row expansion.
        _Input_Height = Me.Input.Height


    End Sub

    Public Sub SIE_Fill()
        Carica()
    End Sub

    Private Sub Input_TextChanged(sender As Object, e As EventArgs) Handles Input.TextChanged
        Carica()
        TP.SetToolTip(Input, Input.Text)
        RaiseEvent SIE_TextChanged()
    End Sub

    Private Sub Carica()

        OpenConn()
        ' Each space-separated word must occur somewhere in the field: "ab cd" gives WHERE f LIKE
        ' '%AB%' AND f LIKE '%CD%'. Doubled or trailing spaces yield empty words, whose LIKE '%%'
        ' keeps every non-null value.
        Dim STRW() As String = Split(Input.Text, " ")


        Dim SQL As String = "SELECT " & _Field
        SQL = SQL & " FROM " & _Tab
        SQL = SQL & " WHERE "
        For I = 0 To STRW.Length - 1
            SQL = SQL & _Field & " LIKE '%" & STRW(I).Trim.ToUpper.Replace("'", "''") & "%' "

            If I < STRW.Length - 1 Then
                SQL = SQL & " AND "
            End If

        Next
        SQL = SQL & " ORDER BY " & _Field

        ' When the result is Nothing, the clears below still run, so the list and RecordCopy end
        ' up empty.
        Dim myItems As DataTable = xdb.SIE_LeggiTab(SQL, "")
        CloseConn()

        Me.Data.Items.Clear()
        RecordCopy.Clear()

        If Not myItems Is Nothing Then
            For R = 0 To myItems.Rows.Count - 1
                RecordCopy.Add(myItems.Rows(R).Item(0))
                Dim TStr As String = myItems.Rows(R).Item(0)
                TStr = TStr.Replace(vbCr, " ")
                Me.Data.Items.Add(TStr)
            Next

        End If



    End Sub

    Private Sub Data_DoubleClick(sender As Object, e As EventArgs) Handles Data.DoubleClick

        If Data.SelectedIndex = -1 Then Exit Sub

        ' Collection indexes start at 1 while SelectedIndex starts at 0, so list row 0 maps to
        ' RecordCopy item 1.
        Dim I As Integer = Data.SelectedIndex + 1

        _SelectedItem = RecordCopy.Item(I)

        RaiseEvent SIE_ReturnItem(_SelectedItem)

    End Sub

    Private Sub Data_Click(sender As Object, e As EventArgs) Handles Data.Click

        If Data.SelectedIndex = -1 Then Exit Sub

        Dim I As Integer = Data.SelectedIndex + 1

        _SelectedItem = RecordCopy.Item(I)

        ' This assignment triggers TextChanged, which reloads the list filtered by the chosen
        ' value itself.
        Me.Input.Text = _SelectedItem

        If InStr(_SelectedItem, vbCrLf) > 0 Then
            MultiRowDescription(True)
        Else
            MultiRowDescription(False)
        End If

        Input.Focus()

    End Sub

    Private Sub MultiRowDescription(ByVal Multirow As Boolean)

        If Multirow Then
            ' Stretches Input to the control height minus 2 pixels and hides the list so it does
            ' not cover the text.
            Dim NuovaAltezza As Integer = Me.Height - 2
            Dim NuovaLarghezza As Integer = Me.Input.Width
            Me.Input.Size = New Size(NuovaLarghezza, NuovaAltezza)
            Data.Visible = False
        Else
            Me.Input.Size = New Size(Me.Input.Width, _Input_Height)
            Data.Visible = True
        End If

    End Sub

    Private Sub Input_LostFocus(sender As Object, e As EventArgs) Handles Input.LostFocus
        RaiseEvent SIE_Exit()
    End Sub
    Private Sub Input_GotFocus(sender As Object, e As EventArgs) Handles Input.GotFocus
        ' Reloading on focus refreshes the list with the current table content each time the user
        ' returns to the box.
        Carica()
    End Sub

    Public Sub OpenConn(Optional ByVal Transaction As Boolean = False)

        Dim errore As String = ""

        ' The connection type and string are reapplied to xdb on every open, so xdb must be
        ' assigned before any reload.
        xdb.SIE_myConnType = DB.SIE_myConnDBType.SQL
        xdb.SIE_ConnectionString = _strConn
        xdb.SIE_OpenConn(errore, Transaction)
        _mycon = xdb.SIE_Connection()

    End Sub

    Public Sub CloseConn()

        xdb.SIE_closeConnection()
        _mycon = Nothing

    End Sub

    Private Sub Input_MouseEnter(sender As Object, e As EventArgs) Handles Input.MouseEnter
        TP.SetToolTip(Input, Input.Text)
        RaiseEvent SIE_MouseEnter()
    End Sub

    Private Sub Input_KeyDown(sender As Object, e As KeyEventArgs) Handles Input.KeyDown

    End Sub

    Private Sub Input_KeyUp(sender As Object, e As KeyEventArgs) Handles Input.KeyUp

        ' Enter expands to multi-row at once; any other key collapses only when the text no longer
        ' holds a CRLF and Input is still taller than its designer height.
        If e.KeyCode = Keys.Enter Then
            MultiRowDescription(True)
        Else
            If InStr(Input.Text, vbCrLf) = 0 And Input.Height > _Input_Height Then
                MultiRowDescription(False)
            End If
        End If


    End Sub

    Private Sub Input_MouseLeave(sender As Object, e As EventArgs) Handles Input.MouseLeave
        RaiseEvent SIE_MouseLeave()
    End Sub

    Private Sub Data_MouseEnter(sender As Object, e As EventArgs) Handles Data.MouseEnter
        RaiseEvent SIE_MouseEnter()
    End Sub

    Private Sub Data_MouseLeave(sender As Object, e As EventArgs) Handles Data.MouseLeave
        RaiseEvent SIE_MouseLeave()
    End Sub
End Class
