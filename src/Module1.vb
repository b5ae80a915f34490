''' <summary>
''' Globals shared across forms: button indexes select names in Fname, and kakoFG selects a
''' KAKOnendo entry.
''' </summary>
Public Module Module1
    Public Fname(99) As String
    Public KAKOnendo(2) As String
    Public KAKOhizuke(2) As String
    Public SaveFolder As String  ' ｿﾌﾄを格納するフォルダを記憶
    Public Idrive As String
    Public kakoFG As Integer
End Module
