Imports System.Runtime.InteropServices
Module zip
    ''' <summary>
    ''' Native UnZip entry point that takes a command-line string; Form2 treats a nonzero return as
    ''' failure.
    ''' </summary>
    Public Declare Function UnZip Lib "unzip32.dll" _
    (ByVal hwnd As Integer, _
    ByVal szCmdLine As String, _
    ByVal szOutput As String, _
    ByVal dwSize As Integer) As Integer
End Module
