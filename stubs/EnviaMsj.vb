' Stand-in for the maker's SMS library DLLMsj, which can't be had here. frmRemoto only imports it
' and declares a field of type EnviaMsj; no member is ever called, so the class is empty.
Namespace Global.DLLMsj
    Public Class EnviaMsj
    End Class
End Namespace
