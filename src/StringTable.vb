''' <summary>
''' Stand-in for the program's table of hidden strings. The table itself is not part of these
''' sources: every number comes back as its own digits, except the few values that the code itself
''' fixes (a separator, a line break, the two flags and a method name it calls by name).
''' </summary>
Public NotInheritable Class StringTable

    Public Shared Function GetString(ByVal id As Integer) As String
        Select Case id
            Case 1027667021 : Return "|"
            Case 1027654993 : Return Environment.NewLine
            Case 1027653960 : Return "1"
            Case 1027653912 : Return "0"
            Case 1027666971 : Return "Add"
            Case Else : Return CStr(id)
        End Select
    End Function

End Class
