' Runs a price-check screen: each code entered in TxtCodigo and confirmed with Enter is looked up
' as an article, its name and price are shown, and the prices found are added to a running total.
' Weight-scale barcodes carry their own price, and other articles are priced from the configured
' price list. The form switches between an idle layout, with larger text and the input box centred
' on PnlTarjeta, and a reading layout using the designer positions, sliding the controls between
' them with a timed animation. An inactivity timer returns it to the idle layout and clears the
' total, and a clock timer keeps the date and time labels current.
Imports System.Globalization

Public Class FrmConsultaPrecios

    Private unArticulo As Articulos
    Private ListaPrecio As ClsListaPrecio
    Private ParametrosPVT As ParamPuntoVenta
    Private Ini As CIniClass

    ''' <summary>
    ''' Defaults used when the INI file or parameters cannot be read. LeerParametros overwrites
    ''' them.
    ''' </summary>
    Private miLista As String = "0"
    Private articuloBalanza As String = ""
    Private usaEan13Balanza As Integer = 0
    Private noBusquedaAlternativa As Integer = 0

    Private textoInstruccionInicial As String = ""
    Private ReadOnly culturaChile As New CultureInfo("es-CL")

    Private fuenteDescripcionBase As Font
    ''' <summary>
    ''' Sum of the positive prices shown since the last return to idle. Scanning the same article
    ''' twice adds its price twice.
    ''' </summary>
    Private totalAcumulado As Decimal = 0
    ''' <summary>
    ''' Starts False, so the first call to AplicarDisposicionReposo from Load goes ahead. The two
    ''' layout methods check and flip it, so each layout is applied only once per switch.
    ''' </summary>
    Private enReposo As Boolean = False
    ''' <summary>
    ''' The designer bounds, fonts and colour captured at Load. They define the reading layout and
    ''' are what the form restores before it closes.
    ''' </summary>
    Private limitesLecturaInstruccion As Rectangle
    Private limitesLecturaCodigo As Rectangle
    Private fuenteLecturaInstruccion As Font
    Private fuenteLecturaCodigo As Font
    Private colorLecturaInstruccion As Color
    Private fuenteReposoInstruccion As Font
    Private fuenteReposoCodigo As Font
    ''' <summary>
    ''' Drives the layout slide. Progress is measured with cronometroAnimacion rather than by
    ''' counting ticks, so late ticks do not slow the slide down.
    ''' </summary>
    Private WithEvents TmrAnimacion As Timer = New Timer() With {.Interval = 15}
    Private ReadOnly cronometroAnimacion As New Stopwatch()
    Private Const duracionAnimacionMs As Integer = 280
    ''' <summary>
    ''' Start and end bounds of the slide in progress, read on every TmrAnimacion tick.
    ''' </summary>
    Private origenInstruccion As Rectangle
    Private origenCodigo As Rectangle
    Private destinoInstruccion As Rectangle
    Private destinoCodigo As Rectangle

    Private Sub FrmConsultaPrecios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If Not String.IsNullOrEmpty(MdlVariables.nomfantasia) Then
                Me.Text = "Consulta de Precios - " & MdlVariables.nomfantasia.Trim()
            End If

            ' The designer text and fonts must be saved before any layout change, because
            ' VolverAReposo restores this text and the idle layout overwrites the fonts.
            textoInstruccionInicial = LblInstruccion.Text
            fuenteDescripcionBase = LblDescripcion.Font
            GuardarDisposicionLectura()

            LeerParametros()
            ' The form is not yet visible during Load, so this applies the idle layout at once
            ' with no animation.
            VolverAReposo()

            unArticulo = New Articulos(MdlVariables.StrCon)
            ListaPrecio = New ClsListaPrecio(MdlVariables.StrCon)

            ActualizarFechaHora()
            TmrReloj.Start()

        Catch ex As Exception
            MdlVariables.Log(MdlVariables.dirdellog, "FrmConsultaPrecios_Load: " & ex.Message, Nothing, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
            MsgBox("No fue posible abrir la consulta de precios. Revise la conexión e intente nuevamente.", _
                   MsgBoxStyle.Exclamation, "Consulta de Precios")
        End Try
    End Sub

    Private Sub LeerParametros()
        Try
            Ini = New CIniClass
            Ini.Archivo = MdlVariables.dirini

            ' The INI values are read as strings. A non-numeric EAN13BALANZA becomes 0 through
            ' Val, which turns off scale-barcode handling.
            miLista = Ini.LeeIni("PUNTO VENTA", "L_PRECIO_DEFAULT", "0")
            articuloBalanza = Ini.LeeIni("PUNTO VENTA", "ART_VENTA_BALANZA", "")
            usaEan13Balanza = Val(Ini.LeeIni("PUNTO VENTA", "EAN13BALANZA", "0"))

            ParametrosPVT = New ParamPuntoVenta(MdlVariables.StrCon)
            ParametrosPVT.Leer()
            If IsNothing(ParametrosPVT.nobusquedaalt) OrElse ParametrosPVT.nobusquedaalt = "" Then
                noBusquedaAlternativa = 0
            Else
                noBusquedaAlternativa = Val(ParametrosPVT.nobusquedaalt)
            End If

        Catch ex As Exception
            MdlVariables.Log(MdlVariables.dirdellog, "FrmConsultaPrecios.LeerParametros: " & ex.Message, Nothing, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
        End Try
    End Sub

    ''' <summary>
    ''' Enter triggers the lookup. Setting Handled stops the key from being processed any further by
    ''' the text box.
    ''' </summary>
    Private Sub TxtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCodigo.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            LeerCodigo()
        End If
    End Sub

    ''' <summary>
    ''' Looks up the entered code and shows either the article or a message. The Finally block runs
    ''' on every path, including the early returns, so the box is always unlocked, cleared and
    ''' refocused, and the inactivity countdown restarts after each attempt.
    ''' </summary>
    Private Sub LeerCodigo()
        Dim codigoLeido As String = TxtCodigo.Text.Trim()

        Try
            ' Locks the box while the lookup runs and pauses the idle timer, so the screen cannot
            ' go idle in the middle of a lookup.
            TxtCodigo.ReadOnly = True
            TmrInactividad.Stop()

            If codigoLeido = "" Then Return

            LimpiarResultado()

            Dim precioBalanza As Decimal = 0
            Dim esBalanza As Boolean = False

            ' A scale code is taken only when the flag is exactly 1, the code has 13 characters
            ' and it starts with "25". Example: "2500001012345" gives Substring(7, 5) = "01234",
            ' so the price is 1234 and the configured scale article is looked up instead of the
            ' scanned code.
            If usaEan13Balanza = 1 AndAlso codigoLeido.Length = 13 AndAlso articuloBalanza <> "" Then
                If codigoLeido.Substring(0, 2) = "25" AndAlso IsNumeric(codigoLeido.Substring(7, 5)) Then
                    precioBalanza = CDec(codigoLeido.Substring(7, 5))
                    codigoLeido = articuloBalanza
                    esBalanza = True
                End If
            End If

            unArticulo.codbus = codigoLeido
            ' noBusquedaAlternativa is passed through to LeerBus unchanged.
            If Not unArticulo.LeerBus(codigoLeido, noBusquedaAlternativa) Then
                MostrarNoEncontrado("Artículo no encontrado", "Consulte en caja o intente escanear nuevamente")
                Return
            End If

            If unArticulo.activo <> 1 Then
                MostrarNoEncontrado("Artículo no disponible", "Este producto no está activo. Consulte en caja")
                Return
            End If

            ' The price embedded in a scale code is used instead of the price list.
            Dim precio As Decimal = 0
            If esBalanza Then
                precio = precioBalanza
            Else
                precio = PrecioArticulo(unArticulo.codbus)
            End If

            ' codbus is read back from unArticulo after LeerBus, not taken from the code that was
            ' typed.
            MostrarArticulo(unArticulo.nomart, precio, unArticulo.codbus, unArticulo.codbar)

        Catch ex As Exception
            MdlVariables.Log(MdlVariables.dirdellog, "FrmConsultaPrecios.LeerCodigo: " & ex.Message, Nothing, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
            MostrarNoEncontrado("No se pudo consultar el precio", "Intente nuevamente o consulte en caja")
        Finally
            TxtCodigo.ReadOnly = False
            TxtCodigo.Clear()
            TxtCodigo.Focus()
            TmrInactividad.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Asks the list in miLista for the price of one unit. If TraerPrecioRango reports failure, or
    ''' an exception occurs, the result is 0, and MostrarArticulo shows 0 as "Sin precio".
    ''' </summary>
    Private Function PrecioArticulo(ByVal codbus As String) As Decimal
        Try
            ListaPrecio.codigo = miLista
            ListaPrecio.CodBus = codbus
            ListaPrecio.cantidad = 1
            ListaPrecio.PreLis = 0

            If ListaPrecio.TraerPrecioRango(1, 0) Then
                ' Val converts PreLis, whatever form it arrives in, to a number before it is
                ' returned as Decimal.
                Return Val(ListaPrecio.PreLis)
            End If
            Return 0
        Catch ex As Exception
            MdlVariables.Log(MdlVariables.dirdellog, "FrmConsultaPrecios.PrecioArticulo: " & ex.Message, Nothing, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
            Return 0
        End Try
    End Function

    Private Sub MostrarArticulo(ByVal descripcion As String, ByVal precio As Decimal, ByVal codbus As String, ByVal codbar As String)
        ' The font is fitted to the final upper-cased text before it is assigned.
        Dim descripcionMostrada As String = descripcion.Trim().ToUpper()
        AjustarFuenteDescripcion(descripcionMostrada)
        LblDescripcion.ForeColor = Color.Black
        LblDescripcion.Text = descripcionMostrada

        ' Only positive prices are added to the total. A zero price is shown in orange and leaves
        ' the total unchanged.
        If precio > 0 Then
            LblPrecio.ForeColor = Color.FromArgb(31, 73, 125)
            LblPrecio.Text = "$ " & FormatNumber(precio, 0)
            totalAcumulado += precio
        Else
            LblPrecio.ForeColor = Color.DarkOrange
            LblPrecio.Text = "Sin precio"
        End If
        MostrarTotal()

        Dim detalle As String = "Código Interno " & codbus.Trim()
        If Not String.IsNullOrEmpty(codbar) AndAlso codbar.Trim() <> "" Then
            detalle &= "     -     Código Barra " & codbar.Trim()
        End If
        LblDetalle.Text = detalle

        LblInstruccion.Text = "Acerque otro producto para consultar su precio"
        ' Switches to the reading layout. This does nothing if the form is already in it.
        AplicarDisposicionLectura()
    End Sub

    ''' <summary>
    ''' Shows a message in place of the article. It clears the price, leaves the running total as it
    ''' is and switches to the reading layout.
    ''' </summary>
    Private Sub MostrarNoEncontrado(ByVal titulo As String, ByVal detalle As String)
        AjustarFuenteDescripcion(titulo)
        LblDescripcion.ForeColor = Color.Firebrick
        LblDescripcion.Text = titulo
        LblPrecio.Text = ""
        LblDetalle.Text = detalle
        LblInstruccion.Text = "Acerque otro producto para consultar su precio"
        AplicarDisposicionLectura()
    End Sub

    ''' <summary>
    ''' Clears only the result labels. The total and the layout are left to VolverAReposo.
    ''' </summary>
    Private Sub LimpiarResultado()
        AjustarFuenteDescripcion("")
        LblDescripcion.Text = ""
        LblDescripcion.ForeColor = Color.Black
        LblPrecio.Text = ""
        LblPrecio.ForeColor = Color.FromArgb(31, 73, 125)
        LblDetalle.Text = ""
    End Sub

    Private Sub MostrarTotal()
        LblTotal.Text = "TOTAL: $ " & FormatNumber(totalAcumulado, 0)
    End Sub

    ''' <summary>
    ''' Called at Load and when the inactivity timer fires. It discards the total and restores the
    ''' designer instruction text.
    ''' </summary>
    Private Sub VolverAReposo()
        LimpiarResultado()
        totalAcumulado = 0
        LblTotal.Text = ""
        LblInstruccion.Text = textoInstruccionInicial
        AplicarDisposicionReposo()
    End Sub

    Private Sub GuardarDisposicionLectura()
        limitesLecturaInstruccion = LblInstruccion.Bounds
        limitesLecturaCodigo = TxtCodigo.Bounds
        fuenteLecturaInstruccion = LblInstruccion.Font
        fuenteLecturaCodigo = TxtCodigo.Font
        colorLecturaInstruccion = LblInstruccion.ForeColor

        ' The idle fonts are new objects kept for the life of the form and disposed in FormClosed.
        ' The reading fonts are the designer's own instances.
        fuenteReposoInstruccion = New Font(fuenteLecturaInstruccion.FontFamily, _
                                           24.0F, FontStyle.Regular)
        fuenteReposoCodigo = New Font(fuenteLecturaCodigo.FontFamily, _
                                      22.0F, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Builds the idle layout: the instruction label keeps its designer X and width, and the input
    ''' box is 480 wide, centred, with both stacked in the middle of the panel. Example: a panel
    ''' 800x400 with a box 36 high gives a block height of 50+14+36 = 100, yBloque = 150, the label
    ''' at y 150, and the box at x 160, y 214.
    ''' </summary>
    Private Sub AplicarDisposicionReposo(Optional ByVal animar As Boolean = True)
        If enReposo Then Return
        enReposo = True
        ' Stops any slide still running before new targets are set, so two animations never
        ' overlap.
        DetenerAnimacion()

        LblInstruccion.Font = fuenteReposoInstruccion
        LblInstruccion.ForeColor = Color.FromArgb(31, 73, 125)
        TxtCodigo.Font = fuenteReposoCodigo

        Dim margenSuperior As Integer = 50
        Dim anchoCodigo As Integer = 480
        Dim separacion As Integer = 14

        Dim alturaBloque As Integer = margenSuperior + separacion + TxtCodigo.Height
        Dim yBloque As Integer = (PnlTarjeta.ClientSize.Height - alturaBloque) \ 2

        Dim limInstruccion As New Rectangle(limitesLecturaInstruccion.X, yBloque, _
                                            limitesLecturaInstruccion.Width, margenSuperior)
        Dim limCodigo As New Rectangle((PnlTarjeta.ClientSize.Width - anchoCodigo) \ 2, _
                                       yBloque + margenSuperior + separacion, _
                                       anchoCodigo, TxtCodigo.Height)

        MoverControles(limInstruccion, limCodigo, animar)
    End Sub

    ''' <summary>
    ''' Restores the designer fonts, colour and bounds. Passing False moves the controls
    ''' immediately.
    ''' </summary>
    Private Sub AplicarDisposicionLectura(Optional ByVal animar As Boolean = True)
        If Not enReposo Then Return
        enReposo = False
        DetenerAnimacion()

        LblInstruccion.Font = fuenteLecturaInstruccion
        LblInstruccion.ForeColor = colorLecturaInstruccion
        TxtCodigo.Font = fuenteLecturaCodigo

        MoverControles(limitesLecturaInstruccion, limitesLecturaCodigo, animar)
    End Sub

    ''' <summary>
    ''' Stores the targets first, so the tick handler always aims at the latest layout. When the
    ''' form is hidden or animation is off, the controls are placed at once.
    ''' </summary>
    Private Sub MoverControles(ByVal haciaInstruccion As Rectangle, ByVal haciaCodigo As Rectangle, _
                               ByVal animar As Boolean)
        destinoInstruccion = haciaInstruccion
        destinoCodigo = haciaCodigo

        If Not animar OrElse Not Me.Visible Then
            PosicionarControles(destinoInstruccion, destinoCodigo)
            Return
        End If

        origenInstruccion = LblInstruccion.Bounds
        origenCodigo = TxtCodigo.Bounds
        cronometroAnimacion.Restart()
        TmrAnimacion.Start()
    End Sub

    Private Sub PosicionarControles(ByVal limInstruccion As Rectangle, ByVal limCodigo As Rectangle)
        ' Suspending layout keeps the panel from reflowing between the two bounds assignments.
        PnlTarjeta.SuspendLayout()
        Try
            LblInstruccion.Bounds = limInstruccion
            TxtCodigo.Bounds = limCodigo
        Finally
            PnlTarjeta.ResumeLayout()
        End Try
    End Sub

    Private Sub TmrAnimacion_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TmrAnimacion.Tick
        Dim progreso As Double = Math.Min(1.0, cronometroAnimacion.ElapsedMilliseconds / CDbl(duracionAnimacionMs))
        ' Cubic ease-out. At 140 of 280 ms, progreso is 0.5 and avance is 1 - 0.5^3 = 0.875, so a
        ' move from X 0 to 100 lands at 88 after CInt rounding.
        Dim avance As Double = 1.0 - Math.Pow(1.0 - progreso, 3.0)

        PosicionarControles(Interpolar(origenInstruccion, destinoInstruccion, avance), _
                            Interpolar(origenCodigo, destinoCodigo, avance))

        ' The final tick uses progreso 1 and so lands exactly on the target before the timer
        ' stops.
        If progreso >= 1.0 Then DetenerAnimacion()
    End Sub

    Private Sub DetenerAnimacion()
        If TmrAnimacion.Enabled Then TmrAnimacion.Stop()
        cronometroAnimacion.Reset()
    End Sub

    ''' <summary>
    ''' Linear blend of each field. A factor of 0 gives desde and 1 gives hasta.
    ''' </summary>
    Private Function Interpolar(ByVal desde As Rectangle, ByVal hasta As Rectangle, ByVal factor As Double) As Rectangle
        Dim resultado As New Rectangle( _
            CInt(desde.X + (hasta.X - desde.X) * factor), _
            CInt(desde.Y + (hasta.Y - desde.Y) * factor), _
            CInt(desde.Width + (hasta.Width - desde.Width) * factor), _
            CInt(desde.Height + (hasta.Height - desde.Height) * factor))
        Return resultado
    End Function

    ''' <summary>
    ''' Picks the largest of 28, 24, 20 and 16 pt bold at which the word-wrapped text fits the label
    ''' height, measured 8 px narrower than the label. If none fits, it uses 16.
    ''' </summary>
    Private Sub AjustarFuenteDescripcion(ByVal texto As String)
        Try
            If fuenteDescripcionBase Is Nothing Then Return

            Dim tamanios() As Single = {28.0F, 24.0F, 20.0F, 16.0F}
            Dim restriccion As New Drawing.Size(LblDescripcion.Width - 8, Int32.MaxValue)

            Dim tamanio As Single = tamanios(tamanios.Length - 1)
            For Each posible As Single In tamanios
                Using prueba As New Font(fuenteDescripcionBase.FontFamily, posible, FontStyle.Bold)
                    Dim alto As Integer = TextRenderer.MeasureText( _
                        texto, prueba, restriccion, TextFormatFlags.WordBreak).Height
                    If alto <= LblDescripcion.Height Then
                        tamanio = posible
                        Exit For
                    End If
                End Using
            Next

            ' Returns early when the size is unchanged, so no new font is created on each lookup.
            If LblDescripcion.Font.Size = tamanio Then Return

            Dim fuentePrevia As Font = LblDescripcion.Font
            If tamanio = fuenteDescripcionBase.Size Then
                LblDescripcion.Font = fuenteDescripcionBase
            Else
                LblDescripcion.Font = New Font(fuenteDescripcionBase.FontFamily, tamanio, FontStyle.Bold)
            End If

            ' The replaced font is disposed unless it is the designer base font, which must stay
            ' alive because it is reused later.
            If Not fuentePrevia Is fuenteDescripcionBase Then fuentePrevia.Dispose()
        Catch ex As Exception
            MdlVariables.Log(MdlVariables.dirdellog, "FrmConsultaPrecios.AjustarFuenteDescripcion: " & ex.Message, Nothing, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
        End Try
    End Sub

    ''' <summary>
    ''' Fires only after a lookup has restarted the timer, and stops itself, so the reset happens
    ''' once per idle period.
    ''' </summary>
    Private Sub TmrInactividad_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrInactividad.Tick
        TmrInactividad.Stop()
        VolverAReposo()
    End Sub

    Private Sub ActualizarFechaHora()
        Dim ahora As DateTime = Now()
        Dim separadorHora As String = ":"
        ' In the second half of each second the colon is wrapped in a font tag coloured with the
        ' form's BackColor. Where the label renders that markup, the colon then alternates between
        ' visible and hidden.
        If ahora.Millisecond >= 500 Then
            separadorHora = "<font color=""" & ColorTranslator.ToHtml(Me.BackColor) & """>:</font>"
        End If
        LblHora.Text = ahora.ToString("HH", culturaChile) & separadorHora & ahora.ToString("mm", culturaChile)

        Dim textoFecha As String = ahora.ToString("dddd d 'de' MMMM 'de' yyyy", culturaChile)
        ' Capitalises only the first letter, because es-CL weekday names come out in lower case.
        LblFecha.Text = textoFecha.Substring(0, 1).ToUpper(culturaChile) & textoFecha.Substring(1)
    End Sub

    Private Sub TmrReloj_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrReloj.Tick
        ActualizarFechaHora()
    End Sub

    Private Sub FrmConsultaPrecios_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        DevolverFoco()
    End Sub

    Private Sub FrmConsultaPrecios_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        DevolverFoco()
    End Sub

    ''' <summary>
    ''' Puts focus back on the input box when the form is shown or activated, so typed or scanned
    ''' input reaches TxtCodigo. Any error is ignored.
    ''' </summary>
    Private Sub DevolverFoco()
        Try
            If TxtCodigo IsNot Nothing AndAlso TxtCodigo.CanFocus Then
                TxtCodigo.Select()
                TxtCodigo.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the form. Double-clicking PicLogo closes it as well.
    ''' </summary>
    Private Sub FrmConsultaPrecios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub PicLogo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicLogo.DoubleClick
        Me.Close()
    End Sub

    Private Sub FrmConsultaPrecios_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            If TmrInactividad IsNot Nothing Then TmrInactividad.Stop()
            If TmrReloj IsNot Nothing Then TmrReloj.Stop()
            DetenerAnimacion()
            ' Restores the designer fonts on the controls before the idle fonts are disposed, so
            ' no control is left holding a disposed font.
            AplicarDisposicionLectura(False)

            If fuenteReposoInstruccion IsNot Nothing Then fuenteReposoInstruccion.Dispose()
            If fuenteReposoCodigo IsNot Nothing Then fuenteReposoCodigo.Dispose()
            TmrAnimacion.Dispose()

            ' The logo images are disposed and the references cleared, so the picture boxes no
            ' longer point at the disposed objects.
            Dim logos() As PictureBox = {PicLogo, PicLogoCliente}
            For Each logo As PictureBox In logos
                If logo IsNot Nothing AndAlso logo.Image IsNot Nothing Then
                    logo.Image.Dispose()
                    logo.Image = Nothing
                End If
            Next
        Catch ex As Exception
            MdlVariables.Log(MdlVariables.dirdellog, "FrmConsultaPrecios_FormClosed: " & ex.Message, Nothing, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
        End Try
    End Sub

End Class
