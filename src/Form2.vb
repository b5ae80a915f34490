''' <summary>
''' Six buttons each pass a fixed index from 0 to 5 to one shared routine. That routine downloads
''' the zip named by Fname at that index from the configured server into SaveFolder, extracts it
''' there with the unzip32 DLL, and starts the executable of the same name. It relies on the Module1
''' globals being filled before a button is pressed. The exit menu item hides this form and shows
''' Form1, and closing the form also shows Form1.
''' </summary>
Public Class Form2
    Private Sub Button0_Click(sender As Object, e As EventArgs) Handles Button0.Click
        Call jikouEXE(0)
    End Sub
    '選択したデータをダウンロードして実行
    Private Sub jikouEXE(index As Integer)
        ' The label and the wait cursor stay set during the blocking download, extraction and
        ' launch, and every path resets them at ibusygoto.
        Labelshori.Visible = True
        Dim filena As String, ibusy As Integer
        Dim selectf As String  '選択ファイル名
        Dim fzipend As String, flag As Long
        Dim LocalFolderexe As String
        ibusy = 0
        Cursor.Current = Cursors.WaitCursor()
        selectf = Fname(index)
        fzipend = SaveFolder & "\" & selectf & ".zip"
        ' For example, if Fname(0) is "abc", the file fetched is the server URL plus
        ' KAKOnendo(kakoFG) plus "/abc.zip".
        filena = My.Settings.DownloadServerUrl & KAKOnendo(kakoFG) & "/" & selectf & ".zip"
        Dim wc As New System.Net.WebClient()
        Try
            wc.DownloadFile(filena, fzipend)
        Catch ex As Exception
            MsgBox("インターネットに接続されていません。または、サーバーにアクセスできない状態です。")
            ' The Finally block disposes the WebClient before the jump, and the jump skips
            ' extraction and launch.
            GoTo ibusygoto
        Finally
            wc.Dispose()
        End Try
        LocalFolderexe = SaveFolder & "\" & selectf & ".exe"

        ' Builds an unzip command line with -o, the quoted archive path and the quoted target
        ' folder; any nonzero result counts as failure.
        flag = zip.UnZip(0, "-o """ & fzipend & """ """ & SaveFolder & "\""", "", 0)
        If flag <> 0 Then
            MsgBox("エラーが発生しました。")
            GoTo ibusygoto
        End If


        Try
            ' Using only releases the Process object, so the launched program keeps running and
            ' this method does not wait for it.
            Using p As System.Diagnostics.Process = System.Diagnostics.Process.Start(LocalFolderexe)
            End Using
        Catch ex As Exception
            ' Error number 5 is passed over without a message, and any other error shows its
            ' number and text.
            If Err.Number = 5 Then
            Else
                MsgBox(Err.Number & ":" & ErrorToString(Err.Number), , "エラーが発生しました。")
            End If
        End Try

ibusygoto:
        Cursor.Current = Cursors.Default()
        Labelshori.Visible = False
    End Sub

    Private Sub 終了ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 終了ToolStripMenuItem.Click
        ' The form is hidden, not closed, so the same instance is shown again later.
        Me.Hide()
        Form1.Show()
    End Sub

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Labelshori.Visible = False
    End Sub

    Private Sub Form2_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Form1.Show()
    End Sub


    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Call jikouEXE(5)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Call jikouEXE(1)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Call jikouEXE(2)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Call jikouEXE(3)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Call jikouEXE(4)
    End Sub
End Class
