' Manages the files attached to a customer on FrmClientes. It lists them in the DgvDocumentacion
' grid, opens or saves their stored bytes, uploads new or replacement files and deletes them, all
' in the VenClientesArchivos table of the company's _ARCHIVOS database. Rows are keyed by
' txtCodcte when pais contains "Panama" and by txtRutcte otherwise, and both the delete and upload
' paths end by calling CargaDocumentacion so the grid matches the table. Each grid row carries the
' record id in its first cell, which the open, save, replace and delete paths read from the active
' row, and carries tipo in its Tag, which decides whether deletion is allowed. A few customer-form
' handlers for country, district and the value derived from txtRutcte close the file.
Imports System.IO
Imports System
Imports System.Net.NetworkInformation
Imports System.Windows.Forms
Imports System.ComponentModel
Imports DevComponents.DotNetBar.SuperGrid.Style
Imports DevComponents.DotNetBar.SuperGrid
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports Stimulsoft.Report
Imports System.Drawing.Printing
Imports Stimulsoft.Report.Print
Imports ClosedXML
Imports ClosedXML.Excel

Partial Public Class FrmClientes
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    'CARGAR DOCUMENTACION
    Private Sub CargaDocumentacion()
        Try

            Dim swSql As String
            swSql = ""
            Dim dsDocumentacion As New DataSet
            Dim cnDocumentacion As New SqlConnection(StrCon)
            ' The adapter starts with empty text; its SelectCommand object is reused, so the
            ' parameter added below stays attached when CommandText is replaced later.
            Dim daDocumentacion As New SqlDataAdapter(swSql, cnDocumentacion)
            cnDocumentacion.Open()
            swSql += " SELECT        id,codigo,tipo, nombre_archivo, tipo_archivo, fecha_creacion, size, archivo,glosa,loging, fecing, logmod, fecmod"
            swSql += " FROM "
            ' bdempresa prefixes the database name, so each company reads from its own archive
            ' database.
            swSql += bdempresa & "_ARCHIVOS.dbo.VenClientesArchivos"

            ' Both branches filter on the same column and differ only in which text box supplies
            ' the key, matching the key chosen when rows are inserted.
            If pais.Contains("Panama") Then
                swSql += " WHERE codigo = @codigo"
                daDocumentacion.SelectCommand.Parameters.AddWithValue("@codigo", txtCodcte.Text)
            Else
                swSql += " WHERE codigo = @codigo"
                daDocumentacion.SelectCommand.Parameters.AddWithValue("@codigo", txtRutcte.Text)
            End If


            swSql += " ORDER BY id"
            daDocumentacion.SelectCommand.CommandText = swSql
            daDocumentacion.Fill(dsDocumentacion, "Tablas")
            ' The connection was opened explicitly, so Fill leaves it open and it must be closed
            ' here.
            cnDocumentacion.Close()
            DgvDocumentacion.PrimaryGrid.Rows.Clear()

            ' Only indexes 0 to 4 of the cell array are filled: id, file name, formatted size,
            ' creation date and note.
            For Each Rowz As DataRow In dsDocumentacion.Tables(0).Rows

                Dim Celdas As Object() = New Object(9) {}
                Celdas("0") = Rowz("id")

                ' Rows with an id of zero or less show blank name, size and date, and the context
                ' menu hides the row-specific actions for them.
                If Rowz("id") > 0 Then
                    Celdas("1") = Rowz("nombre_archivo")
                    Celdas("2") = FormatFileSize(Rowz("size"))
                    Celdas("3") = Rowz("fecha_creacion")
                Else
                    Celdas("1") = ""
                    Celdas("2") = ""
                    Celdas("3") = ""
                End If

                Celdas("4") = Rowz("glosa")
                Dim ItemDoc As New GridRow(Celdas)
                DgvDocumentacion.PrimaryGrid.Rows.Add(ItemDoc)
                ' The row just added is the last one, so it is fetched back from the grid to style
                ' its name cell and set its Tag.
                ItemDoc = CType(DgvDocumentacion.PrimaryGrid.Rows(DgvDocumentacion.PrimaryGrid.Rows.Count - 1), GridRow)
                If Rowz("nombre_archivo") <> "" Then
                    ' The shell supplies the icon from the file name's extension, so the file does
                    ' not need to exist on disk.
                    ItemDoc.Cells(1).CellStyles.Default.Image = ShellServices.GetFileImage(Rowz("nombre_archivo"), False, True)
                End If
                ' The tipo value kept in Tag is what EliminarArchivo checks before allowing a
                ' delete.
                ItemDoc.Tag = Rowz("tipo")
            Next

        Catch ex As Exception
            Log(dirdellog, $"ERROR – {"CARGA DOCUMENTACION " & ex.Message}", ex.StackTrace, True, MessageBoxIcon.Information, "Cuadro de Mensaje", False)
            Exit Sub
        End Try

    End Sub

    Private Sub Leer_Archivo(ByVal abrir As Boolean, Optional imprimir As Boolean = False)
        Try
            Dim odoc As New GridPanel
            Dim r As New GridRow
            odoc = DgvDocumentacion.PrimaryGrid

            r = odoc.ActiveRow



            ' The record id comes from the active row's id column, so the open and save actions
            ' act on whichever row is selected.
            Dim id As Long = r.Cells("ColumnId").Value

            lblInfo.Text = "Leyendo Archivo... "
            ' The short sleep and refresh let the status label repaint before the blocking query
            ' and file work start.
            System.Threading.Thread.Sleep(10)
            Bar1.Refresh()


            Dim VarSql As String

            VarSql = ""


            VarSql = VarSql & " SELECT BDARCHIVOS.nombre_archivo,BDARCHIVOS.size,BDARCHIVOS.archivo FROM "
            VarSql = VarSql & bdempresa & "_ARCHIVOS.dbo.VenClientesArchivos AS BDARCHIVOS"
            VarSql = VarSql & " WHERE  BDARCHIVOS.ID=" & id

            Dim cnReportes As New SqlConnection(StrCon)
            Dim daReportes As New SqlDataAdapter(VarSql, cnReportes)
            Dim dsReportes As New DataSet
            daReportes.Fill(dsReportes, "Archivos")

            ' An empty result means the row was deleted or changed since the grid was loaded.
            If dsReportes.Tables("Archivos").Rows.Count > 0 Then

            Else
                Alerta_Msgbox("Archivo No Existe", "Alerta")
                Exit Sub
            End If

            Dim bytFile As Byte() = CType(dsReportes.Tables("Archivos").Rows(0).Item("archivo"), Byte())
            ' The tmp variable is preferred, and temp is used when tmp is empty.
            Dim tempDir = IIf(Environ("tmp") <> "", Environ("tmp"), Environ("temp"))

            Dim nombrearchivo = dsReportes.Tables("Archivos").Rows(0).Item("nombre_archivo")
            Dim rutaTemporal As String = Path.Combine(tempDir, nombrearchivo) 'concatenar ruta temporal con el nombre del archivo a cargad
            If abrir Then
                lblInfo.Text = "Abriendo Archivo... "
                System.Threading.Thread.Sleep(10)
                Bar1.Refresh()

                ' FileMode.Create overwrites any earlier copy with the same name in the temp
                ' folder, so reopening a file always shows the stored version.
                Dim stWriter As New FileStream(rutaTemporal, FileMode.Create)
                stWriter.Write(bytFile, 0, bytFile.Length)
                stWriter.Close()
                lblInfo.Text = "Descarga Completada "
                Dim Proceso As Process
                Dim sInfo As New ProcessStartInfo
                sInfo.FileName = rutaTemporal
                sInfo.WindowStyle = ProcessWindowStyle.Maximized
                ' Starting the file path opens it with whatever program the shell associates with
                ' its extension.
                Proceso = Process.Start(sInfo)
            Else
                Dim Guardar As New SaveFileDialog
                Guardar.FileName = nombrearchivo
                Dim fi As New FileInfo(nombrearchivo)
                Dim Extension As String = fi.Extension
                Dim tipo As String = ShellServices.GetFileType(nombrearchivo)
                ' Example: for "informe.pdf" with a shell type name T, the filter is "T|*.pdf"; a
                ' name without an extension, or one whose type the shell cannot name, falls back
                ' to all files.
                If tipo = "" Or Extension = "" Then
                    Guardar.Filter = "Todos los Archivos|*.*"
                Else
                    Guardar.Filter = ShellServices.GetFileType(nombrearchivo) & "|*" & Extension
                End If

                Guardar.Title = "Guardar Archivo"

                lblInfo.Text = ""
                Bar1.Refresh()
                If Guardar.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    If Guardar.FileName <> "" Then
                        lblInfo.Text = "Guardando Archivo..."
                        System.Threading.Thread.Sleep(10)
                        Bar1.Refresh()
                        ' OpenFile creates or overwrites the path chosen in the dialog and returns
                        ' it opened for writing.
                        Dim stwArchivo As FileStream = CType(Guardar.OpenFile, FileStream)
                        stwArchivo.Write(bytFile, 0, bytFile.Length)
                        stwArchivo.Close()
                    End If

                End If
            End If
            lblInfo.Text = ""
        Catch ex As Exception
            lblInfo.Text = ""
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    Private Sub EliminarArchivo()
        Try
            Dim odoc As New GridPanel
            Dim r As New GridRow
            odoc = DgvDocumentacion.PrimaryGrid

            r = odoc.ActiveRow


            'VALIDAR QUE NO ELIMINEN ARCHIVOS DEL SISTEMA , COMO EL LOGO Y EL ICONO DE LA EMPRESA
            Dim opciones As Integer
            Dim id As Long = r.Cells("ColumnId").Value


            ' Rows whose tipo is 1 are refused before the confirmation prompt is shown.
            If r.Tag = 1 Then
                Alerta_Msgbox("Imposible Eliminar", "Alerta")
                Exit Sub
            End If

            opciones = PreguntaSimple_Msgbox("¿Esta Seguro?", "Confirmación", MessageBoxIcon.Warning)
            If opciones = vbYes Then
                Dim VarSql As String

                VarSql = ""

                Dim dsDelDocumento As New DataSet
                Dim cnDocumentacion As New SqlConnection(StrCon)
                Dim daDocumentacion As New SqlDataAdapter(VarSql, cnDocumentacion)
                cnDocumentacion.Open()


                VarSql = VarSql & " DELETE "

                VarSql = VarSql & bdempresa & "_ARCHIVOS.dbo.VenClientesArchivos"
                VarSql = VarSql & " WHERE ID=" & id

                ' The adapter's SelectCommand serves only as a command object bound to the open
                ' connection, and the DELETE runs through ExecuteNonQuery.
                daDocumentacion.SelectCommand.CommandText = VarSql
                daDocumentacion.SelectCommand.ExecuteNonQuery()
                cnDocumentacion.Close()

                ' Reloading the grid removes the deleted row and clears the now stale active row.
                CargaDocumentacion()


            End If


        Catch ex As Exception
            Log(dirdellog, $"ERROR – {"AL ELIMINAR DOCUMENTO" & ex.Message}", ex.StackTrace, True, MessageBoxIcon.Information, "Cuadro de Mensaje", False)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' With agregar True a new record is inserted for the current customer; with False the active
    ''' row's record is overwritten in place, keeping its id and codigo.
    ''' </summary>
    Private Function Agregar_Archivo(ByVal agregar As Boolean)
        Dim bytFile As Byte()
        Dim SQLH As String
        SQLH = ""
        Dim FileSizeBytes As Decimal = 0
        Dim cargarbd As New OpenFileDialog()

        Try



            cargarbd.ValidateNames = True
            cargarbd.Multiselect = False

            ' The title states the size limit that is enforced after selection.
            cargarbd.Title = "Seleccione un Archivo Inferior o Igual a 10 Mb"

            If cargarbd.ShowDialog() = DialogResult.OK Then

            Else
                ' Exiting here still runs the Finally block, so the status label is cleared even
                ' when the dialog is cancelled.
                Exit Function
            End If
            lblInfo.Text = "Cargando Archivo..."

            Dim rutaArchivo As String = cargarbd.FileName
            FileSizeBytes = New FileInfo(rutaArchivo).Length
            ' The limit is in mebibytes: a file of 10,485,760 bytes gives exactly 10 and is
            ' accepted, while one byte more exceeds 10 and is rejected.
            Dim convFileSizeBytes As Double = FileSizeBytes / 1024 / 1024
            If convFileSizeBytes > 10 Then
                Alerta_Msgbox("Archivo demasiado grande,Maximo 10 Mb", "Alerta")
                Exit Function
            End If

            bytFile = ReadFile(rutaArchivo)

            Dim Archivo As FileInfo = New FileInfo(rutaArchivo)
            FileSizeBytes = Archivo.Length
            Dim NameFile As String = Archivo.Name

            ' This connection targets the _ARCHIVOS catalog directly, which is why the INSERT and
            ' UPDATE name the table without a database prefix.
            Dim cn As String = "Data Source=" & mi_Servidor & ";Initial Catalog=" & bdempresa & "_ARCHIVOS;Persist Security Info=False;User ID=" & usuario & ";Password=" & pass & ";Connect Timeout=40"
            Dim idArchivo As Long

            Dim con As New SqlClient.SqlConnection(cn)

            SQLH = ""

            con.Open()
            If agregar Then
                SQLH = " INSERT      INTO     VenClientesArchivos(codigo,nombre_archivo, tipo_archivo, fecha_creacion,size,archivo, loging, fecing, logmod, fecmod)"
                SQLH = SQLH + "VALUES (@codigo,@nombre_archivo, @tipo_archivo, @fecha_creacion,@size,@archivo, @login, GETDATE(), @login, GETDATE())"
                ' Scope_Identity returns the id generated by this INSERT, which ExecuteScalar
                ' reads into idArchivo.
                SQLH = SQLH & ";Select Scope_Identity()"
                Dim cmdArchivo As SqlCommand = New SqlCommand(SQLH, con)
                ' New rows are keyed by the customer code in Panama and by the tax ID elsewhere.
                cmdArchivo.Parameters.Add(New SqlParameter("@codigo", If(pais.Contains("Panama"), txtCodcte.Text, txtRutcte.Text)))
                cmdArchivo.Parameters.Add(New SqlParameter("@nombre_archivo", NameFile))
                cmdArchivo.Parameters.Add(New SqlParameter("@tipo_archivo", ShellServices.GetFileType(NameFile)))
                ' fecha_creacion records the upload date without a time, while fecing and fecmod
                ' are set from the server clock by GETDATE().
                cmdArchivo.Parameters.Add(New SqlParameter("@fecha_creacion", Now.Date))
                cmdArchivo.Parameters.Add(New SqlParameter("@size", FileSizeBytes))
                cmdArchivo.Parameters.Add(New SqlParameter("@archivo", bytFile))
                cmdArchivo.Parameters.Add(New SqlParameter("@login", login_id))
                idArchivo = cmdArchivo.ExecuteScalar()
            Else

                Dim r As New GridRow
                r = DgvDocumentacion.PrimaryGrid.ActiveRow
                ' The id comes from the grid's active row, so the replacement is written to the
                ' selected record.
                idArchivo = r.Cells("ColumnId").Value
                SQLH = " UPDATE VenClientesArchivos SET nombre_archivo =@nombre_archivo, tipo_archivo =@tipo_archivo"
                SQLH = SQLH & ", fecha_creacion=@fecha_creacion, size= @size,archivo=@archivo,logmod=@login,fecmod=GETDATE()"
                SQLH = SQLH & " WHERE id=@id"

                Dim cmdArchivo As SqlCommand = New SqlCommand(SQLH, con)
                cmdArchivo.Parameters.Add(New SqlParameter("@id", idArchivo))
                cmdArchivo.Parameters.Add(New SqlParameter("@nombre_archivo", NameFile))
                cmdArchivo.Parameters.Add(New SqlParameter("@tipo_archivo", ShellServices.GetFileType(NameFile)))
                cmdArchivo.Parameters.Add(New SqlParameter("@fecha_creacion", Now.Date))
                cmdArchivo.Parameters.Add(New SqlParameter("@size", FileSizeBytes))
                cmdArchivo.Parameters.Add(New SqlParameter("@archivo", bytFile))
                cmdArchivo.Parameters.Add(New SqlParameter("@login", login_id))
                ' ExecuteScalar runs the UPDATE; its result is not used.
                cmdArchivo.ExecuteScalar()

            End If
            con.Close()

            CargaDocumentacion()

        Catch ex As Exception
            Alerta_Msgbox("Problemas al Cargar Archivo " & ex.Message, "Alerta")
            Exit Function
        Finally
            lblInfo.Text = ""
        End Try

    End Function

    Private Sub ContextMenuHistorial_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuDocumentacion.Opening
        ' The menu is rebuilt each time it opens, based on the row active at that moment.
        Dim odoc As GridPanel = DgvDocumentacion.PrimaryGrid
        Dim r As New GridRow

        r = odoc.ActiveRow

        Dim result As Boolean = True
        Dim val As Boolean = False
        If IsNothing(r) Then

        Else
            ' val becomes True only for a non-empty grid whose active row has a positive id in its
            ' first cell.
            If DgvDocumentacion.PrimaryGrid.Rows.Count > 0 AndAlso r.Cells(0).Value > 0 Then
                val = True
            End If
        End If

        'activa y desactiva las opciones del menu
        If IsNothing(r) Or val = False Then

        End If
        AbrirToolStripMenuItem.Visible = val
        GuardarToolStripMenuItem.Visible = val
        ' Adding a file is always available, even with an empty grid.
        AgregarArchivoToolStripMenuItem.Visible = True
        EliminarDocumentoToolStripMenuItem.Visible = val

    End Sub

    'FUNCIONES PARA DOCUMENTACION ARCHIVOS
    Public Shared Function FormatFileSize(ByVal FileSizeBytes As Object) As String

        ' Non-numeric input gives an empty string instead of a size.
        If Not IsNumeric(FileSizeBytes) Then Return ""

        Dim Unidad As String() = New String() {"b", "Kb", "Mb", "Gb"}
        Dim TamanoArchivo As Decimal = CDec(FileSizeBytes)
        Dim Medida As Int32 = 0

        ' Each pass divides by 1024 and moves up one unit. Example: 1536 becomes 1.5 after one
        ' pass, which is not above 1024, giving "1.5 Kb". Exactly 1024 stays "1024 b" because the
        ' test is strictly greater.
        Do While TamanoArchivo > 1024

            TamanoArchivo = Decimal.Round((TamanoArchivo / 1024), 2) ' 2 decimales
            Medida += 1                                     ' Medida actual
            ' Gb is the largest unit, so values beyond it stay in Gb and the number keeps growing.
            If Medida >= (Unidad.Length - 1) Then Exit Do   ' Medida maxima de unidades

        Loop

        ' The decimal is converted with the current culture, so the separator can be a comma.
        Return TamanoArchivo.ToString & " " & Unidad(Medida)
    End Function

    Private Function ReadFile(ByVal sPath As String) As Byte()
        Dim contenido As Byte() = Nothing
        Dim Archivo As FileInfo = New FileInfo(sPath)
        Dim FileSizeBytes As Long = Archivo.Length

        Dim sFile As FileStream = New FileStream(sPath, FileMode.Open, FileAccess.Read)
        Dim Reader As BinaryReader = New BinaryReader(sFile)

        ' The whole file is read at once, using its length taken just before opening it.
        contenido = Reader.ReadBytes(FileSizeBytes)
        ' Closing the reader also closes the FileStream it wraps.
        Reader.Close()

        'Retornamos el archivo en bytes
        Return contenido
    End Function


    Private Sub AgregarArchivoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AgregarArchivoToolStripMenuItem.Click
        Agregar_Archivo(True)
    End Sub

    Private Sub AbrirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AbrirToolStripMenuItem.Click
        Leer_Archivo(True)
    End Sub

    Private Sub EliminarDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EliminarDocumentoToolStripMenuItem.Click
        EliminarArchivo()
    End Sub

    Private Sub GuardarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GuardarToolStripMenuItem.Click
        Leer_Archivo(False)
    End Sub

    Private Sub DgvDocumentacion_CellDoubleClick(sender As Object, e As DevComponents.DotNetBar.SuperGrid.GridCellDoubleClickEventArgs) Handles DgvDocumentacion.CellDoubleClick
        ' A double-click does the same as the Abrir menu item and opens the active row's file.
        Leer_Archivo(True)
    End Sub


    Private Sub chNacionalidad_CheckedChanged(sender As Object, e As EventArgs) Handles chNacionalidad.CheckedChanged
        ' Checking the box locks the country combo, and unchecking unlocks it; the caption shows
        ' the current state.
        If chNacionalidad.Checked Then
            chNacionalidad.Text = "Pais bloqueado"
            CmbPais.Enabled = False
        Else
            chNacionalidad.Text = "Pais desbloqueado"
            CmbPais.Enabled = True
        End If
    End Sub

    Private Sub txtRutcte_TextChanged(sender As Object, e As EventArgs) Handles txtRutcte.TextChanged
        ' Outside Panama, txtDigcte is recomputed from the txtRutcte text with Cls_Utiles.dv after
        ' every keystroke.
        If Not pais.Contains("Panama") Then
            txtDigcte.Text = Cls_Utiles.dv(txtRutcte.Text)
        End If

    End Sub

    Private Sub BtnLimpiar_Click(sender As Object, e As EventArgs) Handles BtnLimpiar.Click
        Limpiar()
        ' The caption is set after Limpiar so the form reads as a new customer.
        Me.Text = "CLIENTE NUEVO"
    End Sub

    Private Sub CmbPais_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbPais.SelectedIndexChanged
        ' Outside Panama this handler does nothing.
        If pais.Contains("Panama") Then
            ' Any country value other than "170" replaces the district and corregimiento combos
            ' with a single placeholder item each and sets the province text to its placeholder.
            If CmbPais.SelectedValue.ToString() <> "170" Then
                ' DataSource is cleared first because a bound ComboBox does not allow its Items
                ' collection to be changed.
                CmbComcte.DataSource = Nothing
                CmbComcte.Items.Clear()
                CmbComcte.Items.Add("SIN DISTRITO")
                CmbComcte.SelectedIndex = 0
                TxtRegion.Text = "SIN PROVINCIA"
                CmbCorregimiento.DataSource = Nothing
                CmbCorregimiento.Items.Clear()
                CmbCorregimiento.Items.Add("SIN CORREGIMIENTO")
                CmbCorregimiento.SelectedIndex = 0
            Else
                TxtRegion.Text = ""
                ' For "170" the province is blanked and the district list is reloaded from the
                ' database.
                CargarComunaPanama()
            End If

        End If

    End Sub

    Private Sub CargarComunaPanama()
        Try
            Dim cnLine As New SqlConnection(StrCon)
            cnLine.Open()
            ' The query loads every PriComuna row, sorted and with its description in upper case.
            Dim Query = "SELECT     IdComuna, UPPER(descripcion) as Descripcion FROM  PriComuna ORDER BY descripcion"


            Dim daLine As New SqlDataAdapter(Query, cnLine)
            Dim dsLine As New DataSet
            daLine.Fill(dsLine)
            cnLine.Close()
            ' Binding the DataTable replaces any placeholder item added by
            ' CmbPais_SelectedIndexChanged.
            CmbComcte.DataSource = dsLine.Tables(0)
            With CmbComcte
                .DisplayMember = "descripcion"
                .ValueMember = "IdComuna"
            End With
            CmbComcte.AutoCompleteMode = AutoCompleteMode.Append
            ' DropDownList with Append autocomplete lets the user type to jump to a district but
            ' not enter one that is not in the list.
            CmbComcte.DropDownStyle = ComboBoxStyle.DropDownList
            CmbComcte.AutoCompleteSource = AutoCompleteSource.ListItems
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
    End Sub
End Class
