' Edits the Klap payment settings and lists the terminal's Transaction_Callback rows so that an
' approved sale can be voided. Load fills the text boxes from the "KLAP CONF" section of the INI
' file, and Save validates them and writes them both to that file and through a KlapConf object.
' Filter builds a parameterized query, binds the result to the grid, and then renames, styles and
' colors it. Void reads the current row, opens a Klap dialog for a type-2 transaction and, on
' success, refreshes the grid by calling the filter handler. Load creates the Ini and confKlap
' fields that Save later reuses.
Imports System.Data.SqlClient
Imports ObleVo.Modelo
Imports ObleVo

Public Class FrmKlapConf

    ''' <summary>
    ''' Created in Load with MdlVariables.StrCon. Save sets IdTerminal, calls Leer, overwrites the
    ''' remaining fields with the form's values and then calls Grabar.
    ''' </summary>
    Private confKlap As KlapConf
    ''' <summary>
    ''' Pointed at MdlVariables.dirini in Load. Load reads through it and Save writes through it, so
    ''' Save relies on Load having assigned it.
    ''' </summary>
    Private Ini As CIniClass

    ''' <summary>
    ''' Inicializa el formulario, carga la configuración de Klap desde el archivo INI y configura los controles.
    ''' </summary>
    Private Sub FrmKlapConf_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' If this constructor or any later step throws, the rest of Load is skipped, a message
            ' is shown, and the controls keep their designer state.
            confKlap = New KlapConf(MdlVariables.StrCon)

            ' Cargar configuración desde archivo INI
            Ini = New CIniClass
            Ini.Archivo = MdlVariables.dirini
            ' The third argument is returned when the key is missing, so on a first run the boxes
            ' are empty.
            TxtToken.Text = Ini.LeeIni("KLAP CONF", "TOKEN", "")
            TxtOrigen.Text = Ini.LeeIni("KLAP CONF", "ORIGEN", "")
            TxtIdTerminal.Text = Ini.LeeIni("KLAP CONF", "ID_TERMINAL", "")
            TxtSupplierKey.Text = Ini.LeeIni("KLAP CONF", "SUPPLIER_KEY", "")


            ' Seleccionar primer item por defecto del combo
            CmbTipo.SelectedIndex = 0
            ' Index 0 means "sale" for CmbTipo and "all states" for CmbFiltro, as interpreted by
            ' BtnFiltrar_Click.
            CmbFiltro.SelectedIndex = 0

            ' Void stays disabled until a filter for approved sales has run successfully.
            BtnAnular.Enabled = False

            ' Ambiente: leer del INI, default QA (0), validar rango
            Dim ambiente As Integer = CInt(Ini.LeeIni("KLAP CONF", "AMBIENTE", CStr(0)))
            ' A non-numeric INI value makes CInt throw, which is caught below. A value outside
            ' 0..1, e.g. 5, falls back to index 0.
            CmbAmbiente.SelectedIndex = If(ambiente >= 0 AndAlso ambiente <= 1, ambiente, 0)

        Catch ex As Exception
            MsgBox("Error al cargar configuración: " & ex.Message, MsgBoxStyle.Exclamation, "Error de Carga")
        End Try
    End Sub

    ''' <summary>
    ''' Valida los datos, los guarda en el archivo INI y en la base de datos.
    ''' </summary>
    Private Sub BtnGuardar_Click(sender As Object, e As EventArgs) Handles BtnGuardar.Click
        ' The checks run in order and stop at the first failure, focusing that box. Nothing is
        ' written to the INI file or the database until every check passes.
        Try
            ' Validaciones
            If String.IsNullOrWhiteSpace(TxtToken.Text) Then
                MsgBox("El Token es obligatorio", MsgBoxStyle.Exclamation, "Validación")
                TxtToken.Focus()
                Exit Sub
            End If

            If String.IsNullOrWhiteSpace(TxtOrigen.Text) Then
                MsgBox("El Origen es obligatorio", MsgBoxStyle.Exclamation, "Validación")
                TxtOrigen.Focus()
                Exit Sub
            End If

            If String.IsNullOrWhiteSpace(TxtIdTerminal.Text) Then
                MsgBox("El ID Terminal es obligatorio", MsgBoxStyle.Exclamation, "Validación")
                TxtIdTerminal.Focus()
                Exit Sub
            End If

            If String.IsNullOrWhiteSpace(TxtSupplierKey.Text) Then
                MsgBox("La Supplier Key es obligatoria", MsgBoxStyle.Exclamation, "Validación")
                TxtSupplierKey.Focus()
                Exit Sub
            End If

            Dim origen As Integer
            ' Origen must also be an integer, so "12a" is rejected. TryParse accepts surrounding
            ' spaces, so " 12 " passes and is saved as "12".
            If Not Integer.TryParse(TxtOrigen.Text, origen) Then
                MsgBox("El Origen debe ser un número entero", MsgBoxStyle.Exclamation, "Validación")
                TxtOrigen.Focus()
                Exit Sub
            End If

            ' The INI file is written before the database, so the new values stay in the file even
            ' if Grabar later returns False or throws.
            Ini.GrabaIni("KLAP CONF", "TOKEN", TxtToken.Text)
            Ini.GrabaIni("KLAP CONF", "ORIGEN", CStr(origen))
            Ini.GrabaIni("KLAP CONF", "ID_TERMINAL", TxtIdTerminal.Text)
            Ini.GrabaIni("KLAP CONF", "SUPPLIER_KEY", TxtSupplierKey.Text)
            ' Ambiente is stored as the combo index, and Load reads it back with the 0..1 range
            ' check. It is stored only in the INI file, not on confKlap.
            Ini.GrabaIni("KLAP CONF", "AMBIENTE", CStr(CmbAmbiente.SelectedIndex))

            ' Leer configuración existente si existe
            confKlap.IdTerminal = TxtIdTerminal.Text
            ' Leer runs with only IdTerminal set and before the other properties are assigned, so
            ' whatever it loads for Token, Origen and SupplierKey is replaced by the form's
            ' values.
            confKlap.Leer()
            confKlap.Token = TxtToken.Text
            confKlap.Origen = origen
            confKlap.SupplierKey = TxtSupplierKey.Text


            ' Grabar
            If confKlap.Grabar() Then
                MsgBox("Configuración de Klap guardada correctamente", MsgBoxStyle.Information, "Éxito")
            Else
                MsgBox("Error al guardar la configuración", MsgBoxStyle.Exclamation, "Error")
            End If

        Catch ex As Exception
            MsgBox("Error al guardar: " & ex.Message, MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Cierra el formulario sin guardar cambios.
    ''' </summary>
    Private Sub BtnCancelar_Click(sender As Object, e As EventArgs) Handles BtnCancelar.Click
        ' Values edited since the last Save are discarded.
        Close()
    End Sub

    ''' <summary>
    ''' Formatea los headers de las columnas del DataGridView con nombres amigables y personalizado.
    ''' </summary>
    Private Sub FormatearGrilla()
        ' Set column headers con nombres personalizados
        Dim columnHeaders As New Dictionary(Of String, String) From {
            {"id_transaccion", "Id Transacción"},
            {"id_terminal", "Id Terminal"},
            {"monto", "Monto"},
            {"ultimos_digitos", "Últimos Dígitos"},
            {"codigo_multicaja", "Código Multicaja"},
            {"codigo_autorizacion", "Código Autorización"},
            {"estado", "Estado"},
            {"mensaje", "Mensaje"},
            {"fecha_callback", "Fecha Callback"},
            {"tiene_anulacion", "Anulado"}
        }

        ' Columns whose names are not in the map keep their database names. tiene_anulacion exists
        ' only in the approved-sales query.
        For Each col As DataGridViewColumn In DgvDatos.Columns
            If columnHeaders.ContainsKey(col.Name) Then
                col.HeaderText = columnHeaders(col.Name)
            End If
        Next

        ' Autoajuste automático a contenido
        DgvDatos.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

        ' configurar comportamiento de la grilla
        DgvDatos.ReadOnly = True
        ' These settings are reapplied on every filter, because assigning a new DataSource
        ' regenerates the columns.
        DgvDatos.AllowUserToAddRows = False
        DgvDatos.AllowUserToDeleteRows = False
        DgvDatos.RowHeadersVisible = False
        DgvDatos.RowTemplate.Height = 25

        ' Personalizar encabezados
        DgvDatos.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(51, 102, 153)
        DgvDatos.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DgvDatos.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 10, FontStyle.Bold)
        DgvDatos.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Centrar contenido celdas
        For Each column As DataGridViewColumn In DgvDatos.Columns
            ' Centering applies to every column, including columns that were not renamed.
            column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next
    End Sub

    ''' <summary>
    ''' Colorea las filas del DataGridView según el estado de la transacción (verde para aprobado, rojo para rechazado).
    ''' </summary>
    Private Sub ColorearFilasSegunEstado()
        Try
            ' Colorear filas según estado (verde para aprobado, rojo para rechazado)
            For Each fila As DataGridViewRow In DgvDatos.Rows
                ' Both queries select estado, so the column always exists here. A cell whose value
                ' is Nothing leaves its row uncolored.
                Dim estadoObj As Object = fila.Cells("estado").Value
                If estadoObj IsNot Nothing Then
                    Dim estado As Integer = Convert.ToInt32(estadoObj)
                    ' Only 1 counts as approved. Any other value, for example 0 or 2, paints the
                    ' row red.
                    If estado = 1 Then
                        ' Aprobado - Verde más suave
                        fila.DefaultCellStyle.BackColor = Color.FromArgb(144, 238, 144)
                        fila.DefaultCellStyle.ForeColor = Color.Black
                    Else
                        ' Rechazado - Rojo más suave
                        fila.DefaultCellStyle.BackColor = Color.FromArgb(255, 127, 127)
                        fila.DefaultCellStyle.ForeColor = Color.Black
                    End If
                End If
            Next
        Catch ex As Exception
            ' An exception stops the loop, so the remaining rows stay uncolored.
            MsgBox("Error al colorear filas: " & ex.Message, MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Filtra y carga los datos de transacciones en la grilla según los criterios seleccionados (tipo y estado).
    ''' </summary>
    Private Sub BtnFiltrar_Click(sender As Object, e As EventArgs) Handles BtnFiltrar.Click
        Try

            Dim Sql As String
            Dim estado As String = ""
            Dim operador As String

            ' transaction_Type: 1 = venta, 2 = anulación
            Dim transaction_Type As String = If(CmbTipo.SelectedIndex = 0, "1", "2")
            ' esVenta is True only for Sale together with filter index 1 (approved). That
            ' combination takes the subquery path and is the only one that enables Void.
            Dim esVenta As Boolean = CmbTipo.SelectedIndex = 0 AndAlso CmbFiltro.SelectedIndex = 1

            ' Index 0 adds no state condition, index 1 becomes "= 1" and any other index becomes
            ' "<> 1". estado stays "" for index 0 but is never sent.
            If CmbFiltro.SelectedIndex = 0 Then
                operador = "" ' Todos
            ElseIf CmbFiltro.SelectedIndex = 1 Then
                operador = "="
                estado = "1"
            Else
                operador = "<>"
                estado = "1"
            End If

            ' Agregar subquery para verificar si existe anulación de una transaccion
            If esVenta Then
                ' This path fixes estado = 1 in the SQL and needs no @estado. tiene_anulacion is 1
                ' when an approved type-2 row with the same id_transaccion exists.
                Sql = "SELECT t.[id_transaccion], t.[id_terminal], t.[monto], t.[ultimos_digitos],"
                Sql &= " t.[codigo_multicaja], t.[codigo_autorizacion], t.[estado], t.[mensaje], t.[fecha_callback],"
                Sql &= " CASE WHEN EXISTS ("
                Sql &= "   SELECT 1 FROM [dbo].[Transaction_Callback] a"
                Sql &= "   WHERE a.[id_transaccion] = t.[id_transaccion]"
                Sql &= "   AND a.[estado] = 1 AND a.[transaction_Type] = 2"
                Sql &= " ) THEN 1 ELSE 0 END AS [tiene_anulacion]"
                Sql &= " FROM [dbo].[Transaction_Callback] t"
                Sql &= " WHERE t.[estado] = 1 AND t.[transaction_Type] = @transaction_Type"
                Sql &= " AND t.[id_terminal] = @id_terminal AND t.[idContrato] = @idContrato AND t.[idEmpresa] = @idEmpresa"
                Sql &= " ORDER BY t.[fecha_callback] DESC"
            Else
                Sql = "SELECT [id_transaccion],[id_terminal],[monto],[ultimos_digitos],[codigo_multicaja],[codigo_autorizacion],[estado],[mensaje],[fecha_callback]"
                Sql &= " FROM [dbo].[Transaction_Callback] WHERE "
                If CmbFiltro.SelectedIndex <> 0 Then
                    ' The operator comes only from the fixed set above, and the value is passed as
                    ' a parameter. For filter index 2 the clause reads "[estado] <> @estado AND
                    ' [transaction_Type] = ...".
                    Sql &= $"[estado] {operador} @estado AND "
                End If
                Sql &= "[transaction_Type] = @transaction_Type"
                Sql &= " AND [id_terminal] = @id_terminal AND [idContrato] = @idContrato AND [idEmpresa] = @idEmpresa"
                Sql &= " ORDER BY [fecha_callback] DESC"
            End If

            ' This connection string is separate from MdlVariables.StrCon, which KlapConf and Klap
            ' receive.
            Using con As New SqlConnection(MdlVariables.stringConnectionKlap)
                con.Open()
                Using cmd As New SqlCommand(Sql, con)
                    ' This condition matches the branch that appended the @estado clause, so the
                    ' parameter is added exactly when the SQL references it.
                    If CmbFiltro.SelectedIndex <> 0 AndAlso Not esVenta Then
                        cmd.Parameters.AddWithValue("@estado", estado)
                    End If

                    cmd.Parameters.AddWithValue("@transaction_Type", transaction_Type)
                    cmd.Parameters.AddWithValue("@id_terminal", TxtIdTerminal.Text)
                    cmd.Parameters.AddWithValue("@idContrato", MdlVariables.idContrato)
                    cmd.Parameters.AddWithValue("@idEmpresa", MdlVariables.idEmpresa)

                    Dim dtRes As New DataTable
                    Dim daRes As New SqlDataAdapter(cmd)
                    daRes.Fill(dtRes)
                    ' Binding rebuilds the columns, so formatting and coloring must run after this
                    ' assignment.
                    DgvDatos.DataSource = dtRes

                    ' Formatear grilla
                    FormatearGrilla()

                    ' Colorear filas según estado
                    ColorearFilasSegunEstado()
                End Using
            End Using

            ' This line is reached only when the query succeeds, so a failed filter leaves the
            ' button as it was.
            BtnAnular.Enabled = esVenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Permite anular una transacción seleccionada en la grilla.
    ''' </summary>
    Private Sub BtnAnular_Click(sender As Object, e As EventArgs) Handles BtnAnular.Click
        Try
            ' Verificar que hay una fila seleccionada
            If DgvDatos.CurrentRow Is Nothing Then
                Exit Sub
            End If

            Dim fila As DataGridViewRow = DgvDatos.CurrentRow

            ' Verificar si ya tiene anulación
            If DgvDatos.Columns.Contains("tiene_anulacion") Then
                Dim tieneAnulacion = fila.Cells("tiene_anulacion").Value
                ' DBNull is tested first because CInt cannot convert it.
                If Not IsDBNull(tieneAnulacion) AndAlso CInt(tieneAnulacion) = 1 Then
                    MsgBox("Esta transacción ya fue anulada.", MsgBoxStyle.Exclamation, "Anulación")
                    Exit Sub
                End If
            End If

            ' Obtener datos de la transacción seleccionada
            Dim id_transaccion As String = ""
            If Not IsDBNull(fila.Cells("id_transaccion").Value) Then
                id_transaccion = fila.Cells("id_transaccion").Value.ToString
            End If
            ' A row with a null or empty id ends the handler without a message.
            If id_transaccion = "" Then
                Exit Sub
            End If

            Dim monto As Long = 0
            If Not IsDBNull(fila.Cells("monto").Value) Then
                ' A null monto stays 0 and is still sent in the void request.
                monto = CLng(fila.Cells("monto").Value)
            End If

            Dim codigo_multicaja As String = ""
            If Not IsDBNull(fila.Cells("codigo_multicaja").Value) Then
                codigo_multicaja = fila.Cells("codigo_multicaja").Value.ToString
            End If

            Dim codigo_autorizacion As String = ""
            If Not IsDBNull(fila.Cells("codigo_autorizacion").Value) Then
                codigo_autorizacion = fila.Cells("codigo_autorizacion").Value.ToString
            End If

            ' Confirmar anulación
            Dim resp = MsgBox($"¿Deseas anular la transacción?{vbNewLine}{vbNewLine}{id_transaccion}{vbNewLine}Monto: ${monto}", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar Anulación")

            If resp <> MsgBoxResult.Yes Then
                Exit Sub
            End If

            ' Parsear el id_transaccion para obtener id_sucursal y id_caja
            Dim parts As String() = id_transaccion.Split("-"c)
            ' Split on "-" gives "A-3-7" → sucursal "3", caja "7". An id with no dash leaves both
            ' empty.
            Dim idSucursal As String = If(parts.Length > 1, parts(1), "")
            Dim idCaja As String = If(parts.Length > 2, parts(2), "")

            ' Construir klap de anulación (transaction_Type = 2)
            Dim origenInt As Integer = 0
            ' The text box is not revalidated here. A non-numeric value leaves 0, and the current,
            ' possibly unsaved, box values are used rather than the stored settings.
            Integer.TryParse(TxtOrigen.Text, origenInt)

            ' The first argument 2 is the void type. The call also passes the current Token,
            ' terminal, supplier key, environment index, and the row's codes.
            Dim frmKlap As New ObleVo.Modelo.Klap(2, origenInt, monto, TxtIdTerminal.Text, TxtSupplierKey.Text, idSucursal, idCaja, MdlVariables.StrCon, TxtToken.Text, MdlVariables.idContrato, MdlVariables.idEmpresa, 1, 1, CmbAmbiente.SelectedIndex, 1, codigo_multicaja, codigo_autorizacion, 1, "", "", "")

            ' Only an OK result is inspected. Cancel or close falls through to Dispose with no
            ' message.
            If frmKlap.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim resp_klap = frmKlap.GetResponse
                If resp_klap IsNot Nothing AndAlso resp_klap.IsSuccessful Then
                    ' On success, the filter handler is rerun with the current combo selections,
                    ' so tiene_anulacion is recomputed and the voided sale shows as annulled.
                    MsgBox($"Transacción anulada correctamente.{vbNewLine}Código: {resp_klap.CodigoMulticaja}", MsgBoxStyle.Information, "Éxito")
                    ' Refrescar grilla
                    BtnFiltrar_Click(Nothing, Nothing)
                Else
                    Dim msg As String = If(resp_klap IsNot Nothing, resp_klap.Mensaje, "Sin respuesta")
                    MsgBox("Error al anular: " & msg, MsgBoxStyle.Exclamation, "Error")
                End If
            End If

            ' The dialog is disposed whichever result it returned.
            frmKlap.Dispose()

        Catch ex As Exception
            MsgBox("Error inesperado: " & ex.Message, MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
End Class
