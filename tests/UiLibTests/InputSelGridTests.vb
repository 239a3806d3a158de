''' <summary>
''' Checks InputSelGrid's search against the DESCRIPTIONS table: typed words filter the list
''' whatever their order and case, a click copies the chosen item into the text, and a double click
''' raises SIE_ReturnItem with it. Invoca reaches Control's protected OnClick and OnDoubleClick
''' through reflection, so the clicks are raised without a mouse.
''' </summary>
Public Class InputSelGridTests

    Private Shared Sub Invoca(Ctl As Control, Metodo As String)
        GetType(Control).GetMethod(Metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Ctl, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub TwoWordsFilterClickAndDoubleClick()
        Dim Cs As String = TestDatabase.Create()
        Dim Db As New SieDb.DB With {.SIE_ConnectionString = Cs}
        Db.SIE_OpenConn()
        For Each D In {"Red car", "Blue car", "Red bike"}
            Db.SIE_EseguiQuery("INSERT INTO DESCRIPTIONS (Description_, Currency_, Amount, IDKEY) VALUES ('" & D & "', 'EUR', 1, 0)")
        Next
        Db.SIE_closeConnection()

        Using Frm As New Form, Grid As New SIE_InputSelGrid.InputSelGrid
            Grid.SIE_XDB = New SieDb.DB
            Grid.SIE_ConnectionString = Cs
            Grid.SIE_Field = "DESCRIPTION_"
            Grid.SIE_Tab = "DESCRIPTIONS"
            Frm.Controls.Add(Grid)
            Frm.Show()
            Grid.SIE_InsertedText = "car red"
            Dim Lista As ListBox = Grid.Controls.OfType(Of ListBox).Single()
            Assert.Equal({"Red car"}, Lista.Items.Cast(Of String))

            Grid.SIE_InsertedText = "red"
            ' With "red" both red rows match, and index 1 is "Red car" as the assertion shows, so
            ' "Red bike" is listed first.
            Lista.SelectedIndex = 1
            Invoca(Lista, "OnClick")
            Assert.Equal("Red car", Grid.SIE_InsertedText)

            Dim Scelto As String = Nothing
            AddHandler Grid.SIE_ReturnItem, Sub(S) Scelto = S
            Lista.SelectedIndex = 0
            Invoca(Lista, "OnDoubleClick")
            Assert.Equal("Red car", Scelto)
        End Using
    End Sub

End Class
