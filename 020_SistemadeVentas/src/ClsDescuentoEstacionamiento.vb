' Holds one parking discount rule in private fields, moves it to and from the database through
' stored procedures, and builds the text shown for it in a grid. A caller builds it with a
' connection string, fills the properties or sets id_descuento and calls Leer, then calls Grabar,
' CambiarEstado or Eliminar. Grabar chooses between insert and update by _id_descuento, and Crear
' writes the new id back, so a second Grabar on the same object updates that row. Each database
' operation first clears _mensaje, and on failure puts the exception text there and returns False,
' an empty DataSet or Nothing instead of throwing. ClsCalculoDescuentoEstacionamiento reads
' DESCUENTO_MIN from here to choose its minutes branch.
Imports System.Data.SqlClient

''' <summary>
''' Administra las reglas de descuento de estacionamiento. Cada fila de
''' venEstacionamientoDescuentos representa una regla por rango de monto.
''' El calculo de descuento lo hace ClsCalculoDescuentoEstacionamiento.
''' </summary>
Public Class ClsDescuentoEstacionamiento

    ''' <summary>
    ''' Each operation below runs exactly one of these procedures with CommandType.StoredProcedure,
    ''' and parameters are bound by name.
    ''' </summary>
    Private Const SP_LISTAR As String = "sp_Dalrizo_venEstacionamientoDescuentos_listar"
    Private Const SP_READ As String = "sp_Dalrizo_venEstacionamientoDescuentos_read"
    Private Const SP_CREATE As String = "sp_Dalrizo_venEstacionamientoDescuentos_create"
    Private Const SP_UPDATE As String = "sp_Dalrizo_venEstacionamientoDescuentos_update"
    Private Const SP_CAMBIAR_ESTADO As String = "sp_Dalrizo_venEstacionamientoDescuentos_cambiarEstado"
    Private Const SP_DELETE As String = "sp_Dalrizo_venEstacionamientoDescuentos_delete"
    Private Const SP_VALIDAR_DOC As String = "sp_Dalrizo_venEstacionamientoDescuentos_validarDoc"

    ''' <summary>
    ''' Values for _tipo, which only DescripcionRango reads here: TIPO_MONTO shows as any purchase,
    ''' whatever desde and hasta hold.
    ''' </summary>
    Public Const TIPO_RANGO As String = "rango"
    Public Const TIPO_MONTO As String = "monto"
    ''' <summary>
    ''' The calculator compares the trimmed tipo_descuento column with DESCUENTO_MIN, and it handles
    ''' any other value, not only DESCUENTO_PESOS, as a peso discount.
    ''' </summary>
    Public Const DESCUENTO_MIN As String = "minutos"
    Public Const DESCUENTO_PESOS As String = "pesos"

    Private _strCon As String
    Private _id_descuento As Long
    Private _id_sucursal As Integer
    Private _tipo As String
    Private _desde As Decimal
    ''' <summary>
    ''' Typed Object so it can hold either DBNull.Value, meaning no upper limit, or a boxed Decimal.
    ''' </summary>
    Private _hasta As Object
    Private _tipo_descuento As String
    Private _valor As Decimal
    Private _activo As Boolean
    Private _orden As Integer
    ''' <summary>
    ''' Holds whatever the reader returned for the column, DBNull included; it is never sent back to
    ''' the database.
    ''' </summary>
    Private _fecing As Object
    Private _fecmod As Object
    Private _loging As String
    Private _logmod As String
    Private _mensaje As String

    ''' <summary>
    ''' Only the connection string is kept, and each operation opens and disposes its own connection
    ''' from it.
    ''' </summary>
    Public Sub New(strCon As String)
        _strCon = strCon
        Limpiar()
    End Sub

    ''' <summary>
    ''' Resets to a new, unsaved rule: id 0 so Grabar inserts, a range rule with no upper limit,
    ''' minutes type, inactive. _strCon is left as it is, so the object can be reused for another
    ''' rule.
    ''' </summary>
    Public Sub Limpiar()
        _id_descuento = 0
        _id_sucursal = 0
        _tipo = TIPO_RANGO
        _desde = 0
        _hasta = DBNull.Value
        _tipo_descuento = DESCUENTO_MIN
        _valor = 0
        _activo = False
        _orden = 0
        _fecing = DBNull.Value
        _fecmod = DBNull.Value
        _loging = ""
        _logmod = ""
        _mensaje = ""
    End Sub

#Region "Propiedades"

    Public Property id_descuento() As Long
        Get
            Return _id_descuento
        End Get
        Set(value As Long)
            _id_descuento = value
        End Set
    End Property

    Public Property id_sucursal() As Integer
        Get
            Return _id_sucursal
        End Get
        Set(value As Integer)
            _id_sucursal = value
        End Set
    End Property

    Public Property tipo() As String
        Get
            Return _tipo
        End Get
        Set(value As String)
            _tipo = value
        End Set
    End Property

    ''' <summary>
    ''' Monto inicial de la compra desde la cual aplica el descuento.
    ''' </summary>
    Public Property desde() As Decimal
        Get
            Return _desde
        End Get
        Set(value As Decimal)
            _desde = value
        End Set
    End Property

    ''' <summary>
    ''' Monto final de la compra. Si queda vacio o en cero se trata como sin tope
    ''' superior ("o superior").
    ''' </summary>
    Public Property hasta() As Object
        Get
            Return _hasta
        End Get
        Set(value As Object)
            ' Nothing, DBNull, blank text and zero all become DBNull, so this setter never stores
            ' a zero limit; anything else goes through CDec, which throws for text that is not a
            ' number.
            If value Is Nothing OrElse IsDBNull(value) OrElse Trim(value.ToString()) = "" Then
                _hasta = DBNull.Value
            ElseIf CDec(value) = 0 Then
                _hasta = DBNull.Value
            Else
                _hasta = CDec(value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike SinTopeSuperior, this is False for a stored zero; a zero can only reach _hasta
    ''' through Leer, which copies the column without normalizing it.
    ''' </summary>
    Public ReadOnly Property HastaEsNulo() As Boolean
        Get
            Return IsDBNull(_hasta)
        End Get
    End Property

    Public ReadOnly Property SinTopeSuperior() As Boolean
        Get
            ' Both DBNull and zero count as no upper limit, matching the calculator, which skips
            ' the upper check when hasta is null or not greater than 0.
            If IsDBNull(_hasta) Then Return True
            Return CDec(_hasta) = 0
        End Get
    End Property

    Public Property tipo_descuento() As String
        Get
            Return _tipo_descuento
        End Get
        Set(value As String)
            _tipo_descuento = value
        End Set
    End Property

    ''' <summary>
    ''' Minutos libres cuando tipo_descuento = minutos, o pesos de descuento cuando
    ''' tipo_descuento = pesos.
    ''' </summary>
    Public Property valor() As Decimal
        Get
            Return _valor
        End Get
        Set(value As Decimal)
            _valor = value
        End Set
    End Property

    Public Property activo() As Boolean
        Get
            Return _activo
        End Get
        Set(value As Boolean)
            _activo = value
        End Set
    End Property

    Public Property orden() As Integer
        Get
            Return _orden
        End Get
        Set(value As Integer)
            _orden = value
        End Set
    End Property

    Public Property fecing() As Object
        Get
            Return _fecing
        End Get
        Set(value As Object)
            _fecing = value
        End Set
    End Property

    Public Property fecmod() As Object
        Get
            Return _fecmod
        End Get
        Set(value As Object)
            _fecmod = value
        End Set
    End Property

    Public Property loging() As String
        Get
            Return _loging
        End Get
        Set(value As String)
            _loging = value
        End Set
    End Property

    Public Property logmod() As String
        Get
            Return _logmod
        End Get
        Set(value As String)
            _logmod = value
        End Set
    End Property

    ''' <summary>
    ''' Ultimo mensaje de error ocurrido en una operacion de negocio.
    ''' </summary>
    Public Property Mensaje() As String
        Get
            Return _mensaje
        End Get
        Set(value As String)
            _mensaje = value
        End Set
    End Property

#End Region

#Region "Funciones para el Negocio"

    ''' <summary>
    ''' Lista las reglas de descuento de una sucursal como dataset.
    ''' </summary>
    Public Function Listar(idSucursal As Integer, soloActivos As Boolean) As DataSet
        ' The adapter opens and closes the connection itself, so no Open call is needed. On error
        ' it returns a DataSet with no tables, which the calculator treats as having no rule. The
        ' calculator walks the first table in the returned row order and takes the first active
        ' row whose range holds the purchase, so overlapping rules are decided by that order.
        _mensaje = ""
        Try
            Using Rconector As New SqlConnection(_strCon)
                Using Rsentencia As New SqlCommand(SP_LISTAR, Rconector)
                    Rsentencia.CommandType = CommandType.StoredProcedure
                    Rsentencia.CommandTimeout = 60
                    Rsentencia.Parameters.Add("@id_sucursal", SqlDbType.Int).Value = idSucursal
                    Rsentencia.Parameters.Add("@soloActivos", SqlDbType.Bit).Value = soloActivos
                    Using Radaptador As New SqlDataAdapter(Rsentencia)
                        Dim Rdataset As New DataSet
                        Radaptador.Fill(Rdataset)
                        Return Rdataset
                    End Using
                End Using
            End Using
        Catch ex As Exception
            _mensaje = ex.Message
            Log(dirdellog, String.Format("ERROR - '{0}'", "ClsDescuentoEstacionamiento.Listar"), ex.Message.Trim, False, MessageBoxIcon.Exclamation, "Error", False)
            Return New DataSet
        End Try
    End Function

    ''' <summary>
    ''' Lee una regla por id_descuento y carga las propiedades de la clase.
    ''' </summary>
    Public Function Leer() As Boolean
        ' _id_descuento must be set first. When no row comes back it returns False with _mensaje
        ' still empty, so a caller can tell not found from a failed query by checking Mensaje.
        _mensaje = ""
        Try
            Using Rconector As New SqlConnection(_strCon)
                Using Rsentencia As New SqlCommand(SP_READ, Rconector)
                    Rsentencia.CommandType = CommandType.StoredProcedure
                    Rsentencia.Parameters.Add("@id_descuento", SqlDbType.BigInt).Value = _id_descuento
                    Rconector.Open()
                    Using Rdr As SqlDataReader = Rsentencia.ExecuteReader
                        If Not Rdr.Read Then Return False
                        _id_descuento = Convert.ToInt64(Rdr("id_descuento"))
                        _id_sucursal = Convert.ToInt32(Rdr("id_sucursal"))
                        _tipo = Trim(Rdr("tipo").ToString())
                        _desde = Convert.ToDecimal(Rdr("desde"))
                        ' Keeps DBNull, otherwise boxes the Decimal; a stored 0 is kept as 0 here,
                        ' not turned into DBNull.
                        _hasta = If(IsDBNull(Rdr("hasta")), DBNull.Value, CObj(Convert.ToDecimal(Rdr("hasta"))))
                        _tipo_descuento = Trim(Rdr("tipo_descuento").ToString())
                        _valor = Convert.ToDecimal(Rdr("valor"))
                        _activo = Convert.ToBoolean(Rdr("activo"))
                        _orden = Convert.ToInt32(Rdr("orden"))
                        _fecing = Rdr("fecing")
                        _fecmod = Rdr("fecmod")
                        ' Null login columns become "" to match the Limpiar defaults, so
                        ' ValorTexto sends them back as DBNull.
                        _loging = If(IsDBNull(Rdr("loging")), "", Rdr("loging").ToString())
                        _logmod = If(IsDBNull(Rdr("logmod")), "", Rdr("logmod").ToString())
                        Return True
                    End Using
                End Using
            End Using
        Catch ex As Exception
            _mensaje = ex.Message
            Log(dirdellog, String.Format("ERROR - '{0}'", "ClsDescuentoEstacionamiento.Leer"), ex.Message.Trim, False, MessageBoxIcon.Exclamation, "Error", False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Crea (id = 0) o actualiza (id > 0) la regla segun _id_descuento.
    ''' </summary>
    Public Function Grabar() As Boolean
        ' Any nonzero id, negative included, goes to Actualizar.
        If _id_descuento = 0 Then
            Return Crear()
        Else
            Return Actualizar()
        End If
    End Function

    Private Function Crear() As Boolean
        _mensaje = ""
        Try
            Using Rconector As New SqlConnection(_strCon)
                Using Rsentencia As New SqlCommand(SP_CREATE, Rconector)
                    Rsentencia.CommandType = CommandType.StoredProcedure
                    AgregarParametrosNegocio(Rsentencia)
                    Rsentencia.Parameters.Add("@loging", SqlDbType.VarChar, 50).Value = ValorTexto(_loging)
                    Rconector.Open()
                    ' ExecuteScalar returns the first column of the first row, so the procedure
                    ' has to select the new id; a null result is reported through _mensaje without
                    ' an exception.
                    Dim RnuevoId As Object = Rsentencia.ExecuteScalar()
                    If RnuevoId Is Nothing OrElse IsDBNull(RnuevoId) Then
                        _mensaje = "No se pudo obtener el id de la regla creada."
                        Return False
                    End If
                    ' Keeping the new id means later Grabar, CambiarEstado or Eliminar calls on
                    ' this object act on the inserted row.
                    _id_descuento = Convert.ToInt64(RnuevoId)
                    Return True
                End Using
            End Using
        Catch ex As SqlException
            _mensaje = ex.Message
            Return False
        Catch ex As Exception
            _mensaje = ex.Message
            Log(dirdellog, String.Format("ERROR - '{0}'", "ClsDescuentoEstacionamiento.Crear"), ex.Message.Trim, False, MessageBoxIcon.Exclamation, "Error", False)
            Return False
        End Try
    End Function

    Private Function Actualizar() As Boolean
        _mensaje = ""
        Try
            Using Rconector As New SqlConnection(_strCon)
                Using Rsentencia As New SqlCommand(SP_UPDATE, Rconector)
                    Rsentencia.CommandType = CommandType.StoredProcedure
                    Rsentencia.Parameters.Add("@id_descuento", SqlDbType.BigInt).Value = _id_descuento
                    AgregarParametrosNegocio(Rsentencia)
                    Rsentencia.Parameters.Add("@logmod", SqlDbType.VarChar, 50).Value = ValorTexto(_logmod)
                    Rconector.Open()
                    ' True means the procedure ran without an error; the affected row count is not
                    ' checked.
                    Rsentencia.ExecuteNonQuery()
                    Return True
                End Using
            End Using
        Catch ex As SqlException
            _mensaje = ex.Message
            Return False
        Catch ex As Exception
            _mensaje = ex.Message
            Log(dirdellog, String.Format("ERROR - '{0}'", "ClsDescuentoEstacionamiento.Actualizar"), ex.Message.Trim, False, MessageBoxIcon.Exclamation, "Error", False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Cambia el estado activo/inactivo pasado con _activo.
    ''' </summary>
    Public Function CambiarEstado() As Boolean
        ' Only id, activo and logmod are sent, so other edited properties on this object are not
        ' saved by this call.
        _mensaje = ""
        Try
            Using Rconector As New SqlConnection(_strCon)
                Using Rsentencia As New SqlCommand(SP_CAMBIAR_ESTADO, Rconector)
                    Rsentencia.CommandType = CommandType.StoredProcedure
                    Rsentencia.Parameters.Add("@id_descuento", SqlDbType.BigInt).Value = _id_descuento
                    Rsentencia.Parameters.Add("@activo", SqlDbType.Bit).Value = _activo
                    Rsentencia.Parameters.Add("@logmod", SqlDbType.VarChar, 50).Value = ValorTexto(_logmod)
                    Rconector.Open()
                    Rsentencia.ExecuteNonQuery()
                    Return True
                End Using
            End Using
        Catch ex As SqlException
            _mensaje = ex.Message
            Return False
        Catch ex As Exception
            _mensaje = ex.Message
            Log(dirdellog, String.Format("ERROR - '{0}'", "ClsDescuentoEstacionamiento.CambiarEstado"), ex.Message.Trim, False, MessageBoxIcon.Exclamation, "Error", False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Elimina la regla.
    ''' </summary>
    Public Function Eliminar() As Boolean
        ' Only _id_descuento is used; the other properties keep their values after the delete.
        _mensaje = ""
        Try
            Using Rconector As New SqlConnection(_strCon)
                Using Rsentencia As New SqlCommand(SP_DELETE, Rconector)
                    Rsentencia.CommandType = CommandType.StoredProcedure
                    Rsentencia.Parameters.Add("@id_descuento", SqlDbType.BigInt).Value = _id_descuento
                    Rconector.Open()
                    Rsentencia.ExecuteNonQuery()
                    Return True
                End Using
            End Using
        Catch ex As SqlException
            _mensaje = ex.Message
            Return False
        Catch ex As Exception
            _mensaje = ex.Message
            Log(dirdellog, String.Format("ERROR - '{0}'", "ClsDescuentoEstacionamiento.Eliminar"), ex.Message.Trim, False, MessageBoxIcon.Exclamation, "Error", False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Consulta las reglas de descuento asociadas al documento indicado.
    ''' </summary>
    Public Function ValidarDoc(codDoc As String) As DataSet
        ' @id_sucursal is always sent as 0 here. On error it returns Nothing, not the empty
        ' DataSet that Listar returns, so callers have to check for Nothing.
        _mensaje = ""
        Try
            Using Rconector As New SqlConnection(_strCon)
                Using Rsentencia As New SqlCommand(SP_VALIDAR_DOC, Rconector)
                    Rsentencia.CommandType = CommandType.StoredProcedure
                    Rsentencia.Parameters.Add("@id_sucursal", SqlDbType.Int).Value = 0
                    Rsentencia.Parameters.Add("@codDoc", SqlDbType.VarChar, 255).Value = Trim(codDoc)
                    Using Radaptador As New SqlDataAdapter(Rsentencia)
                        Dim Rdataset As New DataSet
                        Radaptador.Fill(Rdataset)
                        Return Rdataset
                    End Using
                End Using
            End Using
        Catch ex As Exception
            _mensaje = ex.Message
            Log(dirdellog, String.Format("ERROR - '{0}'", "ClsDescuentoEstacionamiento.ValidarDoc"), ex.Message.Trim, False, MessageBoxIcon.Exclamation, "Error", False)
            Return Nothing
        End Try
    End Function

    Private Sub AgregarParametrosNegocio(ByRef cmd As SqlCommand)
        cmd.Parameters.Add("@id_sucursal", SqlDbType.Int).Value = _id_sucursal
        cmd.Parameters.Add("@tipo", SqlDbType.VarChar, 10).Value = _tipo
        cmd.Parameters.Add("@desde", SqlDbType.Decimal).Value = _desde
        cmd.Parameters.Add("@hasta", SqlDbType.Decimal).Value = _hasta
        cmd.Parameters.Add("@tipo_descuento", SqlDbType.VarChar, 10).Value = _tipo_descuento
        cmd.Parameters.Add("@valor", SqlDbType.Decimal).Value = _valor
        cmd.Parameters.Add("@activo", SqlDbType.Bit).Value = _activo
        cmd.Parameters.Add("@orden", SqlDbType.Int).Value = _orden
    End Sub

    ''' <summary>
    ''' Null or empty text becomes DBNull, but whitespace-only text is trimmed to "" and sent as an
    ''' empty string, e.g. "  " gives "".
    ''' </summary>
    Private Function ValorTexto(texto As String) As Object
        If String.IsNullOrEmpty(texto) Then Return DBNull.Value
        Return Trim(texto)
    End Function

    ''' <summary>
    ''' Texto descriptivo del rango, para mostrar en la grilla. Ej: "Compra $5.000 – $15.000".
    ''' </summary>
    Public Function DescripcionRango() As String
        ' TIPO_MONTO wins over any range. Otherwise, with desde 5000 and no hasta it gives "Compra
        ' $5.000 en adelante" when the current culture groups thousands with a dot, and with hasta
        ' 15000 it gives "Compra $5.000 – $15.000".
        If _tipo = TIPO_MONTO Then
            Return "Cualquier compra"
        ElseIf SinTopeSuperior Then
            Return "Compra " & FormatoPesos(_desde) & " en adelante"
        Else
            Return "Compra " & FormatoPesos(_desde) & " – " & FormatoPesos(CDec(_hasta))
        End If
    End Function

    ''' <summary>
    ''' Texto descriptivo del beneficio, para mostrar en la grilla. Ej: "5 minutos libres"
    ''' o "$3.000 de descuento".
    ''' </summary>
    Public Function DescripcionBeneficio() As String
        If _tipo_descuento = DESCUENTO_MIN Then
            ' CInt rounds halves to even, so a valor of 2.5 shows "2 minutos libres", while the
            ' calculator rounds halves away from zero and frees 3 minutes.
            Return CInt(_valor).ToString() & " minutos libres"
        Else
            ' Any type other than minutos shows as pesos, just as the calculator sends it to its
            ' peso branch.
            Return FormatoPesos(_valor) & " de descuento"
        End If
    End Function

    Public Function DescripcionEstado() As String
        If _activo Then
            Return "Activo"
        Else
            Return "Inactivo"
        End If
    End Function

    ''' <summary>
    ''' Same format as the shared FormatoPesos in ClsCalculoDescuentoEstacionamiento. "#,##0" drops
    ''' decimals by rounding, e.g. 1500.6 shows as "$1.501", and the group separator comes from the
    ''' current culture.
    ''' </summary>
    Private Function FormatoPesos(monto As Decimal) As String
        Return "$" & Format(monto, "#,##0")
    End Function

#End Region

End Class
