Imports System.Windows.Forms
''' <summary>
''' The article and price-list screens of 020 on the demo database: each form is created and shown as its
''' ribbon button does, driven through its own buttons, and the result read back from the database. The
''' messages the screens show are answered by Mensajes.
''' </summary>
Public Class ArticulosTests

    ''' <summary>Runs accion while every modal window it opens is answered by responde (its dialogs) or
    ''' closed (the program's message boxes); returns how many were closed.</summary>
    Private Shared Function Mensajes(ByVal accion As Action, Optional ByVal responde As Action(Of Form) = Nothing) As Integer
        ' Every 200 ms, while accion runs, the timer handles each modal form. A modal dialog or
        ' message box runs its own message loop, which is what lets Tick fire while PerformClick
        ' has not yet returned.
        Dim cerrados = 0
        Dim reloj As New Timer With {.Interval = 200}
        AddHandler reloj.Tick, Sub()
                                   ' The list is copied first because closing a form changes
                                   ' Application.OpenForms during the loop.
                                   For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                       ' responde runs again on the next tick for a dialog that is
                                       ' still open, so it should end by closing that dialog.
                                       If responde IsNot Nothing AndAlso f.GetType().Namespace = "Sistema_de_Ventas" Then
                                           responde(f)
                                       Else
                                           f.Close()
                                           cerrados += 1
                                       End If
                                   Next
                               End Sub
        reloj.Start()
        Try
            accion()
        Finally
            ' Stopped in Finally so that a failing action does not leave the timer closing forms
            ' during later code.
            reloj.Stop()
        End Try
        ' The count covers the whole action. For example, 1 means exactly one message box was
        ' shown and closed.
        Return cerrados
    End Function

    ''' <summary>
    ''' Each query opens its own connection to the demo database and returns the first column of the
    ''' first row.
    ''' </summary>
    Private Shared Function Valor(ByVal bd As BaseDemo, ByVal sql As String) As Object
        Using cn As New Data.SqlClient.SqlConnection(bd.StrCon)
            cn.Open()
            Return New Data.SqlClient.SqlCommand(sql, cn).ExecuteScalar()
        End Using
    End Function

    <Fact>
    Public Sub MaestroArticulos_CreaBuscaCambiaPrecioYElimina()
        Using bd As New BaseDemo()
            Dim frm = bd.Formulario("FrmMaestroArticulos")
            frm.Show()
            frm.Controls("TxtCodFam").Text = "01"
            frm.Controls("TxtCodSub").Text = "01"
            ' BtnNuevo proposes the next code within family 01 and subfamily 01. With 0101001 and
            ' 0101002 already in the demo data, that is "01" & "01" & "003".
            frm.Controls("BtnNuevo").PerformClick()
            Assert.Equal("0101003", frm.Controls("TxtCodBus").Text)
            ' The doubled quote is one quote character, so the saved name ends with 8".
            frm.Controls("TxtNomArt").Text = "ALICATE UNIVERSAL 8"""
            frm.Controls("CmbCodUni").SelectedValue = 2
            frm.Controls("TxtCosto").Text = "4000"
            frm.Controls("TxtPrecio").Text = "6500"
            Assert.Equal(1, Mensajes(Sub() frm.Controls("BtnGrabar").PerformClick()))
            Assert.Equal("ALICATE UNIVERSAL 8""", Valor(bd, "SELECT nomart FROM InvArticulos WHERE codbus = '0101003'"))
            Assert.Equal(2L, Convert.ToInt64(Valor(bd, "SELECT coduni FROM InvArticulos WHERE codbus = '0101003'")))
            ' The price typed on the form is stored as valor1 of list 1 for the new code.
            Assert.Equal(6500D, Convert.ToDecimal(Valor(bd, "SELECT valor1 FROM venListaDetalleRango WHERE codlis = 1 AND codbus = '0101003'")))
            frm.Close()

            Dim busca = bd.Formulario("FrmMaestroArticulos")
            busca.Show()
            busca.Consulta("0101003", False)
            Assert.Equal("ALICATE UNIVERSAL 8""", busca.Controls("TxtNomArt").Text)
            Assert.Equal("6500", busca.Controls("TxtPrecio").Text)
            Assert.Equal("HERRAMIENTAS", busca.Controls("LblNomFam").Text)
            ' The article has no image until the row below is inserted.
            Assert.Null(CType(busca.Controls("PictureBox1"), PictureBox).Image)
            Using cn As New Data.SqlClient.SqlConnection(bd.StrCon)
                cn.Open()
                ' Images live in a separate database, Prixus_76123456_ARCHIVOS. The image bytes
                ' are bound as @png from Base64.
                Dim cmd As New Data.SqlClient.SqlCommand("INSERT INTO Prixus_76123456_ARCHIVOS.dbo.invImagenesArticulo (codbus, idorden, principal, archivo) VALUES ('0101003', 1, 1, @png)", cn)
                cmd.Parameters.AddWithValue("@png", Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAAAEAAAABCAYAAAAfFcSJAAAADUlEQVR42mP8z8BQDwAEhQGAhKmMIQAAAABJRU5ErkJggg=="))
                cmd.ExecuteNonQuery()
            End Using
            ' The form read the images when it consulted the article, so CArgaImagen is called to
            ' load the one just inserted.
            busca.CArgaImagen()
            Assert.NotNull(CType(busca.Controls("PictureBox1"), PictureBox).Image)
            busca.Controls("TxtPrecio").Text = "7000"
            Mensajes(Sub() busca.Controls("BtnGrabar").PerformClick())
            Assert.Equal(7000D, Convert.ToDecimal(Valor(bd, "SELECT valor1 FROM venListaDetalleRango WHERE codlis = 1 AND codbus = '0101003'")))
            ' Saving an existing code updates its row: the count stays 1.
            Assert.Equal(1L, Convert.ToInt64(Valor(bd, "SELECT COUNT(*) FROM InvArticulos WHERE codbus = '0101003'")))

            Mensajes(Sub() busca.Controls("BtnBorrar").PerformClick())
            Assert.Equal(0L, Convert.ToInt64(Valor(bd, "SELECT COUNT(*) FROM InvArticulos WHERE codbus = '0101003'")))
            busca.Close()
        End Using
    End Sub

    <Fact>
    Public Sub MaestroArticulos_RechazaCodigoVacioYArticuloEnUso()
        Using bd As New BaseDemo()
            Dim frm = bd.Formulario("FrmMaestroArticulos")
            frm.Show()
            frm.Controls("TxtCodFam").Text = "01"
            frm.Controls("TxtCodSub").Text = "01"
            frm.Controls("TxtNomArt").Text = "SIN CODIGO"
            ' Without BtnNuevo the article has no code. The save shows one message and adds
            ' nothing, so only 0101001 and 0101002 remain besides EST.
            Assert.Equal(1, Mensajes(Sub() frm.Controls("BtnGrabar").PerformClick()))
            Assert.Equal(2L, Convert.ToInt64(Valor(bd, "SELECT COUNT(*) FROM InvArticulos WHERE codbus <> 'EST'")))

            frm.Consulta("0101001", False)
            ' Deleting 0101001 is refused with one message, and its row is still there.
            Assert.Equal(1, Mensajes(Sub() frm.Controls("BtnBorrar").PerformClick()))
            Assert.Equal(1L, Convert.ToInt64(Valor(bd, "SELECT COUNT(*) FROM InvArticulos WHERE codbus = '0101001'")))
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub MaestroArticulos_ImpuestoAdicionalGrabadoYLeido()
        Using bd As New BaseDemo()
            Dim frm = bd.Formulario("FrmMaestroArticulos")
            frm.Show()
            frm.Consulta("0101002", False)
            CType(frm.Controls("CmbImpAdi"), ComboBox).SelectedValue = "24"
            Assert.Equal("31,5 %", frm.Controls("LblValorImp").Text)
            frm.Controls("TxtImpBase").Text = "3"
            frm.Controls("TxtImpVariable").Text = "2"
            Mensajes(Sub() frm.Controls("BtnGrabar").PerformClick())
            frm.Close()
            Assert.Equal(24L, Convert.ToInt64(Valor(bd, "SELECT imp_adi FROM InvArticulos WHERE codbus = '0101002'")))
            Assert.Equal(3L, Convert.ToInt64(Valor(bd, "SELECT impbase FROM InvArticulos WHERE codbus = '0101002'")))
            ' grilla_Articulos reads all twelve keys. Each starts at "0", and then only families,
            ' list and code are narrowed to article 0101002 in list 1.
            Dim filtro = "bodega,listaprecio,caracteristica,familia,subfamilia,codbus,codbar,nomart,tipo,comercio,estado,codalt".Split(","c).ToDictionary(Function(k) k, Function(k) "0")
            filtro("familia") = "(TODAS)" : filtro("subfamilia") = "(TODAS)" : filtro("listaprecio") = "1"
            filtro("codbus") = "0101002" : filtro("codbar") = "" : filtro("nomart") = "" : filtro("codalt") = ""
            ' Nuevo creates the program's Articulos class. Its listing must show the saved tax
            ' code and the unit name.
            Dim listado = CType(bd.Nuevo("Articulos").grilla_Articulos(filtro), Data.DataSet).Tables(0).Rows(0)
            Assert.Equal(24L, Convert.ToInt64(listado("imp_adi")))
            Assert.Equal("UNIDAD", listado("nomuni"))

            Dim lee = bd.Formulario("FrmMaestroArticulos")
            lee.Show()
            lee.Consulta("0101002", False)
            ' The combo's values are strings, so the saved 24 is compared as "24".
            Assert.Equal("24", CType(lee.Controls("CmbImpAdi"), ComboBox).SelectedValue)
            Assert.Equal("2", lee.Controls("TxtImpVariable").Text)
            lee.Consulta("0101001", False)
            ' Consulting another article resets the combo to "0", so the previous article's tax
            ' does not carry over.
            Assert.Equal("0", CType(lee.Controls("CmbImpAdi"), ComboBox).SelectedValue)
            lee.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ArticuloImagenVsor_AbreEnLaPrincipalYRecorre()
        Using bd As New BaseDemo()
            Using cn As New Data.SqlClient.SqlConnection(bd.StrCon)
                cn.Open()
                For Each imagen In {"1, 0, 'FRENTE'", "2, 1, 'LADO'"}
                    ' Two images for 0101001: order 1 (FRENTE) not principal, and order 2 (LADO)
                    ' principal.
                    Dim cmd As New Data.SqlClient.SqlCommand("INSERT INTO Prixus_76123456_ARCHIVOS.dbo.invImagenesArticulo (codbus, idorden, principal, descripcion, archivo) VALUES ('0101001', " & imagen & ", @png)", cn)
                    cmd.Parameters.AddWithValue("@png", Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAAAEAAAABCAYAAAAfFcSJAAAADUlEQVR42mP8z8BQDwAEhQGAhKmMIQAAAABJRU5ErkJggg=="))
                    cmd.ExecuteNonQuery()
                Next
            End Using
            Dim frm = bd.Formulario("FrmMaestroArticulos")
            frm.Show()
            frm.Consulta("0101001", False)
            Dim foto = frm.Controls("PictureBox1")
            ' OnDoubleClick is protected, so it is called through reflection to raise DoubleClick
            ' as a user would.
            GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(foto, {EventArgs.Empty})
            Dim visor = Application.OpenForms.Cast(Of Form)().Single(Function(f) f.Name = "FormArticuloImagenVsor")
            ' The viewer opens on the principal image, the second of two. One step back reaches
            ' FRENTE, where BtnAnterior is disabled.
            Assert.Equal("2 de 2", visor.Controls.Find("LblPosicion", True)(0).Text)
            Assert.Equal("LADO", visor.Controls.Find("LblDescripcion", True)(0).Text)
            CType(visor.Controls.Find("BtnAnterior", True)(0), IButtonControl).PerformClick()
            Assert.Equal("FRENTE", visor.Controls.Find("LblDescripcion", True)(0).Text)
            Assert.False(visor.Controls.Find("BtnAnterior", True)(0).Enabled)
            visor.Close()
            frm.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Asks ClsListaPrecio for the price of one article in one list for a given quantity, as
    ''' computed by TraerPrecioRango, and returns PreLis.
    ''' </summary>
    Private Shared Function Precio(ByVal bd As BaseDemo, ByVal lista As Integer, ByVal codbus As String, ByVal cantidad As Decimal) As Decimal
        Dim precios = bd.Nuevo("ClsListaPrecio")
        precios.codigo = lista.ToString()
        precios.CodBus = codbus
        precios.cantidad = cantidad
        precios.TraerPrecioRango(0, 0)
        Return CDec(precios.PreLis)
    End Function

    <Fact>
    Public Sub ListaPrecioRangos_NuevaListaConRangosPorCantidad()
        Using bd As New BaseDemo()
            ' The 19 % VAT rate is set because gross values are derived from it. For example,
            ' 11000 × 1.19 = 13090 below.
            bd.Variable("porcentaje_iva") = 19
            Dim frm = bd.Formulario("FrmListaPrecioRangos")
            frm.Show()
            frm.Controls("TxtCodigo").Text = "2"
            frm.Consulta()
            frm.Controls("TxtNombre").Text = "MAYORISTA"
            Dim grilla As DataGridView = frm.Controls("DgvDetalle")
            Dim fila = grilla.Rows(grilla.Rows.Add())
            fila.Cells("codbus").Value = "0101001"
            ' Valor1 is the price from the first unit, and from quantity 10 (Rf2) Valor2 applies.
            ' So 1 unit costs 9000 and 12 units 8000 each.
            fila.Cells("Valor1").Value = 9000
            fila.Cells("Rf2").Value = 10
            fila.Cells("Valor2").Value = 8000
            ' The blank row after the filled one is not saved: the detail count below stays 1.
            grilla.Rows.Add()
            Mensajes(Sub() frm.Controls("BtnGrabar").PerformClick())
            Assert.Equal("MAYORISTA", Valor(bd, "SELECT nomlis FROM venListaEncabezadoRango WHERE codlis = 2"))
            Assert.Equal(1L, Convert.ToInt64(Valor(bd, "SELECT COUNT(*) FROM venListaDetalleRango WHERE codlis = 2")))
            Assert.Equal(9000D, Precio(bd, 2, "0101001", 1))
            Assert.Equal(8000D, Precio(bd, 2, "0101001", 12))
            ' After saving, the grid shows the article name looked up from the code.
            Assert.Equal("MARTILLO CARPINTERO 16 OZ", grilla.Rows(0).Cells("nomart").Value)
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ListaPrecioRangos_ReajusteDiezPorCiento()
        Using bd As New BaseDemo()
            bd.Variable("porcentaje_iva") = 19
            Dim frm = bd.Formulario("FrmListaPrecioRangos")
            frm.Show()
            frm.Controls("TxtCodigo").Text = "1"
            frm.Consulta()
            ' The adjustment dialog is filled in and accepted through responde. Its ButtonX1 click
            ' is expected to close it.
            Mensajes(Sub() frm.Controls("BtnReajuste").PerformClick(),
                     Sub(f)
                         CObj(f.Controls("TxtValor")).Value = 10
                         CObj(f.Controls("CheckBoxX1")).Checked = True
                         CType(f.Controls("ButtonX1"), Button).PerformClick()
                     End Sub)
            Mensajes(Sub() frm.Controls("BtnGrabar").PerformClick())
            ' A 10 % raise takes 10000 to 11000 and 2500 to 2750.
            Assert.Equal(11000D, Precio(bd, 1, "0101001", 1))
            Assert.Equal(2750D, Precio(bd, 1, "0101002", 1))
            Assert.Equal(13090D, Convert.ToDecimal(Valor(bd, "SELECT valorBruto1 FROM venListaDetalleRango WHERE codlis = 1 AND codbus = '0101001'")))
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ArticulosEquivalentes_EnlazaYLista()
        Using bd As New BaseDemo()
            Dim frm = bd.Formulario("FrmArticulosEquivalentes")
            frm.Show()
            frm.Controls("TxtCodigo").Text = "0101001"
            frm.Controls("TxtEquivalente").Text = "0101002"
            ' -1 stays if the help dialog never opens, so the assert fails.
            Dim listados = -1
            Mensajes(Sub() frm.Controls("BtnAgregar").PerformClick(),
                     Sub(f)
                         listados = CType(f.Controls.Find("dgvAyuda", True)(0), DataGridView).Rows.Count
                         f.Close()
                     End Sub)
            Assert.Equal(1, listados)
            ' The link is stored with the article as codequivalente and the equivalent as codbus.
            Assert.Equal("0101002", Valor(bd, "SELECT codbus FROM invArticuloEquivalente WHERE codequivalente = '0101001'"))

            frm.Controls("TxtEquivalente").Text = "0101001"
            ' Linking an article to itself is refused with one message, and the table keeps its
            ' one link.
            Assert.Equal(1, Mensajes(Sub() frm.Controls("BtnAgregar").PerformClick()))
            Assert.Equal(1L, Convert.ToInt64(Valor(bd, "SELECT COUNT(*) FROM invArticuloEquivalente")))
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub CargaMasivaArticulos_CreaLosValidosYSenalaElResto()
        Using bd As New BaseDemo()
            Dim archivo = Path.GetTempFileName()
            ' A header line and four rows separated by semicolons. Two rows have no bar code, and
            ' the last one uses family 09, which does not exist.
            File.WriteAllLines(archivo, {"codfam;codsub;codart;nomart;codbar;coduni;costo;precio",
                                         "01;01;010;LLAVE PUNTA 10 MM;7800000000100;1;1500;2990",
                                         "01;01;011;LLAVE PUNTA 11 MM;;1;1600;3190",
                                         "01;01;012;HUINCHA 5 M;;2;2000;4500",
                                         "09;01;013;SIN FAMILIA;;1;100;200"})
            Dim frm = bd.Formulario("FrmCargaMasivaArticulos")
            frm.Show()
            ' Cargar has finished with the file when it returns, so the file can be deleted before
            ' the grid is read.
            frm.Cargar(archivo)
            File.Delete(archivo)
            Dim grilla As DataGridView = frm.Controls("DgvResultado")
            Assert.Equal({"Creado", "Creado", "Creado", "Error: familia o subfamilia no existe"},
                         grilla.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("estado").Value)).ToArray())
            ' The code is built as codfam & codsub & codart, here "01" & "01" & "012".
            Assert.Equal("HUINCHA 5 M", Valor(bd, "SELECT nomart FROM InvArticulos WHERE codbus = '0101012' AND coduni = 2"))
            Assert.Equal(3190D, Convert.ToDecimal(Valor(bd, "SELECT valor1 FROM venListaDetalleRango WHERE codlis = 1 AND codbus = '0101011'")))
            ' The 2 demo articles plus the 3 created give 5, leaving out EST.
            Assert.Equal(5L, Convert.ToInt64(Valor(bd, "SELECT COUNT(*) FROM InvArticulos WHERE codbus <> 'EST'")))
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub EtiquetasArticulo_DosArticulosConPrecioYCopias()
        Using bd As New BaseDemo()
            Dim frm = bd.Formulario("FrmEtiquetasArticulo")
            frm.Show()
            frm.Controls("TxtCodigos").Text = "0101001, 0101002"
            ' Two copies of each label, so each article name appears twice in the rendered pages.
            CObj(frm.Controls("NumCantidad")).Value = 2
            frm.Controls("BtnImprimir").PerformClick()
            Dim visor = Application.OpenForms.Cast(Of Form)().Single(Function(f) f.GetType().Name = "FrmVisorStimulsoft")
            Dim report = CObj(visor.Controls.Find("StiViewerControl1", True)(0)).Report
            Dim textos As New List(Of String)
            For Each pagina In report.RenderedPages
                For Each componente In pagina.Components
                    ' Only components that have a Text property are read, through late binding.
                    If componente.GetType().GetProperty("Text") IsNot Nothing Then textos.Add(CStr(componente.Text))
                Next
            Next
            Dim todo = String.Join("|", textos)
            Assert.Equal(2, textos.Where(Function(t) t = "MARTILLO CARPINTERO 16 OZ").Count())
            Assert.Equal(2, textos.Where(Function(t) t = "DESTORNILLADOR PALETA 6 MM").Count())
            ' 0101001's gross price, 10000 × 1.19 = 11900, printed with a dot as the thousands
            ' separator. All the texts are shown if the check fails.
            Assert.True(todo.Contains("11.900"), todo)
            visor.Close()
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Ubicaciones_LasDelArticulo()
        Using bd As New BaseDemo()
            Dim frm = bd.Formulario("AyuUbicaciones")
            ' The article code goes in Tag before Show, so it is in place when the form loads its
            ' grid.
            frm.Tag = "0101001"
            frm.Show()
            Dim grilla = CType(frm.Controls("dgvAyuda"), DataGridView)
            Assert.Equal({"PASILLO A ESTANTE 1", "PASILLO B ESTANTE 2"}, grilla.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("descripcion").Value)).ToArray())
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SeriesLotes_SaldoPorLote()
        Using bd As New BaseDemo()
            Dim frm = bd.Formulario("AyuConsultaSeriesLotes")
            ' As with Tag above, CODBUS is set before Show so the form loads that article's lots.
            frm.CODBUS = "0101002"
            frm.Show()
            Dim grilla = CType(frm.Controls("dgvAyuda"), DataGridView)
            Assert.Equal(1, grilla.Rows.Count)
            Assert.Equal(70D, Convert.ToDecimal(grilla.Rows(0).Cells("saldo").Value))
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Articulo_BorradoYGrabadoOtraVez_QuedaConSuNombreAlternativo()
        Using bd As New BaseDemo()
            ' The Articulos class is given the demo connection through the program variable
            ' StrCon.
            bd.Variable("StrCon") = bd.StrCon
            Dim art = bd.Nuevo("Articulos")
            art.codbus = "0101002"
            Assert.True(art.Leer(False))
            art.Borrar()
            art.nomart2 = "ALTERNATIVO"
            ' Grabar on the same object after Borrar writes the row again, now with nomart2 set.
            Assert.True(art.Grabar())
            ' The row is found by its code parts, family 01, subfamily 01 and article 002, rather
            ' than by codbus.
            Assert.Equal("ALTERNATIVO", Valor(bd, "SELECT nomart2 FROM InvArticulos WHERE codfam = '01' AND codsub = '01' AND codart = '002'"))
        End Using
    End Sub

    <Fact>
    Public Sub ListaPrecioHistorico_PrecioAnteriorYActual()
        Using bd As New BaseDemo()
            Dim frm = bd.Formulario("FrmListaPrecioHistorico")
            Dim precios = bd.Nuevo("ClsListaPrecio")
            precios.codigo = "1"
            precios.CodBus = "0101001"
            precios.PreLis = "12000"
            ' ActualizaPrecio changes list 1's price for 0101001 from 10000 to 12000, which leaves
            ' a history entry.
            precios.ActualizaPrecio()
            frm.Show()
            frm.Controls("TxtCodBus").Text = "0101001"
            frm.Consulta()
            Dim grilla = CType(frm.Controls("DgvHistorico"), DataGridView)
            ' The history lists the newest price first.
            Assert.Equal({12000D, 10000D}, grilla.Rows.Cast(Of DataGridViewRow)().Select(Function(r) Convert.ToDecimal(r.Cells("neto").Value)).ToArray())
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ListaPrecioResumen_VigenciaYLineas()
        Using bd As New BaseDemo()
            ' Giving 0101001 a second range from quantity 10 makes it show 2 ranges.
            bd.Ejecutar("UPDATE venListaDetalleRango SET rf2 = 10, valor2 = 9000 WHERE codlis = 1 AND codbus = '0101001'")
            Dim frm = bd.Formulario("FrmListaPrecioResumen")
            frm.Show()
            frm.Consulta()
            Assert.Equal("Vigencia: 01-01-2026 - 31-12-2026", frm.Controls("LblVigencia").Text)
            Dim grilla = CType(frm.Controls("DgvResumen"), DataGridView)
            Assert.Equal({"0101002:1", "EST:1", "0101001:2"}, grilla.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("codbus").Value & ":" & r.Cells("rangos").Value).ToArray())
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub DigiExportaArticulos_ArchivoParaLaBalanza()
        Using bd As New BaseDemo()
            Dim frm = bd.Formulario("FrmDigiExportaArticulos")
            frm.Show()
            Dim archivo = Path.GetTempFileName()
            frm.Controls("TxtArchivo").Text = archivo
            ' Exportar returns the number of lines written, one per article. Each line is
            ' code;name;price, e.g. 2500 × 1.19 = 2975 for 0101002.
            Assert.Equal(3, frm.Exportar())
            Assert.Equal({"0101002;DESTORNILLADOR PALETA 6 MM;2975", "EST;ESTACIONAMIENTO MINUTO;30", "0101001;MARTILLO CARPINTERO 16 OZ;11900"}, File.ReadAllLines(archivo))
            File.Delete(archivo)
            frm.Close()
        End Using
    End Sub

End Class
