Imports sszip.My

Public Class StartTests
    <Fact>
    Public Sub UnreachableServerShowsMessageAndCloses()
        MySettings.Default("DataServerUrl") = "http://127.0.0.1:1/ss/"
        Dim closed As Boolean
        Ui.Run(Sub()
                   Dim form = MyProject.Forms.Form1
                   form.Show()
                   closed = form.IsDisposed
               End Sub)
        Assert.Contains("インターネットに接続されていません", Ui.Messages.Single())
        Assert.True(closed)
    End Sub
End Class
