' Manages the images of one article, chosen by codigoarticulo, in two groups of nine picture
' slots. Slots 1 to 9 hold image bytes stored in invImagenesArticulo in the company's _ARCHIVOS
' database, while slots 11 to 19 show objects kept in a cloud storage bucket whose key and link
' are recorded in invArticulosIMG. CargaDocumentacion empties a group and refills it, using each
' row's idorden to pick the slot and putting the row id in the slot's Tag. The context-menu
' handlers read that Tag and the slot name to add, replace, delete or mark an image as principal,
' and every change reloads its group. Changes to slots 1 to 9 also call CArgaImagen on the Owner
' cast to FrmMaestroArticulos, so the form must be shown with that form as its Owner.
Imports System.IO
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Prixus.Aws.GenerarLink
Imports Prixus.Aws.ObtenerObjeto
Imports Prixus.Aws.AgregarArchivo
Imports Prixus.Aws.EliminarObjeto
Public Class FormImagenesArticulo
    Public codigoarticulo As String = ""
    Private openDlg As New OpenFileDialog()
    ''' <summary>
    ''' Rows of the most recent load; each CargaDocumentacion call replaces it, so after Shown it
    ''' holds the bucket rows, since that group loads second. AbrirVisor hands this same table to
    ''' the viewer.
    ''' </summary>
    Public dtfiles As New DataTable()
    Private Const bucketRegion As String = "sa-east-1" 'sa-east-1 (Sao Paulo) region 
    Private Const bucket As String = "bucket-imagenes-ejemplo"
    ''' <summary>
    ''' Created on Load with StrCon; used only to check whether a bucket image is linked to a
    ''' published listing before it can be deleted.
    ''' </summary>
    Dim unArticulo As Articulos
    Private Sub FormImagenesArticulo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        unArticulo = New Articulos(StrCon)

        openDlg.Filter = "JPEG Images|*.jpg|GIF Images|*.gif|BITMAPS|*.bmp"

        ' This assignment replaces the filter set on the line above, so the dialog offers the
        ' image-extension filter first and all files second.
        openDlg.Filter = "Images (*.BMP;*.JPG;*.GIF,*.PNG,*.TIFF)|*.BMP;*.JPG;*.GIF;*.PNG;*.TIFF|" + "All files (*.*)|*.*"
        ' Blanks the captions of slots 1 to 9 until CargaDocumentacion fills them.
        LabelX1.Text = ""
        LabelX2.Text = ""
        LabelX3.Text = ""
        LabelX4.Text = ""
        LabelX5.Text = ""
        LabelX6.Text = ""
        LabelX7.Text = ""
        LabelX8.Text = ""
        LabelX9.Text = ""
    End Sub
    ''' <summary>
    ''' ecommerce picks the group to reload; lookup and maestro only matter for slots 1 to 9. With
    ''' lookup it opens the viewer on a chosen slot, and without lookup a single stored image is
    ''' marked principal. Any exception is logged and not rethrown, so a failed load leaves the
    ''' group partly filled.
    ''' </summary>
    Public Sub CargaDocumentacion(lookup As Boolean, maestro As Boolean, Optional ecommerce As Boolean = False)
        Try

            If ecommerce Then

                ' Tags and images are reset before the query so that slots with no row stay empty
                ' with Tag Nothing, which the add handlers convert to id 0 and treat as a new
                ' record.
                PictureBox11.Tag = Nothing
                PictureBox12.Tag = Nothing
                PictureBox13.Tag = Nothing
                PictureBox14.Tag = Nothing
                PictureBox15.Tag = Nothing
                PictureBox16.Tag = Nothing
                PictureBox17.Tag = Nothing
                PictureBox18.Tag = Nothing
                PictureBox19.Tag = Nothing
                PictureBox11.Image = Nothing
                PictureBox12.Image = Nothing
                PictureBox13.Image = Nothing
                PictureBox14.Image = Nothing
                PictureBox15.Image = Nothing
                PictureBox16.Image = Nothing
                PictureBox17.Image = Nothing
                PictureBox18.Image = Nothing
                PictureBox19.Image = Nothing

                LabelX11.Text = ""
                LabelX12.Text = ""
                LabelX13.Text = ""
                LabelX14.Text = ""
                LabelX15.Text = ""
                LabelX16.Text = ""
                LabelX17.Text = ""
                LabelX18.Text = ""
                LabelX19.Text = ""

                Dim sqltext As String
                sqltext = ""
                Dim dts As New DataSet
                Dim cn As New SqlConnection(StrCon)
                ' The adapter is built with empty text; the real query is put on its SelectCommand
                ' once the string is complete. Because the connection is opened explicitly, Fill
                ' leaves it open and it is closed by hand right after.
                Dim da As New SqlDataAdapter(sqltext, cn)
                cn.Open()

                ' Bucket rows live in invArticulosIMG on the default StrCon database, not in the
                ' _ARCHIVOS database used by the other group.
                sqltext = sqltext & " SELECT  id, codbus, idorden, ruta_aws, url, loging, fecing, logmod, fecmod"
                sqltext = sqltext & " FROM invArticulosIMG"
                sqltext = sqltext & " WHERE codbus=@codbus"

                da.SelectCommand.CommandText = sqltext
                da.SelectCommand.Parameters.AddWithValue("@codbus", codigoarticulo)
                dtfiles = New DataTable
                da.Fill(dtfiles)
                cn.Close()
                Dim sqlupdate As String
                sqlupdate = ""
                Dim streamImagen As New MemoryStream

                Dim imagen As Image
                For Each row As DataRow In dtfiles.Rows

                    ' idorden maps straight to a slot, for example 14 to PictureBox14; rows with
                    ' any other idorden are ignored, and if two rows share an idorden the later
                    ' one overwrites the slot.
                    Select Case CInt(row("idorden"))

                        Case 11
                            ' ObtenerImagen fetches the object by its stored key. The label keeps
                            ' that key because EliminarArchivo later reads it back to know which
                            ' object to remove.
                            PictureBox11.Image = ObtenerImagen(bucketRegion, bucket, row("ruta_aws"))
                            PictureBox11.SizeMode = PictureBoxSizeMode.StretchImage
                            LabelX11.Text = row("ruta_aws")
                            ' The row id kept in Tag is what the add, delete and principal
                            ' handlers read to find the record.
                            PictureBox11.Tag = row("id")
                        Case 12
                            PictureBox12.Image = ObtenerImagen(bucketRegion, bucket, row("ruta_aws"))
                            PictureBox12.SizeMode = PictureBoxSizeMode.StretchImage
                            LabelX12.Text = row("ruta_aws")
                            PictureBox12.Tag = row("id")
                        Case 13
                            PictureBox13.Image = ObtenerImagen(bucketRegion, bucket, row("ruta_aws"))
                            PictureBox13.SizeMode = PictureBoxSizeMode.StretchImage
                            LabelX13.Text = row("ruta_aws")
                            PictureBox13.Tag = row("id")
                        Case 14
                            PictureBox14.Image = ObtenerImagen(bucketRegion, bucket, row("ruta_aws"))
                            PictureBox14.SizeMode = PictureBoxSizeMode.StretchImage
                            LabelX14.Text = row("ruta_aws")
                            PictureBox14.Tag = row("id")
                        Case 15
                            PictureBox15.Image = ObtenerImagen(bucketRegion, bucket, row("ruta_aws"))
                            PictureBox15.SizeMode = PictureBoxSizeMode.StretchImage
                            LabelX15.Text = row("ruta_aws")
                            PictureBox15.Tag = row("id")
                        Case 16
                            PictureBox16.Image = ObtenerImagen(bucketRegion, bucket, row("ruta_aws"))
                            PictureBox16.SizeMode = PictureBoxSizeMode.StretchImage
                            LabelX16.Text = row("ruta_aws")
                            PictureBox16.Tag = row("id")
                        Case 17
                            PictureBox17.Image = ObtenerImagen(bucketRegion, bucket, row("ruta_aws"))
                            PictureBox17.SizeMode = PictureBoxSizeMode.StretchImage
                            LabelX17.Text = row("ruta_aws")
                            PictureBox17.Tag = row("id")
                        Case 18
                            PictureBox18.Image = ObtenerImagen(bucketRegion, bucket, row("ruta_aws"))
                            PictureBox18.SizeMode = PictureBoxSizeMode.StretchImage
                            LabelX18.Text = row("ruta_aws")
                            PictureBox18.Tag = row("id")
                        Case 19
                            PictureBox19.Image = ObtenerImagen(bucketRegion, bucket, row("ruta_aws"))
                            PictureBox19.SizeMode = PictureBoxSizeMode.StretchImage
                            LabelX19.Text = row("ruta_aws")
                            PictureBox19.Tag = row("id")
                    End Select

                Next


            Else
                PictureBox1.Tag = Nothing
                PictureBox2.Tag = Nothing
                PictureBox3.Tag = Nothing
                PictureBox4.Tag = Nothing
                PictureBox5.Tag = Nothing
                PictureBox6.Tag = Nothing
                PictureBox7.Tag = Nothing
                PictureBox8.Tag = Nothing
                PictureBox9.Tag = Nothing
                PictureBox1.Image = Nothing
                PictureBox2.Image = Nothing
                PictureBox3.Image = Nothing
                PictureBox4.Image = Nothing
                PictureBox5.Image = Nothing
                PictureBox6.Image = Nothing
                PictureBox7.Image = Nothing
                PictureBox8.Image = Nothing
                PictureBox9.Image = Nothing
                LabelX1.Text = ""
                LabelX2.Text = ""
                LabelX3.Text = ""
                LabelX4.Text = ""
                LabelX5.Text = ""
                LabelX6.Text = ""
                LabelX7.Text = ""
                LabelX8.Text = ""
                LabelX9.Text = ""

                Dim sqltext As String
                sqltext = ""
                Dim dts As New DataSet
                Dim cn As New SqlConnection(StrCon)
                Dim da As New SqlDataAdapter(sqltext, cn)
                cn.Open()

                sqltext = sqltext & " SELECT  id, codbus, idorden, principal, nombre_archivo, tipo_archivo, fecha_creacion, size, archivo, descripcion, loging, fecing, logmod, fecmod"
                sqltext = sqltext & " FROM "
                ' The table is reached through a three-part name built from bdempresa; for
                ' example, bdempresa EMP01 gives EMP01_ARCHIVOS.dbo.invImagenesArticulo, read over
                ' the StrCon connection.
                sqltext = sqltext & bdempresa & "_ARCHIVOS.dbo.invImagenesArticulo"
                sqltext = sqltext & " WHERE codbus=@codbus"

                da.SelectCommand.CommandText = sqltext
                da.SelectCommand.Parameters.AddWithValue("@codbus", codigoarticulo)
                dtfiles = New DataTable
                da.Fill(dtfiles)
                cn.Close()
                Dim sqlupdate As String
                sqlupdate = ""
                Dim streamImagen As New MemoryStream

                Dim imagen As Image

                For Each row As DataRow In dtfiles.Rows
                    ' A NULL archivo column cannot be cast to Byte(), so such a row throws and
                    ' ends the whole load in the Catch below, leaving the remaining slots empty.
                    Dim bytes() As Byte = CType(row("archivo"), Byte())
                    ' Each row gets its own stream, because an image made by Image.FromStream
                    ' needs its stream to stay open for as long as the image is used.
                    streamImagen = New MemoryStream(bytes)

                    Select Case CInt(row("idorden"))
                        Case 1
                            PictureBox1.Image = Image.FromStream(streamImagen)
                            LabelX1.Text = row("descripcion")
                            PictureBox1.Tag = row("id")
                            ' The description is also stored on the image's own Tag so that
                            ' AbrirVisor can pass it to the viewer with the image.
                            PictureBox1.Image.Tag = row("descripcion")

                        Case 2
                            PictureBox2.Image = Image.FromStream(streamImagen)
                            LabelX2.Text = row("descripcion")
                            PictureBox2.Tag = row("id")
                            PictureBox2.Image.Tag = row("descripcion")
                        Case 3
                            PictureBox3.Image = Image.FromStream(streamImagen)
                            LabelX3.Text = row("descripcion")
                            PictureBox3.Tag = row("id")
                            PictureBox3.Image.Tag = row("descripcion")
                        Case 4
                            PictureBox4.Image = Image.FromStream(streamImagen)
                            LabelX4.Text = row("descripcion")
                            PictureBox4.Tag = row("id")
                            PictureBox4.Image.Tag = row("descripcion")
                        Case 5
                            PictureBox5.Image = Image.FromStream(streamImagen)
                            LabelX5.Text = row("descripcion")
                            PictureBox5.Tag = row("id")
                            PictureBox5.Image.Tag = row("descripcion")
                        Case 6
                            PictureBox6.Image = Image.FromStream(streamImagen)
                            LabelX6.Text = row("descripcion")
                            PictureBox6.Tag = row("id")
                            PictureBox6.Image.Tag = row("descripcion")
                        Case 7
                            PictureBox7.Image = Image.FromStream(streamImagen)
                            LabelX7.Text = row("descripcion")
                            PictureBox7.Tag = row("id")
                            PictureBox7.Image.Tag = row("descripcion")
                        Case 8
                            PictureBox8.Image = Image.FromStream(streamImagen)
                            LabelX8.Text = row("descripcion")
                            PictureBox8.Tag = row("id")
                            PictureBox8.Image.Tag = row("descripcion")
                        Case 9
                            PictureBox9.Image = Image.FromStream(streamImagen)
                            LabelX9.Text = row("descripcion")
                            PictureBox9.Tag = row("id")
                            PictureBox9.Image.Tag = row("descripcion")

                    End Select
                Next
                ' Lookup mode picks one slot and opens the viewer on it instead of staying on this
                ' form.
                If lookup Then
                    Dim imagen_fija As PictureBox = Nothing
                    ' Without maestro, the first filled slot from 1 to 9 is chosen; if none is
                    ' filled, the loop ends on PictureBox9, which is empty, so the alert below
                    ' fires.
                    If Not maestro Then
                        Dim x As Integer = 0
                        Dim i As Integer = 1
                        While i <= 9
                            ' Lookup by name relies on slots 1 to 9 being direct children of
                            ' Panel1 named PictureBox1 to PictureBox9.
                            imagen_fija = Me.Panel1.Controls("PictureBox" & i)
                            If Not IsNothing(imagen_fija.Image) Then Exit While
                            i = i + 1
                        End While
                    Else
                        Dim i As Integer = 1
                        While i <= 9
                            imagen_fija = Me.Panel1.Controls("PictureBox" & i)
                            ' With maestro, the slot whose row id matches the id held in the
                            ' owner's PictureBox1.Tag is chosen, so the viewer opens on the image
                            ' the master form shows; with no match, PictureBox9 is left selected.
                            If imagen_fija.Tag = CType(Owner, FrmMaestroArticulos).PictureBox1.Tag Then Exit While
                            i = i + 1

                        End While

                    End If
                    ' When the chosen slot has no image, the user is warned and this form closes
                    ' without opening the viewer.
                    If IsNothing(imagen_fija.Image) Then
                        Alerta_Msgbox("Imagenes No definidas", "Alerta")
                        Me.Close()
                    Else
                        AbrirVisor(imagen_fija)
                    End If

                Else
                    ' Outside lookup, an article with exactly one stored image gets it marked
                    ' principal automatically; Principal also makes the owner reload its image.
                    If dtfiles.Rows.Count = 1 Then
                        Dim id As Integer = dtfiles.Rows(0)("id")
                        Principal(id)
                    End If

                End If


            End If
        Catch ex As Exception
            Log(dirdellog, $"ERROR – {"Cargar Imagenes " & ex.Message}", ex.StackTrace, True, MessageBoxIcon.Information, "Cuadro de Mensaje", False)

        End Try
    End Sub

    ''' <summary>
    ''' SourceControl of the menu's owner strip is the slot that was right-clicked, so the handler
    ''' knows which slot to fill.
    ''' </summary>
    Private Sub AgregarArchivoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AgregarArchivoToolStripMenuItem.Click
        Dim TSMI As ToolStripMenuItem = sender
        Dim CMS As ContextMenuStrip = TSMI.Owner
        Dim imagen As PictureBox = CMS.SourceControl

        Dim idarchivo, idorden As Integer
        ' An empty slot has Tag Nothing, which converts to 0 and makes Agregar_Archivo insert
        ' instead of update.
        idarchivo = imagen.Tag
        Dim nombreimagen As String
        nombreimagen = imagen.Name
        ' The slot number is the last character of the control name: PictureBox7 gives 7. This
        ' only works for the single-digit slots; the bucket slots take two characters.
        idorden = nombreimagen.Substring(nombreimagen.Length - 1)
        Agregar_Archivo(idarchivo, idorden, imagen)
    End Sub

    ''' <summary>
    ''' Asks for a file, rejects anything over 10 MB, then either uploads it to the bucket and
    ''' records it in invArticulosIMG, or stores its bytes in the _ARCHIVOS table. An id_archivo of
    ''' 0 inserts a new row for the slot's idorden; any other value updates that row. The affected
    ''' group is then reloaded.
    ''' </summary>
    Private Function Agregar_Archivo(id_archivo As Integer, idorden As Integer, control As PictureBox, Optional ecommerce As Boolean = False)

        Dim Archivo() As Byte
        Dim nombre_archivo As String = ""
        Dim tamano_archivo As Decimal
        tamano_archivo = 0
        Dim ruta_archivo_bd As String = ""
        Dim url_archivo As String = ""

        With openDlg
            .ValidateNames = True
            .Multiselect = True
            .Title = "Seleccione un Archivo Inferior o Igual a 10 Mb"

            ' Cancelling the dialog leaves the function with nothing changed.
            If openDlg.ShowDialog() = DialogResult.OK Then
            Else
                Exit Function
            End If
        End With
        ' Only FileName, the first selected file, is processed, even though the dialog allows
        ' several to be chosen.
        Dim myFile As String = openDlg.FileName

        ' Size in megabytes: 15,728,640 bytes gives 15.0 and is rejected, while 10,485,760 bytes
        ' gives exactly 10.0 and passes, because the test is strictly greater than.
        Dim myFilesize As Double = New IO.FileInfo(myFile).Length / 1024 / 1024

        If myFilesize > 10.0 Then
            Alerta_Msgbox("Archivo demasiado grande,Maximo 10 Mb", "Alerta")
            Exit Function
        End If

        ' The whole file is read into memory here, but the bytes are only written in the _ARCHIVOS
        ' branch; the bucket branch uploads from the path.
        Archivo = ReadFile(myFile)
        Dim myfileinf As New IO.FileInfo(myFile)

        tamano_archivo = myfileinf.Length
        nombre_archivo = myfileinf.Name
        If ecommerce Then
            ' The key prefix is Inventario/articulos/imagenes/ followed by rutempresa and
            ' codigoarticulo, and the stored key appends the file name, so two uploads with the
            ' same file name for the same article share one key.
            Dim ruta_archvivo_actual As String = "Inventario/articulos/imagenes/" & rutempresa & "/" & codigoarticulo & "/"
            ruta_archivo_bd = ruta_archvivo_actual & nombre_archivo
            url_archivo = ""

            ' The generated link is made valid for ten years from now, and the same date is saved
            ' in fecexpiracion_url.
            Dim fecha_expiracion As DateTime = Now
            fecha_expiracion = fecha_expiracion.AddYears(10)

            ' The database is touched only when Agregar reports success; on failure nothing is
            ' recorded and the slots are not reloaded.
            If Agregar(bucketRegion, bucket, ruta_archvivo_actual, myFile) Then

                ' Generar builds a link to the full object key that lasts until the expiry date.
                url_archivo = Generar(bucketRegion, bucket, ruta_archivo_bd, fecha_expiracion)

                Dim cn As New SqlConnection(StrCon)
                Dim sqltext As String = ""
                cn.Open()
                Dim cantidad As Integer = 0

                Dim cm As New SqlClient.SqlCommand(sqltext, cn)

                If id_archivo = 0 Then
                    sqltext = " INSERT      INTO    invArticulosIMG(codbus, idorden, ruta_aws, url, loging, fecing, logmod, fecmod, fecexpiracion_url)"
                    sqltext = sqltext & "VALUES (@codbus, @idorden, @ruta_aws, @url, @login, GETDATE(), @login, GETDATE(), @fecexpiracion_url)"
                    ' Scope_Identity makes ExecuteScalar return the new row's id, which is
                    ' converted to Integer.
                    sqltext = sqltext & ";Select Scope_Identity()"
                    cm = New SqlClient.SqlCommand(sqltext, cn)
                    cm.Parameters.Add(New SqlParameter("@codbus", codigoarticulo))
                    cm.Parameters.Add(New SqlParameter("@idorden", idorden))
                    cm.Parameters.Add(New SqlParameter("@ruta_aws", ruta_archivo_bd))
                    cm.Parameters.Add(New SqlParameter("@url", url_archivo))
                    cm.Parameters.Add(New SqlParameter("@login", login_id))
                    cm.Parameters.Add(New SqlParameter("@fecexpiracion_url", fecha_expiracion))

                    id_archivo = cm.ExecuteScalar

                Else
                    ' Only the key, link, expiry and audit fields change, so the row keeps its
                    ' article and idorden.
                    sqltext = " UPDATE invArticulosIMG SET ruta_aws=@ruta_aws, url = @url, fecexpiracion_url = @fecexpiracion_url "
                    sqltext = sqltext & " ,logmod=@login, fecmod=GETDATE()"
                    sqltext = sqltext & " WHERE id=@id"
                    cm = New SqlClient.SqlCommand(sqltext, cn)
                    cm.Parameters.Add(New SqlParameter("@id", id_archivo))
                    cm.Parameters.Add(New SqlParameter("@ruta_aws", ruta_archivo_bd))
                    cm.Parameters.Add(New SqlParameter("@url", url_archivo))
                    cm.Parameters.Add(New SqlParameter("@login", login_id))
                    cm.Parameters.Add(New SqlParameter("@fecexpiracion_url", fecha_expiracion))
                    cm.ExecuteScalar()

                End If

                cn.Close()

                ' Reloads the bucket slots so the new or replaced image appears.
                CargaDocumentacion(False, False, True) 'ecommerce
            End If
        Else

            ' This connection opens directly on the _ARCHIVOS database, so the table names below
            ' need no database prefix.
            Dim StrConArc As String = "Data Source=" & mi_Servidor & ";Initial Catalog=" & bdempresa & "_ARCHIVOS;Persist Security Info=False;User ID=" & usuario & ";Password=" & pass & ";Connect Timeout=40"

            Dim cn As New SqlConnection(StrConArc)
            Dim sqltext As String = ""
            cn.Open()
            Dim cantidad As Integer = 0

            Dim cm As New SqlClient.SqlCommand(sqltext, cn)

            If id_archivo = 0 Then
                sqltext = " INSERT      INTO    invImagenesArticulo(codbus, idorden, principal, nombre_archivo, tipo_archivo, fecha_creacion, size, archivo, descripcion, loging, fecing, logmod, fecmod)"
                sqltext = sqltext & "VALUES (@codbus,@idorden,@principal,@nombre_archivo, @tipo_archivo,getdate(),@size,@archivo,@descripcion, @login, GETDATE(), @login, GETDATE())"
                sqltext = sqltext & ";Select Scope_Identity()"
                cm = New SqlClient.SqlCommand(sqltext, cn)
                cm.Parameters.Add(New SqlParameter("@codbus", codigoarticulo))
                cm.Parameters.Add(New SqlParameter("@idorden", idorden))
                ' New images start as not principal; only Principal sets the flag.
                cm.Parameters.Add(New SqlParameter("@principal", 0))
                cm.Parameters.Add(New SqlParameter("@nombre_archivo", nombre_archivo))
                cm.Parameters.Add(New SqlParameter("@tipo_archivo", ShellServices.GetFileType(nombre_archivo)))
                cm.Parameters.Add(New SqlParameter("@size", tamano_archivo))
                cm.Parameters.Add(New SqlParameter("@archivo", Archivo))
                cm.Parameters.Add(New SqlParameter("@descripcion", nombre_archivo))
                cm.Parameters.Add(New SqlParameter("@login", login_id))

                id_archivo = cm.ExecuteScalar

            Else
                ' Replacing an image rewrites its bytes, name, description, type and size, but
                ' keeps its idorden and principal flag.
                sqltext = " UPDATE invImagenesArticulo SET archivo=@archivo,nombre_archivo =@nombre_archivo,descripcion=@descripcion, tipo_archivo =@tipo_archivo"
                sqltext = sqltext & ", fecha_creacion=getdate(), size= @size,logmod=@login,fecmod=GETDATE()"
                sqltext = sqltext & " WHERE id=@id"
                cm = New SqlClient.SqlCommand(sqltext, cn)
                cm.Parameters.Add(New SqlParameter("@id", id_archivo))
                cm.Parameters.Add(New SqlParameter("@nombre_archivo", nombre_archivo))
                cm.Parameters.Add(New SqlParameter("@tipo_archivo", ShellServices.GetFileType(nombre_archivo)))
                cm.Parameters.Add(New SqlParameter("@size", tamano_archivo))
                cm.Parameters.Add(New SqlParameter("@archivo", Archivo))
                cm.Parameters.Add(New SqlParameter("@descripcion", nombre_archivo))
                cm.Parameters.Add(New SqlParameter("@login", login_id))
                cm.ExecuteScalar()

            End If

            cn.Close()

            ' There is no Try here, so if Owner is not a FrmMaestroArticulos the cast throws to
            ' the click handler after the slots have already been reloaded.
            CargaDocumentacion(False, False)
            CType(Owner, FrmMaestroArticulos).CArgaImagen()
        End If
    End Function
    ''' <summary>
    ''' Reads the whole file into a byte array; the CInt on the length is within range because
    ''' callers have already capped files at 10 MB. Closing the BinaryReader also closes the
    ''' FileStream beneath it.
    ''' </summary>
    Private Function ReadFile(ByVal sPath As String) As Byte()
        Dim data As Byte() = Nothing
        Dim FI As New FileInfo(sPath)
        Dim numBytes As Long = FI.Length
        Dim FS As New FileStream(sPath, FileMode.Open, FileAccess.Read)
        Dim BR As New BinaryReader(FS)
        data = BR.ReadBytes(CInt(numBytes))
        BR.Close()
        Return data
    End Function

    ''' <summary>
    ''' Loads slots 1 to 9 first and the bucket slots second, so dtfiles ends up holding the bucket
    ''' rows. Lookup is off, so an article with a single stored image is marked principal each time
    ''' the form is shown.
    ''' </summary>
    Private Sub FormImagenesArticulo_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        CargaDocumentacion(False, False)
        CargaDocumentacion(False, False, True)
    End Sub

    ''' <summary>
    ''' Clears the highlight on every picture box in Panel1, then marks the clicked one orange, so
    ''' only one slot stays highlighted.
    ''' </summary>
    Private Sub Pic1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click, PictureBox2.Click, PictureBox3.Click, PictureBox4.Click, PictureBox5.Click, _
            PictureBox6.Click, PictureBox7.Click, PictureBox8.Click, PictureBox9.Click
        For Each Ctxt As Control In Me.Panel1.Controls
            If TypeOf Ctxt Is PictureBox Then
                Highlighter1.SetHighlightColor(Ctxt, DevComponents.DotNetBar.Validator.eHighlightColor.None)
            End If
        Next
        Highlighter1.SetHighlightColor(sender, DevComponents.DotNetBar.Validator.eHighlightColor.Orange)
    End Sub

    Private Sub Pic1_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox1.MouseLeave, PictureBox2.MouseLeave, PictureBox3.MouseLeave, PictureBox4.MouseLeave, PictureBox5.MouseLeave, _
            PictureBox6.MouseLeave, PictureBox7.MouseLeave, PictureBox8.MouseLeave, PictureBox9.MouseLeave
        ' Leaving a slot removes its highlight.
        Highlighter1.SetHighlightColor(sender, DevComponents.DotNetBar.Validator.eHighlightColor.None)
    End Sub

    ''' <summary>
    ''' Highlights the slot under the context menu, so the user can see which slot the chosen action
    ''' will affect.
    ''' </summary>
    Private Sub ContextMenuaRCHIVOS_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuaRCHIVOS.Opening
        Dim contextMenu As ContextMenuStrip = sender
        Dim imagen As PictureBox = contextMenu.SourceControl
        For Each Ctxt As Control In Me.Panel1.Controls
            If TypeOf Ctxt Is PictureBox Then
                Highlighter1.SetHighlightColor(Ctxt, DevComponents.DotNetBar.Validator.eHighlightColor.None)
            End If
        Next
        Highlighter1.SetHighlightColor(imagen, DevComponents.DotNetBar.Validator.eHighlightColor.Orange)
    End Sub

    Private Sub PictureBox1_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox1.DoubleClick, PictureBox2.DoubleClick, PictureBox3.DoubleClick, PictureBox4.DoubleClick, PictureBox5.DoubleClick, _
            PictureBox6.DoubleClick, PictureBox7.DoubleClick, PictureBox8.DoubleClick, PictureBox9.DoubleClick
        ' Opens the viewer on the double-clicked slot.
        AbrirVisor(sender)
    End Sub
    ''' <summary>
    ''' Reuses an open viewer when its codigoarticulo equals codigobus; otherwise it builds a new
    ''' viewer with clones of every filled slot from 1 to 9 and starts it on the clicked one.
    ''' </summary>
    Private Sub AbrirVisor(ByVal sender As Object)


        For Each ofrm As Form In Application.OpenForms
            ' Matches open forms by the name of the viewer's default instance.
            If ofrm.Name = FormArticuloImagenVsor.Name Then
                If codigobus = CType(ofrm, FormArticuloImagenVsor).codigoarticulo Then
                    ofrm.Show()
                    ofrm.Activate()
                    Exit Sub
                End If
            End If
        Next
        Dim FormNueva As New FormArticuloImagenVsor
        FormNueva.codigoarticulo = codigoarticulo
        Dim idactual As Integer
        FormNueva.listimagenes = New List(Of Image)
        FormNueva.listimagenes.Clear()

        ' Starts as the slot digit of the sender and is later replaced with the sender's index in
        ' the image list.
        idactual = sender.Name.Substring(sender.Name.Length - 1)


        ' Collects the filled slots in order from 1 to 9, so the viewer's order follows the slot
        ' numbers and skips any gaps.
        Dim listapciture As New List(Of PictureBox)

        If Not IsNothing(PictureBox1.Image) Then
            listapciture.Add(PictureBox1)
        End If
        If Not IsNothing(PictureBox2.Image) Then
            listapciture.Add(PictureBox2)
        End If
        If Not IsNothing(PictureBox3.Image) Then
            listapciture.Add(PictureBox3)
        End If
        If Not IsNothing(PictureBox4.Image) Then
            listapciture.Add(PictureBox4)
        End If
        If Not IsNothing(PictureBox5.Image) Then
            listapciture.Add(PictureBox5)
        End If
        If Not IsNothing(PictureBox6.Image) Then
            listapciture.Add(PictureBox6)
        End If
        If Not IsNothing(PictureBox7.Image) Then
            listapciture.Add(PictureBox7)
        End If
        If Not IsNothing(PictureBox8.Image) Then
            listapciture.Add(PictureBox8)
        End If
        If Not IsNothing(PictureBox9.Image) Then
            listapciture.Add(PictureBox9)
        End If
        For Each picvalue In listapciture
            If Not IsNothing(picvalue.Image) Then

                ' A clone is handed to the viewer, so the viewer gets its own Image object apart
                ' from the one shown in the slot.
                Dim image As Image = CType(picvalue.Image.Clone(), Image)
                Dim DicImagen As New Dictionary(Of String, String)

                ' Each cloned image carries its row id, slot name and description in a dictionary
                ' on its Tag for the viewer to use.
                DicImagen("idarchivo") = picvalue.Tag
                DicImagen("idorden") = picvalue.Name.Substring(sender.Name.Length - 1)
                DicImagen("name") = picvalue.Name
                DicImagen("descripcion") = picvalue.Image.Tag

                image.Tag = DicImagen
                FormNueva.listimagenes.Add(image)
                ' The start index is the sender's position among the filled slots: with slots 2, 5
                ' and 7 filled, double-clicking slot 5 gives index 1.
                If sender.Name = DicImagen("name") Then
                    idactual = FormNueva.listimagenes.Count - 1
                End If
            End If
        Next

        ' With no filled slots, no viewer is opened.
        If FormNueva.listimagenes.Count = 0 Then
            Exit Sub
        End If

        FormNueva.Owner = Me
        FormNueva.dtfiles = New DataTable
        ' The viewer receives a reference to this form's table, replacing the empty table created
        ' on the line above.
        FormNueva.dtfiles = dtfiles
        FormNueva.Text = Text
        FormNueva.idactual = idactual
        FormNueva.PictureBox1.Image = Nothing
        FormNueva.Show()

    End Sub
    ''' <summary>
    ''' Marks the right-clicked slot's record as the article's principal image; an empty slot is
    ''' ignored.
    ''' </summary>
    Private Sub ImagenPrincipalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImagenPrincipalToolStripMenuItem.Click
        Dim TSMI As ToolStripMenuItem = sender
        Dim CMS As ContextMenuStrip = TSMI.Owner
        Dim imagen As PictureBox = CMS.SourceControl
        If IsNothing(imagen.Image) Then Exit Sub
        Dim idarchivo As Integer = imagen.Tag
        Principal(idarchivo)
    End Sub
    Private Sub EliminarDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EliminarDocumentoToolStripMenuItem.Click
        Dim TSMI As ToolStripMenuItem = sender
        Dim CMS As ContextMenuStrip = TSMI.Owner
        Dim imagen As PictureBox = CMS.SourceControl
        ' This handler does not check for an empty slot, whose Tag Nothing converts to id 0.
        Dim idarchivo As Integer = imagen.Tag
        EliminarArchivo(idarchivo)
    End Sub
    ''' <summary>
    ''' Asks for confirmation, then deletes either a bucket object and its invArticulosIMG row, or
    ''' an _ARCHIVOS row, and reloads the affected group. idorden is only used for bucket slots, to
    ''' find the label holding the object key.
    ''' </summary>
    Private Sub EliminarArchivo(idarchivo As Long, Optional ecommerce As Boolean = False, Optional idorden As Integer = 0)
        Try
            Dim resp As Integer
            resp = PreguntaSimple_Msgbox("¿Esta Seguro?", "Confirmación", MessageBoxIcon.Warning)
            ' Any other answer leaves everything unchanged.
            If resp = DialogResult.Yes Then
                If ecommerce Then

                    Dim ruta_archvivo_actual As String = "Inventario/articulos/imagenes/" & rutempresa & "/" & codigoarticulo & "/"
                    Dim ruta_aws As String = ""
                    ' The key is read from the slot's label, set when CargaDocumentacion loaded
                    ' the row; an idorden outside 11 to 19 leaves the key empty.
                    Select Case idorden
                        Case 11
                            ruta_aws = LabelX11.Text
                        Case 12
                            ruta_aws = LabelX12.Text
                        Case 13
                            ruta_aws = LabelX13.Text
                        Case 14
                            ruta_aws = LabelX14.Text
                        Case 15
                            ruta_aws = LabelX15.Text
                        Case 16
                            ruta_aws = LabelX16.Text
                        Case 17
                            ruta_aws = LabelX17.Text
                        Case 18
                            ruta_aws = LabelX18.Text
                        Case 19
                            ruta_aws = LabelX19.Text
                    End Select
                    ' The row is deleted only when removing the object from the bucket succeeds,
                    ' so a failed removal keeps both the object and its record.
                    If Eliminar(bucketRegion, bucket, ruta_aws) Then
                        Dim sqltext As String
                        sqltext = ""
                        Dim dts As New DataSet
                        Dim cn As New SqlConnection(StrCon)
                        Dim da As New SqlDataAdapter(sqltext, cn)

                        cn.Open()
                        ' T-SQL allows DELETE without FROM, so this reads as DELETE FROM
                        ' invArticulosIMG.
                        sqltext = sqltext & " DELETE "
                        sqltext = sqltext & " invArticulosIMG"
                        sqltext = sqltext & " WHERE ID=@id"
                        ' The adapter's SelectCommand is used as a plain command; ExecuteNonQuery
                        ' runs the DELETE on the connection that is already open.
                        da.SelectCommand.CommandText = sqltext
                        da.SelectCommand.Parameters.AddWithValue("@id", idarchivo)
                        da.SelectCommand.ExecuteNonQuery()
                        cn.Close()
                        CargaDocumentacion(False, False, True)
                    End If

                Else
                    Dim sqltext As String
                    sqltext = ""
                    Dim dts As New DataSet
                    Dim cn As New SqlConnection(StrCon)
                    Dim da As New SqlDataAdapter(sqltext, cn)

                    cn.Open()
                    sqltext = sqltext & " DELETE "
                    sqltext = sqltext & bdempresa & "_ARCHIVOS.dbo.invImagenesArticulo"
                    sqltext = sqltext & " WHERE ID=@id"
                    da.SelectCommand.CommandText = sqltext
                    da.SelectCommand.Parameters.AddWithValue("@id", idarchivo)
                    da.SelectCommand.ExecuteNonQuery()
                    cn.Close()
                    CargaDocumentacion(False, False)
                    CType(Owner, FrmMaestroArticulos).CArgaImagen()
                End If
            End If
        Catch ex As Exception
            Log(dirdellog, $"ERROR – {"AL ELIMINAR DOCUMENTO" & ex.Message}", ex.StackTrace, True, MessageBoxIcon.Information, "Cuadro de Mensaje", False)

        End Try
    End Sub
    ''' <summary>
    ''' Sets PRINCIPAL to 1 on the given row and to 0 on every other row of the same article, then
    ''' makes the owner reload its image. Errors are logged and not rethrown.
    ''' </summary>
    Private Sub Principal(idarchivo As Long)
        Try

            Dim sqltext As String
            sqltext = ""
            Dim dts As New DataSet
            Dim cn As New SqlConnection(StrCon)
            Dim da As New SqlDataAdapter(sqltext, cn)

            cn.Open()
            sqltext = sqltext & " UPDATE  "
            sqltext = sqltext & bdempresa & "_ARCHIVOS.dbo.invImagenesArticulo"
            sqltext = sqltext & " SET PRINCIPAL=1"
            sqltext = sqltext & " WHERE ID=@id"
            da.SelectCommand.CommandText = sqltext
            da.SelectCommand.Parameters.AddWithValue("@id", idarchivo)
            da.SelectCommand.ExecuteNonQuery()

            ' The second statement reuses the same command, so @id is still bound and only @codbus
            ' has to be added.
            sqltext = " UPDATE  "
            sqltext = sqltext & bdempresa & "_ARCHIVOS.dbo.invImagenesArticulo"
            sqltext = sqltext & " SET PRINCIPAL=0"
            sqltext = sqltext & " WHERE ID <> @id"
            sqltext = sqltext & " AND CODBUS =  @codbus"
            da.SelectCommand.CommandText = sqltext
            da.SelectCommand.Parameters.AddWithValue("@codbus", codigoarticulo)
            da.SelectCommand.ExecuteNonQuery()
            cn.Close()
            CType(Owner, FrmMaestroArticulos).CArgaImagen()
        Catch ex As Exception
            Log(dirdellog, $"ERROR – {"AL ELIMINAR DOCUMENTO" & ex.Message}", ex.StackTrace, True, MessageBoxIcon.Information, "Cuadro de Mensaje", False)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the form; every key, Escape included, is still passed to the base handler,
    ''' whose result is returned.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        Try
            Select Case keyData
                Case Keys.Escape

                    Me.Close()

            End Select

            Return MyBase.ProcessCmdKey(msg, keyData)
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
            Exit Function

        End Try
    End Function

    ''' <summary>
    ''' Bucket slots have two-digit numbers, so the last two characters of the name give idorden:
    ''' PictureBox14 gives 14.
    ''' </summary>
    Private Sub AgregarEcommerce_Click(sender As Object, e As EventArgs) Handles AgregarEcommerce.Click
        Dim TSMI As ToolStripMenuItem = sender
        Dim CMS As ContextMenuStrip = TSMI.Owner
        Dim imagen As PictureBox = CMS.SourceControl
        Dim idarchivo, idorden As Integer
        idarchivo = imagen.Tag
        Dim nombreimagen As String
        nombreimagen = imagen.Name
        idorden = nombreimagen.Substring(nombreimagen.Length - 2)
        Agregar_Archivo(idarchivo, idorden, imagen, True)
    End Sub

    Private Sub EliminarEcommerce_Click(sender As Object, e As EventArgs) Handles EliminarEcommerce.Click
        Dim TSMI As ToolStripMenuItem = sender
        Dim CMS As ContextMenuStrip = TSMI.Owner
        Dim imagen As PictureBox = CMS.SourceControl
        Dim idarchivo As Integer = imagen.Tag

        ' If the published-listing ids can be read and either is nonzero, deletion is refused; if
        ' the read returns False, deletion goes ahead.
        If unArticulo.leerIdImagenesEcommerce(idarchivo) Then
            If unArticulo.idImagenJumpSeller <> 0 Or unArticulo.idImagenWooCommerce <> 0 Then
                MsgBox("Imagen asociada a un articulos publicado, imposible borrar")
                Exit Sub
            End If
        End If

        Dim idorden As Integer
        Dim nombreimagen As String
        nombreimagen = imagen.Name
        ' Takes the two-digit slot number so that EliminarArchivo can pick the label that holds
        ' the object key.
        idorden = nombreimagen.Substring(nombreimagen.Length - 2)
        EliminarArchivo(idarchivo, True, idorden)

    End Sub

    Private Sub PictureBox11_Click(sender As Object, e As EventArgs) Handles PictureBox11.Click, PictureBox12.Click, PictureBox13.Click, PictureBox14.Click, PictureBox15.Click, PictureBox16.Click, _
            PictureBox17.Click, PictureBox18.Click, PictureBox19.Click


        ' Same highlighting as the handler for slots 1 to 9, but limited to the picture boxes in
        ' Panel2.
        For Each Ctxt As Control In Me.Panel2.Controls
            If TypeOf Ctxt Is PictureBox Then
                Highlighter1.SetHighlightColor(Ctxt, DevComponents.DotNetBar.Validator.eHighlightColor.None)
            End If
        Next
        Highlighter1.SetHighlightColor(sender, DevComponents.DotNetBar.Validator.eHighlightColor.Orange)
    End Sub
End Class
