' Stand-in for the program's hidden-string decoder, which is not part of this repository and is
' not to be decoded. It returns "_" & id: no plain text, and every result is a valid XML name,
' XPath step and file name that stays the same under ToUpper and ToLower.
Public NotInheritable Class StringDecoder
    Public Shared Function ea(ByVal id As Integer) As String
        Return "_" & id.ToString()
    End Function
End Class
