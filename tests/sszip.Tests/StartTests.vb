Imports sszip.My

Public Class StartTests
    <Fact>
    Public Sub UnreachableServerShowsMessageAndCloses()
        MySettings.Default("DataServerUrl") = "http://127.0.0.1:1/ss/"
        Assert.True(Ui.Start())
        Assert.Contains("インターネットに接続されていません", Ui.Messages.Single())
        Directory.Delete(Server.Drive & "adata", True)
    End Sub
End Class
