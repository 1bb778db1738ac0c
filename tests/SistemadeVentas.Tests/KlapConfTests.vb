''' <summary>
''' FrmKlapConf, as the ribbon's "Configuración Klap" opens it: it saves the terminal's settings (config.ini and
''' priKlapConf) and lists the terminal's Klap payments that the callback handler of 009 stores in Klap_Api.
''' </summary>
Public Class KlapConfTests

    <Fact>
    Public Sub KlapConf_GuardaLaTerminalYListaSusVentasAprobadas()
        Using bd As New BaseDemo()
            Dim ini = Path.GetTempFileName()
            ' The Klap connection is the company connection with its catalog name replaced, so the
            ' test's Klap_Api database lives on the same demo server.
            Dim klap = bd.StrCon.Replace("Prixus_76123456", "Klap_Api")
            Dim tabla = File.ReadAllText(Path.Combine(BaseDemo.Raiz(), "009_ZalvoFen", "Database", "Transaction_Callback.sql"))
            Using cn As New SqlClient.SqlConnection(klap)
                cn.Open()
                ' The script text is split on "GO" and only the part between its first and second
                ' GO is run, creating the callback table before rows go into it.
                Call New SqlClient.SqlCommand(tabla.Split({"GO"}, StringSplitOptions.None)(1), cn).ExecuteNonQuery()
                ' There are three callbacks: tx-1 is approved on T1, tx-2 is rejected on T1, and
                ' tx-3 is approved on T9. A filter on approved sales of terminal T1 should
                ' therefore keep tx-1 alone.
                Call New SqlClient.SqlCommand("INSERT INTO Transaction_Callback (id_transaccion, id_terminal, monto, estado, mensaje, fecha_callback, transaction_type, idContrato, idEmpresa) " &
                                              "VALUES ('tx-1', 'T1', 11900, 1, 'Aprobada', GETDATE(), 1, 1, 1), ('tx-2', 'T1', 2975, 0, 'Rechazada', GETDATE(), 1, 1, 1), ('tx-3', 'T9', 500, 1, 'Aprobada', GETDATE(), 1, 1, 1)", cn).ExecuteNonQuery()
            End Using
            Try
                Dim conf As Windows.Forms.Form = bd.Formulario("FrmKlapConf")
                bd.Variable("dirini") = ini
                bd.Variable("stringConnectionKlap") = klap
                ' The contract and company are 1, the same values as the seeded rows' idContrato
                ' and idEmpresa.
                bd.Variable("idContrato") = 1
                bd.Variable("idEmpresa") = 1
                conf.Show()
                ' Runs the form's non-public handler named boton & "_Click" through reflection,
                ' with a null sender and empty arguments, as a button press would.
                Dim clic = Sub(boton As String) conf.GetType().GetMethod(boton & "_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(conf, {Nothing, EventArgs.Empty})
                ' Reads the form's non-public instance field named with a leading underscore, to
                ' reach the controls from outside the form.
                Dim control = Function(nombre As String) conf.GetType().GetField("_" & nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(conf)
                control("TxtToken").Text = "tok-1"
                control("TxtOrigen").Text = "7"
                control("TxtIdTerminal").Text = "T1"
                control("TxtSupplierKey").Text = "sk-1"
                ' The save's message box is answered, and its text must report the configuration
                ' as saved.
                Assert.Contains("guardada correctamente", EstacionamientoTests.Contestando(Sub() clic("BtnGuardar")))
                Using cn As New SqlClient.SqlConnection(bd.StrCon)
                    cn.Open()
                    Assert.Equal("tok-1", New SqlClient.SqlCommand("SELECT token FROM priKlapConf WHERE idTerminal = 'T1'", cn).ExecuteScalar())
                End Using
                ' The same save also writes the terminal id into the temp file passed as dirini.
                Assert.Contains("ID_TERMINAL=T1", File.ReadAllText(ini))

                ' Venta, Aprobados: only the terminal's approved sale, and it may be annulled
                control("CmbFiltro").SelectedIndex = 1
                clic("BtnFiltrar")
                ' The grid is bound to a DataTable, so the filtered rows are read from it rather
                ' than from the grid's cells.
                Dim filas As DataTable = control("DgvDatos").DataSource
                Assert.Equal({"tx-1"}, filas.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("id_transaccion"))).ToArray())
                Assert.True(control("BtnAnular").Enabled)
                conf.Close()
            Finally
                ' The temp file is removed even when an assertion above fails.
                File.Delete(ini)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub KlapConf_GuardarUnaTerminalNoCambiaLasOtras()
        Using bd As New BaseDemo()
            Dim ini = Path.GetTempFileName()
            Try
                Dim conf As Windows.Forms.Form = bd.Formulario("FrmKlapConf")
                ' Only the ini path is set here; the save still writes priKlapConf on the company
                ' database, which the reads below check.
                bd.Variable("dirini") = ini
                conf.Show()
                Dim control = Function(nombre As String) conf.GetType().GetField("_" & nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(conf)
                ' Fills the four fields for a terminal and token, then presses Guardar, requiring
                ' the saved message each time.
                Dim guardar = Sub(terminal As String, token As String)
                                  control("TxtToken").Text = token
                                  control("TxtOrigen").Text = "7"
                                  control("TxtIdTerminal").Text = terminal
                                  control("TxtSupplierKey").Text = "sk"
                                  Assert.Contains("guardada correctamente", EstacionamientoTests.Contestando(Sub() conf.GetType().GetMethod("BtnGuardar_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(conf, {Nothing, EventArgs.Empty})))
                              End Sub
                guardar("T1", "tok-1")
                guardar("T2", "tok-2")
                ' Saving T1 again updates its row only.
                guardar("T1", "tok-3")
                Using cn As New SqlClient.SqlConnection(bd.StrCon)
                    cn.Open()
                    Assert.Equal("tok-3", New SqlClient.SqlCommand("SELECT token FROM priKlapConf WHERE idTerminal = 'T1'", cn).ExecuteScalar())
                    Assert.Equal("tok-2", New SqlClient.SqlCommand("SELECT token FROM priKlapConf WHERE idTerminal = 'T2'", cn).ExecuteScalar())
                End Using
                conf.Close()
            Finally
                File.Delete(ini)
            End Try
        End Using
    End Sub

End Class
