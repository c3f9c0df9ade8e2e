Imports System.IO
Imports System.Security.Cryptography

Namespace Utils
''' <summary>
''' Encrypts and decrypts strings with Rijndael, using the shared key and IV that Cargar sets, and
''' exchanges the ciphertext as Base64 text.
''' </summary>
Public Class CriptoUtil

    ''' <summary>
    ''' Shared by all callers; Cargar overwrites both on each Encriptar and Desencriptar call, so
    ''' values set through _key and _iv are replaced before use.
    ''' </summary>
    Private Shared vKey As Byte()
    Private Shared vIV As Byte()

    Public Shared Property _key() As Byte()
        Get
            Return vKey
        End Get
        Set(ByVal value As Byte())
            vKey = value
        End Set
    End Property
    Public Shared Property _iv() As Byte()
        Get
            Return vIV
        End Get
        Set(ByVal value As Byte())
            vIV = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the key and IV to the ASCII bytes of fixed literals.
    ''' </summary>
    Public Shared Sub Cargar()
        _key = System.Text.Encoding.ASCII.GetBytes("CHANGE_ME_AES_KEY_32_CHARACTERS_")
        _iv = System.Text.Encoding.ASCII.GetBytes("CHANGE_ME_IV_16_")
    End Sub

    ''' <summary>
    ''' Recibe un string con un password o contraseña y retorna el password cifrado.
    ''' </summary>
    ''' <param name="inputText">Contraseña a cifrar de tipo String</param>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Shared Function Encriptar(ByRef inputText) As String
        ' inputText is untyped, so it arrives as Object and GetBytes is bound late; any failure
        ' returns an empty string.
        Try
            Cargar()
            Dim bytesToEncrypt As Byte() = System.Text.Encoding.UTF8.GetBytes(inputText)
            Dim encryptedBytes As Byte()
            Dim aesProvider = New RijndaelManaged()
            ' The length only sets the initial capacity, and the stream grows to hold the padded
            ' ciphertext.
            Dim memoryStream = New MemoryStream(bytesToEncrypt.Length)
            Dim cryptoStream = New CryptoStream(memoryStream, aesProvider.CreateEncryptor(_key, _iv), CryptoStreamMode.Write)
            cryptoStream.Write(bytesToEncrypt, 0, bytesToEncrypt.Length)
            ' FlushFinalBlock writes the padded last block; without it the output would be cut
            ' short.
            cryptoStream.FlushFinalBlock()
            cryptoStream.Close()
            encryptedBytes = memoryStream.ToArray()
            ' Base64 lets the ciphertext be stored as text, and Desencriptar reverses it.
            Return Convert.ToBase64String(encryptedBytes)

        Catch ex As Exception

            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Recibe un string encriptado y retorna el string desencriptado.
    ''' </summary>
    ''' <param name="inputText">String encriptado.</param>
    ''' <returns>String desencriptado</returns>
    ''' <remarks></remarks>
    Public Shared Function Desencriptar(ByRef inputText As String) As String
        Try
            Cargar()
            ' Invalid Base64, a wrong key or bad padding throw, and the function then returns an
            ' empty string.
            Dim bytesToDecrypt As Byte() = Convert.FromBase64String(inputText)
            Dim decryptedString As String = String.Empty
            'create new instance of RijndaelManaged Class
            Dim aesProvider = New RijndaelManaged()
            Dim memoryStream = New MemoryStream(bytesToDecrypt)
            Dim cryptoStream = New CryptoStream(memoryStream, aesProvider.CreateDecryptor(_key, _iv), CryptoStreamMode.Read)
            ' The reader detects a byte-order mark and otherwise decodes as UTF-8, which matches
            ' the UTF-8 bytes that Encriptar encrypts.
            Dim streamReader = New StreamReader(cryptoStream, True)
            decryptedString = streamReader.ReadToEnd()

            Return decryptedString

        Catch ex As Exception

            Return ""
        End Try
    End Function

End Class
End Namespace
