''' <summary>
''' Reads and writes rows of finCartola, which are grouped by bank account (id_MisBancos), month and
''' year, through a BD helper built from the connection string given to the constructor. Callers
''' first set the key properties a method filters on, then call it. Each method builds SQL text from
''' those fields. Reads copy the first matching row back into the same fields. Writes go through
''' EjecutarSQL as a stored procedure call, DELETE or UPDATE. The same object also reaches rendition
''' headers and details keyed by id_rendicion, cheques in finCheques and concept definitions in
''' finConceptos.
''' </summary>
Public Class ClsCartola

  Public Sub New(ByVal strCon As String)
    ' Every method goes through this one BD instance, so all calls on one ClsCartola share the
    ' same helper.
    _bd = New BD(strCon)
  End Sub
#Region "DEFINICION DE VARIABLES"
  Private _id As Integer
  Private _id_MisBancos As Integer
  Private _mes As Integer
  Private _agno As Integer
  Private _fecha As Date
  Private _tipoConcepto As Integer
  Private _concepto As Integer
  Private _conceptoDesc As String
  Private _descripcion As String
  Private _numDocumento As Integer
  Private _monto As Decimal
  Private _rut As Integer
  ''' <summary>
  ''' Kept as text, so every SQL filter or argument built from it is quoted through Literal instead
  ''' of being concatenated as a number.
  ''' </summary>
  Private _id_rendicion As String
  Private _tipoCompro As String
  Private _numCompro As String
  Private _fecCompro As String
  Private _contabilizado As String
  Private _flujo As Integer
  Private _bd As BD

  Private _cuenta As String
  Private _cuentaContable As String
  Private _moneda As Integer
  Private _analisis As Integer
  Private _item As Integer
  Private _unineg As Integer
  Private _docsii As Integer
  Private _descripcionflujo As String
  Private _cuentaMayor As Integer
  Private _cuentaMenor As Integer
  Private _uninegPago As Integer
#End Region

#Region "PROPIEDADES"
  Public Property id() As Integer
    Get
      Return _id
    End Get
    Set(ByVal Value As Integer)
      _id = Value
    End Set
  End Property
  Public Property id_MisBancos() As Integer
    Get
      Return _id_MisBancos
    End Get
    Set(ByVal Value As Integer)
      _id_MisBancos = Value
    End Set
  End Property
  Public Property agno() As Integer
    Get
      Return _agno
    End Get
    Set(ByVal Value As Integer)
      _agno = Value
    End Set
  End Property
  Public Property mes() As Integer
    Get
      Return _mes
    End Get
    Set(ByVal Value As Integer)
      _mes = Value
    End Set
  End Property
  Public Property fecha() As Date
    Get
      Return _fecha
    End Get
    Set(ByVal Value As Date)
      _fecha = Value
    End Set
  End Property
  Public Property tipoConcepto() As Integer
    Get
      Return _tipoConcepto
    End Get
    Set(ByVal Value As Integer)
      _tipoConcepto = Value
    End Set
  End Property
  Public Property concepto() As Integer
    Get
      Return _concepto
    End Get
    Set(ByVal Value As Integer)
      _concepto = Value
    End Set
  End Property
  Public Property conceptoDesc() As String
    Get
      Return _conceptoDesc
    End Get
    Set(ByVal Value As String)
      _conceptoDesc = Value
    End Set
  End Property
  Public Property descripcion() As String
    Get
      Return _descripcion
    End Get
    Set(ByVal Value As String)
      _descripcion = Value
    End Set
  End Property
  Public Property numDocumento() As Integer
    Get
      Return _numDocumento
    End Get
    Set(ByVal Value As Integer)
      _numDocumento = Value
    End Set
  End Property
  Public Property monto() As Decimal
    Get
      Return _monto
    End Get
    Set(ByVal Value As Decimal)
      _monto = Value
    End Set
  End Property
  Public Property rut() As Integer
    Get
      Return _rut
    End Get
    Set(ByVal Value As Integer)
      _rut = Value
    End Set
  End Property
  Public Property flujo() As Integer
    Get
      Return _flujo
    End Get
    Set(ByVal Value As Integer)
      _flujo = Value
    End Set
  End Property
  Public Property id_rendicion() As String
    Get
      Return _id_rendicion
    End Get
    Set(ByVal Value As String)
      _id_rendicion = Value
    End Set
  End Property
  Public Property tipoCompro() As String
    Get
      Return _tipoCompro
    End Get
    Set(ByVal Value As String)
      _tipoCompro = Value
    End Set
  End Property
  Public Property numCompro() As String
    Get
      Return _numCompro
    End Get
    Set(ByVal Value As String)
      _numCompro = Value
    End Set
  End Property
  Public Property fecCompro() As String
    Get
      Return _fecCompro
    End Get
    Set(ByVal Value As String)
      _fecCompro = Value
    End Set
  End Property
  Public Property contabilizado() As String
    Get
      Return _contabilizado
    End Get
    Set(ByVal Value As String)
      _contabilizado = Value
    End Set
  End Property
  Public Property cuenta() As String
    Get
      Return _cuenta
    End Get
    Set(ByVal Value As String)
      _cuenta = Value
    End Set
  End Property
  Public Property descripcionflujo() As String
    Get
      Return _descripcionflujo
    End Get
    Set(ByVal Value As String)
      _descripcionflujo = Value
    End Set
  End Property
  Public Property cuentaContable() As String
    Get
      Return _cuentaContable
    End Get
    Set(ByVal Value As String)
      _cuentaContable = Value
    End Set
  End Property
  Public Property docsii() As Integer
    Get
      Return _docsii
    End Get
    Set(ByVal Value As Integer)
      _docsii = Value
    End Set
  End Property
  Public Property unineg() As Integer
    Get
      Return _unineg
    End Get
    Set(ByVal Value As Integer)
      _unineg = Value
    End Set
  End Property
  Public Property item() As Integer
    Get
      Return _item
    End Get
    Set(ByVal Value As Integer)
      _item = Value
    End Set
  End Property
  Public Property analisis() As Integer
    Get
      Return _analisis
    End Get
    Set(ByVal Value As Integer)
      _analisis = Value
    End Set
  End Property
  Public Property moneda() As Integer
    Get
      Return _moneda
    End Get
    Set(ByVal Value As Integer)
      _moneda = Value
    End Set
  End Property
  Public Property cuentaMenor() As Integer
    Get
      Return _cuentaMenor
    End Get
    Set(ByVal Value As Integer)
      _cuentaMenor = Value
    End Set
  End Property
  Public Property cuentaMayor() As Integer
    Get
      Return _cuentaMayor
    End Get
    Set(ByVal Value As Integer)
      _cuentaMayor = Value
    End Set
  End Property
  Public Property uninegPago() As Integer
    Get
      Return _uninegPago
    End Get
    Set(ByVal Value As Integer)
      _uninegPago = Value
    End Set
  End Property

#End Region

#Region "METODOS"
  ''' <summary>
  ''' Builds a T-SQL string literal by doubling embedded single quotes and wrapping the result in
  ''' quotes, e.g. it's becomes 'it''s'. The descripcion and fecCompro arguments in Grabar and the
  ''' cuenta update inline the same escaping.
  ''' </summary>
  Private Function Literal(ByVal valor As String) As String
    Return "'" & Replace(valor, "'", "''") & "'"
  End Function
  Public Function Leer() As Boolean
    Try
      Dim sql As String
      ' Only the first row returned is read. A NULL column leaves the matching field at its
      ' previous value. Fields such as conceptoDesc, cuenta or the accounting attributes are not
      ' touched here.
      sql = " SELECT * FROM finCartola "
      sql &= " WHERE id_rendicion = " & Literal(_id_rendicion)

      Dim dr As SqlClient.SqlDataReader = _bd.obtenerDatos(sql, 180)
      ' Leer is set True only here. With no row it keeps its default False, so False means either
      ' not found or an exception.
      If dr.Read Then
        If Not (IsDBNull(dr("id"))) Then _id = dr("id")
        If Not (IsDBNull(dr("id_MisBancos"))) Then _id_MisBancos = dr("id_MisBancos")
        If Not (IsDBNull(dr("mes"))) Then _mes = dr("mes")
        If Not (IsDBNull(dr("agno"))) Then _agno = dr("agno")
        If Not (IsDBNull(dr("fecha"))) Then _fecha = dr("fecha")
        If Not (IsDBNull(dr("tipoConcepto"))) Then _tipoConcepto = dr("tipoConcepto")
        If Not (IsDBNull(dr("concepto"))) Then _concepto = dr("concepto")
        If Not (IsDBNull(dr("descripcion"))) Then _descripcion = dr("descripcion")
        If Not (IsDBNull(dr("numDocumento"))) Then _numDocumento = dr("numDocumento")
        If Not (IsDBNull(dr("rut"))) Then _rut = dr("rut")
        If Not (IsDBNull(dr("monto"))) Then _monto = dr("monto")
        If Not (IsDBNull(dr("tipoCompro"))) Then _tipoCompro = dr("tipoCompro")
        If Not (IsDBNull(dr("numCompro"))) Then _numCompro = dr("numCompro")
        If Not (IsDBNull(dr("fecCompro"))) Then _fecCompro = dr("fecCompro")
        If Not (IsDBNull(dr("contabilizado"))) Then _contabilizado = dr("contabilizado")
        If Not (IsDBNull(dr("id_rendicion"))) Then _id_rendicion = dr("id_rendicion")
        If Not (IsDBNull(dr("flujo"))) Then _flujo = dr("flujo")
        Leer = True
      End If
      dr.Close()
      _bd.CerrarBD()
    Catch ex As Exception
      Return False
    End Try
  End Function
  Public Function Grabar() As Boolean
    Try
      Dim sql As String
      ' The arguments are positional, so this order must match the parameter list of
      ' sp_finCartolasIns: bank, mes, agno, fecha, tipoConcepto, concepto, descripcion,
      ' numDocumento, rut, monto, id_rendicion, tipoCompro, numCompro, fecCompro, contabilizado.
      ' Neither id nor flujo is passed.
      sql = "sp_finCartolasIns " & _id_MisBancos
      sql = sql & " , " & _mes
      sql = sql & " , " & _agno
      ' A fixed yyyyMMdd HH:mm:ss pattern with the invariant culture keeps the date text
      ' independent of the machine's regional settings: four-digit year, month, day, then 24-hour
      ' time.
      sql = sql & " , '" & _fecha.ToString("yyyyMMdd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "'"
      sql = sql & " , " & _tipoConcepto
      sql = sql & " , " & _concepto
      sql = sql & " , '" & Replace(_descripcion, "'", "''") & "'"
      sql = sql & " , " & _numDocumento
      sql = sql & " , " & _rut
      ' Invariant formatting keeps a period as the decimal separator. For example, 1234.5 is sent
      ' as 1234.5 rather than 1234,5 under a comma-decimal culture, which would split it into two
      ' procedure arguments.
      sql = sql & " , " & _monto.ToString(System.Globalization.CultureInfo.InvariantCulture)
      sql = sql & " , " & Literal(_id_rendicion)
      sql = sql & " , " & Literal(_tipoCompro)
      sql = sql & " , " & Literal(_numCompro)
      sql = sql & " , '" & Replace(_fecCompro, "'", "''") & "'"
      sql = sql & " , " & Literal(_contabilizado)
      _bd.EjecutarSQL(sql, False, True)

      ' True only means EjecutarSQL did not throw; its return value is not inspected here.
      Return True
    Catch ex As Exception
      Return False
    End Try
  End Function
  Public Function Borrar() As Boolean
    Try
      Dim sql As String
      ' Removes every movement of one bank account for the given month and year, not a single row;
      ' id plays no part in the filter.
      sql = "DELETE FROM finCartola "
      sql = sql & " WHERE id_MisBancos = " & _id_MisBancos
      sql = sql & " AND mes = " & _mes
      sql = sql & " AND agno = " & _agno
      _bd.EjecutarSQL(sql, False, True)

      Return True
    Catch ex As Exception
      Return False
    End Try
  End Function
  Public Function BorrarRendicion() As Boolean
    Try
      Dim sql As String
      ' Only headers with tipo = 2 are deleted, while the detail delete that follows removes all
      ' detail rows of the id_rendicion whatever their header type.
      sql = "DELETE FROM finEncRendiciones "
      sql = sql & " WHERE id_rendicion = " & Literal(_id_rendicion)
      sql = sql & " AND tipo = 2 "
      _bd.EjecutarSQL(sql, False, True)
      sql = "DELETE FROM finDetRendiciones "
      sql = sql & " WHERE id_rendicion = " & Literal(_id_rendicion)
      _bd.EjecutarSQL(sql, False, True)

      Return True
    Catch ex As Exception
      Return False
    End Try
  End Function
  Public Function LeerIdRendicion() As Boolean
    Try
      Dim Existe As Boolean = False
      Dim sql As String
      ' Matches on bank, month, year and concept, and fills id and id_rendicion from the first
      ' row. The empty Catch makes any error return False, the function's default.
      sql = " SELECT id,id_rendicion FROM finCartola WHERE id_MisBancos = " & _id_MisBancos
      sql = sql & " AND mes = " & _mes
      sql = sql & " AND agno = " & _agno
      sql = sql & " AND concepto = " & _concepto
      Dim dr As SqlClient.SqlDataReader = _bd.obtenerDatos(sql, 180)
      If dr.Read Then
        If Not (IsDBNull(dr("id"))) Then _id = dr("id")
        If Not (IsDBNull(dr("id_rendicion"))) Then _id_rendicion = dr("id_rendicion")
        Existe = True
      End If
      dr.Close()

      Return Existe
    Catch ex As Exception

    End Try
  End Function
  Public Function Centralizado() As Boolean
    Try
      Dim Existe As Boolean = False
      Dim sql As String
      sql = " SELECT tipoCompro, numCompro, fecCompro, contabilizado FROM finCartola "
      ' A row counts as centralised only when tipoCompro > 0. On a hit, just tipoCompro and
      ' numCompro are copied back into the fields, and an error falls through to False.
      sql = sql & " WHERE id = " & _id
      sql &= " AND tipoCompro >0 "
      Dim dr As SqlClient.SqlDataReader = _bd.obtenerDatos(sql, 180)
      If dr.Read Then
        If Not (IsDBNull(dr("tipoCompro"))) Then _tipoCompro = dr("tipoCompro")
        If Not (IsDBNull(dr("numCompro"))) Then _numCompro = dr("numCompro")
        Existe = True
      End If
      dr.Close()

      Return Existe
    Catch ex As Exception

    End Try
  End Function
  Public Function MarcaCentralizado(ByVal id As String, ByVal tipocompro As String, ByVal numcompro As String, ByVal fechacompro As Date) As Boolean
    Try
      Dim sql As String
      ' The procedure receives this method's parameters, not the object's fields, in the order
      ' type, number, date, id. The date is inserted with the default Date-to-String conversion.
      sql = "EXEC sp_venMarcaCartola " & Literal(tipocompro)
      sql = sql & ", " & Literal(numcompro)
      sql = sql & ", '" & fechacompro & "'"
      sql = sql & ", " & Literal(id)
      ' The result is whatever EjecutarSQL returns. On an exception, the message goes to
      ' Alerta_Msgbox and False is returned instead.
      MarcaCentralizado = _bd.EjecutarSQL(sql, False, True)
      _bd.CerrarBD()
    Catch ex As Exception
      _bd.CerrarBD()
      Call Alerta_Msgbox(ex.Message, "Alerta")
      MarcaCentralizado = False
    End Try
  End Function
  Public Function BuscaCheque(ByVal omitirid As Boolean) As Boolean
    Try
      Dim Existe As Boolean = False
      Dim sql As String
      ' Looks for a tipoconcepto 1 movement on the same bank account with the same numDocumento.
      ' With omitirid True, rows with the object's own id are excluded, so a row being edited does
      ' not match itself.
      sql = " SELECT id,agno,mes,id_rendicion,monto FROM finCartola WHERE id_MisBancos = " & _id_MisBancos
      sql = sql & " AND numDocumento = " & _numDocumento
      sql &= " AND tipoconcepto=1"
      If omitirid = True Then
        sql = sql & " AND id <>" & id
      End If

      Dim dr As SqlClient.SqlDataReader = _bd.obtenerDatos(sql, 180)
      ' A match overwrites id, agno, mes, id_rendicion and monto with the found row's values, so a
      ' caller that still needs the original record must keep them first.
      If dr.Read Then
        If Not (IsDBNull(dr("id"))) Then _id = dr("id")
        If Not (IsDBNull(dr("agno"))) Then _agno = dr("agno")
        If Not (IsDBNull(dr("mes"))) Then _mes = dr("mes")
        If Not (IsDBNull(dr("id_rendicion"))) Then _id_rendicion = dr("id_rendicion")
        If Not (IsDBNull(dr("monto"))) Then _monto = dr("monto")
        Existe = True
      End If
      dr.Close()
      _bd.CerrarBD()
      ' An exception is passed on to the caller.
      Return Existe
    Catch ex As Exception
      Throw

    End Try
  End Function
  Public Function BuscafinCheque(ByVal omitirid As Boolean) As Boolean
    Try
      Dim Existe As Boolean = False
      Dim sql As String
      ' Searches finCheques by cheque number alone. A hit stores id_cheque into id and
      ' concepto_pago into concepto, replacing the movement's own values.
      sql = " SELECT * FROM finCheques WHERE Num_Cheque = " & _numDocumento
      Dim dr As SqlClient.SqlDataReader = _bd.obtenerDatos(sql, 180)
      If dr.Read Then
        If Not (IsDBNull(dr("id_cheque"))) Then _id = dr("id_cheque")
        If Not (IsDBNull(dr("concepto_pago"))) Then _concepto = dr("concepto_pago")
        Existe = True
      End If
      dr.Close()
      _bd.CerrarBD()
      Return Existe
    Catch ex As Exception

    End Try
  End Function
  Public Function BorrarRendicionCartola(Optional ByVal tipo As Integer = 0) As Boolean
    Try
      Dim sql As String

      ' Deletion is left to sp_finCartola_grilla_del, given id_rendicion and then the movement id.
      sql = "sp_finCartola_grilla_del " & Literal(_id_rendicion)
      sql &= ", " & _id
      _bd.EjecutarSQL(sql, False, True)
      Return True
    Catch ex As Exception
      Return False
    End Try
  End Function
  Public Function ActualizaCuentaRendicion() As Boolean
    Try
      Dim sql As String
      sql = " UPDATE  finDetRendiciones "
      ' Writes the same cuenta onto every detail row of the id_rendicion.
      sql = sql & " SET cuenta ='" & Replace(_cuenta, "'", "''") & "'"
      sql = sql & " WHERE id_rendicion = " & Literal(_id_rendicion)

      _bd.EjecutarSQL(sql, False, True)
      Return True
    Catch ex As Exception
      Return False
    End Try
  End Function
  Public Function LeerConceptoCartola() As Boolean
    Try
      Dim Existe As Boolean = False
      Dim sql As String
      ' Looks up the concept definition for the pair tipoConcepto and concepto. Numeric attributes
      ' fall back to 0 when NULL, while descripcion and cuentaContable keep the previous field
      ' value.
      sql = " SELECT * "
      sql &= " FROM finConceptos "
      sql = sql & " WHERE tipo = " & _tipoConcepto
      sql = sql & " AND codigo = " & _concepto

      Dim dr As SqlClient.SqlDataReader = _bd.obtenerDatos(sql, 180)
      If dr.Read Then
        If Not (IsDBNull(dr("descripcion"))) Then _conceptoDesc = dr("descripcion")
        If Not (IsDBNull(dr("cuentaContable"))) Then _cuentaContable = dr("cuentaContable")
        If Not (IsDBNull(dr("docsii"))) Then _docsii = dr("docsii") Else _docsii = 0
        If Not (IsDBNull(dr("unineg"))) Then _unineg = dr("unineg") Else _unineg = 0
        If Not (IsDBNull(dr("item"))) Then _item = dr("item") Else _item = 0
        If Not (IsDBNull(dr("analisis"))) Then _analisis = dr("analisis") Else _analisis = 0
        If Not (IsDBNull(dr("moneda"))) Then _moneda = dr("moneda") Else _moneda = 0
        ' flujo is taken from the concept here, replacing any value Leer loaded from the movement
        ' row.
        If Not (IsDBNull(dr("flujo"))) Then _flujo = dr("flujo") Else _flujo = 0
        Existe = True
      End If
      dr.Close()
      _bd.CerrarBD()
      Return Existe
    Catch ex As Exception
      Return False
    End Try
  End Function

#End Region

End Class
