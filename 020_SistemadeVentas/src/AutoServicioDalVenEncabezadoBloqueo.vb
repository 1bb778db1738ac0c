' Coordinates a lock for sales folios across terminals through a shared table, where a row counts
' only while the client process that wrote it still has a session on the company database.
' IntentarInsertarBloqueo polls EstadoBloqueo until no other live row exists. It then inserts this
' terminal's row in one serializable batch, and loops back if that insert does not happen.
' EliminarBloqueo removes the row of this process, and EliminarBloqueos removes every row of this
' host for the company. Every query matches on the host name and process id, which are read once
' per instance.
Imports System.Data.SqlClient
Imports System.Net

Public Class AutoServicioDalVenEncabezadoBloqueo

    ''' <summary>
    ''' Rows are joined to sys.sysprocesses on hostname and hostprocess, so a row left by a process
    ''' that has since exited no longer blocks anyone.
    ''' </summary>
    Private miProceso As Process = Process.GetCurrentProcess()
    Private host As String = Dns.GetHostName()

    Private ReadOnly rutEmpresa As String
    Private ReadOnly cadenaConexion As String
    Private ReadOnly login_id As String

    Public Sub New(rutEmpresa As String, cadenaConexion As String, login_id As String)
        Me.rutEmpresa = rutEmpresa
        Me.cadenaConexion = cadenaConexion
        Me.login_id = login_id
    End Sub

    ''' <summary>
    ''' Returns (True, "") when the row was inserted, otherwise False with the error message; one
    ''' counter caps waits and failed inserts together at 100.
    ''' </summary>
    Public Function IntentarInsertarBloqueo() As (Boolean, String)

        Dim exito As (Boolean, String) = (False, "")

        Try
            Dim reintentos As Integer = 0
            Dim mantenerReintentando As Boolean = True

            Reintentar:
            While mantenerReintentando And reintentos < 100

                mantenerReintentando = EstadoBloqueo()

                If mantenerReintentando Then
                    ' At 300 ms per wait, 100 attempts give roughly 30 seconds of polling, and
                    ' DoEvents keeps the window processing messages meanwhile.
                    Threading.Thread.Sleep(300)
                    Application.DoEvents()
                    reintentos += 1
                End If

            End While

            If reintentos >= 100 Then
                Throw New Exception("Error imposible resolver bloqueo base de datos. Intente reiniciando el módulo de ventas.")
            End If

            Dim Script As String = ""

            ' The check is repeated in the same serializable transaction as the insert, so only
            ' one terminal can insert while no other live row exists.
            Script = " SET XACT_ABORT ON "
            Script &= " SET TRANSACTION ISOLATION LEVEL SERIALIZABLE "
            ' @insertado stays 0 when another live row is found, and the final SELECT returns it,
            ' so the caller sees 0 rather than an error in that case.
            Script &= " DECLARE @insertado INT = 0 "
            Script &= " BEGIN TRAN "
            Script &= " IF NOT EXISTS (SELECT 1 FROM sys.sysprocesses AS a INNER JOIN sys.sysdatabases AS b ON a.dbid = b.dbid "
            Script &= " INNER JOIN PELDAREX.dbo.BloqueoFoliosVen AS c ON a.hostname = c.hostname AND a.hostprocess = c.hostprocess "
            ' Only the database-name side is uppercased, so a match needs rutEmpresa to already be
            ' in upper case.
            Script &= " WHERE UPPER(b.name)=@basedatos AND (b.name LIKE N'%PELDAREX_%') "
            Script &= " AND NOT (a.hostname = @hostname AND a.hostprocess = @hostprocess)) "
            Script &= " BEGIN "
            Script &= " INSERT INTO PELDAREX.dbo.BloqueoFoliosVen "
            Script &= " (empresa,hostname,hostprocess,login_id,origen) "
            Script &= "  VALUES (@empresa,@hostname, @hostprocess,@login_id,@origen)"
            Script &= " SET @insertado = 1 "
            Script &= " END "
            Script &= " COMMIT "
            ' Sets the session back so later commands on this connection don't inherit
            ' SERIALIZABLE.
            Script &= " SET TRANSACTION ISOLATION LEVEL READ COMMITTED "
            Script &= " SELECT @insertado "

            Using cnn As New SqlConnection(cadenaConexion)
                Dim ctl As New SqlCommand(Script, cnn)
                ctl.Parameters.AddWithValue("@empresa", rutEmpresa)
                ctl.Parameters.AddWithValue("@hostname", host)
                ctl.Parameters.AddWithValue("@hostprocess", miProceso.Id)
                ctl.Parameters.AddWithValue("@origen", 1) ' 1 Ventas 99 Dev Ventas
                ctl.Parameters.AddWithValue("@login_id", login_id)
                ctl.Parameters.AddWithValue("@basedatos", "PELDAREX_" & rutEmpresa)
                cnn.Open()

                Try
                    exito.Item1 = CInt(ctl.ExecuteScalar()) = 1
                Catch ex As SqlException When ex.Number = 1205
                    ' Another terminal inserted at the same moment and this one was rolled back:
                    ' checks again.
                End Try
            End Using

            ' Both a 0 result and a swallowed deadlock end up here; the jump re-enters the polling
            ' loop, whose condition also stops it once the shared counter reaches 100.
            If Not exito.Item1 Then
                mantenerReintentando = True
                reintentos += 1
                GoTo Reintentar
            End If
        Catch ex As Exception
            ' This includes the 100-attempt message, which reaches the caller as Item2 with Item1
            ' False.
            exito.Item2 = ex.Message
        End Try

        Return exito

    End Function

    ''' <returns>True hay bloqueo, False si no</returns>
    Public Function EstadoBloqueo() As Boolean

        ' On a query error the message is shown and True is returned, so the caller waits as
        ' if there were a lock.
        Dim hayBloqueo As Boolean = False
        Try
            Dim Script As String = ""

            ' Lists the rows whose owning client process is still connected to the company
            ' database, leaving out this terminal's own process.
            Script &= " SELECT PELDAREX.dbo.BloqueoFoliosVen.id_log "
            Script &= " FROM sys.sysprocesses AS a INNER JOIN "
            Script &= " sys.sysdatabases AS b ON a.dbid = b.dbid INNER JOIN PELDAREX.dbo.BloqueoFoliosVen "
            Script &= " ON a.hostname = PELDAREX.dbo.BloqueoFoliosVen.hostname AND a.hostprocess = PELDAREX.dbo.BloqueoFoliosVen.hostprocess"
            Script &= " WHERE   UPPER(b.name)=@empresa"
            Script &= " AND    (b.name LIKE N'%PELDAREX_%')"
            Script &= " AND    NOT (a.hostname = @hostname AND a.hostprocess = @hostprocess)"

            Using cnn As New SqlConnection(cadenaConexion)
                Dim ctl As New SqlCommand(Script, cnn)
                ctl.Parameters.AddWithValue("@empresa", "PELDAREX_" & rutEmpresa)
                ctl.Parameters.AddWithValue("@hostname", host)
                ctl.Parameters.AddWithValue("@hostprocess", miProceso.Id)
                cnn.Open()

                Dim tabla As New DataTable
                tabla.Load(ctl.ExecuteReader())

                hayBloqueo = tabla.Rows.Count > 0

            End Using
        Catch ex As Exception
            hayBloqueo = True
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try

        Return hayBloqueo

    End Function

    ''' <summary>
    ''' Clears every row of this host for the company, whatever its process id, which also removes
    ''' rows written by earlier runs on the same machine.
    ''' </summary>
    Public Sub EliminarBloqueos()
        Try
            Dim Script As String = ""
            Script = "  DELETE [PELDAREX].[dbo].[BloqueoFoliosVen] "
            Script &= " WHERE empresa=@empresa AND hostname=@hostname"

            Using cnn As New SqlConnection(cadenaConexion)
                Dim ctl As New SqlCommand(Script, cnn)
                ctl.Parameters.AddWithValue("@empresa", rutEmpresa)
                ctl.Parameters.AddWithValue("@hostname", host)
                cnn.Open()
                ' ExecuteScalar only runs the DELETE here; its result is discarded, and failures
                ' are shown to the user, not rethrown.
                ctl.ExecuteScalar()
            End Using
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub

    ''' <summary>
    ''' Releases only the row of the current process and leaves other processes on the same host
    ''' untouched.
    ''' </summary>
    Public Sub EliminarBloqueo()
        Try
            Dim Script As String = ""
            Script = "  DELETE PELDAREX.dbo.BloqueoFoliosVen "
            Script &= " WHERE empresa=@empresa AND hostname=@hostname AND hostprocess=@hostprocess"

            Using cnn As New SqlConnection(cadenaConexion)
                Dim ctl As New SqlCommand(Script, cnn)
                ctl.Parameters.AddWithValue("@empresa", rutEmpresa)
                ctl.Parameters.AddWithValue("@hostname", host)
                ctl.Parameters.AddWithValue("@hostprocess", miProceso.Id)
                cnn.Open()
                ctl.ExecuteScalar()
            End Using
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub
End Class
