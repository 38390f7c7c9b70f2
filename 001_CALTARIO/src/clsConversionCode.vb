Imports System.Security.Cryptography

Public Class clsConversionCode

    'It helps to convert the normal password to the string in DES type

    ''' <summary>
    ''' Encrypt a string.
    ''' </summary>
    ''' <param name="str">String to be encrypted</param>
    ''' <returns>Encrypted string as base64 string.</returns>
    Public Shared Function EncryptString(ByVal str As String) As String
        Dim password As String = "<encryption-password>"

        ' create a string in bytes
        Dim strBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(str)

        ' create a cryptoservice (e.g. RijndaelManaged)
        Dim csp As New DESCryptoServiceProvider()

        ' create a key from the password and resize to the key length (== block size)
        Dim pass As Byte() = System.Text.Encoding.UTF8.GetBytes(password)
        csp.Key = ResizeBytesArray(pass, csp.Key.Length)

        ' resize the IV to the IV length (== block size)
        csp.IV = ResizeBytesArray(pass, csp.IV.Length)

        ' create the encrypted bytes
        Dim ms As New System.IO.MemoryStream()
        Dim encrypt As ICryptoTransform = csp.CreateEncryptor()
        Dim cs As New CryptoStream(ms, encrypt, CryptoStreamMode.Write)
        cs.Write(strBytes, 0, strBytes.Length)
        cs.FlushFinalBlock()
        Dim encryptedBytes As Byte() = ms.ToArray()
        cs.Close()
        ms.Close()

        ' return as base64 string
        Return Convert.ToBase64String(encryptedBytes)
    End Function

    ''' <summary>
    ''' Decrypt a string.
    ''' </summary>
    ''' <param name="str">String to be decrypted</param>
    ''' <returns>Decrypted string.</returns>
    Public Shared Function DecryptString(ByVal str As String) As String
        Dim password As String = "<encryption-password>"
        ' create a cryptoservice (e.g. RijndaelManaged)
        Dim csp As New DESCryptoServiceProvider()

        ' create a key from the password and resize to the key length (== block size)
        Dim pass As Byte() = System.Text.Encoding.UTF8.GetBytes(password)
        csp.Key = ResizeBytesArray(pass, csp.Key.Length)

        ' resize the IV to the IV length (== block size)
        csp.IV = ResizeBytesArray(pass, csp.IV.Length)


        ' create the encrypted bytes
        Dim strBytes As Byte() = Convert.FromBase64String(str)
        Dim ms As New System.IO.MemoryStream(strBytes)
        Dim decrypt As ICryptoTransform = csp.CreateDecryptor()
        Dim cs As New CryptoStream(ms, decrypt, CryptoStreamMode.Read)

        ' read as string
        Dim sr As New System.IO.StreamReader(cs, System.Text.Encoding.UTF8)
        Dim decryptedString As String = sr.ReadToEnd()
        sr.Close()
        cs.Close()
        ms.Close()

        ' return string
        Return decryptedString
    End Function

    ''' <summary>
    ''' Resizes a byte array.
    ''' </summary>
    ''' <param name="bytes">Bytes to resize.</param>
    ''' <param name="newSize">New size.</param>
    ''' <returns>Byte array.</returns>
    Private Shared Function ResizeBytesArray(ByVal bytes As Byte(), ByVal newSize As Integer) As Byte()
        Dim newBytes As Byte() = New Byte(newSize - 1) {}

        If bytes.Length <= newSize Then 'make sure not to go outside the bounds
            For i As Integer = 0 To bytes.Length - 1
                newBytes(i) = bytes(i)
            Next i
        Else
            'Simple Xor-ing, in case that the resize request is smaller than the original size
            Dim newBytesCounter As Integer = 0
            For bytesCounter As Integer = 0 To bytes.Length - 1
                newBytes(newBytesCounter) = CByte(newBytes(newBytesCounter) Xor bytes(bytesCounter))
                newBytesCounter += 1
                If newBytesCounter >= newBytes.Length Then
                    newBytesCounter = 0
                End If
            Next bytesCounter
        End If

        Return newBytes
    End Function
End Class
