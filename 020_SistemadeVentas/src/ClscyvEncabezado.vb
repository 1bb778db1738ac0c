' Holds one row of the cyvEncabezado table in private fields, exposed through plain Overridable
' properties, and passes SQL text built from those fields to the BD instance created from the
' connection string. Callers set the key properties first and then call Leer, Leer_Documento,
' UltimoDocto, Grabar or Borrar. Each of these builds its statement from the current field values,
' so the result depends entirely on what was set beforehand. The read methods copy columns back
' into the same fields, so a loaded object can be edited and handed to Grabar, which sends the
' fields positionally to sp_cyvGrabar_Encabezado. Every statement is assembled by string
' concatenation, with text values in Grabar having their single quotes doubled.
Imports System.Data.SqlClient


Public Class ClscyvEncabezado

    ''' <summary>
    ''' Created once in the constructor and shared by every query method; only Grabar calls CerrarBD
    ''' on it.
    ''' </summary>
    Private _bd As BD
    Private _isondatabase As Boolean

    ''' <summary>
    ''' Filled by Leer and Leer_Documento from the url column but not among the values Grabar sends,
    ''' so a change made here is not written back by Grabar.
    ''' </summary>
    Private _url As String
    Private _tipo_ingreso As Integer
    Private _correlativo As Integer
    Private _rut As Integer
    Private _tipo_documento As Integer
    Private _num_documento As Long
    ''' <summary>
    ''' Upper end of a document number range; Leer matches correlativo against
    ''' num_documento..num_documento_fin when tipo_documento is 223.
    ''' </summary>
    Private _num_documento_fin As Long
    Private _periodo As Integer
    Private _mes As Integer
    Private _ag_Ret As Integer
    Private _Activo_Fijo As Integer
    Private _sucursal As Integer
    Private _fecha_Ing As Date
    Private _fecha_Rec As Date
    Private _fecha_Vto As Date
    Private _orden_Compra As Long
    Private _doc_Ref As Integer
    Private _num_documento_Doc_Ref As Long
    Private _glosa As String

    Private _monto_Afecto As Decimal
    Private _monto_Exento As Decimal
    Private _iva As Decimal
    Private _monto_Iva As Decimal
    Private _imp_Especifico As Decimal
    Private _iva_Ret As Decimal
    Private _iva_Rec As Decimal
    Private _monto_Adicional As Decimal
    Private _monto_Total As Decimal
    Private _loging As String
    Private _fecing As Date
    Private _logmod As String
    Private _fecmod As Date
    Private _Unidad_Negocio As Integer
    Private _SinDerechoCredito As Integer
    Private _CreditoProporcional As Integer
    ''' <summary>
    ''' agno_compro, tc and num_compro are loaded by Leer but are not part of Grabar's argument
    ''' list.
    ''' </summary>
    Private _agno_compro As Integer
    Private _tc As Integer
    Private _num_compro As Integer


    Public Sub New(strCon As String)
        _bd = New BD(strCon)
    End Sub

    Public Overridable Property tipo_ingreso() As Integer
        Get
            Return _tipo_ingreso
        End Get
        Set(ByVal Value As Integer)
            _tipo_ingreso = Value
        End Set
    End Property

    ''' <summary>
    ''' Exposed as Long over an Integer field: assignments narrow implicitly, so a value outside the
    ''' Integer range throws OverflowException in the setter.
    ''' </summary>
    Public Overridable Property correlativo() As Long
        Get
            Return _correlativo
        End Get
        Set(ByVal Value As Long)
            _correlativo = Value
        End Set
    End Property

    Public Overridable Property Rut() As Integer
        Get
            Return _rut
        End Get
        Set(ByVal Value As Integer)
            _rut = Value
        End Set
    End Property

    Public Overridable Property tipo_documento() As Integer
        Get
            Return _tipo_documento
        End Get
        Set(ByVal Value As Integer)
            _tipo_documento = Value
        End Set
    End Property

    Public Overridable Property num_documento() As Long
        Get
            Return _num_documento
        End Get
        Set(ByVal Value As Long)
            _num_documento = Value
        End Set
    End Property

    Public Overridable Property num_documento_fin() As Long
        Get
            Return _num_documento_fin
        End Get
        Set(ByVal Value As Long)
            _num_documento_fin = Value
        End Set
    End Property

    Public Overridable Property Periodo() As Integer
        Get
            Return _periodo
        End Get
        Set(ByVal Value As Integer)
            _periodo = Value
        End Set
    End Property

    Public Overridable Property Mes() As Integer
        Get
            Return _mes
        End Get
        Set(ByVal Value As Integer)
            _mes = Value
        End Set
    End Property

    Public Overridable Property Ag_ret() As Integer
        Get
            Return _ag_Ret
        End Get
        Set(ByVal Value As Integer)
            _ag_Ret = Value
        End Set
    End Property

    Public Overridable Property Activo_Fijo() As Integer
        Get
            Return _Activo_Fijo
        End Get
        Set(ByVal Value As Integer)
            _Activo_Fijo = Value
        End Set
    End Property

    Public Overridable Property Sucursal() As Integer
        Get
            Return _sucursal
        End Get
        Set(ByVal Value As Integer)
            _sucursal = Value
        End Set
    End Property

    Public Overridable Property Fecha_ing() As Date
        Get
            Return _fecha_Ing
        End Get
        Set(ByVal Value As Date)
            _fecha_Ing = Value
        End Set
    End Property

    Public Overridable Property Fecha_rec() As Date
        Get
            Return _fecha_Rec
        End Get
        Set(ByVal Value As Date)
            _fecha_Rec = Value
        End Set
    End Property

    Public Overridable Property Fecha_vto() As Date
        Get
            Return _fecha_Vto
        End Get
        Set(ByVal Value As Date)
            _fecha_Vto = Value
        End Set
    End Property

    Public Overridable Property Orden_compra() As Long
        Get
            Return _orden_Compra
        End Get
        Set(ByVal Value As Long)
            _orden_Compra = Value
        End Set
    End Property

    Public Overridable Property Doc_ref() As Integer
        Get
            Return _doc_Ref
        End Get
        Set(ByVal Value As Integer)
            _doc_Ref = Value
        End Set
    End Property
    Public Overridable Property num_documento_doc_ref() As Long
        Get
            Return _num_documento_Doc_Ref
        End Get
        Set(ByVal Value As Long)
            _num_documento_Doc_Ref = Value
        End Set
    End Property
    Public Overridable Property Glosa() As String
        Get
            Return _glosa
        End Get
        Set(ByVal Value As String)
            _glosa = Value
        End Set
    End Property

    Public Overridable Property Monto_afecto() As Decimal
        Get
            Return _monto_Afecto
        End Get
        Set(ByVal Value As Decimal)
            _monto_Afecto = Value
        End Set
    End Property

    Public Overridable Property Monto_exento() As Decimal
        Get
            Return _monto_Exento
        End Get
        Set(ByVal Value As Decimal)
            _monto_Exento = Value
        End Set
    End Property

    Public Overridable Property Iva() As Decimal
        Get
            Return _iva
        End Get
        Set(ByVal Value As Decimal)
            _iva = Value
        End Set
    End Property
    Public Overridable Property Monto_iva() As Decimal
        Get
            Return _monto_Iva
        End Get
        Set(ByVal Value As Decimal)
            _monto_Iva = Value
        End Set
    End Property

    Public Overridable Property Imp_especifico() As Decimal
        Get
            Return _imp_Especifico
        End Get
        Set(ByVal Value As Decimal)
            _imp_Especifico = Value
        End Set
    End Property

    Public Overridable Property Iva_ret() As Decimal
        Get
            Return _iva_Ret
        End Get
        Set(ByVal Value As Decimal)
            _iva_Ret = Value
        End Set
    End Property

    Public Overridable Property Iva_rec() As Decimal
        Get
            Return _iva_Rec
        End Get
        Set(ByVal Value As Decimal)
            _iva_Rec = Value
        End Set
    End Property

    Public Overridable Property Monto_adicional() As Decimal
        Get
            Return _monto_Adicional
        End Get
        Set(ByVal Value As Decimal)
            _monto_Adicional = Value
        End Set
    End Property

    Public Overridable Property Monto_total() As Decimal
        Get
            Return _monto_Total
        End Get
        Set(ByVal Value As Decimal)
            _monto_Total = Value
        End Set
    End Property

    Public Overridable Property Loging() As String
        Get
            Return _loging
        End Get
        Set(ByVal Value As String)
            _loging = Value
        End Set
    End Property

    Public Overridable Property Fecing() As Date
        Get
            Return _fecing
        End Get
        Set(ByVal Value As Date)
            _fecing = Value
        End Set
    End Property

    Public Overridable Property Logmod() As String
        Get
            Return _logmod
        End Get
        Set(ByVal Value As String)
            _logmod = Value
        End Set
    End Property

    Public Overridable Property Fecmod() As Date
        Get
            Return _fecmod
        End Get
        Set(ByVal Value As Date)
            _fecmod = Value
        End Set
    End Property
    Public Overridable Property Unidad_Negocio() As Integer
        Get
            Return _Unidad_Negocio
        End Get
        Set(ByVal Value As Integer)
            _Unidad_Negocio = Value
        End Set
    End Property
    Public Overridable Property SinDerechoCredito() As Integer
        Get
            Return _SinDerechoCredito
        End Get
        Set(ByVal Value As Integer)
            _SinDerechoCredito = Value
        End Set
    End Property
    Public Overridable Property CreditoProporcional() As Integer
        Get
            Return _CreditoProporcional
        End Get
        Set(ByVal Value As Integer)
            _CreditoProporcional = Value
        End Set
    End Property
    Public Overridable Property agno_compro() As Integer
        Get
            Return _agno_compro
        End Get
        Set(ByVal Value As Integer)
            _agno_compro = Value
        End Set
    End Property
    Public Overridable Property tc() As Integer
        Get
            Return _tc
        End Get
        Set(ByVal Value As Integer)
            _tc = Value
        End Set
    End Property
    Public Overridable Property num_compro() As Integer
        Get
            Return _num_compro
        End Get
        Set(ByVal Value As Integer)
            _num_compro = Value
        End Set
    End Property
    Public Overridable Property url() As String
        Get
            Return _url
        End Get
        Set(ByVal Value As String)
            _url = Value
        End Set
    End Property
    ''' <summary>
    ''' Looks up a row by num_documento, tipo_documento and rut, always restricted to tipo_ingreso 1
    ''' whatever the field holds. It copies only correlativo, periodo and mes, which are the keys
    ''' Leer uses when tipo_ingreso is 1, plus url. Returns True when a row was read; all other
    ''' fields keep their current values.
    ''' </summary>
    Public Function Leer_Documento() As Boolean

        Dim _lee As Boolean = False
        Dim _sql As String

        _sql = " SELECT * FROM cyvEncabezado "
        _sql += " WHERE tipo_ingreso   = 1 "
        _sql += " AND num_documento = " + _num_documento.ToString
        _sql += " AND tipo_documento = " + _tipo_documento.ToString
        _sql += " AND rut = " + _rut.ToString


        Dim _dr As SqlDataReader

        _dr = _bd.obtenerDatos(_sql, 180)

        ' Only the first matching row is consumed; a null column leaves the corresponding field
        ' unchanged rather than clearing it.
        If (_dr.Read()) Then
            If Not (IsDBNull(_dr("correlativo"))) Then
                _correlativo = _dr("correlativo")
            End If
            If Not (IsDBNull(_dr("periodo"))) Then
                _periodo = _dr("periodo")
            End If
            If Not (IsDBNull(_dr("mes"))) Then
                _mes = _dr("mes")
            End If
            If Not (IsDBNull(_dr("url"))) Then
                _url = _dr("url")
            End If


            _lee = True

        End If

        _dr.Close()

        Return _lee
    End Function


    ''' <summary>
    ''' Loads the full header. With tipo_ingreso 1 the row is identified by mes, periodo and
    ''' correlativo, the same scope UltimoDocto numbers within. Any other value is keyed by
    ''' tipo_ingreso, tipo_documento and correlativo. Returns True if a row was found; when nothing
    ''' matches, every field keeps its prior value.
    ''' </summary>
    Public Function Leer() As Boolean

        Dim _lee As Boolean = False
        Dim _sql As String
        If _tipo_ingreso = 1 Then         'Consulta compra
            _sql = " SELECT * FROM cyvEncabezado "
            _sql += " WHERE tipo_ingreso   = " + _tipo_ingreso.ToString
            _sql += " AND mes  = " + _mes.ToString
            _sql += " AND periodo = " + _periodo.ToString
            _sql += " AND  correlativo  = " + _correlativo.ToString
        Else            'Consulta venta
            _sql = " SELECT * FROM cyvEncabezado "
            _sql += " WHERE tipo_ingreso   = " + _tipo_ingreso.ToString
            _sql += " AND tipo_documento = " + _tipo_documento.ToString

            ' For tipo_documento 223 correlativo is tested against a stored range instead of a
            ' single value: with correlativo 150, a row whose num_documento is 100 and
            ' num_documento_fin 200 satisfies 150 BETWEEN 100 AND 200 and is returned.
            If _tipo_documento <> 223 Then
                _sql += " AND  correlativo  = " + _correlativo.ToString
            Else
                _sql += " AND " + _correlativo.ToString
                _sql += " BETWEEN num_documento AND num_documento_fin"
            End If

        End If

        Dim _dr As SqlDataReader

        _dr = _bd.obtenerDatos(_sql, 180)

        ' If several rows match, only the first row the reader returns is copied, and columns that
        ' are null leave their fields as they were.
        If (_dr.Read()) Then

            ' tipo_ingreso is overwritten from the row, which agrees with the value used in the
            ' WHERE clause.
            If Not (IsDBNull(_dr("tipo_ingreso"))) Then
                _tipo_ingreso = _dr("tipo_ingreso")
            End If

            If Not (IsDBNull(_dr("rut"))) Then
                _rut = _dr("rut")
            End If
            If Not (IsDBNull(_dr("tipo_documento"))) Then
                _tipo_documento = _dr("tipo_documento")
            End If

            If Not (IsDBNull(_dr("num_documento"))) Then
                _num_documento = _dr("num_documento")
            End If

            If Not (IsDBNull(_dr("num_documento_fin"))) Then
                _num_documento_fin = _dr("num_documento_fin")
            End If
            If Not (IsDBNull(_dr("periodo"))) Then
                _periodo = _dr("periodo")
            End If
            If Not (IsDBNull(_dr("mes"))) Then
                _mes = _dr("mes")
            End If
            If Not (IsDBNull(_dr("ag_ret"))) Then
                _ag_Ret = _dr("ag_ret")
            End If
            If Not (IsDBNull(_dr("Activo_Fijo"))) Then
                _Activo_Fijo = _dr("Activo_Fijo")
            End If
            If Not (IsDBNull(_dr("sucursal"))) Then
                _sucursal = _dr("sucursal")
            End If
            If Not (IsDBNull(_dr("fecha_ing"))) Then
                _fecha_Ing = _dr("fecha_ing")
            End If
            If Not (IsDBNull(_dr("fecha_rec"))) Then
                _fecha_Rec = _dr("fecha_Rec")
            End If
            If Not (IsDBNull(_dr("fecha_vto"))) Then
                _fecha_Vto = _dr("fecha_Vto")
            End If
            If Not (IsDBNull(_dr("orden_compra"))) Then
                _orden_Compra = _dr("orden_Compra")
            End If
            If Not (IsDBNull(_dr("doc_ref"))) Then
                _doc_Ref = _dr("doc_ref")
            End If
            ' The column read here is num_doc_ref, which feeds the num_documento_doc_ref property.
            If Not (IsDBNull(_dr("num_doc_ref"))) Then
                _num_documento_Doc_Ref = _dr("num_doc_ref")
            End If
            If Not (IsDBNull(_dr("glosa"))) Then
                _glosa = _dr("glosa")
            End If
            If Not (IsDBNull(_dr("unidad_negocio"))) Then
                _Unidad_Negocio = _dr("unidad_negocio")
            End If
            If Not (IsDBNull(_dr("monto_afecto"))) Then
                _monto_Afecto = _dr("monto_afecto")
            End If
            If Not (IsDBNull(_dr("monto_exento"))) Then
                _monto_Exento = _dr("monto_exento")
            End If
            If Not (IsDBNull(_dr("iva"))) Then
                _iva = _dr("iva")
            End If
            If Not (IsDBNull(_dr("monto_iva"))) Then
                _monto_Iva = _dr("monto_iva")
            End If
            If Not (IsDBNull(_dr("imp_especifico"))) Then
                _imp_Especifico = _dr("imp_especifico")
            End If
            If Not (IsDBNull(_dr("iva_ret"))) Then
                _iva_Ret = _dr("iva_ret")
            End If
            If Not (IsDBNull(_dr("iva_rec"))) Then
                _iva_Rec = _dr("iva_rec")
            End If
            If Not (IsDBNull(_dr("monto_adicional"))) Then
                _monto_Adicional = _dr("monto_adicional")
            End If
            If Not (IsDBNull(_dr("monto_total"))) Then
                _monto_Total = _dr("monto_total")
            End If
            If Not (IsDBNull(_dr("creditoproporcional"))) Then
                _CreditoProporcional = _dr("creditoproporcional")
            End If
            If Not (IsDBNull(_dr("SinDerechoCredito"))) Then
                _SinDerechoCredito = _dr("SinDerechoCredito")
            End If
            ' tc, num_compro and agno_compro are loaded only by this method.
            If Not (IsDBNull(_dr("tc"))) Then
                _tc = _dr("tc")
            End If
            If Not (IsDBNull(_dr("num_compro"))) Then
                _num_compro = _dr("num_compro")
            End If
            If Not (IsDBNull(_dr("agno_compro"))) Then
                _agno_compro = _dr("agno_compro")
            End If
            If Not (IsDBNull(_dr("loging"))) Then
                _loging = _dr("loging")
            End If
            If Not (IsDBNull(_dr("fecing"))) Then
                _fecing = _dr("fecing")
            End If
            If Not (IsDBNull(_dr("logmod"))) Then
                _logmod = _dr("logmod")
            End If
            If Not (IsDBNull(_dr("fecmod"))) Then
                _fecmod = _dr("fecmod")
            End If
            If Not (IsDBNull(_dr("url"))) Then
                _url = _dr("url")
            End If


            _lee = True

        End If

        _dr.Close()

        Return _lee
    End Function

    ''' <summary>
    ''' Sends the header fields as positional arguments to sp_cyvGrabar_Encabezado. The order of the
    ''' appends below must therefore match the procedure's parameters: tipo_ingreso, mes, periodo,
    ''' tipo_documento, correlativo, the document numbers, rut, flags, dates, references, glosa,
    ''' amounts and audit fields. Sets _isondatabase and returns True once EjecutarSQL returns,
    ''' whatever it returns; an exception from it propagates instead.
    ''' </summary>
    Public Function Grabar() As Boolean

        Dim _grabar As Boolean
        Dim _Sql As String

        _Sql = " exec sp_cyvGrabar_Encabezado "

        _Sql += _tipo_ingreso.ToString()
        _Sql += "," + _mes.ToString
        _Sql += "," + _periodo.ToString
        _Sql += "," + _tipo_documento.ToString
        _Sql += "," + _correlativo.ToString
        _Sql += "," + _num_documento.ToString
        _Sql += "," + _num_documento_fin.ToString
        _Sql += "," + _rut.ToString
        _Sql += "," + _ag_Ret.ToString
        _Sql += "," + _Activo_Fijo.ToString
        _Sql += "," + _sucursal.ToString
        ' Dates are rendered with Date.ToString in the current culture and wrapped in quotes, so
        ' the server must be able to parse that format.
        _Sql += ",'" + _fecha_Ing.ToString + "'"
        _Sql += ",'" + _fecha_Rec.ToString + "'"
        _Sql += ",'" + _fecha_Vto.ToString + "'"
        _Sql += "," + _orden_Compra.ToString
        _Sql += "," + _doc_Ref.ToString
        _Sql += "," + _num_documento_Doc_Ref.ToString
        ' Single quotes inside the text are doubled so the value stays one SQL string literal:
        ' it's becomes 'it''s'.
        _Sql += ",'" + Replace(_glosa, "'", "''") + "'"
        _Sql += "," + _Unidad_Negocio.ToString
        ' Each decimal becomes a dot-decimal literal by deleting dots and then turning the comma
        ' into a dot: under a culture that prints 1234,50 the argument sent is 1234.50.
        _Sql += "," + _monto_Afecto.ToString.Replace(".", "").Replace(",", ".")
        _Sql += "," + _monto_Exento.ToString.Replace(".", "").Replace(",", ".")
        _Sql += "," + _iva.ToString.Replace(".", "").Replace(",", ".")
        _Sql += "," + _monto_Iva.ToString.Replace(".", "").Replace(",", ".")
        _Sql += "," + _imp_Especifico.ToString.Replace(".", "").Replace(",", ".")
        _Sql += "," + _iva_Ret.ToString.Replace(".", "").Replace(",", ".")
        _Sql += "," + _iva_Rec.ToString.Replace(".", "").Replace(",", ".")
        _Sql += "," + _monto_Adicional.ToString.Replace(".", "").Replace(",", ".")
        _Sql += "," + _monto_Total.ToString.Replace(".", "").Replace(",", ".")
        ' A zero is prefixed to the flag value, so 1 is sent as 01 and 0 as 00, and both still
        ' read as integers.
        _Sql += ",0" + _CreditoProporcional.ToString
        _Sql += ",0" + _SinDerechoCredito.ToString
        _Sql += ",'" + Replace(_loging, "'", "''") + "'"
        _Sql += ",'" + _fecing.ToString + "'"
        _Sql += ",'" + Replace(_logmod, "'", "''") + "'"
        _Sql += ",'" + _fecmod.ToString + "'"

        _bd.EjecutarSQL(_Sql, False, True)


        _isondatabase = True
        _grabar = True
        ' CerrarBD is called only here in this class; the read methods and Borrar do not call it.
        _bd.CerrarBD()
        Return _grabar

    End Function

    ''' <summary>
    ''' Returns the highest correlativo already used, as a string. For tipo_ingreso 1 it searches
    ''' within mes and periodo; any other value is queried as tipo_ingreso 2 within tipo_documento.
    ''' COALESCE turns an empty set into 0, so the result is "0" when no document exists yet in that
    ''' scope. An empty string is returned only if the query yields no row at all.
    ''' </summary>
    Function UltimoDocto() As String

        Dim numero As String = ""
        Dim consulta As String

        If _tipo_ingreso = 1 Then
            consulta = "SELECT    COALESCE(MAX(correlativo),0) as numero "
            consulta += " FROM cyvencabezado"
            consulta += " WHERE tipo_ingreso =1 "
            consulta += " AND mes  = " + _mes.ToString
            consulta += " AND periodo = " + _periodo.ToString
        Else
            consulta = "SELECT    COALESCE(MAX(correlativo),0) as numero "
            consulta += " FROM cyvencabezado"
            consulta += " WHERE tipo_ingreso =2 "
            consulta += " AND tipo_documento = " + tipo_documento.ToString

        End If

        Dim _dr As SqlDataReader


        _dr = _bd.obtenerDatos(consulta, 180)


        If (_dr.Read()) Then
            If Not (IsDBNull(_dr("numero"))) Then

                ' The numeric aggregate is converted implicitly to String on assignment.
                numero = _dr("numero")

            End If
            _dr.Close()

        Else
            _dr.Close()
            numero = ""
        End If

        Return numero

    End Function

    ''' <summary>
    ''' Calls sp_cyvDocumento_del with tipo_ingreso, mes, periodo, correlativo and tipo_documento in
    ''' that order, so correlativo comes before tipo_documento here, the reverse of Grabar. The
    ''' return value is whatever EjecutarSQL returns, converted to Boolean.
    ''' </summary>
    Public Function Borrar() As Boolean

        Dim sql As String = "sp_cyvDocumento_del " + _tipo_ingreso.ToString()
        sql += "," + _mes.ToString
        sql += "," + _periodo.ToString
        sql += "," + _correlativo.ToString
        sql += "," + _tipo_documento.ToString

        Return _bd.EjecutarSQL(sql, False, True)

    End Function

End Class
