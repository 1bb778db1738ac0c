''' <summary>
''' Handles a credit note, identified by document type and number, used as payment. After setting
''' nc_tipdoc and nc_numdoc, Leer loads the customer rut, total and date from venEncabezado, then
''' asks EstaUtilizada whether pvtNotaCreditoUsada already records a use. ValidarCliente checks the
''' loaded rut against the receipt's customer. MarcarUsada passes the loaded fields to a stored
''' procedure to record the use, and LiberarUsadaPorDocumento releases uses tied to a destination
''' document. Each method opens its own connection from the stored string and turns exceptions into
''' a fallback return value.
''' </summary>
Public Class ClsNotaCreditoPago
    Dim _nc_tipdoc As Integer
    Dim _nc_numdoc As Long
    Dim _nc_rut As Long
    Dim _nc_monto As Decimal
    Dim _nc_fecdoc As String
    ''' <summary>
    ''' Set only by Leer; it stays False until a successful Leer finds a recorded use.
    ''' </summary>
    Dim _utilizada As Boolean
    Dim _strCon As String

    Public Sub New(strCon As String)
        _strCon = strCon
    End Sub

    Public Property nc_tipdoc As Integer
        Get
            Return _nc_tipdoc
        End Get
        Set(value As Integer)
            _nc_tipdoc = value
        End Set
    End Property

    Public Property nc_numdoc As Long
        Get
            Return _nc_numdoc
        End Get
        Set(value As Long)
            _nc_numdoc = value
        End Set
    End Property

    Public Property nc_rut As Long
        Get
            Return _nc_rut
        End Get
        Set(value As Long)
            _nc_rut = value
        End Set
    End Property

    Public Property nc_monto As Decimal
        Get
            Return _nc_monto
        End Get
        Set(value As Decimal)
            _nc_monto = value
        End Set
    End Property

    Public Property nc_fecdoc As String
        Get
            Return _nc_fecdoc
        End Get
        Set(value As String)
            _nc_fecdoc = value
        End Set
    End Property

    Public ReadOnly Property utilizada As Boolean
        Get
            Return _utilizada
        End Get
    End Property

    ''' <summary>
    ''' Any exception returns an empty table, so a caller cannot tell a failure apart from a
    ''' customer with no available credit notes.
    ''' </summary>
    Public Function BuscarDisponibles(rut As Long) As DataTable
        Try
            Dim cmd As SqlClient.SqlCommand
            cmd = New SqlClient.SqlCommand("sp_pvtBuscarNCDisponibles")
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@rut", rut)

            Dim dt = New DataTable
            Using con As New SqlClient.SqlConnection(_strCon)
            con.Open()
            ' The command is built without a connection and attached only after the connection
            ' opens.
            cmd.Connection = con

            Dim da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)

            con.Close()
            Return dt
            End Using
        Catch ex As Exception
            Return New DataTable
        End Try
    End Function

    Public Function Leer() As Boolean
        ' False is the result for a missing document and for an error; Return inside Using still
        ' disposes the connection.
        Leer = False
        Try
            Using con As New SqlClient.SqlConnection(_strCon)
            con.Open()
            Dim sql As String =
                "SELECT e.codsii, e.numinv, e.rutcte, e.total, e.fecdoc, e.estado " &
                "FROM venEncabezado e WHERE e.codsii = @tipdoc AND e.numinv = @numdoc"
            Dim cmd As New SqlClient.SqlCommand(sql, con)
            cmd.Parameters.AddWithValue("@tipdoc", _nc_tipdoc)
            cmd.Parameters.AddWithValue("@numdoc", _nc_numdoc)
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
            If dr.Read Then
                ' NULL columns become 0 or an empty string, so a note with no customer keeps rut
                ' 0.
                _nc_rut = If(IsDBNull(dr("rutcte")), 0, CLng(dr("rutcte")))
                _nc_monto = If(IsDBNull(dr("total")), 0, CDec(dr("total")))
                _nc_fecdoc = If(IsDBNull(dr("fecdoc")), "", CStr(dr("fecdoc")))
                ' The reader and connection close before EstaUtilizada runs, because that method
                ' opens its own connection.
                dr.Close()
                con.Close()
                ' EstaUtilizada returns False on error, so a failed check leaves the note marked
                ' as unused.
                _utilizada = EstaUtilizada()
                Return True
            End If
            dr.Close()
            con.Close()
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' One matching row is enough to count as used; any exception gives False.
    ''' </summary>
    Public Function EstaUtilizada() As Boolean
        Try
            Dim con As New SqlClient.SqlConnection(_strCon)
            con.Open()
            Dim sql As String =
                "SELECT 1 FROM pvtNotaCreditoUsada WHERE nc_tipdoc = @tipdoc AND nc_numdoc = @numdoc"
            Dim cmd As New SqlClient.SqlCommand(sql, con)
            cmd.Parameters.AddWithValue("@tipdoc", _nc_tipdoc)
            cmd.Parameters.AddWithValue("@numdoc", _nc_numdoc)
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
            Dim existe As Boolean = dr.Read
            dr.Close()
            con.Close()
            Return existe
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The amount applied is the whole total loaded by Leer, so Leer must run first or the fields
    ''' must be set by hand.
    ''' </summary>
    Public Function MarcarUsada(tipdoc_dest As Integer, numdoc_dest As Long, sucursal As Integer, caja As Integer, loging As String, idcierre As Integer) As Integer
        Try
            Using con As New SqlClient.SqlConnection(_strCon)
            con.Open()
            Dim cmd As New SqlClient.SqlCommand("sp_pvtMarcarNCUsada", con)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@nc_tipdoc", _nc_tipdoc)
            cmd.Parameters.AddWithValue("@nc_numdoc", _nc_numdoc)
            cmd.Parameters.AddWithValue("@nc_rut", _nc_rut)
            cmd.Parameters.AddWithValue("@pvt_tipdoc", tipdoc_dest)
            cmd.Parameters.AddWithValue("@pvt_numdoc", numdoc_dest)
            cmd.Parameters.AddWithValue("@monto_aplicado", _nc_monto)
            cmd.Parameters.AddWithValue("@sucursal", sucursal)
            cmd.Parameters.AddWithValue("@caja", caja)
            cmd.Parameters.AddWithValue("@idcierre", idcierre)
            cmd.Parameters.AddWithValue("@loging", loging)
            Dim outResult As New SqlClient.SqlParameter("@resultado", SqlDbType.Int)
            outResult.Direction = ParameterDirection.Output
            cmd.Parameters.Add(outResult)
            cmd.ExecuteNonQuery()
            con.Close()
            ' A NULL output value makes CInt throw, and the handler then returns 3, so a caller
            ' sees it the same as a procedure result of 3.
            Return CInt(outResult.Value)
            End Using
        Catch ex As Exception
            ' Any exception, including connection or procedure errors, is reported as 3.
            Return 3
        End Try
    End Function

    Public Function LiberarUsadaPorDocumento(tipdoc_dest As Integer, numdoc_dest As Long, loging As String) As Boolean
        Try
            Dim con As New SqlClient.SqlConnection(_strCon)
            con.Open()
            Dim cmd As New SqlClient.SqlCommand("sp_pvtLiberarNCUsadaPorDocumento", con)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@pvt_tipdoc", tipdoc_dest)
            cmd.Parameters.AddWithValue("@pvt_numdoc", numdoc_dest)
            cmd.Parameters.AddWithValue("@loging", loging)
            Dim outResult As New SqlClient.SqlParameter("@resultado", SqlDbType.Int)
            outResult.Direction = ParameterDirection.Output
            cmd.Parameters.Add(outResult)
            cmd.ExecuteNonQuery()
            con.Close()
            Return CInt(outResult.Value) = 0
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Before Leer the rut is 0, so only rutBoleta 0 would match; a note whose rutcte was NULL also
    ''' matches only 0.
    ''' </summary>
    Public Function ValidarCliente(rutBoleta As Long) As Boolean
        Return _nc_rut = rutBoleta
    End Function

End Class
