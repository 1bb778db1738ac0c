''' <summary>
''' Price-check form for the checkout: the operator types or scans a code and presses Enter or Tab,
''' and ProcesarCodigo shows the article's name, price and codes. Weighing-scale EAN-13 labels can
''' be decoded so that the price comes from the barcode itself and the lookup uses the configured
''' scale article. Otherwise the price is read from the price list set in codLista. After every
''' attempt, whether it succeeds or fails, the input box is cleared and gets focus again, ready for
''' the next scan, and Escape closes the form.
''' </summary>
Public Class FrmConsultaPrecioCaja

    Const TITULO As String = "Consulta de Precio"

    ''' <summary>
    ''' Price list number. It is passed as text to the price-list object for each lookup.
    ''' </summary>
    Public Property codLista As Integer = 1
    Public Property articuloBalanza As String = ""
    ''' <summary>
    ''' Scale-label decoding runs only when this is 1 and articuloBalanza is not empty.
    ''' </summary>
    Public Property usaEan13Balanza As Integer = 0
    Public Property noBusquedaAlternativa As Integer = 0

    Private unArticulo As Articulos
    Private unaListaPrecio As ClsListaPrecio

    Private Sub FrmConsultaPrecioCaja_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblnombrefantasia.Text = "<b>" & FrmMenuPrincipal.unRegistro.nombrefantasia.ToUpper & "</b>"
            unArticulo = New Articulos(StrCon)
            unaListaPrecio = New ClsListaPrecio(StrCon)
            LimpiarResultado()
            TxtCodigo.Clear()
        Catch ex As Exception
            Log(dirdellog, "FrmConsultaPrecioCaja.Load: " & ex.Message, Nothing, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
            Alerta_Msgbox("Error al abrir la consulta de precio: " & ex.Message, TITULO)
        End Try
    End Sub

    Private Sub FrmConsultaPrecioCaja_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        DevolverFoco()
    End Sub

    Private Sub FrmConsultaPrecioCaja_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub TxtCodigo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtCodigo.KeyDown
        If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Tab Then
            ' Consumes the key so no character or beep reaches the text box.
            e.SuppressKeyPress = True
            ProcesarCodigo()
        End If
    End Sub

    Private Sub ProcesarCodigo()
        Dim codigo As String = TxtCodigo.Text.Trim
        Try
            ' Blocks typing while the lookup runs. The Finally block always undoes this, even on
            ' the early Exit Sub for an empty code.
            TxtCodigo.ReadOnly = True

            If codigo = "" Then Exit Sub
            LimpiarResultado()

            Dim precioBalanza As Decimal = 0D
            Dim usarPrecioBalanza As Boolean = False
            If usaEan13Balanza = 1 AndAlso codigo.Length = 13 AndAlso articuloBalanza <> "" Then
                ' Example: "2500001012345" starts with "25", and the five characters from index 7
                ' are "01234", so the price is 1234. Digits 2 to 6 and the last digit are not
                ' read.
                If codigo.Substring(0, 2) = "25" AndAlso IsNumeric(codigo.Substring(7, 5)) Then
                    precioBalanza = CDec(codigo.Substring(7, 5))
                    ' Every scale label resolves to the single configured article, whatever its
                    ' own article digits say.
                    codigo = articuloBalanza
                    usarPrecioBalanza = True
                End If
            End If

            unArticulo.codbus = codigo
            If Not unArticulo.LeerBus(codigo, noBusquedaAlternativa) Then
                MostrarMensaje("Artículo no encontrado", Color.Firebrick)
                Exit Sub
            End If

            ' Any value other than 1 counts as inactive.
            If CDbl(unArticulo.activo) <> 1 Then
                MostrarMensaje("Artículo inactivo", Color.Firebrick)
                Exit Sub
            End If

            Dim precio As Decimal = 0D
            If usarPrecioBalanza Then
                precio = precioBalanza
            Else
                precio = PrecioArticulo(unArticulo.codbus)
            End If

            MostrarArticulo(unArticulo.nomart, precio, unArticulo.codbus, unArticulo.codbar)

        Catch ex As Exception
            Log(dirdellog, "FrmConsultaPrecioCaja.ProcesarCodigo: " & ex.Message, Nothing, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
            MostrarMensaje("No se pudo consultar el precio", Color.Firebrick)
        Finally
            TxtCodigo.ReadOnly = False
            TxtCodigo.Clear()
            DevolverFoco()
        End Try
    End Sub

    Private Function PrecioArticulo(codbus As String) As Decimal
        Try
            ' PreLis is reset to 0 so a price left over from an earlier lookup cannot be returned.
            unaListaPrecio.codigo = CStr(codLista)
            unaListaPrecio.CodBus = codbus
            unaListaPrecio.cantidad = 1D
            unaListaPrecio.PreLis = CStr(0)

            If unaListaPrecio.TraerPrecioRango(1, 0) Then
                ' Val reads only the leading numeric part of the text and gives 0 if there is
                ' none.
                Return CDec(Val(unaListaPrecio.PreLis))
            End If
            ' A 0 result is shown as "Sin precio" rather than treated as an error.
            Return 0D
        Catch ex As Exception
            Log(dirdellog, "FrmConsultaPrecioCaja.PrecioArticulo: " & ex.Message, Nothing, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
            Return 0D
        End Try
    End Function

    Private Sub MostrarArticulo(descripcion As String, precio As Decimal, codbus As String, codbar As String)
        LblArticulo.ForeColor = Color.Black
        LblArticulo.Text = descripcion.Trim.ToUpper

        ' A price of zero or below, including a failed lookup, shows the orange "Sin precio" text.
        If precio > 0 Then
            LblPrecio.ForeColor = Color.FromArgb(31, 73, 125)
            ' Rounded to whole units with no decimals; for example, 1234.6 displays as 1,235 in
            ' the regional format.
            LblPrecio.Text = "$ " & FormatNumber(precio, 0)
        Else
            LblPrecio.ForeColor = Color.DarkOrange
            LblPrecio.Text = "Sin precio"
        End If

        Dim codigos As String = "Cod. Busqueda: " & codbus.Trim
        If Not String.IsNullOrEmpty(codbar) AndAlso codbar.Trim <> "" Then
            codigos &= "    -   Cod. Barra: " & codbar.Trim
        End If
        LblCodigos.Text = codigos
    End Sub

    Private Sub MostrarMensaje(texto As String, colorTexto As Color)
        ' Clears the earlier price and codes so they are not left beside the error text.
        LimpiarResultado()
        LblArticulo.ForeColor = colorTexto
        LblArticulo.Text = texto
    End Sub

    Private Sub LimpiarResultado()
        LblArticulo.ForeColor = Color.Black
        LblArticulo.Text = ""
        LblPrecio.ForeColor = Color.FromArgb(31, 73, 125)
        LblPrecio.Text = ""
        LblCodigos.Text = ""
    End Sub

    Private Sub DevolverFoco()
        Try
            ' Checked because focus can fail while the form is loading or closing. Any exception
            ' is swallowed so the lookup flow is never interrupted.
            If TxtCodigo IsNot Nothing AndAlso TxtCodigo.CanFocus Then
                TxtCodigo.Select()
                TxtCodigo.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
