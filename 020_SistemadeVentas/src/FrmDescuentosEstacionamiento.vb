Imports System.Data.SqlClient

Public Class FrmDescuentosEstacionamiento

    Private Const TXT_TITULO_NUEVA As String = "Nueva regla de descuento"
    Private Const TXT_TITULO_EDITAR As String = "Editar regla"
    Private Const TXT_CREADA As String = "Regla creada."
    Private Const TXT_ACTUALIZADA As String = "Regla actualizada."
    Private Const TXT_ELIMINADA As String = "Regla eliminada."
    Private Const TXT_SIN_SUCURSAL As String = "Selecciona una sucursal antes de configurar los descuentos."
    Private Const TXT_SIN_SUC_ACTIVA As String = "Sin sucursal activa."
    Private Const TXT_SIN_REGLAS As String = "No hay reglas de descuento en esta sucursal."
    Private Const TXT_SOLO_LECTURA As String = "Solo lectura: no tienes permisos para crear, editar o eliminar reglas de descuento."
    Private Const TXT_VAL_DESDE As String = "Debe ser mayor o igual a 0."
    Private Const TXT_VAL_HASTA As String = "Debe ser mayor que ""desde""."
    Private Const TXT_VAL_VALOR As String = "Debe ser mayor a 0."
    Private Const TXT_SOLAPE As String = "Este rango se solapa con otra regla. Se aplicará la de menor ""orden""."
    Private Const TXT_HASTA_SIN_TOPE As String = "Vacío o 0 = en adelante"
    Private Const TXT_ELIM_TITULO As String = "Eliminar regla"
    Private Const TXT_ELIM_CUERPO As String = "¿Seguro que deseas eliminar esta regla de descuento?"
    Private Const TXT_LBL_MINUTOS As String = "Minutos libres"
    Private Const TXT_LBL_PESOS As String = "Descuento ($)"

    Private unaRegla As ClsDescuentoEstacionamiento
    Private dsReglas As DataSet
    Private esAdmin As Boolean = False
    Private cargando As Boolean = False

    '
    '   LOAD
    '
    Private Sub FrmDescuentosEstacionamiento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Setting the flag first stops the combo handlers from running Listar/Nuevo while the
            ' combos are bound and the saved branch is selected.
            Me.cargando = True

            '   Crear instancias
            Me.unaRegla = New ClsDescuentoEstacionamiento(MdlVariables.StrCon)

            '   Permisos (solo admin puede editar, el resto solo lee)
            Me.LeerPermisos()

            '   Combos y grid
            Me.CargarCombosRegla()
            Me.CargarSucursales()
            Me.FormatGrid()

            '   Watermark del campo Hasta ("en adelante" para la última regla)
            Me.IntHasta.WatermarkText = TXT_HASTA_SIN_TOPE

            ' The flag is cleared before Nuevo and Listar, which set and clear it themselves.
            Me.cargando = False

            '   Leer datos para todos los roles (el modelo y la grilla se usan para la vista)
            Me.AplicarPermisos()
            ' Nuevo runs before Listar, so the form starts empty. Listar then loads dsReglas for
            ' the branch chosen in CargarSucursales.
            Me.Nuevo()
            Me.Listar()

        Catch ex As Exception
            ' The flag is reset on failure so the screen's change handlers are not left switched
            ' off.
            Me.cargando = False
            MdlVariables.Log(dirdellog, String.Format("ERROR - '{0}'", "FrmDescuentosEstacionamiento.Load"), ex.Message.Trim, True, MessageBoxIcon.Exclamation, "Error", False)
        End Try
    End Sub

    '
    '   PERMISOS
    '
    Private Sub LeerPermisos()
        '   Determina si el usuario actual tiene permiso de edición.
        '   Se usa Usuarios.Leer() (admin 0/1)
        Try
            Dim objUsuario As New Usuarios(MdlVariables.StrCon)
            objUsuario.login = MdlVariables.login_id
            objUsuario.Leer()
            ' Only an admin value of exactly 1 allows editing.
            Me.esAdmin = (CDbl(objUsuario.admin) = 1)
        Catch ex As Exception
            '   Ante cualquier error, mantener el menor privilegio posible (solo lectura)
            Me.esAdmin = False
        End Try
    End Sub

    Private Sub AplicarPermisos()
        '   Bloquea los controles de edición si el usuario no es administrador.
        ' Las operaciones CRUD también revalidan el permiso internamente.
        Me.BtnNuevo.Enabled = Me.esAdmin
        Me.BtnGrabar.Enabled = Me.esAdmin
        Me.BtnCambiarEstado.Enabled = Me.esAdmin
        Me.BtnEliminar.Enabled = Me.esAdmin
        Me.GrpRegla.Enabled = Me.esAdmin
        ' Non-admins cannot change branch, so they only see the branch selected at load.
        Me.CmbSucursal.Enabled = Me.esAdmin

        If Not Me.esAdmin Then
            Me.MostrarAviso(TXT_SOLO_LECTURA)
        End If
    End Sub

    '
    '   COMBOS
    '
    Private Sub CargarSucursales()
        '   Carga el combo de sucursales.
        ' Incluye opción "(TODAS)" con codsuc=0.
        Dim sql As String = "SELECT 0 as codsuc , '(TODAS)' AS nomsuc"
        sql &= " UNION"
        sql &= " SELECT codsuc,nomsuc FROM PriSucursales ORDER BY nomsuc"

        Try
            Using objConexion As New SqlConnection(MdlVariables.StrCon)
                objConexion.Open()
                Dim adapter As New SqlDataAdapter(sql, objConexion)
                Dim dt As New DataTable("Sucursales")
                adapter.Fill(dt)

                With Me.CmbSucursal
                    .DataSource = dt
                    .DisplayMember = "nomsuc"
                    .ValueMember = "codsuc"
                End With
            End Using

            '   Seleccionar la sucursal activa según el .ini (si existe, sino la primera)
            Dim ini As New CIniClass
            ini.Archivo = MdlVariables.dirini
            Dim sucActiva As Integer = ini.LeeIni("PUNTO VENTA", "LOCAL_DEFAULT", 0)
            Try
                ' An invalid value throws and falls back to the first row. An unmatched value can
                ' leave no selection, which the check below also covers.
                Me.CmbSucursal.SelectedValue = sucActiva
            Catch
                Me.CmbSucursal.SelectedIndex = 0
            End Try
            If Me.CmbSucursal.SelectedIndex < 0 Then Me.CmbSucursal.SelectedIndex = 0

        Catch ex As Exception
            MdlVariables.Log(dirdellog, String.Format("ERROR - '{0}'", "FrmDescuentosEstacionamiento.CargarSucursales"), ex.Message.Trim, True, MessageBoxIcon.Exclamation, "Error", False)
        End Try
    End Sub

    Private Sub CargarCombosRegla()
        '   Tipo de regla: por rango de compra o monto fijo
        Dim dtTipo As New DataTable
        dtTipo.Columns.Add("valor", GetType(String))
        dtTipo.Columns.Add("texto", GetType(String))
        dtTipo.Rows.Add("rango", "Por rango de compra")
        dtTipo.Rows.Add("monto", "Monto fijo")
        With Me.CmbTipo
            .DataSource = dtTipo
            .DisplayMember = "texto"
            .ValueMember = "valor"
        End With

        '   Tipo de descuento: minutos libres o descuento en pesos
        Dim dtTipoDescuento As New DataTable
        dtTipoDescuento.Columns.Add("valor", GetType(String))
        dtTipoDescuento.Columns.Add("texto", GetType(String))
        dtTipoDescuento.Rows.Add("minutos", TXT_LBL_MINUTOS)
        dtTipoDescuento.Rows.Add("pesos", "Descuento en pesos")
        With Me.CmbTipoDescuento
            .DataSource = dtTipoDescuento
            .DisplayMember = "texto"
            .ValueMember = "valor"
        End With
    End Sub

    '
    '   LISTAR
    '
    Private Sub Listar()
        '   Recarga la grilla de la sucursal seleccionada.
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim idSucursal As Integer = Me.SucursalSeleccionada
            Me.dsReglas = Me.unaRegla.Listar(idSucursal, False)

            If Not String.IsNullOrEmpty(Me.unaRegla.Mensaje) Then
                Me.MostrarAviso(Me.unaRegla.Mensaje)
            End If

            '   Construir vista de presentación (no mostrar tablas crudas)
            Me.DgvReglas.DataSource = Nothing
            ' Clearing first makes the grid take the new table's columns. FormatGrid then
            ' reapplies headers and widths to them.
            Me.DgvReglas.DataSource = Me.ConstruirVista(Me.dsReglas)
            Me.FormatGrid()

            If Me.DgvReglas.Rows.Count = 0 Then
                Me.MostrarAviso(TXT_SIN_REGLAS)
            End If

        Catch ex As Exception
            MdlVariables.Log(dirdellog, String.Format("ERROR - '{0}'", "FrmDescuentosEstacionamiento.Listar"), ex.Message.Trim, True, MessageBoxIcon.Exclamation, "Error", False)
        Finally
            ' The cursor is restored even when loading fails.
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Function ConstruirVista(ByVal ds As DataSet) As DataTable
        '   Construye una tabla de vista legible a partir del DataSet crudo.
        ' De las columnas técnicas sólo se incluye id_descuento (se oculta en la grilla).
        Dim dt As New DataTable("Vista")
        dt.Columns.Add("id_descuento", GetType(Long))
        dt.Columns.Add("compra", GetType(String))
        dt.Columns.Add("beneficio", GetType(String))
        dt.Columns.Add("etiquetaTipo", GetType(String))
        dt.Columns.Add("etiquetaOrden", GetType(String))
        dt.Columns.Add("estado", GetType(String))

        ' With no data, an empty table with the same columns is returned, so the grid keeps its
        ' layout and shows zero rows.
        If ds Is Nothing OrElse ds.Tables.Count = 0 Then Return dt

        ' One object is reused for every row. Each field is overwritten before the Descripcion
        ' methods read it.
        Dim obj As New ClsDescuentoEstacionamiento(MdlVariables.StrCon)
        For Each dr As DataRow In ds.Tables(0).Rows
            obj.id_descuento = Convert.ToInt64(dr("id_descuento"))
            obj.tipo = Trim(dr("tipo").ToString)
            obj.desde = Convert.ToDecimal(dr("desde"))
            ' A missing "hasta" stays DBNull so the range text can show it as having no upper
            ' limit.
            obj.hasta = If(IsDBNull(dr("hasta")), DBNull.Value, Convert.ToDecimal(dr("hasta")))
            obj.tipo_descuento = Trim(dr("tipo_descuento").ToString)
            obj.valor = Convert.ToDecimal(dr("valor"))
            obj.activo = Convert.ToBoolean(dr("activo"))
            obj.orden = Convert.ToInt32(dr("orden"))

            Dim etiquetaTipo As String = "Rango"
            If obj.tipo = "monto" Then
                etiquetaTipo = "Monto fijo"
            End If

            dt.Rows.Add(
                obj.id_descuento,
                obj.DescripcionRango(),
                obj.DescripcionBeneficio(),
                etiquetaTipo,
                "Orden " & obj.orden.ToString(),
                obj.DescripcionEstado()
            )
        Next

        Return dt
    End Function

    '
    '   GRILLA
    '
    Private Sub FormatGrid()
        '   Columnas legibles y formateo del grid.
        ' Se oculta la clave técnica id_descuento.
        With Me.DgvReglas
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            .BackgroundColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = Color.Beige
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            .Font = New Font("Segoe UI", 9)
            .MultiSelect = False
            .ReadOnly = True
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        ' Before a DataSource is set there are no columns, so only the grid style applies.
        If Me.DgvReglas.Columns.Count = 0 Then Exit Sub

        '   Columnas ocultas (claves técnicas)
        If Me.DgvReglas.Columns.Contains("id_descuento") Then Me.DgvReglas.Columns("id_descuento").Visible = False

        '   Columnas visibles con etiquetas legibles
        If Me.DgvReglas.Columns.Contains("compra") Then
            With Me.DgvReglas.Columns("compra")
                .HeaderText = "Compra"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With
        End If

        If Me.DgvReglas.Columns.Contains("beneficio") Then
            With Me.DgvReglas.Columns("beneficio")
                .HeaderText = "Beneficio"
                .Width = 190
            End With
        End If

        If Me.DgvReglas.Columns.Contains("etiquetaTipo") Then
            With Me.DgvReglas.Columns("etiquetaTipo")
                .HeaderText = "Tipo"
                .Width = 100
            End With
        End If

        If Me.DgvReglas.Columns.Contains("etiquetaOrden") Then
            With Me.DgvReglas.Columns("etiquetaOrden")
                .HeaderText = "Desempate"
                .Width = 90
            End With
        End If

        If Me.DgvReglas.Columns.Contains("estado") Then
            With Me.DgvReglas.Columns("estado")
                .HeaderText = "Estado"
                .Width = 80
            End With
        End If
    End Sub

    '
    '   BOTONES
    '
    Private Sub BtnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNuevo.Click
        Me.Nuevo()
    End Sub

    Private Sub BtnGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGrabar.Click
        Me.Grabar()
    End Sub

    Private Sub BtnCambiarEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCambiarEstado.Click
        Me.CambiarEstado()
    End Sub

    Private Sub BtnEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEliminar.Click
        Me.Eliminar()
    End Sub

    Private Sub BtnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSalir.Click
        Me.Close()
    End Sub

    '
    '   NUEVO / GRABAR
    '
    Private Sub Nuevo()
        '   Deja el formulario listo para registrar una regla nueva.
        Me.cargando = True

        Me.unaRegla.Limpiar()

        Me.CmbTipo.SelectedValue = "rango"
        Me.CmbTipoDescuento.SelectedValue = "minutos"
        Me.IntDesde.Value = 0
        Me.IntHasta.ValueObject = Nothing
        Me.IntValor.Value = 0
        Me.IntOrden.Value = 0
        ' New rules start inactive unless the box is ticked.
        Me.ChkActiva.Checked = False
        Me.GrpRegla.Text = TXT_TITULO_NUEVA
        Me.LblSolape.Visible = False

        Me.cargando = False

        Me.AplicarVisibilidadPorTipo()

        Me.DgvReglas.ClearSelection()
    End Sub

    Private Sub Grabar()
        '   Valida y graba la regla (alta o edición), usando la sucursal del combo.
        ' Si el usuario no es admin, no se ejecutan los cambios.
        If Not Me.esAdmin Then Exit Sub
        Dim idSucursal As Integer = Me.SucursalSeleccionada
        ' Also blocks "(TODAS)" (0) and the case with no selection.
        If idSucursal <= 0 Then
            Me.MostrarAviso(TXT_SIN_SUCURSAL)
            Exit Sub
        End If

        If Not Me.Validar() Then Exit Sub

        Me.VolcarPantallaAEntidad(idSucursal)

        ' Taken before Grabar so the message reflects whether the rule was new before saving,
        ' whatever Grabar does to id_descuento.
        Dim esNueva As Boolean = (Me.unaRegla.id_descuento = 0)
        If Me.unaRegla.Grabar() Then
            Me.MostrarAviso(If(esNueva, TXT_CREADA, TXT_ACTUALIZADA))
            ' Listar runs before Nuevo so dsReglas is current before later overlap checks.
            Me.Listar()
            Me.Nuevo()
        Else
            Me.MostrarError(Me.unaRegla.Mensaje)
        End If
    End Sub

    Private Sub CambiarEstado()
        '   Activa o desactiva la regla seleccionada (requiere permisos de admin).
        If Not Me.esAdmin Then Exit Sub
        Dim idDescuento As Long = ReglaSeleccionada
        If idDescuento = 0 Then Exit Sub

        Me.unaRegla.Limpiar()
        Me.unaRegla.id_descuento = idDescuento
        If Not Me.unaRegla.Leer() Then
            Me.MostrarError(Me.unaRegla.Mensaje)
            Exit Sub
        End If

        ' The toggle starts from the state just read from the database, not from the grid text.
        Me.unaRegla.activo = Not Me.unaRegla.activo
        Me.unaRegla.logmod = MdlVariables.login_id
        If Me.unaRegla.CambiarEstado() Then
            Me.Listar()
            Me.Nuevo()
        Else
            Me.MostrarError(Me.unaRegla.Mensaje)
        End If
    End Sub

    Private Sub Eliminar()
        '   Elimina la regla seleccionada después de pedir confirmación (requiere permisos de admin).
        If Not Me.esAdmin Then Exit Sub
        Dim idDescuento As Long = ReglaSeleccionada
        If idDescuento = 0 Then Exit Sub

        ' "No" is the default button, so pressing Enter does not delete.
        If MsgBox(TXT_ELIM_CUERPO, vbQuestion + vbYesNo + vbDefaultButton2, TXT_ELIM_TITULO) <> vbYes Then Exit Sub

        Me.unaRegla.Limpiar()
        Me.unaRegla.id_descuento = idDescuento
        If Me.unaRegla.Eliminar() Then
            Me.MostrarAviso(TXT_ELIMINADA)
            Me.Listar()
            Me.Nuevo()
        Else
            Me.MostrarError(Me.unaRegla.Mensaje)
        End If
    End Sub

    '
    '   DOBLE CLICK -> CARGAR EN PANTALLA
    '
    Private Sub DgvReglas_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvReglas.CellDoubleClick
        '   Carga la regla de la fila seleccionada en la pantalla para editarla
        If Not Me.esAdmin Then Exit Sub
        Dim idDescuento As Long = Me.ReglaSeleccionada
        If idDescuento = 0 Then Exit Sub

        Me.unaRegla.Limpiar()
        Me.unaRegla.id_descuento = idDescuento
        If Not Me.unaRegla.Leer() Then
            Me.MostrarError(Me.unaRegla.Mensaje)
            Exit Sub
        End If

        ' The flag stops the ValueChanged and SelectedIndexChanged handlers while fields are
        ' filled. Visibility and the overlap check then run once, below, on the complete values.
        Me.cargando = True

        Me.CmbTipo.SelectedValue = Me.unaRegla.tipo
        Me.CmbTipoDescuento.SelectedValue = Me.unaRegla.tipo_descuento
        ' IntegerInput holds whole numbers, and Convert.ToInt32 rounds half to even: a stored 12.5
        ' shows as 12 and 13.5 as 14. Saving without changes writes back the rounded value.
        Me.IntDesde.Value = Convert.ToInt32(Me.unaRegla.desde)
        If Me.unaRegla.SinTopeSuperior Then
            Me.IntHasta.ValueObject = Nothing
        Else
            ' CInt rounds the same way as Convert.ToInt32 above.
            Me.IntHasta.Value = CInt(Me.unaRegla.hasta)
        End If
        Me.IntValor.Value = Convert.ToInt32(Me.unaRegla.valor)
        Me.IntOrden.Value = Me.unaRegla.orden
        Me.ChkActiva.Checked = Me.unaRegla.activo
        Me.GrpRegla.Text = TXT_TITULO_EDITAR
        Me.cargando = False

        Me.AplicarVisibilidadPorTipo()
        Me.VerificarSolape()
    End Sub

    '
    '   ENTIDAD <-> PANTALLA
    '
    Private Sub VolcarPantallaAEntidad(ByVal idSucursal As Integer)
        Me.unaRegla.id_sucursal = idSucursal
        Me.unaRegla.tipo = Me.CmbTipo.SelectedValue.ToString
        Me.unaRegla.tipo_descuento = Me.CmbTipoDescuento.SelectedValue.ToString
        Me.unaRegla.valor = Me.IntValor.Value
        Me.unaRegla.orden = Me.IntOrden.Value
        Me.unaRegla.activo = Me.ChkActiva.Checked

        '   En reglas de monto fijo, desde/hasta no se usan (quedan en 0 / sin tope)
        If Me.EsTipoMonto() Then
            ' Fixed-amount rules are always stored as desde 0 and hasta DBNull, whatever the
            ' hidden fields hold.
            Me.unaRegla.desde = 0
            Me.unaRegla.hasta = DBNull.Value
        Else
            Me.unaRegla.desde = Me.IntDesde.Value
            If Me.HastaEstaVacio() Then
                Me.unaRegla.hasta = DBNull.Value
            Else
                Me.unaRegla.hasta = CDec(Me.IntHasta.Value)
            End If
        End If

        '   Auditoría
        If Me.unaRegla.id_descuento = 0 Then
            Me.unaRegla.loging = MdlVariables.login_id
        Else
            Me.unaRegla.logmod = MdlVariables.login_id
        End If
    End Sub

    '
    '   EVENTOS DE PANTALLA
    '
    Private Sub CmbSucursal_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSucursal.SelectedIndexChanged
        '   Al cambiar de sucursal se recarga la grilla y se limpia la selección
        If Me.cargando Then Exit Sub
        Me.Listar()
        Me.Nuevo()
    End Sub

    Private Sub CmbTipo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTipo.SelectedIndexChanged
        '   Alterna los campos del rango según el tipo de regla ("por rango" vs "monto fijo")
        If Me.cargando Then Exit Sub
        Me.AplicarVisibilidadPorTipo()
        Me.VerificarSolape()
    End Sub

    Private Sub CmbTipoDescuento_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTipoDescuento.SelectedIndexChanged
        '   Alterna la etiqueta del campo Valor según el tipo de descuento ("minutos libres" vs "descuento en pesos")
        If Me.cargando Then Exit Sub
        Me.AplicarEtiquetaValor()
    End Sub

    Private Sub IntDesde_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IntDesde.ValueChanged
        '   Verifica solape en vivo mientras el usuario escribe las compras
        If Me.cargando Then Exit Sub
        Me.VerificarSolape()
    End Sub

    Private Sub IntHasta_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IntHasta.ValueChanged
        '   Verifica solape en vivo mientras el usuario escribe las compras
        If Me.cargando Then Exit Sub
        Me.VerificarSolape()
    End Sub

    '
    '   VISIBILIDAD POR TIPO
    '
    Private Sub AplicarVisibilidadPorTipo()
        '   Alterna la visibilidad de los campos según el tipo de regla.
        ' En una regla monto fijo las compras no se usan, sólo el valor y el orden.
        ' En una regla por rango desde/hasta aplican y el desempate se ve siempre.
        Dim esMonto As Boolean = Me.EsTipoMonto()
        Me.LblDesde.Visible = Not esMonto
        Me.IntDesde.Visible = Not esMonto
        Me.LblHasta.Visible = Not esMonto
        Me.IntHasta.Visible = Not esMonto

        ' The warning is only hidden here. When switching back to range, the CmbTipo handler runs
        ' VerificarSolape afterwards to show it again if needed.
        If esMonto Then
            Me.LblSolape.Visible = False
        End If

        Me.AplicarEtiquetaValor()
    End Sub

    Private Sub AplicarEtiquetaValor()
        '   La etiqueta del valor cambia según sea un descuento en minutos o en pesos
        If Me.EsDescuentoEnPesos Then
            Me.LblValor.Text = TXT_LBL_PESOS
        Else
            Me.LblValor.Text = TXT_LBL_MINUTOS
        End If
    End Sub

    '
    '   VALIDACIONES
    '
    Private Function Validar() As Boolean
        '   Valida los datos ingresados.
        ' Valor > 0, desde >= 0 sólo en reglas por rango, hasta > desde o vacío (sin tope).
        ' En reglas monto fijo la validación de rango se omite.
        Dim errores As New List(Of String)

        If Not Me.EsTipoMonto Then
            If Me.IntDesde.Value < 0 Then errores.Add("Compra desde: " & TXT_VAL_DESDE)
            ' "Hasta" must be strictly greater than "desde". Desde 500 with hasta 500 is rejected,
            ' while desde 500 with an empty hasta is accepted as open-ended.
            If Not Me.HastaEstaVacio() AndAlso Me.IntHasta.Value <= Me.IntDesde.Value Then
                errores.Add("Compra hasta: " & TXT_VAL_HASTA)
            End If
        End If
        ' The message uses the current label, so it names minutes or pesos to match the selected
        ' discount type.
        If Me.IntValor.Value <= 0 Then errores.Add(Me.LblValor.Text & ": " & TXT_VAL_VALOR)

        If errores.Count > 0 Then
            ' All errors are collected and shown in one box, one per line.
            MsgBox(String.Join(Environment.NewLine, errores.ToArray), vbExclamation, Me.Text)
            Return False
        End If

        Return True
    End Function

    Private Sub VerificarSolape()
        '   Verifica en vivo si el rango que se está ingresando se cruza con otra regla y avisa si hay un solapamiento.
        ' Las reglas solapadas no son un error, pero se informa ya que significa que
        ' para esas compras rige la que tenga orden más bajo.
        ' En reglas monto fijo el solape con rangos no es real (no se mezclan), no se
        ' controla.
        Me.LblSolape.Visible = False

        If Me.EsTipoMonto Then Exit Sub
        ' The check runs against dsReglas, the last list loaded for the selected branch. Rules
        ' saved elsewhere since then are not seen until Listar runs again.
        If Me.dsReglas Is Nothing OrElse Me.dsReglas.Tables.Count = 0 Then Exit Sub

        Dim desde As Decimal = Me.IntDesde.Value
        ' An empty or 0 "hasta" becomes Decimal.MaxValue, so an open-ended rule overlaps every
        ' later range.
        Dim hasta As Decimal = If(Me.HastaEstaVacio(), Decimal.MaxValue, Me.IntHasta.Value)

        For Each dr As DataRow In Me.dsReglas.Tables(0).Rows
            ' The rule loaded for editing is skipped so it is not compared with its own saved
            ' copy.
            If Convert.ToInt64(dr("id_descuento")) = Me.unaRegla.id_descuento Then Continue For

            Dim tipoOtro As String = Trim(dr("tipo").ToString)
            ' Only other range rules are compared. Fixed-amount rules never produce the warning.
            If tipoOtro <> "rango" Then Continue For

            Dim desdeOtro As Decimal = Convert.ToDecimal(dr("desde"))
            Dim hastaOtro As Decimal = Decimal.MaxValue
            ' A DBNull "hasta" in the database is open-ended too, the same way the screen field
            ' is.
            If Not IsDBNull(dr("hasta")) Then hastaOtro = Convert.ToDecimal(dr("hasta"))

            ' Both ends count as inside, so ranges that only touch overlap. For example, a new
            ' 0–500 against an existing 500–1000 gives 0 <= 1000 and 500 <= 500, so the warning
            ' shows.
            If desde <= hastaOtro AndAlso desdeOtro <= hasta Then
                Me.LblSolape.Text = TXT_SOLAPE
                Me.LblSolape.Visible = True
                Exit Sub
            End If
        Next
    End Sub

    '
    '   HELPER DE ESTADO DE PANTALLA
    '
    Private Function SucursalSeleccionada() As Integer
        ' SelectedValue is Nothing before binding or with no selection. 0 is returned, the same
        ' value as "(TODAS)".
        If Me.CmbSucursal.SelectedValue Is Nothing Then Return 0
        Return CInt(Me.CmbSucursal.SelectedValue)
    End Function

    Private Function ReglaSeleccionada() As Long
        '   Obtiene el ID de la regla seleccionada en la grilla.
        ' Lee la celda oculta "id_descuento" de la fila activa.
        If Me.DgvReglas.CurrentRow Is Nothing OrElse Not Me.DgvReglas.CurrentRow.Selected Then
            ' With no current row, or one that is not selected, a notice is shown and 0 is
            ' returned. Every caller treats 0 as "nothing selected" and stops.
            Me.MostrarAviso(TXT_SIN_REGLAS)
            Return 0
        End If

        Dim valor = Me.DgvReglas.CurrentRow.Cells("id_descuento").Value
        ' An empty id cell also returns 0.
        If valor Is Nothing OrElse IsDBNull(valor) Then Return 0

        Return Convert.ToInt64(valor)
    End Function

    Private Function EsTipoMonto() As Boolean
        '   Indica si la regla en pantalla es de monto fijo.
        ' En ese caso no se usan las compras desde-hasta.
        If Me.CmbTipo.SelectedValue Is Nothing Then Return False
        Return (Me.CmbTipo.SelectedValue.ToString = "monto")
    End Function

    Private Function EsDescuentoEnPesos() As Boolean
        '   Indica si el descuento en pantalla se mide en pesos (descuento $) o en minutos libres.
        '   En ese caso el campo valor representa un monto en pesos y no minutos.
        If Me.CmbTipoDescuento.SelectedValue Is Nothing Then Return False
        Return (Me.CmbTipoDescuento.SelectedValue.ToString = "pesos")
    End Function

    Private Function HastaEstaVacio() As Boolean
        '   Obtiene si el campo "Hasta" está sin valor (se interpreta como en adelante/sin tope).
        '   Tanto nulo como 0 se toman como sin tope.
        If Me.IntHasta.ValueObject Is Nothing OrElse IsDBNull(Me.IntHasta.ValueObject) Then Return True
        ' Zero counts as no cap. A rule can never be saved with "hasta" = 0, and Validar skips the
        ' hasta > desde check for it.
        Return (Me.IntHasta.Value = 0)
    End Function

    '
    '   MENSAJES
    '
    Private Sub MostrarAviso(ByVal texto As String)
        '   Muestra un aviso informativo al usuario
        If String.IsNullOrEmpty(texto) Then Exit Sub
        MsgBox(texto, vbInformation, Me.Text)
    End Sub

    Private Sub MostrarError(ByVal texto As String)
        '   Muestra un error; si no hay texto disponible, usa uno genérico
        If String.IsNullOrEmpty(texto) Then texto = TXT_SIN_SUC_ACTIVA
        MsgBox(texto, vbExclamation, Me.Text)
    End Sub

End Class
