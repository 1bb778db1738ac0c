' Sets up the boleta listing grid and fills the filter combo boxes on the main menu form from SQL
' Server. FormatGridBoletas hides every column of DgvListaBoletas and then shows a fixed set by
' name, with headers, number and date formats, and a display order. Its "T. Doc" column reads
' CmbCodDoc.SelectedValue, so cargarDocumentos should bind that combo before the grid is
' formatted. Each loader opens a connection from StrCon, fills a DataTable from a synthetic "all"
' row joined by UNION to table rows, and binds it to the combo chosen by its argument. Errors go
' to Log and are not rethrown, so a failed load leaves the combo as it was.
Imports DevComponents.DotNetBar.Controls
Imports ObleVo
Imports System.Data.SqlClient
Imports DevComponents
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Stimulsoft.Report
Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

#Region "Documentos "
    ''' <summary>
    ''' Expects the grid to be bound already and every named column below to exist; a missing column
    ''' makes its With block fail with an exception, which this method does not catch.
    ''' </summary>
    Private Sub FormatGridBoletas()
        With DgvListaBoletas

            .AllowUserToAddRows = False
            .ColumnHeadersVisible = True
            .AllowUserToOrderColumns = True
            .AllowUserToResizeRows = False
            .ScrollBars = ScrollBars.Both
            .BorderStyle = BorderStyle.None
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            .DisplayedRowCount(True)
            .Font = New Font("Tahoma", 8)
            .MultiSelect = False
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .BackgroundColor = Color.White
        End With

        ' Hides every column first, so only the columns turned back on below are shown; a new
        ' column returned by the query stays hidden unless it is added here.
        For Each column As DataGridViewColumn In DgvListaBoletas.Columns
            column.Visible = False
        Next

        'T. Doc
        With DgvListaBoletas.Columns.Item("alias_doc")
            .Width = 30
            .HeaderText = "T. Doc"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = CmbCodDoc.SelectedValue = 0
            ' Visible columns take ascending DisplayIndex values 4 to 21, so a column inserted
            ' between them needs the following indexes shifted.
            .DisplayIndex = 4
        End With

        'N° 
        With DgvListaBoletas.Columns.Item("numinv")
            .HeaderText = "N° "
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 5
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            ' Programmatic sort mode means a header click does not sort this column by itself; any
            ' ordering must be applied in code.
            .SortMode = DataGridViewColumnSortMode.Programmatic

        End With

        'Fecha

        With DgvListaBoletas.Columns.Item("fecdoc")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .HeaderText = "Fecha Ingreso"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 6
            ' The quoted slashes make '/' a literal separator, so the date reads day/month/year
            ' with a 24-hour time whatever the culture's own date separator is.
            .DefaultCellStyle.Format = "dd'/'MM'/'yyyy HH:mm"
        End With
        'Vencimiento
        With DgvListaBoletas.Columns.Item("fecven")
            .Width = 65
            .HeaderText = "Fecha Vencto"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 7
            .DefaultCellStyle.Format = "dd'/'MM'/'yyyy"
        End With


        'rut del cliente
        With DgvListaBoletas.Columns.Item("RutCliente")
            .Width = 70
            .HeaderText = "Rut Cliente"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 8
        End With


        ' Cliente

        With DgvListaBoletas.Columns.Item("nomcte")
            .Width = 80
            .HeaderText = "Nombre Cliente"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 9
            ' Fill mode makes this column take the grid's remaining width, so the layout overrides
            ' the Width set above.
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With


        'negocio

        With DgvListaBoletas.Columns.Item("unineg")
            .Width = 30
            .HeaderText = "U. Neg."
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 10
        End With

        With DgvListaBoletas.Columns.Item("operacion")

            .HeaderText = "Op. Trans."
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 11
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells


        End With


        With DgvListaBoletas.Columns.Item("Total_Lineas")
            .Width = 30
            .HeaderText = "N° Items"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 12
        End With

        With DgvListaBoletas.Columns.Item("redondeo")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "'R'"
            .Width = 20
            .DisplayIndex = 13
            ' N0 shows the amount rounded to no decimals with group separators from the current
            ' culture, so 12345.6 shows as 12,346 under a culture that groups with commas.
            .DefaultCellStyle.Format = "N0"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        End With


        With DgvListaBoletas.Columns.Item("subtotal")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Sub Total"
            .DisplayIndex = 14
            .DefaultCellStyle.Format = "N0"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

        End With


        With DgvListaBoletas.Columns.Item("descuentos")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Desc."
            .DisplayIndex = 15
            .DefaultCellStyle.Format = "N0"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

        End With

        With DgvListaBoletas.Columns.Item("exento")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Exen."
            .DisplayIndex = 16
            .DefaultCellStyle.Format = "N0"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

        End With

        With DgvListaBoletas.Columns.Item("neto")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Neto"
            .DisplayIndex = 17
            .DefaultCellStyle.Format = "N0"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

        End With
        With DgvListaBoletas.Columns.Item("iva")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Iva"
            .DisplayIndex = 18
            .DefaultCellStyle.Format = "N0"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

        End With
        With DgvListaBoletas.Columns.Item("totimpadi")

            .Visible = True
            .ReadOnly = True
            .HeaderText = "Adic."
            .DisplayIndex = 19
            .DefaultCellStyle.Format = "N0"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells


        End With
        With DgvListaBoletas.Columns.Item("flgimp")
            .HeaderText = "imp"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' Configured with a DisplayIndex but kept hidden, so its value stays available in the
            ' row data without being shown.
            .Visible = False
            .DisplayIndex = 20
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

        End With

        With DgvListaBoletas.Columns.Item("Total")
            .Width = 90
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Total"
            .DisplayIndex = 21
            .DefaultCellStyle.Format = "N0"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

        End With

    End Sub
    Private Sub cargarDocumentos(grudoc As String)
        Try


            Dim sql = "SELECT coddoc,nomdoc,codsii FROM VenDocumentos WHERE grudoc= @grudoc"
            sql += " UNION"
            sql += " SELECT 0 as coddoc, 'TODOS' as nomdoc ,0 as codsii ORDER BY coddoc"

            Using cn As New SqlClient.SqlConnection(StrCon)
                cn.Open()


                Dim da As New SqlClient.SqlDataAdapter(sql, cn)
                ' The group is sent with a leading zero, so an argument of "10" queries grudoc =
                ' '010'.
                da.SelectCommand.Parameters.AddWithValue("@grudoc", "0" & grudoc)

                Dim dt As New DataTable("nomdoc")
                da.Fill(dt)


                ' Adds a shortened name for narrow combos: names over 15 characters become their
                ' first 12 characters, trimmed, plus "...", so a 20-character name becomes at most
                ' 15; names of 15 or fewer are copied unchanged.
                dt.Columns.Add("descripcionElipse")
                Dim largoPermitido As Integer = 15
                For Each row As DataRow In dt.Rows

                    If row("nomdoc").ToString().Length > largoPermitido Then
                        row("descripcionElipse") = row("nomdoc").ToString().Substring(0, largoPermitido - 3).Trim() & "..."
                    Else
                        row("descripcionElipse") = row("nomdoc")
                    End If
                Next


                ' The string argument is converted to a number for this comparison; "10" selects
                ' CmbCodDoc with full names, any other numeric value selects CmbCodGuia with
                ' shortened names, and a non-numeric value throws and is logged.
                If grudoc = 10 Then
                    With CmbCodDoc
                        .DataSource = dt
                        .DisplayMember = "nomdoc"
                        .ValueMember = "coddoc"
                    End With
                Else
                    With CmbCodGuia
                        .DataSource = dt
                        .DisplayMember = "descripcionElipse"
                        .ValueMember = "coddoc"
                    End With
                End If
            End Using
        Catch ex As Exception
            ' The message is logged with the form name and stack trace; no data source is set on
            ' this path.
            Log(dirdellog, String.Format("ERROR – ‘{0}’", "al cargar combo" & ex.Message), Name & " " & ex.StackTrace.ToString(), True, MessageBoxIcon.Warning, "Alerta", False)
        End Try
    End Sub
    Private Sub BtnDocumentosporEmitir_Click(sender As Object, e As EventArgs) Handles BtnDocumentosporEmitir.Click

        Carga_Documentos(2)

    End Sub

    ''' <summary>
    ''' Loads branches with a "(TODAS)" row of code 0; tipo 1 binds CmbCodloc, 3 binds
    ''' CmbCodlocMovimientosCierre, and any other value binds CmbCodlocGuias using the shortened
    ''' names.
    ''' </summary>
    Private Sub CargaLocales(tipo As Integer)


        Dim sql = "SELECT 0 as codsuc , '(TODAS)' AS nomsuc"
        sql += " UNION"
        ' The ORDER BY sorts the whole UNION by name, so the "(TODAS)" row is placed by collation
        ' among the branch names rather than pinned by code.
        sql += " SELECT codsuc,nomsuc FROM PriSucursales ORDER BY nomsuc"
        Try
            Using cn As New SqlClient.SqlConnection(StrCon)
                cn.Open()
                Dim da As New SqlClient.SqlDataAdapter(sql, cn)
                Dim dt As New DataTable("Sucursales")
                da.Fill(dt)
                ' Same 15-character shortening as for documents: longer names keep 12 characters
                ' plus "...".
                dt.Columns.Add("descripcionElipse")
                Dim largoPermitido As Integer = 15
                For Each row As DataRow In dt.Rows

                    If row("nomsuc").ToString().Length > largoPermitido Then
                        row("descripcionElipse") = row("nomsuc").ToString().Substring(0, largoPermitido - 3).Trim() & "..."
                    Else
                        row("descripcionElipse") = row("nomsuc")
                    End If
                Next


                If tipo = 1 Then
                    With CmbCodloc
                        .DataSource = dt
                        .DisplayMember = "nomsuc"
                        .ValueMember = "codsuc"


                    End With
                ElseIf tipo = 3 Then
                    With CmbCodlocMovimientosCierre
                        .DataSource = dt
                        .DisplayMember = "nomsuc"
                        .ValueMember = "codsuc"

                    End With
                Else
                    'Guias
                    With CmbCodlocGuias
                        .DataSource = dt
                        .DisplayMember = "descripcionElipse"
                        .ValueMember = "codsuc"
                    End With
                End If

            End Using
        Catch ex As Exception
            Log(dirdellog, String.Format("ERROR – ‘{0}’", "al cargar combo" & ex.Message), Name & " " & ex.StackTrace.ToString(), True, MessageBoxIcon.Warning, "Alerta", False)
        End Try
    End Sub
    Private Sub CargaNegocios(tipo As Integer)

        ' The string starts as Nothing; Visual Basic string concatenation treats Nothing as empty,
        ' so the first append yields just the text.
        Dim sql$
        sql += " SELECT 0 as [idUniNeg]  ,'TODOS' AS [descripcion] "
        sql += " UNION"
        sql += " SELECT [idUniNeg]  ,[descripcion] FROM [conUnidadNegocio] "

        Try
            Using cn As New SqlClient.SqlConnection(StrCon)
                cn.Open()
                Dim da As New SqlClient.SqlDataAdapter(sql, cn)
                Dim dt As New DataTable("UniNegocios")
                da.Fill(dt)
                If tipo = 1 Then
                    With cmbNegocioDocumentos
                        .DataSource = dt
                        .DisplayMember = "descripcion"
                        .ValueMember = "idUniNeg"
                    End With
                Else
                End If
            End Using
        Catch ex As Exception
            Log(dirdellog, String.Format("ERROR – ‘{0}’", "al cargar combo" & ex.Message), Name & " " & ex.StackTrace.ToString(), True, MessageBoxIcon.Warning, "Alerta", False)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the user filter list according to the logged-in user's level: the user is read by
    ''' login_id, then the profile, and the level, SuperAdmin flag and profile used below come from
    ''' those reads.
    ''' </summary>
    Private Sub CargaUsuarios(tipo As Integer)
        unusuario.login = login_id
        unusuario.Leer()

        unusuario.perfil = unusuario.perfil
        unusuario.Leer_Perfil_Simple()


        Dim sql$
        sql += "  SELECT '(TODOS)' as descripcion ,'*' as LOGIN "
        sql += "  UNION"
        sql += "  SELECT @login_id as descripcion ,@login_id as LOGIN"
        sql += "  UNION"


        ' The statement above ends in UNION, so the level must be 1, 2 or 3; any other level
        ' leaves an incomplete query, Fill fails, and the error is logged with no combo bound.
        Select Case unusuario.nivel


            Case 1

                ' Level 1 lists every user of the company; a user who is not SuperAdmin does not
                ' see accounts flagged superADM = 1.
                If unusuario.SuperAdmin = 1 Then
                    sql += " SELECT login AS descripcion,login  FROM            PRIXUS.dbo.Usuarios AS U"
                    sql += " WHERE U.rutCliente = @rutempresa"

                Else

                    sql += " SELECT login AS descripcion,login  FROM            PRIXUS.dbo.Usuarios AS U"
                    sql += " WHERE U.rutCliente = @rutempresa"
                    sql += " AND U.superADM <> 1"

                End If


            ' Level 2 lists users whose sales profile is a child of the current profile in
            ' venPerfilesHijos, limited to the same company.
            Case 2
                sql += " SELECT U.login AS descripcion,U.login"
                sql += " FROM    venPerfilesHijos AS P INNER JOIN  PRIXUS.dbo.Usuarios AS U ON P.CodperHijo = U.perfilVen"
                sql += " WHERE  P.CodigoPer=@perfil"
                sql += " AND U.rutCliente = @rutempresa"
            Case 3
                sql += " SELECT login AS descripcion,login FROM PRIXUS.dbo.Usuarios AS U"
                sql += " WHERE  login=@login_id"
                sql += " AND U.rutCliente = @rutempresa"
        End Select



        Try
            Using cn As New SqlClient.SqlConnection(StrCon)
                cn.Open()
                Dim da As New SqlClient.SqlDataAdapter(sql, cn)
                ' All three parameters are added whatever the level, since unused parameters do
                ' not break the query; appending "" turns a Nothing value into an empty string.
                da.SelectCommand.Parameters.AddWithValue("@login_id", login_id & "")
                da.SelectCommand.Parameters.AddWithValue("@rutempresa", rutempresa & "")
                da.SelectCommand.Parameters.AddWithValue("@perfil", unusuario.perfil & "")
                Dim dt As New DataTable("Sucursales")
                da.Fill(dt)

                ' The argument picks the combo: 1 CmbUsuarioS, 2 CmbUsuario, 3 CmbUsuariosPedidos,
                ' 4 CmbUsuariosCotizaciones, 5 CmbUsuariosContrato, 6 CmbUsuariosCotiPVT; any
                ' other value runs the query and binds nothing.
                Select Case tipo

                    Case 1
                        With CmbUsuarioS
                            .DataSource = dt
                            .DisplayMember = "descripcion"
                            .ValueMember = "login"


                        End With
                    Case 2
                        With CmbUsuario
                            .DataSource = dt
                            .DisplayMember = "descripcion"
                            .ValueMember = "login"


                        End With
                    Case 4
                        With CmbUsuariosCotizaciones
                            .DataSource = dt
                            .DisplayMember = "descripcion"
                            .ValueMember = "login"

                        End With
                    Case 3
                        With CmbUsuariosPedidos
                            .DataSource = dt
                            .DisplayMember = "descripcion"
                            .ValueMember = "login"

                        End With
                    Case 5
                        With CmbUsuariosContrato
                            .DataSource = dt
                            .DisplayMember = "descripcion"
                            .ValueMember = "login"

                        End With
                    Case 6
                        With CmbUsuariosCotiPVT
                            .DataSource = dt
                            .DisplayMember = "descripcion"
                            .ValueMember = "login"

                        End With

                End Select


            End Using
        Catch ex As Exception
            Log(dirdellog, String.Format("ERROR – ‘{0}’", "al cargar combo" & ex.Message), Name & " " & ex.StackTrace.ToString(), True, MessageBoxIcon.Warning, "Alerta", False)
        End Try
    End Sub

#End Region


End Class
