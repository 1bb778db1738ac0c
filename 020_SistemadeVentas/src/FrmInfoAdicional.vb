''' <summary>
''' Loads a customer's data into the form and lets the user review and confirm it. Consulta_Cte
''' looks the customer up by the id in txtRutcte and fills the name, check digit, business line and
''' due date. It then loads the customer's branches, the contacts of the selected branch and the
''' delivery addresses into combos. Selection handlers keep the contacts, city and commune in step
''' with the chosen branch and address. ButtonX1 can save an edited business line and sets Me.Tag to
''' 1 before closing, while ButtonX2 closes with Me.Tag set to Nothing, so the caller can tell
''' accept from cancel by the Tag.
''' </summary>
Public Class FrmInfoAdicional
    Dim uncliente As New Clientes(StrCon)
    Dim losParam As New ParametrosVen(StrCon)
    Dim unUsuario As New Usuarios(StrCon)
    ''' <summary>
    ''' Kept only after the first lookup so that later lookups, such as after a quick edit, do not
    ''' add days on top of days: if the base is day D, a first lookup with plapag 30 gives D+30 and
    ''' a second with plapag 15 gives D+15, not D+45.
    ''' </summary>
    Private fecVenBase As Nullable(Of Date)

    Private Sub EmisionFactura_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' Val_Bloq turns on the blocked-customer check, and consulta set to True skips the salesperson
    ''' check; an empty id, or a failed Leer, leaves every field as it was.
    ''' </summary>
    Sub Consulta_Cte(ByVal Val_Bloq As Boolean, ByVal consulta As Boolean)

        If txtRutcte.Text.Trim = "" Then Exit Sub

        uncliente.rutcte = txtRutcte.Text
        uncliente.tipo = 1
        If uncliente.Leer(0) Then

            ' Status 2 counts as blocked; when Cliente_Bloq_Doc is "1" the lookup stops before any
            ' field is filled, otherwise it only warns and goes on.
            If uncliente.status = 2 And Val_Bloq Then
                If losParam.Cliente_Bloq_Doc = "1" Then
                    MsgBox("¡¡¡ CLIENTE BLOQUEADO !!!", MsgBoxStyle.Critical, "Alerta")
                    Exit Sub
                Else
                    MsgBox("¡¡¡ CLIENTE BLOQUEADO !!!", MsgBoxStyle.Information, "Alerta")
                End If
            End If
            txtNomcte.Text = uncliente.nomcte.Trim
            txtDigver.Text = uncliente.digcte.Trim
            TxtGircte.Text = uncliente.gircte
            ' Keeps the loaded business line so ButtonX1_Click can tell whether the user edited
            ' it.
            TxtGircte.Tag = TxtGircte.Text
            ' The due date is the picker's value before the first lookup plus the customer's payment term in days.
            ' For example, a plapag of 30 moves it 30 days later.
            If Not fecVenBase.HasValue Then fecVenBase = dtpFecVen.Value
            dtpFecVen.Value = fecVenBase.Value.AddDays(CInt(uncliente.plapag))

            ' The check runs only when the user has a salesperson code above zero that differs
            ' from the customer's and this is not a consult; the name and id are then cleared, and
            ' the method returns before branches, contacts and addresses load.
            unUsuario.login = login_id
            unUsuario.Leer_ParamUsuario()
            If unUsuario.codven > 0 And unUsuario.codven <> uncliente.codven And consulta = False Then
                Alerta_Msgbox("Vendedor de Cliente no Asociado a Usuario", "Alerta")
                txtRutcte.Clear()
                txtDigver.Clear()
                txtNomcte.Clear()
                txtRutcte.Focus()
                SendKeys.Send("{LEFT}")
                Exit Sub
            End If

            ' Branches must load first because CargaComboContactos filters on the branch combo's
            ' SelectedValue.
            CargaComboSucursales()
            CargaComboContactos()
            Carga_Despachos()
            ' Setting the index explicitly raises CmbDirdes_SelectedIndexChanged, which fills city
            ' and commune from the first address; -1 means no addresses.
            If CmbDirdes.Items.Count > 0 Then
                CmbDirdes.SelectedIndex = 0
            Else
                CmbDirdes.SelectedIndex = -1
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clears the combo first, so it stays empty unless the id is numeric, not "0", and a branch
    ''' above zero is selected; CInt of a missing SelectedValue is 0, so no branch means no load.
    ''' Errors are logged, not raised.
    ''' </summary>
    Private Sub CargaComboContactos()
        Try
            CmbCodcon.DataSource = Nothing
            CmbCodcon.Items.Clear()

            If IsNumeric(txtRutcte.Text) AndAlso txtRutcte.Text <> "0" AndAlso CInt(CmbCodSucCliente.SelectedValue) > 0 Then
                Dim sql As String
                sql = "SELECT codcon,nomcon FROM ConContactos "
                sql = sql + " WHERE rutcte = @rutcte"
                sql += " AND codsuc = @codsuc"
                Using conn As New SqlClient.SqlConnection(StrCon)
                    conn.Open()
                    Dim mitabla As New SqlClient.SqlDataAdapter(sql, conn)
                    mitabla.SelectCommand.Parameters.AddWithValue("@rutcte", txtRutcte.Text)
                    mitabla.SelectCommand.Parameters.AddWithValue("@codsuc", CmbCodSucCliente.SelectedValue)
                    Dim midt As New DataTable("Contactos")
                    mitabla.Fill(midt)
                    Dim dv As DataView
                    ' Sorting happens on the client: the DataView orders the rows and ToTable
                    ' binds a sorted copy.
                    dv = New DataView(midt)
                    dv.Sort = "nomcon"
                    midt = dv.ToTable
                    With CmbCodcon
                        .DataSource = midt
                        .DisplayMember = "nomcon"
                        .ValueMember = "codcon"
                    End With
                End Using
            End If
        Catch ex As Exception
            Log(dirdellog, $"ERROR – ‘{"al cargar combo" & ex.Message}’", Me.Name & " " & ex.StackTrace.ToString(), True, MessageBoxIcon.Exclamation, "Alerta", False)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same pattern as the contacts loader, filtered only by customer id and sorted by
    ''' branch name.
    ''' </summary>
    Private Sub CargaComboSucursales()
        CmbCodSucCliente.DataSource = Nothing
        Dim sql As String

        If IsNumeric(txtRutcte.Text) AndAlso txtRutcte.Text <> "0" Then
            sql = "SELECT codsuc,nomsuc FROM ConSucursales WHERE rutcte = @rutcte"
            Try
                Using conn As New SqlClient.SqlConnection(StrCon)
                    conn.Open()
                    Dim mitabla As New SqlClient.SqlDataAdapter(sql, conn)
                    mitabla.SelectCommand.Parameters.AddWithValue("@rutcte", txtRutcte.Text)
                    Dim midt As New DataTable("Sucursales")
                    mitabla.Fill(midt)
                    Dim dv As DataView
                    dv = New DataView(midt)
                    dv.Sort = "nomsuc"
                    midt = dv.ToTable
                    With CmbCodSucCliente
                        .DataSource = midt
                        .DisplayMember = "nomsuc"
                        .ValueMember = "codsuc"
                    End With
                End Using
            Catch ex As Exception
                Log(dirdellog, $"ERROR – ‘{"al cargar combo " & ex.Message}’", Me.Name & " " & ex.StackTrace.ToString(), True, MessageBoxIcon.Exclamation, "Alerta", False)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Binds one sorted table to three combos, which on the same form share one currency manager,
    ''' so they stay on the same row; CmbComdes and CmbCiudes show the address but their
    ''' SelectedValue is that row's commune and city. Unlike the other loaders, errors here are not
    ''' caught.
    ''' </summary>
    Private Sub Carga_Despachos()
        CmbComdes.DataSource = Nothing
        CmbCiudes.DataSource = Nothing
        CmbDirdes.DataSource = Nothing
        TxtCiudad.Text = ""
        TxtComuna.Text = ""
        If IsNumeric(txtRutcte.Text) AndAlso txtRutcte.Text <> "0" Then
            Dim sql As String
            sql = "SELECT dirdes,comdes,ciudes FROM conDirecciones WHERE rutcte = @rutcte"
            Using conn As New SqlClient.SqlConnection(StrCon)
                conn.Open()

                Dim dataAdapter As New SqlClient.SqlDataAdapter(sql, conn)
                dataAdapter.SelectCommand.Parameters.AddWithValue("@rutcte", txtRutcte.Text)
                Dim midt As New DataTable("Despachos")
                dataAdapter.Fill(midt)
                Dim dv As DataView = New DataView(midt)
                dv.Sort = "dirdes"

                midt = dv.ToTable
                With CmbDirdes
                    .DataSource = midt
                    .DisplayMember = "dirdes"
                    .ValueMember = "dirdes"
                End With
                With CmbComdes
                    .DataSource = midt
                    .DisplayMember = "dirdes"
                    .ValueMember = "comdes"
                End With
                With CmbCiudes
                    .DataSource = midt
                    .DisplayMember = "dirdes"
                    .ValueMember = "ciudes"
                End With
            End Using
        End If

    End Sub
    Private Sub CmbCodSucCliente_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCodSucCliente.SelectedIndexChanged
        Try
            ' The DisplayMember test skips events raised while the DataSource is set but before
            ' DisplayMember is, when SelectedValue may still be a whole row.
            If IsNumeric(CmbCodSucCliente.SelectedValue) And CmbCodSucCliente.DisplayMember <> "" Then
                If CmbCodSucCliente.SelectedIndex >= 0 Then
                    CargaComboContactos()
                End If
            End If
        Catch ex As Exception
            Alerta_Msgbox("Cargar Contactos " & ex.Message, "Alerta")
        End Try
    End Sub
    ''' <summary>
    ''' An unchanged business line closes at once; answering No cancels the close as well as the
    ''' save.
    ''' </summary>
    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        If TxtGircte.Text <> TxtGircte.Tag Then
            If PreguntaSimple_Msgbox("Desea Actualizar Datos de Cliente", "Confirmación", MessageBoxIcon.Exclamation) = MsgBoxResult.Yes Then
                uncliente.rutcte = txtRutcte.Text
                ' Re-reading the customer before Grabar means only the business line comes from
                ' the form, and the other fields are the stored values.
                uncliente.Leer(0)
                uncliente.gircte = TxtGircte.Text
                uncliente.Grabar()
            Else
                Exit Sub
            End If
        End If
        ' Tag 1 is the accept signal the caller reads after the form closes.
        Me.Tag = 1
        Me.Close()
    End Sub

    Private Sub CmbCodcon_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCodcon.SelectedIndexChanged

    End Sub

    Private Sub CmbDirdes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbDirdes.SelectedIndexChanged
        TxtCiudad.Text = ""
        TxtComuna.Text = ""
        If Not IsNothing(CmbDirdes.SelectedItem) Then
            Dim fila As DataRowView
            fila = CmbDirdes.SelectedItem
            ' DBNull columns become empty text, so an address without city or commune clears the
            ' boxes instead of failing.
            TxtCiudad.Text = IIf(IsDBNull(fila("ciudes")) = True, "", fila("ciudes"))
            TxtComuna.Text = IIf(IsDBNull(fila("comdes")) = True, "", fila("comdes"))
        End If

    End Sub

    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click
        ' Tag Nothing marks a cancel, distinct from the 1 set by ButtonX1_Click.
        Me.Tag = Nothing
        Me.Close()
    End Sub

    Private Sub ButtonX3_Click(sender As Object, e As EventArgs)
        ' Needs a loaded customer; the id passes to FrmDirDespacho through txtrutCliente_G, and
        ' the shared title is reset after the dialog closes.
        If txtNomcte.Text = Nothing Then Exit Sub
        txtrutCliente_G = txtRutcte.Text
        FrmDirDespacho.Owner = Me
        FrmDirDespacho.StartPosition = FormStartPosition.CenterParent
        FrmDirDespacho.Text = "DESPACHOS CLIENTE:" & txtRutcte.Text & "-" & txtDigver.Text & " ( " & txtNomcte.Text & " )"
        FrmDirDespacho.ShowDialog()
        FrmDirDespacho.Text = "DESPACHOS CLIENTE"
    End Sub

    Private Sub txtRutcte_DoubleClick(sender As Object, e As EventArgs) Handles txtNomcte.DoubleClick, txtRutcte.DoubleClick

        If txtRutcte.Text = "" Then Exit Sub
        ' edicion_rapida and codigocte tell FrmClientes which customer to edit; if it reports
        ' success through edicion_rapida_ok, the lookup reruns without the block check but with
        ' the salesperson check, and the due date is recomputed from the kept base.
        edicion_rapida = True
        codigocte = txtRutcte.Text
        Dim FrmMantencionClientes As New FrmClientes
        FrmMantencionClientes.EnableGlass = False
        FrmMantencionClientes.ShowDialog()

        If edicion_rapida_ok Then
            Consulta_Cte(False, False)
        End If

        FrmMantencionClientes.Dispose()
    End Sub

End Class
