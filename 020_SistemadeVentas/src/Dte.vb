' Manages electronic-document folio ranges and renders a document PDF. The folio range XML is
' stored in the VenDteFolios table. The form's foliosdt table is filled first from files in
' C:\folios and then from database rows that have no matching file; those rows are written out as
' files, and the table is shown in the grid. A separate path loads a Stimulsoft template, points
' its XML data source at the path in ComboBox1, swaps in the logo and stamp images, and exports
' and shows the PDF.
Imports System.Xml
Imports System.IO
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Components
Imports Stimulsoft.Report.Dictionary

Public Class Dte

    ''' <summary>
    ''' In-memory folio list shared by AgregarFilaFolio, FoliosBD and the grid. It is never cleared,
    ''' so rows build up across clicks and only the duplicate checks keep them unique.
    ''' </summary>
    Dim foliosdt As New DataTable
    Dim stifactura As New StiReport
    Dim dirfolios As String = "C:\folios"

    Private Sub Dte_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Needs ComboBox1 to hold at least one item, or setting index 0 throws.
        ComboBox1.SelectedIndex = 0

        'datatable para folios
        foliosdt.Columns.Add("Empresa")
        foliosdt.Columns.Add("Tipo")
        foliosdt.Columns.Add("Desde")
        foliosdt.Columns.Add("Hasta")

        stifactura.Load("C:\FormatoDte1.mrt")

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        GeneraFacturaPDF()
    End Sub

    Private Sub GeneraFacturaPDF()
        stifactura = New StiReport
        stifactura.Load("C:\FormatoDte1.mrt")

        stifactura.Load("C:\FormatoBoleta1.mrt")
        
        ' Needs the template to define an XML database named "Conexión". Its data path becomes
        ' whatever ComboBox1 holds.
        Dim stidatabase As StiXmlDatabase = stifactura.Dictionary.Databases("Conexión")
        stidatabase.PathData = ComboBox1.Text


        Dim logo As New StiImage
        Dim timbre As New StiImage
        
        ' Sets report variables. The image components below are also set directly, so both
        ' variable-based and component-based templates get the pictures.
        stifactura("Logo") = Bitmap.FromFile("C:\logo.png")
        stifactura("Timbre") = Bitmap.FromFile("C:\timbre.png")

        Dim imglogo As StiImage = CType(stifactura.GetComponents("Image1"), StiImage)
        Dim logonuevo As Image = Bitmap.FromFile("C:\logo.png")
        imglogo.Image = logonuevo

        Dim imgtimbre As StiImage = CType(stifactura.GetComponents("Image2"), StiImage)
        Dim timbrenuevo As Image = Bitmap.FromFile("C:\timbre.png")
        imgtimbre.Image = timbrenuevo

        ' Render has to run before ExportDocument, which writes the rendered pages.
        stifactura.Render()
        ' The whole combo text is used as the base, so "C:\docs\a.xml" becomes
        ' "C:\docs\a.xml.pdf".
        Dim archivopdf As String = ComboBox1.Text & ".pdf"

        ' Any earlier PDF at that path is removed before the export writes the new one.
        If File.Exists(archivopdf) = True Then
            File.Delete(archivopdf)
        End If

        stifactura.ExportDocument(StiExportFormat.Pdf, archivopdf)
        stifactura.Show()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Dim xmlstr As String = "C:\FoliosSII11111111333032018431055.xml"

        Dim xmlDoc As New XmlDocument()
        ' The file is read twice. XmlDocument supplies the bytes to store, and the DataSet exposes
        ' the elements as tables for reading fields.
        xmlDoc.Load(xmlstr)

        Dim dts As DataSet = New DataSet()
        dts.ReadXml(xmlstr)

        Dim dt As DataTable = dts.Tables(0)

        ' Only the first row of the DA and RNG tables is used. DA gives the document type code,
        ' and RNG gives the first (D) and last (H) folio of the range.
        Dim rutemisor = dts.Tables("DA").Rows(0)("RE")
        Dim codsii = dts.Tables("DA").Rows(0)("TD")

        'con esto conozco cual folio solicitar el siguiente
        Dim desdes = dts.Tables("RNG").Rows(0)("D")
        Dim hastas = dts.Tables("RNG").Rows(0)("H")

        Dim objMemoryStream As MemoryStream = New MemoryStream()
        ' The stored blob is the document as re-saved by XmlDocument, not the raw file bytes.
        xmlDoc.Save(objMemoryStream)
        Dim m_blobVal As Byte() = objMemoryStream.ToArray()

        Try
            Dim sql As String = ""
            Using Cn As New SqlClient.SqlConnection(StrCon)
            Cn.Open()

            ' Upsert keyed on document type plus first folio. On a repeat load only archivo is
            ' replaced, so foliofinal and nombre keep their first values.
            sql += "  IF NOT EXISTS ( SELECT codsii from VenDteFolios WHERE codsii=@codsii and folioinicial=@folioinicial )  "
            sql += "  BEGIN "
            sql += "  INSERT INTO     VenDteFolios(codsii, folioinicial, foliofinal, archivo,nombre) VALUES (@codsii, @folioinicial, @foliofinal, @archivo ,@nombre)"
            sql += "  END"
            sql += "  ELSE"
            sql += "  BEGIN"
            sql += "  UPDATE VenDteFolios set archivo=@archivo where  codsii=@codsii and folioinicial=@folioinicial "
            sql += "  END"

            Using comand As New SqlClient.SqlCommand(sql, Cn)
            With comand
                .Parameters.Add(New SqlClient.SqlParameter("@codsii", SqlDbType.Int)).Value = codsii
                .Parameters.Add(New SqlClient.SqlParameter("@folioinicial", SqlDbType.BigInt)).Value = desdes
                .Parameters.Add(New SqlClient.SqlParameter("@foliofinal", SqlDbType.BigInt)).Value = hastas
                .Parameters.Add(New SqlClient.SqlParameter("@archivo", SqlDbType.VarBinary)).Value = m_blobVal
                .Parameters.Add(New SqlClient.SqlParameter("@nombre", SqlDbType.VarChar)).Value = System.IO.Path.GetFileName(xmlstr)
            End With
            Dim cantidadRegistrosAfectados As Integer = comand.ExecuteNonQuery()
            End Using
            End Using
        Catch ex As Exception
            ' Failures are logged through Log instead of propagating out of the click handler.
            Log(dirdellog, $"ERROR – {"CARGA DOCUMENTACION " & ex.Message}", ex.StackTrace, True, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
        End Try
    End Sub

    ''' <summary>
    ''' Scans C:\folios and adds a row for each file whose upper-cased path, with underscores read
    ''' as spaces, contains rutempresa. For example, X_39_1_100.xml splits into X, 39, 1 and 100.
    ''' </summary>
    Public Function FoliosLocales() As DataTable

        If Not Directory.Exists(dirfolios) Then Directory.CreateDirectory(dirfolios)


        Dim archivos() As String = Directory.GetFiles(dirfolios) 'Listar Archivos 
        Dim nombresArchivos As New List(Of String)

        For Each archivo In archivos
            archivo = archivo.ToUpper()
            If archivo.Replace("_", " ").Contains(rutempresa) Then
                Dim datosarchivo As String() = Path.GetFileNameWithoutExtension(archivo).Split("_"c)

                '3 tipo dte        
                '39 tipo dte        
                '41 tipo dte        
                AgregarFilaFolio(datosarchivo)
            End If

        Next

    End Function

    ''' <summary>
    ''' Adds a row only when no existing row matches the concatenation of the four name parts.
    ''' Column 0 is always filled with rutempresa.
    ''' </summary>
    Private Sub AgregarFilaFolio(datos As String())

        Dim nuevo As String = datos(0) & datos(1) & datos(2) & datos(3)
        Dim existe As Boolean = False

        For Each fila As DataRow In foliosdt.Rows
            Dim actual As String = fila(0) & fila(1) & fila(2) & fila(3)
            If nuevo = actual Then
                existe = True
            End If
        Next

        If Not existe Then
            foliosdt.Rows.Add(rutempresa, datos(1), datos(2), datos(3))
        End If
    End Sub

    Private Sub FoliosBD()
        Try
            Dim sql As String = ""
            Dim Ds As New DataSet()
            Using Cn As New SqlClient.SqlConnection(StrCon)
            Dim Da As New SqlClient.SqlDataAdapter(sql, Cn)
            Cn.Open()
            sql = "  SELECT * from VenDteFolios "
            Da.SelectCommand.CommandText = sql
            With Da.SelectCommand.Parameters
                .Add(New SqlClient.SqlParameter("@rut", SqlDbType.Int)).Value = rutempresa
            End With
            Da.Fill(Ds, "Tablas")

            'con esto obtengo los archivos cargados
            For Each row As DataRow In Ds.Tables(0).Rows
                Dim bytes As Byte() = row("archivo")

                ' Builds the same underscore-joined name used for local files, so a database row
                ' matches a grid row built from a file of that name.
                Dim nombrearchivo As String = rutempresa & "_" & row(0) & "_" & row(1) & "_" & row(2)

                'verificar con la tabla de folios si existe
                Dim existe As Boolean = False
                For Each ProductoRow As DataRow In foliosdt.Rows
                    Dim ndato = ProductoRow(0) & "_" & ProductoRow(1) & "_" & ProductoRow(2) & "_" & ProductoRow(3)
                    If nombrearchivo = ndato Then
                        existe = True
                    End If
                Next

                ' When no row matches, the stored blob is written to C:\folios as an .xml file,
                ' overwriting any file of that name, and the row is added. Later local scans will
                ' then find it.
                If Not existe Then
                    Dim path As String = System.IO.Path.Combine(dirfolios, nombrearchivo) & ".xml"
                    Dim stream As New FileStream(path, FileMode.Create)
                    stream.Write(bytes, 0, bytes.Length)
                    stream.Close()
                    foliosdt.Rows.Add(rutempresa, row(0), row(1), row(2))
                End If
            Next
            End Using
        Catch ex As Exception
            Log(dirdellog, $"ERROR – {"CARGA DOCUMENTACION " & ex.Message}", ex.StackTrace, True, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' FoliosLocales runs before FoliosBD so that database rows already present as files are
        ' not written out again.
        FoliosLocales()
        FoliosBD()
        DataGridView1.DataSource = foliosdt
    End Sub


End Class
