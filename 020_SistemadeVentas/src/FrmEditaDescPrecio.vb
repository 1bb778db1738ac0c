''' <summary>
''' A modal dialog for editing one sale item's description, quantity and price. The caller sets the
''' properties before showing it and reads them back afterwards, checking aceptado first. Load
''' copies the properties into the controls. Pressing Enter moves focus from description to quantity
''' to price to the accept button. Aceptar validates the three inputs, writes them back to the
''' properties and closes with OK, while Cancelar closes with Cancel and leaves the properties as
''' they were.
''' </summary>
Public Class FrmEditaDescPrecio

    Const TITULO As String = "Descripción y Precio del Artículo"
    Property descripcion As String = ""
    Property precio As Decimal = 0
    Property cantidad As Decimal = 1
    Property decimalesCantidad As Integer = 2
    Property digitosValidaCantidad As Integer = 13
    Property codigoArticulo As String = ""
    ''' <summary>
    ''' Set to True only in Aceptar, after every check has passed.
    ''' </summary>
    Private fueAceptado As Boolean = False

    ReadOnly Property aceptado As Boolean
        Get
            Return fueAceptado
        End Get
    End Property

    Private Sub FrmEditaDescPrecio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.AcceptButton = BtnAceptar
            Me.CancelButton = BtnCancelar

            LblEncabezado.Text = codigoArticulo.Trim
            TxtDescripcion.Text = descripcion.Trim
            If precio > 0 Then
                ' CInt rounds the price to a whole number, so any fraction is lost. A zero or
                ' negative price leaves the control at its designer value.
                IntPrecio.Value = CInt(precio)
            End If
            ' With decimalesCantidad = 2 the format is "#,###,###,##0.00". With 0 or less, no
            ' decimal part is shown.
            DblCantidad.DisplayFormat = "#,###,###,##0" & If(decimalesCantidad > 0, "." & New String("0"c, decimalesCantidad), "")
            ' A zero or negative quantity is shown as 1.
            DblCantidad.Value = CDbl(If(cantidad > 0, cantidad, 1D))

            TxtDescripcion.TabIndex = 0
            DblCantidad.TabIndex = 1
            IntPrecio.TabIndex = 2
            BtnAceptar.TabIndex = 3
            BtnCancelar.TabIndex = 4

            LblAviso.Text = ""

        Catch ex As Exception
            Log(dirdellog, "FrmEditaDescPrecio.Load: " & ex.Message, Nothing, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
        End Try

    End Sub

    Private Sub FrmEditaDescPrecio_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        TxtDescripcion.Select()
        TxtDescripcion.Focus()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Only Enter in these three controls is intercepted. Enter anywhere else, including on the
        ' accept button, goes to the base handler, so the focused button or the AcceptButton runs.
        If keyData = Keys.Enter Then
            If TxtDescripcion.ContainsFocus Then
                DblCantidad.Select()
                DblCantidad.Focus()
                Return True
            ElseIf DblCantidad.ContainsFocus Then
                IntPrecio.Select()
                IntPrecio.Focus()
                Return True
            ElseIf IntPrecio.ContainsFocus Then
                BtnAceptar.Select()
                BtnAceptar.Focus()
                Return True
            End If
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        Aceptar()
    End Sub

    Private Sub BtnCancelar_Click(sender As Object, e As EventArgs) Handles BtnCancelar.Click
        Cancelar()
    End Sub

    Private Sub Cancelar()
        fueAceptado = False
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Aceptar()
        Try
            Dim desc As String = TxtDescripcion.Text.Trim()
            If desc = "" Then
                LblAviso.Text = "Ingrese la descripción"
                TxtDescripcion.Select()
                TxtDescripcion.Focus()
                Exit Sub
            End If

            ' Rounds before the zero check, so with 2 decimals an entry of 0.004 becomes 0.00 and
            ' is rejected.
            Dim cant As Decimal = Math.Round(CDec(DblCantidad.Value), decimalesCantidad, MidpointRounding.AwayFromZero)
            If cant <= 0 Then
                LblAviso.Text = "La cantidad debe ser mayor a cero"
                DblCantidad.Select()
                DblCantidad.Focus()
                Exit Sub
            End If
            If digitosValidaCantidad > 0 Then
                ' With 13 digits the limit is 10^12, so any quantity with 13 or more integer
                ' digits is refused. A value of 0 or less turns this check off.
                If CDbl(cant) >= Math.Pow(10, digitosValidaCantidad - 1) Then
                    LblAviso.Text = "La cantidad tiene " & digitosValidaCantidad & " dígitos o más: revise si pistoleó un código de barras"
                    DblCantidad.Select()
                    DblCantidad.Focus()
                    Exit Sub
                End If
            End If

            If IntPrecio.Value <= 0 Then
                LblAviso.Text = "El precio debe ser mayor a cero"
                IntPrecio.Select()
                IntPrecio.Focus()
                Exit Sub
            End If

            ' Properties change only here, after all checks pass. On any earlier exit the form
            ' stays open and the old values remain.
            descripcion = desc
            precio = IntPrecio.Value
            cantidad = cant
            fueAceptado = True

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()

        Catch ex As Exception
            ' On an exception the form stays open with a generic notice and the properties are
            ' unchanged.
            Log(dirdellog, "FrmEditaDescPrecio.Aceptar: " & ex.Message, Nothing, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
            LblAviso.Text = "No se pudo validar el dato ingresado"
        End Try
    End Sub

End Class
