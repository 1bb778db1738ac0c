' The partial class fills the filter combo boxes of several list tabs from SQL Server, runs report
' buttons and opens list forms, and hosts a named-pipe listener on a background worker. Each
' loader sends one batch of several SELECT statements and binds the resulting tables by position,
' so the order of statements in the batch must match the table indexes read afterwards. Branch and
' business-unit choices are narrowed for non-admin users through ValidarVendedor and an INI
' fallback. The pipe worker hands each message to the UI thread through ReportProgress, then polls
' the shared fields pipeok and resppipe for at most ten seconds before it answers the client.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.SuperGrid
Imports DevComponents.DotNetBar.SuperGrid.Style
Imports System.IO
Imports ClosedXML.Excel
Imports PeldarexControles
Imports Newtonsoft.Json
Imports System.Web
Imports Peldarex.Aws
Imports System.IO.Ports
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Components
Imports System.Threading
Imports System.Media
Imports System.IO.Pipes
Imports Sistema_de_Ventas.Inventario
Imports System.Data.OleDb

Imports DTE

Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' Returns the branch (sucursal True, column codloc) or business unit (sucursal False,
    ''' P.unineg) linked to the current login through its vendor. It returns 0 when the value is
    ''' NULL, when no row matches, or when any exception occurs, and callers read 0 as "no
    ''' restriction".
    ''' </summary>
    Private Function ValidarVendedor(sucursal As Boolean) As Integer
        Try
            Dim vendedor As Integer = 0
            Dim sql As String
            ' ISNULL only covers a NULL column. When no row matches, ExecuteScalar returns
            ' Nothing, and Convert.ToInt32 turns that into 0 as well.
            If sucursal Then sql = "SELECT ISNULL(codloc, 0) FROM venVendedores V JOIN priParametrosUsuario P ON P.vendedor = V.codven WHERE P.login = @login" Else sql = "SELECT ISNULL(P.unineg, 0) FROM venVendedores V JOIN priParametrosUsuario P ON P.vendedor = V.codven WHERE P.login = @login"
            Using conx As New SqlConnection(MdlVariables.StrCon)
                conx.Open()
                Using cmd As New SqlCommand(sql, conx)
                    cmd.Parameters.AddWithValue("@login", MdlVariables.login_id)
                    vendedor = Convert.ToInt32(cmd.ExecuteScalar())
                End Using
                conx.Close()
            End Using
            Return vendedor
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a '...' literal in concatenated SQL,
    ''' and turns Nothing into an empty string. For example, ab'c becomes ab''c.
    ''' </summary>
    Private Shared Function TextoSql(valor As String) As String
        Return If(valor, String.Empty).Replace("'", "''")
    End Function

    ''' <summary>
    ''' coddoc picks the target controls: 1 fills the Pedido combos, 3 fills the CotiPVT combos, and
    ''' any other value fills the Cotizaciones combos. The batch always returns three tables in this
    ''' order: branches, business units, vendors.
    ''' </summary>
    Private Sub cargacomboCotPedidos(ByVal coddoc As Integer)

        Try
            Dim sql As String
            Dim iniciandosesion As New CIniClass
            iniciandosesion.Archivo = dirini

            Dim sqladmin As String
            ' The admin flag comes from the Usuarios table in the database named by
            ' con_prixusnube. The login is quoted through TextoSql because it is placed inside the
            ' literal.
            sqladmin = String.Format("SELECT ISNULL(admin, 0) FROM [{0}].dbo.Usuarios WHERE login = '{1}'", con_prixusnube, TextoSql(login_id))
            Dim admin As Integer = myBD.obtenerValor(sqladmin)

            If admin = 1 Then
                sql = " SELECT 0 as codsuc , '(TODAS)' AS nomsuc"
                sql += " UNION"
                sql += " SELECT codsuc,nomsuc FROM PriSucursales ORDER BY nomsuc"
                ' This UNION has no ORDER BY, so the order of the units is whatever the server
                ' returns.
                sql += " SELECT 0 as [idUniNeg]  ,'TODOS' AS [descripcion] "
                sql += " UNION"
                sql += " SELECT [idUniNeg]  ,[descripcion] FROM [conUnidadNegocio] "
                sql += "  SELECT 0 as codven , '(TODOS)' AS nomven"
                sql += " UNION"
                sql += " SELECT codven,nomven FROM venVendedores ORDER BY nomven"
            Else
                ' For non-admins the branch comes first from the vendor link, then from
                ' LOCAL_DEFAULT in the PUNTO VENTA section of the INI file. If both give 0, the
                ' user sees all branches and all units, just like an admin.
                Dim sucaux As Integer = ValidarVendedor(True)
                If sucaux = 0 Then
                    sucaux = iniciandosesion.LeeIni("PUNTO VENTA", "LOCAL_DEFAULT", 0)
                    If sucaux = 0 Then
                        sql = " SELECT 0 as codsuc , '(TODAS)' AS nomsuc"
                        sql += " UNION"
                        sql += " SELECT codsuc,nomsuc FROM PriSucursales ORDER BY nomsuc"
                        sql += " SELECT 0 as [idUniNeg]  ,'TODOS' AS [descripcion] "
                        sql += " UNION"
                        sql += " SELECT [idUniNeg]  ,[descripcion] FROM [conUnidadNegocio] "
                    Else
                        ' With a known branch, only that one row is returned and there is no
                        ' "(TODAS)" row. The unit list is then narrowed to the vendor's own unit
                        ' when it has one.
                        sql = String.Format("SELECT codsuc,nomsuc FROM PriSucursales WHERE codsuc = {0} ORDER BY nomsuc", sucaux)
                        Dim uninegCot As Integer = ValidarVendedor(False)
                        If uninegCot <> 0 Then
                            sql += String.Format(" SELECT [idUniNeg]  ,[descripcion] FROM [conUnidadNegocio] WHERE idUniNeg = {0}", uninegCot)
                        Else
                            sql += " SELECT 0 as [idUniNeg]  ,'TODOS' AS [descripcion] "
                            sql += " UNION"
                            sql += " SELECT [idUniNeg]  ,[descripcion] FROM [conUnidadNegocio] "
                        End If
                    End If
                Else
                    ' The same narrowing applies here, when the vendor link itself supplied the
                    ' branch.
                    sql = String.Format("SELECT codsuc,nomsuc FROM PriSucursales WHERE codsuc = {0} ORDER BY nomsuc", sucaux)
                    Dim uninegCot As Integer = ValidarVendedor(False)
                    If uninegCot <> 0 Then
                        sql += String.Format(" SELECT [idUniNeg]  ,[descripcion] FROM [conUnidadNegocio] WHERE idUniNeg = {0}", uninegCot)
                    Else
                        sql += " SELECT 0 as [idUniNeg]  ,'TODOS' AS [descripcion] "
                        sql += " UNION"
                        sql += " SELECT [idUniNeg]  ,[descripcion] FROM [conUnidadNegocio] "
                    End If

                End If
                ' Every non-admin path appends the full vendor list, so the third table always
                ' exists for the bindings below.
                sql += "  SELECT 0 as codven , '(TODOS)' AS nomven"
                sql += " UNION"
                sql += " SELECT codven,nomven FROM venVendedores ORDER BY nomven"

            End If

            ' ds.Tables(0), (1) and (2) follow the order in which the SELECT statements were
            ' appended above.
            Using valconx As New SqlConnection(MdlVariables.StrCon)
                valconx.Open()
                Dim adpVal As New SqlDataAdapter(sql, valconx)
                Dim dt As New DataTable("Sucursales")
                Dim ds As New DataSet
                adpVal.Fill(ds)
                If coddoc = 1 Then
                    With CmbCodSucPedido
                        .DataSource = ds.Tables(0)
                        .DisplayMember = "nomsuc"
                        .ValueMember = "codsuc"
                        ' Index 0 is "(TODAS)" or the single allowed branch. With an empty table
                        ' the combo is left with no selection.
                        .SelectedIndex = IIf(.Items.Count > 0, 0, -1)
                    End With

                    With CmbUniNegPedidos
                        .DataSource = ds.Tables(1)
                        .ValueMember = "idUniNeg"
                        .DisplayMember = "descripcion"

                    End With
                ElseIf coddoc = 3 Then
                    With CmbCodSucCotiPVT
                        .DataSource = ds.Tables(0)
                        .DisplayMember = "nomsuc"
                        .ValueMember = "codsuc"
                        .SelectedIndex = IIf(.Items.Count > 0, 0, -1)
                    End With

                    With CmbUniNegCotiPVT
                        .DataSource = ds.Tables(1)
                        .ValueMember = "idUniNeg"
                        .DisplayMember = "descripcion"

                    End With
                Else
                    With CmbCodsucCotizaciones
                        .DataSource = ds.Tables(0)
                        .DisplayMember = "nomsuc"
                        .ValueMember = "codsuc"
                        .SelectedIndex = IIf(.Items.Count > 0, 0, -1)
                    End With

                    With CmbUniNegCotizaciones
                        .DataSource = ds.Tables(1)
                        .ValueMember = "idUniNeg"
                        .DisplayMember = "descripcion"

                    End With
                End If

                ' Both vendor combos are filled whatever coddoc is, so every call rebinds them.
                With CmbVendedorPedidos
                    .DataSource = ds.Tables(2)
                    .DisplayMember = "nomven"
                    .ValueMember = "codven"
                End With
                With cmbVendedorCot
                    ' Copy gives this combo its own table. Two combos bound to the same DataTable
                    ' share one currency manager, so picking a vendor in one would move the
                    ' selection in the other.
                    .DataSource = ds.Tables(2).Copy
                    .DisplayMember = "nomven"
                    .ValueMember = "codven"
                End With

                If coddoc = 3 Then
                    With CmbVendedorCotiPVT
                        .DataSource = ds.Tables(2).Copy
                        .DisplayMember = "nomven"
                        .ValueMember = "codven"

                    End With
                End If

            End Using

            Dim consultas As New BD(StrCon)
            ' This is the vendor code linked to the login, kept as text. An empty result is turned
            ' into "0" on the next line.
            Dim codvendedor As String = consultas.obtenerValor(String.Format("select top(1) vendedor from priParametrosUsuario WHERE login='{0}'", TextoSql(login_id)))
            codvendedor = If(codvendedor = vbNullString, 0, consultas.obtenerValor(String.Format("select top(1) vendedor from priParametrosUsuario WHERE login='{0}'", TextoSql(login_id)))).ToString

            If perfilVendedorPropio Then
                If codvendedor = "0" Then
                    CmbVendedorPedidos.SelectedValue = CInt(codvendedor)
                    CmbVendedorPedidos.Enabled = True

                    cmbVendedorCot.SelectedValue = CInt(codvendedor)
                    cmbVendedorCot.Enabled = True
                Else
                    CmbVendedorPedidos.SelectedValue = CInt(codvendedor)
                    CmbVendedorPedidos.Enabled = False

                    cmbVendedorCot.SelectedValue = CInt(codvendedor)
                    cmbVendedorCot.Enabled = False
                End If
            Else
                CmbVendedorPedidos.SelectedIndex = 0
                CmbVendedorPedidos.Enabled = True

                cmbVendedorCot.SelectedIndex = 0
                cmbVendedorCot.Enabled = True
            End If


            If coddoc = 3 Then
                If perfilVendedorPropio Then
                    CmbVendedorCotiPVT.SelectedValue = CInt(codvendedor)
                    ' This follows the same rule as above: the combo is locked only when the user
                    ' has a vendor code other than 0.
                    CmbVendedorCotiPVT.Enabled = If(codvendedor = "0", True, False)
                Else
                    CmbVendedorCotiPVT.SelectedIndex = 0
                    CmbVendedorCotiPVT.Enabled = True
                End If

            End If


            ' CargaUsuarios receives 3 for the Pedido tab, 6 for CotiPVT and 4 for Cotizaciones.
            If coddoc = 1 Then
                CargaUsuarios(3)
            ElseIf coddoc = 3 Then
                CargaUsuarios(6)
            Else
                CargaUsuarios(4)
            End If
            ' unusuario is reloaded for the current login before Leer_CRM runs. nodo170 then
            ' decides whether the user combo stays editable; without it, the combo is locked to
            ' the user's own login.
            unusuario.login = login_id
            unusuario.Leer()

            unusuario.perfil = unusuario.perfil
            unusuario.Leer_CRM()

            If coddoc = 3 Then

                If unusuario.nodo170 Then
                    CmbUsuariosCotiPVT.Enabled = True
                Else
                    CmbUsuariosCotiPVT.Enabled = False
                    CmbUsuariosCotiPVT.SelectedValue = login_id
                End If
            Else
                If unusuario.nodo170 Then
                    CmbUsuariosCotizaciones.Enabled = True
                Else
                    CmbUsuariosCotizaciones.Enabled = False
                    CmbUsuariosCotizaciones.SelectedValue = login_id
                End If
            End If

            ' This step is reached only when nothing above threw.
            llenaComboDestinosNP()
        Catch ex As Exception
            ' Any exception skips the remaining steps, including the user combo and
            ' llenaComboDestinosNP, and is passed to Log with the message and the stack trace.
            MdlVariables.Log(dirdellog, "ERROR – ‘" & "al cargar combo" & ex.Message, Me.Name & " " & ex.StackTrace.ToString, True, MessageBoxIcon.Exclamation)
        End Try
    End Sub


    ''' <summary>
    ''' Loads the CotiPVT filters through the shared loader with code 3.
    ''' </summary>
    Private Sub cargacomboCotiPVT()
        cargacomboCotPedidos(3)
    End Sub


    Private Sub CargaCodUniNegDic()
        Try
            Dim sql As String
            sql += " SELECT 0 as [idUniNeg]  ,'TODOS' AS [descripcion] "
            sql += " UNION"
            sql += " SELECT [idUniNeg]  ,[descripcion] FROM [conUnidadNegocio] "


            Using valconx As New SqlConnection(MdlVariables.StrCon)
                valconx.Open()
                Dim adpVal As New SqlDataAdapter(sql, valconx)
                Dim dt As New DataTable("Sucursales")
                Dim ds As New DataSet
                adpVal.Fill(ds)
                ' The dictionary is cleared only after Fill succeeds. A failed query therefore
                ' jumps to the Catch and leaves the previous contents in place.
                dicunineg.Clear()

                For Each row As DataRow In ds.Tables(0).Rows
                    If dicunineg.ContainsKey(CInt(row("idUniNeg"))) = True Then
                    Else
                        dicunineg.Add(CInt(row("idUniNeg")), row("descripcion").ToString)
                    End If

                Next
            End Using

        Catch ex As Exception
            MdlVariables.Log(dirdellog, "ERROR – ‘" & "al cargar combo" & ex.Message, Me.Name & " " & ex.StackTrace.ToString, True, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Ribbon report buttons call Informe with a report number and a variant. Reports 17 to 20 and
    ''' 22 come as variants 1 and 2, report 21 as 1 to 4, and the rest pass 0.
    ''' </summary>
    Private Sub ButtonItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem11.Click
        Informe(17, 1)
    End Sub

    Private Sub ButtonItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem8.Click
        Informe(17, 2)
    End Sub

    Private Sub ButtonItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem10.Click
        Informe(18, 1)
    End Sub

    Private Sub ButtonItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem6.Click
        Informe(18, 2)
    End Sub

    Private Sub ButtonItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem7.Click
        Informe(20, 1)
    End Sub

    Private Sub ButtonItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem13.Click
        Informe(20, 2)
    End Sub

    ''' <summary>
    ''' Reuses an open FrmPedidosporArticulo whose tipo is 2. Forms of that class with another tipo
    ''' are ignored, and a new one with tipo 2 is opened instead.
    ''' </summary>
    Private Sub ButtonItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem30.Click
        Dim Frm As New Form
        For Each Frm In My.Application.OpenForms

            If Frm.Name = FrmPedidosporArticulo.Name Then
                If CType(Frm, FrmPedidosporArticulo).tipo = 2 Then
                    Frm.Activate()
                    Exit Sub
                End If
            End If
        Next
        Dim NewFrmPedidosporArticulo As New FrmPedidosporArticulo
        NewFrmPedidosporArticulo.tipo = 2
        NewFrmPedidosporArticulo.Show()
    End Sub

    Private Sub ButtonItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem12.Click
        Informe(19, 1)
    End Sub

    Private Sub ButtonItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem9.Click
        Informe(19, 2)
    End Sub

    Private Sub CheckContab_CheckedChanged(sender As Object, e As EventArgs) Handles CheckContab.CheckedChanged

    End Sub

    Private Sub CheckNoContab_CheckedChanged(sender As Object, e As EventArgs) Handles CheckNoContab.CheckedChanged

    End Sub

    Private Sub CheckTodos_CheckedChanged(sender As Object, e As EventArgs) Handles CheckTodos.CheckedChanged

    End Sub

    ''' <summary>
    ''' Report 13 takes variant 0, like the single-variant reports below.
    ''' </summary>
    Private Sub ButtonItem42_Click(sender As Object, e As EventArgs) Handles ButtonItem42.Click
        Informe(13, 0)
    End Sub

    Private Sub ButtonItem52_Click(sender As Object, e As EventArgs) Handles ButtonItem52.Click
        Informe(21, 1)

    End Sub

    Private Sub ButtonItem53_Click(sender As Object, e As EventArgs) Handles ButtonItem53.Click
        Informe(21, 2)
    End Sub

    ''' <summary>
    ''' This uses the default form instance, so repeated clicks show and focus the same window
    ''' instead of opening new ones.
    ''' </summary>
    Private Sub ButtonItem74_Click(sender As Object, e As EventArgs) Handles ButtonItem74.Click
        FrmVentasporArticulo.Show()
        FrmVentasporArticulo.Activate()
    End Sub

    Private Sub ButtonItem55_Click(sender As Object, e As EventArgs) Handles ButtonItem55.Click
        Informe(21, 3)
    End Sub

    Private Sub ButtonItem59_Click(sender As Object, e As EventArgs) Handles ButtonItem59.Click
        Informe(21, 4)
    End Sub
    ''' <summary>
    ''' Builds one batch of six SELECT statements, bound by index: vendors, payment forms,
    ''' point-of-sale documents, branches, cashiers and business units. The batch is assembled
    ''' before the Try, so only the fill and the bindings fall under its logging.
    ''' </summary>
    Private Sub CargaComboListadoVales()

        Dim sql As String
        Dim ds As New DataSet
        Dim iniciandosesion As New CIniClass
        iniciandosesion.Archivo = dirini

        Dim sqladmin As String
        sqladmin = String.Format("SELECT ISNULL(admin, 0) FROM [{0}].dbo.Usuarios WHERE login = '{1}'", con_prixusnube, TextoSql(login_id))
        Dim admin As Integer = myBD.obtenerValor(sqladmin)

        sql = "  SELECT 0 as codven , '(TODOS)' AS nomven"
        sql += " UNION"
        sql += " SELECT codven,nomven FROM venVendedores ORDER BY nomven"
        sql += " SELECT 0 as codpag , '(TODOS)' AS nompag"
        sql += " UNION"
        sql += " SELECT codpag,nompag FROM cobFormasPago ORDER BY nompag"

        sql += " SELECT 0 as coddoc, 'TODOS' as nomdoc ,0 as codsii"
        sql += " UNION "
        sql += " SELECT        venDocumentos.coddoc, venDocumentos.nomdoc,venDocumentos.codsii"
        sql += " FROM            venDocumentos INNER JOIN"
        sql += "                      venDocumentosSii ON venDocumentos.codsii = venDocumentosSii.codsii"
        sql += " WHERE(venDocumentosSii.marcapvt = 1)"
        sql += " ORDER BY coddoc"
        ' The branch rules match cargacomboCotPedidos. Here, however, the unit list below depends
        ' only on admin and ValidarVendedor(False), so a non-admin who falls back to "(TODAS)" can
        ' still have a narrowed unit list.
        If admin = 1 Then
            sql += " SELECT 0 as codsuc , '(TODAS)' AS nomsuc"
            sql += " UNION"
            sql += " SELECT codsuc,nomsuc FROM PriSucursales ORDER BY nomsuc"
        Else
            Dim sucaux As Integer = ValidarVendedor(True)
            If sucaux = 0 Then
                sucaux = iniciandosesion.LeeIni("PUNTO VENTA", "LOCAL_DEFAULT", 0)
                If sucaux = 0 Then
                    sql += " SELECT 0 as codsuc , '(TODAS)' AS nomsuc"
                    sql += " UNION"
                    sql += " SELECT codsuc,nomsuc FROM PriSucursales ORDER BY nomsuc"
                Else
                    sql += String.Format(" SELECT codsuc,nomsuc FROM PriSucursales WHERE codsuc = {0} ORDER BY nomsuc", sucaux)
                End If
            Else
                sql += String.Format(" SELECT codsuc,nomsuc FROM PriSucursales WHERE codsuc = {0} ORDER BY nomsuc", sucaux)
            End If

        End If
        sql += "  SELECT 0 as codven , '(TODOS)' AS nomven"
        sql += " UNION"
        sql += " SELECT codven,nomven FROM venVendedores WHERE cajero=1 ORDER BY nomven"

        If admin = 1 Then
            sql += " SELECT 0 as [idUniNeg]  ,'TODOS' AS [descripcion] "
            sql += " UNION"
            sql += " SELECT [idUniNeg]  ,[descripcion] FROM [conUnidadNegocio] "
        Else
            Dim uninegCot As Integer = ValidarVendedor(False)
            If uninegCot <> 0 Then
                sql += String.Format(" SELECT [idUniNeg]  ,[descripcion] FROM [conUnidadNegocio] WHERE idUniNeg = {0}", uninegCot)
            Else
                sql += " SELECT 0 as [idUniNeg]  ,'TODOS' AS [descripcion] "
                sql += " UNION"
                sql += " SELECT [idUniNeg]  ,[descripcion] FROM [conUnidadNegocio] "
            End If
        End If

        Try
            Using valconx As New SqlConnection(MdlVariables.StrCon)
                valconx.Open()
                Dim adpVal As New SqlDataAdapter(sql, valconx)
                adpVal.Fill(ds)
                With CmbValeVendedor
                    .DataSource = ds.Tables(0)
                    .DisplayMember = "nomven"
                    .ValueMember = "codven"
                End With
                With CmbValeFormaPago
                    .DataSource = ds.Tables(1)
                    .DisplayMember = "nompag"
                    .ValueMember = "codpag"
                End With
                With CmbTipoDocBoletas
                    .DataSource = ds.Tables(2)
                    .DisplayMember = "nomdoc"
                    .ValueMember = "coddoc"

                End With
                With CmbSucursalBoleta
                    .DataSource = ds.Tables(3)
                    .DisplayMember = "nomsuc"
                    .ValueMember = "codsuc"
                    ' For a restricted user, index 0 is the single allowed branch; otherwise it is
                    ' the "(TODAS)" row.
                    CmbSucursalBoleta.SelectedIndex = 0

                End With
                With cmbCajero
                    .DataSource = ds.Tables(4)
                    .DisplayMember = "nomven"
                    .ValueMember = "codven"
                End With

                With CmbUniNegVales
                    .DataSource = ds.Tables(5)
                    .DisplayMember = "descripcion"
                    .ValueMember = "idUniNeg"

                End With
            End Using

        Catch ex As Exception
            MdlVariables.Log(dirdellog, "ERROR – ‘" & "al cargar combo" & ex.Message, Me.Name & " " & ex.StackTrace.ToString, True, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub CmbValeEstado_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbValeEstado.SelectedIndexChanged
        If IsNothing(DgvListaBoletas.Tag) Then Exit Sub

    End Sub

    Private Sub CmbValeVendedor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbValeVendedor.SelectedIndexChanged
        If CmbValeVendedor.ValueMember <> "" Then
            If IsNothing(DgvListaBoletas.Tag) Then Exit Sub
        End If
    End Sub

    Private Sub CmbValeFormaPago_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbValeFormaPago.SelectedIndexChanged
        If CmbValeFormaPago.ValueMember <> "" Then
            If IsNothing(DgvListaBoletas.Tag) Then Exit Sub
        End If
    End Sub
    Private Sub CheckFechaVal_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFechaVal.CheckedChanged
        If IsNothing(DgvListaBoletas.Tag) Then Exit Sub
    End Sub
    Private Sub ChecMesAntVal_CheckedChanged(sender As Object, e As EventArgs) Handles ChecMesAntVal.CheckedChanged
        If IsNothing(DgvListaBoletas.Tag) Then Exit Sub
        If sender.checked Then
        End If

    End Sub
    Private Sub CheckHoyVal_CheckedChanged(sender As Object, e As EventArgs) Handles CheckHoyVal.CheckedChanged
        If IsNothing(DgvListaBoletas.Tag) Then Exit Sub
        If sender.checked Then
        End If
    End Sub
    Private Sub CheckTodasVal_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAyerVal.CheckedChanged
        If IsNothing(DgvListaBoletas.Tag) Then Exit Sub
        If sender.checked Then
        End If
    End Sub

    ''' <summary>
    ''' On a click, the grid's Tag is cleared. If the tab is hidden, the user is reread and
    ''' sucdefault is taken from the INI file. If the tab is visible and already marked with Tag 0,
    ''' the click only switches to it. Otherwise the filters are reset, the combos are loaded, the
    ''' list is filtered and the tab is shown.
    ''' </summary>
    Private Sub ButtonItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnItemPosListadoDoc.Click
        Dim iniciandosesion As CIniClass
        ' While the grid's Tag is Nothing, the vale filter handlers above return at once. This
        ' holds while the combos and checks below are being reset.
        DgvListaBoletas.Tag = Nothing
        If Not SuperTabItemBoletas.Visible Then
            unusuario.login = MdlVariables.login_id
            unusuario.Leer()

            iniciandosesion = New CIniClass
            iniciandosesion.Archivo = MdlVariables.dirini
            sucdefault = iniciandosesion.LeeIni("PUNTO VENTA", "LOCAL_DEFAULT", 0)
        End If
        ' Tag 0, set further down, marks the tab as already prepared.
        If SuperTabItemBoletas.Visible And SuperTabItemBoletas.Tag.ToString = "0" Then
            SuperTabControl1.SelectedTab = SuperTabItemBoletas
        Else

            ' Only admins may change the branch. The flag comes from unusuario, which is read
            ' above when the tab was hidden and otherwise left over from an earlier read.
            CmbSucursalBoleta.Enabled = If(unusuario.admin = 1, True, False)

            CmbValeEstado.SelectedIndex = 0
            CargaComboListadoVales()
            CargaUsuarios(2)

            CheckHoyVal.Checked = True
            ' The range covers the current month. DateSerial with day 0 rolls back to the last day
            ' of the previous month, so month + 1, day 0 gives this month's last day. In December,
            ' month 13 rolls into January, and day 0 then gives 31 December.
            dtpFecIniVal.Value = DateSerial(DateTime.Now.Year, DateTime.Now.Month + 0, 1)
            dtpFecFinVal.Value = DateSerial(DateTime.Now.Year, DateTime.Now.Month + 1, 0)
            Limpiar_filtro_Grillas(5)

            SuperTabItemBoletas.Text = "Documentos Punto Venta"
            SuperTabItemBoletas.Tag = 0
            CheckUltMesVal.Tag = 1
            ' The list is filtered before the tab becomes visible and selected.
            Filtrar_Boletas()
            SuperTabItemBoletas.Visible = True

            SuperTabControl1.SelectedTab = SuperTabItemBoletas

        End If
    End Sub

    Private Sub ButtonItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem21.Click
        Informe(22, 1)
    End Sub

    Private Sub ButtonItem27_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem27.Click
        Informe(22, 2)
    End Sub

    Private Sub ButtonItem3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem3.Click
        Informe(23, 0)
    End Sub

    Private Sub ButtonItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem29.Click
        Informe(24, 0)
    End Sub

    Private Sub ButtonItem60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem60.Click
        Informe(25, 0)
    End Sub

    Private Sub ButtonItem61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem61.Click
        Informe(26, 0)
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        ' Combining the product name with rutempresa gives each company its own pipe name. Clients
        ' must connect using exactly this name.
        Dim name As String = Me.ProductName & " - " & rutempresa

        ' Listing \\.\pipe\ shows the pipes already open on this machine. If one already carries
        ' this product and company name, another instance is serving it, so this worker returns
        ' without listening. Mono has no \\.\pipe\: it keeps each pipe as the socket
        ' CoreFxPipe_<name> in the temp folder, whose file a killed program leaves behind, so only
        ' the sockets bound now (the path fields of /proc/net/unix, after its seven others) are open pipes.
        Dim enlazados = If(Type.GetType("Mono.Runtime") Is Nothing, Nothing, System.IO.File.ReadAllLines("/proc/net/unix").Select(Function(l) System.Text.RegularExpressions.Regex.Match(l, "^(\S+ +){7}(.*)$").Groups(2).Value).ToList())
        Dim files = If(enlazados Is Nothing, System.IO.Directory.GetFiles("\\.\pipe\"),
                       System.IO.Directory.GetFiles(System.IO.Path.GetTempPath(), "CoreFxPipe_*").Where(Function(f) enlazados.Contains(f)).ToArray())
        ' The match uses Contains, so any listed pipe whose name includes this name counts as
        ' already served.
        For i As Integer = 0 To files.Length - 1
            If files(i).Contains(name) Then
                Exit Sub
            End If
        Next

        Try
            ' Serves one client at a time. Each pass creates a new server stream, reads one line,
            ' writes one line, then disconnects.
            While True

                Using pipe As NamedPipeServerStream = New NamedPipeServerStream(name, PipeDirection.InOut)
                pipe.WaitForConnection()
                Dim r As New StreamReader(pipe)
                Dim w As New StreamWriter(pipe)
                w.AutoFlush = True
                Dim texto As String = r.ReadLine
                ' A client that connects and closes without sending a line is skipped, and a new
                ' pipe is created for the next client.
                If texto Is Nothing Then Continue While
                ' msg, pipeok and resppipe are shared with the ReportProgress handlers on the UI
                ' thread, so they are reset before each message.
                msg = texto
                pipeok = False
                resppipe = ""
                Dim timer As Decimal = 0
                ' The checks run in this order. Any message containing OPEN reports 3, even if it
                ' also contains DTE. Exactly TEST is answered at once. Any text without DTE sets
                ' pipeok before reporting 1, so the worker does not wait for it. Only messages
                ' containing DTE report 2 and then wait.
                If msg.Contains("OPEN") Then

                    BackgroundWorker1.ReportProgress(3)


                ElseIf (msg = "TEST") Then
                    pipeok = True
                ElseIf (Not msg.Contains("DTE")) Then
                    pipeok = True
                    BackgroundWorker1.ReportProgress(1)

                ElseIf (msg.Contains("DTE")) Then
                    BackgroundWorker1.ReportProgress(2)
                End If

                ' Polls every 500 ms, and timer counts seconds as a Decimal, so the 0.5 steps add
                ' up exactly. After 20 sleeps it reaches 10 and gives up with the timeout text.
                While Not pipeok
                    Thread.Sleep(500)
                    timer += 0.5
                    If timer >= 10 Then
                        resppipe = "ERROR TIEMPO DE ESPERA SUPERADO"
                        pipeok = True
                    End If

                End While
                ' Any resppipe containing ERROR, including the timeout text, is sent back as is.
                ' Otherwise the reply is "OK" followed by the machine name and the current time.
                If resppipe.Contains("ERROR") Then
                    w.WriteLine(resppipe)
                Else
                    w.WriteLine("OK" & My.Computer.Name & ": " & Now.ToString)
                End If

                ' The pipe is closed before the loop creates the next server stream with the same
                ' name. That constructor allows only one instance of the name at a time.
                pipe.Disconnect()
                pipe.Close()
                End Using
            End While
        Catch ex As Exception
            ' Any exception, such as a client that drops mid-reply or a pipe that cannot be
            ' created, ends the whole loop. The listener stays down for the rest of this worker's
            ' run, and Log is called with its flag set to False.
            Log(dirdellog, "ERROR – ‘" & "INTEGRACIÓN" & ex.Message, Me.Name & " " & ex.StackTrace.ToString, Not True, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
