Imports sszip.My

Public Class PastDataTests
    <Fact>
    Public Sub ChosenPeriodShowsItsDateAndCloseReturns()
        Using server As New Server()
            ' With the default period 2026b3 the list reads 2026b2, 2026b1, 2026a6, so index 1
            ' picks 2026b1, and Form2 shows the second line of its ss.txt.
            server.Write("2026b1/ss.txt", "2026b1" & vbCrLf & "2026年10月 1日更新" & vbCrLf)
            server.Write("2026b2/ss.txt", "2026b2" & vbCrLf & "2026年11月 2日更新" & vbCrLf)
            Ui.Start(Sub(form)
                         form.ComboBoxKAI.SelectedIndex = 1
                         ' Choosing a period hides Form1 behind Form2. The exit menu item and a
                         ' plain Close of Form2 must both bring Form1 back.
                         Assert.False(form.Visible)
                         Assert.True(MyProject.Forms.Form2.Visible)
                         Assert.Equal("2026年10月 1日更新", MyProject.Forms.Form2.LabelSS.Text)
                         MyProject.Forms.Form2.終了ToolStripMenuItem.PerformClick()
                         Assert.True(form.Visible)
                         Assert.False(MyProject.Forms.Form2.Visible)

                         form.ComboBoxKAI.SelectedIndex = 0
                         Assert.False(form.Visible)
                         MyProject.Forms.Form2.Close()
                         Assert.True(form.Visible)
                     End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub UnreachablePeriodGoesBackToForm1()
        Using server As New Server()
            Ui.Start(Sub(form)
                         ' Index 0 is 2026b2, and no ss.txt is written for it, so Form2 is not
                         ' opened, Form1 stays visible and an access message is recorded.
                         form.ComboBoxKAI.SelectedIndex = 0
                         Assert.True(form.Visible)
                     End Sub)
            Assert.Contains(Ui.Messages, Function(m) m.Contains("サーバーにアクセスできない"))
        End Using
    End Sub
End Class
