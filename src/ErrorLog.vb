''' <summary>
''' Error log and path helper. Errors are written to the standard error stream.
''' </summary>
Public NotInheritable Class ErrorLog

    ''' <summary>
    ''' While set, closing the main form does not ask for confirmation.
    ''' </summary>
    Public Shared SkipCloseConfirmation As Boolean

    Public Shared Sub Write(ByVal text As String)
        Console.Error.WriteLine(DateTime.Now.ToString("s") & " " & text)
    End Sub

    Public Shared Function AppendSeparator(ByVal path As String) As String
        If path.EndsWith(IO.Path.DirectorySeparatorChar) Then Return path
        Return path & IO.Path.DirectorySeparatorChar
    End Function

End Class
