Imports System.Net.Sockets
Imports sszip.My

' Test helper: the server stand-in of stubs/ (python3's http.server on 127.0.0.1) serving a
' folder that each test fills itself; the program's two server settings point at it.
Friend Class Server
    Implements IDisposable

    Public Shared ReadOnly Drive As String = MyProject.Application.Info.DirectoryPath.Substring(0, 3)
    Public Shared ReadOnly Work As String = Drive & "adata/work/"
    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & "/ss/"
    Private ReadOnly python As Process

    Public Sub New(Optional period As String = "2026b3", Optional updated As String = "2026年12月 1日更新")
        Directory.CreateDirectory(Root)
        Dim probe As New TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        python = Process.Start(New ProcessStartInfo("python3", $"-m http.server {port} --bind 127.0.0.1 --directory {Root}..") With {
            .UseShellExecute = False, .RedirectStandardError = True})
        python.BeginErrorReadLine()
        For i = 1 To 100
            Try
                Using client As New TcpClient("127.0.0.1", port)
                End Using
                Exit For
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        MySettings.Default("DataServerUrl") = $"http://127.0.0.1:{port}/ss/"
        MySettings.Default("DownloadServerUrl") = $"http://127.0.0.1:{port}/ss/"
        Me.Period(period, updated)
    End Sub

    ' One file under ss/ on the server.
    Public Sub Write(name As String, text As String)
        WriteFile(Root & name, text)
    End Sub

    Public Shared Sub WriteFile(full As String, text As String)
        Directory.CreateDirectory(Path.GetDirectoryName(full))
        File.WriteAllText(full, text)
    End Sub

    ' A period as ShokiCheck reads it: ss.txt at the top and in its folder, its eight version files.
    Public Sub Period(period As String, updated As String, Optional nendoFG As String = "8")
        For Each name In {"ss.txt", period & "/ss.txt"}
            Write(name, $"{period}{vbCrLf}{updated}{vbCrLf}{nendoFG}{vbCrLf}")
        Next
        For n = 0 To 7
            Write($"{period}/{period}_{n}.txt", $"2026/12/0{n + 1},p{n}{vbCrLf}")
        Next
    End Sub

    ' A zip holding one executable stand-in installer that leaves its mark (<exe>.ran) beside itself.
    Public Sub Installer(zip As String, exe As String)
        Write(zip & ".sh", "#!/bin/sh" & vbLf & "echo ran > ""$0.ran""" & vbLf)
        Dim make = "import sys,zipfile;a=sys.argv;e=zipfile.ZipInfo(a[2]);e.create_system=3;e.external_attr=0o100755<<16;" &
                   "z=zipfile.ZipFile(a[1],'w');z.writestr(e,open(a[1]+'.sh').read());z.close()"
        Process.Start(New ProcessStartInfo("python3", $"-c ""{make}"" {Root}{zip} {exe}") With {.UseShellExecute = False}).WaitForExit()
    End Sub

    ' The unzip32.exe stand-in of stubs/, built with mcs as stubs/sample.py builds it.
    Public Sub Unzip32Setup()
        Dim source = MyProject.Application.Info.DirectoryPath & "/../../../../../stubs/unzip32exe.cs"
        Process.Start(New ProcessStartInfo("mcs", $"-nologo -out:{Root}unzip32.exe {source}") With {.UseShellExecute = False}).WaitForExit()
    End Sub

    Public Shared Function Ran(exe As String) As Boolean
        For i = 1 To 100
            If File.Exists(exe & ".ran") Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        python.Kill()
        Directory.Delete(Root & "..", True)
        For Each folder In {"adata", "adoboku", "ANOURIN", "AKOUWAN", "AMINKAN", "ajikou"}
            If Directory.Exists(Drive & folder) Then Directory.Delete(Drive & folder, True)
        Next
    End Sub
End Class
