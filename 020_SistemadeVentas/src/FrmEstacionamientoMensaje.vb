''' <summary>
''' Modal dialog that applies a parking discount based on a purchase-receipt code. The caller passes
''' the stay, rate, base amount, branch and plate through ShowDialogDescuento. The operator then
''' types or scans a code into Label1 and presses Enter. ProcesarCodigo reduces the code to digits
''' and decodes the amount and date from fixed positions. It rejects codes not issued today, asks
''' the database whether the document was already used, and has ClsCalculoDescuentoEstacionamiento
''' compute the discount from the branch's discount list. Every failure goes through Avisar, which
''' resets all state for a fresh scan. Accepting copies the calculation into the public result
''' properties for the caller to read after the dialog closes.
''' </summary>
Public Class FrmEstacionamientoMensaje

    Private Const TXT_ERROR_VALIDAR As String = "No se pudo validar el documento: {0}"
    Private Const TXT_YA_USADO As String = "Documento ya usado (patente {0}, {1})."
    Private Const TXT_SIN_MONTO As String = "No se pudo leer el monto del código. Vuelve a escanear la boleta."
    Private Const TXT_NO_CALIFICA As String = "La compra ({0}) no califica para ningún descuento."
    Private Const TXT_SIN_SUCURSAL As String = "Sin sucursal activa."
    Private Const GUION_LARGO As String = "—"

    Private Const TXT_INSTRUCCION As String = "Ingrese o escanee el código del ticket de descuento"
    Private Const TXT_NO_ES_DEL_DIA As String = "El ticket de descuento no es del día (emitido el {0}). Solo se aceptan boletas de hoy."

    Private unCalculo As ClsCalculoDescuentoEstacionamiento
    ''' <summary>
    ''' True only after ProcesarCodigo has passed every check; together with unCalculo it guards
    ''' btnAceptar_Click.
    ''' </summary>
    Private calculoListo As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' This text is replaced by the instruction in PrepararPantalla whenever the dialog is
        ' opened through ShowDialogDescuento.
        lblNombreFantasia.Text =
            "<b>" & FrmMenuPrincipal.unRegistro.nombrefantasia.ToUpper() & "</b>"
    End Sub

    Private Sub CentrarControles()
        CentrarLabel1EnFranja(AREA_MENSAJE_TOP, 38)
    End Sub

    ''' <summary>
    ''' Centres Label1 horizontally in the client area, then vertically inside the band starting at
    ''' franjaTop. For example, with a band top of 44, a band height of 38 and a label height of 20,
    ''' Top becomes 44 + 9 = 53. Any layout exception is swallowed.
    ''' </summary>
    Private Sub CentrarLabel1EnFranja(franjaTop As Integer, franjaAlto As Integer)
        Try
            Label1.TextAlign = HorizontalAlignment.Center
            Label1.Left = CInt((Me.ClientSize.Width - Label1.Width) / 2)

            If franjaAlto <= 0 Then Exit Sub

            Dim alto As Integer
            If Label1.Multiline Then
                ' A multiline box is sized to its word-wrapped text height plus 4. The height is
                ' kept at least one font line and at most the band height, so the box never spills
                ' outside the band.
                alto = TextRenderer.MeasureText(Label1.Text, Label1.Font,
                    New Size(Label1.Width, 0), TextFormatFlags.WordBreak).Height + 4
                If alto < Label1.Font.Height Then alto = Label1.Font.Height
                If alto > franjaAlto Then alto = franjaAlto
                Label1.Height = alto
            Else
                alto = Label1.Height
            End If

            Label1.Top = franjaTop + CInt((franjaAlto - alto) / 2)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Input values, set by ShowDialogDescuento before the form is shown and passed unchanged to
    ''' the discount calculation.
    ''' </summary>
    Public Property EstadiaMinutos As Integer
    Public Property TarifaPorMinuto As Decimal
    Public Property MontoBase As Decimal

    Public Property IdSucursal As Integer

    Public Property Patente As String = ""

    Public Property HayDescuentoPrevio As Boolean = False

    ''' <summary>
    ''' Result values, written only by the button handlers. Closing the window any other way leaves
    ''' Aplicado and Quitado unchanged.
    ''' </summary>
    Public Property Aplicado As Boolean = False
    Public Property Quitado As Boolean = False
    Public Property CodDoc As String = ""
    Public Property MontoCompra As Decimal = 0D
    Public Property MontoDescuento As Decimal = 0D
    Public Property MinutosDescuento As Integer = 0
    Public Property IdDescuento As Long = 0
    Public Property MontoFinal As Decimal = 0D
    Public Property DescripcionDescuento As String = ""

    Private Const AREA_MENSAJE_TOP As Integer = 44
    ''' <summary>
    ''' Code layout: 28 digits starting with 990. Digits 10–16 hold the amount, 20–21 the month,
    ''' 22–23 the day, 24–25 the hour and 26–27 the minutes. There is no year.
    ''' </summary>
    Private Const LARGO_CODIGO As Integer = 28
    Private Const PREFIJO_CODIGO As String = "990"
    Private Const POS_MONTO As Integer = 10
    Private Const LARGO_MONTO As Integer = 7
    Private Const POS_FECHA As Integer = 20

    Public Sub ShowDialogDescuento(estadiaMin As Integer, tarifaMin As Decimal,
                                   montoSinDescuento As Decimal, idSuc As Integer,
                                   patenteVeh As String, hayPrevio As Boolean)
        ' The properties must be set before PrepararPantalla, which reads Patente,
        ' HayDescuentoPrevio and MontoBase. ShowDialog blocks until a button handler closes the
        ' form.
        EstadiaMinutos = estadiaMin
        TarifaPorMinuto = tarifaMin
        MontoBase = montoSinDescuento
        IdSucursal = idSuc
        Patente = patenteVeh
        HayDescuentoPrevio = hayPrevio

        PrepararPantalla()
        Me.ShowDialog()
    End Sub

    Private Sub PrepararPantalla()
        Me.Text = If(String.IsNullOrEmpty(Patente),
                     "Descuento por boleta",
                     "Descuento por boleta - " & Patente)

        lblNombreFantasia.Text = "<b>" & TXT_INSTRUCCION & "</b>"

        ' When a discount already exists, cancelling means removing it; btnCancelar_Click reports
        ' this through Quitado.
        If HayDescuentoPrevio Then
            btnCancelar.Text = "Quitar descuento"
        End If

        LimpiarDesglose()

        Label1.BackColor = Color.White
        CentrarControles()
        Label1.Select()
    End Sub

    Private Sub ProcesarCodigo()
        calculoListo = False
        btnAceptar.Enabled = False
        LimpiarDesglose()

        ' An empty entry exits silently without a message. All other failures below go through
        ' Avisar, which clears the input.
        Dim codigo As String = Trim(Label1.Text)
        If String.IsNullOrEmpty(codigo) Then Exit Sub

        If IdSucursal < 0 Then
            Avisar(TXT_SIN_SUCURSAL)
            Exit Sub
        End If

        ' Local format and date checks run before the two database lookups, so a malformed scan
        ' never reaches the database.
        codigo = NormalizarCodigo(codigo)

        Dim monto As Decimal = 0D
        Dim ok As Boolean = DecodificarMonto(codigo, monto)

        ' CodDoc is stored even when decoding fails, but Avisar then clears it through
        ' LimpiarFormulario.
        CodDoc = codigo

        If Not ok Then
            Avisar(TXT_SIN_MONTO)
            Exit Sub
        End If

        MontoCompra = monto
        LblValCompra.Text = ClsCalculoDescuentoEstacionamiento.FormatoPesos(monto)

        If Not EsDelDia(codigo) Then
            Avisar(String.Format(TXT_NO_ES_DEL_DIA, FechaHoraDelCodigo(codigo)))
            Exit Sub
        End If

        If Not ValidarAntiReuso(codigo) Then Exit Sub

        If Not CalcularDescuento(monto) Then Exit Sub

        PintarDesglose()
        calculoListo = True
        btnAceptar.Enabled = True
        btnAceptar.Select()
    End Sub

    ''' <summary>
    ''' Strips separators or spaces added by a scanner. For example, a 28-digit code typed with
    ''' dashes is returned as the bare digits. If the digit count is not exactly 28, the trimmed
    ''' original is returned, and DecodificarMonto then rejects it.
    ''' </summary>
    Private Function NormalizarCodigo(codigo As String) As String
        Dim sb As New Text.StringBuilder(codigo.Length)
        For Each c As Char In codigo
            If Char.IsDigit(c) Then sb.Append(c)
        Next
        If sb.Length = LARGO_CODIGO Then Return sb.ToString()
        Return Trim(codigo)
    End Function

    Private Function DecodificarMonto(codigo As String, ByRef monto As Decimal) As Boolean
        monto = 0D
        ' The length and all-digit checks must come first. ColaEsFechaHora and the amount parse
        ' call CInt on substrings, which would throw on short or non-numeric input.
        If codigo.Length <> LARGO_CODIGO Then Return False
        If Not codigo.StartsWith(PREFIJO_CODIGO) Then Return False

        For Each c As Char In codigo
            If Not Char.IsDigit(c) Then Return False
        Next

        If Not ColaEsFechaHora(codigo) Then Return False

        Dim num As Integer = 0
        If Not Integer.TryParse(codigo.Substring(POS_MONTO, LARGO_MONTO), num) Then
            Return False
        End If

        ' For example, an amount field of 0012500 gives 12500. A zero amount is treated as
        ' unreadable.
        monto = num
        Return monto > 0D
    End Function

    ''' <summary>
    ''' Checks ranges only and builds no real date, so any day from 1 to 31 is accepted for any
    ''' month.
    ''' </summary>
    Private Function ColaEsFechaHora(codigo As String) As Boolean
        Dim mes As Integer = CInt(codigo.Substring(POS_FECHA, 2))
        Dim dia As Integer = CInt(codigo.Substring(22, 2))
        Dim hh As Integer = CInt(codigo.Substring(24, 2))
        Dim mn As Integer = CInt(codigo.Substring(26, 2))
        If mes < 1 OrElse mes > 12 Then Return False
        If dia < 1 OrElse dia > 31 Then Return False
        If hh > 23 Then Return False
        If mn > 59 Then Return False
        Return True
    End Function

    ''' <summary>
    ''' The code carries no year, so only the month and day are compared with today.
    ''' </summary>
    Private Function EsDelDia(codigo As String) As Boolean
        Dim mes As Integer = CInt(codigo.Substring(POS_FECHA, 2))
        Dim dia As Integer = CInt(codigo.Substring(22, 2))
        Return (mes = Date.Today.Month AndAlso dia = Date.Today.Day)
    End Function

    ''' <summary>
    ''' Builds a day/month and hour:minute text for the not-today message, read straight from the
    ''' digit positions.
    ''' </summary>
    Private Function FechaHoraDelCodigo(codigo As String) As String
        Return codigo.Substring(22, 2) & "/" & codigo.Substring(POS_FECHA, 2) &
               " a las " & codigo.Substring(24, 2) & ":" & codigo.Substring(26, 2)
    End Function

    Private Function ValidarAntiReuso(codigo As String) As Boolean
        Dim objDto As New ClsDescuentoEstacionamiento(StrCon)
        Dim ds As DataSet = objDto.ValidarDoc(codigo)
        ' Nothing from ValidarDoc signals a lookup error, and the reason is read from Mensaje. Any
        ' row in the first table means the document was already used. Only the first row is
        ' reported, with a long dash for a missing plate or date.
        If ds Is Nothing Then
            Avisar(String.Format(TXT_ERROR_VALIDAR, objDto.Mensaje))
            Return False
        End If

        If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
            Dim r As DataRow = ds.Tables(0).Rows(0)

            Dim patenteUso As String = GUION_LARGO
            If Not IsDBNull(r("patente")) AndAlso
               Not String.IsNullOrEmpty(Trim(r("patente").ToString())) Then
                patenteUso = Trim(r("patente").ToString())
            End If

            Dim fechaUso As String = GUION_LARGO
            If Not IsDBNull(r("fecha")) Then
                fechaUso = CDate(r("fecha")).ToString("dd/MM/yyyy HH:mm")
            End If

            Avisar(String.Format(TXT_YA_USADO, patenteUso, fechaUso))
            Return False
        End If

        Return True
    End Function

    Private Function CalcularDescuento(monto As Decimal) As Boolean
        Dim objDto As New ClsDescuentoEstacionamiento(StrCon)
        Dim ds As DataSet = objDto.Listar(IdSucursal, True)
        ' Here a failure is detected through a non-empty Mensaje rather than through a missing
        ' DataSet.
        If Not String.IsNullOrEmpty(objDto.Mensaje) Then
            Avisar(String.Format(TXT_ERROR_VALIDAR, objDto.Mensaje))
            Return False
        End If

        unCalculo = New ClsCalculoDescuentoEstacionamiento()
        ' Calcular returning False means that no discount in the list applies to this purchase
        ' amount and stay. On success, unCalculo keeps the figures that PintarDesglose and
        ' btnAceptar_Click read.
        If Not unCalculo.Calcular(monto, EstadiaMinutos, TarifaPorMinuto,
                                  MontoBase, ds) Then
            Avisar(String.Format(TXT_NO_CALIFICA,
                   ClsCalculoDescuentoEstacionamiento.FormatoPesos(monto)))
            Return False
        End If

        Return True
    End Function

    Private Sub PintarDesglose()
        LblValDcto.Text = unCalculo.DescripcionDescuento()

        LblValMontoDcto.Text = unCalculo.DescripcionMontoDescuento()

        LblTotOriginal.Text =
            ClsCalculoDescuentoEstacionamiento.FormatoPesos(unCalculo.montoOriginal)
        LblTotFinal.Text =
            ClsCalculoDescuentoEstacionamiento.FormatoPesos(unCalculo.montoFinal)
        LblTotOriginal.Visible = True
    End Sub

    Private Sub LimpiarDesglose()
        LblValCompra.Text = "..."
        LblValDcto.Text = "..."
        LblValMontoDcto.Text = "..."
        LblTotOriginal.Text = ""
        LblTotOriginal.Visible = False
        ' With no discount calculated, the final total shows the undiscounted base amount.
        LblTotFinal.Text =
            ClsCalculoDescuentoEstacionamiento.FormatoPesos(MontoBase)
    End Sub

    Private Sub Avisar(texto As String)
        MsgBox(texto, MsgBoxStyle.Information, "Descuento por boleta")
        ' Every rejection both informs the operator and wipes the code, the amounts and the
        ' calculation. This returns focus to Label1 so the next scan starts clean.
        LimpiarFormulario()
    End Sub

    Private Sub LimpiarFormulario()
        calculoListo = False
        unCalculo = Nothing
        btnAceptar.Enabled = False
        CodDoc = ""
        MontoCompra = 0D
        LimpiarDesglose()
        Label1.Text = ""
        Label1.Select()
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        ' Copies the calculated figures into the result properties that the caller reads after
        ' ShowDialogDescuento returns.
        If Not calculoListo OrElse unCalculo Is Nothing Then Exit Sub
        Aplicado = True
        Quitado = False
        MontoDescuento = unCalculo.montoDescuento
        MinutosDescuento = unCalculo.minutosDescontados
        IdDescuento = unCalculo.idDescuentoAplicado
        MontoFinal = unCalculo.montoFinal
        DescripcionDescuento = unCalculo.DescripcionDescuento()
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Aplicado = False
        ' Quitado is True only when a discount existed before; otherwise cancelling simply changes
        ' nothing.
        Quitado = HayDescuentoPrevio
        Me.Close()
    End Sub

    Private Sub Label1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) _
        Handles Label1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Marking the key handled stops Enter from being inserted into the multiline box; the
            ' scanner's Enter then triggers validation.
            e.Handled = True
            ProcesarCodigo()
        End If
    End Sub
End Class
