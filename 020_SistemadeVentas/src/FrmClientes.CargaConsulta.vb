' Handles the customer form's startup, clearing, combo filling and lookup, and works out a check
' digit for an identifier. Load builds the data objects, reuses the session's permission and
' parameter objects, fills the master combos and calls Limpiar to reset every field before
' adjusting labels and controls for Panama. In quick-edit mode it copies codigocte into the
' identifier box and calls Consulta, which reads the customer and copies each stored value into
' the form. The pais test appears throughout because Panama swaps which box holds the identifier
' and which holds the code. Limpiar reads IngModulos and the combo items, so Load sets both before
' calling it.
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports PrixusUtiles

Partial Public Class FrmClientes
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    Private WithEvents BtnLimpiar As DevComponents.DotNetBar.ButtonItem

    Private Sub FrmProveedores_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        lblnombrefantasia.Text = "<b>" & FrmMenuPrincipal.unRegistro.nombrefantasia.ToUpper() & "</b>"
        lblInfo.Text = ""
        DgvDocumentacion.ContextMenuStrip = ContextMenuDocumentacion

        nuevo_registro_ok = False

        ' unCliente does the reads shown here; cteFacturas is a second Clientes object on a
        ' different connection string, and Consulta only sets its identifier and digit.
        unCliente = New Clientes(StrCon)
        cteFacturas = New Clientes(cnxGlobalProducion)
        uncentro = New UniNeg(StrCon)
        unContacto = New ClsContactos(StrCon)
        unusuario = New Usuarios(StrCon)

        ' Permissions and sales parameters are read from the database only on the first load and
        ' are kept in the session objects, so later openings reuse them.
        If permisosSesion Is Nothing Then
            permisosSesion = New ClsIngModulos(StrCon)
            permisosSesion.LeerPermisos()
        End If

        IngModulos = permisosSesion

        If parametrosSesion Is Nothing Then
            parametrosSesion = New ParametrosVen(StrCon)
            parametrosSesion.Leer()
        End If

        parametrosVen = parametrosSesion

        ' formatear rut
        If Not pais.Contains("Panama") Then
            ' Outside Panama, digitosRut true limits the identifier to 8 characters and false
            ' allows 12; 12 is also the most dv can weight.
            If parametrosVen.digitosRut Then
                txtRutcte.MaxLength = 8
            Else
                txtRutcte.MaxLength = 12
            End If
        End If

        ' Cargar los comboboxs
        CargarCombosMaestros()

        ' Limpiar must run after CargarCombosMaestros, because it selects index 0 of combos that
        ' only then have items, and after IngModulos is set, because it reads nodo096 and nodo100.
        TabControl2.SelectedTabIndex = 0
        Limpiar()

        If pais.Contains("Panama") Then
            unPanama.Leer()
            Me.Text = "INGRESO " & unPanama.IdentificadorUnicoEmp
            LabelX1.Text = unPanama.IdentificadorUnicoEmp
            LabelX1.TextAlignment = StringAlignment.Far
        End If

        ' Panama shows district, province and corregimiento labels and swaps the free-text city
        ' box for the corregimiento combo.
        If pais.Contains("Panama") Then
            LabelX8.Text = "Distrito"
            LabelX22.Text = "Provincia"
            LabelX9.Text = "Corregimiento"
            txtRutcte.Enabled = True
            txtDigcte.Enabled = True

            TxtCiudad.Visible = False
            CmbCorregimiento.Visible = True
        End If

        ' Quick edit needs codigocte already set; in Panama that value goes into both the
        ' identifier and code boxes and into rutCliente before Consulta, which looks the customer
        ' up by codigocte.
        If edicion_rapida Then
            If codigocte <> "" Then
                Me.Text = "Cliente Edición"
                If pais.Contains("Panama") Then
                    txtRutcte.Text = codigocte
                    txtCodcte.Text = codigocte
                    rutCliente = codigocte
                Else
                    txtRutcte.Text = codigocte
                End If
                Consulta()
                ' Hiding these two buttons keeps a quick-edit session on the loaded customer.
                ButtonItem3.Visible = False
                ButtonItem9.Visible = False
                If pais.Contains("Panama") Then
                    txtRutcte.Enabled = True
                    txtDigcte.Enabled = True
                    TxtCiudad.Visible = False
                    CmbCorregimiento.Visible = True
                Else
                    txtDigcte.Enabled = False
                End If
            End If
        Else
            ' For a new record, a preset codigocte only fills the identifier box; nothing is read
            ' from the database.
            If nuevo_registro Then
                If codigocte <> "" Then
                    txtRutcte.Text = codigocte
                    txtDigcte.Enabled = True

                    txtRutcte.Focus()
                End If
            End If


            unusuario.login = login_id
            If unusuario.Leer_ParamUsuario() Then
                ' A user whose codven converts to 0 may pick any salesperson; any other value
                ' fixes the combo to that salesperson and locks it.
                If CDbl(unusuario.codven) = 0 Then
                    CmbCodven.Enabled = True
                Else
                    CmbCodven.SelectedValue = unusuario.codven
                    CmbCodven.Enabled = False
                End If
            End If

            ' This overrides the account-type index that Limpiar set just before, so outside quick
            ' edit the first entry is selected.
            cmbTipoCuenta.SelectedIndex = 0
            CmbTipoPersona.SelectedIndex = 0

            lblIngreso.Text = ""
            lblModificado.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Computes a check digit by modulo 11 and returns it as text; the result is "0" to "9" or "K".
    ''' </summary>
    Function dv(Rut As String) As String
        Rut = Rut.Trim
        Rut = Rut.Replace(".", "")
        Dim strrut As String = Rut
        Dim drut As String
        Dim M As Integer
        ' Blank, "0", non-numeric or zero-valued input returns an empty string instead of a digit.
        ' Dots are removed first, so "12.345.678" is handled as "12345678".
        If Rut = "0" Or Rut = "" Then Return ("")
        If IsNumeric(strrut) Then
            If CDbl(strrut) = 0 Then Return ("")
        Else
            Return ("")
        End If
        Dim tamanio As String = strrut.Length
        Dim Per As String = "765432765432"
        Dim tamaniopermitido As String
        tamaniopermitido = Per.Length
        Dim digito As String
        Dim t As Integer
        Dim fin As String
        ' Each digit, taken from the right, is multiplied by the weight at the same distance from
        ' the right end of Per, so weights cycle 2 to 7. Per has 12 weights, so the input may have
        ' at most 12 digits. For "12345678": 8·2+7·3+6·4+5·5+4·6+3·7+2·2+1·3 = 138.
        For i As Integer = 1 To tamanio
            digito = strrut.Substring(tamanio - i, 1)
            fin = Per.Substring(tamaniopermitido - i, 1)
            M = M + CInt(digito) * CInt(fin)
        Next

        ' t = 11 − (M mod 11) always falls between 1 and 11. For 138, 138 mod 11 = 6, so t = 5 and
        ' the result is "5"; a t of 11 becomes "0" and 10 becomes "K".
        t = 11 - (M Mod 11)
        Select Case t
            Case 11
                drut = "0"
            Case 10
                drut = "K"
            Case Else
                drut = t
        End Select
        Return drut
    End Function

    ''' <summary>
    ''' Returns the form to an empty new-customer state and sets nuevo; rutConsultado is cleared so
    ''' no earlier lookup is taken as current.
    ''' </summary>
    Private Sub Limpiar()
        rutConsultado = ""
        chClienteExento.Checked = False

        txtRutcte.Text = Nothing
        txtNomcte.Clear()

        txtCodcte.Text = Nothing
        txtDircte.Clear()
        TxtGircte.Clear()
        txtFoncte1.Clear()
        txtFoncte2.Clear()
        txtFaxcte1.Clear()
        txtEmacte.Clear()
        txtComent.Clear()
        nudPlapag.Value = 0
        TxtDiscred.Value = 0
        TxtMaxcred.Value = 0
        TxtUticred.Value = 0
        TxtNombreFantasia.Clear()
        CmbStatus.SelectedIndex = 0
        DTPFecsta.Value = Now
        TxtMotivo.Clear()

        ' Index 0 is chosen only when the combo has items; on an empty combo it becomes -1, since
        ' index 0 would be out of range.
        CmbCodPag.SelectedIndex = IIf(CmbCodPag.Items.Count > 0, 0, -1)
        CmbMedpag.SelectedIndex = IIf(CmbMedpag.Items.Count > 0, 0, -1)
        CmbCodlis.SelectedIndex = IIf(CmbCodlis.Items.Count > 0, 0, -1)
        CmbCodven.SelectedIndex = IIf(CmbCodven.Items.Count > 0, 0, -1)
        CmbCodcen.SelectedIndex = IIf(CmbCodcen.Items.Count > 0, 0, -1)
        CmbCobrador.SelectedIndex = IIf(CmbCobrador.Items.Count > 0, 0, -1)

        txtRutcte.Enabled = True
        txtDigcte.Enabled = True
        TabControl2.SelectedTabIndex = 0
        txtRutcte.Focus()
        TxtCiudad.Clear()
        TxtRegion.Clear()

        ' cargandoCombos is raised only while the commune combo is cleared, so code that checks
        ' the flag can tell this reset from a user's choice.
        cargandoCombos = True
        CmbComcte.SelectedIndex = -1
        cargandoCombos = False

        ButtonX1.Enabled = False
        ButtonX2.Enabled = False

        txtDigcte.Enabled = True
        txtRutcte.Focus()
        txtRutcte.Select()
        txtDigcte.Text = Nothing
        Me.Text = "CLIENTES "

        ' Payment code, payment term and status are editable only when the session's permissions
        ' allow them.
        CmbCodPag.Enabled = IngModulos.nodo096
        nudPlapag.Enabled = IngModulos.nodo096
        CmbStatus.Enabled = IngModulos.nodo100

        LabelX20.Text = ""
        CargarTipoCliente()
        CargarTipoPersona()
        If pais.Contains("Panama") Then
            ' FindString selects the first entry that begins with the country name, or -1 when
            ' none matches.
            CmbPais.SelectedIndex = CmbPais.FindString("PANAMÁ")
        Else
            CmbPais.SelectedIndex = CmbPais.FindString("CHILE")

        End If

        chNacionalidad.Checked = True
        nuevo = True

        cmbResponsablePostVenta.SelectedIndex = 0


        txtdescuento.Value = 0

        DgvDocumentacion.PrimaryGrid.Rows.Clear()

        If pais.Contains("Panama") Then
            cmbTipoCuenta.SelectedIndex = 0
            CmbComcte.SelectedIndex = 0
            txtCodcte.Enabled = True
        Else
            cmbTipoCuenta.SelectedIndex = 4
        End If

        lblInfo.Text = ""

        lblIngreso.Text = ""
        lblModificado.Text = ""
    End Sub

    ''' <summary>
    ''' The account types are bound through a BindingSource, so the combo shows each Value and
    ''' returns its Key as SelectedValue; Consulta matches on that key. Key 9 is set in both
    ''' branches, so the keys are not contiguous; Panama adds keys 5 and 6.
    ''' </summary>
    Private Sub CargarTipoCliente()

        If pais.Contains("Panama") Then
            tipoCliente(1) = "CLIENTE"
            tipoCliente(2) = "PROVEEDOR"
            tipoCliente(3) = "EMPLEADO"
            tipoCliente(4) = "HONORARIO"
            tipoCliente(5) = "CONSUMIDOR FINAL"
            tipoCliente(6) = "EXTRANJERO"
            tipoCliente(9) = "UNIVERSAL"
        Else
            tipoCliente(1) = "CLIENTE"
            tipoCliente(2) = "PROVEEDOR"
            tipoCliente(3) = "EMPLEADO"
            tipoCliente(4) = "HONORARIO"
            tipoCliente(9) = "UNIVERSAL"
        End If

        Dim bs = New BindingSource(tipoCliente, Nothing)
        cmbTipoCuenta.DataSource = bs
        cmbTipoCuenta.DisplayMember = "Value"
        cmbTipoCuenta.ValueMember = "Key"

    End Sub

    ''' <summary>
    ''' Same Key/Value binding as the account types, with 0 and 1 as the keys that Consulta matches
    ''' against TipoPersona.
    ''' </summary>
    Private Sub CargarTipoPersona()

        tipoPersona(0) = "JURÍDICA"
        tipoPersona(1) = "NATURAL"

        Dim bs = New BindingSource(tipoPersona, Nothing)
        CmbTipoPersona.DataSource = bs
        CmbTipoPersona.DisplayMember = "Value"
        CmbTipoPersona.ValueMember = "Key"

    End Sub

    ''' <summary>
    ''' Reads the customer by identifier and copies each stored field into the form, or prepares a
    ''' new entry when the read finds nothing.
    ''' </summary>
    Private Sub Consulta()
        chNacionalidad.Checked = True

        If txtRutcte.Text.Trim <> "" Then

            ' In Panama the search uses codigocte and needs the code box filled; otherwise it
            ' leaves before reading. Elsewhere the typed identifier and digit are used.
            If pais.Contains("Panama") Then
                If txtCodcte.Text <> "" Then
                    unCliente.rutcte = codigocte
                Else
                    Exit Sub
                End If
            Else
                unCliente.rutcte = txtRutcte.Text
                cteFacturas.rutcte = txtRutcte.Text
                cteFacturas.digcte = txtDigcte.Text

            End If

            ' A found customer locks the identifier and digit boxes outside Panama, so the key of
            ' a loaded record is not edited there.
            If unCliente.Leer(0) Then
                txtRutcte.Enabled = False
                txtDigcte.Enabled = False
                nudPlapag.Value = unCliente.plapag
                txtNomcte.Text = unCliente.nomcte
                txtComent.Text = unCliente.coment

                TxtNombreFantasia.Text = unCliente.fantasia

                Dim d As String = unCliente?.codcte?.Trim()
                If String.IsNullOrEmpty(d) Then
                    txtDigcte.Text = Nothing
                Else
                    txtDigcte.Text = unCliente.codcte
                End If

                ' Panama swaps the fields: the identifier box gets the stored code and the code
                ' box gets the stored identifier. Empty stored strings become Nothing so the boxes
                ' stay blank.
                If pais.Contains("Panama") Then

                    txtDigcte.Text = unCliente.digcte
                    txtCodcte.Text = IIf(unCliente.rutcte.Trim = "", Nothing, unCliente.rutcte)
                    txtRutcte.Text = unCliente.codcte
                    txtRutcte.Enabled = True
                    txtDigcte.Enabled = True
                    txtCodcte.Enabled = False
                Else
                    txtDigcte.Text = IIf(unCliente.digcte.Trim = "", Nothing, unCliente.digcte)
                    txtRutcte.Text = IIf(unCliente.rutcte.Trim = "", Nothing, unCliente.rutcte)
                    txtCodcte.Text = IIf(unCliente.codcte.Trim = "", Nothing, unCliente.codcte)
                    txtCodcte.Enabled = False
                End If

                txtDircte.Text = unCliente.dircte
                TxtGircte.Text = unCliente.gircte
                txtEmacte.Text = unCliente.emacte

                If unCliente.comcte <> 0 Then CmbComcte.SelectedValue = unCliente.comcte
                If unCliente.codpag <> Nothing Then CmbCodPag.SelectedValue = CInt(unCliente.codpag)
                txtFoncte1.Text = unCliente.foncte1
                txtFoncte2.Text = unCliente.foncte2
                txtFaxcte1.Text = unCliente.faxcte1

                Dim valor_int As Integer

                ' Credit amounts pass through an Integer, so decimal parts are rounded away. N0
                ' then adds group separators for the current culture; 1500000 shows as 1,500,000
                ' in a culture that uses commas.
                valor_int = unCliente.maxcred
                TxtMaxcred.Text = Format(valor_int, "N0")

                valor_int = unCliente.uticred
                TxtUticred.Text = Format(valor_int, "N0")

                valor_int = unCliente.discred
                TxtDiscred.Text = Format(valor_int, "N0")

                CmbStatus.SelectedIndex = unCliente.status
                ' Each value is copied only when set, so an empty field keeps the value Limpiar
                ' gave the control.
                If unCliente.fecsta <> Nothing Then DTPFecsta.Value = unCliente.fecsta
                TxtMotivo.Text = unCliente.motivo
                codigocte = unCliente.rutcte
                If unCliente.cobrador <> Nothing Then CmbCobrador.SelectedValue = CInt(unCliente.cobrador)
                If unCliente.codven <> Nothing Then CmbCodven.SelectedValue = CInt(unCliente.codven)
                If unCliente.codpag <> Nothing Then CmbCodPag.SelectedValue = CInt(unCliente.codpag)
                If unCliente.codlis <> Nothing Then CmbCodlis.SelectedValue = CInt(unCliente.codlis)
                If unCliente.codcen <> Nothing Then CmbCodcen.SelectedValue = CInt(unCliente.codcen)
                If pais.Contains("Panama") Then
                    If unCliente.comcte <> 0 Then CmbComcte.SelectedValue = unCliente.comcte
                    ' The city is shown through the corregimiento combo, via ObtenerComuna, only
                    ' when that combo has items; outside Panama it goes straight into the text
                    ' box.
                    If CmbCorregimiento.Items.Count > 0 Then CmbCorregimiento.SelectedValue = ObtenerComuna(unCliente.ciudad)
                Else
                    If unCliente.comcte <> 0 Then CmbComcte.SelectedValue = unCliente.comcte
                    TxtCiudad.Text = unCliente.ciudad
                End If
                chClienteExento.Checked = unCliente.Exento

                ButtonX1.Enabled = True
                ButtonX2.Enabled = True
                ' Only a stored retenedor of exactly 1 checks the box.
                CheckRetenedor.Checked = unCliente.retenedor = 1

                cmbTipoCuenta.SelectedValue = CInt(unCliente.tipo)

                CmbTipoPersona.SelectedValue = unCliente.TipoPersona
                cmbResponsablePostVenta.SelectedValue = unCliente.responsablepostventa
                txtdescuento.Value = unCliente.porcentajedescuento
                CmbPais.SelectedValue = CInt(unCliente.pais)

                unusuario.login = login_id
                unusuario.Leer_ParamUsuario()

                LabelX20.Text = unCliente.logmodestado & " - " & unCliente.fecmodestado

                CargaDocumentacion()
            Else
                tipo = 1

                txtDigcte.Select()
                txtDigcte.Focus()
                AutocompletarDesdePadron()
            End If

            ' rutConsultado keeps the identifier that was last looked up, whether or not it was
            ' found.
            rutConsultado = txtRutcte.Text
        Else
            nuevo = True
            Me.Text = "CLIENTE NUEVO "
        End If


        ' If(…, "") turns a null Loging into an empty string before Trim, so a customer without
        ' audit data clears both labels instead of throwing.
        If (If(unCliente.Loging, "")).Trim = "" Then
            lblIngreso.Text = ""
            lblModificado.Text = ""
        Else
            lblIngreso.Text = "Creado: " & unCliente.Loging & " (" & unCliente.Fecing & ")"
            lblModificado.Text = "    Modificado: " & unCliente.Logmod & " (" & unCliente.Fecmod & ")"
        End If

    End Sub

End Class
