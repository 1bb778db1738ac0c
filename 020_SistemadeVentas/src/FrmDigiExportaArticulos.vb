''' <summary>
''' The article file for the scales: the articles of Articulos.grilla_Articulos with their gross price in the
''' chosen list, one line each, "code;description;price" (price in whole pesos), written to the file chosen.
''' </summary>
Public Class FrmDigiExportaArticulos

    Private Sub FrmDigiExportaArticulos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FrmListaPrecioRangos.CargaListas(CmbLista)
        TxtArchivo.Text = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "articulos_balanza.txt")
    End Sub

    ''' <summary>Writes the file; returns how many articles it holds.</summary>
    Public Function Exportar() As Integer
        Dim filtro As New Dictionary(Of String, String) From {
            {"bodega", "0"}, {"listaprecio", CStr(CmbLista.SelectedValue)}, {"caracteristica", "0"}, {"familia", "0"},
            {"subfamilia", "0"}, {"codbus", ""}, {"codbar", ""}, {"nomart", ""}, {"tipo", "1"}, {"comercio", "0"},
            {"estado", "0"}, {"codalt", ""}}
        Dim articulos = New Articulos(StrCon).grilla_Articulos(filtro).Tables(0)
        Dim lineas = articulos.Rows.Cast(Of DataRow)().Select(Function(r) r("codbus").ToString.Trim & ";" & r("nomart").ToString.Trim.Replace(";", ",") & ";" & Math.Round(CDec(r("precioVenta")), 0).ToString(Globalization.CultureInfo.InvariantCulture))
        IO.File.WriteAllLines(TxtArchivo.Text, lineas)
        Return articulos.Rows.Count
    End Function

    Private Sub BtnExportar_Click(sender As Object, e As EventArgs) Handles BtnExportar.Click
        If CmbLista.SelectedValue Is Nothing OrElse TxtArchivo.Text.Trim = "" Then Exit Sub
        Try
            Info_Msgbox(Exportar() & " artículos exportados a " & TxtArchivo.Text)
        Catch ex As Exception
            Alerta_Msgbox(ex.Message)
        End Try
    End Sub

    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        Me.Close()
    End Sub
End Class
