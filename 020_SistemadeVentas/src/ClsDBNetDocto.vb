' Builds a semicolon-delimited text file for one sales document, filled from two stored procedures
' and named from the customer RUT, the document's SII code and its folio. Archivo first points the
' shared StrCon at each database in turn to build the helper objects, then reads the document type
' and the output directory. It asks before overwriting an existing file, then runs a header query
' and a detail query on one connection. It writes one A line, one A1 line, one B line per detail
' row and up to three D lines, then calls MarcaImpreso on the header object. Every outcome is
' reported to the user through MsgBox.
Imports System.Data.SqlClient
Imports System.IO
Public Class ClsDBNetDocto

    ''' <summary>
    ''' Connection helper whose BDD_ call changes the StrCon value read by each constructor and by
    ''' the SqlConnection in Archivo, so the order of BDD_ calls decides which database each object
    ''' uses.
    ''' </summary>
    Dim oConexión As New ClsConexión
    Dim unEncabezado As ClsEncabezado
    ''' <summary>
    ''' Document-type record; Archivo sets Grupo and coddoc from the form before Leer, and its
    ''' CodSII becomes the T part of the output file name.
    ''' </summary>
    Dim Documentos As ClsMDocumentos
    ''' <summary>
    ''' Sales parameters; after Leer, directorio1 is the folder where the output file is written.
    ''' </summary>
    Dim unParametro As ParametrosVen
    Dim unRegistro As Registro
    Dim unCliente As Clientes
    Dim unContacto As ClsContactos
    Dim unaRegion As ClsRegion
    Dim unArticulo As Articulos
    Dim unUniMed As Unidades
    ''' <summary>The form whose document is written (the caller sets it; FrmDocumentos below names this one).</summary>
    Public FrmDocumentos As FrmDocumentos
    Private Declare Function MakeSureDirectoryPathExists Lib "imagehlp.dll" (ByVal lpPath As String) As Long
    ''' <summary>
    ''' MakeSureDirectoryPathExists creates directories only up to the last backslash, so a missing
    ''' trailing one is added first. Without it, the final folder would not be created. The result
    ''' stays False when Dir already finds the directory. Otherwise it is whether Dir still finds
    ''' nothing after the call.
    ''' </summary>
    Private Function Create_Directory(ByVal sDirPath As String) As Boolean
        If Right(sDirPath, 1) <> "\" Then
            sDirPath = sDirPath & "\"
        End If
        Create_Directory = False
        If Len(Dir(sDirPath, FileAttribute.Directory)) = 0 Then
            MakeSureDirectoryPathExists(sDirPath)
            Create_Directory = (Len(Dir(sDirPath, FileAttribute.Directory)) = 0)
        End If
    End Function


    Private Sub Button2_Click()

    End Sub
    ''' <summary>
    ''' Reads everything from FrmDocumentos, so that field must be set and its type combos and folio
    ''' box filled before this is called. Nothing is returned; success and every error are shown
    ''' through MsgBox.
    ''' </summary>
    Public Sub Archivo()
        Dim file As System.IO.StreamWriter
        Dim sError As String = Nothing
        Dim generado As Boolean
        Dim confirmado As Boolean = False
        Dim rutsalida As String

        ' BDD_ switches StrCon to the named database. Each constructor below receives StrCon as it
        ' stands at that moment, so ClsMDocumentos gets the "ventas" string and Registro the
        ' "alremex" one; reordering these calls swaps their databases.
        oConexión.BDD_("ventas")
        Documentos = New ClsMDocumentos(StrCon)
        unParametro = New ParametrosVen(StrCon)
        unParametro.Leer()
        unEncabezado = New ClsEncabezado(StrCon)
        oConexión.BDD_("alremex")
        unRegistro = New Registro(StrCon)
        If unRegistro.Leer Then
        End If
        ' These must be set before Leer so that CodSII matches the selected group and type; the
        ' file name below depends on it.
        Documentos.Grupo = FrmDocumentos.Cmb_TipoDoctoGrupo.SelectedValue
        Documentos.coddoc = FrmDocumentos.Cmb_TipoDocto.SelectedValue
        If Documentos.Leer Then
        End If

        ' Fields are zero-padded to fixed widths; PadLeft never truncates longer values. Example:
        ' directorio1 "C:\dte", RUT text "12345678", CodSII 33 and folio "1500" give
        ' C:\dte\E012345678T033F0000001500.txt.
        rutsalida = unParametro.directorio1 + "\" + "E" + FrmDocumentos.txtRutcte.Text.PadLeft(9, "0") + "T" + Documentos.CodSII.ToString.PadLeft(3, "0") + _
                            "F" + FrmDocumentos.txtNuminv.Text.PadLeft(10, "0") + ".txt"

        ' Answering No leaves before any connection is opened. Yes sets confirmado, so the second
        ' check further down skips its prompt.
        If System.IO.File.Exists(rutsalida) Then
            If (MsgBox("Archivo Existente. ¿ Desea Sobreescribirlo ?", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes) Then
                confirmado = True
            Else
                Exit Sub
            End If
        End If
        Dim comando As String
        Dim x As Integer = 0
        Dim fecha As String = Nothing

        ' StrCon was left on "alremex" by the Registro step, so it is switched back before the
        ' connection is built; the stored procedures are run against "ventas".
        oConexión.BDD_("ventas")
        Dim adaptador As SqlDataAdapter
        Dim adaptador2 As SqlDataAdapter
        Dim miconexión As New SqlConnection(StrCon)
        Try
            miconexión.Open()
            ' The header procedure and the detail procedure receive the same group, type and folio
            ' values. AddWithValue takes each parameter's type from the value passed:
            ' SelectedValue for the two combos and the raw text for the folio.
            comando = "exec sp_invDBNet_Tabla_A @grudoc, @coddoc, @numinv"
            Dim miAdaptadorSelect As New System.Data.SqlClient.SqlCommand(comando, miconexión)
            miAdaptadorSelect.Parameters.AddWithValue("@grudoc", FrmDocumentos.Cmb_TipoDoctoGrupo.SelectedValue)
            miAdaptadorSelect.Parameters.AddWithValue("@coddoc", FrmDocumentos.Cmb_TipoDocto.SelectedValue)
            miAdaptadorSelect.Parameters.AddWithValue("@numinv", FrmDocumentos.txtNuminv.Text)
            adaptador = New SqlDataAdapter
            adaptador.SelectCommand = miAdaptadorSelect
            Dim dsDocto As New DataSet
            adaptador.Fill(dsDocto)
            '-- Detalle Documento
            comando = "exec sp_invDBNet_Tabla_B @grudoc, @coddoc, @numinv"
            Dim miAdaptadorSelect2 As New System.Data.SqlClient.SqlCommand(comando, miconexión)
            miAdaptadorSelect2.Parameters.AddWithValue("@grudoc", FrmDocumentos.Cmb_TipoDoctoGrupo.SelectedValue)
            miAdaptadorSelect2.Parameters.AddWithValue("@coddoc", FrmDocumentos.Cmb_TipoDocto.SelectedValue)
            miAdaptadorSelect2.Parameters.AddWithValue("@numinv", FrmDocumentos.txtNuminv.Text)
            adaptador2 = New SqlDataAdapter
            adaptador2.SelectCommand = miAdaptadorSelect2
            Dim dsDocto2 As New DataSet
            adaptador2.Fill(dsDocto2)

            '-- Encabezado de Documento
            If dsDocto.Tables(0).Rows.Count = 0 Then
                ' Both result sets are checked before the file is created, so a missing header or
                ' detail leaves any existing file untouched. The Exit Sub still runs the outer
                ' Finally, which closes the connection.
                MsgBox("Encabezado de Documento NO Encontrado", MsgBoxStyle.OkOnly, "Generación Archivo")
                Exit Sub
            End If
            If dsDocto2.Tables(0).Rows.Count = 0 Then
                MsgBox("Detalle de Documento NO Encontrado", MsgBoxStyle.OkOnly, "Generación Archivo")
                Exit Sub
            End If
            Try
                ' Prompts only if the file exists now but did not exist at the first check,
                ' because confirmado is True whenever the user already accepted.
                If System.IO.File.Exists(rutsalida) AndAlso Not confirmado Then

                    If (MsgBox("Archivo Existente. ¿ Desea Sobreescribirlo ?", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes) Then

                    Else
                        Exit Sub
                    End If
                End If

                Try
                    ' Se crea un archivo para escritura.
                    file = System.IO.File.CreateText(rutsalida)
                    ' CreateText creates the file or truncates an existing one. In each record, a
                    ' field's position is the count of ";" written before it. Adding or removing a
                    ' single Write(";") shifts every later field of that line.
                    file.Write("A")
                    file.Write(";")
                    file.Write(dsDocto.Tables(0).Rows(0).Item("codsii"))  'codsii
                    file.Write(";")
                    file.Write(dsDocto.Tables(0).Rows(0).Item("version")) 'version
                    file.Write(";")
                    file.Write(dsDocto.Tables(0).Rows(0).Item("numinv")) 'folio
                    file.Write(";")
                    ' Dates and numbers go out through the writer's formatting, which follows the
                    ' current culture, so their text form depends on the machine's regional
                    ' settings.
                    file.Write(dsDocto.Tables(0).Rows(0).Item("fecdoc"))
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(dsDocto.Tables(0).Rows(0).Item("fecven"))
                    file.Write(";")
                    ' A RUT is written as eight zero-padded digits, a hyphen and its check digit,
                    ' with no dots. For example, rutemp 7654321 with digemp "K" gives 07654321-K.
                    ' The same pattern is used for the customer and the carrier.
                    file.Write(dsDocto.Tables(0).Rows(0).Item("rutemp").ToString.PadLeft(8, "0") + "-" + dsDocto.Tables(0).Rows(0).Item("digemp"))   'rutemp muestra sin puntos
                    file.Write(";")
                    file.Write(dsDocto.Tables(0).Rows(0).Item("empresa"))   'nombreemp
                    file.Write(";")
                    file.Write(dsDocto.Tables(0).Rows(0).Item("giremp"))   'Giroemp
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(dsDocto.Tables(0).Rows(0).Item("diremp")) 'Dirsuc
                    file.Write(";")
                    file.Write(dsDocto.Tables(0).Rows(0).Item("Comuna")) 'Comsuc
                    file.Write(";")
                    file.Write(dsDocto.Tables(0).Rows(0).Item("Ciudad")) 'Ciusuc
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(dsDocto.Tables(0).Rows(0).Item("rutcte").ToString.PadLeft(8, "0") + "-" + dsDocto.Tables(0).Rows(0).Item("digcte"))  'rutcliente
                    file.Write(";")
                    file.Write(";")
                    file.Write(dsDocto.Tables(0).Rows(0).Item("nomcte")) 'nomcte
                    file.Write(";")
                    file.Write(dsDocto.Tables(0).Rows(0).Item("gircte")) 'giro cliente
                    file.Write(";")
                    file.Write(dsDocto.Tables(0).Rows(0).Item("emacte")) 'Emacte
                    file.Write(";")
                    file.Write(dsDocto.Tables(0).Rows(0).Item("dircte")) 'dircte 
                    file.Write(";")
                    file.Write(dsDocto.Tables(0).Rows(0).Item("comuna_rec")) 'Comcte 
                    file.Write(";")
                    file.Write(dsDocto.Tables(0).Rows(0).Item("ciudad_rec")) 'Ciucte
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(dsDocto.Tables(0).Rows(0).Item("pattra")) 'pattra
                    file.Write(";")
                    file.Write(dsDocto.Tables(0).Rows(0).Item("ruttra").ToString.PadLeft(8, "0") + "-" + dsDocto.Tables(0).Rows(0).Item("digtra")) 'rut transpor
                    file.Write(";")
                    file.Write(dsDocto.Tables(0).Rows(0).Item("dirdes")) 'dirdest
                    file.Write(";")
                    file.Write(dsDocto.Tables(0).Rows(0).Item("comdes")) 'Comdest
                    file.Write(";")
                    file.Write(dsDocto.Tables(0).Rows(0).Item("ciudes")) 'Ciudest
                    file.Write(";")
                    file.Write(dsDocto.Tables(0).Rows(0).Item("neto")) 'neto
                    file.Write(";")
                    file.Write(dsDocto.Tables(0).Rows(0).Item("exento")) 'Exento
                    file.Write(";")
                    file.Write(";")
                    file.Write(dsDocto.Tables(0).Rows(0).Item("poriva")) 'tasa iva
                    file.Write(";")
                    file.Write(dsDocto.Tables(0).Rows(0).Item("iva")) 'monto iva
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(dsDocto.Tables(0).Rows(0).Item("no_facturable")) 'No facturable
                    file.Write(";")

                    file.Write(dsDocto.Tables(0).Rows(0).Item("total")) 'total
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    file.Write(";")
                    ' WriteLine closes the A record. A1 follows on its own line and carries only
                    ' the activity code.
                    file.WriteLine(";")
                    file.Write("A1")
                    file.Write(";")
                    file.WriteLine(dsDocto.Tables(0).Rows(0).Item("codact")) 'cod actividad

                    ' One B line per detail row, in the order the detail procedure returns them.
                    ' The loop runs at least once, because an empty detail set left the method
                    ' earlier.
                    For i As Integer = 0 To dsDocto2.Tables(0).Rows.Count - 1

                        file.Write("B")
                        file.Write(";")
                        file.Write(dsDocto2.Tables(0).Rows(i).Item("numlin")) 'numlin
                        file.Write(";")
                        file.Write(";")
                        file.Write(dsDocto2.Tables(0).Rows(i).Item("codbus")) 'codart
                        file.Write(";")

                        file.Write(dsDocto2.Tables(0).Rows(i).Item("nomart")) 'nombre arti
                        file.Write(";")
                        file.Write(dsDocto2.Tables(0).Rows(i).Item("canalt")) 'cant alt
                        file.Write(";")
                        file.Write(dsDocto2.Tables(0).Rows(i).Item("unialt")) 'unidad alt
                        file.Write(";")
                        file.Write(dsDocto2.Tables(0).Rows(i).Item("preuniadi"))  'adicion
                        file.Write(";")
                        file.Write(dsDocto2.Tables(0).Rows(i).Item("cantidad")) 'cantidad
                        file.Write(";")
                        file.Write(";")
                        file.Write(";")
                        file.Write(dsDocto2.Tables(0).Rows(i).Item("abruni")) 'Unidad de medida embalaj
                        file.Write(";")
                        file.Write(dsDocto2.Tables(0).Rows(i).Item("preuni")) 'Preuni
                        file.Write(";")
                        file.Write(";")
                        file.Write(";")
                        file.Write(";")
                        file.Write(";")
                        file.Write(";")
                        file.Write(";")
                        file.Write(";")
                        file.Write(";")
                        file.Write(dsDocto2.Tables(0).Rows(i).Item("pretot")) 'Total por linea
                        file.Write(";")
                        file.Write(";")
                        file.Write(";")
                        file.Write(";")
                        file.Write(";")
                        file.Write(";")
                        file.WriteLine(";")

                    Next

                    ' A D line is written only when the reference type is above zero. The literal
                    ' 1, 2 or 3 after "D" numbers the slot, so skipped slots leave gaps in that
                    ' numbering.
                    If dsDocto.Tables(0).Rows(0).Item("tipref1") > 0 Then
                        file.Write("D")
                        file.Write(";")
                        file.Write("1")
                        file.Write(";")
                        file.Write(dsDocto.Tables(0).Rows(0).Item("tipref1")) 'Tipo referencia
                        file.Write(";")
                        file.Write(";")
                        file.Write(dsDocto.Tables(0).Rows(0).Item("docref1"))
                        file.Write(";")
                        file.Write(";")
                        file.Write(dsDocto.Tables(0).Rows(0).Item("fecref1"))
                        file.Write(";")
                        ' All three reference slots write the same motivo column. The ";" that
                        ' follows goes out with WriteLine, closing the record on the same line.
                        file.Write(dsDocto.Tables(0).Rows(0).Item("motivo"))
                        file.WriteLine(";")
                    End If

                    If dsDocto.Tables(0).Rows(0).Item("tipref2") > 0 Then
                        file.Write("D")
                        file.Write(";")
                        file.Write("2")
                        file.Write(";")
                        file.Write(dsDocto.Tables(0).Rows(0).Item("tipref2")) 'Tipo referencia
                        file.Write(";")
                        file.Write(";")
                        file.Write(dsDocto.Tables(0).Rows(0).Item("docref2"))
                        file.Write(";")
                        file.Write(";")
                        file.Write(dsDocto.Tables(0).Rows(0).Item("fecref2"))
                        file.Write(";")
                        file.Write(dsDocto.Tables(0).Rows(0).Item("motivo"))
                        file.WriteLine(";")
                    End If
                    If dsDocto.Tables(0).Rows(0).Item("tipref3") > 0 Then
                        file.Write("D")
                        file.Write(";")
                        file.Write("3")
                        file.Write(";")
                        file.Write(dsDocto.Tables(0).Rows(0).Item("tipref3")) 'Tipo referencia
                        file.Write(";")
                        file.Write(";")
                        file.Write(dsDocto.Tables(0).Rows(0).Item("docref3"))
                        file.Write(";")
                        file.Write(";")
                        file.Write(dsDocto.Tables(0).Rows(0).Item("fecref3"))
                        file.Write(";")
                        file.Write(dsDocto.Tables(0).Rows(0).Item("motivo"))
                        file.WriteLine(";")
                    End If
                    ' The file only counts as generated once every record has been written and
                    ' flushed. Any exception before this point leaves generado False.
                    file.Flush()
                    ' archivo generado
                    generado = True

                Catch exc As Exception
                    ' CreateText has already run if the failure came while writing, so a partly
                    ' written file can remain at rutsalida. The message names that path.
                    sError = "No fué posible crear el archivo o está incompleto." & Chr(13) & _
                             "Por favor verifique que el nombre del archivo es correcto, " & Chr(13) & _
                             "(" & rutsalida & ")" & Chr(13) & _
                             "y que tiene los permisos necesarios para escribir en ese directorio." & Chr(13) & Chr(13) & _
                             "Mensaje de Error: " & exc.Message
                    generado = False
                Finally
                    ' Runs on both success and failure, releasing the file before the success
                    ' message appears or the header is marked.
                    If file Is Nothing = False Then
                        file.Close()
                    End If
                End Try
                ' Only after a complete file are the header's key fields loaded from the form and
                ' MarcaImpreso called. Its result does not change what follows. codigodoc also
                ' receives the selected document type here.
                If generado = True Then
                    sError = "Los archivos " & rutsalida & " y " & vbCr & rutsalida & " se generaron satisfactoriamente."
                    unEncabezado.grudoc = FrmDocumentos.Cmb_TipoDoctoGrupo.Text
                    unEncabezado.numinv = FrmDocumentos.txtNuminv.Text
                    unEncabezado.coddoc = FrmDocumentos.Cmb_TipoDocto.SelectedValue
                    codigodoc = FrmDocumentos.Cmb_TipoDocto.SelectedValue
                    If unEncabezado.MarcaImpreso = True Then

                    End If
                End If
                ' Shows either the success text or the file error. sError is cleared afterwards so
                ' the outer Finally does not show the same message a second time.
                MsgBox(sError, MsgBoxStyle.OkOnly, "Generación Archivo")
                sError = Nothing
            Catch exc As Exception
                ' Errors from the overwrite prompt, from the header marking or from the message
                ' step end up here. The Finally below reports them once.
                sError = exc.Message
            End Try
        Catch exc As Exception
            ' Failures opening the connection or filling either DataSet end up here, and no file
            ' is created in that case.
            sError = exc.Message
        Finally
            ' This Finally also runs after every Exit Sub inside the Try. The connection is
            ' therefore closed when the header is missing, when the detail is missing and when the
            ' user declines the second overwrite prompt.
            If file Is Nothing = False Then
                file.Close()
            End If
            If Not String.IsNullOrEmpty(sError) Then
                MsgBox(sError, MsgBoxStyle.OkOnly, "Generación Archivo")
            End If
            miconexión.Close()
        End Try

    End Sub

End Class
