' Maps rows of the pvtMovimientosCajas table onto one object that serves two record shapes.
' Concept rows are keyed by tipoConcepto, periodo, mes and idConcepto and handled by Leer, Grabar,
' Eliminar and NombreUso. Classification rows are keyed by the tipo and codigo columns, which
' reuse the tipoConcepto and idClasificacion fields, and are handled by LeerClasificacion,
' GrabarClasificacion and EliminarClasificacion. Callers fill the key properties and then read;
' the read copies column values into the private fields and records whether the row exists. The
' save methods build an UPDATE when that flag is set and an INSERT otherwise, so a read should
' come before a save. Every statement is assembled as text, with string values quoted and their
' single quotes doubled, and sent through the _bd instance the object creates for itself.
Imports System.Data.SqlClient

Public Class ClsConceptos
    ''' <summary>
    ''' No method of this class writes _errorbd or _mensaje; they change only through their
    ''' properties.
    ''' </summary>
    Private _errorbd As Boolean
    Private _mensaje As String
    ''' <summary>
    ''' Each instance builds its own _bd from StrCon. Every reading method calls CerrarBD on it
    ''' after closing the reader.
    ''' </summary>
    Private _bd As BD = New BD(StrCon)
    ''' <summary>
    ''' This flag decides whether Grabar and GrabarClasificacion issue an UPDATE or an INSERT. Leer
    ''' and LeerClasificacion clear it on entry and set it only when a row is found. One flag serves
    ''' both record shapes, so the most recent read or save decides the branch of the next save of
    ''' either kind.
    ''' </summary>
    Private _isondatabase As Boolean


    Private _periodo As Integer

    Private _mes As Integer

    Private _idConcepto As Integer

    Private _descripcion As String

    Private _codINE As Integer

    ''' <summary>
    ''' The audit fields are reached only through their properties. Leer selects Loging, Fecing,
    ''' Logmod and Fecmod but does not copy them here, and the save methods write audit columns from
    ''' login_id and GETDATE() instead.
    ''' </summary>
    Private _loging As String
    Private _fecing As Date
    Private _logmod As String
    Private _fecmod As Date

    Private _tipoConcepto As String

    ''' <summary>
    ''' These string fields are passed through CInt by Grabar, so they must hold text that converts
    ''' to an integer. Otherwise the conversion throws before any SQL is sent.
    ''' </summary>
    Private _idResultado As String

    Private _libroDetalle As String

    Private _tributableRebaja As String

    Private _imponible As String

    Private _aLiquidacion As String

    Private _conCero As String

    Private _ctaContable As String

    ''' <summary>
    ''' In the classification methods this value is the codigo key column. In Grabar it is stored as
    ''' the idclasificacion column of a concept row.
    ''' </summary>
    Private _idClasificacion As Integer

    Private _tipodato As Integer

    Private _tablavariable As Integer

    Private _desde As String

    Private _hasta As String

    Private _tipoarastre As Integer

    Private _decimales As Integer

    ''' <summary>
    ''' These three fields are read and written only by LeerClasificacion and GrabarClasificacion.
    ''' </summary>
    Private _activa_tipodoc As Integer
    Private _tipodoc As Integer
    Private _movPorDevNC As Integer

    Public Overridable Property errorbd() As Boolean
        'Estado Error
        Get
            Return _errorbd
        End Get
        Set(ByVal value As Boolean)
            _errorbd = value
        End Set
    End Property

    Public Overridable Property Mensaje() As String
        Get
            'Mensaje
            Return _mensaje
        End Get
        Set(ByVal value As String)
            _mensaje = value
        End Set
    End Property

    ''' <summary>
    ''' Periodo and mes form part of the four-column key that Leer, Grabar and Eliminar put in their
    ''' WHERE clause, so changing them retargets a different row.
    ''' </summary>
    Public Overridable Property periodo() As Integer
        Get
            Return _periodo
        End Get
        Set(ByVal value As Integer)
            _periodo = value
        End Set
    End Property

    Public Overridable Property mes() As Integer
        Get
            Return _mes
        End Get
        Set(ByVal value As Integer)
            _mes = value
        End Set
    End Property

    Public Overridable Property idConcepto() As Integer
        Get
            Return _idConcepto
        End Get
        Set(ByVal value As Integer)
            _idConcepto = value
        End Set
    End Property

    Public Overridable Property Descripcion() As String
        Get
            Return _descripcion
        End Get
        Set(ByVal value As String)
            _descripcion = value
        End Set
    End Property

    Public Overridable Property CodINE() As Integer
        Get
            Return _codINE
        End Get
        Set(ByVal value As Integer)
            _codINE = value
        End Set
    End Property

    Public Overridable Property Loging() As String
        Get
            Return _loging
        End Get
        Set(ByVal value As String)
            _loging = value
        End Set
    End Property

    Public Overridable Property Fecing() As Date
        Get
            Return _fecing
        End Get
        Set(ByVal value As Date)
            _fecing = value
        End Set
    End Property

    Public Overridable Property Logmod() As String
        Get
            Return _logmod
        End Get
        Set(ByVal value As String)
            _logmod = value
        End Set
    End Property

    Public Overridable Property Fecmod() As Date
        Get
            Return _fecmod
        End Get
        Set(ByVal value As Date)
            _fecmod = value
        End Set
    End Property

    ''' <summary>
    ''' The same value is matched against the tipoConcepto column for concept rows and against the
    ''' tipo column for classification rows.
    ''' </summary>
    Public Overridable Property tipoConcepto() As String
        Get
            Return _tipoConcepto
        End Get
        Set(ByVal value As String)
            _tipoConcepto = value
        End Set
    End Property

    Public Overridable Property idResultado() As String
        Get
            Return _idResultado
        End Get
        Set(ByVal value As String)
            _idResultado = value
        End Set
    End Property

    Public Overridable Property libroDetalle() As String
        Get
            Return _libroDetalle
        End Get
        Set(ByVal value As String)
            _libroDetalle = value
        End Set
    End Property

    Public Overridable Property tributableRebaja() As String
        Get
            Return _tributableRebaja
        End Get
        Set(ByVal value As String)
            _tributableRebaja = value
        End Set
    End Property

    Public Overridable Property imponible() As String
        Get
            Return _imponible
        End Get
        Set(ByVal value As String)
            _imponible = value
        End Set
    End Property

    Public Overridable Property aLiquidacion() As String
        Get
            Return _aLiquidacion
        End Get
        Set(ByVal value As String)
            _aLiquidacion = value
        End Set
    End Property

    Public Overridable Property conCero() As String
        Get
            Return _conCero
        End Get
        Set(ByVal value As String)
            _conCero = value
        End Set
    End Property

    Public Overridable Property ctaContable() As String
        Get
            Return _ctaContable
        End Get
        Set(ByVal value As String)
            _ctaContable = value
        End Set
    End Property

    Public Overridable Property idClasificacion() As Integer
        Get
            Return _idClasificacion
        End Get
        Set(ByVal value As Integer)
            _idClasificacion = value
        End Set
    End Property

    Public Overridable Property tipodato() As Integer
        Get
            Return _tipodato
        End Get
        Set(ByVal value As Integer)
            _tipodato = value
        End Set
    End Property

    Public Overridable Property tablavariable() As Integer
        Get
            Return _tablavariable
        End Get
        Set(ByVal value As Integer)
            _tablavariable = value
        End Set
    End Property

    Public Overridable Property desde() As String
        Get
            Return _desde
        End Get
        Set(ByVal value As String)
            _desde = value
        End Set
    End Property

    Public Overridable Property hasta() As String
        Get
            Return _hasta
        End Get
        Set(ByVal value As String)
            _hasta = value
        End Set
    End Property

    Public Overridable Property tipoarastre() As Integer
        Get
            Return _tipoarastre
        End Get
        Set(ByVal value As Integer)
            _tipoarastre = value
        End Set
    End Property

    Public Overridable Property decimales() As Integer
        Get
            Return _decimales
        End Get
        Set(ByVal value As Integer)
            _decimales = value
        End Set
    End Property

    Public Overridable Property activa_tipodoc() As Integer
        Get
            Return _activa_tipodoc
        End Get
        Set(ByVal value As Integer)
            _activa_tipodoc = value
        End Set
    End Property

    Public Overridable Property tipodoc() As Integer
        Get
            Return _tipodoc
        End Get
        Set(ByVal value As Integer)
            _tipodoc = value
        End Set
    End Property

    Public Overridable Property movPorDevNC() As Integer
        Get
            Return _movPorDevNC
        End Get
        Set(ByVal value As Integer)
            _movPorDevNC = value
        End Set
    End Property

    ''' <summary>
    ''' Reports whether the current descripcion is already in use for the same periodo and mes by a
    ''' different concept. The result is True when the first matching row differs in tipoConcepto or
    ''' idConcepto. It is False when that row is this same concept or when no row matches, because
    ''' resultado keeps its Boolean default. For example, with descripcion "Caja", tipo "E" and id
    ''' 5, a first row of tipo "E" and id 5 gives False, while one with id 7 gives True.
    ''' </summary>
    Public Function NombreUso() As Boolean
        Dim SQL As String = ""
        Dim resultado As Boolean
        SQL = ""
        SQL = SQL + " SELECT         tipoConcepto, idConcepto FROM pvtMovimientosCajas"
        SQL = SQL + " WHERE periodo=" & _periodo
        SQL = SQL + " AND mes=" & _mes
        ' Doubling each single quote keeps a descripcion such as O'Neil inside the string literal.
        SQL = SQL + " AND  descripcion= '" & Replace(_descripcion, "'", "''") & "'"

        Dim oDR As SqlDataReader

        oDR = _bd.obtenerDatos(SQL, 180)
        ' Only the first returned row is inspected, so any other rows with the same description do
        ' not affect the result.
        If oDR.Read() = True Then
            ' Because And does not short-circuit, both comparisons are always evaluated, and the
            ' Object values from the reader are compared under late binding.
            If (tipoConcepto = oDR("tipoConcepto")) And oDR("idConcepto") = idConcepto Then
                resultado = False
            Else
                resultado = True
            End If

        End If
        If Not IsNothing(oDR) Then
            oDR.Close()
        End If
        _bd.CerrarBD()

        Return resultado

    End Function


    ''' <summary>
    ''' Loads one concept row by tipoConcepto, periodo, mes and idConcepto into the fields. It
    ''' returns True and sets _isondatabase when the row exists. Columns holding DBNull leave the
    ''' current field value unchanged, so values set before the call survive for those columns. When
    ''' no row is found, every field keeps its previous value and the next Grabar will INSERT.
    ''' </summary>
    Public Function Leer() As Boolean
        Dim SQL As String
        Dim resultado As Boolean
        ' The flag is cleared before querying, so a failed lookup never leaves an UPDATE pending
        ' from an earlier read.
        _isondatabase = False
        SQL = ""
        SQL = SQL + " SELECT         periodo, mes, tipoConcepto, idConcepto, descripcion, idResultado, libroDetalle, tributableRebaja, imponible, aLiquidacion, conCero, ctaContable, "
        SQL = SQL + " tipodato, desde, hasta, tablavariable,tipoarastre,Fecing,idclasificacion,decimales,Loging, Fecmod, Logmod FROM pvtMovimientosCajas"
        SQL = SQL + " WHERE tipoConcepto= '" & Replace(_tipoConcepto, "'", "''") & "'"
        SQL = SQL + " AND periodo=" & _periodo
        SQL = SQL + " AND mes=" & _mes
        SQL = SQL + " AND  idConcepto= " & _idConcepto

        Dim oDR As SqlDataReader


        oDR = _bd.obtenerDatos(SQL, 180)
        ' Periodo, mes, tipoConcepto and the audit columns are selected but not copied below.
        ' Those fields keep whatever the caller set.
        If oDR.Read() = True Then

            If Not IsDBNull(oDR("idConcepto")) Then
                _idConcepto = oDR("idConcepto")
            End If

            If Not IsDBNull(oDR("descripcion")) Then
                _descripcion = oDR("descripcion")
            End If

            If Not IsDBNull(oDR("idResultado")) Then
                _idResultado = oDR("idResultado")
            End If

            If Not IsDBNull(oDR("libroDetalle")) Then
                _libroDetalle = oDR("libroDetalle")
            End If

            If Not IsDBNull(oDR("tributableRebaja")) Then
                ' Unlike its neighbours, this column is assigned through the Overridable property
                ' rather than the backing field.
                tributableRebaja = oDR("tributableRebaja")
            End If

            If Not IsDBNull(oDR("imponible")) Then
                _imponible = (oDR("imponible"))
            End If

            If Not IsDBNull(oDR("aLiquidacion")) Then
                _aLiquidacion = oDR("aLiquidacion")
            End If

            If Not IsDBNull(oDR("conCero")) Then
                _conCero = oDR("conCero")
            End If

            If Not IsDBNull(oDR("ctaContable")) Then
                _ctaContable = oDR("ctaContable")
            End If

            If Not IsDBNull(oDR("idClasificacion")) Then
                _idClasificacion = oDR("idClasificacion")
            End If


            If Not IsDBNull(oDR("tipodato")) Then
                _tipodato = oDR("tipodato")
            End If

            If Not IsDBNull(oDR("desde")) Then
                _desde = oDR("desde")
            End If

            If Not IsDBNull(oDR("hasta")) Then
                _hasta = oDR("hasta")
            End If

            If Not IsDBNull(oDR("tablavariable")) Then
                _tablavariable = oDR("tablavariable")
            End If

            If Not IsDBNull(oDR("tipoarastre")) Then
                _tipoarastre = oDR("tipoarastre")
            End If
            If Not IsDBNull(oDR("decimales")) Then
                _decimales = oDR("decimales")
            End If

            resultado = True
            _isondatabase = True
        Else
            resultado = False
        End If
        If Not IsNothing(oDR) Then
            oDR.Close()
        End If
        _bd.CerrarBD()
        Return resultado

    End Function


    ''' <summary>
    ''' Returns the descripcion of the concept identified by the arguments without reading or
    ''' changing any field of the object. The parameters shadow the properties of the same names. If
    ''' no row matches or the column is DBNull, the result is an empty string.
    ''' </summary>
    Public Function TraeNombre(ByVal tipoConcepto As String, ByVal periodo As Integer, ByVal mes As Integer, ByVal idConcepto As Integer) As String
        Dim SQL As String = ""
        Dim Resultado As String = ""
        SQL = ""
        SQL = SQL + " SELECT         descripcion FROM pvtMovimientosCajas"
        SQL = SQL + " WHERE tipoConcepto = '" & Replace(tipoConcepto, "'", "''") & "'"
        SQL = SQL + " AND periodo =" & periodo
        SQL = SQL + " AND mes =" & mes
        SQL = SQL + " AND  idConcepto = " & idConcepto

        Dim oDR As SqlDataReader

        oDR = _bd.obtenerDatos(SQL, 180)
        If oDR.Read() = True Then

            If Not IsDBNull(oDR("descripcion")) Then
                Resultado = oDR("descripcion")
            End If

        End If
        If Not IsNothing(oDR) Then
            oDR.Close()
        End If
        _bd.CerrarBD()
        Return Resultado

    End Function

    ''' <summary>
    ''' Saves the concept fields and returns the result of EjecutarSQL. The UPDATE branch changes
    ''' every non-key column, stamps fecmod with GETDATE() and sets logmod from login_id, but never
    ''' alters the four key columns; editing a key field before saving therefore targets a different
    ''' row. The INSERT branch writes login_id to both loging and logmod.
    ''' </summary>
    Public Function Grabar() As Boolean
        Dim SQL As String
        Dim resultado As Boolean

        If _isondatabase Then

            SQL = "   UPDATE dbo.pvtMovimientosCajas"
            SQL = SQL + "  SET descripcion  ='" & Replace(_descripcion, "'", "''") & "'"
            ' Here ctaContable and the other flag-like strings go through CInt and are sent
            ' unquoted. GrabarClasificacion, by contrast, quotes ctacontable as text.
            SQL = SQL + "  ,idResultado = " & CInt(_idResultado)
            SQL = SQL + "  ,libroDetalle = " & CInt(_libroDetalle)
            SQL = SQL + "  ,tributableRebaja = " & CInt(_tributableRebaja)
            SQL = SQL + "  ,imponible = " & CInt(_imponible)
            SQL = SQL + "  ,aLiquidacion = " & CInt(_aLiquidacion)
            SQL = SQL + "  ,conCero = " & CInt(_conCero)
            SQL = SQL + "  ,ctaContable = " & CInt(_ctaContable)
            SQL = SQL + "  ,idclasificacion = " & _idClasificacion
            SQL = SQL + "  ,fecmod = GETDATE() "
            SQL = SQL + "  ,logmod = '" & Replace(login_id, "'", "''") & "'"
            SQL = SQL + "  ,tipodato = " & _tipodato
            SQL = SQL + "  ,desde = '" & Replace(_desde, "'", "''") & "'"
            SQL = SQL + "  ,hasta = '" & Replace(_hasta, "'", "''") & "'"
            SQL = SQL + "  ,tablavariable = " & _tablavariable
            SQL = SQL + "  ,tipoarastre = " & _tipoarastre
            SQL = SQL + "  ,decimales = " & _decimales

            SQL = SQL + "  WHERE tipoConcepto= '" & Replace(_tipoConcepto, "'", "''") & "'"
            SQL = SQL + "  AND periodo=" & _periodo
            SQL = SQL + "  AND mes=" & _mes
            SQL = SQL + "  AND  idConcepto= " & _idConcepto

        Else
            ' SQL is still Nothing on this branch; appending to Nothing with & yields just the
            ' appended text, so the INSERT starts cleanly.
            SQL = SQL & "     INSERT INTO dbo.pvtMovimientosCajas"
            SQL = SQL & "   (periodo"
            SQL = SQL & "  ,mes"
            SQL = SQL & "  ,tipoConcepto"
            SQL = SQL & "  ,idConcepto"
            SQL = SQL & "  ,descripcion"
            SQL = SQL & "  ,idResultado"
            SQL = SQL & "  ,libroDetalle"
            SQL = SQL & "  ,tributableRebaja"
            SQL = SQL & "  ,imponible"
            SQL = SQL & "  ,aLiquidacion"
            SQL = SQL & "  ,conCero"
            SQL = SQL & "  ,ctaContable"
            SQL = SQL & "  ,idClasificacion"
            SQL = SQL & "  ,tipodato"
            SQL = SQL & "  ,desde"
            SQL = SQL & "  ,hasta"
            SQL = SQL & "  ,tablavariable"
            SQL = SQL & "  ,tipoarastre"
            SQL = SQL & "  ,decimales"
            SQL = SQL & "  ,loging"
            SQL = SQL & "  ,logmod)"
            SQL = SQL + "   VALUES ( " & _periodo
            SQL = SQL + "   ," & _mes
            SQL = SQL + "   ,'" & Replace(_tipoConcepto, "'", "''") & "'"
            SQL = SQL + "   ," & _idConcepto
            SQL = SQL + "   ,'" & Replace(_descripcion, "'", "''") & "'"
            SQL = SQL + "   ," & CInt(_idResultado)
            SQL = SQL + "   ," & CInt(_libroDetalle)
            SQL = SQL + "   ," & CInt(_tributableRebaja)
            SQL = SQL + "   ," & CInt(_imponible)
            SQL = SQL + "   ," & CInt(_aLiquidacion)
            SQL = SQL + "   ," & CInt(_conCero)
            SQL = SQL + "   ," & CInt(_ctaContable)
            SQL = SQL + "   ," & _idClasificacion
            SQL = SQL + "   ," & _tipodato
            SQL = SQL + "   ,'" & Replace(_desde, "'", "''") & "'"
            SQL = SQL + "   ,'" & Replace(_hasta, "'", "''") & "'"
            SQL = SQL + "   ," & _tablavariable
            SQL = SQL + "   ," & _tipoarastre
            SQL = SQL + "   ," & _decimales
            SQL = SQL + "   ,'" & Replace(login_id, "'", "''") & "'"
            SQL = SQL + "   ,'" & Replace(login_id, "'", "''") & "'"
            SQL = SQL & "   ) "


        End If

        resultado = _bd.EjecutarSQL(SQL, False, True)
        ' Set only when EjecutarSQL succeeded, so any later Grabar on this object issues an UPDATE.
        If resultado Then _isondatabase = True
        Return resultado

    End Function


    ''' <summary>
    ''' Deletes the concept row matching the four key fields and returns the result of EjecutarSQL.
    ''' It leaves _isondatabase unchanged, so a later Grabar on this object still takes whichever
    ''' branch the flag already selects.
    ''' </summary>
    Public Function Eliminar() As Boolean
        Dim SQL As String
        Dim resultado As Boolean
        SQL = "  DELETE FROM pvtMovimientosCajas "
        SQL = SQL + " WHERE tipoConcepto= '" & Replace(_tipoConcepto, "'", "''") & "'"
        SQL = SQL + " AND periodo=" & _periodo
        SQL = SQL + " AND mes=" & _mes
        SQL = SQL + " AND  idConcepto= " & _idConcepto

        resultado = _bd.EjecutarSQL(SQL, False, True)
        Return resultado

    End Function

    ''' <summary>
    ''' Loads a classification row whose tipo equals the tipoConcepto field and whose codigo equals
    ''' idClasificacion. It overwrites descripcion and ctaContable, which are shared with the
    ''' concept shape, so calling it after Leer replaces those concept values.
    ''' </summary>
    Public Function LeerClasificacion() As Boolean
        Dim SQL As String
        Dim resultado As Boolean
        _isondatabase = False
        SQL = ""
        ' ISNULL turns a null movPorDevNC into 0 in the query itself, so the DBNull check below
        ' never skips it and the field becomes 0 rather than keeping its old value.
        SQL = SQL + " SELECT tipo, codigo, descripcion,ctacontable,activa_tipodoc,tipodoc,ISNULL(movPorDevNC,0) AS movPorDevNC "
        SQL = SQL + " FROM pvtMovimientosCajas"
        SQL = SQL + " WHERE tipo= '" & Replace(_tipoConcepto, "'", "''") & "'"
        SQL = SQL + " AND   codigo= " & _idClasificacion

        Dim oDR As SqlDataReader


        oDR = _bd.obtenerDatos(SQL, 180)
        If oDR.Read() = True Then

            If Not IsDBNull(oDR("codigo")) Then
                _idClasificacion = oDR("codigo")
            End If

            If Not IsDBNull(oDR("descripcion")) Then
                _descripcion = oDR("descripcion")
            End If
            If Not IsDBNull(oDR("ctacontable")) Then
                _ctaContable = oDR("ctacontable")
            End If
            If Not IsDBNull(oDR("activa_tipodoc")) Then
                _activa_tipodoc = oDR("activa_tipodoc")
            End If
            If Not IsDBNull(oDR("tipodoc")) Then
                _tipodoc = oDR("tipodoc")
            End If
            If Not IsDBNull(oDR("movPorDevNC")) Then
                _movPorDevNC = oDR("movPorDevNC")
            End If

            resultado = True
            _isondatabase = True
        Else
            resultado = False
        End If
        If Not IsNothing(oDR) Then
            oDR.Close()
        End If
        _bd.CerrarBD()
        Return resultado

    End Function

    ''' <summary>
    ''' Saves the classification fields, choosing UPDATE or INSERT by _isondatabase, and returns the
    ''' result of EjecutarSQL. Tipo and codigo identify the row, so the UPDATE changes only
    ''' descripcion, ctacontable, the three document fields and the modification audit columns.
    ''' </summary>
    Public Function GrabarClasificacion() As Boolean
        Dim SQL As String
        Dim resultado As Boolean

        If _isondatabase Then

            SQL = "   UPDATE dbo.pvtMovimientosCajas"
            SQL = SQL + "  SET descripcion  ='" & Replace(_descripcion, "'", "''") & "'"
            SQL = SQL + "  ,ctacontable = '" & Replace(_ctaContable, "'", "''") & "'"
            SQL = SQL + "  ,activa_tipodoc = " & _activa_tipodoc
            SQL = SQL + "  ,tipodoc = " & _tipodoc
            SQL = SQL + "  ,movPorDevNC = " & _movPorDevNC
            SQL = SQL + "  ,fecmod = GETDATE() "
            SQL = SQL + "  ,logmod = '" & Replace(login_id, "'", "''") & "'"
            SQL = SQL + "  WHERE tipo= '" & Replace(_tipoConcepto, "'", "''") & "'"
            SQL = SQL + "  AND  codigo= " & _idClasificacion

        Else
            SQL = SQL & "     INSERT INTO dbo.pvtMovimientosCajas ("
            SQL = SQL & "  tipo"
            SQL = SQL & "  ,codigo"
            SQL = SQL & "  ,descripcion"
            SQL = SQL & "  ,ctacontable"
            SQL = SQL & "  ,activa_tipodoc"
            SQL = SQL & "  ,tipodoc"
            SQL = SQL & "  ,movPorDevNC"
            SQL = SQL & "  ,loging"
            SQL = SQL & "  ,logmod)"
            SQL = SQL + "   VALUES ( '" & Replace(_tipoConcepto, "'", "''") & "'"
            SQL = SQL + "   ," & _idClasificacion
            SQL = SQL + "   ,'" & Replace(_descripcion, "'", "''") & "'"
            SQL = SQL + "   ,'" & Replace(_ctaContable, "'", "''") & "'"
            SQL = SQL + "   ," & _activa_tipodoc
            SQL = SQL + "   ," & _tipodoc
            SQL = SQL + "   ," & _movPorDevNC
            SQL = SQL + "   ,'" & Replace(login_id, "'", "''") & "'"
            SQL = SQL + "   ,'" & Replace(login_id, "'", "''") & "'"
            SQL = SQL & "   ) "


        End If

        resultado = _bd.EjecutarSQL(SQL, False, True)
        ' The flag is set whatever EjecutarSQL returned, so the next call on this object takes the
        ' UPDATE branch.
        _isondatabase = True
        Return resultado

    End Function


    ''' <summary>
    ''' Removes the classification row selected by tipo and codigo, using the same key fields that
    ''' LeerClasificacion and GrabarClasificacion use.
    ''' </summary>
    Public Function EliminarClasificacion() As Boolean
        Dim SQL As String
        Dim resultado As Boolean
        SQL = "  DELETE FROM pvtMovimientosCajas "
        SQL = SQL + " WHERE tipo= '" & Replace(_tipoConcepto, "'", "''") & "'"
        SQL = SQL + " AND  codigo= " & _idClasificacion

        resultado = _bd.EjecutarSQL(SQL, False, True)
        Return resultado

    End Function

End Class
