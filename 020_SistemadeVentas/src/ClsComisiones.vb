''' <summary>
''' Keeps one set of in-memory fields that map to rows of the tier tables venTramos, venTramosFact
''' and venTramosPorc, to discount columns of cotNotaPedido and to the staging table
''' venComisionesPaso, and moves them to and from the database through the BD helper. Each Leer
''' method builds a SELECT from one key field, reads only the first row returned and copies its
''' non-null columns into the fields. Each Grabar or Actualizar method builds an INSERT or UPDATE
''' text from the current fields and runs it with EjecutarSQL. Several fields, such as _tipotramo,
''' _idtramosporc, _comision and the audit fields, belong to more than one table, so a read from one
''' table overwrites values left by another. A caller sets the key property before a Leer call and
''' fills the value properties before a Grabar or Actualizar call.
''' </summary>
Public Class ClsComisiones
    ''' <summary>
    ''' Fields from here to _fecmod follow the columns of venTramos; the audit fields loging,
    ''' fecing, logmod and fecmod are reused by the venTramos, venTramosFact, venTramosPorc and
    ''' venComisionesPaso reads and writes.
    ''' </summary>
    Dim _idtramos As Integer
    Dim _tipotramo As String
    Dim _valortramoini As Decimal
    Dim _valortramofin As Decimal
    Dim _comision As Decimal
    Dim _loging As String
    Dim _fecing As Date
    Dim _logmod As String
    Dim _fecmod As Date

    ''' <summary>
    ''' Keys and multipliers of a venTramosFact row; _idtramosporc is also read from venTramos by
    ''' LeerTramos, so LeerTramos followed by LeerTramosPorc reads the venTramosPorc row whose key
    ''' that venTramos row stores.
    ''' </summary>
    Dim _idtramosfact As Integer
    Dim _idtramosporc As Integer
    Dim _factor1 As Decimal
    Dim _factor2 As Decimal
    Dim _factor3 As Decimal
    Dim _factor4 As Decimal

    ''' <summary>
    ''' Bounds of a venTramosPorc row, filled by LeerTramosPorc and written by GrabarTramosPorc and
    ''' ActualizarTramosPorc.
    ''' </summary>
    Dim _porcini As Decimal
    Dim _porcfin As Decimal

    ''' <summary>
    ''' Filled by LeerDescuento from cotNotaPedido; _numdoc is also the lookup key of
    ''' LeerComisiones, and both _numdoc and _vendedor are columns of venComisionesPaso.
    ''' </summary>
    Dim _numdoc As Integer
    Dim _vendedor As Integer
    Public _pordescuento As Decimal
    Dim _descuento As Decimal
    'Leer totales de una factura
    Dim _id As Integer
    ''' <summary>
    ''' Fields up to _totcom map to venComisionesPaso columns; _id is that table's row key and the
    ''' only filter in the WHERE clause of ActualizarComision.
    ''' </summary>
    Dim _idpc As String
    Dim _fechaingreso As Date
    Dim _cod_articulo As String
    Dim _nomart As String
    Dim _cantventas As Integer
    Dim _totneto As Decimal
    Dim _totdescto As Decimal

    Dim _tramo As String
    Dim _descto As Decimal
    Dim _factcom As Decimal
    Dim _totcom As Decimal

    ''' <summary>
    ''' _bd runs all SQL; it is assigned only in the constructor, so an instance keeps using the
    ''' connection string it was built with.
    ''' </summary>
    Dim _bd As BD
    ''' <summary>
    ''' Set True after a read that finds a row or after any insert, and False when a read finds no
    ''' row; a Leer call with a key of zero or less leaves it unchanged, and no member of this class
    ''' returns it.
    ''' </summary>
    Dim _isondatabase As Boolean
    ''' <summary>
    ''' strCon is passed to BD as given; since this is the only constructor, no instance can be
    ''' created without a connection string.
    ''' </summary>
    Public Sub New(ByVal strCon As String)
        _bd = New BD(strCon)
    End Sub

    ''' <summary>
    ''' The properties below only wrap their fields with no checks, so zero keys or negative amounts
    ''' reach the Leer, Grabar and Actualizar methods as set.
    ''' </summary>
    Public Property idtramos As Integer
        Get
            Return _idtramos
        End Get
        Set(ByVal value As Integer)
            _idtramos = value
        End Set
    End Property
    Public Property tipotramo As String
        Get
            Return _tipotramo
        End Get
        Set(ByVal value As String)
            _tipotramo = value
        End Set
    End Property
    Public Property valortramoini As Decimal
        Get
            Return _valortramoini
        End Get
        Set(ByVal value As Decimal)
            _valortramoini = value
        End Set
    End Property

    Public Property valortramofin As Decimal
        Get
            Return _valortramofin
        End Get
        Set(ByVal value As Decimal)
            _valortramofin = value
        End Set
    End Property

    Public Property comision As Decimal
        Get
            Return _comision
        End Get
        Set(ByVal value As Decimal)
            _comision = value
        End Set
    End Property

    Public Property loging As String
        Get
            Return _loging
        End Get
        Set(ByVal value As String)
            _loging = value
        End Set
    End Property
    Public Property fecing As Date
        Get
            Return _fecing
        End Get
        Set(ByVal value As Date)
            _fecing = value
        End Set
    End Property
    Public Property logmod As String
        Get
            Return _logmod
        End Get
        Set(ByVal value As String)
            _logmod = value
        End Set
    End Property
    Public Property fecmod As Date
        Get
            Return _fecmod
        End Get
        Set(ByVal value As Date)
            _fecmod = value
        End Set
    End Property

    Public Property idtramosfact As Integer
        Get
            Return _idtramosfact
        End Get
        Set(ByVal value As Integer)
            _idtramosfact = value
        End Set
    End Property

    Public Property idtramosporc As Integer
        Get
            Return _idtramosporc
        End Get
        Set(ByVal value As Integer)
            _idtramosporc = value
        End Set
    End Property
    Public Property factor1 As Decimal
        Get
            Return _factor1
        End Get
        Set(ByVal value As Decimal)
            _factor1 = value
        End Set
    End Property
    Public Property factor2 As Decimal
        Get
            Return _factor2
        End Get
        Set(ByVal value As Decimal)
            _factor2 = value
        End Set
    End Property
    Public Property factor3 As Decimal
        Get
            Return _factor3
        End Get
        Set(ByVal value As Decimal)
            _factor3 = value
        End Set
    End Property
    Public Property factor4 As Decimal
        Get
            Return _factor4
        End Get
        Set(ByVal value As Decimal)
            _factor4 = value
        End Set
    End Property

    Public Property porcini As Decimal
        Get
            Return _porcini
        End Get
        Set(ByVal value As Decimal)
            _porcini = value
        End Set
    End Property
    Public Property porcfin As Decimal
        Get
            Return _porcfin
        End Get
        Set(ByVal value As Decimal)
            _porcfin = value
        End Set
    End Property

    Public Property vendedor As Integer
        Get
            Return _vendedor
        End Get
        Set(ByVal value As Integer)
            _vendedor = value
        End Set
    End Property
    Public Property numdoc As Integer
        Get
            Return _numdoc
        End Get
        Set(ByVal value As Integer)
            _numdoc = value
        End Set
    End Property
    Public Property pordescuento As Decimal
        Get
            Return _pordescuento
        End Get
        Set(ByVal value As Decimal)
            _pordescuento = value
        End Set
    End Property
    ''' <summary>
    ''' This property is Integer while _descuento is Decimal, so the getter and setter convert
    ''' between the two and a fractional descuento read by LeerDescuento comes out rounded to a
    ''' whole number through this property.
    ''' </summary>
    Public Property descuento As Integer
        Get
            Return _descuento
        End Get
        Set(ByVal value As Integer)
            _descuento = value
        End Set
    End Property
    Public Property id As Integer
        Get
            Return _id
        End Get
        Set(ByVal value As Integer)
            _id = value
        End Set
    End Property
    Public Property idpc As String
        Get
            Return _idpc
        End Get
        Set(ByVal value As String)
            _idpc = value
        End Set
    End Property
    Public Property fechaingreso As Date
        Get
            Return _fechaingreso
        End Get
        Set(ByVal value As Date)
            _fechaingreso = value
        End Set
    End Property
    Public Property cod_articulo As String
        Get
            Return _cod_articulo
        End Get
        Set(ByVal value As String)
            _cod_articulo = value
        End Set
    End Property
    Public Property nomart As String
        Get
            Return _nomart
        End Get
        Set(ByVal value As String)
            _nomart = value
        End Set
    End Property

    Public Property cantventas As Integer
        Get
            Return _cantventas
        End Get
        Set(ByVal value As Integer)
            _cantventas = value
        End Set
    End Property

    Public Property totneto As Decimal
        Get
            Return _totneto
        End Get
        Set(ByVal value As Decimal)
            _totneto = value
        End Set
    End Property

    Public Property totdescto As Decimal
        Get
            Return _totdescto
        End Get
        Set(ByVal value As Decimal)
            _totdescto = value
        End Set
    End Property
    Public Property tramo As String
        Get
            Return _tramo
        End Get
        Set(ByVal value As String)
            _tramo = value
        End Set
    End Property

    Public Property descto As Decimal
        Get
            Return _descto
        End Get
        Set(ByVal value As Decimal)
            _descto = value
        End Set
    End Property

    Public Property factcom As Decimal
        Get
            Return _factcom
        End Get
        Set(ByVal value As Decimal)
            _factcom = value
        End Set
    End Property
    Public Property totcom As Decimal
        Get
            Return _totcom
        End Get
        Set(ByVal value As Decimal)
            _totcom = value
        End Set
    End Property


    Function LeerTramos() As Boolean
        Dim sql As String = " SELECT idtramos,idtramosporc,tipotramo,valortramoini,valortramofin,comision,loging,fecing,logmod,fecmod "
        sql = sql + " FROM venTramos "
        ' The key is concatenated as a number, and the query below is sent before the key check,
        ' so it runs even when _idtramos is 0.
        sql = sql + " WHERE idtramos = " & _idtramos
        Dim dr As SqlClient.SqlDataReader = _bd.obtenerDatos(sql, 180)

        ' With a key of zero or less no row is read, the function returns its default False and
        ' _isondatabase keeps its previous value.
        If _idtramos > 0 Then
            ' Only the first row is used; a column holding NULL leaves its field with whatever
            ' value it held before, so reading into a reused instance can mix old and new values.
            If dr.Read Then
                If Not IsDBNull(dr("idtramos")) Then _idtramos = dr("idtramos")
                If Not IsDBNull(dr("idtramosporc")) Then _idtramosporc = dr("idtramosporc")
                If Not IsDBNull(dr("tipotramo")) Then _tipotramo = dr("tipotramo")
                If Not IsDBNull(dr("valortramoini")) Then _valortramoini = dr("valortramoini")
                If Not IsDBNull(dr("valortramofin")) Then _valortramofin = dr("valortramofin")

                If Not IsDBNull(dr("comision")) Then _comision = dr("comision")
                If Not IsDBNull(dr("loging")) Then _loging = dr("loging")
                If Not IsDBNull(dr("fecing")) Then _fecing = dr("fecing")
                If Not IsDBNull(dr("logmod")) Then _logmod = dr("logmod")
                If Not IsDBNull(dr("fecmod")) Then _fecmod = dr("fecmod")
                _isondatabase = True
                LeerTramos = True
            Else
                _isondatabase = False
                LeerTramos = False
            End If
        End If
        ' Reached on the found, not-found and skipped paths alike, so the reader is closed before
        ' every normal return.
        dr.Close()
    End Function


    ''' <summary>
    ''' Same pattern as LeerTramos against venTramosFact keyed by idtramosfact; it also overwrites
    ''' _tipotramo, _idtramosporc and the audit fields that LeerTramos fills.
    ''' </summary>
    Function LeerTramosFact() As Boolean
        Dim sql As String = " SELECT idtramosfact,tipotramo,idtramosporc,factor1,factor2,factor3,factor4,loging,fecing,logmod,fecmod "
        sql = sql + " FROM venTramosFact "
        sql = sql + " WHERE idtramosfact = " & _idtramosfact
        Dim dr As SqlClient.SqlDataReader = _bd.obtenerDatos(sql, 180)

        If _idtramosfact > 0 Then
            If dr.Read Then
                If Not IsDBNull(dr("idtramosfact")) Then _idtramosfact = dr("idtramosfact")
                If Not IsDBNull(dr("tipotramo")) Then _tipotramo = dr("tipotramo")
                If Not IsDBNull(dr("idtramosporc")) Then _idtramosporc = dr("idtramosporc")
                If Not IsDBNull(dr("factor1")) Then _factor1 = dr("factor1")
                If Not IsDBNull(dr("factor2")) Then _factor2 = dr("factor2")
                If Not IsDBNull(dr("factor3")) Then _factor3 = dr("factor3")
                If Not IsDBNull(dr("factor4")) Then _factor4 = dr("factor4")

                If Not IsDBNull(dr("loging")) Then _loging = dr("loging")
                If Not IsDBNull(dr("fecing")) Then _fecing = dr("fecing")
                If Not IsDBNull(dr("logmod")) Then _logmod = dr("logmod")
                If Not IsDBNull(dr("fecmod")) Then _fecmod = dr("fecmod")
                _isondatabase = True
                LeerTramosFact = True
            Else
                _isondatabase = False
                LeerTramosFact = False
            End If
        End If
        dr.Close()
    End Function

    ''' <summary>
    ''' Inserts a venTramosFact row: idtramosfact and idtramosporc are not in the column list, and
    ''' the value written to the idtramos column is the current idtramos property.
    ''' </summary>
    Function GrabarTramosFact() As Boolean
        Dim rc As Boolean
        Dim sql As String = "  INSERT INTO venTramosFact"
        sql = sql + " (idtramos,tipotramo,factor1,factor2,factor3,factor4,loging,fecing,logmod,fecmod) "
        sql = sql + " VALUES ( "
        sql = sql + " " & _idtramos
        sql = sql + ", '" & Replace(_tipotramo, "'", "''") & "' "
        ' Decimal.ToString follows the current culture, so the comma is swapped for a period to
        ' give SQL a dot decimal; for example 0,75 under a comma culture becomes 0.75.
        sql = sql + "," & _factor1.ToString.Trim.Replace(",", ".")
        sql = sql + "," & _factor2.ToString.Trim.Replace(",", ".")
        sql = sql + "," & _factor3.ToString.Trim.Replace(",", ".")
        sql = sql + "," & _factor4.ToString.Trim.Replace(",", ".")
        ' The value of login_id goes into both loging and logmod with each single quote doubled,
        ' so ab'c is sent as 'ab''c'.
        sql = sql + ", '" & Replace(login_id, "'", "''") & "' "
        ' DateTime.Now is turned into text in the current culture's date format inside quotes, so
        ' the database has to accept that format; fecing and fecmod get two separate Now readings.
        sql = sql + ", '" & DateTime.Now & "' "
        sql = sql + ", '" & Replace(login_id, "'", "''") & "' "
        sql = sql + ", '" & DateTime.Now & "' "
        sql = sql + " )"
        ' rc is returned exactly as EjecutarSQL reports it.
        rc = _bd.EjecutarSQL(sql, False, True)
        ' _isondatabase becomes True whatever rc holds.
        _isondatabase = True
        Return rc
    End Function

    ''' <summary>
    ''' Rewrites every editable column of the venTramosFact row keyed by idtramosfact, including
    ''' idtramosporc, which the insert does not set; loging and fecing keep their stored values and
    ''' fecmod takes the current time.
    ''' </summary>
    Function ActualizarTramosFact() As Boolean
        Dim rc As Boolean
        Dim sql As String = " UPDATE   venTramosFact"
        sql = sql + " SET     tipotramo = '" & Replace(_tipotramo, "'", "''") & "' "
        sql = sql + " ,idtramosporc = " & _idtramosporc
        sql = sql + " ,factor1 = " & _factor1.ToString.Trim.Replace(",", ".")
        sql = sql + " ,factor2 = " & _factor2.ToString.Trim.Replace(",", ".")
        sql = sql + " ,factor3 = " & _factor3.ToString.Trim.Replace(",", ".")
        sql = sql + " ,factor4 = " & _factor4.ToString.Trim.Replace(",", ".")
        sql = sql + " ,logmod = '" & Replace(login_id, "'", "''") & "' "
        sql = sql + " ,fecmod = '" & DateTime.Now & "' "
        ' With no row matching idtramosfact the UPDATE changes nothing, and _isondatabase is not
        ' touched by this method.
        sql = sql + " WHERE idtramosfact=" & _idtramosfact
        rc = _bd.EjecutarSQL(sql, False, True)
        Return rc
    End Function

    ''' <summary>
    ''' Reads porcini and porcfin for the current idtramosporc, which may have been filled by an
    ''' earlier LeerTramos or LeerTramosFact; the zero-key and NULL rules of LeerTramos apply here
    ''' too.
    ''' </summary>
    Function LeerTramosPorc() As Boolean
        Dim sql As String = " SELECT idtramosporc,porcini,porcfin,loging,fecing,logmod,fecmod "
        sql = sql + " FROM venTramosPorc "
        sql = sql + " WHERE idtramosporc = " & _idtramosporc
        Dim dr As SqlClient.SqlDataReader = _bd.obtenerDatos(sql, 180)

        If _idtramosporc > 0 Then
            If dr.Read Then
                If Not IsDBNull(dr("idtramosporc")) Then _idtramosporc = dr("idtramosporc")
                If Not IsDBNull(dr("porcini")) Then _porcini = dr("porcini")
                If Not IsDBNull(dr("porcfin")) Then _porcfin = dr("porcfin")
                If Not IsDBNull(dr("loging")) Then _loging = dr("loging")
                If Not IsDBNull(dr("fecing")) Then _fecing = dr("fecing")
                If Not IsDBNull(dr("logmod")) Then _logmod = dr("logmod")
                If Not IsDBNull(dr("fecmod")) Then _fecmod = dr("fecmod")
                _isondatabase = True
                LeerTramosPorc = True
            Else
                _isondatabase = False
                LeerTramosPorc = False
            End If
        End If
        dr.Close()
    End Function

    ''' <summary>
    ''' Looks for cotNotaPedido rows of the current vendedor with coddoc 2 and a non-zero descuento;
    ''' with no ORDER BY, when several rows match, the one copied is whichever the database returns
    ''' first, and _numdoc is overwritten with its numdoc.
    ''' </summary>
    Function LeerDescuento() As Boolean
        Dim sql As String = " SELECT numdoc ,vendedor,pordescuento, descuento "
        sql = sql + " FROM cotNotaPedido  "
        sql = sql + " WHERE (descuento <> 0) AND (coddoc = 2) "
        sql = sql + " AND vendedor = " & _vendedor
        Dim dr As SqlClient.SqlDataReader = _bd.obtenerDatos(sql, 180)

        ' A vendedor of zero or less skips the read and returns False, even though the query has
        ' already run.
        If _vendedor > 0 Then
            If dr.Read Then
                If Not IsDBNull(dr("numdoc")) Then _numdoc = dr("numdoc")
                If Not IsDBNull(dr("vendedor")) Then _vendedor = dr("vendedor")
                If Not IsDBNull(dr("pordescuento")) Then _pordescuento = dr("pordescuento")
                If Not IsDBNull(dr("descuento")) Then _descuento = dr("descuento")
                _isondatabase = True
                LeerDescuento = True
            Else
                _isondatabase = False
                LeerDescuento = False
            End If
        End If
        dr.Close()
    End Function

    ''' <summary>
    ''' Inserts a venTramos row without idtramos or idtramosporc; unlike the other tier inserts it
    ''' takes fecing and fecmod from the fields instead of DateTime.Now, so the caller sets them or
    ''' the default Date value is sent.
    ''' </summary>
    Function GrabarTramos() As Boolean
        Dim rc As Boolean
        Dim sql As String = "  INSERT INTO venTramos"
        sql = sql + " (tipotramo,valortramoini ,valortramofin, comision, loging, fecing, logmod, fecmod) "
        sql = sql + " VALUES ( "
        sql = sql + " '" & Replace(_tipotramo, "'", "''") & "' "
        sql = sql + ", " & _valortramoini.ToString.Replace(",", ".")
        sql = sql + ", " & _valortramofin.ToString.Replace(",", ".")
        sql = sql + ", " & _comision.ToString.Trim.Replace(",", ".")
        sql = sql + ", '" & Replace(login_id, "'", "''") & "' "
        sql = sql + ", '" & _fecing & "' "
        sql = sql + ", '" & Replace(login_id, "'", "''") & "' "
        sql = sql + ", '" & _fecmod & "' "
        sql = sql + " )"
        rc = _bd.EjecutarSQL(sql, False, True)
        _isondatabase = True
        Return rc
    End Function

    ''' <summary>
    ''' Updates the venTramos row keyed by idtramos, also setting idtramosporc, which GrabarTramos
    ''' leaves out; fecmod is DateTime.Now here even though the insert used the _fecmod field.
    ''' </summary>
    Function ActualizarTramos() As Boolean
        Dim rc As Boolean
        Dim sql As String = " UPDATE   venTramos"
        sql = sql + " SET     idtramosporc= " & _idtramosporc
        sql = sql + " ,tipotramo = '" & Replace(_tipotramo, "'", "''") & "' "
        sql = sql + " ,valortramoini = " & _valortramoini.ToString.Replace(",", ".")
        sql = sql + " ,valortramofin = " & _valortramofin.ToString.Replace(",", ".")
        sql = sql + " ,comision = " & _comision.ToString.Trim.Replace(",", ".")
        sql = sql + " ,logmod = '" & Replace(login_id, "'", "''") & "' "
        sql = sql + " ,fecmod = '" & DateTime.Now & "' "
        sql = sql + " WHERE idtramos=" & _idtramos
        rc = _bd.EjecutarSQL(sql, False, True)
        Return rc
    End Function

    ''' <summary>
    ''' Inserts only the two bounds and the audit values; the row key is not supplied, and nothing
    ''' here checks that porcini is below porcfin.
    ''' </summary>
    Function GrabarTramosPorc() As Boolean
        Dim rc As Boolean
        Dim sql As String = "  INSERT INTO venTramosPorc"
        sql = sql + " (porcini,porcfin,loging,fecing,logmod,fecmod) "
        sql = sql + " VALUES ( "
        sql = sql + " " & _porcini.ToString.Replace(",", ".")
        sql = sql + "," & _porcfin.ToString.Replace(",", ".")
        sql = sql + ", '" & Replace(login_id, "'", "''") & "' "
        sql = sql + ", '" & DateTime.Now & "' "
        sql = sql + ", '" & Replace(login_id, "'", "''") & "' "
        sql = sql + ", '" & DateTime.Now & "' "
        sql = sql + " )"
        rc = _bd.EjecutarSQL(sql, False, True)
        _isondatabase = True
        Return rc
    End Function

    ''' <summary>
    ''' Overwrites both bounds of the row keyed by idtramosporc and stamps logmod and fecmod with
    ''' login_id and the current time.
    ''' </summary>
    Function ActualizarTramosPorc() As Boolean
        Dim rc As Boolean
        Dim sql As String = " UPDATE   venTramosPorc"
        sql = sql + " SET     porcini = " & _porcini.ToString.Replace(",", ".")
        sql = sql + " ,porcfin = " & _porcfin.ToString.Replace(",", ".")
        sql = sql + " ,logmod = '" & Replace(login_id, "'", "''") & "' "
        sql = sql + " ,fecmod = '" & DateTime.Now & "' "
        sql = sql + " WHERE idtramosporc=" & _idtramosporc
        rc = _bd.EjecutarSQL(sql, False, True)
        Return rc
    End Function

    ''' <summary>
    ''' Selects all columns of venComisionesPaso for the current numdoc but copies only the first
    ''' row returned; because it also fills _id, a following ActualizarComision updates that one
    ''' row.
    ''' </summary>
    Function LeerComisiones() As Boolean
        Dim sql As String = " SELECT * FROM venComisionesPaso "
        sql = sql + " WHERE numdoc = " & _numdoc
        Dim dr As SqlClient.SqlDataReader = _bd.obtenerDatos(sql, 180)

        If _numdoc > 0 Then
            If dr.Read Then
                If Not IsDBNull(dr("id")) Then _id = dr("id")
                If Not IsDBNull(dr("idpc")) Then _idpc = dr("idpc")
                If Not IsDBNull(dr("vendedor")) Then _vendedor = dr("vendedor")
                If Not IsDBNull(dr("numdoc")) Then _numdoc = dr("numdoc")

                ' The column is fecha_ingreso while the field is _fechaingreso; the other columns
                ' read here share their field's name.
                If Not IsDBNull(dr("fecha_ingreso")) Then _fechaingreso = dr("fecha_ingreso")
                If Not IsDBNull(dr("cod_articulo")) Then _cod_articulo = dr("cod_articulo")
                If Not IsDBNull(dr("nomart")) Then _nomart = dr("nomart")

                If Not IsDBNull(dr("cantventas")) Then _cantventas = dr("cantventas")
                If Not IsDBNull(dr("totneto")) Then _totneto = dr("totneto")
                If Not IsDBNull(dr("totdescto")) Then _totdescto = dr("totdescto")

                If Not IsDBNull(dr("tramo")) Then _tramo = dr("tramo")
                ' comision and the audit fields are the same fields LeerTramos fills, so this read
                ' replaces tier values held in the instance.
                If Not IsDBNull(dr("comision")) Then _comision = dr("comision")
                If Not IsDBNull(dr("descto")) Then _descto = dr("descto")
                If Not IsDBNull(dr("factcom")) Then _factcom = dr("factcom")
                If Not IsDBNull(dr("totcom")) Then _totcom = dr("totcom")

                If Not IsDBNull(dr("loging")) Then _loging = dr("loging")
                If Not IsDBNull(dr("fecing")) Then _fecing = dr("fecing")
                If Not IsDBNull(dr("logmod")) Then _logmod = dr("logmod")
                If Not IsDBNull(dr("fecmod")) Then _fecmod = dr("fecmod")
                _isondatabase = True
                LeerComisiones = True
            Else
                _isondatabase = False
                LeerComisiones = False
            End If
        End If
        dr.Close()
    End Function

    ''' <summary>
    ''' Inserts one staging row per call from the current fields; id is not in the column list, and
    ''' fecing and fecmod come from the fields, not from the clock.
    ''' </summary>
    Function GrabarComisiones() As Boolean
        Dim rc As Boolean
        Dim sql As String = "  INSERT INTO venComisionesPaso"
        sql = sql + " (idpc,vendedor,numdoc,fecha_ingreso,cod_articulo,nomart, cantventas,totneto,totdescto,tramo,comision,descto,factcom,totcom,loging,fecing,logmod,fecmod) "
        sql = sql + " VALUES ( "
        sql = sql + " '" & Replace(_idpc, "'", "''") & "' "
        sql = sql + ", " & _vendedor
        sql = sql + ", " & _numdoc
        ' _fechaingreso is quoted in the current culture's date format, like the other dates
        ' written by this class.
        sql = sql + ", '" & _fechaingreso & "' "
        sql = sql + ", '" & Replace(_cod_articulo, "'", "''") & "' "
        sql = sql + ", '" & Replace(_nomart, "'", "''") & "' "

        ' _cantventas is an Integer, so its text never holds a comma and the Replace leaves it
        ' unchanged; it is sent unquoted as a number.
        sql = sql + ", " & _cantventas.ToString.Trim.Replace(",", ".")
        sql = sql + "," & _totneto.ToString.Trim.Replace(",", ".")
        sql = sql + "," & _totdescto.ToString.Trim.Replace(",", ".")

        sql = sql + ", '" & Replace(_tramo, "'", "''") & "' "
        sql = sql + "," & _comision.ToString.Trim.Replace(",", ".")
        sql = sql + "," & _descto.ToString.Trim.Replace(",", ".")
        sql = sql + "," & _factcom.ToString.Replace(",", ".")
        sql = sql + "," & _totcom.ToString.Replace(",", ".")
        sql = sql + ", '" & Replace(login_id, "'", "''") & "' "
        sql = sql + ", '" & _fecing & "' "
        sql = sql + ", '" & Replace(login_id, "'", "''") & "' "
        sql = sql + ", '" & _fecmod & "' "
        sql = sql + " )"
        rc = _bd.EjecutarSQL(sql, False, True)
        _isondatabase = True
        Return rc
    End Function

    ''' <summary>
    ''' Updates the one row whose id LeerComisiones (or the caller) set; the other item rows of the
    ''' document stay as they were. fechaingreso, loging and fecing are left as they were.
    ''' </summary>
    Function ActualizarComision() As Boolean
        Dim rc As Boolean
        Dim sql As String = " UPDATE   venComisionesPaso"
        sql = sql + " SET     idpc = '" & Replace(_idpc, "'", "''") & "' "
        sql = sql + " ,vendedor = " & _vendedor
        sql = sql + " ,numdoc = " & _numdoc
        sql = sql + " ,cod_articulo = '" & Replace(_cod_articulo, "'", "''") & "' "
        sql = sql + " ,nomart = '" & Replace(_nomart, "'", "''") & "' "

        sql = sql + " ,cantventas =" & _cantventas.ToString.Trim.Replace(",", ".")
        sql = sql + " ,totneto =" & _totneto.ToString.Trim.Replace(",", ".")
        sql = sql + " ,totdescto =" & _totdescto.ToString.Trim.Replace(",", ".")

        sql = sql + " , tramo ='" & Replace(_tramo, "'", "''") & "' "
        sql = sql + " ,comision =" & _comision.ToString.Trim.Replace(",", ".")
        sql = sql + " ,descto =" & _descto.ToString.Trim.Replace(",", ".")
        sql = sql + " ,factcom=" & _factcom.ToString.Replace(",", ".")
        sql = sql + " ,totcom = " & _totcom.ToString.Replace(",", ".")

        sql = sql + " ,logmod = '" & Replace(login_id, "'", "''") & "' "
        ' fecmod comes from the _fecmod field rather than DateTime.Now, unlike the other
        ' Actualizar methods, so it is set before the call.
        sql = sql + " ,fecmod =  '" & _fecmod & "' "
        ' _id has to hold the row key, for example from LeerComisiones; the row whose id matches
        ' is the only one changed.
        sql = sql + " WHERE id=" & _id
        rc = _bd.EjecutarSQL(sql, False, True)
        Return rc
    End Function

End Class
