''' <summary>
''' Checks that text encrypted by one Clase_EncDec after a(Clave) comes back from a second instance
''' prepared with the same a call, here as the fourth "&amp;&amp;&amp;"-separated field of a
''' launcher argument. It also checks that an instance prepared with another argument does not give
''' the text back, whether decryption throws or returns other text.
''' </summary>
Public Class ClaseEncDecTests

    ' The launcher argument as the README makes it: EncryptText with the key the program passes to a().
    Private Const Clave As String = "<CLAVE_ENCRIPTACION>"

    <Fact>
    Public Sub PasswordMadeForTheLauncherComesBackFromTheFourthField()
        Dim lanzador As New EncDec.Clase_EncDec
        lanzador.a(Clave)
        Dim argumento = "tabla&&&127.0.0.1&&&sa&&&" & lanzador.EncryptText("contraseña segura")

        Dim programa As New EncDec.Clase_EncDec
        programa.a(Clave)
        ' The server, user and encrypted text hold no "&&&", so Split gives exactly four fields
        ' and the encrypted text is campos(3).
        Dim campos = Split(argumento, "&&&")
        Assert.Equal(4, campos.Length)
        Assert.Equal("contraseña segura", programa.DecryptText(campos(3)))
    End Sub

    <Fact>
    Public Sub AnotherKeyDoesNotGiveThePassword()
        Dim lanzador As New EncDec.Clase_EncDec
        lanzador.a("otra clave")
        Dim cifrado = lanzador.EncryptText("contraseña segura")

        Dim programa As New EncDec.Clase_EncDec
        programa.a(Clave)
        Dim resultado As String = Nothing
        Try
            ' A CryptographicException counts as a failure, and resultado then stays Nothing,
            ' which also differs from the password.
            resultado = programa.DecryptText(cifrado)
        Catch ex As Security.Cryptography.CryptographicException
        End Try
        Assert.NotEqual("contraseña segura", resultado)
    End Sub

End Class
