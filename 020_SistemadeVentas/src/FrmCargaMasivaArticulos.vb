''' <summary>
''' Bulk article load from a text file, one article a line, fields separated by ";":
''' family;subfamily;code;description;barcode;unit;cost;price (a first line that starts with "codfam" is a
''' header). Each line is saved through Articulos.Grabar under the search code family+subfamily+code (an
''' existing one is updated) and its price in the chosen list through ClsListaPrecio; the grid shows each
''' line's result.
''' </summary>
Public Class FrmCargaMasivaArticulos

    Private Sub FrmCargaMasivaArticulos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DgvResultado.Columns.Add("codbus", "Código")
        DgvResultado.Columns.Add("nomart", "Descripción")
        DgvResultado.Columns.Add("estado", "Resultado")
    End Sub

    Public Sub Cargar(ByVal archivo As String)
        DgvResultado.Rows.Clear()
        For Each linea In IO.File.ReadAllLines(archivo, System.Text.Encoding.UTF8)
            If linea.Trim = "" OrElse linea.StartsWith("codfam", StringComparison.OrdinalIgnoreCase) Then Continue For
            Dim campos = (linea & ";;;;;;;").Split(";"c).Select(Function(x) x.Trim).ToArray()
            Dim art As New Articulos(StrCon)
            art.codbus = campos(0) & campos(1) & campos(2)
            DgvResultado.Rows.Add(art.codbus, campos(3), Grabar(art, campos))
        Next
    End Sub

    Private Function Grabar(ByVal art As Articulos, ByVal campos As String()) As String
        Dim subfamilia As New SubFamilias(StrCon)
        subfamilia.codfam = campos(0)
        subfamilia.codsub = campos(1)
        If campos(2) = "" OrElse campos(3) = "" Then Return "Error: falta código o descripción"
        If campos(0) = "" OrElse Not subfamilia.Leer() Then Return "Error: familia o subfamilia no existe"
        If Not IsNumeric(campos(5) & "0") OrElse Not IsNumeric(campos(6) & "0") OrElse Not IsNumeric(campos(7) & "0") Then Return "Error: unidad, costo o precio no numérico"
        art.codbar = campos(4)
        If art.codbar <> "" AndAlso art.CodigoBarraenUso() Then Return "Error: código de barra en uso"
        Dim existe = art.Leer()
        art.codfam = campos(0)
        art.codsub = campos(1)
        art.codart = campos(2)
        art.nomart = campos(3)
        art.codbar = campos(4)
        art.coduni = If(campos(5) = "", 1, CLng(campos(5)))
        art.costo = campos(6)
        art.precio = campos(7)
        If Not existe Then
            art.activo = 1
            art.fechaing = Format(Now, "yyyy-MM-dd")
        End If
        art.Grabar()
        If Not existe Then FrmMaestroArticulos.AsignaCodBus(art)
        If campos(7) <> "" Then
            Dim lista As New ClsListaPrecio(StrCon)
            lista.codigo = CInt(NumLista.Value).ToString
            lista.CodBus = art.codbus
            lista.PreLis = CDec(campos(7)).ToString(Globalization.CultureInfo.InvariantCulture)
            lista.ActualizaPrecio()
        End If
        Return If(existe, "Actualizado", "Creado")
    End Function

    Private Sub BtnCargar_Click(sender As Object, e As EventArgs) Handles BtnCargar.Click
        Using dialogo As New OpenFileDialog With {.Filter = "Texto (*.csv;*.txt)|*.csv;*.txt|Todos (*.*)|*.*"}
            If dialogo.ShowDialog() = DialogResult.OK Then Cargar(dialogo.FileName)
        End Using
    End Sub

    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        Me.Close()
    End Sub
End Class
