Imports System.Security.Cryptography
Imports System.Text

Public Class Encryption
    Private Shared DES As New TripleDESCryptoServiceProvider 'declare a new DES object
    Private Shared MD5 As New MD5CryptoServiceProvider

    Public Shared Function ChkActivate(ByRef listSN As List(Of String), ByRef WGcount As Integer, ByRef Company As String) As Boolean
        Try

            If IO.Directory.GetFiles(Application.StartupPath, "wgreg.key", IO.SearchOption.TopDirectoryOnly).Length > 0 Then
                'Read File Then CheckCode Master
                Dim ListKey As String() = System.IO.File.ReadAllLines(IO.Path.Combine(Application.StartupPath, "wgreg.key"), System.Text.Encoding.UTF8)
                Dim Key As String = ListKey(1).ToString.Trim()
                Company = ListKey(0).ToString.Remove(0, 9)

                ' Chuyển vị trí các ký tự trong string str
                Key = GroupChangePos(Key, 13, 6)
                Key = StringChangePos(Key, 19, 15)
                Key = StringChangePos(Key, 12, 10)
                Key = StringChangePos(Key, 7, 5)
                Key = StringChangePos(Key, 4, 2)

                'Giải mã chuỗi dùng Cooc 3DES
                Key = DecryptDES(Key, "YOUR-LICENSE-KEY")
                Dim Keys As String = Key
                Dim t As Integer = Keys.IndexOf("W"c)
                Key = Keys.Substring(t, Keys.Length - t)
                WGcount = CInt(Key.Replace("WG", ""))
                Keys = Keys.Replace(Key, "")

                For i As Integer = 0 To WGcount - 1
                    listSN.Add(Keys.Substring(i * 9, 9))
                Next
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    Public Shared Function Decording(ByVal str As String) As String
        Dim bytes() As Byte = Convert.FromBase64String(str)
        Return Encoding.UTF8.GetString(bytes)
    End Function
    Public Shared Function Encording(ByVal str As String) As String
        Dim bytes() As Byte = Encoding.UTF8.GetBytes(str)
        Return Convert.ToBase64String(bytes)
    End Function

#Region "Code Cooc"
    ''' <summary>
    ''' Return the Hash code of string value
    ''' </summary>
    ''' <param name="value">string entry </param>
    ''' <returns>Return Hash code of string</returns>
    Public Shared Function MD5Hash(ByVal value As String) As Byte()
        Return MD5.ComputeHash(Encoding.UTF8.GetBytes(value))
    End Function
    Public Shared Function EncryptDES(ByVal stringToEncrypt As String, ByVal key As String) As String

        DES.Key = MD5Hash(key) ' The key is hashed with MD5 then assigned to the DES 
        DES.Mode = CipherMode.ECB ' The mode set to Electronic CodeBook
        '' declare a byte array to receive the string to encrypt
        Dim buffer As Byte() = Encoding.UTF8.GetBytes(stringToEncrypt)
        '' return the encrypted string
        Return Convert.ToBase64String(DES.CreateEncryptor().TransformFinalBlock(buffer, 0, buffer.Length))

    End Function

    Public Shared Function DecryptDES(ByVal encryptedString As String, ByVal key As String) As String
        ' Assign the key
        DES.Key = MD5Hash(key)
        ' The mode set to Electronic CodeBook
        DES.Mode = CipherMode.ECB

        Dim buffer As Byte() = Convert.FromBase64String(encryptedString)
        ' return the decrypted string
        Return Encoding.UTF8.GetString(DES.CreateDecryptor().TransformFinalBlock(buffer, 0, buffer.Length))

    End Function
    ''' <summary>
    ''' Hoán vị đối xứng
    ''' </summary>
    Public Shared Function StringChangePos(ByVal str As String, ByVal OldPos As Integer, ByVal NewPos As Integer) As String
        Dim s As String
        s = str.Substring(OldPos, 1)
        str = str.Remove(OldPos, 1)
        str = str.Insert(NewPos, s)
        Return str
    End Function
    ''' <summary>
    ''' Hoán vị theo nhóm ký tự
    ''' </summary>
    ''' <param name="OldPos">Vị trí cũ</param>
    ''' <param name="NewPos">Vị trí mới</param>
    ''' <returns>Trả về chuỗi string đã hoán vị</returns>
    Public Shared Function GroupChangePos(ByVal str As String, ByVal OldPos As Integer, ByVal NewPos As Integer) As String
        Dim s As String
        s = str.Substring(OldPos, 5)
        str = str.Remove(OldPos, 5)
        str = str.Insert(NewPos, s)
        Return str
    End Function
#End Region
End Class
