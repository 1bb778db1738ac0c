' Lists, opens, saves, adds, replaces, deletes and annotates files stored as binary rows for one
' article in the invArchivosArticulos table of the company's archive database, whose name is
' bdempresa followed by "_ARCHIVOS". CargaDocumentacion fills the grid on load and runs again
' after every insert, replace, delete or note edit, so the grid is re-read from the table after
' each change. Menu items, double clicks and keys lead to Leer_Archivo, Agregar_Archivo,
' EliminarArchivo and Actualiza. Except for a new insert, each of these takes the record id from
' the "ColumnId" cell of the grid's active row. codigoarticulo must be set before Load, because it
' filters the listing and is written into new rows.
Imports System.ComponentModel
Imports System.IO
Imports System.Threading
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.SuperGrid
Imports PrixusControles
Imports PrixusUtilesCSharp
Imports System.Data.SqlClient

Public Class FormDocumentosArticulo
    Public codigoarticulo As String = ""


    ''' <summary>
    ''' Clears the grid and rebuilds one row per record, ordered by id. Each row array has ten
    ''' slots: 0 holds the id, 1 the name, 2 the formatted size, 3 the creation date and 5 the note.
    ''' The other slots stay empty. The query leaves out the archivo column, so no file contents are
    ''' transferred when the list is refreshed.
    ''' </summary>
    Private Sub CargaDocumentacion()
        ' The totals are declared outside the Try, so the footer on the last line still shows the
        ' rows counted before any error.
        Dim SumaTotal As Decimal = 0

        Dim contfiles As Integer = 0
        Try
            lblInfoDocs.Text = "Cargando Archivos..."
            DgvDocumentacion.PrimaryGrid.Rows.Clear()
            DgvDocumentacion.PrimaryGrid.MultiSelect = False
            Dim strSQL As String = ""
            Dim ds As New DataSet
            Dim Conector As New SqlClient.SqlConnection(StrCon)
            ' The adapter is created with an empty command text. The text is replaced further
            ' down, once the query has been built.
            Dim da As New SqlClient.SqlDataAdapter(strSQL, Conector)
            Conector.Open()

            strSQL = strSQL & " SELECT        id,codigo, nombre_archivo, tipo_archivo, fecha_creacion, size, glosa,loging, fecing, logmod, fecmod"
            strSQL = strSQL & " FROM "
            ' The table lives in a separate per-company database, so the query uses a three-part
            ' name instead of relying on the connection's default catalog.
            strSQL = strSQL & bdempresa & "_ARCHIVOS.dbo.invArchivosArticulos"
            strSQL = strSQL & " WHERE codigo=@codigo"
            strSQL = strSQL & " ORDER BY id"

            da.SelectCommand.CommandText = strSQL
            da.SelectCommand.Parameters.AddWithValue("@codigo", codigoarticulo)
            ' Closing the connection in Finally keeps it from staying open when Fill throws; the
            ' outer Catch then logs the error.
            Try
                da.Fill(ds, "Tablas")
            Finally
                Conector.Close()
            End Try
            Dim existe As String = ""

            For Each F As DataRow In ds.Tables(0).Rows
                Dim rowcargar(9) As Object
                rowcargar(("0")) = F("id")

                ' Rows with a non-positive id show blank name, size and date, but they are still
                ' counted and their size is still added to the total.
                If F("id") > 0 Then
                    rowcargar(("1")) = F("nombre_archivo")
                    rowcargar(("2")) = FormatFileSize(F("size"))
                    rowcargar(("3")) = F("fecha_creacion")
                Else
                    rowcargar(("1")) = ""
                    rowcargar(("2")) = ""
                    rowcargar(("3")) = ""

                End If

                SumaTotal += F("size")
                contfiles += 1
                rowcargar(("5")) = F("glosa")

                Dim row As New GridRow(rowcargar)
                DgvDocumentacion.PrimaryGrid.Rows.Add(row)

                ' Re-reads the last row of the grid, the one just added, so the icon goes on the
                ' correct row.
                row = CType(DgvDocumentacion.PrimaryGrid.Rows(DgvDocumentacion.PrimaryGrid.Rows.Count - 1), GridRow)
                If F("nombre_archivo") <> "" Then
                    ' Shows the shell icon for the stored file name; rows with an empty name get
                    ' no icon.
                    row.Cells(1).CellStyles.Default.Image = ShellServices.GetFileImage(F("nombre_archivo"), False, True)
                End If

            Next
        Catch ex As Exception
            Log(dirdellog, String.Format("ERROR – {0}", "CARGA DOCUMENTACION " + ex.Message), ex.StackTrace, True, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)

        Finally
            lblInfoDocs.Text = ""
        End Try
        ' Example: three files of 1,536, 2,048 and 512 bytes add up to 4,096, which FormatFileSize
        ' turns into "3 Archivos Tamaño Total:4 Kb".
        LblInfoDocumentos.Text = contfiles & " Archivos Tamaño Total:" & FormatFileSize(SumaTotal)


    End Sub

    ''' <summary>
    ''' Fetches the active row's blob by id. With abrir True it writes the blob to the temp folder
    ''' under its stored name and opens it through the shell. With abrir False it asks where to save
    ''' a copy.
    ''' </summary>
    Private Sub Leer_Archivo(abrir As Boolean, Optional ByVal imprimir As Boolean = False)
        Try
            Dim grid As GridPanel = New GridPanel
            Dim rowactiva As New GridRow
            grid = DgvDocumentacion.PrimaryGrid
            rowactiva = grid.ActiveRow
            ' With no active row, rowactiva is Nothing. The exception that follows is caught at
            ' the end and shown in a message box.
            Dim idarchivo As Long = rowactiva.Cells("ColumnId").Value
            lblInfoDocs.Text = "Leyendo Archivo... "
            ' Sleep and Refresh give the status label a chance to repaint before the blocking
            ' query runs on the UI thread.
            Thread.Sleep(10)
            Bar1.Refresh()
            Dim strsql As String = ""
            strsql = strsql & " SELECT BDARCHIVOS.nombre_archivo,BDARCHIVOS.size,BDARCHIVOS.archivo FROM "
            strsql = strsql & bdempresa & "_ARCHIVOS.dbo.invArchivosArticulos AS BDARCHIVOS"
            strsql = strsql & " WHERE  BDARCHIVOS.ID=" & idarchivo


            Dim Conector As New SqlClient.SqlConnection(StrCon)
            Dim da As New SqlClient.SqlDataAdapter(strsql, Conector)
            Dim ds As New DataSet
            da.Fill(ds, "Archivos")
            Conector.Close()

            If ds.Tables("Archivos").Rows.Count > 0 Then
            Else
                Alerta_Msgbox("Archivo No Existe", "Alerta")
                Exit Sub
            End If

            Dim archivo As Byte()
            archivo = CType(ds.Tables("Archivos").Rows(0)("archivo"), Byte())
            ' Prefers the TMP environment variable and falls back to TEMP when TMP is empty.
            Dim DirectorioTmp As Object = IIf(Environ("tmp") <> "", Environ("tmp"), Environ("temp"))
            Dim nombrearchivo As Object = ds.Tables("Archivos").Rows(0)("nombre_archivo")
            Dim rutatmp As String = Path.Combine(DirectorioTmp, nombrearchivo)
            If abrir = True Then

                lblInfoDocs.Text = "Abriendo Archivo... "
                Thread.Sleep(10)
                Bar1.Refresh()



                ' FileMode.Create overwrites a temp file left over from opening a file with the
                ' same name earlier.
                Dim fs As FileStream = New FileStream(rutatmp, FileMode.Create)
                fs.Write(archivo, 0, archivo.Length)
                fs.Close()

                lblInfoDocs.Text = "Descarga Completada "

                Dim p As ProcessStartInfo = New ProcessStartInfo()
                p.FileName = rutatmp
                p.WindowStyle = ProcessWindowStyle.Maximized
                ' Starting the file path itself lets the shell open it with the program associated
                ' with its extension.
                Dim v As Process = Process.Start(p)
            Else
                Dim saveDig As New SaveFileDialog
                saveDig.FileName = nombrearchivo
                ' The extension comes from the stored name. For example, "informe.pdf" gives the
                ' filter "<shell type>|*.pdf". The filter falls back to all files when either the
                ' type or the extension is empty.
                Dim fileinfo = New FileInfo(nombrearchivo)
                Dim extension = fileinfo.Extension
                Dim filetype = ShellServices.GetFileType(nombrearchivo)
                If filetype = "" Or extension = "" Then
                    saveDig.Filter = ("Todos los Archivos|*.*")
                Else
                    saveDig.Filter = (ShellServices.GetFileType(nombrearchivo) & "|" & "*" & extension)
                End If

                saveDig.Title = "Guardar Archivo"
                lblInfoDocs.Text = ""
                Bar1.Refresh()
                ' Writes only when the dialog returns OK with a non-empty name; otherwise nothing
                ' is written.
                If saveDig.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If saveDig.FileName = "" Then
                    Else

                        lblInfoDocs.Text = "Guardando Archivo..."
                        Thread.Sleep(10)
                        Bar1.Refresh()


                        ' OpenFile opens the chosen path for writing, creating the file or
                        ' replacing what it held.
                        Dim fs As FileStream = CType(saveDig.OpenFile, FileStream)
                        fs.Write(archivo, 0, archivo.Length)
                        fs.Close()

                    End If

                End If


            End If

            lblInfoDocs.Text = ""
        Catch ex As Exception
            lblInfoDocs.Text = ""
            MessageBox.Show(ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the active row's record after a Yes confirmation, then reloads the grid. Rows whose
    ''' Tag equals 1 are refused with an alert.
    ''' </summary>
    Private Sub EliminarArchivo()
        Try
            Dim grid As GridPanel = New GridPanel
            Dim rowactiva As New GridRow
            grid = DgvDocumentacion.PrimaryGrid
            rowactiva = grid.ActiveRow
            Dim idarchivo As Long = rowactiva.Cells("ColumnId").Value
            If rowactiva.Tag = 1 Then
                Alerta_Msgbox("Imposible Eliminar", "Alerta")
                Exit Sub
            End If

            Dim result As Integer = PreguntaSimple_Msgbox("¿Esta Seguro?", "Confirmación", MessageBoxIcon.Exclamation)
            If (result = DialogResult.Yes) Then
                Dim strSQL As String = ""
                Dim ds As New DataSet
                Dim Conector As New SqlConnection(StrCon)
                ' The adapter serves only as a holder for its SelectCommand. That command gets the
                ' DELETE text and runs it with ExecuteNonQuery on the connection opened below.
                Dim da As New SqlDataAdapter(strSQL, Conector)
                ' The Using block disposes the connection before the grid reload opens its own.
                Using Conector
                    Conector.Open()

                    strSQL = strSQL & " DELETE "
                    strSQL = strSQL & bdempresa & "_ARCHIVOS.dbo.invArchivosArticulos"
                    strSQL = strSQL & " WHERE ID=" & idarchivo

                    da.SelectCommand.CommandText = strSQL
                    da.SelectCommand.ExecuteNonQuery()

                End Using
                CargaDocumentacion()
            End If

        Catch ex As Exception
            Log(dirdellog, String.Format("ERROR – {0}", "AL ELIMINAR DOCUMENTO" + ex.Message), ex.StackTrace, True, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
        End Try
    End Sub
    Dim openDlg As OpenFileDialog = New OpenFileDialog
    Public dtfiles As New DataTable
    ''' <summary>
    ''' With agregar True, inserts the chosen file as a new record for codigoarticulo. With agregar
    ''' False, replaces the name, type, size and contents of the active row's record, leaving its
    ''' codigo and glosa unchanged. Both paths enforce the 10 MB limit and reload the grid.
    ''' </summary>
    Private Function Agregar_Archivo(agregar As Boolean)
        Try
            Dim archivo As Byte()
            Dim nombrearchivo As String = ""
            Dim SizeArchivo As Decimal = 0
            Dim result As DialogResult


            Dim openDlg As OpenFileDialog = New OpenFileDialog
            openDlg.ValidateNames = True
            openDlg.Multiselect = False
            openDlg.Title = "Seleccione un Archivo Inferior o Igual a 10 Mb"
            ' Cancelling the dialog exits before anything is read or written.
            result = openDlg.ShowDialog()
            If result = DialogResult.OK Then

            Else

                Exit Function
            End If
            lblInfoDocs.Text = "Cargando Archivo..."
            Dim rutaarch As String
            rutaarch = openDlg.FileName
            Dim objFile = New FileInfo(rutaarch)
            SizeArchivo = objFile.Length ' retorna el size en bytes 
            ' Size in megabytes. 10,485,760 bytes gives exactly 10 and is accepted. One byte more
            ' exceeds 10 and is rejected.
            Dim f As Double = CType(((SizeArchivo / 1024) / 1024), Double)
            If f > 10 Then
                Alerta_Msgbox("Archivo demasiado grande,Maximo 10 Mb", "Alerta")
                Exit Function
            End If
            archivo = ReadFile(rutaarch)
            nombrearchivo = objFile.Name
            ' This connection names the archive database as its catalog, so the statements below
            ' use the bare table name.
            Dim strDBConnect As String = ("Data Source=" & mi_Servidor & ";Initial Catalog=" & bdempresa & "_ARCHIVOS" & ";Persist Security Info=False;User ID=" & usuario & ";Password=" & pass & ";Connect Timeout=40")
            Using Conector As New SqlClient.SqlConnection(strDBConnect)
            Dim strSQL As String = ""
            Dim Id As Long
            Conector.Open()
            If agregar Then
                strSQL = " INSERT      INTO     invArchivosArticulos(codigo,nombre_archivo, tipo_archivo, fecha_creacion,size,archivo, loging, fecing, logmod, fecmod)"
                strSQL = strSQL & "VALUES (@codigo,@nombre_archivo, @tipo_archivo, @fecha_creacion,@size,@archivo, @login, GETDATE(), @login, GETDATE())"
                ' The second statement returns the identity generated by this INSERT in the same
                ' batch, and ExecuteScalar reads it into Id.
                strSQL = strSQL & ";Select Scope_Identity()"
                Dim cmd As New SqlCommand(strSQL, Conector)
                cmd.Parameters.Add(New SqlParameter("@codigo", codigoarticulo))
                cmd.Parameters.Add(New SqlParameter("@nombre_archivo", nombrearchivo))
                cmd.Parameters.Add(New SqlParameter("@tipo_archivo", ShellServices.GetFileType(nombrearchivo)))
                ' Stores today's date with the time part removed, not the file's own timestamp.
                cmd.Parameters.Add(New SqlParameter("@fecha_creacion", Now.Date))
                cmd.Parameters.Add(New SqlParameter("@size", SizeArchivo))
                cmd.Parameters.Add(New SqlParameter("@archivo", archivo))
                cmd.Parameters.Add(New SqlParameter("@login", login_id))

                Id = cmd.ExecuteScalar()

            Else
                ' The replace path needs an active row; without one, the exception is caught and
                ' shown as an alert.
                Dim rowa As GridRow = ((DgvDocumentacion.PrimaryGrid).ActiveRow)
                Id = rowa.Cells("ColumnId").Value
                strSQL = " UPDATE invArchivosArticulos SET nombre_archivo =@nombre_archivo, tipo_archivo =@tipo_archivo"
                strSQL = strSQL & ", fecha_creacion=@fecha_creacion, size= @size,archivo=@archivo,logmod=@login,fecmod=GETDATE()"
                strSQL = strSQL & " WHERE id=@id"

                Dim cmd As New SqlCommand(strSQL, Conector)
                cmd.Parameters.Add(New SqlParameter("@id", Id))
                cmd.Parameters.Add(New SqlParameter("@nombre_archivo", nombrearchivo))
                cmd.Parameters.Add(New SqlParameter("@tipo_archivo", ShellServices.GetFileType(nombrearchivo)))
                cmd.Parameters.Add(New SqlParameter("@fecha_creacion", Now.Date))
                cmd.Parameters.Add(New SqlParameter("@size", SizeArchivo))
                cmd.Parameters.Add(New SqlParameter("@archivo", archivo))
                cmd.Parameters.Add(New SqlParameter("@login", login_id))

                cmd.ExecuteScalar()
            End If

            Conector.Close()
            End Using

            ' Runs after the Using block ends, so the reload does not overlap the write
            ' connection.
            CargaDocumentacion()

        Catch ex As Exception
            Alerta_Msgbox("Problemas al Cargar Archivo " & ex.Message, "Alerta")

        Finally
            lblInfoDocs.Text = ""
        End Try
    End Function



    ''' <summary>
    ''' Shows Open, Save and Delete only when there is an active row whose first cell, the id, is
    ''' greater than zero. Add is always shown.
    ''' </summary>
    Private Sub ContextMenuHistorial_Opening(sender As Object, e As CancelEventArgs)

        Dim grid As GridPanel = DgvDocumentacion.PrimaryGrid
        Dim rowactiva As New GridRow
        rowactiva = grid.ActiveRow
        Dim HayDocumentos As Boolean
        Dim selecciona_row As Boolean = True
        HayDocumentos = False

        If IsNothing(rowactiva) Then
        Else
            If DgvDocumentacion.PrimaryGrid.Rows.Count > 0 Then

                If rowactiva.Cells(0).Value > 0 Then
                    HayDocumentos = True
                End If

            End If
        End If
        If IsNothing(rowactiva) Or HayDocumentos = False Then

        End If
        AbrirToolStripMenuItem.Visible = HayDocumentos
        GuardarToolStripMenuItem.Visible = HayDocumentos
        AgregarArchivoToolStripMenuItem.Visible = True
        EliminarDocumentoToolStripMenuItem.Visible = HayDocumentos
    End Sub
    ''' <summary>
    ''' Divides by 1024 until the value is 1024 or less, rounding to two decimals at each step and
    ''' stopping at Gb. For example, 1,572,864 becomes 1536 Kb and then "1.5 Mb", with the decimal
    ''' separator of the current culture. Exactly 1024 stays "1024 b". Non-numeric input, including
    ''' DBNull, returns an empty string.
    ''' </summary>
    Public Shared Function FormatFileSize(FileSizeBytes As Object) As String
        If IsNumeric(FileSizeBytes) Then
            Dim sizes() As String = {"b", "Kb", "Mb", "Gb"}
            Dim fsize As Decimal = FileSizeBytes
            Dim i As Integer = 0
            While (fsize > 1024)
                fsize = Decimal.Round(fsize / 1024, 2)
                i += 1
                ' Caps the unit index at the last entry, so values beyond the gigabyte range are
                ' shown as a large Gb count.
                If i >= sizes.Length - 1 Then Exit While
            End While
            Return fsize.ToString() & " " & sizes(i)
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Reads the whole file into an array sized from FileInfo.Length. The Integer cast holds
    ''' because callers reject files over 10 MB. Closing the reader also closes the underlying
    ''' stream.
    ''' </summary>
    Private Function ReadFile(ByVal sPath As String) As Byte()
        Dim data() As Byte = Nothing
        Dim FI As FileInfo = New FileInfo(sPath)
        Dim numBytes As Long = FI.Length
        Dim fStream As FileStream = New FileStream(sPath, FileMode.Open, FileAccess.Read)
        Dim br As BinaryReader = New BinaryReader(fStream)
        data = br.ReadBytes(CType(numBytes, Integer))
        br.Close()
        Return data
    End Function

    Private Sub AgregarArchivoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AgregarArchivoToolStripMenuItem.Click
        Agregar_Archivo(True)
    End Sub

    Private Sub AbrirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AbrirToolStripMenuItem.Click
        Leer_Archivo(True, False)
    End Sub

    Private Sub EliminarDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EliminarDocumentoToolStripMenuItem.Click
        EliminarArchivo()
    End Sub

    Private Sub GuardarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GuardarToolStripMenuItem.Click
        Leer_Archivo(False, False)
    End Sub

    Private Sub DgvDocumentacion_CellDoubleClick(sender As Object, e As GridCellDoubleClickEventArgs) Handles DgvDocumentacion.CellDoubleClick
        ' Column 5 holds the editable note. Double-clicking any other cell opens the file, while
        ' double-clicking the note lets it be edited.
        If e.GridCell.ColumnIndex <> 5 Then

            Leer_Archivo(True, False)
        End If
    End Sub

    Private Sub FormDocumentosArticulo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LblInfoDocumentos.Text = ""
        ' Attaches the documentation context menu to the whole form before the first load.
        Me.ContextMenuStrip = ContextMenuDocumentacion
        CargaDocumentacion()
    End Sub

    Private Sub DgvDocumentacion_EndEdit(sender As Object, e As GridEditEventArgs) Handles DgvDocumentacion.EndEdit
        ' Every finished cell edit is saved immediately. The grid is then reloaded, which discards
        ' the current row selection.
        Actualiza()
    End Sub

    ''' <summary>
    ''' Writes the active row's note, together with the modifying login and the current time, to its
    ''' record by id. It then reloads the grid so the list matches the table.
    ''' </summary>
    Private Function Actualiza()
        Try
            Dim nombrearchivo As String = ""
            Dim SizeArchivo As Decimal = 0

            lblInfoDocs.Text = "Actualizando Archivo..."
            Dim strDBConnect As String = ("Data Source=" & mi_Servidor & ";Initial Catalog=" & bdempresa & "_ARCHIVOS" & ";Persist Security Info=False;User ID=" & usuario & ";Password=" & pass & ";Connect Timeout=40")

            Dim strSQL As String = ""
            Dim rowa As GridRow = ((DgvDocumentacion.PrimaryGrid).ActiveRow)
            Dim Id As Long = rowa.Cells("ColumnId").Value

            Dim glosa As String = rowa.Cells("ColumnGlosa").Value
            strSQL = "  UPDATE invArchivosArticulos "
            strSQL = strSQL & " SET glosa=@glosa,fecmod=getdate(),[logmod]=@login WHERE id=@id"

            Using Conector As New SqlClient.SqlConnection(strDBConnect)

                Dim cmd As New SqlCommand(strSQL, Conector)
                cmd.Parameters.Add(New SqlParameter("@id", Id))
                cmd.Parameters.Add(New SqlParameter("@glosa", glosa))
                cmd.Parameters.Add(New SqlParameter("@login", login_id))
                Conector.Open()
                cmd.ExecuteScalar()

            End Using


            CargaDocumentacion()

        Catch ex As Exception
            Alerta_Msgbox("Problemas al Cargar Archivo " & ex.Message, "Alerta")

        Finally
            lblInfoDocs.Text = ""
        End Try
    End Function

    ''' <summary>
    ''' Handles Escape before the focused control sees it, so Escape closes the form from anywhere.
    ''' All other keys go to the base handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, _
                                              keyData As System.Windows.Forms.Keys) As Boolean
        Try
            Select Case keyData
                Case Keys.Escape
                    Me.Close()

            End Select

            Return MyBase.ProcessCmdKey(msg, keyData)

        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try

    End Function
    Private Sub DgvDocumentacion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DgvDocumentacion.KeyPress
        ' The period key deletes the active row's file, the same as the Delete key below,
        ' including the confirmation prompt.
        If e.KeyChar = "."c Then

            EliminarArchivo()

        End If
    End Sub

    Private Sub DgvDocumentacion_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvDocumentacion.KeyDown
        ' Escape closes the form and Delete deletes the active file; both are handled while the
        ' grid has focus.
        If e.KeyCode = Keys.Escape Then Me.Close()

        If e.KeyCode = Keys.Delete Then
            EliminarArchivo()
        End If
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form when the form itself receives the key.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
