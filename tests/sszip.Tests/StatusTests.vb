''' <summary>
''' Checks the status labels Form1 fills at start and the past-period list, by placing product
''' folders at the drive root and period files on the local server. The server's default period
''' 2026b3 has version files 2026b3_0 to _7 dated 2026/12/01 to 2026/12/08. Each label is compared
''' with what the matching local file holds. Button11 makes the form reread both sides without
''' restarting.
''' </summary>
Public Class StatusTests
    <Fact>
    Public Sub StartShowsEachProductsStatusAndRecheckRereadsIt()
        Using server As New Server()
            ' The adoboku file matches the server's 2026b3_0 date, 2026/12/01, so LabelNew0
            ' reports the data as current.
            Server.WriteFile(Server.Drive & "adoboku/2026b3_0.txt", "2026/12/01,p0" & vbCrLf)
            ' AKOUWAN holds an older date, 2026/11/01, against the server's 2026b3_3 (n=3 gives
            ' 2026/12/04), so LabelNew3 turns red and recommends installing.
            Server.WriteFile(Server.Drive & "AKOUWAN/ssver3.txt", "2026/11/01,p3" & vbCrLf)
            ' An empty AMINKAN folder leads to the not-installed text on LabelNew4, and an empty
            ' version file in ajikou leads to the cannot-check text on LabelNew6.
            Directory.CreateDirectory(Server.Drive & "AMINKAN")
            Server.WriteFile(Server.Drive & "ajikou/2026b3_6.txt", "")
            Ui.Start(Sub(form)
                         Assert.Equal("Ver. 1.05", form.Labelversion.Text)
                         Assert.EndsWith(Server.Drive, form.Label3.Text)
                         Assert.True(Directory.Exists(Server.Work))
                         Assert.Equal("2026年12月 1日更新", form.LabelSS.Text)
                         Assert.Equal("2026/12/04", form.LabelMESAGE3.Text)
                         Assert.Equal("データは最新です。", form.LabelNew0.Text)
                         Assert.Equal("データは最新ではありません。!! (ｲﾝｽﾄｰﾙ推奨)", form.LabelNew3.Text)
                         Assert.Equal(Drawing.Color.Red, form.LabelNew3.ForeColor)
                         Assert.Equal("チェックできないか又は未インストール", form.LabelNew4.Text)
                         Assert.Equal("チェックできません", form.LabelNew6.Text)

                         ' After this file is written, the 2026/12/05 date equals the server's
                         ' 2026b3_4, so the recheck flips LabelNew4 to current.
                         Server.WriteFile(Server.Drive & "AMINKAN/2026b3_4.txt", "2026/12/05,p4" & vbCrLf)
                         form.Button11.PerformClick()
                         Assert.Equal("データは最新です。", form.LabelNew4.Text)
                     End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub PastPeriodsListTheThreeBeforeInBothHalves()
        ' Period 2026a3 lists 2026a2, 2026a1 and then 2025b6, where the b half of the previous
        ' year takes the months after the a half.
        Using server As New Server("2026a3", "2026年 6月 1日更新")
            Ui.Start(Sub(form)
                         Assert.Equal({"2026年 5月 / 2026a2", "2026年 4月 / 2026a1", "2026年 3月 / 2025b6"}, form.ComboBoxKAI.Items.Cast(Of String))
                         For Each expected In {
                             ({"2026a1", "2026年 3月 / 2025b6", "2026年 2月 / 2025b5", "2026年 1月 / 2025b4"}),
                             ({"2026a6", "2026年 8月 / 2026a5", "2026年 7月 / 2026a4", "2026年 6月 / 2026a3"}),
                             ({"2026b6", "2027年  2月 / 2026b5", "2027年  1月 / 2026b4", "2026年 12月 / 2026b3"}),
                             ({"2026b2", "2026年 10月 / 2026b1", "2026年  9月 / 2026a6", "2026年  8月 / 2026a5"})}
                             ' Period rewrites the top ss.txt, so Button11 rebuilds the list from
                             ' this period. For 2026a1 it wraps back to 2025b6 to b4. For a b-half
                             ' period such as 2026b2, the months are padded to two places, giving
                             ' "2026年  9月" for 2026a6.
                             server.Period(expected(0), "更新")
                             form.Button11.PerformClick()
                             Assert.Equal(expected.Skip(1), form.ComboBoxKAI.Items.Cast(Of String))
                         Next
                     End Sub)
        End Using
    End Sub
End Class
