' Runs the client form's keyboard flow, client lookup, branch and dispatch sub-forms, location
' combos, close handling and list exports. Enter presses are mostly turned into focus moves or Tab
' keystrokes, so data entry walks field by field through the tabs. Several handlers branch on the
' country: when it contains "Panama", the client code and the corregimiento combo take the place
' of the legal number and the city. Each export first fills the shared dgvdetalle grid from a
' stored procedure, then passes that grid to an export form or writes it cell by cell into Excel,
' so the grid must be filled before any export reads it.
Imports ClosedXML.Excel
Imports System.Drawing

Partial Public Class FrmClientes
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' Normaliza una cadena para usarla como key de comuna:
    ''' - quita acentos
    ''' - quita espacios extra
    ''' - pasa a mayúsculas
    ''' </summary>

    Private Function NormalizarNombreComuna(texto As String) As String
        ' Empty or Nothing input returns an empty string, so callers never get Nothing back.
        If String.IsNullOrEmpty(texto) Then Return ""

        ' Primero quitamos espacios extra
        Dim s As String = texto.Trim().ToUpperInvariant()

        ' Descomponemos acentos
        Dim normalizado As String = s.Normalize(System.Text.NormalizationForm.FormD)
        ' FormD splits each accented letter into a base letter plus combining marks, and the loop
        ' keeps only the non-marks. For example, " Peñalolén " is trimmed and upper-cased to
        ' "PEÑALOLÉN" and comes out as "PENALOLEN". Only leading and trailing spaces are removed;
        ' repeated inner spaces stay as they are.
        Dim sb As New System.Text.StringBuilder(normalizado.Length)

        For Each ch As Char In normalizado
            If Globalization.CharUnicodeInfo.GetUnicodeCategory(ch) <> Globalization.UnicodeCategory.NonSpacingMark Then
                sb.Append(ch)
            End If
        Next

        Return sb.ToString()
    End Function

    Private Sub txtDigcte_KeyDown(sender As Object, e As KeyEventArgs)

        Select Case e.KeyValue
            Case 13
        End Select

    End Sub

    ''' <summary>
    ''' Enter in the check-digit box moves focus to the client code box. Marking the key handled
    ''' keeps the carriage return out of the text box.
    ''' </summary>
    Private Sub txtDigcte_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDigcte.KeyPress
        If e.KeyChar = Chr(13) Then
            txtCodcte.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub txtCodcte_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodcte.KeyPress
        If e.KeyChar = Chr(13) Then
            DTPFecing.Focus()
            e.Handled = True
        End If
        ' Outside Panama, any key for which Cls_Utiles.ValoresRut returns True is suppressed; for
        ' Panama every character is accepted. Enter is tested first, so it still moves focus to
        ' DTPFecing either way.
        If Not pais.Contains("Panama") Then
            If Cls_Utiles.ValoresRut(e.KeyChar) Then e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Opens the client lookup dialog, copies the chosen code and legal number into the form, and
    ''' calls Consulta only when the RUT box is non-empty and differs from unCliente.rutcte.
    ''' </summary>
    Private Sub btnAyuda_Click(sender As Object, e As EventArgs) Handles txtDigcte.ButtonCustomClick
        Dim oAyuda As New PrixusAyudantes.AyuClientes(StrCon, "", PrixusAyudantes.AyuClientes.enumTipoBusqueda.Todos, "0", Nothing)

        Dim culturaActual As Globalization.CultureInfo = Globalization.CultureInfo.CurrentCulture
        Dim nombrePais As String = culturaActual.EnglishName
        codigocte = oAyuda.ShowDialog()
        oConexión.BDD_("Contabilidad")
        codigocte = oAyuda.Codigo
        rutCliente = oAyuda.NumeroLegal
        unCliente = New Clientes(StrCon)
        ' The country here comes from the current culture's English name, not from the pais field
        ' that the other handlers test.
        If nombrePais.Contains("Panama") Then
            If codigocte <> "" Then txtCodcte.Text = codigocte
            If rutCliente <> "" Then txtRutcte.Text = codigocte
        Else
            If codigocte <> "" Then txtCodcte.Text = codigocte
            If rutCliente <> "" Then txtRutcte.Text = rutCliente
        End If

        ' unCliente was rebuilt just above, so this compares against the new object's rutcte, not
        ' against the client that was shown before.
        If txtRutcte.Text <> "" And unCliente.rutcte <> txtRutcte.Text Then
            Consulta()
        End If


    End Sub
    ''' <summary>
    ''' A key for which Cls_Utiles.SoloNumeros returns True is suppressed. Enter is then sent on as
    ''' a Tab keystroke, so focus moves to the next control in tab order.
    ''' </summary>
    Private Sub TxtMaxcred_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMaxcred.KeyPress
        If Cls_Utiles.SoloNumeros(e.KeyChar) Then
            e.Handled = True
        End If

        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same numeric filter and Enter-as-Tab behaviour as TxtMaxcred.
    ''' </summary>
    Private Sub TxtUticred_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtUticred.KeyPress
        If Cls_Utiles.SoloNumeros(e.KeyChar) Then
            e.Handled = True
        End If

        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same numeric filter and Enter-as-Tab behaviour as TxtMaxcred.
    ''' </summary>
    Private Sub TxtDiscred_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDiscred.KeyPress
        If Cls_Utiles.SoloNumeros(e.KeyChar) Then
            e.Handled = True
        End If

        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter is sent on as Tab but is not marked handled, so the combo still receives the carriage
    ''' return.
    ''' </summary>
    Private Sub CmbStatus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbStatus.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub DTPFecsta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DTPFecsta.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter in this field leaves the current tab, selects tab index 2 and focuses CmbCodven.
    ''' </summary>
    Private Sub TxtMotivo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMotivo.KeyPress

        If e.KeyChar = Chr(13) Then
            TabControl2.SelectedTabIndex = 2
            CmbCodven.Focus()
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Enter on the entry date moves focus to the name box, which is next in the entry sequence
    ''' after the client code.
    ''' </summary>
    Private Sub DTPFecing_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DTPFecing.KeyPress

        If e.KeyChar = Chr(13) Then
            txtNomcte.Focus()
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' One handler serves every control in the Handles list. Adding a control to that list gives it
    ''' the same Enter-as-Tab behaviour.
    ''' </summary>
    Private Sub Evento_KeyPress_Tab_Enter(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEmacte.KeyPress, txtDircte.KeyPress, txtNomcte.KeyPress, nudPlapag.KeyPress, TxtGircte.KeyPress, TxtCiudad.KeyPress, TxtRegion.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' This reads TabControl2 and focuses the first field of each of its three tabs. It has no
    ''' Handles clause, so it runs only if it is attached to an event.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs)
        Select Case TabControl2.SelectedTabIndex
            Case 0
                txtNomcte.Focus()
            Case 1
                TxtMaxcred.Focus()
            Case 2
                CmbCodven.Focus()
        End Select
    End Sub


    Private Sub ButtonItem2_Click(sender As Object, e As EventArgs)

        Limpiar()

    End Sub

    Private Sub ButtonItem5_Click(sender As Object, e As EventArgs)

        ' Any other answer leaves the record untouched.
        Dim resp As String = MsgBox("Está Seguro ?", MsgBoxStyle.Question + vbYesNo + vbCritical, "Elimina Cliente")
        If resp = MsgBoxResult.Yes Then

            ' The form is cleared and the confirmation shown only when Borrar returns True; on
            ' False nothing is reported here.
            If unCliente.Borrar Then
                Limpiar()
                MsgBox("Registro borrado", MsgBoxStyle.Information)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Saves with True, whereas the quick-edit save in FormClosing passes False.
    ''' </summary>
    Private Sub ButtonItem4_Click(sender As Object, e As EventArgs)

        Grabar(True)

    End Sub


    Private Sub ButtonItem13_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub


    Private Sub CmbGrupo1_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub CmbGrupo2_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Enter in CmbMedpag switches to tab index 1 and focuses TxtMaxcred. The key is not marked
    ''' handled.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CmbMedpag.KeyPress

        If e.KeyChar = ChrW(13) Then
            TabControl2.SelectedTabIndex = 1
            TxtMaxcred.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Copies address, phones, fax, city, identifier and comuna into the _G fields, then opens
    ''' FrmSucursalesCliente modally. For Panama, the city comes from CmbCorregimiento and the
    ''' identifier from txtCodcte. An unselected comuna gives Nothing, which CInt turns into 0.
    ''' </summary>
    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click

        ' In VB, comparing a string with Nothing treats Nothing as "", so an empty name skips the
        ' whole block.
        If txtNomcte.Text <> Nothing Then
            If pais.Contains("Panama") Then
                txtdircte_G = txtDircte.Text
                txtfoncte_G = txtFoncte1.Text
                txtfaxcte_G = txtFaxcte1.Text
                txtCiudad_G = CmbCorregimiento.Text
                txtrutCliente_G = txtCodcte.Text
                cmbcomcte_G = CInt(CmbComcte.SelectedValue)
            Else
                txtdircte_G = txtDircte.Text
                txtfoncte_G = txtFoncte1.Text
                txtfaxcte_G = txtFaxcte1.Text
                txtCiudad_G = TxtCiudad.Text
                txtrutCliente_G = txtRutcte.Text
                cmbcomcte_G = CInt(CmbComcte.SelectedValue)
            End If
            Dim frm As New FrmSucursalesCliente
            frm.StartPosition = Windows.Forms.FormStartPosition.CenterParent
            frm.Text = "SUCURSALES CLIENTE:" & txtRutcte.Text & "-" & txtDigcte.Text & " ( " & txtNomcte.Text & " )"
            frm.ShowDialog()
            frm.Dispose()
            frm.Text = "SUCURSALES"

        End If


    End Sub

    ''' <summary>
    ''' In the non-Panama branch only txtrutCliente_G is set here; the other _G fields keep whatever
    ''' an earlier call left in them.
    ''' </summary>
    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click

        If txtNomcte.Text <> Nothing Then
            If pais.Contains("Panama") Then
                txtdircte_G = txtDircte.Text
                txtfoncte_G = txtFoncte1.Text
                txtfaxcte_G = txtFaxcte1.Text
                txtCiudad_G = CmbCorregimiento.Text
                txtrutCliente_G = txtCodcte.Text
                cmbcomcte_G = CInt(CmbComcte.SelectedValue)
                txtRegion_G = TxtRegion.Text
            Else 'Pais Chile

                txtrutCliente_G = txtRutcte.Text

            End If

            ' FrmDirDespacho is used through its default instance, so the same form object is
            ' reused each time it opens. It is not disposed here, and its caption is reset after
            ' the dialog closes.
            FrmDirDespacho.Owner = Me
            FrmDirDespacho.StartPosition = Windows.Forms.FormStartPosition.CenterParent
            FrmDirDespacho.Text = "DESPACHOS CLIENTE:" & txtRutcte.Text & "-" & txtDigcte.Text & " ( " & txtNomcte.Text & " )"
            FrmDirDespacho.ShowDialog()
            FrmDirDespacho.Text = "DESPACHOS CLIENTE"
        End If

    End Sub

    Private Sub ContextMenuBar1_Enter(sender As Object, e As EventArgs)

    End Sub

    Private Sub ContextMenuBar1_BarDock(sender As Object, e As EventArgs)

    End Sub

    Private Sub ContextMenuBar1_PopupShowing(sender As Object, e As EventArgs)

    End Sub

    Private Sub CheckBoxX1_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub cmbRegCom_PopupOpen(sender As Object, e As EventArgs)

    End Sub

    Private Sub cmbRegCom_SelectedValueChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Enter moves through the contact fields in a fixed chain: txtFoncte1, txtFoncte2, txtFaxcte1,
    ''' txtEmacte.
    ''' </summary>
    Private Sub txtFoncte1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFoncte1.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtFoncte2.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub cmbRegCom_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            TxtCiudad.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub cmbRegCom_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs)
        If e.KeyCode = Keys.Enter Then
            TxtCiudad.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Enter is caught in PreviewKeyDown to move focus to TxtCiudad. The key itself is not
    ''' suppressed.
    ''' </summary>
    Private Sub CmbComcte_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles CmbComcte.PreviewKeyDown
        If e.KeyCode = Keys.Enter Then
            TxtCiudad.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to CmbMedpag, whose own Enter handler then opens the credit tab.
    ''' </summary>
    Private Sub CmbCodlis_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CmbCodlis.KeyPress
        If e.KeyChar = ChrW(13) Then
            CmbMedpag.Focus()
        End If
    End Sub

    Private Sub ButtonItem11_Click(sender As Object, e As EventArgs)
        FrmExportar_Cli.ShowDialog()
    End Sub

    Private Sub ButtonItem2_Click_2(sender As Object, e As EventArgs)
        FrmImportar_Cli.ShowDialog()
    End Sub

    ''' <summary>
    ''' Returns early while cargandoCombos is set, or when no ValueMember is bound, because then
    ''' SelectedValue would not be an id. idcomuna is assigned before Region_PorComuna is read.
    ''' </summary>
    Private Sub CmbComcte_SelectedValueChanged(sender As Object, e As EventArgs) Handles CmbComcte.SelectedValueChanged
        If cargandoCombos Then Return
        If CmbComcte.ValueMember = "" Then Return
        unCliente.idcomuna = CStr(CmbComcte.SelectedValue)

        If pais.Contains("Panama") Then
            TxtRegion.Text = unCliente.Region_PorComuna
            ' For Panama, the corregimiento list reloads only when a region was found.
            If TxtRegion.Text <> "" Then CargarCorregimiento()
        Else
            TxtRegion.Text = unCliente.Region_PorComuna
        End If
    End Sub

    ''' <summary>
    ''' Queries the admin master database for corregimientos whose Region and Comuna equal the
    ''' displayed texts of TxtRegion and CmbComcte, not their ids, and orders them by name.
    ''' </summary>
    Private Sub CargarCorregimiento()
        Dim sql As String

        Dim cnx As New SqlClient.SqlConnection(stringConnectionAdminMaster)
        cnx.Open()
        sql = "SELECT codCiudad, UPPER(ciudad) as Descripcion FROM PriUbicacionesPanama WHERE Region = @Region AND Comuna = @Comuna ORDER BY ciudad"
        Dim da As New SqlClient.SqlDataAdapter(sql, cnx)
        da.SelectCommand.Parameters.AddWithValue("@Region", TxtRegion.Text)
        da.SelectCommand.Parameters.AddWithValue("@Comuna", CmbComcte.Text)
        Dim ds As New DataSet
        da.Fill(ds)
        ' With no matching rows, the combo is unbound instead of keeping the previous comuna's
        ' list.
        If ds.Tables(0).Rows.Count > 0 Then
            CmbCorregimiento.DataSource = ds.Tables(0)
            Try
                With CmbCorregimiento
                    .DisplayMember = "Descripcion"
                    .ValueMember = "codCiudad"
                End With
                ' DropDownList with Append autocomplete lets typing jump to listed items but never
                ' enter new text.
                CmbCorregimiento.AutoCompleteMode = AutoCompleteMode.Append
                CmbCorregimiento.DropDownStyle = ComboBoxStyle.DropDownList
                CmbCorregimiento.AutoCompleteSource = AutoCompleteSource.ListItems
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            CmbCorregimiento.DataSource = Nothing
        End If

        cnx.Close()
    End Sub

    ''' <summary>
    ''' In quick-edit mode the instance is not disposed when it closes. Both mode flags are reset so
    ''' the next opening starts in normal mode.
    ''' </summary>
    Private Sub FrmClientes_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        If Not edicion_rapida Then Dispose()

        edicion_rapida = False
        nuevo_registro = False

    End Sub

    ''' <summary>
    ''' In quick-edit mode, a non-empty RUT is saved with Grabar(False) before closing. The final If
    ''' then decides codigocte: a new record returns the RUT text, anything else clears it, and this
    ''' overrides the earlier Else.
    ''' </summary>
    Private Sub FrmClientes_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If edicion_rapida Then
            If txtRutcte.Text <> "" Then
                Grabar(False)
            End If
        Else
            codigocte = ""
        End If
        If nuevo_registro Then
            codigocte = txtRutcte.Text
        Else
            codigocte = ""
        End If
    End Sub

    ''' <summary>
    ''' Fills the grid with argument 0, against 1 for the blocked-client export, then hands it to
    ''' FrmExportar under the file name Archivo_Clientes.
    ''' </summary>
    Private Sub ButtonItem10_Click(sender As Object, e As EventArgs) Handles ButtonItem10.Click
        Genera_Grid_Extendido(0)
        FrmExportar.archivo = "Archivo_Clientes"
        FrmExportar.Text = "Generando Archivo Clientes ..."
        FrmExportar.dgv = dgvdetalle
        FrmExportar.ShowDialog()
    End Sub

    Private Sub ButtonItem11_Click_1(sender As Object, e As EventArgs) Handles ButtonItem11.Click
        Genera_Grid_Despachos()
        FrmExportar.archivo = "Archivo_Despachos"
        FrmExportar.Text = "Generando Archivo Despachos..."
        FrmExportar.dgv = dgvdetalle
        FrmExportar.ShowDialog()
    End Sub

    Private Sub ButtonItem12_Click(sender As Object, e As EventArgs) Handles ButtonItem12.Click
        Genera_Grid_Contactos()
        FrmExportar.archivo = "Archivo_Contactos"
        FrmExportar.Text = "Generando Archivo Contactos..."
        FrmExportar.dgv = dgvdetalle
        FrmExportar.ShowDialog()
    End Sub


    ''' <summary>
    ''' Runs the extended procedure with literal arguments 0, 99999999, 0 and the flag appended to
    ''' the command text. It binds the first result table and turns column names into headers, so
    ''' "fecha_ing" becomes "FECHA ING". On error the message is shown and the grid keeps its
    ''' previous contents.
    ''' </summary>
    Private Sub Genera_Grid_Extendido(bloqueado As Integer)
        Dim sql_string As String

        Dim Codcte As String = ""
        Dim Nomcte As String = ""
        Dim Descli As String = ""
        Dim Codven As Integer = 0
        Dim Nomven As String = ""

        Dim cnx As New SqlClient.SqlConnection(StrCon)

        Try

            cnx.Open()

            sql_string = "sp_ConCuentaCorriente_Extendido 0, 99999999, 0, " & bloqueado

            Dim da As New SqlClient.SqlDataAdapter(sql_string, cnx)
            Dim ds As New DataSet
            da.Fill(ds)
            dgvdetalle.DataSource = ds.Tables(0)
            dgvdetalle.Focus()

            Dim query As String = ""

            With dgvdetalle
                For i = 0 To (.ColumnCount - 1)
                    .Columns(i).HeaderText = .Columns(i).Name.ToString.ToUpper
                    .Columns(i).HeaderText = .Columns(i).HeaderText.Replace("_", " ")
                Next
            End With

            cnx.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Same fill-and-header pattern as Genera_Grid_Extendido, using the contacts procedure with
    ''' fixed arguments, after calling oConexión.BDD_("Contabilidad").
    ''' </summary>
    Private Sub Genera_Grid_Contactos()
        Dim sql_string As String

        Dim Codcte As String = ""
        Dim Nomcte As String = ""
        Dim Descli As String = ""
        Dim Codven As Integer = 0
        Dim Nomven As String = ""

        oConexión.BDD_("Contabilidad")
        Dim cnx As New SqlClient.SqlConnection(StrCon)

        Try

            cnx.Open()

            sql_string = "sp_ConCuentaCorriente_Contactos 0, 99999999, 1"

            Dim da As New SqlClient.SqlDataAdapter(sql_string, cnx)
            Dim ds As New DataSet
            da.Fill(ds)
            Dim command = New SqlClient.SqlCommand(sql_string, cnx)
            dgvdetalle.DataSource = ds.Tables(0)
            dgvdetalle.Focus()

            Dim query As String = ""

            With dgvdetalle
                For i = 0 To (.ColumnCount - 1)
                    .Columns(i).HeaderText = .Columns(i).Name.ToString.ToUpper
                    .Columns(i).HeaderText = .Columns(i).HeaderText.Replace("_", " ")
                Next
            End With

            cnx.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same fill-and-header pattern as Genera_Grid_Extendido, using the dispatch procedure with
    ''' fixed arguments, after calling oConexión.BDD_("Contabilidad").
    ''' </summary>
    Private Sub Genera_Grid_Despachos()
        Dim sql_string As String

        Dim Codcte As String = ""
        Dim Nomcte As String = ""
        Dim Descli As String = ""
        Dim Codven As Integer = 0
        Dim Nomven As String = ""

        oConexión.BDD_("Contabilidad")
        Dim cnx As New SqlClient.SqlConnection(StrCon)

        Try

            cnx.Open()

            sql_string = "sp_ConCuentaCorriente_Despachos 0, 99999999, 1"

            Dim da As New SqlClient.SqlDataAdapter(sql_string, cnx)
            Dim ds As New DataSet
            da.Fill(ds)
            dgvdetalle.DataSource = ds.Tables(0)
            dgvdetalle.Focus()

            Dim query As String = ""

            With dgvdetalle
                For i = 0 To (.ColumnCount - 1)
                    .Columns(i).HeaderText = .Columns(i).Name.ToString.ToUpper
                    .Columns(i).HeaderText = .Columns(i).HeaderText.Replace("_", " ")
                Next
            End With

            cnx.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Writes dgvdetalle into a new sheet of a new Excel instance through COM interop, advancing
    ''' FrmWait2's bar once per cell, and leaves Excel open and visible. It returns True on success
    ''' and also when there is nothing to export, and False after an error.
    ''' </summary>
    Public Function GridAExcel(titulo As String)

        Dim xlApp As New Microsoft.Office.Interop.Excel.Application
        Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
        Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim Columnas As Integer
        Dim Filas As Integer

        Dim contador_barra As Integer = 0

        Try

            xlWorkBook = xlApp.Workbooks.Add
            xlWorkSheet = xlWorkBook.Worksheets.Add

            xlWorkSheet.Name = titulo
            Columnas = dgvdetalle.Columns.Count
            Filas = dgvdetalle.Rows.Count
            ' The progress maximum is the number of cells; 5 columns by 40 rows gives 200 steps.
            ' The loop below counts every cell, hidden columns included, so it ends exactly at the
            ' maximum.
            contador_barra = Columnas * Filas


            FrmWait2.Barra2.Maximum = contador_barra

            ' One row or fewer counts as nothing to export, and Excel is shut down without
            ' prompts.
            If Filas <= 1 Then
                MsgBox("No hay información por exportar a Excel", MsgBoxStyle.Information, "Reporte Notas de Pedido")
                xlApp.DisplayAlerts = False
                xlApp.Quit()
            Else


                contador_barra = 0

                'aqui rellenamos las casilla de los títulos
                For i As Integer = 1 To Columnas
                    ' Sheet columns keep the grid's column positions, so a hidden grid column
                    ' leaves a blank column in the sheet.
                    If dgvdetalle.Columns.Item(i - 1).Visible = True Then
                        xlWorkSheet.Cells(1, i) = dgvdetalle.Columns.Item(i - 1).Name.ToString
                        xlWorkSheet.Cells(1, i).HorizontalAlignment = 3
                    End If
                Next


                ' Data starts on sheet row 2, so grid row 0, column 3 lands in cell (2, 4).
                For fila As Integer = 0 To Filas - 1
                    For colum2 As Integer = 0 To Columnas - 1

                        contador_barra += 1
                        FrmWait2.Barra2.Value = contador_barra
                        FrmWait2.Barra2.Text = contador_barra.ToString & " Registros de " & FrmWait2.Barra2.Maximum.ToString & " Fila " & fila.ToString

                        If dgvdetalle.Columns.Item(colum2).Visible = True Then

                            xlWorkSheet.Cells(1, colum2 + 1) = dgvdetalle.Columns.Item(colum2).HeaderText
                            If Not IsNothing(dgvdetalle.Rows(fila).Cells(colum2).Value) Then

                                Dim ColVal As String = dgvdetalle.Rows(fila).Cells(colum2).Value.ToString().Trim()

                                ' Only CR+LF pairs become spaces; a lone line feed stays in the
                                ' cell.
                                ColVal = ColVal.Replace(Chr(13) & Chr(10), " ")

                                xlWorkSheet.Cells(fila + 2, colum2 + 1) = ColVal
                            End If
                            xlWorkSheet.Cells(fila + 2, colum2 + 1).HorizontalAlignment = 2
                        End If

                    Next

                Next

                'formateamos los títulos
                xlWorkSheet.Rows.Item(1).Font.Bold = 1
                xlWorkSheet.Rows.Item(1).HorizontalAlignment = 3
                xlWorkSheet.Columns.AutoFit()

                ' Excel is shown rather than saved, leaving the unsaved workbook for the user.
                xlApp.Application.Visible = True
            End If

            xlApp = Nothing
            xlWorkSheet = Nothing
            xlWorkBook = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "Error al exportar a Excel")
            ' Before this point Excel was never made visible, so it is quit without prompts to
            ' avoid leaving a hidden instance open.
            If xlApp IsNot Nothing Then
                xlApp.DisplayAlerts = False
                xlApp.Quit()
            End If
            Return False
        End Try

        Return True

    End Function

    Private Sub mostrar_tooltip(ctrl As Control, msg As String)

        msg = ""

        Dim tip As New ToolTip
        tip.ToolTipTitle = "  Tooltip"
        tip.UseFading = True
        tip.UseAnimation = True
        tip.IsBalloon = True
        tip.ShowAlways = True
        tip.AutoPopDelay = 5000
        tip.InitialDelay = 1000
        tip.ReshowDelay = 500
        tip.IsBalloon = True
        tip.SetToolTip(ctrl, msg)

    End Sub

    ''' <summary>
    ''' The grid is refilled first because GridAExcel reads its row and column counts. FrmWait2 is
    ''' shown non-modally so its bar stays visible during the export, and it is closed afterwards.
    ''' </summary>
    Private Sub ButtonItem2_Click_1(sender As Object, e As EventArgs) Handles ButtonItem2.Click
        Genera_Grid_Extendido(0)
        FrmWait2.Show()
        GridAExcel("Clientes")
        FrmWait2.Close()
    End Sub

    Private Sub txtFoncte2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFoncte2.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtFaxcte1.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub txtFaxcte1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFaxcte1.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtEmacte.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' tipo is an Object, so Case 9 is matched through VB's runtime conversion. 9 appends "
    ''' UNIVERSAL" to the caption; any other value shows only RUT-digit.
    ''' </summary>
    Private Sub actualiza_estado(tipo As Object)

        Select Case tipo
            Case 9
                With Me
                    .Text = "CLIENTE " & txtRutcte.Text & "-" & txtDigcte.Text & " UNIVERSAL"
                End With
            Case Else
                With Me
                    .Text = "CLIENTE " & txtRutcte.Text & "-" & txtDigcte.Text
                End With
        End Select

    End Sub

    ''' <summary>
    ''' Fills the grid with argument 1 and exports it under the blocked-clients file name.
    ''' </summary>
    Private Sub ButtonItem8_Click(sender As Object, e As EventArgs) Handles ButtonItem8.Click
        Genera_Grid_Extendido(1)
        FrmExportar.archivo = "Archivo_Clientes_Bloqueados"
        FrmExportar.Text = "Generando Archivo Clientes Bloqueados..."
        FrmExportar.dgv = dgvdetalle
        FrmExportar.ShowDialog()
    End Sub

End Class
