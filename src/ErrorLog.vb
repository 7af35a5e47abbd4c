''' <summary>
''' Error log, version and path helpers. Errors are written to the standard error stream.
''' </summary>
Public NotInheritable Class ErrorLog

    Public Enum AppSetting : Version : End Enum

    ''' <summary>
    ''' While set, closing the main form does not ask for confirmation.
    ''' </summary>
    Public Shared bj As Boolean

    Public Shared Sub Write(ByVal text As String)
        Console.Error.WriteLine(DateTime.Now.ToString("s") & " " & text)
    End Sub

    Public Shared Sub qk(ByVal text As String)
        Write(text)
    End Sub

    Public Shared Function ReadValue(ByVal setting As AppSetting) As String
        Return Application.ProductVersion
    End Function

    Public Shared Function AppendSeparator(ByVal path As String) As String
        If path.EndsWith(IO.Path.DirectorySeparatorChar) Then Return path
        Return path & IO.Path.DirectorySeparatorChar
    End Function

End Class
