Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Net
Imports System.Data
''' <summary>
''' Posts a document link to the log service and shows the first HTML table of the reply in the
''' grid.
''' </summary>
Public Class FrmEstadoDTE

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim estado As String = GetHTML_url("http://emisor.example/v01/DOCUMENTO?k=CLAVE_DE_ACCESO")
        ' Only Tables(0) is bound. An empty reply, as returned on a WebException, produces a
        ' DataSet with no tables.
        Dim ds As DataSet = ConvertHTMLTablesToDataSet(estado)
        If ds.Tables.Count > 0 Then
            DataGridViewX1.DataSource = ds.Tables(0)
        End If

    End Sub

    ''' <summary>
    ''' Same parsing as ConvertHTMLTablesToDataSet, except that "&amp;nbsp;" is removed from headers
    ''' and cells and a header text already present is added only once.
    ''' </summary>
    Private Function ConvertHTMLTablesToDataSet2(ByVal HTML As String) As DataSet

        ' Declara variables de DataSet y DataRow
        Dim ds As New DataSet()
        Dim dt As DataTable = Nothing
        Dim dr As DataRow = Nothing

        'Expresiones regulares para buscar los cuadros de datos HTML y sus partes
        Dim TableExpression As String = "<table[^>]*>(.*?)</table>"
        ' These patterns are non-greedy and run with Singleline, so a match may span line breaks
        ' and ends at the first closing tag after it. A table nested in another closes the outer
        ' match at the inner </table>. Multiline has no effect because no pattern uses ^ or $.
        Dim HeaderExpression As String = "<th[^>]*>(.*?)</th>"
        Dim RowExpression As String = "<tr[^>]*>(.*?)</tr>"
        Dim ColumnExpression As String = "<td[^>]*>(.*?)</td>"

        'Variable booleana de tipo columna
        Dim IsHeader As Boolean = False

        'Contadores para columnas y filas
        Dim iColCount As Integer = 0
        Dim iRowCount As Integer = 0

        'Se obtiene la colección de todas las tablas que se encuentran en el HTML
        Dim TableMatches As MatchCollection = Regex.Matches(HTML, TableExpression, RegexOptions.IgnoreCase Or RegexOptions.Multiline Or RegexOptions.Singleline)

        'Se inicia el recorrido a través de cada una de las tablas
        For Each Table As Match In TableMatches

            'Se escriben las filas de encabezados de la tabla para usar como nombres de columnas del DataSet.
            iRowCount = 0
            IsHeader = False

            'Se crea una nueva tabla en el DataSet, por cada tabla en el HTML
            dt = New DataTable()

            'Si la tabla tiene encabezados la primera fila se determina como el nombre de las columnas
            If Table.Value.Contains("<th") Then
                'Si se tienen encabezados se marca la variable como verdadera
                IsHeader = True

                'Se obtienenen todas las columnas de encabezados.
                Dim MatchesHeader As MatchCollection = Regex.Matches(Table.Value, HeaderExpression, RegexOptions.IgnoreCase Or RegexOptions.Multiline Or RegexOptions.Singleline)

                'Se ciclan todos las etiquetas de encabezado con sus cabeceras para generar las columnas del DataSet.
                For Each HeaderMatch As Match In MatchesHeader

                    If (Not dt.Columns.Contains(HeaderMatch.Groups(1).ToString().Replace("&nbsp;", ""))) Then
                        'Es posible que una columna repetida en el HTML solo se agregue una vez en el DataSet
                        dt.Columns.Add(HeaderMatch.Groups(1).ToString.Replace("&nbsp;", ""))
                    End If
                Next
            Else

                'Si no se tienen encabezados entonces solo se agrega el número de columns sin nombre
                For iCount As Integer = 1 To Regex.Matches(Regex.Matches(Regex.Matches(Table.Value, TableExpression, RegexOptions.IgnoreCase Or RegexOptions.Multiline Or RegexOptions.Singleline)(0).ToString, RowExpression, RegexOptions.IgnoreCase Or RegexOptions.Multiline Or RegexOptions.Singleline)(0).ToString, ColumnExpression, RegexOptions.IgnoreCase Or RegexOptions.Multiline Or RegexOptions.Singleline).Count
                    dt.Columns.Add("Column " & iCount)
                Next

            End If

            'Si se obtienenencabezados de la tabla, se debe empezar a leer desde la segunda fila, 
            'si no se tienen entonces se debe ir desde la primera fila.
            ' Se obtienen todas las filas de la tabla
            Dim RowMatches As MatchCollection = Regex.Matches(Table.Value, RowExpression, RegexOptions.IgnoreCase Or RegexOptions.Multiline Or RegexOptions.Singleline)

            'Se inicia el ciclo a través de todas las filas
            For Each Row As Match In RowMatches

                'Si no es una fila de encabezados se puede procesar
                If Not ((iRowCount = 0 And IsHeader)) Then
                    dr = dt.NewRow
                    ' The counter restarts on each row, so the n-th <td> of a row fills the n-th
                    ' column.
                    iColCount = 0
                    ' Se obtiene cada columna de la fila
                    Dim ColumnMatches As MatchCollection = Regex.Matches(Row.Value, ColumnExpression, RegexOptions.IgnoreCase Or RegexOptions.Multiline Or RegexOptions.Singleline)
                    For Each Column As Match In ColumnMatches
                        If (ColumnMatches.Count <> iColCount) Then
                            'Se rellenan las columnas de las filas
                            dr(iColCount) = Convert.ToString(Column.Groups(1)).Replace("&nbsp;", "")
                        End If
                        iColCount = iColCount + 1
                    Next
                    'Se agrega la fila al DataSet
                    dt.Rows.Add(dr)
                End If

                'Se incrementa el contador de fila
                iRowCount = iRowCount + 1
            Next

            'Se agrega la tabla al DataSet
            ds.Tables.Add(dt)
        Next

        'Se devuelve el DataSet
        Return ds
    End Function

    'FUNCION OPTIMIZADA 
    Private Function ConvertHTMLTablesToDataSet(ByVal HTML As String) As DataSet
        ' Declara variables de DataSet y DataRow
        Dim ds As New DataSet()
        Dim dt As DataTable
        Dim dr As DataRow

        'Expresiones regulares para buscar los cuadros de datos HTML y sus partes
        Dim TableExpression As String = "<table[^>]*>(.*?)</table>"
        ' Cell and header values are the raw inner text of the tags. Entities and any nested
        ' markup are kept as they are.
        Dim HeaderExpression As String = "<th[^>]*>(.*?)</th>"
        Dim RowExpression As String = "<tr[^>]*>(.*?)</tr>"
        Dim ColumnExpression As String = "<td[^>]*>(.*?)</td>"

        ' Variable booleana de tipo columna
        Dim IsHeader As Boolean = False

        ' Contadores para columnas y filas
        Dim iColCount As Integer = 0
        Dim iRowCount As Integer = 0

        ' Se obtiene la colección de todas las tablas que se encuentran en el HTML
        Dim TableMatches As MatchCollection = Regex.Matches(HTML, TableExpression, RegexOptions.IgnoreCase Or RegexOptions.Multiline Or RegexOptions.Singleline)

        ' Se inicia el recorrido a través de cada una de las tablas
        For Each Table As Match In TableMatches

            ' Se escriben las filas de encabezados de la tabla para usar como nombres de columnas del DataSet.
            iRowCount = 0
            IsHeader = False

            ' Se crea una nueva tabla en el DataSet, por cada tabla en el HTML
            dt = New DataTable()

            ' Si la tabla tiene encabezados la primera fila se determina como el nombre de las columnas
            If Regex.IsMatch(Table.Value, HeaderExpression, RegexOptions.IgnoreCase Or RegexOptions.Multiline Or RegexOptions.Singleline) Then
                ' Si se tienen encabezados se marca la variable como verdadera
                IsHeader = True

                ' Se obtienen todas las columnas de encabezados.
                Dim MatchesHeader As MatchCollection = Regex.Matches(Table.Value, HeaderExpression, RegexOptions.IgnoreCase Or RegexOptions.Multiline Or RegexOptions.Singleline)

                ' Se ciclan todos las etiquetas de encabezado con sus cabeceras para generar las columnas del DataSet.
                For Each HeaderMatch As Match In MatchesHeader
                    ' Header texts must be distinct. DataColumnCollection.Add throws
                    ' DuplicateNameException when a name is already in the table.
                    dt.Columns.Add(HeaderMatch.Groups(1).ToString)
                Next
            Else
                ' Si no se tienen encabezados entonces solo se agrega el número de columns sin nombre
                For iCount As Integer = 1 To Regex.Matches(Regex.Matches(Regex.Matches(Table.Value, TableExpression, RegexOptions.IgnoreCase Or RegexOptions.Multiline Or RegexOptions.Singleline)(0).ToString, RowExpression, RegexOptions.IgnoreCase Or RegexOptions.Multiline Or RegexOptions.Singleline)(0).ToString, ColumnExpression, RegexOptions.IgnoreCase Or RegexOptions.Multiline Or RegexOptions.Singleline).Count
                    ' Without <th>, the column count is the number of <td> cells in the table's
                    ' first <tr>. For example, a first row of 4 cells gives "Column 1" to "Column
                    ' 4".
                    dt.Columns.Add("Column " & iCount)
                Next
            End If

            ' Si se obtienenencabezados de la tabla, se debe empezar a leer desde la segunda fila, 
            ' si no se tienen entonces se debe ir desde la primera fila.
            ' Se obtienen todas las filas de la tabla
            Dim RowMatches As MatchCollection = Regex.Matches(Table.Value, RowExpression, RegexOptions.IgnoreCase Or RegexOptions.Multiline Or RegexOptions.Singleline)

            ' Se inicia el ciclo a través de todas las filas
            For Each Row As Match In RowMatches

                ' Si no es una fila de encabezados se puede procesar
                If Not ((iRowCount = 0 And IsHeader)) Then
                    ' When the table has <th>, the first <tr> is skipped whatever it contains, and
                    ' every later <tr> becomes a data row.
                    dr = dt.NewRow
                    iColCount = 0
                    ' Se obtiene cada columna de la fila
                    Dim ColumnMatches As MatchCollection = Regex.Matches(Row.Value, ColumnExpression, RegexOptions.IgnoreCase Or RegexOptions.Multiline Or RegexOptions.Singleline)
                    ' A row must not hold more <td> cells than the table has columns, because an
                    ' extra cell indexes past the last column and throws. A row with fewer cells
                    ' leaves the remaining columns as DBNull.
                    For Each Column As Match In ColumnMatches
                        ' Se rellenan las columnas de las filas
                        dr(iColCount) = Column.Groups(1).ToString
                        iColCount = iColCount + 1
                    Next
                    ' Se agrega la fila al DataSet
                    dt.Rows.Add(dr)
                End If

                ' Se incrementa el contador de fila
                iRowCount = iRowCount + 1
            Next

            ' Se agrega la tabla al DataSet
            ds.Tables.Add(dt)
        Next

        ' Se devuelve el DataSet
        Return ds
    End Function

    ''' <summary>
    ''' Sends strUrl as the form field "url" to a fixed endpoint and returns the reply body. The
    ''' request never goes to strUrl itself.
    ''' </summary>
    Public Function GetHTML_url(ByVal strUrl As String) As String
        Try
            ''INSTANCIO UN OBJ WEBREQUEST
            Dim objRequest As WebRequest = WebRequest.Create("http://motor-prod.acepta.com/bitacora/")
            ''MODIFICO LAS PROPIEDADES DEL WEBREQUEST CREADO PREVIAMENTE
            objRequest.Method = "POST"
            ' This content type matches the "key=value" body built below. strUrl is sent without
            ' encoding, so it must not contain "&" or "+", which form decoding treats as a field
            ' separator or a space.
            objRequest.ContentType = "application/x-www-form-urlencoded"

            ''OBTENGO EL STREAM
            Dim sOutput As IO.Stream = objRequest.GetRequestStream()

            Dim sCadena As String = "url=" & strUrl

            ''CARGO EL CONTENIDO A ESCRIBIR EN EL STREAM
            Dim bCadena As Byte() = System.Text.UTF8Encoding.UTF8.GetBytes(sCadena)
            sOutput.Write(bCadena, 0, bCadena.Length)

            ''CIERRO EL STREAM
            sOutput.Close()

            ''INSTANCIO EL WEBRESPONSE
            Using objResponse As WebResponse = objRequest.GetResponse()

                ''CON EL STREAMREADER LEO EL STREAM Y DEVUELVO EL SOURCE
                Using sr As New IO.StreamReader(objResponse.GetResponseStream())

                    ' StreamReader decodes as UTF-8 unless the body starts with a byte order mark. The
                    ' charset in the response header is not consulted.
                    Return sr.ReadToEnd()
                End Using
            End Using

        Catch ex As WebException
            ' Connection failures and HTTP error statuses raise WebException and yield "". Any
            ' other exception reaches the caller.
            Return ""
        End Try
    End Function


End Class
