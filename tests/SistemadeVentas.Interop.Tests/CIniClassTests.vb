''' <summary>
''' Tests CIniClass on a config.ini written fresh in a private temporary folder for each test and
''' deleted in Dispose. LeeIni returns trimmed file values or the given default. GrabaIni changes,
''' adds to and creates sections while leaving the rest of the file as it was.
''' </summary>
Public Class CIniClassTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a new instance for each test, so every test gets its own folder and untouched
    ''' file.
    ''' </summary>
    Private ReadOnly carpeta As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
    Private ReadOnly archivo As String

    Public Sub New()
        Directory.CreateDirectory(carpeta)
        ' The program names its file as My.Application.Info.DirectoryPath & "\config.ini".
        archivo = carpeta & "\config.ini"
        ' The IMPRESORA line keeps spaces around "=" and a trailing space, so the tests see the
        ' value trimmed on read and left unchanged on rewrite.
        File.WriteAllText(Path.Combine(carpeta, "config.ini"),
            "[DEFAULT]" & vbCrLf & "IMPRESORA = EPSON TM-T20 " & vbCrLf & vbCrLf &
            "[INICIO]" & vbCrLf & "CARGA_INICIAL=1" & vbCrLf)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(carpeta, True)
    End Sub

    <Fact>
    Public Sub LeeIni_ReturnsTheFileValueOrTheDefault()
        Dim ini As New CIniClass(archivo)
        Assert.Equal("EPSON TM-T20", ini.LeeIni("DEFAULT", "IMPRESORA"))
        ' Section and key given in lower case still find INICIO and CARGA_INICIAL.
        Assert.Equal("1", ini.LeeIni("inicio", "carga_inicial", "0"))
        ' Neither the SENSORBD section nor the UNIDAD_EXPORTACION key exists, so the defaults are
        ' returned.
        Assert.Equal("5", ini.LeeIni("SENSORBD", "TIME", "5"))
        Assert.Equal("c", ini.LeeIni("INICIO", "UNIDAD_EXPORTACION", "c"))
    End Sub

    <Fact>
    Public Sub GrabaIni_IsReadBackAndKeepsTheOtherValues()
        Dim ini As New CIniClass With {.Archivo = archivo}
        ini.GrabaIni("INICIO", "CARGA_INICIAL", "0")
        ini.GrabaIni("DEFAULT", "INF_ERRORES", "1")
        ini.GrabaIni("SENSORBD", "TIME", "30")

        Assert.Equal("0", ini.LeeIni("INICIO", "CARGA_INICIAL"))
        Assert.Equal("1", ini.LeeIni("DEFAULT", "INF_ERRORES"))
        Assert.Equal("30", ini.LeeIni("SENSORBD", "TIME"))
        Assert.Equal("EPSON TM-T20", ini.LeeIni("DEFAULT", "IMPRESORA"))
        ' The changed value is rewritten in place. The new key goes at the end of its section,
        ' before the blank line, and the new section is added at the end of the file. The
        ' untouched IMPRESORA line keeps its original spacing.
        Assert.Equal(
            "[DEFAULT]" & vbCrLf & "IMPRESORA = EPSON TM-T20 " & vbCrLf & "INF_ERRORES=1" & vbCrLf & vbCrLf &
            "[INICIO]" & vbCrLf & "CARGA_INICIAL=0" & vbCrLf & "[SENSORBD]" & vbCrLf & "TIME=30" & vbCrLf,
            File.ReadAllText(Path.Combine(carpeta, "config.ini")))
    End Sub
End Class
