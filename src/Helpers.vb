Imports Microsoft.Win32

''' <summary>
''' Opens the program's registry key and loads fonts by name.
''' </summary>
Public Module Helpers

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

    Public Function OpenKey(ByVal owner As Form, ByRef key As RegistryKey, ByVal hive As RegistryHive, ByVal create As Boolean, ByVal access As RegistryKeyPermissionCheck) As RegistryResult
        Try
            If create Then
                key = Registry.CurrentUser.CreateSubKey(KeyPath)
            Else
                key = Registry.CurrentUser.OpenSubKey(KeyPath, access = RegistryKeyPermissionCheck.ReadWriteSubTree)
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
    Public Sub LoadFont(ByRef family As FontFamily, ByRef sizeOffset As Short, ByVal name As String, ByVal mode As LoadMode, ByVal offset As Short)
        Try
            family = New FontFamily(name)
        Catch ex As ArgumentException
            family = If(mode = LoadMode.Button, FontFamily.GenericSerif, FontFamily.GenericSansSerif)
        End Try
        sizeOffset = offset
    End Sub

End Module
