' Drives the CRM opportunity and activity lists on the main menu form: button handlers open or
' close their tabs, fill the filter combos from the database and refresh the grids. For
' activities, Grilla_Actividades resets the date checkboxes and combos only while the tab is
' hidden. Filtrar_Actividades then turns the checkboxes and combos into a string dictionary,
' ListadoActividad turns that dictionary into a stored-procedure call, and FormatGridActividades
' styles the returned columns. LlenaTipoActividades and LlenaVendedores set a statement on the
' shared myBD object, read its DataSet and close it; ListadoActividad uses the same object. Errors
' are caught inside each step and shown as an alert instead of being passed up.
Option Explicit On
Imports Prixus.BD
Imports ClosedXML.Excel
Imports System.Linq
Imports System.Data
Imports System.Web.Script.Serialization
Imports System.Web.Script.Serialization.JavaScriptSerializer
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.SuperGrid
Imports Newtonsoft.Json.Linq
Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' Expects dgvListaOportunidades to be bound already, with a "check" column and every column
    ''' named below. Columns(name) returns Nothing for a missing name, so its With block would throw
    ''' a NullReferenceException.
    ''' </summary>
    Private Sub FormatGridOportunidad()
        With Me.dgvListaOportunidades
            .ColumnHeadersVisible = True
            .AllowUserToOrderColumns = True
            .AllowUserToResizeRows = False
            .AllowUserToResizeColumns = True
            .ScrollBars = ScrollBars.Both
            .BorderStyle = BorderStyle.FixedSingle
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            .DisplayedRowCount(True)
            .Font = New System.Drawing.Font("Tahoma", 8)
            .MultiSelect = False
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .BackgroundColor = Color.White
            .AllowUserToAddRows = False
        End With

        ' Every column is hidden first, so only the columns listed below that set Visible = True
        ' are shown, in the order their DisplayIndex values give.
        For Each column As DataGridViewColumn In dgvListaOportunidades.Columns
            column.Visible = False
        Next

        ' The selection checkbox is the only column here left editable apart from the phone
        ' column, so a user can tick rows without changing the data columns.
        With Me.dgvListaOportunidades.Columns("check")
            .Width = 60
            .HeaderText = "Selección"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ReadOnly = False
            .Visible = True
            .DisplayIndex = 0
        End With
        With Me.dgvListaOportunidades.Columns("nombreContacto")
            .MinimumWidth = 80
            .HeaderText = "Cliente Potencial"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 1
        End With
        With Me.dgvListaOportunidades.Columns("rut")
            .HeaderText = "Rut"
            .Visible = True
            .DisplayIndex = 2
            .Width = 100
        End With

        With Me.dgvListaOportunidades.Columns("nomsuc")
            .Width = 120
            .HeaderText = "Sucursal"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 3
        End With

        With Me.dgvListaOportunidades.Columns("correo")
            .Width = 150
            .HeaderText = "Correo"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 4
        End With

        With Me.dgvListaOportunidades.Columns("telefono")
            .Width = 80
            .HeaderText = "Teléfono"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .ReadOnly = False
            .Visible = True
            .DisplayIndex = 5
        End With
        With Me.dgvListaOportunidades.Columns("canal")
            .Width = 80
            .HeaderText = "Canal"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 6
        End With

        With Me.dgvListaOportunidades.Columns("ingreso")
            .Width = 100
            .HeaderText = "Ingreso Esperado"
            ' Two decimals are shown only when the sales parameters allow decimals. For example,
            ' 1234.56 shows as 1,234.56 with N2 and as 1,235 with N0; the separators follow the
            ' current culture.
            If ParametrosVen.PermitirDecimales Then
                .DefaultCellStyle.Format = "N2"
            Else
                .DefaultCellStyle.Format = "N0"
            End If
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 7
        End With
        With Me.dgvListaOportunidades.Columns("probabilidad")
            .Width = 80
            .HeaderText = "Probabilidad %"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 8
        End With
        With Me.dgvListaOportunidades.Columns("oportunidad")
            .Width = 120
            .HeaderText = "Oportunidad"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 9
        End With
        With Me.dgvListaOportunidades.Columns("fecIngreso")
            .Width = 70
            .HeaderText = "Fecha Ingreso"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 10
        End With

        ' The id column stays hidden but remains in each bound row.
        With Me.dgvListaOportunidades.Columns("id")
            .HeaderText = "Id"
            .Visible = False
            .DisplayIndex = 12
        End With
        With Me.dgvListaOportunidades.Columns("nomven")
            .Width = 120
            .HeaderText = "Vendedor"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 13
        End With
        With Me.dgvListaOportunidades.Columns("estado")
            .Width = 150
            .HeaderText = "Estado"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 14
        End With
        With Me.dgvListaOportunidades.Columns("codven")
            .HeaderText = "codven"
            .Visible = False
            .DisplayIndex = 14
        End With
        With Me.dgvListaOportunidades.Columns("codsuc")
            .HeaderText = "codsuc"
            .Visible = False
            .DisplayIndex = 15
        End With
    End Sub
    ''' <summary>
    ''' Hiding the tab only removes it from view; the grid and its data stay in place.
    ''' </summary>
    Private Sub ButtonX27_Click(sender As Object, e As EventArgs) Handles ButtonX27.Click
        SuperTabItemOportunidades.Visible = False
    End Sub
    Private Sub ButtonItem85_Click_1(sender As Object, e As EventArgs) Handles ButtonItem85.Click
        ' Show opens the form's default instance, and Activate brings it to the front when it is
        ' already open.
        FrmListaPrecioResumen.Show()
        FrmListaPrecioResumen.Activate()
    End Sub
    Private Sub btnFiltraOpor_Click(sender As Object, e As EventArgs) Handles btnFiltraOpor.Click
        ' Delegates entirely to Filtrar_Oportunidades, which reads the current opportunity
        ' filters.
        Filtrar_Oportunidades()
    End Sub
    Private Sub btnActividades_Click(sender As Object, e As EventArgs) Handles btnActividades.Click
        Grilla_Actividades()
    End Sub
    ''' <summary>
    ''' Opens the activities tab. On the first opening, and after ButtonX31 has hidden the tab, the
    ''' filters are reset to "today" and the list is reloaded.
    ''' </summary>
    Private Sub Grilla_Actividades()
        ' When the tab is already visible it is only selected, so the user's current filters and
        ' rows are kept.
        If SuperTabItemActividades.Visible Then
            SuperTabControl1.SelectedTab = SuperTabItemActividades
            Exit Sub
        End If

        ' Tag stays Nothing while the combos are refilled and the grid is loaded. It becomes True
        ' only after Filtrar_Actividades returns.
        DgvListaActividades.Tag = Nothing

        ' Reached only when the tab is hidden because of the early exit above, so this block
        ' always runs at this point.
        If Not SuperTabItemActividades.Visible Then
            ChbHoyActividad.Checked = True
            ChbAyerActividad.Checked = False
            ChbActualActividad.Checked = False
            ChbAntActividad.Checked = False
            LlenaTipoActividades()
            ' Argument 1 fills CmbVendedorActividad; 0 and 2 fill the opportunity and converted
            ' combos.
            LlenaVendedores(1)
            If CmbEstadoActividad.Items.Count > 0 Then
                CmbEstadoActividad.SelectedIndex = 0
            End If
            If CmbTipoActividad.Items.Count > 0 Then
                CmbTipoActividad.SelectedIndex = 0
            End If
        End If

        ' Filtrar_Actividades makes the tab visible, so the next call to this method takes the
        ' early-exit path.
        Filtrar_Actividades()

        DgvListaActividades.Tag = True

    End Sub

    Private Sub LlenaTipoActividades()
        Try
            Dim str As String = " SELECT 0 as id, 'TODOS' as descripcion "
            str = str & " UNION ALL "
            str = str & " SELECT id, descripcion FROM crmTipoActividad "
            myBD.SetSentencia(str)
            Dim ds As New DataSet
            ds = myBD.ObtenerDataset
            With Me.CmbTipoActividad
                .DataSource = ds.Tables(0)
                .ValueMember = "id"
                .DisplayMember = "descripcion"
            End With
            Me.CmbTipoActividad.SelectedIndex = 0
            myBD.CerrarBD()

        Catch ex As Exception
            MdlVariables.Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub

    Private Sub LlenaVendedores(combo As Integer)
        Try
            Dim str As String = " SELECT 0 as codven, 'TODOS' as nomven "
            str = str & " UNION ALL "
            str = str & " SELECT codven, nomven FROM venVendedores "
            myBD.SetSentencia(str)
            Dim ds As New DataSet
            ds = myBD.ObtenerDataset
            Select Case combo
                Case 0
                    With Me.CmbVendedorOportunidad
                        .DataSource = ds.Tables(0)
                        .ValueMember = "codven"
                        .DisplayMember = "nomven"
                    End With
                    Me.CmbVendedorOportunidad.SelectedIndex = 0
                Case 1
                    With Me.CmbVendedorActividad
                        ' Copy gives this combo its own DataTable, so it does not share a bound
                        ' list with another combo.
                        .DataSource = ds.Tables(0).Copy
                        .ValueMember = "codven"
                        .DisplayMember = "nomven"
                    End With
                    Me.CmbVendedorActividad.SelectedIndex = 0
                Case 2
                    With Me.CmbVendedorConvertida
                        .DataSource = ds.Tables(0).Copy
                        .ValueMember = "codven"
                        .DisplayMember = "nomven"
                    End With
                    Me.CmbVendedorConvertida.SelectedIndex = 0
            End Select
            myBD.CerrarBD()
            'Verificar si es vendedor propio
            Dim bdUsuario As New BD(StrCon)
            ' Single quotes in the login are doubled before it is placed inside the quoted SQL
            ' literal.
            Dim loginSeguro As String = If(Login_id Is Nothing, Nothing, Login_id.Replace("'", "''"))
            Dim vend = If(bdUsuario.obtenerValor(String.Format("select top(1) vendedor from priParametrosUsuario WHERE login='{0}'", loginSeguro)) = Nothing, 0, bdUsuario.obtenerValor(String.Format("select top(1) vendedor from priParametrosUsuario WHERE login='{0}'", loginSeguro))).ToString
            If perfilVendedorPropio Then
                If vend = "0" Then
                    Select Case combo
                        Case 0
                            Me.CmbVendedorOportunidad.SelectedValue = CInt(vend)
                            Me.CmbVendedorOportunidad.Enabled = True
                        Case 1
                            Me.CmbVendedorActividad.SelectedValue = CInt(vend)
                            Me.CmbVendedorActividad.Enabled = True
                        Case 2
                            Me.CmbVendedorConvertida.SelectedValue = CInt(vend)
                            Me.CmbVendedorConvertida.Enabled = True
                    End Select
                Else
                    Select Case combo
                        Case 0
                            Me.CmbVendedorOportunidad.SelectedValue = CInt(vend)
                            Me.CmbVendedorOportunidad.Enabled = False
                        Case 1
                            Me.CmbVendedorActividad.SelectedValue = CInt(vend)
                            Me.CmbVendedorActividad.Enabled = False
                        Case 2
                            Me.CmbVendedorConvertida.SelectedValue = CInt(vend)
                            Me.CmbVendedorConvertida.Enabled = False
                    End Select
                End If
            Else
                Select Case combo
                    Case 0
                        Me.CmbVendedorOportunidad.SelectedIndex = 0
                        Me.CmbVendedorOportunidad.Enabled = True
                    Case 1
                        Me.CmbVendedorActividad.SelectedIndex = 0
                        Me.CmbVendedorActividad.Enabled = True
                    Case 2
                        Me.CmbVendedorConvertida.SelectedIndex = 0
                        Me.CmbVendedorConvertida.Enabled = True
                End Select
            End If
        Catch ex As Exception

            MdlVariables.Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the activity grid from the current filter controls. The date range checkbox wins
    ''' over the quick-date checkboxes, and estado, tipo and vendedor are always added.
    ''' </summary>
    Private Sub Filtrar_Actividades()
        Try
            ' Clearing the columns also removes the "check" column inserted on the previous run,
            ' so only one checkbox column exists after Insert below.
            DgvListaActividades.Columns.Clear()
            SuperTabItemActividades.Visible = True
            SuperTabItemActividades.Text = "ACTIVIDADES"
            Dim filtro = New Dictionary(Of String, String)
            ' Implicit conversions store the DateTimePicker dates and the integer 0 as strings,
            ' because the dictionary holds only strings.
            If ChbRangoActividad.Checked Then
                filtro("fechaIni") = DtpDesdeActividad.Value
                filtro("fechaFin") = DtpHastaActividad.Value
                filtro("periodo") = 0
                filtro("mes") = 0
            Else
                ' Select Case True takes the first checked box in this order: today, yesterday,
                ' tomorrow, current month, previous month. If none is checked, the date keys are
                ' never set; ListadoActividad then fails on the lookup, shows the message and
                ' returns Nothing, so the grid stays empty.
                Select Case True
                    Case ChbHoyActividad.Checked
                        filtro("fechaIni") = Date.Now.ToString("dd/MM/yyyy")
                        filtro("fechaFin") = Date.Now.ToString("dd/MM/yyyy")
                        filtro("periodo") = 0
                        filtro("mes") = 0
                    Case ChbAyerActividad.Checked
                        filtro("fechaIni") = (DateAdd(DateInterval.Day, -1, Date.Now)).ToString
                        filtro("fechaFin") = (DateAdd(DateInterval.Day, -1, Date.Now)).ToString
                        filtro("periodo") = 0
                        filtro("mes") = 0
                    Case ChbMañanaActividad.Checked
                        filtro("fechaIni") = (DateAdd(DateInterval.Day, 1, Date.Now)).ToString
                        filtro("fechaFin") = (DateAdd(DateInterval.Day, 1, Date.Now)).ToString
                        filtro("periodo") = 0
                        filtro("mes") = 0
                    ' The wide date span removes any real date limit, so the month number alone
                    ' narrows the list.
                    Case ChbActualActividad.Checked
                        filtro("fechaIni") = "01-01-1900"
                        filtro("fechaFin") = "31-12-2040"
                        filtro("periodo") = 0
                        filtro("mes") = Month(Date.Now).ToString
                    Case ChbAntActividad.Checked
                        filtro("fechaIni") = "01-01-1900"
                        filtro("fechaFin") = "31-12-2040"
                        filtro("periodo") = 0
                        ' The previous month wraps around: in January mes is 12, and in March it
                        ' is 2.
                        If Now.Month = 1 Then
                            filtro("mes") = 12
                        Else
                            filtro("mes") = Now.Month - 1
                        End If
                End Select
            End If
            ' Estado sends the combo's position, not a bound value, so the stored procedure must
            ' number its states in the same order as the combo items.
            filtro("estado") = CmbEstadoActividad.SelectedIndex.ToString
            filtro("tipo") = CmbTipoActividad.SelectedValue.ToString
            filtro("vendedor") = CmbVendedorActividad.SelectedValue.ToString

            With Me.DgvListaActividades
                .BackgroundColor = Color.White
                .DataSource = Nothing
                ' DoEvents lets the grid repaint empty before the stored procedure runs.
                Application.DoEvents()
                Dim ds As DataSet = ListadoActividad(filtro)
                If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
                    .DataSource = ds.Tables(0)
                    SuperTabControl1.SelectedTab = SuperTabItemActividades

                ' The checkbox column uses the strings "1" and "0" as its checked and unchecked
                ' values.
                Dim check As New DataGridViewCheckBoxColumn
                check.Name = "check"
                check.HeaderText = "Selección"
                check.FalseValue = "0"
                check.TrueValue = "1"
                check.Width = 40
                .Columns.Insert(0, check)

                ' FormatGridActividades runs only after the data is bound and "check" is inserted,
                ' because it looks up both kinds of column by name.
                FormatGridActividades()
                End If

            End With
            ' Both action buttons start disabled after every refresh, whatever rows came back.
            Me.BtnEliminaActividad.Enabled = False
            Me.BtnEstadoActividad.Enabled = False
        Catch ex As Exception
            MdlVariables.Alerta_Msgbox(ex.Message, "Alerta")
        End Try

    End Sub
    ''' <summary>
    ''' Loads the current user's profile and CRM rights, then runs sp_crmListarActividades with the
    ''' filter values in this order: fechaIni, fechaFin, periodo, mes, estado, tipo, vendedor,
    ''' login. It returns the result when it has at least one table; otherwise, or after an error,
    ''' it returns Nothing.
    ''' </summary>
    Private Function ListadoActividad(filtro As Dictionary(Of String, String)) As DataSet
        Try
            unusuario.login = login_id
            unusuario.Leer()
            unusuario.perfil = unusuario.perfil
            unusuario.Leer_CRM()
            ' The two date strings are quoted with their single quotes doubled. Periodo, mes,
            ' estado and tipo pass through CInt, so a value that is not numeric throws and ends in
            ' the Catch. Vendedor is appended as it is; it comes from a codven SelectedValue.
            Dim str As String = " EXEC sp_crmListarActividades '" + filtro("fechaIni").Replace("'", "''") + "'"
            str = str & ", '" & filtro("fechaFin").Replace("'", "''") & "'"
            str = str & ", " & CInt(filtro("periodo"))
            str = str & ", " & CInt(filtro("mes"))
            str = str & ", " & CInt(filtro("estado"))
            str = str & ", " & CInt(filtro("tipo"))
            str = str & ", " & filtro("vendedor")
            ' With the nodo170 right the last argument is an empty string; otherwise it is the
            ' escaped login. For example, the call ends in ", 0, 3, 0, 0, 0, ''" for that right,
            ' and with the quoted login in place of '' for other users.
            If unusuario.nodo170 Then
                str = str & ", ''" 'SI ES ADMIN MOSTRAR TODAS LAS ACTIVIDADES CRM
            Else
                str = str & ", '" & If(Login_id Is Nothing, Nothing, Login_id.Replace("'", "''")) & "'" 'SI NO SOLO LAS QUE LE HAN ASIGNADO
            End If
            myBD.SetSentencia(str)
            If myBD.ObtenerDataset.Tables.Count > 0 Then
                Return myBD.ObtenerDataset
            End If
        Catch ex As Exception
            MdlVariables.Alerta_Msgbox(ex.Message, "Alerta")
        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' Same styling as the opportunity grid. It requires "check" and every column named below to
    ''' exist, because a missing name gives Nothing and throws inside its With block;
    ''' Filtrar_Actividades catches that exception.
    ''' </summary>
    Private Sub FormatGridActividades()
        With Me.DgvListaActividades
            .ColumnHeadersVisible = True
            .AllowUserToOrderColumns = True
            .AllowUserToResizeRows = False
            .AllowUserToResizeColumns = True
            .ScrollBars = ScrollBars.Both
            .BorderStyle = BorderStyle.FixedSingle
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            .DisplayedRowCount(True)
            .Font = New System.Drawing.Font("Tahoma", 8)
            .MultiSelect = False
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .BackgroundColor = Color.White
            .AllowUserToAddRows = False
        End With

        For Each column As DataGridViewColumn In DgvListaActividades.Columns
            column.Visible = False
        Next

        With Me.DgvListaActividades.Columns("check")
            .Width = 60
            .HeaderText = "Selección"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ReadOnly = False
            .Visible = True
            .DisplayIndex = 0
        End With
        ' Oportunidad fills the width left over by the fixed-width columns but never shrinks below
        ' 80 pixels.
        With Me.DgvListaActividades.Columns("oportunidad")
            .MinimumWidth = 80
            .HeaderText = "Oportunidad"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 1
        End With
        With Me.DgvListaActividades.Columns("probabilidad")
            .Width = 120
            .HeaderText = "Probabilidad %"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 2
        End With
        With Me.DgvListaActividades.Columns("actividad")
            .Width = 120
            .HeaderText = "Tipo Actividad"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 3
        End With
        With Me.DgvListaActividades.Columns("vencimiento")
            .Width = 120
            .HeaderText = "Vencimiento"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 4
        End With
        With Me.DgvListaActividades.Columns("resumen")
            .Width = 200
            .HeaderText = "Resumen"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 5
        End With
        With Me.DgvListaActividades.Columns("comentario")
            .Width = 250
            .HeaderText = "Comentario"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 6
        End With
        With Me.DgvListaActividades.Columns("estado")
            .Width = 100
            .HeaderText = "Estado"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 7
        End With
        ' The id and codven columns stay hidden but remain in each bound row.
        With Me.DgvListaActividades.Columns("id")
            .Visible = False
            .DisplayIndex = 8
        End With
        With Me.DgvListaActividades.Columns("nomven")
            .Width = 150
            .HeaderText = "Vendedor Asignado"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 9
        End With
        With Me.DgvListaActividades.Columns("codven")
            .Visible = False
            .DisplayIndex = 10
        End With
    End Sub
    Private Sub ButtonX31_Click(sender As Object, e As EventArgs) Handles ButtonX31.Click
        ' Hiding the tab makes the next btnActividades click reset the filters and reload through
        ' Grilla_Actividades.
        SuperTabItemActividades.Visible = False
    End Sub
    Private Sub BtnFiltrarActividad_Click(sender As Object, e As EventArgs) Handles BtnFiltrarActividad.Click
        ' Reruns the query with whatever the filter controls show now, without resetting them.
        Filtrar_Actividades()
    End Sub
End Class
