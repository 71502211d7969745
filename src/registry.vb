Option Strict Off
Option Explicit On
Imports Microsoft.Win32
''' <summary>
''' Reads and writes string values of the registry by root key (the HKEY_ constants), key path and
''' value name. A missing key or value reads as "".
''' </summary>
Module registry
    Public Const HKEY_CURRENT_USER As Integer = &H80000001
    Public Const HKEY_LOCAL_MACHINE As Integer = &H80000002
    Public Const REG_SZ As Integer = 1

    Private Function RootKey(ByVal hKey As Integer) As RegistryKey
        If hKey = HKEY_LOCAL_MACHINE Then Return Microsoft.Win32.Registry.LocalMachine
        Return Microsoft.Win32.Registry.CurrentUser
    End Function

    Public Function QueryValue(ByVal hKey As Integer, ByVal subKey As String, ByVal valueName As String) As String
        Try
            Using key As RegistryKey = RootKey(hKey).OpenSubKey(subKey)
                If key Is Nothing Then Return ""
                Return CStr(key.GetValue(valueName, ""))
            End Using
        Catch
            Return ""
        End Try
    End Function

    Public Sub CreateNewKey(ByVal hKey As Integer, ByVal subKey As String)
        RootKey(hKey).CreateSubKey(subKey).Close()
    End Sub

    Public Sub SetKeyValue(ByVal hKey As Integer, ByVal subKey As String, ByVal valueName As String, ByVal value As String, ByVal valueType As Integer)
        Using key As RegistryKey = RootKey(hKey).CreateSubKey(subKey)
            key.SetValue(valueName, value, RegistryValueKind.String)
        End Using
    End Sub
End Module
