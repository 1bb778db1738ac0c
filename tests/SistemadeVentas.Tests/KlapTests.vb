''' <summary>
''' The Klap settings screen (FrmKlapConf, Herramientas): its save writes config.ini's [KLAP CONF] and the
''' priKlapConf row of the terminal, and refuses an empty field.
''' </summary>
Public Class KlapTests

    <Fact>
    Public Sub KlapConf_GrabaElIniYLaBaseYRechazaUnCampoVacio()
        Using bd As New BaseDemo()
            Dim ini = Path.GetTempFileName()
            Try
                bd.Variable("dirini") = ini
                Dim frm As Windows.Forms.Form = bd.Formulario("FrmKlapConf")
                frm.Show()
                Dim campo = Function(nombre As String) frm.Controls.Find(nombre, True)(0)
                campo("TxtToken").Text = "tok-1"
                campo("TxtOrigen").Text = "7"
                campo("TxtIdTerminal").Text = "T01"
                campo("TxtSupplierKey").Text = ""
                Dim avisos = CerrarAvisos(Sub() CType(campo("BtnGuardar"), Windows.Forms.Button).PerformClick())
                Assert.Equal(1, avisos)
                Assert.DoesNotContain("tok-1", File.ReadAllText(ini))
                campo("TxtSupplierKey").Text = "sk-9"
                CerrarAvisos(Sub() CType(campo("BtnGuardar"), Windows.Forms.Button).PerformClick())
                frm.Close()
                Assert.Contains("TOKEN=tok-1", File.ReadAllText(ini))
                Using cn As New Data.SqlClient.SqlConnection(bd.StrCon)
                    cn.Open()
                    Assert.Equal("tok-1|7|sk-9", CStr(New Data.SqlClient.SqlCommand("SELECT token + '|' + CAST(origen AS varchar(10)) + '|' + supplierKey FROM priKlapConf WHERE idTerminal = 'T01'", cn).ExecuteScalar()))
                End Using
            Finally
                File.Delete(ini)
            End Try
        End Using
    End Sub

    ''' <summary>Runs accion, closing the message boxes it opens; gives how many it closed.</summary>
    Private Shared Function CerrarAvisos(ByVal accion As Action) As Integer
        Dim cerrados = 0
        Dim reloj As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler reloj.Tick, Sub()
                                   For Each f In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form)().Where(Function(x) x.Modal).ToList()
                                       f.Close()
                                       cerrados += 1
                                   Next
                               End Sub
        reloj.Start()
        Try
            accion()
        Finally
            reloj.Stop()
        End Try
        Return cerrados
    End Function

End Class
