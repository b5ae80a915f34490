Imports sszip.My

Public Class StartTests
    <Fact>
    Public Sub UnreachableServerShowsMessageAndCloses()
        ' Port 1 on loopback has no listener and no Server is made, so startup fails at once.
        ' Start returns True because Form1 closes after the single message.
        MySettings.Default("DataServerUrl") = "http://127.0.0.1:1/ss/"
        Assert.True(Ui.Start())
        Assert.Contains("インターネットに接続されていません", Ui.Messages.Single())
        ' There is no Server to dispose here, so the adata folder the program created is removed
        ' directly.
        Directory.Delete(Server.Drive & "adata", True)
    End Sub

    <Fact>
    Public Sub AcceptedUnzip32InstallStartsItAndClosesWithoutUpdateCheck()
        Using server As New Server()
            server.Write("szdate.txt", "2099/01/01" & vbCrLf)
            ' The stamp is newer and unzip32.exe is on the server. After one Yes, unzip32.exe must
            ' run from the work folder with only one box shown, so no update offer appears.
            server.Unzip32Setup()
            Ui.Answers.Enqueue(DialogResult.Yes)
            Assert.True(Ui.Start())
            Assert.True(Server.Ran(Server.Work & "unzip32.exe"))
            Assert.Single(Ui.Messages)
        End Using
    End Sub
End Class
