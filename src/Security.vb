Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Licence checks. The program is registered only with its hardware key attached and a
''' registration number for it stored; otherwise it runs as a trial with a count of runs.
''' </summary>
Module Security

    ''' <summary>
    ''' True when the program is registered. With ShowForm, an unregistered program shows the
    ''' registration dialog.
    ''' </summary>
    Public Function IsRegistered(Optional ByVal ShowForm As Boolean = False) As Boolean
        Dim blnRegistered As Boolean = False
        If HWKeyFound() Then
            Dim KeyValue As String = DecryptString128Bit(CStr(GetSettingAllUsers(frmRegistration.Name, "Registration Number", "")), "<ENCRYPTION_KEY>")
            blnRegistered = IsNumeric(KeyValue) AndAlso CLng(KeyValue) = RegistrationNumber(False, False, False, False, False, False, False, False, 0)
        End If
        If ShowForm And Not blnRegistered Then
            frmRegistration.ShowDialog()
        End If
        Return blnRegistered
    End Function

    Public Function DemoMode() As Boolean
        Return Not IsRegistered()
    End Function

    ''' <summary>
    ''' The hardware licence key (dongle). Its driver is not available on this platform, so no
    ''' key is ever found.
    ''' </summary>
    Public Function HWKeyFound() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' The IDs of this computer's network adapters, separated by "|"; the computer name when it
    ''' has none.
    ''' </summary>
    Public Function HardwareIDs() As String
        Dim IDs As New List(Of String)
        For Each nic As Net.NetworkInformation.NetworkInterface In Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
            Dim strAddress As String = nic.GetPhysicalAddress.ToString
            If strAddress <> "" AndAlso strAddress.Trim("0"c) <> "" AndAlso Not IDs.Contains(strAddress) Then IDs.Add(strAddress)
        Next
        If IDs.Count = 0 Then IDs.Add(Environment.MachineName)
        Return String.Join("|", IDs.ToArray)
    End Function

    ''' <summary>
    ''' The program ID the user quotes in a registration request: a number made from the first
    ''' hardware ID.
    ''' </summary>
    Public Function SystemID() As String
        Return CStr(Hash(Split(HardwareIDs, "|")(0)) Mod 100000000)
    End Function

    ''' <summary>
    ''' Trial runs left, as counted down by the main form's Load.
    ''' </summary>
    Public Function RemainingDays() As String
        Dim strRuns As String
        If DataSource = DataSourceType.TDCS Then
            strRuns = DecryptString128Bit(CStr(GetSettingAllUsers("Options", "DebugRuns", "")), "ENCRYPTION_KEY_PLACEHOLDER")
        Else
            strRuns = DecryptString128Bit(CStr(GetSettingAllUsers("Infringements\Main", "FilterLoadUnLoadDatePrecision", "")), "<ENCRYPTION_KEY>")
        End If
        If IsNumeric(strRuns) Then Return CStr(CInt(strRuns))
        Return "30"
    End Function

    ''' <summary>
    ''' The registration number of this computer's hardware ID for the given options.
    ''' </summary>
    Public Function RegistrationNumber(ByVal b1 As Boolean, ByVal b2 As Boolean, ByVal b3 As Boolean, ByVal b4 As Boolean, _
                                       ByVal b5 As Boolean, ByVal b6 As Boolean, ByVal b7 As Boolean, ByVal b8 As Boolean, ByVal Number As Integer) As Long
        Dim strOptions As String = ""
        For Each b As Boolean In New Boolean() {b1, b2, b3, b4, b5, b6, b7, b8}
            strOptions &= If(b, "1", "0")
        Next
        Return Hash(SystemID() & "|" & strOptions & "|" & Number) Mod 1000000000L
    End Function

    Public Function EncryptString128Bit(ByVal strText As String, ByVal strKey As String) As String
        Using aes As Aes = CreateCipher(strKey)
            Dim bytText() As Byte = Encoding.UTF8.GetBytes(strText)
            Return Convert.ToBase64String(aes.CreateEncryptor.TransformFinalBlock(bytText, 0, bytText.Length))
        End Using
    End Function

    ''' <summary>
    ''' Gives "" for text that was not encrypted with this key.
    ''' </summary>
    Public Function DecryptString128Bit(ByVal strText As String, ByVal strKey As String) As String
        Try
            Using aes As Aes = CreateCipher(strKey)
                Dim bytText() As Byte = Convert.FromBase64String(strText)
                Return Encoding.UTF8.GetString(aes.CreateDecryptor.TransformFinalBlock(bytText, 0, bytText.Length))
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ' AES with a 128-bit key and IV made from the key text.
    Private Function CreateCipher(ByVal strKey As String) As Aes
        Dim aes As Aes = Aes.Create
        Using md5 As MD5 = MD5.Create
            aes.Key = md5.ComputeHash(Encoding.UTF8.GetBytes(strKey))
            aes.IV = md5.ComputeHash(aes.Key)
        End Using
        Return aes
    End Function

    Private Function Hash(ByVal strText As String) As Long
        Using sha As SHA256 = SHA256.Create
            Return BitConverter.ToInt64(sha.ComputeHash(Encoding.UTF8.GetBytes(strText)), 0) And Long.MaxValue
        End Using
    End Function
End Module
