''' <summary>
''' Points PRINTER_SPOOL_DIR at a new temporary folder and checks that each OpenCashdrawer call
''' appends the same five bytes to "&lt;printer name&gt;.prn" there, so two calls give the sequence
''' twice. The variable is cleared and the folder deleted afterwards.
''' </summary>
Public Class ClsUtilpvtTests

    <Fact>
    Public Sub OpenCashdrawer_SendsTheDrawerPulseToThePrinter()
        Dim carpeta As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(carpeta)
        Environment.SetEnvironmentVariable("PRINTER_SPOOL_DIR", carpeta)
        Try
            Dim util As New ClsUtilpvt
            util.OpenCashdrawer("Caja 1")
            util.OpenCashdrawer("Caja 1")

            Dim pulso As Byte() = {&H1B, AscW("p"), 0, AscW("@"), AscW("@")}
            Assert.Equal(pulso.Concat(pulso), File.ReadAllBytes(Path.Combine(carpeta, "Caja 1.prn")))
        Finally
            Environment.SetEnvironmentVariable("PRINTER_SPOOL_DIR", Nothing)
            Directory.Delete(carpeta, True)
        End Try
    End Sub
End Class
