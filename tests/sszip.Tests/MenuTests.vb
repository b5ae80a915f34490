Imports sszip.My

Public Class MenuTests
    ''' <summary>
    ''' The built program's folder is where the shipped szdate.txt and sszip.pdf are read from.
    ''' </summary>
    Private Shared ReadOnly ProgramFolder As String = MyProject.Application.Info.DirectoryPath & "/"

    <Fact>
    Public Sub UpdateIsOfferedOnlyWhenTheServersStampDiffers()
        Using server As New Server()
            server.Installer("zpinst.zip", "zpinst.exe")
            Dim offer = "新しいアップデートプログラムがあります。ダウンロードしますか"
            ' This stamp differs from the shipped szdate.txt, so starting the program raises the
            ' update offer.
            server.Write("szdate.txt", "2099/01/01" & vbCrLf)
            For Each answer In {DialogResult.No, DialogResult.Yes}
                ' Two answers are queued per start: the first box shown gets No and the next gets
                ' the answer under test. Form1 closing and zpinst.exe appearing are expected only
                ' for Yes.
                Ui.Answers.Enqueue(DialogResult.No)
                Ui.Answers.Enqueue(answer)
                Assert.Equal(answer = DialogResult.Yes, Ui.Start())
                Assert.Contains(Ui.Messages, Function(m) m.EndsWith(offer))
                Assert.Equal(answer = DialogResult.Yes, File.Exists(Server.Work & "zpinst.exe"))
            Next
            Assert.True(Server.Ran(Server.Work & "zpinst.exe"))

            ' Copying the shipped stamp makes both stamps equal, so this start must raise no
            ' offer.
            server.Write("szdate.txt", File.ReadAllText(ProgramFolder & "szdate.txt"))
            Ui.Start()
            Assert.DoesNotContain(Ui.Messages, Function(m) m.EndsWith(offer))
        End Using
    End Sub

    <Fact>
    Public Sub HelpReachesTheShippedPdf()
        Using server As New Server()
            Ui.Start(Sub(form) form.HelpToolStripMenuItem.PerformClick())
            Assert.True(File.Exists(ProgramFolder & "sszip.pdf"))
            ' No box raised while opening help may carry ":53:" in its text.
            Assert.DoesNotContain(Ui.Messages, Function(m) m.Contains(":53:"))
        End Using
    End Sub
End Class
