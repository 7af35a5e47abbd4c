Imports Microsoft.Win32

''' <summary>
''' Licence and install settings. This is the unregistered version: the full version is never
''' granted, so only the first two topics can be chosen.
''' </summary>
Public NotInheritable Class Settings

    Public Shared ReadOnly Property IsFullVersion As Boolean
        Get
            Return False
        End Get
    End Property

    Public Shared ReadOnly Property bx As Boolean
        Get
            Return IsFullVersion
        End Get
    End Property

    ''' <summary>
    ''' This install's number, made on first use and kept in the program's registry key, through the
    ''' key the main form holds open (disposing another key of that path closes it under Mono).
    ''' </summary>
    Public Shared ReadOnly Property InstallId As Integer
        Get
            Dim key As RegistryKey = Form1.reg
            Dim id As Integer = CInt(key.GetValue("InstallId", 0))
            If id = 0 Then
                id = New Random().Next(100000000, Integer.MaxValue)
                key.SetValue("InstallId", id)
            End If
            Return id
        End Get
    End Property

    ''' <summary>
    ''' Base address of the results server, read from the main form's registry key; by default the
    ''' stub results server on this machine (stubs/ResultsServer).
    ''' </summary>
    Public Shared ReadOnly Property ResultsServer As String
        Get
            Return CStr(Form1.reg.GetValue("ResultsServer", "http://127.0.0.1:8731/"))
        End Get
    End Property

End Class
