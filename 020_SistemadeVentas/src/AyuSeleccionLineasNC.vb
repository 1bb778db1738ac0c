Imports System.Data.SqlClient
Imports DevComponents.DotNetBar

''' <summary>
''' Dialog that lists the lines of a referenced sales document that still have balance. It returns
''' the lines chosen for a credit note through LineasSeleccionadas, and sets Confirmado.
''' </summary>
Public Class AyuSeleccionLineasNC

    ''' <summary>
    ''' Código del tipo de documento referenciado
    ''' </summary>
    Public Property CodDocRef As Integer

    ''' <summary>
    ''' Grupo del documento referenciado
    ''' </summary>
    Public Property GruDocRef As Integer

    ''' <summary>
    ''' Número del documento referenciado
    ''' </summary>
    Public Property NuminvRef As Long

    ''' <summary>
    ''' Tipo de corrección (1=anulacion, 2=correccion_texto, 3=correccion_precio, 4=correccion_cantidad).
    ''' </summary>
    Public Property TipoCorreccion As Integer

    ''' <summary>
    ''' Descripción del tipo de documento referenciado (para la cabecera).
    ''' </summary>
    Public Property TipoDocumentoRef As String

    ''' <summary>
    ''' Número visible del documento referenciado (para la cabecera).
    ''' </summary>
    Public Property NumeroDocumentoRef As String

    ''' <summary>
    ''' Nombre del cliente asociado al documento referenciado (para la cabecera).
    ''' </summary>
    Public Property NombreClienteRef As String

    ''' <summary>
    ''' Dataset completo de notas de crédito vinculadas al documento referenciado.
    ''' Usado para calcular el saldo vigente por producto.
    ''' </summary>
    Public Property AcreditadoNC As DataTable

    ''' <summary>
    ''' Resultado: líneas seleccionadas con cantidad/precio a acreditar.
    ''' </summary>
    Public Property LineasSeleccionadas As DataTable

    ''' <summary>
    ''' True si el usuario confirmó la selección, False si canceló
    ''' </summary>
    Public Property Confirmado As Boolean

    ''' <summary>
    ''' DataTable interno que alimenta el dgvLineas.
    ''' </summary>
    Private dtLineas As DataTable

    ''' <summary>
    ''' Flag para evitar recursión al actualizar colores tras cambios programáticos.
    ''' </summary>
    Private actualizando As Boolean = False

    ''' <summary>
    ''' Fuente en negrita compartida por las filas seleccionadas.
    ''' </summary>
    Private fuenteNegrita As System.Drawing.Font

    Private Sub AyuSeleccionLineasNC_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Missing header values show as empty labels.
        lblValTipoDoc.Text = If(TipoDocumentoRef, "")
        lblValNumero.Text = If(NumeroDocumentoRef, "")
        lblValCliente.Text = If(NombreClienteRef, "")
        CargarLineas()
        txtEscaneo.Focus()
    End Sub

    ''' <summary>
    ''' Carga las líneas del documento original, calcula el saldo vigente por producto
    ''' (restando lo ya acreditado por NC) y prepara el DataTable para edición.
    ''' Reutilizable por otros módulos.
    ''' </summary>
    Public Shared Function ObtenerLineasConSaldo(codDoc As Integer, gruDoc As Integer,
                                                  numinv As Long, acreditado As DataTable) As DataTable
        Dim Datos As New System.Data.DataTable()
        Using CnxOrigen As New System.Data.SqlClient.SqlConnection(MdlVariables.StrCon)
            CnxOrigen.Open()
            Dim Cmd As New System.Data.SqlClient.SqlCommand("sp_vendetalle", CnxOrigen)
            Cmd.CommandType = System.Data.CommandType.StoredProcedure
            Cmd.Parameters.AddWithValue("@coddoc", codDoc)
            Cmd.Parameters.AddWithValue("@grudoc", gruDoc)
            Cmd.Parameters.AddWithValue("@numinv", numinv)
            Dim Sql As New System.Data.SqlClient.SqlDataAdapter(Cmd)
            Sql.Fill(Datos)
        End Using

        ' Usar el precio bruto cuando esté disponible el campo preunibruto
        Dim hayPreunibruto = Datos.Columns.Contains("preunibruto")
        ' preuni is replaced for every row, so the precioBrutoNC column must be the one passed to
        ' CalcularSaldosLineasNC below.
        If hayPreunibruto Then
            For Each row As DataRow In Datos.Rows
                row("preuni") = row("preunibruto")
            Next
        End If

        ' These columns are added after Fill, so they hold DBNull until the loop below sets them
        ' on the rows that are kept.
        Datos.Columns.Add("Sel", GetType(Boolean))
        Datos.Columns.Add("cantidadOriginal", GetType(Decimal))
        Datos.Columns.Add("saldoCantidad", GetType(Decimal))
        Datos.Columns.Add("saldoPrecio", GetType(Decimal))
        Datos.Columns.Add("cantidadNC", GetType(Decimal))
        Datos.Columns.Add("totalNC", GetType(Decimal))

        ' Preparar arreglos paralelos requeridos por ClsEncabezado.CalcularSaldosLineasNC
        Dim nLineas = Datos.Rows.Count
        ' With no rows, the upper bound is -1, which gives empty arrays and an empty loop.
        Dim idLineasRef(nLineas - 1) As String
        Dim codBusArr(nLineas - 1) As String
        Dim cantidadArr(nLineas - 1) As Decimal
        Dim preUniArr(nLineas - 1) As Decimal
        For i As Integer = 0 To nLineas - 1
            Dim row As DataRow = Datos.Rows(i)
            ' Without an idlinearef column every line gets "" as its reference.
            idLineasRef(i) = If(Datos.Columns.Contains("idlinearef"), row("idlinearef").ToString(), "")
            codBusArr(i) = row("codbus").ToString()
            cantidadArr(i) = If(IsNumeric(row("cantidad")), CDec(row("cantidad")), 0D)
            preUniArr(i) = If(IsNumeric(row("preuni")), CDec(row("preuni")), 0D)
        Next

        ' Calcular saldo vigente por producto usando el acreditado existente.
        ' Si el documento usa precio bruto, se compara contra la columna precioBrutoNC del acreditado.
        ClsEncabezado.CalcularSaldosLineasNC(acreditado, idLineasRef, codBusArr, cantidadArr, preUniArr,
                                             If(hayPreunibruto, "precioBrutoNC", "precioNC"))

        ' Completar columnas de selección y eliminar líneas totalmente acreditadas
        For i As Integer = Datos.Rows.Count - 1 To 0 Step -1
            Dim row As DataRow = Datos.Rows(i)
            ' The arrays are read back after CalcularSaldosLineasNC and taken as the remaining
            ' balance, while cantidadOriginal below comes from the row's own "cantidad".
            Dim cantidadOriginal = cantidadArr(i)
            Dim saldoCantidad = cantidadOriginal
            Dim saldoPrecio = preUniArr(i)

            ' Eliminar línea sin saldo
            If saldoCantidad <= 0 OrElse saldoPrecio <= 0 Then
                Datos.Rows.RemoveAt(i)
                Continue For
            End If

            row("cantidadOriginal") = If(IsNumeric(row("cantidad")), CDec(row("cantidad")), 0D)
            row("saldoCantidad") = saldoCantidad
            row("saldoPrecio") = saldoPrecio
            ' Sobrescribir preuni con el saldo (para edición)
            row("preuni") = saldoPrecio
            row("cantidadNC") = 0D
            row("totalNC") = 0D
            row("Sel") = False
        Next

        Return Datos
    End Function

    ''' <summary>
    ''' Construye el DataTable de salida (líneas NC) a partir del DataTable de selección.
    ''' cantidadNC pasa a ser "cantidad" y saldoPrecio pasa a "preuni". El campo "descuento" se
    ''' redimensiona proporcionalmente a la cantidad digitada.
    ''' Reutilizable por otros módulos.
    ''' </summary>
    Public Shared Function ConstruirLineasNC(lineas As DataTable) As DataTable
        ' Clone copies the schema only, so the result starts with no rows.
        Dim dtResultado As DataTable = lineas.Clone()
        ' Remover columnas auxiliares
        Dim columnasAux = {"Sel", "cantidadOriginal", "saldoCantidad", "saldoPrecio", "cantidadNC", "totalNC"}
        For Each c In columnasAux
            dtResultado.Columns.Remove(c)
        Next
        ' Agregar columnas de saldo que sirven de tope
        dtResultado.Columns.Add("topeCantidad", GetType(Decimal))
        dtResultado.Columns.Add("topePrecio", GetType(Decimal))
        For Each row As DataRow In lineas.Rows
            Dim cantidadNC As Decimal = CDec(row("cantidadNC"))
            ' Only lines with a positive quantity go into the result. Unticked and zeroed lines
            ' are left out, so an empty result means nothing was chosen.
            If cantidadNC <= 0 Then Continue For
            Dim nuevaRow = dtResultado.NewRow()
            For Each col As DataColumn In dtResultado.Columns
                ' topeCantidad and topePrecio do not exist in the input table, so they are skipped
                ' here and filled in below.
                If lineas.Columns.Contains(col.ColumnName) Then
                    nuevaRow(col.ColumnName) = row(col.ColumnName)
                End If
            Next
            nuevaRow("cantidad") = cantidadNC
            nuevaRow("preuni") = row("saldoPrecio")
            ' Guardar el saldo de cantidad y de precio como "tope" de validación
            nuevaRow("topeCantidad") = row("saldoCantidad")
            nuevaRow("topePrecio") = row("saldoPrecio")
            ' Redimensionar el descuento: proporción del original aplicada a la nueva cantidad
            Dim cantidadOriginal As Decimal = CDec(row("cantidadOriginal"))
            ' The discount is scaled to the credited quantity. For example, a descuento of 300 on
            ' 3 original units gives 100 for 1 unit. It stays as copied when cantidadOriginal is 0
            ' or the value is not numeric.
            If dtResultado.Columns.Contains("descuento") AndAlso IsNumeric(row("descuento")) AndAlso cantidadOriginal > 0 Then
                nuevaRow("descuento") = CDec(row("descuento")) * cantidadNC / cantidadOriginal
            End If
            dtResultado.Rows.Add(nuevaRow)
        Next
        Return dtResultado
    End Function

    ''' <summary>
    ''' Describe las notas de crédito/débito vinculadas como texto legible.
    ''' "corto": enumera los números de documento con su estado o monto. "completo": detalla
    ''' cada nota y agrega el total vigente acreditado.
    ''' </summary>
    Public Shared Function DescribirNCDocumento(notasCredito As DataTable, corto As Boolean) As String
        ' A missing or empty table gives "" even in "completo" mode, so no total line is produced.
        If notasCredito Is Nothing OrElse notasCredito.Rows.Count = 0 Then Return ""
        Dim tieneTipo As Boolean = notasCredito.Columns.Contains("tipo")
        Dim tieneAnuladaPor As Boolean = notasCredito.Columns.Contains("anuladaPor")
        Dim tieneNcRef As Boolean = notasCredito.Columns.Contains("ncRef")
        Dim partes As New List(Of String)()
        Dim totalVigente As Decimal = 0D
        For Each row As DataRow In notasCredito.Rows
            Dim total As Decimal = If(IsNumeric(row("total")), CDec(row("total")), 0D)
            ' "tipo" = "ND" indica una nota de débito
            Dim esND As Boolean = tieneTipo AndAlso row("tipo").ToString() = "ND"
            ' Número de la ND que anuló esta nota, si existe
            Dim anuladaPor As String = If(tieneAnuladaPor AndAlso Not IsDBNull(row("anuladaPor")), row("anuladaPor").ToString(), "")
            ' NC sobre la que actúa una ND, si existe
            Dim ncRef As String = If(tieneNcRef AndAlso Not IsDBNull(row("ncRef")), row("ncRef").ToString(), "")
            Dim tipoDoc As String = If(esND, "ND", "NC")
            ' Sin motivo numérico se trata como 0 (sin motivo)
            Dim motivo As Integer = If(IsNumeric(row("motivo")), CInt(row("motivo")), 0)
            ' Una ND que no es de anulación (motivo 1) resta del total vigente; una NC no anulada suma
            If esND Then
                ' Only NDs that are not annulments (motivo 1) subtract. An annulled NC already
                ' adds nothing, so the annulling ND must not subtract it again. For example, an
                ' open NC 10000, an annulled NC 5000 and an ND with motivo 3 for 2000 give 10000 -
                ' 2000 = 8000.
                If motivo <> 1 Then totalVigente -= total
            ElseIf anuladaPor = "" Then
                totalVigente += total
            End If
            If corto Then
                If anuladaPor <> "" Then
                    partes.Add($"{tipoDoc} {row("numinv")} (anulada por ND {anuladaPor})")
                ElseIf esND Then
                    partes.Add($"{tipoDoc} {row("numinv")} (ND sobre NC {ncRef})")
                Else
                    ' Format "N0" follows the current culture; the "$" is literal text.
                    partes.Add($"{tipoDoc} {row("numinv")} (${Format(total, "N0")})")
                End If
            Else
                Dim queHizo As String
                Select Case motivo
                    Case 1
                        queHizo = If(esND, "Anula nota de crédito", "Anula documento")
                    Case 2
                        queHizo = "Corrige texto"
                    Case 3
                        queHizo = "Corrige precio"
                    Case 4
                        queHizo = "Corrige cantidad"
                    Case Else
                        queHizo = "Sin motivo"
                End Select
                If esND AndAlso ncRef <> "" Then queHizo &= " de NC N° " & ncRef
                Dim fecha As String = If(IsDate(row("fecdoc")), CDate(row("fecdoc")).ToString("dd-MM-yyyy"), "")
                Dim linea As String = $"• {tipoDoc} N° {row("numinv")} del {fecha} - {queHizo}: ${Format(total, "N0")}"
                If anuladaPor <> "" Then linea &= $" (anulada por ND N° {anuladaPor})"
                partes.Add(linea)
            End If
        Next
        If corto Then
            Return String.Join(", ", partes)
        Else
            Return String.Join(vbCrLf, partes) & vbCrLf & "Total vigente notas de crédito: $" & Format(totalVigente, "N0")
        End If
    End Function

    Private Sub CargarLineas()
        Try
            dtLineas = ObtenerLineasConSaldo(CodDocRef, GruDocRef, NuminvRef, AcreditadoNC)
            dgvLineas.DataSource = dtLineas
            FormatGrid()
            ActualizarContador()
            If dtLineas.Rows.Count = 0 Then
                lblMensaje.Text = "El documento no tiene saldo disponible para nota de crédito"
                lblMensaje.Visible = True
            End If
        Catch ex As Exception
            ' When this fails, dtLineas may stay Nothing, and every handler below checks for that.
            ' A result set without one of the columns FormatGrid configures also lands here.
            Call MdlVariables.Log(MdlVariables.dirdellog, String.Format("ERROR {0}", "Error al cargar líneas NC " & Me.Name), ex.StackTrace, True, MessageBoxIcon.Exclamation, "Error", False)
        End Try
    End Sub

    Private Sub FormatGrid()
        With dgvLineas
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            .RowHeadersVisible = False
            .AlternatingRowsDefaultCellStyle.BackColor = Color.Beige
            .RowsDefaultCellStyle.BackColor = Color.LightSteelBlue
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .MultiSelect = False
            .EditMode = DataGridViewEditMode.EditOnEnter
        End With

        ' Ocultar columnas
        For Each col As DataGridViewColumn In dgvLineas.Columns
            col.Visible = False
            col.ReadOnly = True
            ' Sorting stays off so grid row i always shows dtLineas row i; AsignarCantidadNC
            ' relies on this when it passes a table index to ActualizarColorFila.
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' Mostrar y configurar columnas útiles
        With dgvLineas.Columns("Sel")
            .Visible = True
            .ReadOnly = False
            .Width = 40
            .HeaderText = ""
            .DisplayIndex = 0
        End With

        With dgvLineas.Columns("numlin")
            .Visible = True
            .Width = 45
            .HeaderText = "#"
            .DisplayIndex = 1
        End With

        With dgvLineas.Columns("codbus")
            .Visible = True
            .Width = 150
            .HeaderText = "Código"
            .DisplayIndex = 2
        End With

        With dgvLineas.Columns("nomart")
            .Visible = True
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .HeaderText = "Descripción"
            .DisplayIndex = 3
        End With

        With dgvLineas.Columns("abruni")
            .Visible = True
            .Width = 60
            .HeaderText = "U/M"
            .DisplayIndex = 4
        End With

        With dgvLineas.Columns("cantidadOriginal")
            .Visible = True
            .Width = 95
            .HeaderText = "Cant. Orig."
            .DisplayIndex = 5
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.##"
        End With

        With dgvLineas.Columns("saldoCantidad")
            .Visible = True
            .Width = 85
            .HeaderText = "Saldo"
            .DisplayIndex = 6
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.##"
        End With

        With dgvLineas.Columns("cantidadNC")
            .Visible = True
            .ReadOnly = False
            .Width = 100
            .HeaderText = "Cant. NC"
            .DisplayIndex = 7
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.##"
            .DefaultCellStyle.BackColor = Color.White
        End With

        With dgvLineas.Columns("preuni")
            .Visible = True
            .Width = 110
            .HeaderText = "P.Unit."
            .DisplayIndex = 8
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "N0"
        End With

        With dgvLineas.Columns("totalNC")
            .Visible = True
            .Width = 120
            .HeaderText = "Total"
            .DisplayIndex = 9
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "N0"
        End With
    End Sub

    Private Sub ActualizarContador()
        If dtLineas Is Nothing Then
            lblContador.Text = "0 de 0 líneas seleccionadas"
            btnAgregar.Enabled = False
            Return
        End If
        Dim total = dtLineas.Rows.Count
        Dim seleccionadas = 0
        For Each row As DataGridViewRow In dgvLineas.Rows
            ' Selected lines are counted from the grid, and the total from the table; both have
            ' the same rows because adding and deleting rows is off.
            If Not IsDBNull(row.Cells("Sel").Value) AndAlso CBool(row.Cells("Sel").Value) Then
                seleccionadas += 1
            End If
        Next
        lblContador.Text = CStr(seleccionadas) & " de " & CStr(total) & " líneas seleccionadas"
        btnAgregar.Enabled = (seleccionadas > 0)
    End Sub

    ''' <summary>
    ''' Centraliza las reglas al asignar una cantidad a una línea de la tabla de NC:
    ''' tope = saldo vigente, negativos a cero, Sel y "total" coherentes con la cantidad y el precio.
    ''' </summary>
    Private Sub AsignarCantidadNC(row As DataRow, cantidad As Decimal)
        Dim saldoCantidad = CDec(row("saldoCantidad"))
        ' Values above the balance are capped and negatives become zero. For example, with saldo
        ' 5, an entry of 7 becomes 5 and shows the message, and -2 becomes 0. At 3 units and a
        ' saldoPrecio of 1500, totalNC is 4500.
        If cantidad > saldoCantidad Then
            lblMensaje.Text = "La cantidad no puede superar el saldo del documento (" & Format(saldoCantidad, "#,##0.##") & ")"
            lblMensaje.Visible = True
            cantidad = saldoCantidad
        ElseIf cantidad < 0 Then
            cantidad = 0
        End If
        ' Writing "Sel" below raises CellValueChanged again; this flag makes that handler return,
        ' so the row is not reassigned recursively.
        actualizando = True
        row("cantidadNC") = cantidad
        row("Sel") = (cantidad > 0)
        row("totalNC") = cantidad * CDec(row("saldoPrecio"))
        actualizando = False
        ActualizarColorFila(dtLineas.Rows.IndexOf(row))
        ActualizarContador()
    End Sub

    ''' <summary>
    ''' Commitea el valor del checkbox en cuanto se hace clic, en vez de esperar a que el
    ''' cursor salga de la celda: así CellValueChanged se dispara de inmediato y los montos
    ''' se actualizan al instante.
    ''' </summary>
    Private Sub dgvLineas_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgvLineas.CurrentCellDirtyStateChanged
        If dgvLineas.IsCurrentCellDirty AndAlso dgvLineas.CurrentCell.OwningColumn.Name = "Sel" Then
            dgvLineas.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>
    ''' Al marcar una línea asigna su cantidad actual (o 1 si no tenía); al desmarcarla la deja en cero.
    ''' </summary>
    Private Sub dgvLineas_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvLineas.CellValueChanged
        If e.RowIndex < 0 OrElse actualizando Then Return
        If dgvLineas.Columns(e.ColumnIndex).Name <> "Sel" Then Return
        Dim row As DataRow = CType(dgvLineas.Rows(e.RowIndex).DataBoundItem, DataRowView).Row
        Dim sel As Boolean = Not IsDBNull(row("Sel")) AndAlso CBool(row("Sel"))
        If sel Then
            ' A newly ticked line gets 1 unless it already has a quantity. A fractional balance
            ' such as 0.5 caps that 1 down to 0.5.
            AsignarCantidadNC(row, If(CDec(row("cantidadNC")) > 0, CDec(row("cantidadNC")), 1D))
        Else
            AsignarCantidadNC(row, 0D)
        End If
        lblMensaje.Visible = False
    End Sub

    ''' <summary>
    ''' Al terminar de editar la cantidad, aplica las reglas de la línea una vez confirmada la edición.
    ''' </summary>
    Private Sub dgvLineas_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvLineas.CellEndEdit
        If e.RowIndex < 0 OrElse dgvLineas.Columns(e.ColumnIndex).Name <> "cantidadNC" Then Return
        Dim row As DataRow = CType(dgvLineas.Rows(e.RowIndex).DataBoundItem, DataRowView).Row
        lblMensaje.Visible = False
        ' Deferred with BeginInvoke so the bound row is written only after the grid has finished
        ' ending the edit. The row is captured first, so the rules apply to the edited line even
        ' if the current cell moves.
        BeginInvoke(New Action(Sub() AsignarCantidadNC(row, If(IsNumeric(row("cantidadNC")), CDec(row("cantidadNC")), 0D))))
    End Sub

    ''' <summary>
    ''' Atrapa cualquier excepción de datos (conversiones inválidas, etc.) que el framework
    ''' intente tirar durante el commit, restableciendo el valor antiguo de la celda.
    ''' </summary>
    Private Sub dgvLineas_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvLineas.DataError
        e.ThrowException = False
        e.Cancel = False
        dgvLineas.CancelEdit()
    End Sub

    ''' <summary>
    ''' Aplica el resaltado visual de selección según el estado actual de la columna "Sel".
    ''' </summary>
    Private Sub ActualizarColorFila(rowIndex As Integer)
        If rowIndex < 0 OrElse rowIndex >= dgvLineas.Rows.Count Then Return
        Dim dgvRow As DataGridViewRow = dgvLineas.Rows(rowIndex)
        Dim seleccionada As Boolean = Not IsDBNull(dgvRow.Cells("Sel").Value) AndAlso CBool(dgvRow.Cells("Sel").Value)
        Dim baseFont As System.Drawing.Font = If(dgvLineas.DefaultCellStyle.Font, dgvLineas.Font)
        If seleccionada Then
            dgvRow.DefaultCellStyle.BackColor = Color.FromArgb(198, 239, 206)
            If fuenteNegrita Is Nothing Then fuenteNegrita = New System.Drawing.Font(baseFont, FontStyle.Bold)
            dgvRow.DefaultCellStyle.Font = fuenteNegrita
        Else
            ' Color.Empty lets the row fall back to the alternating Beige and LightSteelBlue
            ' styles set in FormatGrid.
            dgvRow.DefaultCellStyle.BackColor = Color.Empty
            dgvRow.DefaultCellStyle.Font = baseFont
        End If
    End Sub

    Private Sub txtEscaneo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtEscaneo.KeyPress
        If e.KeyChar <> Chr(13) Then Return
        ' Enter is consumed here so the TextBox does not beep or pass it on.
        e.Handled = True

        Dim cod = txtEscaneo.Text.Trim().ToUpper()
        ' An empty Enter moves focus to Agregar instead of searching.
        If cod = "" Then
            btnAgregar.Focus()
            Return
        End If

        If dtLineas Is Nothing Then Return

        Dim encontrado As Boolean = False
        Dim indexCandidato As Integer = -1
        Dim saldoCandidato As Decimal = 0D

        For i As Integer = 0 To dtLineas.Rows.Count - 1
            Dim row As DataRow = dtLineas.Rows(i)
            ' A match on codbus, codbar or codalt counts, compared in upper case. codbar and
            ' codalt are checked only when the result set has them.
            If row("codbus").ToString().ToUpper() = cod _
               OrElse (dtLineas.Columns.Contains("codbar") AndAlso row("codbar").ToString().ToUpper() = cod) _
               OrElse (dtLineas.Columns.Contains("codalt") AndAlso row("codalt").ToString().ToUpper() = cod) Then
                encontrado = True
                ' The first matching line with balance left takes the scan, so lines sharing a
                ' code fill up in order. If every match is full, saldoCandidato keeps the balance
                ' of the last one for the message.
                If CDec(row("cantidadNC")) < CDec(row("saldoCantidad")) Then
                    indexCandidato = i
                    Exit For
                Else
                    saldoCandidato = CDec(row("saldoCantidad"))
                End If
            End If
        Next

        txtEscaneo.Clear()

        If Not encontrado Then
            lblMensaje.Text = "Código no encontrado en este documento"
            lblMensaje.Visible = True
            Return
        End If

        If indexCandidato < 0 Then
            lblMensaje.Text = "Cantidad máxima alcanzada (saldo " & Format(saldoCandidato, "#,##0.##") & ")"
            lblMensaje.Visible = True
            Return
        End If

        lblMensaje.Visible = False

        Dim row2 As DataRow = dtLineas.Rows(indexCandidato)
        AsignarCantidadNC(row2, CDec(row2("cantidadNC")) + 1)

        ' Auto-scroll y foco a cantidadNC para ingresar cantidad manual
        Dim rowIdx As Integer = -1
        For Each dgvRow As DataGridViewRow In dgvLineas.Rows
            If CType(dgvRow.DataBoundItem, DataRowView).Row Is row2 Then
                rowIdx = dgvRow.Index
                Exit For
            End If
        Next
        If rowIdx >= 0 Then
            dgvLineas.FirstDisplayedScrollingRowIndex = rowIdx
            dgvLineas.Focus()
            dgvLineas.CurrentCell = dgvLineas.Rows(rowIdx).Cells("cantidadNC")
            ' After a scan the cursor goes to that line's quantity so it can be typed over. Enter
            ' there returns to the scanner through ProcessCmdKey.
            dgvLineas.BeginEdit(True)
        End If
    End Sub

    Private Sub btnSelTodo_Click(sender As Object, e As EventArgs) Handles btnSelTodo.Click
        If dtLineas Is Nothing Then Return
        For Each row As DataRow In dtLineas.Rows
            ' Each line is set to its full remaining balance, with the same rules as a manual
            ' entry.
            AsignarCantidadNC(row, CDec(row("saldoCantidad")))
        Next
        lblMensaje.Visible = False
        txtEscaneo.Focus()
    End Sub

    Private Sub btnDeselTodo_Click(sender As Object, e As EventArgs) Handles btnDeselTodo.Click
        If dtLineas Is Nothing Then Return
        For Each row As DataRow In dtLineas.Rows
            AsignarCantidadNC(row, 0D)
        Next
        lblMensaje.Visible = False
        txtEscaneo.Focus()
    End Sub

    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        If dtLineas Is Nothing Then Return
        ' Forzar commit de cualquier celda en edición antes de construir el resultado
        dgvLineas.EndEdit()
        Dim lineasConCantidad = ConstruirLineasNC(dtLineas)
        If lineasConCantidad.Rows.Count = 0 Then
            lblMensaje.Text = "Debe seleccionar al menos un producto con cantidad"
            lblMensaje.Visible = True
            Return
        End If
        LineasSeleccionadas = lineasConCantidad
        Confirmado = True
        Close()
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Confirmado = False
        ' Cleared on cancel so the caller never receives a selection from an abandoned dialog.
        LineasSeleccionadas = Nothing
        Close()
    End Sub

    Private Sub AyuSeleccionLineasNC_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' This fires from any control because the form has KeyPreview set.
        If e.KeyCode = Keys.Escape Then btnCancelar_Click(sender, New EventArgs())
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        ' Enter is caught before the grid moves down a row. The quantity is committed and focus
        ' goes back to the scanner, and returning True stops further handling.
        If keyData = Keys.Enter AndAlso dgvLineas.ContainsFocus AndAlso dgvLineas.CurrentCell IsNot Nothing Then
            Dim col = dgvLineas.CurrentCell.OwningColumn.Name
            If col = "cantidadNC" Then
                dgvLineas.EndEdit()
                txtEscaneo.Focus()
                Return True
            End If
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

End Class
