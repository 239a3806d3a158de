''' <summary>
''' Disconnecting a fresh SellaTra.ConnessioneInternet must leave the RAS hang-up count unchanged.
''' </summary>
Public Class ConnessioneInternetTests

    <Fact>
    Sub DisconnectLeavesUpALineItDidNotOpen()
        Dim Prima As Integer = Dailup.RAS.RASDisplay.HangUps
        Call New SellaTra.ConnessioneInternet().Disconnect()
        Assert.Equal(Prima, Dailup.RAS.RASDisplay.HangUps)
    End Sub
End Class
