' Stand-in for the program's hidden string table. It decodes nothing: each id gets a token made
' from the id alone (a fixed prefix, then a sign letter and the id's digits written as letters),
' lower case only, the same token for the same id and different tokens for different ids.
Namespace Global

Public Module StringTable

    Public Function GetString(ByVal id As Integer) As String
        Dim token As New System.Text.StringBuilder("str")
        token.Append(If(id < 0, "n"c, "p"c))
        For Each digit As Char In Math.Abs(CLng(id)).ToString()
            token.Append(ChrW(AscW("a"c) + AscW(digit) - AscW("0"c)))
        Next
        Return token.ToString()
    End Function

End Module

End Namespace
