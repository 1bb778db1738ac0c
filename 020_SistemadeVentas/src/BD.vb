Imports System.Data.Sql
Imports System.Data.DataTable
Imports System.Data.SqlClient

''' <summary>
''' Wraps one shared SqlConnection (conBD) that most query methods open on demand and close
''' afterwards. EjecutarSQL and Eliminar_Bloqueo instead open their own short-lived connections from
''' StrCon. Errors are reported through Log and the mensaje_ex/number_ex values rather than thrown,
''' so callers must check return values.
''' </summary>
Public Class BD : Implements IDisposable

#Region "Variables"
#End Region

    ''' <summary>
    ''' Statement text run by ConsultarSQL and ObtenerDataset; it must be set through SetSentencia
    ''' before either is called.
    ''' </summary>
    Private _sentenciaSQL As String
    Private _mensaje As String
    ''' <summary>
    ''' Holds the last exception caught by EjecutaQuery or by the SqlException path of EjecutarSQL.
    ''' It is never cleared, so a stale error can remain after a later success.
    ''' </summary>
    Private _errorbd As Exception
    Property errorbd() As Exception
        Get
            Return _errorbd
        End Get
        Set(ByVal value As Exception)
            _errorbd = value
        End Set
    End Property

    Property Mensaje() As String
        Get
            Return _mensaje
        End Get
        Set(ByVal value As String)
            _mensaje = value
        End Set
    End Property
    Sub SetSentencia(ByVal sentencia As String)
        _sentenciaSQL = sentencia
    End Sub

    ''' <summary>
    ''' Set to True only when EjecutarSQL runs with Nuevo and SQL Server reports a duplicate key.
    ''' Each EjecutarSQL call resets it to False first, so read it right after that call.
    ''' </summary>
    Public pkregistro As Boolean = False
    ''' <summary>
    ''' Server/database description added to log entries; it stays empty until an error path fills
    ''' it from conBD.
    ''' </summary>
    Dim info As String = ""
    Dim filas_afectadas As Integer
    ''' <summary>
    ''' Shared connection reused across calls. Because obtenerDatos opens readers with
    ''' CloseConnection, this connection stays busy until the caller closes the returned reader.
    ''' </summary>
    Dim conBD As SqlConnection
    ''' <summary>
    ''' Never assigned here, so it is always Nothing and the 'When miTran Is Nothing' retry filters
    ''' always match.
    ''' </summary>
    Dim miTran As SqlTransaction

    ''' <summary>
    ''' Only builds the connection object and does not open it. If the connection string is
    ''' malformed, the SqlConnection constructor throws, conBD stays Nothing, and info is left
    ''' empty.
    ''' </summary>
    Public Sub New(ByVal strCon As String)
        Try
            conBD = New SqlConnection(strCon)
        Catch ex As Exception
            If conBD IsNot Nothing Then info = "Servidor: " + conBD.DataSource.ToString() + "   BD: " + conBD.Database.ToString()
            mensaje_ex = ex.Message
            Log(dirdellog, String.Format("ERROR - '{0}'", "Problemas al Abrir Base de Datos - " + info), ex.Message.Trim, True, MessageBoxIcon.Exclamation, "Error de Conexión", False)
        End Try
    End Sub

    ''' <summary>
    ''' Runs a non-query on the shared connection and leaves it open afterwards. Failures are stored
    ''' in errorbd and logged instead of being rethrown.
    ''' </summary>
    Public Sub EjecutaQuery(ByVal sql As String)
        Try
            If conBD.State = ConnectionState.Closed Then
                conBD.Open()
            End If

            Dim comando As New SqlCommand(sql, conBD)
            comando.CommandTimeout = 90
            comando.ExecuteNonQuery()

            If Debugger.IsAttached Then
            End If

        Catch ex As Exception
            errorbd = ex
            mensaje_ex = ex.Message
            Log(dirdellog, String.Format("ERROR - '{0}'", ex.Message), info + " - " + ex.StackTrace + sql, True, MessageBoxIcon.Error, info, False)
        End Try
    End Sub
    ''' <summary>
    ''' Ejecuta sentencias en la base de datos actuales , peldarex en la mayoria de casos
    ''' Actualizar, Inserta ,etc
    ''' </summary>
    ''' <param name="sql">Comando</param>
    ''' <param name="Nuevo">Valor tipo bool, true si desea controlar errores controlados para cuando se agregue algo nuevo, es de usar solo cuando inserta</param>
    Public Function EjecutarSQL(ByVal sql As String, Optional ByVal Nuevo As Boolean = False, Optional MostrarMsg As Boolean = True) As Boolean
        ' Uses its own connection from StrCon, not conBD, so it is unaffected by a reader left
        ' open on the shared connection.
        Using conexion = New SqlConnection(StrCon)
            Try
                pkregistro = False
                Using command = New SqlCommand()
                    command.Connection = conexion
                    command.CommandText = sql
                    command.Connection.Open()
                    command.CommandTimeout = 180
                    command.ExecuteNonQuery()
                    ' When Nuevo is set, the folio lock row is released after both a successful
                    ' insert and a SqlException, so a failed insert does not leave the lock
                    ' behind.
                    If Nuevo Then Eliminar_Bloqueo(sql)
                    If Debugger.IsAttached Then
                        Sistema_de_Ventas.Log(dirdellog, String.Format("ERROR - '{0}'", "Ejecutar") & Now.ToString & "-" & sql, "", False, MessageBoxIcon.Error, info, False)
                    End If
                    Return True
                End Using
            Catch sqlex As SqlException
                If Nuevo Then Eliminar_Bloqueo(sql)
                ' Reads conBD for the log text even though the command ran on a separate
                ' connection.
                info = "Servidor: " + conBD.DataSource.ToString() + "   BD: " + conBD.Database.ToString()
                If Nuevo Then
                    ' 2601 and 2627 are SQL Server's duplicate-key errors (unique index and
                    ' unique/primary-key constraint). For inserts, these set pkregistro, and the
                    ' message is shown only if MostrarMsg is True.
                    If sqlex.Number = 2601 OrElse sqlex.Number = 2627 Then
                        pkregistro = True
                        If MostrarMsg Then Sistema_de_Ventas.Log(dirdellog, String.Format("ERROR - '{0}'", "SqlException ") + sqlex.Message & sql, " - " + info + "-" & sqlex.StackTrace + sql, True, MessageBoxIcon.Error, info, False)
                    Else
                        Log(dirdellog, String.Format("ERROR - '{0}'", "SqlException ") + sqlex.Message & sql, " - " + info + "-" & sqlex.StackTrace + sql, True, MessageBoxIcon.Error, info, False)
                    End If
                Else
                    Sistema_de_Ventas.Log(dirdellog, String.Format("ERROR - '{0}'", "SqlException ") + sqlex.Message & sql, " - " + info + "-" & sqlex.StackTrace + sql, True, MessageBoxIcon.Error, info, False)
                End If
                mensaje_ex = sqlex.Message
                number_ex = sqlex.Number
                errorbd = sqlex
                Return False
            Catch ex As Exception
                ' Non-SQL exceptions are logged without a message box. The function then ends
                ' without an explicit Return, so it yields the default False.
                Sistema_de_Ventas.Log(dirdellog, String.Format("ERROR - '{0}'", ex.Message), info + " - " + ex.StackTrace + sql, False, MessageBoxIcon.Error, info, False)
            Finally
                conexion.Close()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Returns an open reader, or Nothing on failure. The caller must close it, because closing it
    ''' also closes conBD through CommandBehavior.CloseConnection.
    ''' </summary>
    Public Function obtenerDatos(ByVal sql As String, Optional ByVal TimeOut As Integer = 180) As SqlDataReader
        Dim dr As SqlDataReader = Nothing

        ' Counts every call, including ones that fail.
        cont_consultas += 1

        Try
            If conBD.State = ConnectionState.Closed Then
                conBD.Open()
            End If

            Dim comando As New SqlCommand(sql, conBD)
            comando.CommandTimeout = TimeOut
            Try
                dr = comando.ExecuteReader(CommandBehavior.CloseConnection)
            Catch ex As InvalidOperationException When miTran Is Nothing
                dr = EjecutarReaderEnConexionNueva(sql, TimeOut, ex)
            End Try
            comando.Dispose()
        Catch sqlex As SqlException
            info = "Servidor: " + conBD.DataSource.ToString() + "   BD: " + conBD.Database.ToString()

            ' Picks the logging style by error: 208 (invalid object name) and statements
            ' containing "SP_" show a message with the SQL error text. All other SQL errors log a
            ' generic text without a message box.
            Select Case True
                Case sqlex.Number = 208
                    Log(dirdellog, String.Format("ERROR - '{0}'", sqlex.Message), info + sql + " - " + sqlex.StackTrace, True, MessageBoxIcon.Error, info, False)
                Case sql.ToString().ToUpper().Contains("SP_")
                    Log(dirdellog, String.Format("ERROR - '{0}'", sqlex.Message), info + sql + " - " + sqlex.StackTrace, True, MessageBoxIcon.Error, info, False)
                Case Else
                    Sistema_de_Ventas.Log(dirdellog, String.Format("ERROR - '{0}'", "Al Obtener Datos "), info + sql + "-" + sqlex.StackTrace, False, MessageBoxIcon.Error, info, False)
            End Select
            mensaje_ex = sqlex.Message
            number_ex = sqlex.Number
            dr = Nothing
        Catch ex As Exception

            info = "Servidor: " + conBD.DataSource.ToString() + "   BD: " + conBD.Database.ToString()
            Log(dirdellog, String.Format("ERROR 2 - '{0}'", ex.Message), info + sql + " - " + ex.StackTrace, True, MessageBoxIcon.Error, info, False)
        Finally
        End Try

        Return dr
    End Function

    ''' <summary>
    ''' Opens a second connection with the same connection string, so the query succeeds while the
    ''' original reader is still open on conBD.
    ''' </summary>
    Private Function EjecutarReaderEnConexionNueva(ByVal sql As String, ByVal TimeOut As Integer, ByVal causa As Exception) As SqlDataReader
        info = "Servidor: " + conBD.DataSource.ToString() + "   BD: " + conBD.Database.ToString()
        Log(dirdellog, "Reader sin cerrar detectado; consulta reintentada en conexion nueva", info + " - " + sql + " - " + causa.Message, False, MessageBoxIcon.Information, "Info", False)
        Dim conNueva As New SqlConnection(conBD.ConnectionString)
        Try
            conNueva.Open()
            Dim cmd As New SqlCommand(sql, conNueva)
            cmd.CommandTimeout = TimeOut
            ' CloseConnection ties the new connection's lifetime to the returned reader; closing
            ' the reader releases it.
            Dim dr As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            cmd.Dispose()
            Return dr
        Catch
            ' The new connection is disposed only on failure. On success it must stay open for the
            ' reader. The exception is rethrown to obtenerDatos' outer handlers.
            conNueva.Dispose()
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Fills a DataSet with one table named "TablaConsultada" from _sentenciaSQL. On any error it
    ''' returns an empty DataSet and puts the error text in Mensaje.
    ''' </summary>
    Public Function ConsultarSQL() As DataSet
        Try
            If conBD.State = ConnectionState.Closed Then
                conBD.Open()
            End If

            Dim adaptador As New SqlDataAdapter(_sentenciaSQL, conBD)
            Dim resultado As New DataSet
            adaptador.Fill(resultado, "TablaConsultada")
            Mensaje = "La consulta de datos fue Exitosa"
            If conBD.State = ConnectionState.Open Then
                conBD.Close()
            End If
            Return resultado
        Catch ex As Exception
            Dim resultado As New DataSet
            Mensaje = "Se presento el Siguiente Error: " & ex.Message
            Return resultado
        Finally

            conBD.Close()

        End Try

    End Function
    ''' <summary>
    ''' Same as ConsultarSQL but with a 60-second timeout. It also retries on a new connection when
    ''' conBD is busy with an open reader.
    ''' </summary>
    Public Function ObtenerDataset() As DataSet
        ' Records that the retry path ran, so conBD is not closed underneath the reader that
        ' caused the retry.
        Dim usoConexionNueva As Boolean = False
        Try
            If conBD.State = ConnectionState.Closed Then
                conBD.Open()
            End If

            Dim adaptador As New SqlDataAdapter(_sentenciaSQL, conBD)
            adaptador.SelectCommand.CommandTimeout = 60
            Dim resultado As New DataSet
            Try
                adaptador.Fill(resultado, "TablaConsultada")
            Catch ex As InvalidOperationException When miTran Is Nothing
                usoConexionNueva = True
                Log(dirdellog, "Reader sin cerrar detectado; dataset obtenido con conexion nueva", _sentenciaSQL + " - " + ex.Message, False, MessageBoxIcon.Information, "Info", False)
                Using conNueva As New SqlConnection(conBD.ConnectionString)
                    Dim adaptadorNuevo As New SqlDataAdapter(_sentenciaSQL, conNueva)
                    adaptadorNuevo.SelectCommand.CommandTimeout = 60
                    resultado = New DataSet
                    adaptadorNuevo.Fill(resultado, "TablaConsultada")
                End Using
            End Try
            Mensaje = "La consulta de datos fue Exitosa"
            ' Together with the Finally block, this closes conBD only when it was actually used
            ' for the fill.
            If conBD.State = ConnectionState.Open AndAlso Not usoConexionNueva Then
                conBD.Close()
            End If
            Return resultado
        Catch ex As Exception
            Dim resultado As New DataSet
            Mensaje = "Se presento el Siguiente Error: " & ex.Message
            Return resultado
        Finally
            If Not usoConexionNueva Then conBD.Close()

        End Try

    End Function

    ''' <summary>
    ''' XORs each character of Pass with the key character at the same position, cycling through the
    ''' key, and writes each result as two hex digits. Example: codes 0x41 XOR 0x42 = 0x03, giving
    ''' "03". The output is always twice as long as Pass, and an empty Pass gives "".
    ''' </summary>
    Public Function EncriptaQuery(ByVal Pass As String) As String
        Const clave As String = "CLAVE_AQUI"
        Dim i As Integer
        Dim retorno As String = ""
        Dim cara1 As String
        Dim cara2 As String

        For i = 1 To Len(Pass)
            cara1 = Mid$(Pass, i, 1)
            ' Position i maps to key position ((i-1) Mod key length)+1, so the key repeats once
            ' Pass is longer than it.
            cara2 = Mid$(clave, ((i - 1) Mod Len(clave)) + 1, 1)
            ' Right$ with a leading "0" pads single-digit hex values such as "3" to "03".
            retorno = retorno & Right$("0" & Hex$(Asc(cara2) Xor Asc(cara1)), 2)
        Next
        Return retorno
    End Function


    ''' <summary>
    ''' Deletes this host and process's folio lock row for the current company. Any error is caught
    ''' and discarded, so callers never learn whether the delete happened.
    ''' </summary>
    Public Function Eliminar_Bloqueo(ByVal strsql As String)
        Try
            Dim strEliminar As String = ""
            ' Chooses the sales-folio lock table when the SQL text contains "Ven", and the
            ' quote-folio table otherwise. The match is a case-sensitive substring test on the
            ' whole statement.
            If strsql.Contains("Ven") Then
                strEliminar = "  DELETE PELDAREX.dbo.BloqueoFoliosVen "
            Else
                strEliminar = "  DELETE PELDAREX.dbo.BloqueoFoliosCot "
            End If
            strEliminar &= " WHERE empresa=@empresa AND hostname=@hostname AND hostprocess=@hostprocess"
            Using con As New SqlConnection(StrCon)
                Dim cmd As New SqlCommand(strEliminar, con)
                cmd.Parameters.AddWithValue("@empresa", rutempresa)
                cmd.Parameters.AddWithValue("@hostname", hostname)
                ' The current process id identifies the lock owner together with hostname and
                ' company, so only this instance's lock is removed.
                cmd.Parameters.AddWithValue("@hostprocess", Miproceso.Id)
                con.Open()
                cmd.ExecuteScalar()
            End Using
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns the first column of the first row as a string. It returns "" when an error was
    ''' logged.
    ''' </summary>
    Public Function obtenerValor(ByVal sql As String) As String
        Dim val As String = ""
        Dim usoConexionNueva As Boolean = False
        Try
            If conBD.State = ConnectionState.Closed Then
                conBD.Open()
            End If

            Dim comando As New SqlCommand(sql, conBD)
            Try
                val = comando.ExecuteScalar()
            Catch ex As InvalidOperationException When miTran Is Nothing
                usoConexionNueva = True
                Log(dirdellog, "Reader sin cerrar detectado; valor obtenido con conexion nueva", sql + " - " + ex.Message, False, MessageBoxIcon.Information, "Info", False)
                Using conNueva As New SqlConnection(conBD.ConnectionString)
                    Dim cmdNuevo As New SqlCommand(sql, conNueva)
                    conNueva.Open()
                    val = cmdNuevo.ExecuteScalar()
                End Using
            End Try
        Catch sqlex As SqlException
            info = "Servidor: " + conBD.DataSource.ToString() + "   BD: " + conBD.Database.ToString()
            Sistema_de_Ventas.Log(dirdellog, String.Format("ERROR - {0}", sqlex.Message), info + sql + "-" + sqlex.StackTrace, True, MessageBoxIcon.Error, info, False)
            mensaje_ex = sqlex.Message
            number_ex = sqlex.Number
        Catch ex As Exception
            info = "Servidor: " + conBD.DataSource.ToString() + "   BD: " + conBD.Database.ToString()
            Sistema_de_Ventas.Log(dirdellog, String.Format("ERROR {0}", ex.Message), info + " - " + ex.StackTrace, True, MessageBoxIcon.Error, info, False)
        Finally
            ' Skipped after the retry so the still-open reader on conBD is not closed by this
            ' call.
            If Not usoConexionNueva Then CerrarBD()
        End Try

        Return val

    End Function

    ''' <summary>
    ''' Runs text or a stored procedure with the given parameters and returns the raw scalar, or
    ''' Nothing on error. The error text is passed back through msj instead of being logged.
    ''' </summary>
    Public Function obtenerValor(ByVal sql As String, Parametros As List(Of SqlParameter), ByVal tipo As CommandType, Optional ByRef msj As String = "") As Object
        Dim val As Object = Nothing
        Try
            If conBD.State = ConnectionState.Closed Then
                conBD.Open()
            End If

            Dim comando As New SqlCommand(sql, conBD)
            comando.CommandType = tipo
            ' SqlParameter objects are added as given. A parameter already owned by another
            ' command's collection makes Add throw, which lands in msj.
            For Each ele In Parametros
                comando.Parameters.Add(ele)
            Next
            val = comando.ExecuteScalar()
        Catch ex As Exception
            msj = ex.Message
        Finally
            conBD.Close()
        End Try

        Return val

    End Function
    ''' <summary>
    ''' Like obtenerValor but keeps the scalar's original type. SQL errors also set mensaje_ex and
    ''' number_ex.
    ''' </summary>
    Public Function obtenerObjeto(ByVal sql As String) As Object
        Dim val As Object = Nothing
        Try
            If conBD.State = ConnectionState.Closed Then
                conBD.Open()
            End If

            Dim comando As New SqlCommand(sql, conBD)
            val = comando.ExecuteScalar()
        Catch sqlex As SqlException
            info = "Servidor: " + conBD.DataSource.ToString() + "   BD: " + conBD.Database.ToString()
            Log(dirdellog, String.Format("ERROR - {0}", sqlex.Message), info + sql + "-" + sqlex.StackTrace, True, MessageBoxIcon.Error, info, False)
            mensaje_ex = sqlex.Message
            number_ex = sqlex.Number
        Catch ex As Exception
            info = "Servidor: " + conBD.DataSource.ToString() + "   BD: " + conBD.Database.ToString()
            Log(dirdellog, String.Format("ERROR {0}", ex.Message), info + " - " + ex.StackTrace, True, MessageBoxIcon.Error, info, False)
        Finally
            CerrarBD()
        End Try

        Return val

    End Function

    ''' <summary>
    ''' Executes sql as a stored procedure name. It returns True only if ExecuteNonQuery completes,
    ''' and any exception is logged and yields False.
    ''' </summary>
    Public Function EjecutarProcedimiento(ByVal sql As String, Parametros As List(Of SqlParameter)) As Boolean
        Dim res As Boolean = False
        Try
            If conBD.State = ConnectionState.Closed Then
                conBD.Open()
            End If

            Dim comando As New SqlCommand(sql, conBD)
            ' With StoredProcedure, sql must be the procedure name alone, not an EXEC statement.
            comando.CommandType = CommandType.StoredProcedure

            For Each ele In Parametros
                comando.Parameters.Add(ele)
            Next

            comando.ExecuteNonQuery()
            res = True

        Catch ex As Exception
            info = "Servidor: " + conBD.DataSource.ToString() + "   BD: " + conBD.Database.ToString()

            Log(dirdellog, String.Format("ERROR 2 - '{0}'", ex.Message), info + sql + " - " + ex.StackTrace, True, MessageBoxIcon.Error, info, False)
        Finally
            conBD.Close()
        End Try
        Return res
    End Function

    ''' <summary>
    ''' Non-query on the shared conBD with a 90-second timeout; unlike EjecutarSQL it has no
    ''' duplicate-key handling. MostrarMsg decides whether the error log shows a message box.
    ''' </summary>
    Public Function EjecutarSQL2(ByVal sql As String, Optional MostrarMsg As Boolean = True) As Boolean
        Dim result As Boolean = False

        Try

            Using command = New SqlCommand()
                command.Connection = conBD
                command.CommandText = sql
                If conBD.State = ConnectionState.Closed Then
                    conBD.Open()
                End If
                command.CommandTimeout = 90
                command.ExecuteNonQuery()
                result = True
            End Using

        Catch ex As Exception
            Log(dirdellog, String.Format("ERROR - '{0}'", ex.Message), info + " - " + ex.StackTrace + sql, MostrarMsg, MessageBoxIcon.Error, info, False)
        Finally
            If conBD.State = ConnectionState.Open Then
                conBD.Close()
            End If
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Closes conBD only if open, so calling it on a closed or reader-held connection state other
    ''' than Open does nothing.
    ''' </summary>
    Public Sub CerrarBD()
        If conBD.State = ConnectionState.Open Then
            conBD.Close()
        End If

    End Sub
#Region " IDisposable Support "
    'Para detectar llamadas redundantes
    Private disposedValue As Boolean

    'IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The disposedValue flag makes repeated Dispose calls harmless.
        If Not Me.disposedValue Then
            If disposing Then
                If conBD IsNot Nothing Then
                    If conBD.State = ConnectionState.Open Then
                        conBD.Close()
                    End If
                    ' Disposing conBD also ends any reader still depending on it.
                    conBD.Dispose()
                End If

            End If

            Me.disposedValue = True
        End If
    End Sub

    ' Visual Basic agregó este código para implementar correctamente el patrón descartable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' No cambie este código. Coloque el código de limpieza en Dispose(disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

    ''' <summary>
    ''' Private and not referenced by any member here.
    ''' </summary>
    Private Enum AlgoritmoDeEncriptacion As Integer
        MD5 = 0
        SHA = 1
        TRIPLE_DESC = 2
    End Enum

End Class
