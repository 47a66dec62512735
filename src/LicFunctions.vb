Imports System.IO
Imports System.Net.NetworkInformation
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' The machine's identity for the install code, and the cipher for install and unlock codes.
''' </summary>
Public Class LicFunctions

    Private Declare Auto Function GetVolumeInformation Lib "kernel32" (ByVal rootPathName As String, ByVal volumeNameBuffer As StringBuilder, ByVal volumeNameSize As Integer,
        ByRef volumeSerialNumber As UInteger, ByRef maximumComponentLength As UInteger, ByRef fileSystemFlags As UInteger, ByVal fileSystemNameBuffer As StringBuilder, ByVal fileSystemNameSize As Integer) As Boolean

    ''' <summary>The system drive's volume serial number in hex, or "" where it can't be read.</summary>
    Public Function GetDriveSerialNumber() As String
        Try
            Dim serial, maxLength, flags As UInteger
            Dim root As String = Path.GetPathRoot(Environment.SystemDirectory)
            If GetVolumeInformation(root, Nothing, 0, serial, maxLength, flags, Nothing, 0) Then
                Return serial.ToString("X8")
            End If
        Catch ex As Exception
            Dim msg As String = ex.Message
        End Try
        Return ""
    End Function

    ''' <summary>The address of the first working adapter that is not the loopback.</summary>
    Public Function GetMacAddress() As String
        For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces
            If nic.OperationalStatus = OperationalStatus.Up AndAlso nic.NetworkInterfaceType <> NetworkInterfaceType.Loopback Then
                Return nic.GetPhysicalAddress.ToString
            End If
        Next
        Return ""
    End Function

    ''' <summary>AES with the key derived from pass, init as the salt and as the IV; Base64 text.</summary>
    Public Function Encrypt(text As String, pass As String, init As String) As String
        Using aes As Aes = CreateAes(pass, init), ms As New MemoryStream
            Using cs As New CryptoStream(ms, aes.CreateEncryptor, CryptoStreamMode.Write)
                Dim data() As Byte = Encoding.UTF8.GetBytes(text)
                cs.Write(data, 0, data.Length)
            End Using
            Return Convert.ToBase64String(ms.ToArray)
        End Using
    End Function

    ''' <summary>The text Encrypt gave; "" for text that does not decrypt, "" included.</summary>
    Public Function Decrypt(text As String, pass As String, init As String) As String
        Try
            Dim data() As Byte = Convert.FromBase64String(text)
            Using aes As Aes = CreateAes(pass, init), decryptor As ICryptoTransform = aes.CreateDecryptor
                Return Encoding.UTF8.GetString(decryptor.TransformFinalBlock(data, 0, data.Length))
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Function CreateAes(pass As String, init As String) As Aes
        Dim aes As Aes = Aes.Create
        Using keyBytes As New Rfc2898DeriveBytes(pass, Encoding.ASCII.GetBytes(init))
            aes.Key = keyBytes.GetBytes(32)
        End Using
        aes.IV = Encoding.ASCII.GetBytes(init)
        Return aes
    End Function

End Class
