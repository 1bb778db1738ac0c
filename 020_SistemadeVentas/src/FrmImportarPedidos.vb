''' <summary>
''' Imports orders from a text file, one line per order line: client RUT; purchase order; article code; quantity;
''' net unit price, separated by ";" (a first line that does not start with a number is a header). The lines of
''' one client and purchase order make one order, numbered after the last one and saved through ClsPedido; a
''' purchase order already in an order of that client (ClsPedido.OrdenEnUso), an unknown client or article
''' leaves its order out.
''' </summary>
Public Class FrmImportarPedidos
    Private dtArchivo As DataTable

    Private Sub BtnArchivo_Click(sender As Object, e As EventArgs) Handles BtnArchivo.Click
        Using dialogo As New OpenFileDialog With {.Filter = "Archivos de texto (*.csv;*.txt)|*.csv;*.txt|Todos (*.*)|*.*"}
            If dialogo.ShowDialog(Me) <> DialogResult.OK Then Return
            TxtArchivo.Text = dialogo.FileName
        End Using
        Leer(TxtArchivo.Text)
    End Sub

    ''' <summary>Reads the file into the grid, with an empty result column.</summary>
    Public Sub Leer(ByVal ruta As String)
        dtArchivo = New DataTable
        For Each col In {"rut", "orden_compra", "codbus", "cantidad", "precio", "resultado"}
            dtArchivo.Columns.Add(col, GetType(String))
        Next
        For Each linea In IO.File.ReadAllLines(ruta, System.Text.Encoding.UTF8)
            Dim campos = linea.Split(";"c)
            If campos.Length < 5 OrElse Not IsNumeric(campos(0)) Then Continue For
            dtArchivo.Rows.Add(campos(0).Trim, campos(1).Trim, campos(2).Trim, campos(3).Trim, campos(4).Trim, "")
        Next
        DgvImportar.DataSource = dtArchivo
    End Sub

    Private Sub BtnImportar_Click(sender As Object, e As EventArgs) Handles BtnImportar.Click
        If dtArchivo Is Nothing OrElse dtArchivo.Rows.Count = 0 Then
            Alerta_Msgbox("Seleccione un archivo con pedidos", "Importar Pedidos")
            Return
        End If
        Info_Msgbox(Importar() & " pedidos importados", "Importar Pedidos")
    End Sub

    ''' <summary>Saves one order per client and purchase order of the grid; returns how many were saved.</summary>
    Public Function Importar() As Integer
        Dim importados As Integer = 0
        Dim inv = Globalization.CultureInfo.InvariantCulture
        For Each grupo In dtArchivo.Rows.Cast(Of DataRow).Where(Function(r) r("resultado").ToString = "").GroupBy(Function(r) r("rut").ToString & ";" & r("orden_compra").ToString)
            Dim filas = grupo.ToList()
            Dim pedido As New ClsPedido(StrCon) With {.coddoc = "2"}
            pedido.UltimoDocto()
            pedido.numdoc = (Val(pedido.numdoc) + 1).ToString
            pedido.cliente = CLng(filas(0)("rut")).ToString
            pedido.orden_compra = filas(0)("orden_compra").ToString.Replace("'", "")
            Dim error_ As String = ""
            Dim cliente As Object
            Using cn As New SqlClient.SqlConnection(StrCon)
                Dim cmd As New SqlClient.SqlCommand("SELECT nomcte FROM conCtacte WHERE rutcte = @rut", cn)
                cmd.Parameters.AddWithValue("@rut", CLng(pedido.cliente))
                cn.Open()
                cliente = cmd.ExecuteScalar()
            End Using
            Dim enUso As Object = 0
            If cliente Is Nothing Then error_ = "Cliente no existe"
            If error_ = "" AndAlso pedido.OrdenEnUso(enUso) Then error_ = "O.C. en uso en pedido " & enUso.ToString
            Dim neto As Decimal = 0
            For Each fila In filas
                pedido.cod_articulo = fila("codbus").ToString.Replace("'", "")
                If error_ = "" AndAlso (Not pedido.LeerNomArtImport() OrElse Not IsNumeric(fila("cantidad")) OrElse Not IsNumeric(fila("precio"))) Then
                    error_ = "Línea inválida: " & fila("codbus").ToString
                End If
                If error_ = "" Then neto += Math.Round(Decimal.Parse(fila("cantidad"), inv) * Decimal.Parse(fila("precio"), inv), 0)
            Next
            If error_ <> "" Then
                filas.ForEach(Sub(f) f("resultado") = error_)
                Continue For
            End If
            Dim iva = Math.Round(neto * 0.19D, 0)
            pedido.fecha_ingreso = Today.ToString("yyyyMMdd")
            pedido.FechaValidez = pedido.fecha_ingreso
            pedido.fechatermino = pedido.fecha_ingreso
            pedido.sucursal = "0" : pedido.cantidad_dias = "0" : pedido.descuentoglo = "0" : pedido.poriva = "19"
            pedido.estado = "0" : pedido.utm = "0" : pedido.origen = 0
            pedido.precio = (neto + iva).ToString(inv)
            pedido.mon_iva = iva.ToString(inv)
            If Not pedido.Grabar(True, False) Then
                filas.ForEach(Sub(f) f("resultado") = "No se pudo grabar")
                Continue For
            End If
            Dim numlin As Integer = 0
            For Each fila In filas
                numlin += 1
                pedido.numlin = numlin
                pedido.cod_articulo = fila("codbus").ToString.Replace("'", "")
                pedido.LeerNomArtImport()
                pedido.cantidad = Decimal.Parse(fila("cantidad"), inv).ToString(inv)
                pedido.precio = Decimal.Parse(fila("precio"), inv).ToString(inv)
                pedido.fechaentrega = pedido.fecha_ingreso
                pedido.Grabar_Detalle()
                fila("resultado") = "Pedido " & pedido.numdoc
            Next
            importados += 1
        Next
        Return importados
    End Function
End Class
