Imports System.Security.Cryptography
Imports System.Text
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports System.Web
Imports PosTbkCs
Imports System.Drawing.Printing
Imports System.Linq
Imports PrixusUtilesCSharp
Imports Prixus
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary
Imports ExternalClass
Imports SIMPLE_API

''' <summary>
''' Groups helper routines for the sales forms: key-press filters, check-digit calculation,
''' reversible string encryption, month and year combo filling, and export of tables or grids to
''' delimited text files. Most members are independent and work only on their arguments. The export
''' routines that take a grid share the SaveFileDialog1 field, so its folder, file name and filter
''' carry over from one call to the next. Database and report routines read StrCon and rutempresa
''' and report errors through Alerta_Msgbox. The two crypto methods must use the same sKey and mode,
''' or decryption fails.
''' </summary>
Public Class Cls_Utiles
    Private alg As SymmetricAlgorithm
    ''' <summary>
    ''' Both crypto methods turn this string into the cipher key by taking the MD5 hash of its ASCII
    ''' bytes, which gives 16 bytes. Changing it makes any text already encrypted impossible to
    ''' decrypt.
    ''' </summary>
    Private Const sKey As String = "CLAVE_SECRETA_PLACEHOLDER"
    ''' <summary>
    ''' Shared by ToCsV(DataGridView) and gridatxt, so a folder or file name chosen in one call
    ''' becomes the starting point of the next. ExportarTabla declares its own local dialog and does
    ''' not touch this one.
    ''' </summary>
    Dim SaveFileDialog1 As SaveFileDialog = New SaveFileDialog()

    ''' <summary>
    ''' Returns an empty string when the user cancels, so callers must test for "" rather than
    ''' Nothing. RestoreDirectory puts the process's current directory back after the dialog closes.
    ''' </summary>
    Public Function BuscaImagenes() As String
        Dim Archivo As String
        Dim sRet As String = Nothing
        Dim fBuscaImagenes As OpenFileDialog = New OpenFileDialog
        Archivo = ""
        fBuscaImagenes.InitialDirectory = "c:\"
        fBuscaImagenes.Filter = "Archivos JPG (*.JPG)|*.JPG|Archivos BMP (*.BMP)|*.BMP"
        fBuscaImagenes.FilterIndex = 1
        fBuscaImagenes.RestoreDirectory = True
        If fBuscaImagenes.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                sRet = fBuscaImagenes.FileName
                If Not sRet Is Nothing Then
                    Archivo = sRet
                End If
            Catch ex As Exception
                MessageBox.Show("No es Posible Leer Archivo desde el disco. Error Original : " & ex.Message)
            Finally
            End Try
        End If
        Return Archivo
    End Function
    ''' <summary>
    ''' True means the character is outside the allowed set of digits and k/K, so True marks a key
    ''' to reject. Backspace (8) and Enter (13) always give False so editing keys still work.
    ''' </summary>
    Public Function ValoresRut(ByVal valor As Char) As Boolean
        If InStr("0123456789kK", valor) = 0 And Asc(valor) <> 8 And Asc(valor) <> 13 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Dots are removed before the numeric check, so "12.345.678" and "12345678" give the same
    ''' result. "0", empty and all-zero input give False.
    ''' </summary>
    Public Function ValidarRut(ByVal Rut As String, ByVal Dv As String) As Boolean
        Rut = Rut.Trim
        Rut = Rut.Replace(".", "")
        Dim digitoingresado As String
        digitoingresado = Dv
        If Rut = "0" Or Rut = "" Then Return False

        If IsNumeric(Rut) Then
            If CDbl(Rut) = 0 Then
                Return False
            End If
        Else
            Return False
        End If

        Dim Temp As Integer
        Dim serieA As String = "765432765432"
        Dim strlargoA As String = Rut.Length
        Dim StrAC As String = serieA.Length
        Dim Total As Integer = 0
        Dim valor1, valor2 As String
        ' Weights are taken from the right end of serieA, so the rightmost digit gets 2, then 3,
        ' 4, 5, 6, 7, then 2 again. For 12345678 the sum is 16+21+24+25+24+21+4+3 = 138. More than
        ' 12 digits makes the Substring index negative, and the exception is not caught here.
        For Temp = 1 To strlargoA
            valor1 = Rut.Substring((CDbl(strlargoA) - Temp), 1)
            valor2 = serieA.Substring((CDbl(StrAC) - Temp), 1)
            Total = Total + CInt(valor1) * CInt(valor2)
        Next
        Dim resto As Integer
        Dim dvfinal As String
        ' Continuing the example, 138 Mod 11 = 6 and 11 - 6 = 5, so the digit is "5". A remainder
        ' of 0 gives 11, which maps to "0", and a remainder of 1 gives 10, which maps to "K".
        resto = 11 - (Total Mod 11)
        Select Case resto
            Case 11
                dvfinal = "0"
            Case 10
                dvfinal = "K"
            Case Else
                dvfinal = resto
        End Select
        ' Dv is upper-cased before comparing, so "k" matches a computed "K".
        Return digitoingresado.ToUpper() = dvfinal
    End Function
    ''' <summary>
    ''' Same weighted sum as ValidarRut, but it returns the digit instead of comparing it. Any
    ''' invalid input, or an exception from input longer than 12 digits, returns Nothing instead of
    ''' throwing.
    ''' </summary>
    Public Function dv(ByVal Rut As String) As String
        Try
            Rut = Rut.Trim
            Rut = Rut.Replace(".", "")
            Dim digitoingresado As String
            If Rut = "0" Or Rut = "" Then Return Nothing
            If IsNumeric(Rut) Then
                If CDbl(Rut) = 0 Then
                    Return Nothing
                End If
            Else
                Return Nothing
            End If

            Dim Temp As Integer
            Dim serieA As String = "765432765432"
            Dim strlargoA As String = Rut.Length
            Dim StrAC As String = serieA.Length
            Dim Total As Integer = 0
            Dim valor1, valor2 As String
            For Temp = 1 To strlargoA
                valor1 = Rut.Substring((CDbl(strlargoA) - Temp), 1)
                valor2 = serieA.Substring((CDbl(StrAC) - Temp), 1)
                Total = Total + CInt(valor1) * CInt(valor2)
            Next
            Dim resto As Integer
            Dim dvfinal As String
            resto = 11 - (Total Mod 11)
            Select Case resto
                Case 11 : dvfinal = "0"
                Case 10 : dvfinal = "K"
                Case Else : dvfinal = resto
            End Select
            Return dvfinal
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Despite its name, this encrypts reversibly with TripleDES in ECB mode; DecryptTripleDES
    ''' reverses it. ECB uses no IV, so equal inputs always give equal output. The default PKCS7
    ''' padding makes a 5-byte input one 8-byte block, which is 12 Base64 characters. Non-ASCII
    ''' characters become '?' before encryption and cannot be recovered.
    ''' </summary>
    Public Function GenerateHashMD5(ByVal input As String) As String
        Dim DES As New TripleDESCryptoServiceProvider
        Dim hashMD5 As New MD5CryptoServiceProvider
        DES.Key = hashMD5.ComputeHash(ASCIIEncoding.ASCII.GetBytes(sKey))
        DES.Mode = CipherMode.ECB
        Dim DESEncrypter As ICryptoTransform = DES.CreateEncryptor
        Dim Buffer As Byte() = ASCIIEncoding.ASCII.GetBytes(input)
        Return Convert.ToBase64String(DESEncrypter.TransformFinalBlock(Buffer, 0, Buffer.Length))
    End Function
    Public Function DecryptTripleDES(ByVal sOut As String) As String
        Dim DES As New TripleDESCryptoServiceProvider
        Dim hashMD5 As New MD5CryptoServiceProvider
        DES.Key = hashMD5.ComputeHash(ASCIIEncoding.ASCII.GetBytes(sKey))
        DES.Mode = CipherMode.ECB
        Dim DESDecrypter As ICryptoTransform = DES.CreateDecryptor
        ' Input that is not valid Base64 raises FormatException. Text not produced with the same
        ' key raises a CryptographicException on padding. Neither is caught here.
        Dim Buffer As Byte() = Convert.FromBase64String(sOut)
        Return ASCIIEncoding.ASCII.GetString(DESDecrypter.TransformFinalBlock(Buffer, 0, Buffer.Length))
    End Function
    ''' <summary>
    ''' Lower-cases the key first, so upper-case letters, including Ñ, also pass. Space is allowed.
    ''' As with the other filters, True means reject.
    ''' </summary>
    Public Function SoloLetras(ByVal valor As Char) As Boolean
        If InStr("qwertyuiopasdfghjklñzxcvbnm ", valor.ToString.ToLower) = 0 And Asc(valor) <> 8 And Asc(valor) <> 13 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same convention as ValoresRut: True rejects any character that is not a digit, backspace or
    ''' Enter.
    ''' </summary>
    Public Function SoloNumeros(ByVal valor As Char) As Boolean
        If InStr("0123456789", valor) = 0 And Asc(valor) <> 8 And Asc(valor) <> 13 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Trims at most one extra decimal digit per call, so it suits a handler that runs after each
    ''' key. For "3.1416" with 2 decimals, the part after the last dot is "1416", which is cut to
    ''' "141", and the text becomes "3.141".
    ''' </summary>
    Public Sub Validar_Decimales(ByRef tbx_Texto As TextBox, ByVal intCantDecimal As Integer)
        If tbx_Texto.Text <> "" Then
            Dim cadena As String = ""
            Dim parte2 As String = ""
            Dim punto As Char = "."
            Dim dato As Char = "-"

            Dim ubicacionCursor As Integer = tbx_Texto.SelectionStart()
            If tbx_Texto.Text.LastIndexOf(punto) <> -1 Then
                parte2 = tbx_Texto.Text.Substring(tbx_Texto.Text.LastIndexOf(punto) + 1, tbx_Texto.Text.Length - 1 - tbx_Texto.Text.LastIndexOf(punto))
                If parte2.Length > intCantDecimal Then
                    parte2 = parte2.Substring(0, IIf(parte2.Length > intCantDecimal, parte2.Length - 1, parte2.Length)).ToString()
                End If
                ' The prefix runs to the first dot while parte2 comes after the last one, so with
                ' two dots, as in "1.2.34", the middle part is dropped and the result is "1.34".
                cadena = tbx_Texto.Text.Substring(0, tbx_Texto.Text.IndexOf(punto) + 1) + parte2
            Else
                cadena = tbx_Texto.Text
            End If
            tbx_Texto.Text = cadena
            ' Putting back the old caret position keeps typing in place after Text is replaced.
            ' Setting Text would otherwise move the caret to the start.
            tbx_Texto.SelectionStart = ubicacionCursor
        End If
    End Sub

    ''' <summary>
    ''' Accepts a comma, not a dot, as the decimal mark. Validar_Decimales, by contrast, splits on
    ''' ".".
    ''' </summary>
    Public Function SoloNumerosDecimales(ByVal valor As Char) As Boolean
        If InStr("0123456789,", valor) = 0 And Asc(valor) <> 8 And Asc(valor) <> 13 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Builds year, then a two-digit month and day; month 3 becomes "03". The year is not padded.
    ''' </summary>
    Public Function strFechaToString(ByVal dtefecha As Date) As String
        Return dtefecha.Year.ToString & dtefecha.Month.ToString.PadLeft(2, "0") & dtefecha.Day.ToString.PadLeft(2, "0")
    End Function
    ''' <summary>
    ''' The Date is returned through the String return type, so it is formatted with the current
    ''' culture's date format. An impossible day or month throws inside New Date and returns
    ''' Nothing.
    ''' </summary>
    Public Function FechaToDate(ByVal anio As Integer, ByVal mes As Integer, ByVal dia As Integer) As String
        Try
            Return New Date(anio, mes, dia)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Any value outside 1–12 returns an empty string.
    ''' </summary>
    Public Function NombreMes(ByVal mes As Integer) As String
        Select Case mes
            Case 1 : Return "Enero"
            Case 2 : Return "Febrero"
            Case 3 : Return "Marzo"
            Case 4 : Return "Abril"
            Case 5 : Return "Mayo"
            Case 6 : Return "Junio"
            Case 7 : Return "Julio"
            Case 8 : Return "Agosto"
            Case 9 : Return "Septiembre"
            Case 10 : Return "Octubre"
            Case 11 : Return "Noviembre"
            Case 12 : Return "Diciembre"
            Case Else : Return ""
        End Select
    End Function
    ''' <summary>
    ''' The table has string columns ID and DESCRIPCION. DisplayMember and ValueMember are not set
    ''' here. Any exception is swallowed, leaving the combo as it was.
    ''' </summary>
    Public Sub Combo_Con_Meses(ByRef cmb As ComboBox, ByVal con_todos As Integer)
        Try
            Dim tabla As New DataTable
            tabla.Columns.Add("ID", Type.GetType("System.String"))
            tabla.Columns.Add("DESCRIPCION", Type.GetType("System.String"))
            If con_todos = 1 Then
                tabla.Rows.Add("0", "Todos")
            End If
            tabla.Rows.Add("1", "Enero")
            tabla.Rows.Add("2", "Febrero")
            tabla.Rows.Add("3", "Marzo")
            tabla.Rows.Add("4", "Abril")
            tabla.Rows.Add("5", "Mayo")
            tabla.Rows.Add("6", "Junio")
            tabla.Rows.Add("7", "Julio")
            tabla.Rows.Add("8", "Agosto")
            tabla.Rows.Add("9", "Septiempre")
            tabla.Rows.Add("10", "Ocubre")
            tabla.Rows.Add("11", "Noviembre")
            tabla.Rows.Add("12", "Diciembre")
            cmb.DataSource = tabla
            If con_todos = 1 Then
                cmb.SelectedIndex = 0
            Else
                cmb.SelectedValue = Now.Month
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Lists years from tope_inferior years back up to the current year, in ascending order. With
    ''' tope_inferior = 3 that is four years. A negative value makes the loop run zero times.
    ''' </summary>
    Public Sub Combo_Con_Año(ByRef cmb As ComboBox, ByVal con_todos As Integer, ByVal tope_inferior As Integer)
        Try
            Dim ano As Integer = Now.Year
            Dim tabla As New DataTable
            tabla.Columns.Add("ID", Type.GetType("System.String"))
            tabla.Columns.Add("DESCRIPCION", Type.GetType("System.String"))
            If con_todos = 1 Then
                tabla.Rows.Add("0", "Todos")
            End If
            For i As Integer = Now.Year - tope_inferior To ano
                tabla.Rows.Add(i.ToString, i.ToString)
            Next
            cmb.DataSource = tabla
            If con_todos = 1 Then
                cmb.SelectedIndex = 0
            Else
                cmb.SelectedValue = Now.Year
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Meant for a KeyDown handler: suppressing the key stops it reaching the control, and the
    ''' simulated TAB moves focus to the next control.
    ''' </summary>
    Public Sub tab(ByVal e As System.Windows.Forms.KeyEventArgs)
        e.SuppressKeyPress = True
        SendKeys.Send("{TAB}")
    End Sub
    ''' <summary>
    ''' Cancelling the save dialog returns before any database work. Only "Articulos" has a query
    ''' assigned to sql.
    ''' </summary>
    Public Sub ExportarTabla(ByVal tabla As String)
        Dim SaveFileDialog1 As New SaveFileDialog
        Dim ruta_Archivo As String = ""

        SaveFileDialog1.Title = "Open File Dialog"
        SaveFileDialog1.InitialDirectory = "C:\"
        SaveFileDialog1.Filter = "CSV Files (*.csv)|*.csv"
        SaveFileDialog1.FilterIndex = 2
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            ruta_Archivo = SaveFileDialog1.FileName
        Else
            Return
        End If

        Dim tbl As New DataTable
        Dim cn As New SqlClient.SqlConnection(StrCon)
        Dim sql As String
        Dim da As System.Data.SqlClient.SqlDataAdapter
        Select Case tabla
            Case "Articulos"
                sql = "exec sp_priTablas 1"
        End Select
        ' The adapter opens and closes the connection itself during Fill, so cn is never opened
        ' explicitly.
        da = New System.Data.SqlClient.SqlDataAdapter(sql, cn)
        da.Fill(tbl)
        DataTable2CSV(tbl, ruta_Archivo, ";")
    End Sub
    ''' <summary>
    ''' Writes a header line of column names, then one line per row, with values in column order.
    ''' Values are written as-is, with no quoting or escaping, and DBNull becomes an empty field.
    ''' The writer replaces any existing file.
    ''' </summary>
    Public Sub DataTable2CSV(ByVal table As DataTable, ByVal filename As String, ByVal sepChar As String)
        Dim writer As System.IO.StreamWriter = Nothing
        Try
            writer = New System.IO.StreamWriter(filename)
            Dim sep As String = ""
            Dim builder As New System.Text.StringBuilder
            For Each col As DataColumn In table.Columns
                builder.Append(sep).Append(col.ColumnName)
                sep = sepChar
            Next
            writer.WriteLine(builder.ToString())
            For Each row As DataRow In table.Rows
                ' The separator is reset for each line so no line starts with the delimiter.
                sep = ""
                builder = New System.Text.StringBuilder

                For Each col As DataColumn In table.Columns
                    builder.Append(sep).Append(row(col.ColumnName))
                    sep = sepChar
                Next
                writer.WriteLine(builder.ToString())
            Next
            Alerta_Msgbox("Archivo Creado Correctamente    ", "Alerta")
        Finally
            ' Closes the file even when writing fails. The exception itself is not caught and
            ' reaches the caller.
            If Not writer Is Nothing Then writer.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same layout as DataTable2CSV with a fixed ";" separator, except that errors are shown in a
    ''' message box instead of thrown.
    ''' </summary>
    Private Sub ToCsV(ByVal table As DataTable, ByVal filename As String)
        Dim sw As IO.StreamWriter = Nothing
        Try
            sw = File.CreateText(filename)
            Dim sb As New StringBuilder()
            Dim sep As String = ""
            For Each col As DataColumn In table.Columns
                sb.Append(sep).Append(col.ColumnName)
                sep = ";"
            Next
            sw.WriteLine(sb.ToString())

            For Each row As System.Data.DataRow In table.Rows
                sb = New StringBuilder()
                sep = ""
                For Each col As DataColumn In table.Columns
                    sb.Append(sep).Append(row(col.ColumnName))
                    sep = ";"
                Next
                sw.WriteLine(sb.ToString())
            Next
            sw.Close()
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        Finally
            If Not sw Is Nothing Then sw.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Loads a compiled report from AppDir\Informes. "Articulos" maps to ListadoArticulos.dll, and
    ''' any other value is used as the file name as given. Errors at any step are shown through
    ''' Alerta_Msgbox.
    ''' </summary>
    Public Function Imprimir_Listado(ByVal Reporte As String, ByVal Titulo As String)
        Try
            Dim Ruta_Archivo As String = My.Application.Info.DirectoryPath
            Ruta_Archivo = System.IO.Path.Combine(Ruta_Archivo, "Informes")
            Select Case Reporte
                Case "Articulos" : Reporte = "ListadoArticulos.dll"
            End Select
            Ruta_Archivo = System.IO.Path.Combine(Ruta_Archivo, Reporte)
            Dim Reporte1 As New StiReport()
            Reporte1 = StiReport.GetReportFromAssembly(Ruta_Archivo, True)
            Dim DataSource As New StiSqlDatabase
            ' Assumes the report defines at least one database and points the first one at the
            ' application's connection string, so the report reads the same database as the forms.
            DataSource = Reporte1.Dictionary.Databases(0)
            DataSource.ConnectionString = StrCon
            ' Passes the company identifier to the report variable RutEmpresa before Render, so
            ' the rendered pages use it.
            Reporte1.Item("RutEmpresa") = rutempresa
            Reporte1.Render()
            Reporte1.PreviewMode = StiPreviewMode.StandardAndDotMatrix


            Dim Pantalla As New FrmVisorStimulsoft
            Pantalla.StiViewerControl1.Localize()
            Pantalla.Text = Titulo
            Pantalla.StiViewerControl1.ShowEditor = False
            Pantalla.StiViewerControl1.IsEditorActivated = False
            Pantalla.StiViewerControl1.ShowOpen = False
            Pantalla.StiViewerControl1.Show()
            Pantalla.StiViewerControl1.Zoom = 0.91

            Pantalla.StiViewerControl1.Report = Reporte1
            ' The viewer form is shown modelessly, so this method returns while the preview stays
            ' open.
            Pantalla.Show()
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Function
    ''' <summary>
    ''' Exports only visible columns, sorted by DisplayIndex so the file matches the on-screen
    ''' order. An empty filename opens the shared dialog, and cancelling it leaves through Exit Sub
    ''' inside the Try block.
    ''' </summary>
    Private Sub ToCsV(ByVal dGV As DataGridView, ByVal filename As String)
        Dim stOutput As StreamWriter

        Try

            If SaveFileDialog1.InitialDirectory = "" Then
                SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            End If
            SaveFileDialog1.FileName = "Clientes_Exporta"

            SaveFileDialog1.DefaultExt = "csv"
            SaveFileDialog1.Filter = "Csv files (*.csv)|*.csv|Text files (*.txt)|*.txt"

            If filename = "" Then
                If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                    If SaveFileDialog1.FileName = "" Then
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            End If

            If filename = "" Then filename = SaveFileDialog1.FileName

            Dim strHeader As String
            Dim strDelimiter As String
            Dim strData As String
            Dim intColumnCount As Integer
            Dim intColumn As Integer
            Dim intThisColumn As Integer
            Dim ListaColumnas As New List(Of DataGridViewColumn)

            For Each Columna As System.Windows.Forms.DataGridViewColumn In dGV.Columns
                If Columna.Visible Then
                    ListaColumnas.Add(Columna)
                End If
            Next

            ListaColumnas = ListaColumnas.OrderBy(Function(c As DataGridViewColumn) c.DisplayIndex).ToList
            stOutput = File.CreateText(filename)
            stOutput.AutoFlush = True

            strDelimiter = ";"
            intColumnCount = dGV.Columns.Count - 1
            strHeader = ""


            For Each Columna As System.Windows.Forms.DataGridViewColumn In ListaColumnas
                ' intThisColumn starts at 0 and is incremented before the test, so only the last
                ' listed column is written without a trailing delimiter.
                intThisColumn = intThisColumn + 1
                If Columna.Visible Then
                    If intThisColumn < ListaColumnas.Count Then
                        strHeader = strHeader & Columna.HeaderText & strDelimiter
                    Else
                        strHeader = strHeader + Columna.HeaderText
                    End If
                End If
            Next

            stOutput.WriteLine(strHeader)

            For intRow As Integer = 0 To dGV.Rows.Count - 1

                strData = ""
                intThisColumn = 1

                For Each Columna As DataGridViewColumn In ListaColumnas
                    If Columna.Visible Then
                        ' Null and DBNull cells are overwritten with "" in the grid itself, so
                        ' exporting changes the grid's cell values.
                        If IsDBNull(dGV.Rows.Item(intRow).Cells(Columna.Index).Value) Then
                            dGV.Rows.Item(intRow).Cells(Columna.Index).Value = ""
                        End If
                        If IsNothing(dGV.Rows.Item(intRow).Cells(Columna.Index).Value) Then
                            dGV.Rows.Item(intRow).Cells(Columna.Index).Value = ""
                        End If
                        ' Here the counter started at 1 and is incremented after each column,
                        ' which matches the header logic so each line has one fewer delimiter than
                        ' columns.
                        If intThisColumn < ListaColumnas.Count Then
                            strData = strData & dGV.Rows.Item(intRow).Cells(Columna.Index).Value.ToString & strDelimiter
                        Else
                            strData = strData + dGV.Rows.Item(intRow).Cells(Columna.Index).Value.ToString
                        End If
                    End If
                    intThisColumn = intThisColumn + 1
                Next
                stOutput.WriteLine(strData)
            Next

            stOutput.Close()

        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        Finally
            ' stOutput is still Nothing when the user cancelled, so the check stops Close from
            ' being called on it.
            If Not IsNothing(stOutput) Then
                stOutput.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Writes a fixed-width text file. A first pass finds each column's widest value, and a second
    ''' pass pads every cell with spaces to that width. Returns False on cancel and True once
    ''' written.
    ''' </summary>
    Public Function gridatxt(ByVal Grid As DataGridView) As Boolean
        Dim archivo As StreamWriter
        Dim str As String
        Dim linea As String
        Dim col As Integer
        Dim t As Integer
        Dim s As String
        Dim dato As String
        Dim anchos() As Integer
        linea = ""
        s = ""
        t = Grid.RowCount - 1
        col = Grid.ColumnCount - 1
        SaveFileDialog1.DefaultExt = "txt"
        SaveFileDialog1.Filter = "Text files (*.txt)|*.txt"
        ' The file is only created after a confirmed name. The writer is opened before the Try,
        ' and the Finally closes it.
        If SaveFileDialog1.ShowDialog <> DialogResult.OK OrElse SaveFileDialog1.FileName = "" Then
            Return False
        End If
        archivo = New StreamWriter(SaveFileDialog1.FileName)
        Try
        ReDim anchos(col)

        '---le damos un ancho mínimo 0 a cada columna
        For q As Integer = 0 To col
            anchos(q) = 0
        Next

        For w As Integer = 0 To t
            ' Moving CurrentCell to column 2 of row w makes CurrentRow that row. The grid
            ' therefore needs at least three columns, and its selection is left on the last row.
            Grid.CurrentCell = Grid.Rows(w).Cells(2)
            For q As Integer = 0 To col
                dato = ""
                dato = Grid.Columns(q).Name
                If IsDBNull(Grid.CurrentRow.Cells(dato).Value) Then
                    ' DBNull counts as "NULL" for width, so such a column is at least 4 wide even
                    ' though the second pass writes it as blank padding.
                    str = "NULL"
                Else
                    str = CStr(Grid.CurrentRow.Cells(dato).Value)
                End If

                ' CStr of a Nothing cell value gives Nothing, and If(str, "") turns it into length
                ' 0.
                Dim len As Integer = If(str, "").Length
                If len > anchos(q) Then
                    anchos(q) = len
                End If
            Next
        Next

        For w As Integer = 0 To t
            linea = ""
            Grid.CurrentCell = Grid.Rows(w).Cells(2)

            ' Only rows whose "pretot" cell holds a value are written. The grid must contain a
            ' column with that name.
            If IsDBNull(Grid.CurrentRow.Cells("pretot").Value) = False Then
                For q As Integer = 0 To col
                    dato = ""
                    dato = Grid.Columns(q).Name
                    If IsDBNull(Grid.CurrentRow.Cells(dato).Value) Then
                        str = ""
                    Else
                        str = CStr(Grid.CurrentRow.Cells(dato).Value)
                    End If
                    Dim len As Integer = If(str, "").Length
                    Do While len < anchos(q)
                        str = str & " "
                        len = len + 1
                    Loop
                    ' Every field, including the first, is preceded by ";", so each line starts
                    ' with the delimiter. For widths 5 and 3, the cells "ab" and "x" become ";ab
                    ' ;x  ".
                    linea = linea & ";" & str
                Next
                archivo.WriteLine(linea)
            End If
        Next
        archivo.Flush()
        Finally
            archivo.Close()
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Copies values from the DataRow behind each grid row, matched by position to the grid's
    ''' column names, not by name. Rows with no bound item are skipped. A bound item that is not a
    ''' DataRowView makes DirectCast throw.
    ''' </summary>
    Private Function ToTable(ByVal dataGridView As DataGridView, ByVal tableName As String) As DataTable
        Dim input As DataGridView = dataGridView
        Dim output As DataTable = New DataTable(tableName)
        For i As Integer = 0 To input.Columns.Count - 1
            output.Columns.Add(input.Columns(i).Name)
        Next

        For i As Integer = 0 To input.Rows.Count - 1
            Dim row As DataRowView = DirectCast(input.Rows(i).DataBoundItem, DataRowView)
            If Not IsNothing(row) Then
                ' A source row with more fields than the grid has columns makes Rows.Add throw.
                Dim values(row.Row.ItemArray.Length - 1) As Object
                For k As Integer = 0 To row.Row.ItemArray.Length - 1
                    values(k) = row.Row.ItemArray(k)
                Next
                output.Rows.Add(values)
            End If
        Next

        Return output
    End Function
    Private Function ConvertHTMLTablesToDataSet2(ByVal HTML As String) As DataSet
        ' Declara variables necesarias.
        Dim ds As DataSet = New DataSet()
        Dim dt As DataTable = Nothing
        Dim dr As DataRow = Nothing
        ' The patterns are lazy and Singleline, so each match stops at the first closing tag and
        ' may span line breaks. A nested table therefore ends at its inner </table>. Cell text
        ' keeps any inner markup, and only &nbsp; is removed.
        Dim TableExpression As String = "<table[^>]*>(.*?)</table>"
        Dim HeaderExpression As String = "<th[^>]*>(.*?)</th>"
        Dim RowExpression As String = "<tr[^>]*>(.*?)</tr>"
        Dim ColumnExpression As String = "<td[^>]*>(.*?)</td>"
        Dim HeadersExist As Boolean = False
        Dim iCurrentColumn As Integer = 0
        Dim iCurrentRow As Integer = 0

        ' Obtén todas las coincidencias de la expresión de tabla.
        Dim tmatches As MatchCollection = Regex.Matches(HTML, TableExpression, RegexOptions.IgnoreCase Or RegexOptions.Multiline Or RegexOptions.Singleline)

        ' Recorre cada coincidencia de tabla.
        For Each tmatch As Match In tmatches

            ' Reinicia el contador de filas y la presencia de encabezado.
            iCurrentRow = 0
            HeadersExist = False

            ' Inicializa un datatable para nuestros datos.
            dt = New DataTable()

            ' Comprueba si esta tabla tiene algún encabezado.
            If tmatch.Value.Contains("<th") Then

                ' Define la bandera de encabezado y obtén cada columna.
                HeadersExist = True
                ' Header detection looks for any "<th" in the table text, and column names are the
                ' header text with &nbsp; removed.
                Dim hmatches As MatchCollection = Regex.Matches(tmatch.Value, HeaderExpression, RegexOptions.IgnoreCase Or RegexOptions.Multiline Or RegexOptions.Singleline)

                ' Crea una columna por encabezado.
                For Each hmatch As Match In hmatches
                    ' The duplicate test uses the text before &nbsp; is removed. Two headers that
                    ' differ only by &nbsp; still collide on Add and throw.
                    If Not dt.Columns.Contains(hmatch.Groups(1).ToString()) Then
                        dt.Columns.Add(hmatch.Groups(1).ToString().Replace("&nbsp;", ""))
                    End If
                Next
            Else
                ' Without headers, the column count comes from the <td> cells of the first <tr>
                ' only, and columns are named "Column 1", "Column 2" and so on.
                Dim colCount As Integer = Regex.Matches(Regex.Match(tmatch.Value, RowExpression, RegexOptions.IgnoreCase Or RegexOptions.Multiline Or RegexOptions.Singleline).Value, ColumnExpression, RegexOptions.IgnoreCase Or RegexOptions.Multiline Or RegexOptions.Singleline).Count
                ' No hay encabezados, así que crea tantas columnas como se encuentren en el primer fila.
                For i As Integer = 1 To colCount
                    dt.Columns.Add("Column " & i)
                Next
            End If

            ' Ahora obtén todas las filas en esta tabla.
            Dim rmatches As MatchCollection = Regex.Matches(tmatch.Value, RowExpression, RegexOptions.IgnoreCase Or RegexOptions.Multiline Or RegexOptions.Singleline)

            ' Comprueba que rmatches tiene datos.
            For Each rmatch As Match In rmatches

                ' Omite esta fila si se ha encontrado un encabezado.
                If iCurrentRow = 0 And HeadersExist Then
                    ' With headers, the first <tr> is taken to be the header row and skipped.
                    iCurrentRow += 1
                    Continue For
                End If

                ' Crea una nueva fila y reinicia el contador de columnas.
                dr = dt.NewRow()
                iCurrentColumn = 0

                ' Proporciona a la nueva fila todos los valores de las filas.
                Dim cmatches As MatchCollection = Regex.Matches(rmatch.Value, ColumnExpression, RegexOptions.IgnoreCase Or RegexOptions.Multiline Or RegexOptions.Singleline)

                ' Itera sobre cada coincidencia y crea una nueva fila.
                For Each cmatch As Match In cmatches
                    If cmatches.Count = iCurrentColumn Then
                    Else
                        ' Cells fill columns by position. A row with more <td> cells than columns
                        ' throws on the extra index, and a shorter row leaves the remaining fields
                        ' empty.
                        dr(iCurrentColumn) = System.Convert.ToString(cmatch.Groups(1)).Replace("&nbsp;", "")
                    End If
                    iCurrentColumn += 1
                Next

                ' Agrega la fila ahora.
                dt.Rows.Add(dr)
                iCurrentRow += 1
            Next

            ' Agrega la tabla al conjunto de datos.
            ds.Tables.Add(dt)

        Next
        Return ds
    End Function
    Public Function Validar_Mail(ByVal sEmail As String) As Boolean
        Return System.Text.RegularExpressions.Regex.IsMatch(sEmail, "^[0-9a-zA-Z]([-.\w]*[0-9a-zA-Z_+])*@([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2,9}$")
    End Function
End Class
