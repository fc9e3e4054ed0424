Imports Microsoft.Win32

''' <summary>
''' Reads and writes the TDCS installation's settings. Key names come without a hive (e.g.
''' "SOFTWARE\TDCS-SQL", "Options"); they are opened under HKEY_LOCAL_MACHINE, where the
''' installation keeps them. Values are stored as strings.
''' </summary>
Public Class RegistreInak

    Public Sub SetValue(ByVal KeyName As String, ByVal ValueName As String, ByVal Value As String)
        Using key As RegistryKey = Registry.LocalMachine.CreateSubKey(KeyName)
            key.SetValue(ValueName, If(Value, ""))
        End Using
    End Sub

    ''' <summary>
    ''' Returns Nothing when the key does not exist, and DefaultValue when only the value is missing.
    ''' </summary>
    Public Function GetValue(ByVal KeyName As String, ByVal ValueName As String, ByVal DefaultValue As String) As Object
        Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(KeyName)
            If key Is Nothing Then Return Nothing
            Return key.GetValue(ValueName, DefaultValue)
        End Using
    End Function
End Class
