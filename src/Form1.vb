Imports System.Net

Public Class Form1
    ''' <summary>
    ''' Holds the installed copy of each of the eight status files, indexed like ssver. The path
    ''' comes from the release code and drive, so each entry is something like Idrive &amp;
    ''' "adoboku\" &amp; ssver(0). sscheck may replace an entry with the fixed-name path from
    ''' NowInifileName2 when the file is missing.
    ''' </summary>
    Dim NowInifileName(99) As String
    ''' <summary>
    ''' Fallback local status paths for indexes 0 to 7. These have fixed file names that do not
    ''' depend on the release code. sscheck uses one only when the matching NowInifileName file does
    ''' not exist.
    ''' </summary>
    Dim NowInifileName2(99) As String
    ''' <summary>
    ''' Folder the application runs from. It is forced to C:\ADOBOKU when the program is started
    ''' from a network share. UpdateCheck and the help menu read files from here.
    ''' </summary>
    Dim Ipath As String
    ''' <summary>
    ''' Current release code read as the first value of ss.txt. It is used as the server subfolder
    ''' for per-release downloads in ShokiCheck and jikouEXE.
    ''' </summary>
    Dim Ynendo As String
    Dim Ykubun(99) As String
    ''' <summary>
    ''' Names of the eight server status files, built as release code &amp; "_N.txt" for N from 0 to
    ''' 7. Example: "2020a3_4.txt" for index 4.
    ''' </summary>
    Dim ssver(99) As String
    ''' <summary>
    ''' Third value from ss.txt. When Val of it is above zero, buttons 0 to 6 must pass the
    ''' user-registration check in SSNOGET before downloading. An empty or non-numeric value gives 0
    ''' and skips the check.
    ''' </summary>
    Dim nendoFG As String
    ''' <summary>
    ''' Name of the version-stamp file compared by UpdateCheck. It exists both on the server and in
    ''' the application folder.
    ''' </summary>
    Dim UpdateCheckFile As String
    Private Declare Function URLDownloadToFile Lib _
    "urlmon" Alias "URLDownloadToFileA" _
    (pCaller As Long, _
    ByVal szURL As String, _
    ByVal szFileName As String, _
    dwReserved As Long, ByVal lpfnCB As Long) As Long


    ''' <summary>
    ''' Startup order matters. The drive and work folder must be set before ShokiCheck downloads
    ''' into it. ShokiCheck must fill the label and path tables before the form is shown. Only then
    ''' does the update check run.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        StartPosition = FormStartPosition.CenterScreen
        ' The manual Top/Left of 0 is set after StartPosition and pins the form to the top-left
        ' corner.
        Top = 0
        Left = 0

        ' The form stays hidden while ShokiCheck runs, so a failed first download can close it
        ' without it ever appearing.
        Me.Hide()
        Labelshori.Visible = False

        Dim version As String
        version = "1.05"
        Labelversion.Text = "Ver. " & version

        UpdateCheckFile = "szdate.txt"

        LabelNew0.Text = ""
        LabelNew1.Text = ""
        LabelNew2.Text = ""
        LabelNew3.Text = ""
        LabelNew4.Text = ""
        LabelNew5.Text = ""
        LabelNew6.Text = ""
        LabelNew7.Text = ""

        Ipath = My.Application.Info.DirectoryPath

        ' A UNC path starting with "\\" has no drive letter. The fixed local path makes the
        ' three-character drive extraction below still yield "C:\".
        If Ipath.Substring(0, 2) = "\\" Then
            Ipath = "C:\ADOBOKU"
        End If
        ' Takes the drive root from the path. Example: "D:\apps\menu" gives "D:\", so SaveFolder
        ' becomes "D:\adata\work". Exists2 creates that folder when it is missing.
        Module1.Idrive = Ipath.Substring(0, 3)
        Label3.Text = "インストール先ドライブ : " & Module1.Idrive
        Module1.SaveFolder = Module1.Idrive & "adata\work"
        Exists2(Module1.SaveFolder)

        ShokiCheck()
        ' ShokiCheck calls Close when the first download fails, so the form may already be
        ' disposed here and must not be shown.
        If Me.IsDisposed Then Exit Sub
        Me.Show()

        'zipインストールの確認
        zipCHECK()
        ' zipCHECK can reach jikouEXE(98), which closes the form after launching the installer.
        ' The update check is skipped in that case.
        If Me.IsDisposed Then Exit Sub

        ' Runs last and silently does nothing on any error, so a missing stamp file or a lost
        ' connection never blocks the menu.
        UpdateCheck()
    End Sub

    ''' <summary>
    ''' Refreshes everything derived from the server. It downloads ss.txt into the work folder and
    ''' reads the release code, the banner text and the registration flag. It rebuilds the file
    ''' tables and the past-release list, then re-downloads and compares all eight status files.
    ''' Button11 and a successful jikouEXE install call it again to update the labels.
    ''' </summary>
    Private Sub ShokiCheck()
        Dim URL As String
        Dim s As Int16 '手続きで使用

        Dim SaveFileName As String
        Dim saveFile As String = "ss.txt"

        Dim myWc As System.Net.WebClient
        SaveFileName = Module1.SaveFolder & "\" & saveFile

        ' The server base URL comes from application settings, and the file name is appended
        ' directly, so the setting must end with a path separator.
        URL = My.Settings.DataServerUrl & saveFile
        myWc = New System.Net.WebClient()

        ' Any failure of this first download closes the form. Nothing below runs without a fresh
        ' ss.txt.
        Try
            myWc.DownloadFile(URL, SaveFileName)
            myWc.Dispose()
        Catch ex As Exception
            MsgBox("インターネットに接続されていません。または、サーバーにアクセスできない状態です。")
            Me.Close()
            Exit Sub
        End Try


        Dim y1 As String
        Dim y2 As String

        Dim i As Int16

        y1 = ""
        y2 = ""
        nendoFG = ""

        ' Input reads comma- or line-separated values in order. ss.txt must supply at least three
        ' values: release code, banner text and registration flag.
        s = FreeFile()
        FileOpen(s, SaveFileName, OpenMode.Input)
        Input(s, y1)
        Input(s, y2)
        Input(s, nendoFG)
        FileClose(s) : s = 0

        ' HensuSet must run before the loop below, because the loop reads ssver and sscheck reads
        ' both local path tables. KAKOset also rebuilds the past-release combo from the same code.
        HensuSet(y1)
        KAKOset(y1)

        LabelSS.Text = Trim(y2)
        Ynendo = y1

        'それぞれのsszip再チェック
        For i = 0 To 7
            ' Each of the eight files is handled on its own. A download or read error shows a
            ' message and the loop continues with the next index, leaving that status label
            ' unchanged.
            Try
                SaveFileName = Module1.SaveFolder & "\" & ssver(i)
                URL = My.Settings.DataServerUrl & Ynendo & "/" & ssver(i)
                myWc.DownloadFile(URL, SaveFileName)
                sscheck(SaveFileName, i)
            Catch ex As Exception
                MsgBox(Err.Number & ":" & ErrorToString(Err.Number), , "エラーが発生しました。")
            End Try

        Next

    End Sub
    ''' <summary>
    ''' Fills the shared tables that tie each button index to a download. Module1.Fname(i) is the
    ''' archive name used by jikouEXE. ssver(i) is the server status file. NowInifileName and
    ''' NowInifileName2 are the local status files checked by sscheck. Slots 96 to 99 are fixed
    ''' installers that are not tied to a release.
    ''' </summary>
    Private Sub HensuSet(ByVal y1 As String)

        Module1.Fname(0) = "ss32"
        ssver(0) = y1 & "_0.txt"
        Module1.Fname(1) = "sno32"
        ssver(1) = y1 & "_1.txt"
        Module1.Fname(2) = "sno322"
        ssver(2) = y1 & "_2.txt"
        Module1.Fname(3) = "sko32"
        ssver(3) = y1 & "_3.txt"
        Module1.Fname(4) = "min32"
        ssver(4) = y1 & "_4.txt"
        Module1.Fname(5) = "ss32n"
        ssver(5) = y1 & "_5.txt"
        Module1.Fname(6) = "ji32"
        ssver(6) = y1 & "_6.txt"
        Module1.Fname(7) = "all"
        ssver(7) = y1 & "_7.txt"

        Module1.Fname(96) = "instmenu"
        Module1.Fname(97) = "tvsetup"
        Module1.Fname(98) = "unzip32"
        Module1.Fname(99) = "zpinst"

        ' Indexes 0 and 5 both look in the adoboku folder, and indexes 1 and 2 share ANOURIN. They
        ' are told apart only by the _N suffix in the file name.
        NowInifileName(0) = Module1.Idrive & "adoboku\" & ssver(0)
        NowInifileName(1) = Module1.Idrive & "ANOURIN\" & ssver(1)
        NowInifileName(2) = Module1.Idrive & "ANOURIN\" & ssver(2)
        NowInifileName(3) = Module1.Idrive & "AKOUWAN\" & ssver(3)
        NowInifileName(4) = Module1.Idrive & "AMINKAN\" & ssver(4)
        NowInifileName(5) = Module1.Idrive & "adoboku\" & ssver(5)
        NowInifileName(6) = Module1.Idrive & "ajikou\" & ssver(6)
        NowInifileName(7) = Module1.Idrive & "adata\" & ssver(7)

        NowInifileName2(0) = Module1.Idrive & "adoboku\ssver0.txt"
        NowInifileName2(1) = Module1.Idrive & "ANOURIN\ssver1.txt"
        NowInifileName2(2) = Module1.Idrive & "ANOURIN\ssver2.txt"
        NowInifileName2(3) = Module1.Idrive & "AKOUWAN\ssver3.txt"
        NowInifileName2(4) = Module1.Idrive & "AMINKAN\ssver4.txt"
        NowInifileName2(5) = Module1.Idrive & "adoboku\ssver5.txt"
        NowInifileName2(6) = Module1.Idrive & "ajikou\ssver6.txt"
        NowInifileName2(7) = Module1.Idrive & "adata\ssver7.txt"

    End Sub

    ''' <summary>
    ''' Builds the three releases before code y1 for the combo box. The code is four year digits,
    ''' then "a" or "b", then a number from index 5: two digits when the length is 7, one otherwise.
    ''' Release aN maps to month N+3 of that year. Release bN maps to month N+9, so b4 to b6 roll
    ''' into January to March of the next year. The month labels are pre-spaced to line up in the
    ''' list.
    ''' </summary>
    Private Sub KAKOset(ByVal y1 As String)
        Dim i As Integer
        Dim y2 As Integer
        Dim y3 As Integer
        Dim ky1 As String

        Dim kipath As String
        Dim kinendo As String
        ' Codes shorter than six characters make these Substring calls throw. The exception is not
        ' caught here, so ShokiCheck's caller sees it.
        kipath = y1.Substring(0, 4)
        If Len(y1) = 7 Then
            kinendo = y1.Substring(5, 2)
        Else
            kinendo = y1.Substring(5, 1)
        End If
        ComboBoxKAI.Items.Clear()

        ky1 = y1.Substring(4, 1)

        y2 = Val(kipath)
        y3 = Val(kinendo)

        ' Worked example: "2020a3" gives year 2020 and number 3. The combo then lists 2020年
        ' 5月/2020a2, 2020年 4月/2020a1 and 2020年 3月/2019b6, stepping back across the a/b boundary
        ' into the previous year's b6.
        If ky1 = "a" Or ky1 = "A" Then
            Select Case y3
                Case 6
                    Module1.KAKOhizuke(0) = Trim(Str(y2)) & "年 8月"
                    Module1.KAKOnendo(0) = Trim(Str(y2)) & "a5"
                    Module1.KAKOhizuke(1) = Trim(Str(y2)) & "年 7月"
                    Module1.KAKOnendo(1) = Trim(Str(y2)) & "a4"
                    Module1.KAKOhizuke(2) = Trim(Str(y2)) & "年 6月"
                    Module1.KAKOnendo(2) = Trim(Str(y2)) & "a3"
                Case 5
                    Module1.KAKOhizuke(0) = Trim(Str(y2)) & "年 7月"
                    Module1.KAKOnendo(0) = Trim(Str(y2)) & "a4"
                    Module1.KAKOhizuke(1) = Trim(Str(y2)) & "年 6月"
                    Module1.KAKOnendo(1) = Trim(Str(y2)) & "a3"
                    Module1.KAKOhizuke(2) = Trim(Str(y2)) & "年 5月"
                    Module1.KAKOnendo(2) = Trim(Str(y2)) & "a2"
                Case 4
                    Module1.KAKOhizuke(0) = Trim(Str(y2)) & "年 6月"
                    Module1.KAKOnendo(0) = Trim(Str(y2)) & "a3"
                    Module1.KAKOhizuke(1) = Trim(Str(y2)) & "年 5月"
                    Module1.KAKOnendo(1) = Trim(Str(y2)) & "a2"
                    Module1.KAKOhizuke(2) = Trim(Str(y2)) & "年 4月"
                    Module1.KAKOnendo(2) = Trim(Str(y2)) & "a1"
                Case 3
                    Module1.KAKOhizuke(0) = Trim(Str(y2)) & "年 5月"
                    Module1.KAKOnendo(0) = Trim(Str(y2)) & "a2"
                    Module1.KAKOhizuke(1) = Trim(Str(y2)) & "年 4月"
                    Module1.KAKOnendo(1) = Trim(Str(y2)) & "a1"
                    Module1.KAKOhizuke(2) = Trim(Str(y2)) & "年 3月"
                    Module1.KAKOnendo(2) = Trim(Str(y2 - 1)) & "b6"

                Case 2
                    Module1.KAKOhizuke(0) = Trim(Str(y2)) & "年 4月"
                    Module1.KAKOnendo(0) = Trim(Str(y2)) & "a1"

                    Module1.KAKOhizuke(1) = Trim(Str(y2)) & "年 3月"
                    Module1.KAKOnendo(1) = Trim(Str(y2 - 1)) & "b6"

                    Module1.KAKOhizuke(2) = Trim(Str(y2)) & "年 2月"
                    Module1.KAKOnendo(2) = Trim(Str(y2 - 1)) & "b5"
                Case 1
                    Module1.KAKOhizuke(0) = Trim(Str(y2)) & "年 3月"
                    Module1.KAKOnendo(0) = Trim(Str(y2 - 1)) & "b6"

                    Module1.KAKOhizuke(1) = Trim(Str(y2)) & "年 2月"
                    Module1.KAKOnendo(1) = Trim(Str(y2 - 1)) & "b5"

                    Module1.KAKOhizuke(2) = Trim(Str(y2)) & "年 1月"
                    Module1.KAKOnendo(2) = Trim(Str(y2 - 1)) & "b4"
            End Select

        End If

        ' Worked example: "2020b5" lists 2021年 1月/2020b4, 2020年 12月/2020b3 and 2020年 11月/2020b2.
        ' The year in the label advances while the code year stays 2020.
        If ky1 = "b" Or ky1 = "B" Then
            Select Case y3
                Case 6
                    Module1.KAKOhizuke(0) = Trim(Str(y2 + 1)) & "年  2月"
                    Module1.KAKOnendo(0) = Trim(Str(y2)) & "b5"

                    Module1.KAKOhizuke(1) = Trim(Str(y2 + 1)) & "年  1月"
                    Module1.KAKOnendo(1) = Trim(Str(y2)) & "b4"

                    Module1.KAKOhizuke(2) = Trim(Str(y2)) & "年 12月"
                    Module1.KAKOnendo(2) = Trim(Str(y2)) & "b3"

                Case 5
                    Module1.KAKOhizuke(0) = Trim(Str(y2 + 1)) & "年  1月"
                    Module1.KAKOnendo(0) = Trim(Str(y2)) & "b4"

                    Module1.KAKOhizuke(1) = Trim(Str(y2)) & "年 12月"
                    Module1.KAKOnendo(1) = Trim(Str(y2)) & "b3"

                    Module1.KAKOhizuke(2) = Trim(Str(y2)) & "年 11月"
                    Module1.KAKOnendo(2) = Trim(Str(y2)) & "b2"

                Case 4
                    Module1.KAKOhizuke(0) = Trim(Str(y2)) & "年 12月"
                    Module1.KAKOnendo(0) = Trim(Str(y2)) & "b3"

                    Module1.KAKOhizuke(1) = Trim(Str(y2)) & "年 11月"
                    Module1.KAKOnendo(1) = Trim(Str(y2)) & "b2"

                    Module1.KAKOhizuke(2) = Trim(Str(y2)) & "年 10月"
                    Module1.KAKOnendo(2) = Trim(Str(y2)) & "b1"

                Case 3
                    Module1.KAKOhizuke(0) = Trim(Str(y2)) & "年 11月"
                    Module1.KAKOnendo(0) = Trim(Str(y2)) & "b2"

                    Module1.KAKOhizuke(1) = Trim(Str(y2)) & "年 10月"
                    Module1.KAKOnendo(1) = Trim(Str(y2)) & "b1"

                    Module1.KAKOhizuke(2) = Trim(Str(y2)) & "年  9月"
                    Module1.KAKOnendo(2) = Trim(Str(y2)) & "a6"

                Case 2
                    Module1.KAKOhizuke(0) = Trim(Str(y2)) & "年 10月"
                    Module1.KAKOnendo(0) = Trim(Str(y2)) & "b1"

                    Module1.KAKOhizuke(1) = Trim(Str(y2)) & "年  9月"
                    Module1.KAKOnendo(1) = Trim(Str(y2)) & "a6"

                    Module1.KAKOhizuke(2) = Trim(Str(y2)) & "年  8月"
                    Module1.KAKOnendo(2) = Trim(Str(y2)) & "a5"

                Case 1
                    Module1.KAKOhizuke(0) = Trim(Str(y2)) & "年  9月"
                    Module1.KAKOnendo(0) = Trim(Str(y2)) & "a6"

                    Module1.KAKOhizuke(1) = Trim(Str(y2)) & "年  8月"
                    Module1.KAKOnendo(1) = Trim(Str(y2)) & "a5"

                    Module1.KAKOhizuke(2) = Trim(Str(y2)) & "年  7月"
                    Module1.KAKOnendo(2) = Trim(Str(y2)) & "a4"
            End Select

        End If

        ' When the letter is neither a/A nor b/B, or the number is outside 1 to 6, the KAKO arrays
        ' keep whatever they held before, and those stale entries are listed.
        For i = 0 To 2
            ComboBoxKAI.Items.Add(Module1.KAKOhizuke(i) & " / " & Module1.KAKOnendo(i))
        Next
    End Sub

    ''' <summary>
    ''' Buttons 0 to 6 share one pattern. With a positive nendoFG, a per-product registration file
    ''' such as Idrive &amp; "adoboku\2020-1-u.ini" must be readable before jikouEXE runs; otherwise
    ''' the download starts at once. The folder and the digit before "-u" differ per button.
    ''' </summary>
    Private Sub Button0_Click(sender As Object, e As EventArgs) Handles Button0.Click
        Dim er As Integer
        Dim KeyFileName As String
        If Val(nendoFG) > 0 Then
            KeyFileName = Idrive & "adoboku\" & nendoFG & "-1-u.ini"
            SSNOGET(0, KeyFileName, er)
        Else
            jikouEXE(0)
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim er As Integer
        Dim KeyFileName As String
        If Val(nendoFG) > 0 Then
            KeyFileName = Idrive & "anourin\" & nendoFG & "-3-u.ini"
            SSNOGET(1, KeyFileName, er)
        Else
            jikouEXE(1)
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim er As Integer
        Dim KeyFileName As String
        If Val(nendoFG) > 0 Then
            KeyFileName = Idrive & "adoboku\" & nendoFG & "-1-u.ini"
            SSNOGET(2, KeyFileName, er)
        Else
            jikouEXE(2)
        End If
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim er As Integer
        Dim KeyFileName As String
        If Val(nendoFG) > 0 Then
            KeyFileName = Idrive & "akouwan\" & nendoFG & "-2-u.ini"
            SSNOGET(3, KeyFileName, er)
        Else
            jikouEXE(3)
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim er As Integer
        Dim KeyFileName As String
        If Val(nendoFG) > 0 Then
            KeyFileName = Idrive & "aminkan\" & nendoFG & "-0-u.ini"
            SSNOGET(4, KeyFileName, er)
        Else
            jikouEXE(4)
        End If
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim er As Integer
        Dim KeyFileName As String
        If Val(nendoFG) > 0 Then
            KeyFileName = Idrive & "anourin\" & nendoFG & "-3-u.ini"
            SSNOGET(5, KeyFileName, er)
        Else
            jikouEXE(5)
        End If
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim er As Integer
        Dim KeyFileName As String
        If Val(nendoFG) > 0 Then
            KeyFileName = Idrive & "ajikou\" & nendoFG & "-8-u.ini"
            SSNOGET(6, KeyFileName, er)
        Else
            jikouEXE(6)
        End If
    End Sub

    ''' <summary>
    ''' Button7 has no registration check and always downloads directly.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        jikouEXE(7)
    End Sub
    ''' <summary>
    ''' Downloads and runs one package selected by index. Index 98 is a bare .exe from the server
    ''' root. Indexes 91 to 97 and 99 are root-level zips. All others are zips from the current
    ''' release subfolder. A zip is extracted into the work folder, and the executable of the same
    ''' name is started.
    ''' </summary>
    Private Sub jikouEXE(ByVal index As Integer)

        Labelshori.Visible = True
        Dim FileURL As String
        Cursor.Current = Cursors.WaitCursor

        Dim FName As String
        Dim myWc As WebClient
        Dim SaveFileName As String
        FName = Module1.Fname(index)

        ' The default .zip target is replaced for index 98 below, because that file is downloaded
        ' as an executable.
        SaveFileName = Module1.SaveFolder & "\" & FName & ".zip"

        Select Case index
            Case 98
                FileURL = My.Settings.DataServerUrl & FName & ".exe"
                SaveFileName = Module1.SaveFolder & "\" & FName & ".exe"
            Case 91, 92, 93, 94, 95, 96, 97, 99
                FileURL = My.Settings.DataServerUrl & FName & ".zip" 'instmenu.zip
            Case Else
                FileURL = My.Settings.DataServerUrl & Ynendo & "/" & FName & ".zip"
        End Select

        ' A download failure restores the cursor and hides the busy label before leaving. The
        ' Finally block disposes the client on both paths.
        myWc = New System.Net.WebClient()
        Try
            myWc.DownloadFile(FileURL, SaveFileName)
        Catch ex As Exception
            MsgBox("インターネットに接続されていません。または、サーバーにアクセスできない状態です。")
            Cursor.Current = Cursors.Default
            Labelshori.Visible = False
            Exit Sub
        Finally
            myWc.Dispose()
        End Try

        Dim rCode As Long
        Dim EXEFileName As String

        If index <> 98 Then

            ' The extracted archive must contain an executable named exactly like the archive,
            ' e.g. "sno32.zip" must hold "sno32.exe". The UnZip call is passed the archive and the
            ' work folder as destination, and any nonzero return code is treated as a failure.
            EXEFileName = Module1.SaveFolder & "\" & FName & ".exe"

            'ファイル解凍処理_全部
            rCode = zip.UnZip(0, "-o """ & SaveFileName & """ """ & Module1.SaveFolder & "\""", "", 0)

            If rCode <> 0 Then
                MsgBox("エラーが発生しました。")
            Else
                Try
                    ' The Using block only releases the process handle and does not wait for the
                    ' program to finish. The installer keeps running after this method returns.
                    Using p As Process = System.Diagnostics.Process.Start(EXEFileName)
                    End Using
                    ' Only index 99 can reach this branch with index >= 98, since 98 goes to the
                    ' Else part. The updater closes this form, while data installs re-run
                    ' ShokiCheck to refresh the freshness labels.
                    If index >= 98 Then
                        Me.Close()
                    Else
                        ShokiCheck()
                    End If

                Catch ex As Exception
                    '「5：アクセスが拒否されました」のエラーは回避する
                    If Err.Number = 5 Then
                    Else
                        MsgBox(Err.Number & ":" & ErrorToString(Err.Number), , "エラーが発生しました。")
                    End If
                End Try
            End If
        Else
            ' Index 98 skips extraction, because the downloaded file is itself the executable. The
            ' form closes once it starts. Error 5 is ignored here as elsewhere.
            Try
                EXEFileName = SaveFileName
                Using p As Process = System.Diagnostics.Process.Start(EXEFileName)
                End Using
                'form1を終了
                Me.Close()
            Catch ex As Exception
                '「5：アクセスが拒否されました」のエラーは回避する
                If Err.Number = 5 Then
                Else
                    MsgBox(Err.Number & ":" & ErrorToString(Err.Number), , "エラーが発生しました。")
                End If
            End Try
        End If
        Cursor.Current = Cursors.Default
        Labelshori.Visible = False

    End Sub
    Private Sub INIcopy(ByVal index As Integer)

    End Sub
    ''' <summary>
    ''' Starts an already installed program by index. 1 is the menu program in adoboku, which also
    ''' closes this form. 2 is a helper in adata, and the form stays open. Any other index returns
    ''' without doing anything.
    ''' </summary>
    Private Sub exeSTART(ByVal index As Integer)

        Dim filee As String

        Select Case index
            Case 1
                filee = Module1.Idrive & "adoboku\ssMenu.exe"
            Case 2
                filee = Module1.Idrive & "adata\TeamViewerQS_ja.exe"

            Case Else
                Exit Sub
        End Select

        Try
            Using p As Process = System.Diagnostics.Process.Start(filee)
            End Using
            If index = 1 Then
                'form1を終了
                Me.Close()
            End If
        Catch ex As Exception
            '「5：アクセスが拒否されました」のエラーは回避する
            If Err.Number = 5 Then
            Else
                MsgBox(Err.Number & ":" & ErrorToString(Err.Number), , "エラーが発生しました。")
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Compares the first value of the downloaded server status file with the first value of the
    ''' installed local copy. It sets label i to the server text and writes a colored freshness
    ''' message for that index. White means equal, red means different, and two blue shades mean the
    ''' local file is missing or unreadable.
    ''' </summary>
    Private Sub sscheck(ByVal SaveFileName As String, ByVal i As Integer)
        Dim y1 As String
        Dim y2 As String
        Dim y3 As String
        Dim y4 As String

        Dim kaisu As Integer
        Dim s As Int16 '手続きで使用
        y1 = ""
        y2 = ""
        y3 = ""
        y4 = ""

        Dim TColor As Drawing.Color
        Dim TCmessage As String
        TCmessage = ""

        ' Only the first value y1 is used below. y3 is read only to consume the second value.
        s = FreeFile()
        FileOpen(s, SaveFileName, OpenMode.Input)
        Input(s, y1)
        Input(s, y3)
        FileClose(s) : s = 0

        Select Case i
            Case 0
                LabelMESAGE0.Text = Trim(y1)
            Case 1
                LabelMESAGE1.Text = Trim(y1)
            Case 2
                LabelMESAGE2.Text = Trim(y1)
            Case 3
                LabelMESAGE3.Text = Trim(y1)
            Case 4
                LabelMESAGE4.Text = Trim(y1)
            Case 5
                LabelMESAGE5.Text = Trim(y1)
            Case 6
                LabelMESAGE6.Text = Trim(y1)
            Case 7
                LabelMESAGE7.Text = Trim(y1)
        End Select

        TColor = System.Drawing.Color.White
        TCmessage = ""

        ' When the release-specific local file is absent, the fixed-name fallback is used from
        ' then on. The array entry is overwritten, so later calls for this index also go straight
        ' to the fallback.
        If System.IO.File.Exists(NowInifileName(i)) Then
        Else
            NowInifileName(i) = NowInifileName2(i)
        End If

        kaisu = 0
        Try
            s = FreeFile()
            FileOpen(s, NowInifileName(i), OpenMode.Input)
            Input(s, y2)
            Input(s, y4)
            FileClose(s) : s = 0

            ' Plain string comparison. Any difference, including whitespace or letter case, counts
            ' as not current. Example: server "2020a3" against local "2020a2" shows the red
            ' message.
            If y1 <> y2 Then
                kaisu = 1
                TCmessage = "データは最新ではありません。!! (ｲﾝｽﾄｰﾙ推奨)"
                TColor = System.Drawing.Color.Red
            Else
                TCmessage = "データは最新です。"
                TColor = System.Drawing.Color.White
            End If
        Catch ex As Exception
            ' Error 53 (file not found) means nothing is installed for this product and gets its
            ' own message. Any other read error falls into the generic "cannot check" state.
            If Err.Number = 53 Then
                'File was not found.
                kaisu = 2
                TCmessage = "チェックできないか又は未インストール"
                TColor = System.Drawing.Color.LightSteelBlue
            Else
                'An error occurred.
                kaisu = 3
                TCmessage = "チェックできません"
                TColor = System.Drawing.Color.LightSkyBlue
            End If
        End Try
        Select Case i
            Case 0
                LabelNew0.ForeColor = TColor
                LabelNew0.Text = Trim(TCmessage)
            Case 1
                LabelNew1.ForeColor = TColor
                LabelNew1.Text = Trim(TCmessage)
            Case 2
                LabelNew2.ForeColor = TColor
                LabelNew2.Text = Trim(TCmessage)
            Case 3
                LabelNew3.ForeColor = TColor
                LabelNew3.Text = Trim(TCmessage)
            Case 4
                LabelNew4.ForeColor = TColor
                LabelNew4.Text = Trim(TCmessage)
            Case 5
                LabelNew5.ForeColor = TColor
                LabelNew5.Text = Trim(TCmessage)
            Case 6
                LabelNew6.ForeColor = TColor
                LabelNew6.Text = Trim(TCmessage)
            Case 7
                LabelNew7.ForeColor = TColor
                LabelNew7.Text = Trim(TCmessage)
        End Select

    End Sub

    ''' <summary>
    ''' Ensures the folder exists. GetAttr succeeds for both files and folders, so any existing path
    ''' returns True. A missing path (error 53) is created with MkDir and the function returns the
    ''' default False. Other errors only show a message.
    ''' </summary>
    Private Function Exists2(ByVal strPathName As String) As Boolean
        On Error GoTo ERR_Check
        If (GetAttr(strPathName) And vbDirectory) = vbDirectory Then
            'フォルダが存在する場合
        Else
            'フォルダは存在する（常にTrueになる）がファイル
        End If
        Exists2 = True
        Exit Function
ERR_Check:
        'フォルダが存在しない場合
        If Err.Number = 53 Then
            MkDir(strPathName)
            Exit Function
        End If

        MsgBox(Err.Number & ":" & Err.Description, , "エラーが発生しました。")
    End Function

    ''' <summary>
    ''' Reads the registration file named by SFileName and, if the checks pass, starts the download
    ''' for Indx. er is passed ByVal, so the values set here never reach the caller.
    ''' </summary>
    Public Sub SSNOGET(ByVal Indx As Integer, ByVal SFileName As String, ByVal er As Integer) '----------------------------------ユーザー登録チェック---------------------------------------
        Dim s As Int16 '手続きで使用

        Dim ww1 As String
        er = 0

        s = 0
        Dim ss2 As String

        ww1 = ""
        ss2 = ""
        On Error GoTo ERR_CheckD
        ' Any error while opening or reading jumps to ERR_CheckD, so a missing registration file
        ' only shows a message and never starts a download.
        s = FreeFile()
        FileOpen(s, SFileName, OpenMode.Input)
        Input(s, ww1)
        Input(s, ss2)
        FileClose(s) : s = 0

        ' Only indexes 1 and 5 need the second value to start with "02". A value shorter than two
        ' characters raises an error in Substring and goes to the error handler instead.
        Select Case Indx
            Case 0 + 1, 4 + 1
                If ss2.Substring(0, 2) <> "02" Then
                    er = 2
                    On Error GoTo 0
                    MsgBox("農林データの申し込みが必要です")
                    Exit Sub
                End If
        End Select

        ' Reaching this line means no error was raised above, because the active handler would
        ' have jumped away, so the download proceeds.
        If Err.Number = 0 Then
            jikouEXE(Indx)
        End If
        On Error GoTo 0

        Exit Sub

' Error 76 (path not found) shows the system description along with the message. Every other error
' gets a shorter message.
ERR_CheckD:

        'ユーザーファイルが存在しない場合はファイルをダウンロードできませんので、ポップアップを表示
        Select Case Err.Number
            Case 76
                MsgBox(Err.Number & ":" & Err.Description, , "エラーが発生しました。ユーザー登録が確認できません。")
            Case Else
                MsgBox("ユーザー登録が確認できません。")

        End Select
        er = 1

    End Sub

    Private Sub 終了ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 終了ToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens a fixed web page through the shell, which uses the default browser. Failures only show
    ''' the error number and text.
    ''' </summary>
    Private Sub ホームページToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ホームページToolStripMenuItem.Click
        Try
            Dim FileURL As String
            FileURL = "https://data-vendor.example/new-data.htm"
            System.Diagnostics.Process.Start(FileURL)
            Exit Sub
        Catch ex As Exception
            MsgBox(Err.Number & ":" & ErrorToString(Err.Number), , "エラーが発生しました。")
            Exit Sub
        End Try
    End Sub

    Private Sub 総合メニューToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 総合メニューToolStripMenuItem.Click
        exeSTART(1)
    End Sub

    Private Sub アップデータ最新版ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles アップデータ最新版ToolStripMenuItem.Click
        updateGO()
    End Sub
    ''' <summary>
    ''' Index 99 is the root-level updater package. jikouEXE closes this form after starting it
    ''' successfully.
    ''' </summary>
    Private Sub updateGO()
        Try
            jikouEXE(99)
        Catch ex As Exception
            '「5：アクセスが拒否されました」のエラーは回避する
            If Err.Number = 5 Then
            Else
                MsgBox(Err.Number & ":" & ErrorToString(Err.Number), , "エラーが発生しました。")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Compares the first value of the server's stamp file with the copy in the application folder
    ''' and offers the updater when they differ. On Error sends every failure, including no network
    ''' or a missing local stamp, to a silent exit.
    ''' </summary>
    Private Sub UpdateCheck()
        On Error GoTo ERR_CheckD
        Dim y1 As String = ""
        Dim y2 As String = ""

        Dim s As Int16 '手続きで使用

        Dim SaveFileName As String
        Dim URL As String
        Dim NowSaveFileName As String
        Dim myWc As System.Net.WebClient

        SaveFileName = Module1.SaveFolder & "\" & UpdateCheckFile
        URL = My.Settings.DataServerUrl & UpdateCheckFile
        ' The local stamp is read from the application folder, not the work folder, so it reflects
        ' the version that was installed rather than the last download.
        NowSaveFileName = Ipath & "\" & UpdateCheckFile


        myWc = New System.Net.WebClient()
        myWc.DownloadFile(URL, SaveFileName)
        myWc.Dispose()

        s = FreeFile()
        FileOpen(s, SaveFileName, OpenMode.Input)
        Input(s, y1)
        FileClose(s) : s = 0

        s = FreeFile()
        FileOpen(s, NowSaveFileName, OpenMode.Input)
        Input(s, y2)
        FileClose(s) : s = 0

        If y1 <> y2 Then
            Dim res As DialogResult

            ' The dialog title shows both stamps as server then local. No is the default button,
            ' so pressing Enter declines.
            res = MessageBox.Show("新しいアップデートプログラムがあります。ダウンロードしますか", y1 + " " + y2,
                    MessageBoxButtons.YesNo,
                    MessageBoxIcon.Question,
                    MessageBoxDefaultButton.Button2)
            '何が選択されたか調べる
            If res = DialogResult.No Then
                Exit Sub
            End If

            updateGO()

        End If

        Exit Sub

ERR_CheckD:
        Exit Sub
    End Sub
    Private Sub MenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    ''' <summary>
    ''' Opens a PDF expected in the application folder through its file association. A missing file
    ''' or viewer only produces the error message.
    ''' </summary>
    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        Try
            Dim FName As String
            FName = ""
            FName = Ipath & "\sszip.pdf"
            System.Diagnostics.Process.Start(FName)
            Exit Sub
        Catch ex As Exception
            MsgBox(Err.Number & ":" & ErrorToString(Err.Number), , "エラーが発生しました。")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Checks the Windows system folder for the extraction library that jikouEXE's zip step needs.
    ''' If it is missing, the user can run the index 98 installer, which closes this form once it
    ''' starts.
    ''' </summary>
    Private Sub zipCHECK()
        Dim dirName As String
        Dim zipname As String
        dirName = System.Environment.GetFolderPath(
                        System.Environment.SpecialFolder.System)
        zipname = dirName + "\unzip32.dll"

        If System.IO.File.Exists(zipname) Then

        Else
            If MessageBox.Show("'" + zipname + "'をインストールしますか", "'" + zipname + "'が存在しません。", MessageBoxButtons.YesNo) = DialogResult.Yes Then

                Try
                    jikouEXE(98)
                Catch ex As Exception
                    '「5：アクセスが拒否されました」のエラーは回避する
                    If Err.Number = 5 Then
                    Else
                        MsgBox(Err.Number & ":" & ErrorToString(Err.Number), , "エラーが発生しました。")
                    End If
                End Try

            End If
        End If

    End Sub

    ''' <summary>
    ''' Buttons 8, 9 and 10 start the fixed root-level packages in slots 97, 96 and 98. None of them
    ''' is checked against registration.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        jikouEXE(97)
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        jikouEXE(96)

    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        jikouEXE(98)
    End Sub

    Private Sub 遠隔操作ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 遠隔操作ToolStripMenuItem.Click

        exeSTART(2)

    End Sub

    Private Sub LabelNew3_Click(sender As Object, e As EventArgs) Handles LabelNew3.Click

    End Sub

    Private Sub LabelNew0_Click(sender As Object, e As EventArgs) Handles LabelNew0.Click

    End Sub

    ''' <summary>
    ''' Manual refresh. It re-downloads ss.txt and all status files and rebuilds every label and the
    ''' past-release list.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        ShokiCheck()
    End Sub

    ''' <summary>
    ''' The combo index 0 to 2 selects which KAKOnendo entry kakocheck downloads from. This form is
    ''' hidden and Form2 shown before the download, so a failure must reverse both.
    ''' </summary>
    Private Sub ComboBoxKAI_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxKAI.SelectedIndexChanged
        Module1.kakoFG = ComboBoxKAI.SelectedIndex

        Me.Hide()
        Form2.Show()

        kakocheck()

    End Sub
    ''' <summary>
    ''' Downloads ss.txt from the selected past-release subfolder and shows its second value on
    ''' Form2. It reuses the same local ss.txt as ShokiCheck, overwriting the current release copy.
    ''' </summary>
    Private Sub kakocheck()
        Dim y1 As String
        Dim y2 As String

        Dim s As Int16 '手続きで使用

        Dim SaveFileName As String
        Dim FileFName As String
        Dim URL As String
        Dim myWc As System.Net.WebClient

        FileFName = "ss.txt"

        SaveFileName = Module1.SaveFolder & "\" & FileFName
        ' Example: with kakoFG 2 after loading "2020a3", the URL ends in "2019b6/ss.txt".
        URL = My.Settings.DataServerUrl & Module1.KAKOnendo(Module1.kakoFG) & "/" & FileFName

        myWc = New System.Net.WebClient()

        Try
            myWc.DownloadFile(URL, SaveFileName)
            myWc.Dispose()
        Catch ex As Exception
            MsgBox("インターネットに接続されていません。または、サーバーにアクセスできない状態です。")
            ' On failure the past-release view is closed and this form shown again, restoring the
            ' screen state from before the selection.
            Form2.Close()
            Me.Show()
            Exit Sub
        End Try


        y1 = ""
        y2 = ""

        s = FreeFile()
        FileOpen(s, SaveFileName, OpenMode.Input)
        Input(s, y1)
        Input(s, y2)
        FileClose(s) : s = 0

        ' Only the banner text is used from the past-release ss.txt. Its release code and
        ' registration flag are read and discarded.
        Form2.LabelSS.Text = Trim(y2)


    End Sub

    Private Sub Labelshori_Click(sender As Object, e As EventArgs) Handles Labelshori.Click

    End Sub

    Private Sub LabelMESAGE7_Click(sender As Object, e As EventArgs) Handles LabelMESAGE7.Click

    End Sub
End Class
