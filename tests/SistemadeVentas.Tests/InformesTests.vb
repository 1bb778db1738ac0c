''' <summary>
''' The report screens and the Informe options: each opens its compiled report of the program's
''' Informes folder in FrmVisorStimulsoft, rendered from the screen's values over the demo sales
''' documents (dated the day the scripts load).
''' </summary>
Public Class InformesTests

    ''' <summary>The windows the program has open (System.Windows.Forms.Application.OpenForms).</summary>
    Private Shared Function Abiertas() As List(Of Object)
        Dim formularios = AppDomain.CurrentDomain.GetAssemblies().First(Function(a) a.GetName().Name = "System.Windows.Forms")
        Dim lista = formularios.GetType("System.Windows.Forms.Application").GetProperty("OpenForms").GetValue(Nothing)
        Return CType(lista, IEnumerable).Cast(Of Object).ToList()
    End Function

    ''' <summary>A control of a screen (a Friend WithEvents member) by name.</summary>
    Private Shared Function Control(ByVal pantalla As Object, ByVal nombre As String) As Object
        Return pantalla.GetType().GetProperty(nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(pantalla)
    End Function

    ''' <summary>
    ''' Runs accion (a click that opens a report) and gives the viewer it opened: its title and the texts
    ''' of the report's rendered pages, one line each. The viewer and the screen are closed after.
    ''' </summary>
    Private Shared Function Visor(ByVal pantalla As Object, ByVal accion As Action) As String
        Dim antes = Abiertas()
        accion()
        Dim nuevo = Abiertas().Single(Function(f) f.GetType().Name = "FrmVisorStimulsoft" AndAlso Not antes.Contains(f))
        Dim textos As New List(Of String) From {CStr(nuevo.Text)}
        For Each pagina In Control(nuevo, "StiViewerControl1").Report.RenderedPages
            For Each componente In pagina.Components
                If componente.GetType().Name = "StiText" Then textos.Add(CStr(componente.Text))
            Next
        Next
        nuevo.Close()
        If pantalla IsNot Nothing Then pantalla.Close()
        Return String.Join(vbLf, textos)
    End Function

    <Fact>
    Public Sub VentasAcumuladasPorVendedor_MuestraLasVentasDelAñoDeCadaVendedor()
        Using bd As New BaseDemo()
            Dim f = bd.Formulario("FrmVentasAcumulasVendedor")
            f.Show()
            Dim texto = Visor(f, Sub() Control(f, "BtnImprimir").PerformClick())
            Assert.Contains("MATRIZ DE VENTAS POR VENDEDOR", texto)
            Assert.Contains("1 - ANA ROJAS", texto)
            Assert.Contains("2 - PEDRO SOTO", texto)
            Assert.Contains("140.000", texto)
        End Using
    End Sub

    <Fact>
    Public Sub VentasAcumuladasPorAño_MuestraUnaFilaPorAñoConSuTotal()
        Using bd As New BaseDemo()
            Dim f = bd.Formulario("FrmVentasAcumuladasAños")
            f.Show()
            Dim texto = Visor(f, Sub() Control(f, "BtnImprimir").PerformClick())
            Assert.Contains("MATRIZ DE VENTAS ANUALES", texto)
            Assert.Contains(vbLf & Today.Year & vbLf, texto)
            Assert.Contains("210.000", texto)
        End Using
    End Sub

    <Fact>
    Public Sub VentasPorVendedor_TotalizaCadaVendedorPorArticulo()
        Using bd As New BaseDemo()
            Dim f = bd.Formulario("FrmVentasPorVendedor")
            f.Show()
            Dim texto = Visor(f, Sub() Control(f, "BtnImprimir").PerformClick())
            Assert.Contains("Vendedor: 1 - ANA ROJAS", texto)
            Assert.Contains("Vendedor: 2 - PEDRO SOTO", texto)
            Assert.Contains("TOTAL FINAL", texto)
            Assert.Contains("175.000", texto)
        End Using
    End Sub

    <Fact>
    Public Sub VentasPorArticulo_MuestraSoloLasLineasDelArticulo()
        Using bd As New BaseDemo()
            Dim f = bd.Formulario("FrmVentasporArticulo")
            f.Show()
            Control(f, "TxtArticulo").Text = "0101002"
            Dim texto = Visor(f, Sub() Control(f, "BtnImprimir").PerformClick())
            Assert.Contains("DESTORNILLADOR PALETA 6 MM", texto)
            Assert.DoesNotContain("MARTILLO", texto)
            Assert.Contains("1002", texto)
        End Using
    End Sub

    <Fact>
    Public Sub MargenVentas_MuestraVentaCostoYMargenDelPeriodo()
        Using bd As New BaseDemo()
            Dim f = bd.Formulario("FrmMargenVentas")
            f.Show()
            Dim texto = Visor(f, Sub() Control(f, "BtnImprimir").PerformClick())
            Assert.Contains("TOTAL INFORME", texto)
            ' sales 175.000, cost 99.600: margin 75.400
            Assert.Contains("175.000", texto)
            Assert.Contains("75.400", texto)
        End Using
    End Sub

    <Fact>
    Public Sub ListaDePrecios_MuestraLosPreciosDeLaLista()
        Using bd As New BaseDemo()
            Dim f = bd.Formulario("AyuListaPreciosInf")
            f.Show()
            Control(f, "CmbLista").SelectedValue = 1
            Dim texto = Visor(f, Sub() Control(f, "BtnImprimir").PerformClick())
            Assert.Contains("Informe Lista de Precios", texto)
            Assert.Contains("DESTORNILLADOR PALETA 6 MM", texto)
            Assert.Contains("11.900,00", texto)
        End Using
    End Sub

    <Fact>
    Public Sub EstadisticaPorVendedor_CuentaYSumaCotizacionesPedidosYVentas()
        Using bd As New BaseDemo()
            Dim f = bd.Formulario("FrmEstPorVendedor")
            f.Show()
            Dim texto = Visor(f, Sub() Control(f, "BtnImprimir").PerformClick())
            ' PEDRO SOTO: quotes 102 and 104 (70.000), order 201 (50.000), sales 501 and 1003 (70.000)
            Assert.Contains("PEDRO SOTO" & vbLf & "50000" & vbLf & "2" & vbLf & "70000" & vbLf & "2" & vbLf & "70000" & vbLf & "1", texto)
            Assert.Contains("Totales", texto)
        End Using
    End Sub

End Class
