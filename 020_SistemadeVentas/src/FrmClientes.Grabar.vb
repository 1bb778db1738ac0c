' Handles the save, delete and lookup side of the customer form. Combo boxes are filled from
' master tables in one batched query, required fields are validated, and form values are copied
' into the shared unCliente object. That object then persists the customer, its head-office branch
' and, for a new customer, a first contact and dispatch address. Behaviour branches throughout on
' whether pais contains "Panama": there the customer key is txtCodcte and no check digit is
' computed; elsewhere the key is txtRutcte with a verified check digit. Keyboard handlers move
' focus on Enter, normalize pasted RUT text, open a customer picker on F4 and call Consulta when
' the RUT changes.
Imports System.Data.SqlClient
Imports System.Text
Imports System.Web.Script.Services
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.SuperGrid

Partial Public Class FrmClientes
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' Looks up codCiudad for a city name in priUbicacionesPanama on the master connection. If
    ''' several rows match, the last one read wins; if none match or the query fails, the result
    ''' stays 0. Query errors are logged, not thrown, and the Finally closes the connection again on
    ''' every path.
    ''' </summary>
    Private Function ObtenerComuna(corregimiento As String) As Integer
        Dim comuna As New Integer
        Dim ciudad As Integer
        Dim sql = ""
        Dim conn_Maestro = New SqlClient.SqlConnection(stringConnectionAdminMaster)
        ' Open runs before the Try, so a connection failure here reaches the caller instead of
        ' being logged.
        conn_Maestro.Open()
        Try
            sql = "SELECT codCiudad FROM priUbicacionesPanama WHERE ciudad = @ciudad"

            Dim command = New SqlCommand(sql, conn_Maestro)
            command.Parameters.AddWithValue("@ciudad", corregimiento)

            Dim rdr As SqlDataReader = command.ExecuteReader()

            While rdr.Read()
                ciudad = rdr("codCiudad").ToString()
            End While

            rdr.Close()
            conn_Maestro.Close()

            comuna = ciudad
        Catch ex As Exception
            Log(dirdellog, $"ERROR – ‘{"Problemas al Consultar Código de Ubicación " & ex.Message}’", ex.StackTrace.ToString, True, MessageBoxIcon.Exclamation, "Alerta", False)
            Exit Try
        Finally
            conn_Maestro.Close()
        End Try

        Return comuna
    End Function
    ''' <summary>
    ''' Sends one multi-statement batch so that each SELECT becomes a DataSet table, in order.
    ''' Comunas and paises are cached in dtComunas/dtPaises and are queried only when either cache
    ''' is Nothing. This shifts the table indexes: with an empty cache the batch returns 8 tables
    ''' and the per-load ones start at index 2; with a filled cache it returns 6, starting at 0.
    ''' </summary>
    Private Sub CargarCombosMaestros()
        Try
            Dim cargarMaestrosFijos As Boolean = dtComunas Is Nothing OrElse dtPaises Is Nothing
            Dim sql As New StringBuilder()

            If cargarMaestrosFijos Then
                sql.AppendLine("SELECT IdComuna, UPPER(descripcion) AS Descripcion FROM PriComuna ORDER BY descripcion;")
                sql.AppendLine("SELECT id, iso, UPPER(descripcion) + '   (' + iso + ')' AS descripcion FROM PriPaises ORDER BY orden DESC, descripcion;")
            End If

            sql.AppendLine("SELECT idunineg, descripcion FROM conUnidadNegocio ORDER BY idunineg;")
            sql.AppendLine("SELECT codven, nomven FROM VenVendedores WHERE deshabilitado = 0 ORDER BY nomven;")
            sql.AppendLine("SELECT * FROM CobCobradores ORDER BY nomcob;")
            sql.AppendLine("SELECT * FROM VenListaEncabezadoRango ORDER BY nomlis;")
            sql.AppendLine("SELECT * FROM VenCondicionPago ORDER BY codpag;")
            ' The literal row gives the post-sale combo a blank '(SIN RESPONSABLE)' choice with
            ' code '', merged with the post-sale logins of the company in @rutempresa.
            sql.AppendLine("SELECT '' AS cod, '(SIN RESPONSABLE)' AS descripcion")
            sql.AppendLine(" UNION SELECT login AS cod, login AS descripcion FROM [PRIXUS].[dbo].[Usuarios] WHERE perfilPostventa = 1 AND rutCliente = @rutempresa;")

            Dim ds As New DataSet()

            Using cnx As New SqlConnection(StrCon)
                Using da As New SqlDataAdapter(sql.ToString(), cnx)
                    da.SelectCommand.Parameters.AddWithValue("@rutempresa", rutempresa)
                    da.Fill(ds)
                End Using
            End Using

            ' indiceBase is the offset of the first per-load table (unidades de negocio), which
            ' follows the two cached tables only when they were fetched in this batch.
            Dim indiceBase As Integer = 0
            If cargarMaestrosFijos Then
                dtComunas = ds.Tables(0)
                dtPaises = ds.Tables(1)
                indiceBase = 2
            End If

            ' cargandoCombos stays raised while the combos are rebound, and the Finally lowers it
            ' even if one binding throws.
            cargandoCombos = True
            Try
                ' Copy gives the combo its own table, so the cached dtComunas is not the bound
                ' DataSource and survives later reloads unchanged.
                AsignarCombo(CmbComcte, dtComunas.Copy(), "descripcion", "IdComuna")
                CmbComcte.AutoCompleteMode = AutoCompleteMode.Append
                CmbComcte.DropDownStyle = ComboBoxStyle.DropDownList
                CmbComcte.AutoCompleteSource = AutoCompleteSource.ListItems

                AsignarCombo(CmbPais, dtPaises.Copy(), "descripcion", "id")
                CmbPais.AutoCompleteMode = AutoCompleteMode.Append
                CmbPais.DropDownStyle = ComboBoxStyle.DropDownList
                CmbPais.AutoCompleteSource = AutoCompleteSource.ListItems
                ' FindString returns -1 when no item starts with "CHILE", which leaves the country
                ' combo with no selection.
                CmbPais.SelectedIndex = CmbPais.FindString("CHILE")

                AsignarCombo(CmbCodcen, ds.Tables(indiceBase), "descripcion", "idunineg")
                AsignarCombo(CmbCodven, ds.Tables(indiceBase + 1), "nomven", "codven")
                AsignarCombo(CmbCobrador, ds.Tables(indiceBase + 2), "nomcob", "codcob")
                AsignarCombo(CmbCodlis, ds.Tables(indiceBase + 3), "nomlis", "codlis")
                AsignarCombo(CmbCodPag, ds.Tables(indiceBase + 4), "nompag", "codpag")
                AsignarCombo(cmbResponsablePostVenta, ds.Tables(indiceBase + 5), "descripcion", "cod")
            Finally
                cargandoCombos = False
            End Try
        Catch ex As Exception
            Log(dirdellog, "Cargar combos del cliente: " & ex.Message, Me.Name, True, MessageBoxIcon.Exclamation, "Alerta", False)
        End Try
    End Sub
    ''' <summary>
    ''' Binds a combo to a table, showing column mostrar while SelectedValue returns column valor.
    ''' </summary>
    Private Sub AsignarCombo(cmb As ComboBox, origen As DataTable, mostrar As String, valor As String)
        With cmb
            .DataSource = origen
            .DisplayMember = mostrar
            .ValueMember = valor
        End With
    End Sub

    Private Sub btn_Cancelar_Click(sender As Object, e As EventArgs) Handles ButtonItem18.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Saves only after Validaciones passes. A non-numeric credit limit or used-credit entry is
    ''' replaced by 0 first, since Grabar strips dots from both and stores them as amounts.
    ''' </summary>
    Private Sub btn_Grabar_Click(sender As Object, e As EventArgs) Handles BtnGuardar.Click
        If Validaciones() = True Then
            TxtMaxcred.Text = IIf(IsNumeric(TxtMaxcred.Text), TxtMaxcred.Text, 0)
            TxtUticred.Text = IIf(IsNumeric(TxtUticred.Text), TxtUticred.Text, 0)
            Grabar()
        End If
    End Sub


    ''' <summary>
    ''' Collects the label of every missing or invalid field into one message and returns False if
    ''' any check failed. Phone is required only when desdevale is set. Otherwise the payment method
    ''' is required, and giro, comuna and city (or corregimiento for Panama) are also required
    ''' unless origen is 1.
    ''' </summary>
    Private Function Validaciones() As Boolean
        Validaciones = True
        Dim FaltanDatos = ""

        If txtNomcte.Text = "" Then FaltanDatos &= LabelX4.Text & vbCrLf : Validaciones = False
        If desdevale = False Then
            If origen <> 1 Then
                If TxtGircte.Text = "" Then
                    FaltanDatos &= LabelX5.Text & vbCrLf
                    Validaciones = False
                End If
                If CmbComcte.SelectedIndex < 0 Then FaltanDatos &= LabelX8.Text & vbCrLf : Validaciones = False

                If pais.Contains("Panama") Then
                    If CmbCorregimiento.Text = "" Then FaltanDatos &= LabelX9.Text & vbCrLf : Validaciones = False

                Else
                    If TxtCiudad.Text = "" Then FaltanDatos &= LabelX9.Text & vbCrLf : Validaciones = False
                End If
            End If
            If CmbMedpag.Text = "" Then FaltanDatos &= "Medio de Pago" + vbCrLf : Validaciones = False
        End If
        If desdevale = True Then
            If txtFoncte1.Text = "" Then FaltanDatos &= "Fono " + vbCrLf : Validaciones = False
        End If

        If txtDigcte.Text = "" Then FaltanDatos &= "Digito Verificador" + vbCrLf : Validaciones = False
        ' An empty or "0" customer code is filled from the RUT and focused, but this pass still
        ' fails, so the user sees the suggested code before saving again.
        If txtCodcte.Text.Trim = "" Or txtCodcte.Text.Trim = "0" Then FaltanDatos &= "Código cliente" + vbCrLf : txtCodcte.Text = txtRutcte.Text : txtCodcte.Select() : Validaciones = False

        If Not pais.Contains("Panama") Then
            ' Outside Panama, the typed check digit must equal the one Cls_Utiles.dv computes from
            ' the RUT.
            If Not txtDigcte.Text = Me.Cls_Utiles.dv(txtRutcte.Text) Then
                FaltanDatos &= "Digito Verificador Erroneo" + vbCrLf
                Validaciones = False
            End If
        End If

        If Not Validaciones Then
            MessageBoxEx.Show(vbCrLf & FaltanDatos, "Complete los Siguientes Campos:", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else

        End If
    End Function


    ''' <summary>
    ''' Saves the customer in stages. First it checks permissions, then loads any existing record by
    ''' key to decide nuevo, copies every form field onto unCliente and calls Grabar. Only if that
    ''' succeeds are branch 1 ("CASA MATRIZ") and, for a new customer, contact 1 and the dispatch
    ''' address written. mostrar_mensaje=False suppresses only the final confirmation box.
    ''' </summary>
    Private Sub Grabar(Optional ByVal mostrar_mensaje As Boolean = True)
        If LeerPermisos() Then
        End If
        If nodo062 = False Then Alerta_Msgbox("No Tiene Permisos Para Modificar", "Alerta") : Exit Sub
        If Not [BtnGuardar].Enabled Then Alerta_Msgbox("Grabación Deshabilitada", "Alerta") : Exit Sub
        unCliente.cuentaclientes = 0
        nuevo = True
        If pais.Contains("Panama") Then
            unCliente.rutcte = txtCodcte.Text
        Else
            unCliente.rutcte = txtRutcte.Text
        End If
        ' Leer(0) finding the key marks the save as an update. Values it loads, such as status,
        ' are still on unCliente when compared further down.
        If unCliente.Leer(0) Then nuevo = False
        unCliente.tipo = cmbTipoCuenta.SelectedValue
        unCliente.nomcte = txtNomcte.Text
        unCliente.codcte = txtRutcte.Text
        unCliente.digcte = txtDigcte.Text
        unCliente.dircte = txtDircte.Text
        unCliente.gircte = TxtGircte.Text
        unCliente.comcte = CmbComcte.SelectedValue
        unCliente.foncte1 = txtFoncte1.Text
        unCliente.foncte2 = txtFoncte2.Text
        unCliente.faxcte1 = txtFaxcte1.Text
        unCliente.emacte = txtEmacte.Text
        unCliente.coment = txtComent.Text
        unCliente.codpag = CmbCodPag.SelectedValue
        unCliente.plapag = nudPlapag.Value
        ' Dots are treated as thousands separators, so "1.500.000" is stored as "1500000".
        unCliente.maxcred = TxtMaxcred.Text.Replace(".", "")
        unCliente.uticred = TxtUticred.Text.Replace(".", "")
        unCliente.fecsta = DTPFecsta.Value
        unCliente.motivo = TxtMotivo.Text
        unCliente.ingcte = DTPFecing.Value
        unCliente.codlis = CmbCodlis.SelectedValue
        unCliente.codven = CmbCodven.SelectedValue
        unCliente.codcen = CmbCodcen.SelectedValue
        unCliente.cobrador = CmbCobrador.SelectedValue

        If pais.Contains("Panama") Then
            unCliente.nomciu = CmbCorregimiento.Text
            unCliente.nomreg = TxtRegion.Text
            unCliente.nomcom = CmbComcte.Text
            unCliente.ciudad = CmbCorregimiento.Text
        Else
            unCliente.nomciu = TxtCiudad.Text.Trim
            unCliente.nomreg = TxtRegion.Text
            unCliente.nomcom = CmbComcte.Text
            unCliente.ciudad = TxtCiudad.Text
        End If

        ' medpag and status store the combo's SelectedIndex, not a bound value, so item order in
        ' those combos fixes the stored codes.
        unCliente.medpag = CmbMedpag.SelectedIndex
        unCliente.comcte = CmbComcte.SelectedValue
        unCliente.retenedor = IIf(CheckRetenedor.Checked = True, 1, 0)
        unCliente.Exento = chClienteExento.Checked

        unCliente.porcentajedescuento = txtdescuento.Value
        ' The status-change stamp (server date and login) is updated only when the selected status
        ' differs from the one on unCliente, e.g. a loaded status of 0 with index 1 now selected.
        If unCliente.status <> CmbStatus.SelectedIndex Then unCliente.fecmodestado = Fecha_Server() : unCliente.logmodestado = login_id
        unCliente.status = CmbStatus.SelectedIndex
        unCliente.pais = CInt(CmbPais.SelectedValue)
        unCliente.responsablepostventa = cmbResponsablePostVenta.SelectedValue

        unCliente.fantasia = TxtNombreFantasia.Text
        unCliente.TipoPersona = CmbTipoPersona.SelectedValue

        ' The branch fields are set before LeerSucursal_Cliente because codsuc 1 is the key it
        ' reads; ciusuc and regsuc are fixed to 0.
        If unCliente.Grabar = True Then
            unCliente.codsuc = 1
            unCliente.ciusuc = 0
            unCliente.regsuc = 0
            ' When branch 1 does not exist yet it is created, and only then are the first contact
            ' and dispatch address added for a new customer. An existing branch is just rewritten
            ' with the current address and phones.
            If unCliente.LeerSucursal_Cliente() = False Then
                unCliente.dirsuc = txtDircte.Text.Trim
                unCliente.comsuc = CInt(CmbComcte.SelectedValue)
                If pais.Contains("Panama") Then
                    unCliente.ciudad = CmbCorregimiento.Text
                Else
                    unCliente.ciudad = TxtCiudad.Text.Trim
                End If
                unCliente.fonsuc = txtFoncte1.Text
                unCliente.faxsuc = txtFaxcte1.Text
                unCliente.dirdes = txtDircte.Text.Trim


                unCliente.nomsuc = "CASA MATRIZ"
                unCliente.fantasia = TxtNombreFantasia.Text
                If unCliente.GrabarSucursal_Cliente = True Then
                    If nuevo Then
                        'GRABAR EL CONTACTO
                        unContacto.rutcte = unCliente.rutcte
                        unContacto.codsuc = 1
                        unContacto.codcon = 1
                        ' Leer(0) on contact 1 runs before the fields are assigned, so the read
                        ' cannot overwrite the form values written next.
                        unContacto.Leer(0)
                        unContacto.nomcon = txtNomcte.Text
                        unContacto.dircon = txtDircte.Text
                        unContacto.carcon = ""
                        unContacto.emacon = txtEmacte.Text
                        unContacto.foncon1 = txtFoncte1.Text
                        unContacto.foncon2 = txtFoncte2.Text
                        unContacto.correodte = 0
                        unContacto.Grabar()
                        'GRABAR EL DESPACHO
                        unCliente.dirdes = txtDircte.Text
                        unCliente.comdes = CmbComcte.Text
                        unCliente.regdes = TxtRegion.Text
                        unCliente.ciudes = TxtCiudad.Text
                        If pais.Contains("Panama") Then
                            ' The dispatch lookup uses the same key chosen at the top of Grabar
                            ' (code for Panama, RUT otherwise) plus the address, before
                            ' GrabarDespacho writes it.
                            unCliente.LeerDespachoNombre(txtCodcte.Text, txtDircte.Text)
                        Else
                            unCliente.LeerDespachoNombre(txtRutcte.Text, txtDircte.Text)
                        End If
                        unCliente.GrabarDespacho()
                    End If
                End If
            Else
                unCliente.codsuc = 1
                unCliente.ciusuc = 0
                unCliente.regsuc = 0
                unCliente.dirsuc = txtDircte.Text.Trim
                unCliente.comsuc = CInt(CmbComcte.SelectedValue)
                If pais.Contains("Panama") Then
                    unCliente.ciudad = CmbCorregimiento.Text
                Else
                    unCliente.ciudad = TxtCiudad.Text.Trim
                End If
                unCliente.fonsuc = txtFoncte1.Text
                unCliente.faxsuc = txtFaxcte1.Text
                unCliente.dirdes = txtDircte.Text.Trim


                unCliente.nomsuc = "CASA MATRIZ"
                unCliente.fantasia = TxtNombreFantasia.Text
                If unCliente.GrabarSucursal_Cliente = True Then
                End If
            End If
            ' The success flags let the caller know whether a new record or a quick edit was
            ' saved; the status-change label shows login and date from unCliente.
            If mostrar_mensaje = True Then MessageBoxEx.Show("Cliente Grabado", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If nuevo_registro = True Then
                nuevo_registro_ok = True
            End If
            If edicion_rapida = True Then
                edicion_rapida_ok = True
            End If
            txtNomcte.Focus()
            ButtonX1.Enabled = True
            ButtonX2.Enabled = True
            actualiza_estado(unCliente.tipo)
            LabelX20.Text = unCliente.logmodestado + " - " + unCliente.fecmodestado
        End If
    End Sub

    ''' <summary>
    ''' Offers to save first only when saving is enabled and a RUT is present. The form is cleared
    ''' whichever answer is given, and also when the save is rejected.
    ''' </summary>
    Private Sub btn_Nuevo_Click(sender As Object, e As EventArgs) Handles ButtonItem3.Click
        If BtnGuardar.Enabled And txtRutcte.Text <> "" Then
            Dim resp As String
            resp = MessageBoxEx.Show("¿Desea Grabar antes de Limpiar ?", "Confirmación", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If resp = DialogResult.Yes Then
                Grabar()
            End If
        End If
        Limpiar()
        Me.Text = "CLIENTE NUEVO"
    End Sub

    ''' <summary>
    ''' Deletion needs both modify (nodo062) and delete (nodo063) permission and a non-empty key.
    ''' For Panama the key is the customer code, otherwise the RUT.
    ''' </summary>
    Private Sub btn_Elimina_Click(sender As Object, e As EventArgs) Handles ButtonItem9.Click
        If nodo062 = False Then Alerta_Msgbox("No Tiene Permisos Para Modificar", "Alerta") : Exit Sub
        If nodo063 = False Then Alerta_Msgbox("No Tiene Permisos Para Eliminar", "Alerta") : Exit Sub
        If Me.txtRutcte.Text.Trim = "" Then Exit Sub
        unCliente.rutcte = txtRutcte.Text
        If pais.Contains("Panama") Then
            If Me.txtCodcte.Text.Trim = "" Then Exit Sub
            unCliente.rutcte = txtCodcte.Text
        End If

        ' Cliente_Uso returns a non-empty description when the customer is referenced elsewhere;
        ' that text is shown and deletion stops.
        Dim uso As String = unCliente.Cliente_Uso
        If uso <> "" Then
            MessageBoxEx.Show("Imposible Eliminar - Cliente se encuentra en Uso " & vbCrLf & uso, "Alerta", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim resp1 As String
        resp1 = MessageBoxEx.Show("¿Está Seguro ?", "Elimina Sucursal", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If resp1 = DialogResult.Yes Then
            ' Deletes only a record that Leer(0) finds. The form is cleared after a confirmed
            ' request even if nothing was deleted.
            If unCliente.Leer(0) Then
                If unCliente.Borrar() Then
                    MsgBox("Cliente  ha Eliminado", vbInformation)
                End If
            End If
            Limpiar()
        End If
    End Sub


    ''' <summary>
    ''' Enter in these combos is turned into Tab and swallowed, moving focus to the next control in
    ''' tab order.
    ''' </summary>
    Private Sub CmbRegcte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbCobrador.KeyPress, CmbCodcen.KeyPress, CmbCodven.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then 'Si preciona ENTER
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub CmbCiucte_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then 'Si preciona ENTER
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Enter in the comuna combo skips straight to the city text box.
    ''' </summary>
    Private Sub CmbComcte_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CmbComcte.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then 'Si preciona ENTER
            TxtCiudad.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub CmbCodPag_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CmbCodPag.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then 'Si preciona ENTER
            nudPlapag.Focus()
        End If
    End Sub

    Private Sub CmbCiucte_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Normalizes clipboard text into a bare RUT number outside Panama, e.g. "12.345.678-5" becomes
    ''' "12345678". Text that is empty, non-numeric or longer than MaxLength is ignored. For Panama
    ''' the trimmed text is pasted as-is, and any exception leaves the field untouched.
    ''' </summary>
    Private Sub PegarRutNormalizado()
        Try
            If Not Clipboard.ContainsText() Then Exit Sub

            Dim textoPegado = Clipboard.GetText().Trim

            If textoPegado = "" Then Exit Sub

            If pais.Contains("Panama") Then
                txtRutcte.Text = textoPegado
                txtRutcte.SelectionStart = txtRutcte.Text.Length
                Exit Sub
            End If

            Dim rutLimpio = textoPegado.Replace(".", "").Replace(" ", "")
            Dim posicionGuion = rutLimpio.IndexOf("-"c)
            ' Everything from the hyphen on (the check digit) is dropped, since txtDigcte holds it
            ' separately.
            If posicionGuion >= 0 Then
                rutLimpio = rutLimpio.Substring(0, posicionGuion)
            End If

            If rutLimpio = "" Then Exit Sub
            If Not IsNumeric(rutLimpio) Then Exit Sub
            If txtRutcte.MaxLength > 0 AndAlso rutLimpio.Length > txtRutcte.MaxLength Then Exit Sub

            txtRutcte.Text = rutLimpio
            txtRutcte.SelectionStart = txtRutcte.Text.Length
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Ctrl+V is marked as suppressed and the text is written by PegarRutNormalizado instead.
    ''' </summary>
    Private Sub txtRutcte_KeyDown(sender As Object, e As KeyEventArgs) Handles txtRutcte.KeyDown
        If e.Control AndAlso e.KeyCode = Keys.V Then
            e.SuppressKeyPress = True
            PegarRutNormalizado()
        End If
    End Sub

    ''' <summary>
    ''' Outside Panama, characters for which Cls_Utiles.ValoresRut returns True are rejected;
    ''' control keys always pass. Enter jumps to the check-digit box.
    ''' </summary>
    Private Sub txtRutcte_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtRutcte.KeyPress
        If Not pais.Contains("Panama") Then
            If Not Char.IsControl(e.KeyChar) Then
                If Me.Cls_Utiles.ValoresRut(e.KeyChar) Then
                    e.Handled = True
                End If
            End If
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then 'Si preciona ENTER
            txtDigcte.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' F4 opens the customer picker and copies its code and legal number into the key fields; the
    ''' form's unCliente is replaced with a fresh instance. For Panama both boxes receive the picker
    ''' code. Consulta runs only when the RUT box ends up non-empty and differs from
    ''' unCliente.rutcte.
    ''' </summary>
    Private Sub txtRutcte_KeyUp(sender As Object, e As KeyEventArgs) Handles txtRutcte.KeyUp
        If e.KeyCode = Keys.F4 Then
            Dim ayudante = New PrixusAyudantes.AyuClientes(MdlVariables.StrCon, "", Nothing, "0", Nothing)
            codigocte = ayudante.ShowDialog()
            Try
                codigocte = ayudante.Codigo
                rutCliente = ayudante.NumeroLegal
                unCliente = New Clientes(MdlVariables.StrCon)
                If pais.Contains("Panama") Then
                    If codigocte <> "" Then
                        Me.txtCodcte.Text = codigocte
                    End If
                    If rutCliente <> "" Then Me.txtRutcte.Text = codigocte
                Else
                    If codigocte <> "" Then
                        Me.txtCodcte.Text = codigocte
                    End If
                    If rutCliente <> "" Then Me.txtRutcte.Text = rutCliente
                End If
                If txtRutcte.Text <> "" And unCliente.rutcte <> txtRutcte.Text Then Consulta()

            Catch ex As Exception
                Log(dirdellog, "Cargar cliente seleccionado: " & ex.Message, Me.Name, True, MessageBoxIcon.Exclamation, "Alerta", False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' On leaving the RUT box, a blank check digit is first filled from dv. For Panama, a RUT
    ''' without a hyphen is also copied to the customer code and the module variables. Consulta runs
    ''' only when the RUT differs from rutConsultado, so tabbing through an unchanged RUT does not
    ''' reload.
    ''' </summary>
    Private Sub txtRutcte_Leave(sender As Object, e As EventArgs) Handles txtRutcte.Leave
        If Not pais.Contains("Panama") Then
            If Not txtRutcte.Text.Trim = "" AndAlso txtDigcte.Text.Trim = "" Then txtDigcte.Text = dv(txtRutcte.Text)
        End If

        If txtRutcte.Text <> "" Then
            If pais.Contains("Panama") AndAlso txtRutcte.Text.Contains("-") = False Then MdlVariables.rutCliente = txtRutcte.Text : txtCodcte.Text = txtRutcte.Text : MdlVariables.codigocte = txtCodcte.Text
            If txtRutcte.Text <> rutConsultado Then Consulta()
        End If

        ' The check digit is then recomputed from the RUT, replacing any typed value, or cleared
        ' when the RUT is blank.
        If Not pais.Contains("Panama") Then
            If Not txtRutcte.Text.Trim = "" Then txtDigcte.Text = dv(txtRutcte.Text) Else txtDigcte.Text = vbNullString
        End If

    End Sub

    ''' <summary>
    ''' Keeps only the first character of the check digit, upper-cased, so " k " becomes "K", then
    ''' validates it against the RUT. A failed check clears the RUT; a valid one on a new record
    ''' copies the RUT into the customer code.
    ''' </summary>
    Private Sub txtDigcte_Leave(sender As Object, e As EventArgs) Handles txtDigcte.Leave
        If Not pais.Contains("Panama") Then
            If txtDigcte.Text.Trim.Length > 0 Then
                txtDigcte.Text = txtDigcte.Text.Trim.Substring(0, 1).ToUpper
            End If
            If txtDigcte.Text.Trim = "" Then
                If Not txtRutcte.Text.Trim = "" Then
                    Call mostrar_tooltip(txtDigcte, "Falta Digito Verificador")
                End If
            Else
                If Not Me.Cls_Utiles.ValidarRut(txtRutcte.Text, txtDigcte.Text) Then
                    MsgBox("Rut Erróneo o Dígito Verficador Incorrecto", vbCritical, "Error")
                    txtRutcte.Text = vbNullString
                Else
                    If [nuevo] Then
                        txtCodcte.Text = txtRutcte.Text
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Derives a connection string from the global production one with a 5-second connect timeout.
    ''' It is rebuilt on every access.
    ''' </summary>
    Private Shared ReadOnly Property ConexionPadronRapida As String
        Get
            Dim cnx As SqlConnectionStringBuilder = New SqlClient.SqlConnectionStringBuilder(MdlVariables.cnxGlobalProducion)
            cnx.ConnectTimeout = 5
            Return cnx.ConnectionString
        End Get
    End Property

    ''' <summary>
    ''' Fills destino only when it is blank and valor is non-empty, so text the user typed is never
    ''' overwritten.
    ''' </summary>
    Private Sub AsignarSiVacio(destino As TextBox, valor As String)
        If String.IsNullOrEmpty(valor) Then Exit Sub
        If destino.Text.Trim <> "" Then Exit Sub
        AsignarTextoConLimite(destino, valor)
    End Sub

    ''' <summary>
    ''' Truncates to the box's MaxLength before assigning; with MaxLength 10 a 14-character value
    ''' keeps its first 10 characters. MaxLength 0 means no limit is applied.
    ''' </summary>
    Private Sub AsignarTextoConLimite(destino As TextBox, valor As String)
        If valor Is Nothing Then Exit Sub
        If destino.MaxLength > 0 AndAlso valor.Length > destino.MaxLength Then
            valor = valor.Substring(0, destino.MaxLength)
        End If
        destino.Text = valor
    End Sub

    ''' <summary>
    ''' Scans the comuna combo linearly, comparing names after NormalizarNombreComuna on both sides.
    ''' It returns the first matching index, or -1 when none matches or the name normalizes to
    ''' empty.
    ''' </summary>
    Private Function BuscarComunaEnCombo(nombreComuna As String) As Integer
        Dim nombreNormalizado = NormalizarNombreComuna(nombreComuna)
        If nombreNormalizado = "" Then Return -1

        For i As Integer = 0 To CmbComcte.Items.Count - 1
            Dim itemNormalizado = NormalizarNombreComuna(CmbComcte.GetItemText(CmbComcte.Items(i)))
            If itemNormalizado = nombreNormalizado Then Return i
        Next

        Return -1
    End Function
End Class
