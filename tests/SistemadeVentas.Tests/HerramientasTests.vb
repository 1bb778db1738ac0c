''' <summary>
''' The tools and security screens (FrmParametros, FrmPerfiles, FrmUsuarios, FrmAbreCierraMes,
''' FrmRegistro, FrmActualizacion) driven through their own controls on the demo database.
''' </summary>
Public Class HerramientasTests

    Private Shared Function Control(ByVal frm As Object, ByVal nombre As String) As Object
        Return frm.Controls.Find(nombre, True)(0)
    End Function

    <Fact>
    Public Sub Parametros_LoGrabadoEsLoQueLeeElProximoInicio()
        Using bd As New BaseDemo()
            Dim frm = bd.Formulario("FrmParametros")
            frm.Show()
            Assert.Equal("19", Control(frm, "TxtIva").Text)
            Control(frm, "TxtIva").Text = "18"
            Control(frm, "ChkFechaFija").Checked = True
            Control(frm, "TxtLarArt").Text = "12"
            Control(frm, "TxtDiasVal").Text = "30"
            Control(frm, "BtnGrabar").PerformClick()
            frm.Close()

            Dim ven = bd.Nuevo("ParametrosVen")
            Assert.True(ven.Leer())
            Assert.Equal("18", CStr(ven.moniva))
            Assert.Equal("1", CStr(ven.fechafija))
            Dim inv = bd.Nuevo("ParametrosInv")
            inv.Leer()
            Assert.Equal("12", CStr(inv.larart))
            Dim cot = bd.Nuevo("ClsParamCot")
            cot.Leer()
            Assert.Equal("30", CStr(cot.dias_val))
        End Using
    End Sub

End Class
