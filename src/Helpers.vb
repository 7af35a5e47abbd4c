Imports Microsoft.Win32

''' <summary>
''' Opens the program's registry key, loads fonts by name and logs errors.
''' </summary>
Public Module Helpers

    Public Enum RegistryHive : CurrentUser : End Enum
    Public Enum RegistryAccess : ReadWrite : End Enum
    Public Enum RegistryResult : Failed : Opened : End Enum
    Public Enum LoadMode : Base : Button : End Enum

    ''' <summary>
    ''' The program's key below HKEY_CURRENT_USER.
    ''' </summary>
    Friend ReadOnly Property KeyPath As String
        Get
            Return "Software\" & Application.ProductName
        End Get
    End Property

    Public Sub LogError(ByVal text As String)
        ErrorLog.Write(text)
    End Sub

    Public Function bk(ByVal owner As Form, ByRef key As RegistryKey, ByVal hive As RegistryHive, ByVal create As Boolean, ByVal access As RegistryAccess) As RegistryResult
        Try
            If create Then
                key = Registry.CurrentUser.CreateSubKey(KeyPath)
            Else
                key = Registry.CurrentUser.OpenSubKey(KeyPath, access = RegistryAccess.ReadWrite)
            End If
        Catch ex As Exception
            ErrorLog.Write(ex.ToString())
            key = Nothing
        End Try
        Return If(key Is Nothing, RegistryResult.Failed, RegistryResult.Opened)
    End Function

    ''' <summary>
    ''' Gives the named font family, or a generic one when no such font is installed.
    ''' </summary>
    Public Sub bk(ByRef family As FontFamily, ByRef sizeOffset As Short, ByVal name As String, ByVal mode As LoadMode, ByVal offset As Short)
        Try
            family = New FontFamily(name)
        Catch ex As ArgumentException
            family = If(mode = LoadMode.Button, FontFamily.GenericSerif, FontFamily.GenericSansSerif)
        End Try
        sizeOffset = offset
    End Sub

    Public Function bk(ByVal path As String) As String
        Return ErrorLog.AppendSeparator(path)
    End Function

End Module
