Imports System
Imports System.IO
Imports System.Text
Public Class trippleDES
    ''' <summary>
    ''' Shared by all four cipher methods, so text encrypted by one can be decrypted only with these
    ''' same bytes; TripleDES needs a 16- or 24-byte key and an 8-byte IV.
    ''' </summary>
    Private Shared key() As Byte = ASCIIEncoding.ASCII.GetBytes("PLACEHOLDER-TDES-KEY-24B")
    Private Shared iv() As Byte = ASCIIEncoding.ASCII.GetBytes("IV-PLACE")

    ''' <summary>
    ''' Returns the cipher text as dashed hex groups: five ASCII characters are zero-padded to one
    ''' 8-byte block, giving 16 hex digits in four groups.
    ''' </summary>
    Public Shared Function Encrypt(ByVal plainText As String) As String

        Dim AsciiEnc As New ASCIIEncoding
        ' Non-ASCII characters become "?" here, so they do not survive a round trip.
        Dim plainBuffer() As Byte = AsciiEnc.GetBytes(plainText)
        Dim tdes As New System.Security.Cryptography.TripleDESCryptoServiceProvider

        tdes.Mode = Security.Cryptography.CipherMode.CBC
        tdes.Padding = Security.Cryptography.PaddingMode.Zeros
        Dim aesEncryptor As System.Security.Cryptography.ICryptoTransform = tdes.CreateEncryptor(key, iv)
        Dim ms As New System.IO.MemoryStream
        Dim cs As Security.Cryptography.CryptoStream
        cs = New System.Security.Cryptography.CryptoStream(ms, aesEncryptor, System.Security.Cryptography.CryptoStreamMode.Write)
        cs.Write(plainBuffer, 0, plainBuffer.Length)
        ' Writes the final zero-padded block; without it ms would lack the last partial block.
        cs.FlushFinalBlock()
        ' Rewound so the read starts at the first cipher byte; the read must come before cs.Close,
        ' which also closes ms.
        ms.Position = 0
        Dim encrypted(ms.Length - 1) As Byte
        ms.Read(encrypted, 0, ms.Length)
        cs.Close()

        ' BitConverter yields "AB-01-..."; the dashes are removed so makeSerial can regroup the
        ' digits by four.
        Dim AutoSerial As String = BitConverter.ToString(encrypted)

        Return makeSerial(AutoSerial.Replace("-", ""))

    End Function

    'renvoie une chaine HEX découpée en groupes de 4 caractères séparés par des tirets
    Public Shared Function makeSerial(ByVal hex As String) As String
        ' Adds a dash before each index that is a multiple of 4 except 0: "0123456789" becomes
        ' "0123-4567-89", and an empty input returns an empty string.
        Dim strret As String = ""
        Dim i, j As Integer
        For i = 0 To hex.Length - 1
            j = i + 1
            If i = 0 Then
                strret = strret & hex.Substring(i, 1)
            Else
                If (i Mod 4 = 0) Then
                    strret = strret & "-" & hex.Substring(i, 1)
                Else
                    strret = strret & hex.Substring(i, 1)
                End If
            End If
        Next
        Return strret
    End Function

    Public Shared Function hexStrToBytes(ByVal hex As String) As Byte()

        hex = hex.Replace("-", "")
        ' An odd digit count gets a leading zero: "A-BC" becomes "0ABC", which gives the bytes
        ' &H0A and &HBC.
        If hex.Length Mod 2 <> 0 Then hex = "0" + hex
        Dim i As Integer
        Dim data() As Byte = New Byte(hex.Length / 2 - 1) {}
        For i = 0 To hex.Length - 1 Step 2
            data(i / 2) = Convert.ToByte(hex.Substring(i, 2), 16)
        Next
        Return data

    End Function

    ''' <summary>
    ''' Fills the array from the end, which reverses byte order: "0102A0" gives &amp;HA0, &amp;H02,
    ''' &amp;H01; it expects an even number of digits.
    ''' </summary>
    Public Shared Function hexStrToBytesRev(ByVal hex As String) As Byte()

        hex = hex.Replace("-", "")
        Dim i, j As Integer
        Dim data() As Byte = New Byte(hex.Length / 2 - 1) {}
        j = 0
        i = hex.Length / 2 - 1
        While j < hex.Length
            data(i) = Convert.ToByte(hex.Substring(j, 2), 16)
            j = j + 2
            i = i - 1
        End While
        Return data

    End Function

    ' Fonction de chiffrement

    Public Shared Function Encrypt2(ByVal text As String) As String
        Dim buffer1() As Byte = System.Text.Encoding.ASCII.GetBytes(text)

        'initialisation du Triple Des
        Dim td3 As System.Security.Cryptography.TripleDES = System.Security.Cryptography.TripleDES.Create()
        td3.IV = iv
        td3.Key = key
        ' With no padding, the ASCII byte count must be a multiple of 8 or TransformFinalBlock
        ' throws; the output length equals the input length.
        td3.Padding = System.Security.Cryptography.PaddingMode.None
        td3.Mode = System.Security.Cryptography.CipherMode.CBC
        'chiffrement
        Dim ChiffrerTdes As System.Security.Cryptography.ICryptoTransform = td3.CreateEncryptor()
        Dim buffer1Encrypt() As Byte = ChiffrerTdes.TransformFinalBlock(buffer1, 0, buffer1.Length)

        Dim AutoSerial As String = BitConverter.ToString(buffer1Encrypt)

        Return makeSerial(AutoSerial.Replace("-", ""))

    End Function

    ''' <summary>
    ''' Accepts makeSerial output, since hexStrToBytes drops the dashes, and uses Encrypt2's key,
    ''' IV, mode and padding to reverse it.
    ''' </summary>
    Public Shared Function Decrypt2(ByVal text As String) As String

        Dim buffer1() As Byte = hexStrToBytes(text)

        'initialisation du Triple Des
        Dim td3 As System.Security.Cryptography.TripleDES = System.Security.Cryptography.TripleDES.Create()
        td3.IV = iv
        td3.Key = key
        td3.Padding = System.Security.Cryptography.PaddingMode.None
        td3.Mode = System.Security.Cryptography.CipherMode.CBC
        'déchiffrement
        Dim DechiffrerTdes As System.Security.Cryptography.ICryptoTransform = td3.CreateDecryptor()
        Dim buffer1Decrypt() As Byte = DechiffrerTdes.TransformFinalBlock(buffer1, 0, buffer1.Length)


        Dim asciiEnc As New System.Text.ASCIIEncoding
        Return asciiEnc.GetString(buffer1Decrypt)
    End Function


    ''' <summary>
    ''' Takes the dashed hex that Encrypt returns, runs the same write, flush, rewind and read
    ''' sequence through a decryptor, and decodes the bytes as UTF-8.
    ''' </summary>
    Public Shared Function Decrypt(ByVal text As String) As String

        Dim plain() As Byte = hexStrToBytes(text)
        Dim AsciiEnc As New System.Text.ASCIIEncoding
        Dim tdes As New System.Security.Cryptography.TripleDESCryptoServiceProvider
        Dim aesDecryptor As System.Security.Cryptography.ICryptoTransform = tdes.CreateDecryptor(key, iv)
        Dim ms As New System.IO.MemoryStream()
        Dim cs As System.Security.Cryptography.CryptoStream = New System.Security.Cryptography.CryptoStream(ms, aesDecryptor, System.Security.Cryptography.CryptoStreamMode.Write)
        cs.Write(plain, 0, plain.Length)
        cs.FlushFinalBlock()
        ms.Position = 0
        Dim decrypted(ms.Length - 1) As Byte
        ms.Read(decrypted, 0, ms.Length)
        cs.Close()
        Dim utfenc As New System.Text.UTF8Encoding()
        Return utfenc.GetString(decrypted)

    End Function

End Class
