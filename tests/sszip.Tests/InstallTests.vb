Imports sszip.My

Public Class InstallTests
    <Fact>
    Public Sub AllUnpacksAndStartsItsInstaller()
        Using server As New Server()
            ' Installer puts all.zip under ss/2026b3/ with one executable entry, all.exe, which
            ' writes all.exe.ran beside itself when run; Server.Ran polls for that file up to 100
            ' times, 100 ms apart.
            server.Installer("2026b3/all.zip", "all.exe")
            Ui.Start(Sub(form) form.Button7.PerformClick())
            ' The mark is looked for in Server.Work, so this passes only if the program unpacked
            ' into the drive's adata/work/ folder and then launched the file.
            Assert.True(Server.Ran(Server.Work & "all.exe"))
        End Using
    End Sub

    <Fact>
    Public Sub BrokenZipGivesErrorAndStartsNothing()
        Using server As New Server()
            ' The zip path holds plain text, so unpacking fails, and nothing may appear in the
            ' work folder.
            server.Write("2026b3/all.zip", "not a zip")
            Ui.Start(Sub(form) form.Button7.PerformClick())
            ' Each entry in Messages is the box title, a colon and the box text, so this must
            ' match a whole entry exactly.
            Assert.Contains("sszip:エラーが発生しました。", Ui.Messages)
            Assert.False(File.Exists(Server.Work & "all.exe"))
        End Using
    End Sub

    <Fact>
    Public Sub MissingZipGivesMessageAndClearsBusyLabelOnBothForms()
        Using server As New Server()
            ' Only ss.txt exists for 2026a6 and there is no zip, so both download paths find
            ' nothing on the server.
            server.Write("2026a6/ss.txt", "2026a6" & vbCrLf & "2026年 9月 1日更新" & vbCrLf)
            Ui.Start(Sub(form)
                         form.Button7.PerformClick()
                         Assert.False(form.Labelshori.Visible)
                         ' With the default period 2026b3 the list reads 2026b2, 2026b1, 2026a6,
                         ' so index 2 opens Form2 on 2026a6.
                         form.ComboBoxKAI.SelectedIndex = 2
                         MyProject.Forms.Form2.Button3.PerformClick()
                         Assert.False(MyProject.Forms.Form2.Labelshori.Visible)
                     End Sub)
            Assert.Equal(2, Ui.Messages.Where(Function(m) m.Contains("サーバーにアクセスできない")).Count())
        End Using
    End Sub

    <Fact>
    Public Sub SaveFolderWithASpaceStillUnpacks()
        Using server As New Server()
            server.Installer("2026b3/all.zip", "all.exe")
            Dim folder = Server.Drive & "adata/work space"
            Directory.CreateDirectory(folder)
            Ui.Start(Sub(form)
                         ' This is set inside the action, on the forms' thread, before the click,
                         ' so the unpack target is a path containing a space.
                         Module1.SaveFolder = folder
                         form.Button7.PerformClick()
                     End Sub)
            Assert.True(Server.Ran(folder & "/all.exe"))
        End Using
    End Sub

    <Fact>
    Public Sub ProductWithoutRegistrationDownloadsNothing()
        Using server As New Server()
            server.Installer("2026b3/ss32.zip", "ss32.exe")
            ' The product folder exists but holds nothing more; the test expects the registration
            ' message and no ss32.zip in the work folder.
            Directory.CreateDirectory(Server.Drive & "adoboku")
            Ui.Start(Sub(form) form.Button0.PerformClick())
            Assert.Contains("sszip:ユーザー登録が確認できません。", Ui.Messages)
            Assert.False(File.Exists(Server.Work & "ss32.zip"))
        End Using
    End Sub

    <Fact>
    Public Sub PastPeriodButtonUnpacksAndStartsItsInstaller()
        Using server As New Server()
            server.Write("2026a6/ss.txt", "2026a6" & vbCrLf & "2026年 9月 1日更新" & vbCrLf)
            server.Installer("2026a6/sko32.zip", "sko32.exe")
            Ui.Start(Sub(form)
                         form.ComboBoxKAI.SelectedIndex = 2
                         MyProject.Forms.Form2.Button3.PerformClick()
                     End Sub)
            Assert.True(Server.Ran(Server.Work & "sko32.exe"))
        End Using
    End Sub

    <Fact>
    Public Sub MenuToolUnpacksAndStartsItsInstaller()
        Using server As New Server()
            server.Installer("instmenu.zip", "instmenu.exe")
            Ui.Start(Sub(form) form.Button9.PerformClick())
            Assert.True(Server.Ran(Server.Work & "instmenu.exe"))
        End Using
    End Sub
End Class
