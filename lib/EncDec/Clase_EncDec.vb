''' <summary>
''' Cifra y descifra la contraseña que el lanzador pasa al programa en la línea de comandos
''' (cuarto campo de "tabla&amp;&amp;&amp;servidor&amp;&amp;&amp;usuario&amp;&amp;&amp;contraseña").
''' AES-256 en modo CBC con relleno PKCS7; la llave es el SHA-256 (UTF-8) de la clave dada en a().
''' El texto cifrado es base64 de: vector inicial (16 bytes) seguido de los datos cifrados.
''' </summary>
Public Class Clase_EncDec

    Private _llave As Byte()

    ''' <summary>Fija la clave con la que se cifra y descifra.</summary>
    Public Sub a(clave As String)
        Using sha As SHA256 = SHA256.Create()
            _llave = sha.ComputeHash(Encoding.UTF8.GetBytes(clave))
        End Using
    End Sub

    ''' <summary>Cifra el texto con la clave fijada en a(); devuelve base64.</summary>
    Public Function EncryptText(texto As String) As String
        Using aes As Aes = CrearAes()
            aes.GenerateIV()
            Using salida As New MemoryStream()
                salida.Write(aes.IV, 0, aes.IV.Length)
                Using cs As New CryptoStream(salida, aes.CreateEncryptor(), CryptoStreamMode.Write)
                    Dim datos = Encoding.UTF8.GetBytes(texto)
                    cs.Write(datos, 0, datos.Length)
                End Using
                Return Convert.ToBase64String(salida.ToArray())
            End Using
        End Using
    End Function

    ''' <summary>Descifra un texto hecho por EncryptText con la misma clave.</summary>
    Public Function DecryptText(texto As String) As String
        Dim bytes = Convert.FromBase64String(texto)
        Using aes As Aes = CrearAes()
            Dim iv(15) As Byte
            Array.Copy(bytes, iv, iv.Length)
            aes.IV = iv
            Using descifrador = aes.CreateDecryptor()
                Dim datos = descifrador.TransformFinalBlock(bytes, iv.Length, bytes.Length - iv.Length)
                Return Encoding.UTF8.GetString(datos)
            End Using
        End Using
    End Function

    Private Function CrearAes() As Aes
        If _llave Is Nothing Then Throw New InvalidOperationException("Falta la clave: llame a a(clave) primero.")
        Dim aes As Aes = Aes.Create()
        aes.Mode = CipherMode.CBC
        aes.Padding = PaddingMode.PKCS7
        aes.Key = _llave
        Return aes
    End Function

End Class
