' Loads and saves two sets of configuration rows. ClsParametro maps the cobParametros row, and
' ParametrosInv maps the InvParametros row plus one year's InvPeriodos row with its twelve mes
' columns. Each class gets a connection string, gives it to its own BD instance, and works only
' through that object, building SQL text by concatenation with single quotes doubled. A read
' copies the first returned row into private fields and skips NULL columns, so earlier values
' remain. In ParametrosInv one flag, set by both reads and both writes, chooses between UPDATE and
' INSERT, so the last read before a save decides which statement runs.
Option Explicit On

''' <summary>
''' Values live only in the private fields until Grabar runs. Leer overwrites them from the table,
''' and Grabar sends back five of them.
''' </summary>
Public Class ClsParametro
    Private _fechaincorp As String
    Private _codconciliacion As Integer
    Private _ctaexcedentes As Integer
    Private _ctacliente As Integer
    Private _corredeposito As Integer
    ''' <summary>
    ''' Filled from the column contaAuto, not from a column of the same name. Grabar never writes it
    ''' back.
    ''' </summary>
    Private _contaAutomatico As Integer
    ''' <summary>
    ''' Only read: Leer fills it, and Grabar leaves the column unchanged.
    ''' </summary>
    Private _cenxdetalle As String
    ''' <summary>
    ''' Stored in the property itself. Leer sets it from the permitirDecimales column, and Grabar
    ''' does not save it.
    ''' </summary>
    Public Property PermitirDecimales As Boolean
    ''' <summary>
    ''' Created once in the constructor from the connection string and reused by Leer and Grabar.
    ''' </summary>
    Private _bd As BD

    ''' <summary>
    ''' Builds the BD instance and reads nothing. Until Leer runs, each field keeps its type
    ''' default: Nothing for strings, 0 for integers and False for PermitirDecimales.
    ''' </summary>
    Public Sub New(ByVal strCon As String)
        _bd = New BD(strCon)

    End Sub

    ''' <summary>
    ''' Kept as text. Grabar writes it as a quoted literal, so its format is whatever the caller or
    ''' the database supplied.
    ''' </summary>
    Public Property fechaincorp() As String
        Get
            Return _fechaincorp
        End Get
        Set(value As String)
            _fechaincorp = value
        End Set
    End Property

    Public Property codconciliacion() As Integer
        Get
            Return _codconciliacion
        End Get
        Set(value As Integer)
            _codconciliacion = value
        End Set
    End Property

    Public Property ctaexcedentes() As Integer
        Get
            Return _ctaexcedentes
        End Get
        Set(value As Integer)
            _ctaexcedentes = value
        End Set
    End Property

    Public Property ctacliente() As Integer
        Get
            Return _ctacliente
        End Get
        Set(value As Integer)
            _ctacliente = value
        End Set
    End Property
    Public Property corredeposito() As Integer
        Get
            Return _corredeposito
        End Get
        Set(value As Integer)
            _corredeposito = value
        End Set
    End Property

    Public Property contaAutomatico() As Integer
        Get
            Return _contaAutomatico
        End Get
        Set(value As Integer)
            _contaAutomatico = value
        End Set
    End Property
    Public Property cenxdetalle() As String
        Get
            Return _cenxdetalle
        End Get
        Set(value As String)
            _cenxdetalle = value
        End Set
    End Property
    ''' <summary>
    ''' Writes fechaincorp, codconciliacion, ctaexcedentes, ctacliente and corredeposito in one
    ''' UPDATE. The Boolean from EjecutarSQL is not checked, so True only means no exception was
    ''' raised. Any exception is caught and turned into False.
    ''' </summary>
    Public Function Grabar() As Boolean
        Try
            Dim strSQLUpdate As String
            ' There is no WHERE clause, so every row of cobParametros is set to these values.
            strSQLUpdate = " UPDATE cobParametros "
            ' Doubling each single quote keeps the value inside its literal. For example, a value
            ' ab'c is sent as 'ab''c'.
            strSQLUpdate = strSQLUpdate & " SET fechaincorp = '" & Replace(_fechaincorp, "'", "''") & "'"
            ' Integers are appended unquoted as plain digits. For example, codconciliacion 7
            ' yields ", codconciliacion = 7".
            strSQLUpdate = strSQLUpdate & ", codconciliacion = " & _codconciliacion
            strSQLUpdate = strSQLUpdate & ", ctaexcedentes = " & _ctaexcedentes
            strSQLUpdate = strSQLUpdate & ", ctacliente = " & _ctacliente
            strSQLUpdate = strSQLUpdate & ", corredeposito = " & _corredeposito
            _bd.EjecutarSQL(strSQLUpdate, False, True)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Returns True only when a row is found. With no row, the implicit return value stays False
    ''' and the fields keep their previous values. An exception, including a failed conversion of a
    ''' column value, shows its message and returns False.
    ''' </summary>
    Public Function Leer() As Boolean
        Try
            Dim strSQL As String
            Dim dtrParametro As SqlClient.SqlDataReader
            ' The SELECT has no filter, and only the first row the reader yields is used.
            strSQL = " SELECT * FROM cobParametros "
            dtrParametro = _bd.obtenerDatos(strSQL, 180)

            If dtrParametro.Read Then
                ' Each column is copied only when it is not NULL, so a NULL leaves the field as it
                ' was, for example a value set through the property before Leer. The assignment
                ' converts the column value to the field's type at run time.
                If Not IsDBNull(dtrParametro("fechaincorp")) Then _fechaincorp = dtrParametro("fechaincorp")
                If Not IsDBNull(dtrParametro("codconciliacion")) Then _codconciliacion = dtrParametro("codconciliacion")
                If Not IsDBNull(dtrParametro("ctaexcedentes")) Then _ctaexcedentes = dtrParametro("ctaexcedentes")
                If Not IsDBNull(dtrParametro("ctacliente")) Then _ctacliente = dtrParametro("ctacliente")
                If Not IsDBNull(dtrParametro("corredeposito")) Then _corredeposito = dtrParametro("corredeposito")
                ' The column name contaAuto differs from the property name contaAutomatico.
                If Not IsDBNull(dtrParametro("contaAuto")) Then _contaAutomatico = dtrParametro("contaAuto")
                If Not IsDBNull(dtrParametro("cenxdetalle")) Then _cenxdetalle = dtrParametro("cenxdetalle")
                If Not IsDBNull(dtrParametro("permitirDecimales")) Then PermitirDecimales = dtrParametro("permitirDecimales")
                Leer = True
            End If
            ' These lines sit after the If, so the reader and CerrarBD are handled on both the row
            ' and the no-row paths.
            dtrParametro.Close()
            _bd.CerrarBD()

        Catch ex As Exception
            Leer = False
            ' The message is shown here, so the caller sees only the False result.
            MsgBox(ex.Message)
        End Try

    End Function

End Class

''' <summary>
''' Holds the InvParametros row plus one year's InvPeriodos row, keyed by año. _isondatabase links
''' the reads to the saves.
''' </summary>
Public Class ParametrosInv
    Private _larfam As String
    Private _larsub As String
    Private _larart As String
    Private _manejaItem As String
    Private _coninven As String
    Private _conpedido As String
    Private _conventa As String
    ''' <summary>
    ''' The only numeric column among the general parameters. It is written unquoted.
    ''' </summary>
    Private _moniva As Long
    Private _cenxdetalle As String
    Private _modfecha As String
    Private _validaoc As String
    ''' <summary>
    ''' Serves both as an InvParametros column and as the key that Leer_Periodo and Grabar_Periodo
    ''' use in their WHERE. Leer fills it from InvParametros, so Leer followed by Leer_Periodo loads
    ''' the period of the stored year unless the caller changes año in between.
    ''' </summary>
    Private _año As String
    Private _fecha As String
    Private _coment As String
    ''' <summary>
    ''' Read by Leer but never written by Grabar.
    ''' </summary>
    Private _version As String
    ''' <summary>
    ''' mes01 to mes12 are loaded only by Leer_Periodo and saved only by Grabar_Periodo, always as
    ''' quoted text.
    ''' </summary>
    Private _mes01 As String
    Private _mes02 As String
    Private _mes03 As String
    Private _mes04 As String
    Private _mes05 As String
    Private _mes06 As String
    Private _mes07 As String
    Private _mes08 As String
    Private _mes09 As String
    Private _mes10 As String
    Private _mes11 As String
    Private _mes12 As String
    ''' <summary>
    ''' Saved only through GrabarManejaSerie, never by Grabar.
    ''' </summary>
    Private _manejaserie As Integer
    Private _bd As BD
    ''' <summary>
    ''' True after a read finds a row or after a save, and False after a read finds none. Both reads
    ''' share it, so Leer finding a row followed by Leer_Periodo finding no row for the year makes
    ''' the next Grabar issue an INSERT into InvParametros instead of an UPDATE.
    ''' </summary>
    Dim _isondatabase As Boolean

    Public Sub New(ByVal strcon As String)
        _bd = New BD(strcon)
    End Sub

    Public Property larfam() As String
        Get
            Return _larfam
        End Get
        Set(value As String)
            _larfam = value
        End Set
    End Property
    Public Property larsub() As String
        Get
            Return _larsub
        End Get
        Set(value As String)
            _larsub = value
        End Set
    End Property
    Public Property larart() As String
        Get
            Return _larart
        End Get
        Set(value As String)
            _larart = value
        End Set
    End Property
    Public Property manejaItem() As String
        Get
            Return _manejaItem
        End Get
        Set(value As String)
            _manejaItem = value
        End Set
    End Property
    Public Property coninven() As String
        Get
            Return _coninven
        End Get
        Set(value As String)
            _coninven = value
        End Set
    End Property
    Public Property conventa() As String
        Get
            Return _conventa
        End Get
        Set(value As String)
            _conventa = value
        End Set
    End Property
    Public Property conpedido() As String
        Get
            Return _conpedido
        End Get
        Set(value As String)
            _conpedido = value
        End Set
    End Property
    Public Property moniva() As Long
        Get
            Return _moniva
        End Get
        Set(value As Long)
            _moniva = value
        End Set
    End Property
    Public Property cenxdetalle() As String
        Get
            Return _cenxdetalle
        End Get
        Set(value As String)
            _cenxdetalle = value
        End Set
    End Property
    Public Property modfecha() As String
        Get
            Return _modfecha
        End Get
        Set(value As String)
            _modfecha = value
        End Set
    End Property
    Public Property validaoc() As String
        Get
            Return _validaoc
        End Get
        Set(value As String)
            _validaoc = value
        End Set
    End Property
    Public Property año() As String
        Get
            Return _año
        End Get
        Set(value As String)
            _año = value
        End Set
    End Property
    Public Property fecha() As String
        Get
            Return _fecha
        End Get
        Set(value As String)
            _fecha = value
        End Set
    End Property
    Public Property coment() As String
        Get
            Return _coment
        End Get
        Set(value As String)
            _coment = value
        End Set
    End Property
    Public Property mes01() As String
        Get
            Return _mes01
        End Get
        Set(value As String)
            _mes01 = value
        End Set
    End Property
    Public Property mes02() As String
        Get
            Return _mes02
        End Get
        Set(value As String)
            _mes02 = value
        End Set
    End Property
    Public Property mes03() As String
        Get
            Return _mes03
        End Get
        Set(value As String)
            _mes03 = value
        End Set
    End Property
    Public Property mes04() As String
        Get
            Return _mes04
        End Get
        Set(value As String)
            _mes04 = value
        End Set
    End Property
    Public Property mes05() As String
        Get
            Return _mes05
        End Get
        Set(value As String)
            _mes05 = value
        End Set
    End Property
    Public Property mes06() As String
        Get
            Return _mes06
        End Get
        Set(value As String)
            _mes06 = value
        End Set
    End Property
    Public Property mes07() As String
        Get
            Return _mes07
        End Get
        Set(value As String)
            _mes07 = value
        End Set
    End Property
    Public Property mes08() As String
        Get
            Return _mes08
        End Get
        Set(value As String)
            _mes08 = value
        End Set
    End Property
    Public Property mes09() As String
        Get
            Return _mes09
        End Get
        Set(value As String)
            _mes09 = value
        End Set
    End Property
    Public Property mes10() As String
        Get
            Return _mes10
        End Get
        Set(value As String)
            _mes10 = value
        End Set
    End Property
    Public Property mes11() As String
        Get
            Return _mes11
        End Get
        Set(value As String)
            _mes11 = value
        End Set
    End Property
    Public Property mes12() As String
        Get
            Return _mes12
        End Get
        Set(value As String)
            _mes12 = value
        End Set
    End Property


    Public Property version() As String
        Get
            Return _version
        End Get
        Set(value As String)
            _version = value
        End Set
    End Property
    Public Property Manejaserie() As Integer
        Get
            Return _manejaserie
        End Get
        Set(value As Integer)
            _manejaserie = value
        End Set
    End Property
    ''' <summary>
    ''' When the first row exists, fills the fields, marks the object as stored and returns True. If
    ''' obtenerDatos returns Nothing or no row comes back, marks it as not stored and returns False,
    ''' leaving the fields untouched. There is no Try here, so a failed conversion reaches the
    ''' caller.
    ''' </summary>
    Function Leer() As Boolean
        Dim strSQL As String
        strSQL = " SELECT * FROM InvParametros "
        Dim dtrParam As SqlClient.SqlDataReader
        dtrParam = _bd.obtenerDatos(strSQL, 180)

        ' AndAlso stops before Read when the reader is Nothing.
        If Not IsNothing(dtrParam) AndAlso dtrParam.Read Then
            If Not IsDBNull(dtrParam("larfam")) Then _larfam = dtrParam("larfam")
            If Not IsDBNull(dtrParam("larsub")) Then _larsub = dtrParam("larsub")
            If Not IsDBNull(dtrParam("larart")) Then _larart = dtrParam("larart")
            If Not IsDBNull(dtrParam("manejaItem")) Then _manejaItem = dtrParam("manejaItem")
            If Not IsDBNull(dtrParam("coninven")) Then _coninven = dtrParam("coninven")
            If Not IsDBNull(dtrParam("conpedido")) Then _conpedido = dtrParam("conpedido")
            If Not IsDBNull(dtrParam("conventa")) Then _conventa = dtrParam("conventa")
            If Not IsDBNull(dtrParam("moniva")) Then _moniva = dtrParam("moniva")
            If Not IsDBNull(dtrParam("cenxdetalle")) Then _cenxdetalle = dtrParam("cenxdetalle")
            If Not IsDBNull(dtrParam("modfecha")) Then _modfecha = dtrParam("modfecha")
            If Not IsDBNull(dtrParam("validaoc")) Then _validaoc = dtrParam("validaoc")
            If Not IsDBNull(dtrParam("año")) Then _año = dtrParam("año")
            If Not IsDBNull(dtrParam("fecha")) Then _fecha = dtrParam("fecha")
            If Not IsDBNull(dtrParam("coment")) Then _coment = dtrParam("coment")
            If Not IsDBNull(dtrParam("version")) Then _version = dtrParam("version")
            ' The column is manejaSerie with a capital S. Its value is converted to Integer at run
            ' time.
            If Not IsDBNull(dtrParam("manejaSerie")) Then _manejaserie = dtrParam("manejaSerie")
            ' Tells Grabar to UPDATE rather than INSERT.
            _isondatabase = True
            dtrParam.Close()
            _bd.CerrarBD()
            Return True
        Else
            _isondatabase = False
            Return False
        End If

    End Function

    ''' <summary>
    ''' Fills the twelve mes fields from the first InvPeriodos row whose año matches the current año
    ''' field. Sets the shared flag according to whether such a row was found, which also affects
    ''' the next Grabar.
    ''' </summary>
    Function Leer_Periodo() As Boolean
        Dim strSQL As String
        ' año is compared as a quoted string with its quotes doubled, so it must be set, usually
        ' by Leer or the property, before this call.
        strSQL = " SELECT * FROM InvPeriodos WHERE año = '" & Replace(_año, "'", "''") & "'"
        Dim dtrPeriodos As SqlClient.SqlDataReader
        dtrPeriodos = _bd.obtenerDatos(strSQL, 180)

        If dtrPeriodos.Read Then
            If Not IsDBNull(dtrPeriodos("mes01")) Then _mes01 = dtrPeriodos("mes01")
            If Not IsDBNull(dtrPeriodos("mes02")) Then _mes02 = dtrPeriodos("mes02")
            If Not IsDBNull(dtrPeriodos("mes03")) Then _mes03 = dtrPeriodos("mes03")
            If Not IsDBNull(dtrPeriodos("mes04")) Then _mes04 = dtrPeriodos("mes04")
            If Not IsDBNull(dtrPeriodos("mes05")) Then _mes05 = dtrPeriodos("mes05")
            If Not IsDBNull(dtrPeriodos("mes06")) Then _mes06 = dtrPeriodos("mes06")
            If Not IsDBNull(dtrPeriodos("mes07")) Then _mes07 = dtrPeriodos("mes07")
            If Not IsDBNull(dtrPeriodos("mes08")) Then _mes08 = dtrPeriodos("mes08")
            If Not IsDBNull(dtrPeriodos("mes09")) Then _mes09 = dtrPeriodos("mes09")
            If Not IsDBNull(dtrPeriodos("mes10")) Then _mes10 = dtrPeriodos("mes10")
            If Not IsDBNull(dtrPeriodos("mes11")) Then _mes11 = dtrPeriodos("mes11")
            If Not IsDBNull(dtrPeriodos("mes12")) Then _mes12 = dtrPeriodos("mes12")
            _isondatabase = True
            Leer_Periodo = True
        Else
            _isondatabase = False
            Leer_Periodo = False
        End If
        ' Placed after the If, so the found and not-found paths both close the reader.
        dtrPeriodos.Close()

    End Function

    ''' <summary>
    ''' Issues an UPDATE when the flag says a row is stored and an INSERT otherwise. Neither
    ''' statement includes version or manejaSerie. The flag becomes True and True is returned
    ''' without looking at EjecutarSQL's result.
    ''' </summary>
    Function Grabar() As Boolean
        Dim strSQL As String
        If _isondatabase Then
            ' The UPDATE has no WHERE, so it applies to every InvParametros row, in line with Leer
            ' taking the first row of an unfiltered SELECT.
            strSQL = " UPDATE InvParametros "
            strSQL = strSQL & " SET    larfam = '" & Replace(_larfam, "'", "''") & "'"
            strSQL = strSQL & "       ,larsub = '" & Replace(_larsub, "'", "''") & "'"
            strSQL = strSQL & "       ,larart = '" & Replace(_larart, "'", "''") & "'"
            strSQL = strSQL & "       ,manejaItem = '" & Replace(_manejaItem, "'", "''") & "'"
            strSQL = strSQL & "       ,coninven = '" & Replace(_coninven, "'", "''") & "'"
            strSQL = strSQL & "       ,conpedido = '" & Replace(_conpedido, "'", "''") & "'"
            strSQL = strSQL & "       ,conventa = '" & Replace(_conventa, "'", "''") & "'"
            ' moniva is appended as unquoted digits. For example, 12 gives ",moniva = 12".
            strSQL = strSQL & "       ,moniva = " & _moniva
            strSQL = strSQL & "       ,cenxdetalle = '" & Replace(_cenxdetalle, "'", "''") & "'"
            strSQL = strSQL & "       ,modfecha = '" & Replace(_modfecha, "'", "''") & "'"
            strSQL = strSQL & "       ,validaoc = '" & Replace(_validaoc, "'", "''") & "'"
            strSQL = strSQL & "       ,año = '" & Replace(_año, "'", "''") & "'"
            strSQL = strSQL & "       ,fecha = '" & Replace(_fecha, "'", "''") & "'"
            strSQL = strSQL & "       ,coment = '" & Replace(_coment, "'", "''") & "'"
        Else
            ' The column list and the VALUES list both hold fourteen entries in the same order. A
            ' new column must go into both lists at the same position.
            strSQL = " INSERT INTO InvParametros (larfam "
            strSQL = strSQL & "       ,larsub "
            strSQL = strSQL & "       ,larart "
            strSQL = strSQL & "       ,manejaItem "
            strSQL = strSQL & "       ,coninven "
            strSQL = strSQL & "       ,conpedido "
            strSQL = strSQL & "       ,conventa "
            strSQL = strSQL & "       ,moniva "
            strSQL = strSQL & "       ,cenxdetalle "
            strSQL = strSQL & "       ,modfecha "
            strSQL = strSQL & "       ,validaoc "
            strSQL = strSQL & "       ,año "
            strSQL = strSQL & "       ,fecha "
            strSQL = strSQL & "       ,coment "
            strSQL = strSQL & ")"
            strSQL = strSQL & " VALUES ( '" & Replace(_larfam, "'", "''") & "'"
            strSQL = strSQL & "         ,'" & Replace(_larsub, "'", "''") & "'"
            strSQL = strSQL & "         ,'" & Replace(_larart, "'", "''") & "'"
            strSQL = strSQL & "         ,'" & Replace(_manejaItem, "'", "''") & "'"
            strSQL = strSQL & "         ,'" & Replace(_coninven, "'", "''") & "'"
            strSQL = strSQL & "         ,'" & Replace(_conpedido, "'", "''") & "'"
            strSQL = strSQL & "         ,'" & Replace(_conventa, "'", "''") & "'"
            strSQL = strSQL & "         ," & _moniva
            strSQL = strSQL & "         ,'" & Replace(_cenxdetalle, "'", "''") & "'"
            strSQL = strSQL & "         ,'" & Replace(_modfecha, "'", "''") & "'"
            strSQL = strSQL & "         ,'" & Replace(_validaoc, "'", "''") & "'"
            strSQL = strSQL & "         ,'" & Replace(_año, "'", "''") & "'"
            strSQL = strSQL & "         ,'" & Replace(_fecha, "'", "''") & "'"
            strSQL = strSQL & "         ,'" & Replace(_coment, "'", "''") & "'"
            strSQL = strSQL & " )"
        End If
        ' Nothing here catches an exception from this call, so it propagates to the caller.
        _bd.EjecutarSQL(strSQL, False, True)
        _isondatabase = True
        Return True
    End Function

    ''' <summary>
    ''' Saves the twelve mes values for the current año. It updates the row with that año when the
    ''' flag is set and inserts a new row otherwise. The audit columns take the login_id value and
    ''' today's date.
    ''' </summary>
    Function Grabar_Periodo() As Boolean
        Dim strSQL As String
        If _isondatabase Then
            strSQL = " UPDATE InvPeriodos "
            strSQL = strSQL & " SET    mes01 = '" & Replace(_mes01, "'", "''") & "'"
            strSQL = strSQL & ",          mes02 = '" & Replace(_mes02, "'", "''") & "'"
            strSQL = strSQL & ",          mes03 = '" & Replace(_mes03, "'", "''") & "'"
            strSQL = strSQL & ",          mes04 = '" & Replace(_mes04, "'", "''") & "'"
            strSQL = strSQL & ",          mes05 = '" & Replace(_mes05, "'", "''") & "'"
            strSQL = strSQL & ",          mes06 = '" & Replace(_mes06, "'", "''") & "'"
            strSQL = strSQL & ",          mes07 = '" & Replace(_mes07, "'", "''") & "'"
            strSQL = strSQL & ",          mes08 = '" & Replace(_mes08, "'", "''") & "'"
            strSQL = strSQL & ",          mes09 = '" & Replace(_mes09, "'", "''") & "'"
            strSQL = strSQL & ",          mes10 = '" & Replace(_mes10, "'", "''") & "'"
            strSQL = strSQL & ",          mes11 = '" & Replace(_mes11, "'", "''") & "'"
            strSQL = strSQL & ",          mes12 = '" & Replace(_mes12, "'", "''") & "'"
            ' Each update sets logmod and fecmod to the login_id value and today's date. loging
            ' and fecing are left as they were.
            strSQL = strSQL & ",          logmod = '" & Replace(login_id, "'", "''") & "'"
            ' ToShortDateString follows the current culture's short date pattern, so the text sent
            ' depends on the machine's regional settings.
            strSQL = strSQL & ",          fecmod = '" & Now.ToShortDateString & "'"
            ' The WHERE on año limits the change to the row Leer_Periodo read, as long as año was
            ' not changed in between.
            strSQL = strSQL & " WHERE año = '" & Replace(_año, "'", "''") & "'"
        Else
            ' On insert, all four audit columns get the same login_id and date pair, so the
            ' creation and modification data start out equal.
            strSQL = " INSERT INTO InvPeriodos ( "
            strSQL = strSQL & "        año "
            strSQL = strSQL & "       ,mes01 "
            strSQL = strSQL & "       ,mes02 "
            strSQL = strSQL & "       ,mes03 "
            strSQL = strSQL & "       ,mes04 "
            strSQL = strSQL & "       ,mes05 "
            strSQL = strSQL & "       ,mes06 "
            strSQL = strSQL & "       ,mes07 "
            strSQL = strSQL & "       ,mes08 "
            strSQL = strSQL & "       ,mes09 "
            strSQL = strSQL & "       ,mes10 "
            strSQL = strSQL & "       ,mes11 "
            strSQL = strSQL & "       ,mes12 "
            strSQL = strSQL & ",          loging "
            strSQL = strSQL & ",          fecing "
            strSQL = strSQL & ",          logmod "
            strSQL = strSQL & ",          fecmod "
            strSQL = strSQL & ")"
            strSQL = strSQL & " VALUES ( "
            ' año comes first here, matching its first position in the column list.
            strSQL = strSQL & "          '" & Replace(_año, "'", "''") & "'"
            strSQL = strSQL & "         ,'" & Replace(_mes01, "'", "''") & "'"
            strSQL = strSQL & "         ,'" & Replace(_mes02, "'", "''") & "'"
            strSQL = strSQL & "         ,'" & Replace(_mes03, "'", "''") & "'"
            strSQL = strSQL & "         ,'" & Replace(_mes04, "'", "''") & "'"
            strSQL = strSQL & "         ,'" & Replace(_mes05, "'", "''") & "'"
            strSQL = strSQL & "         ,'" & Replace(_mes06, "'", "''") & "'"
            strSQL = strSQL & "         ,'" & Replace(_mes07, "'", "''") & "'"
            strSQL = strSQL & "         ,'" & Replace(_mes08, "'", "''") & "'"
            strSQL = strSQL & "         ,'" & Replace(_mes09, "'", "''") & "'"
            strSQL = strSQL & "         ,'" & Replace(_mes10, "'", "''") & "'"
            strSQL = strSQL & "         ,'" & Replace(_mes11, "'", "''") & "'"
            strSQL = strSQL & "         ,'" & Replace(_mes12, "'", "''") & "'"
            strSQL = strSQL & ",          '" & Replace(login_id, "'", "''") & "'"
            strSQL = strSQL & ",          '" & Now.ToShortDateString & "'"
            strSQL = strSQL & ",          '" & Replace(login_id, "'", "''") & "'"
            strSQL = strSQL & ",          '" & Now.ToShortDateString & "'"
            strSQL = strSQL & " )"
        End If
        ' The flag is set only when the statement succeeded.
        Dim resp As Boolean = _bd.EjecutarSQL(strSQL, False, True)
        If resp Then _isondatabase = True
        Return resp
    End Function
    ''' <summary>
    ''' Writes only manejaSerie, to every InvParametros row because there is no WHERE. It ignores
    ''' the flag, so it never inserts, and an empty table stays empty. The result of EjecutarSQL is
    ''' not checked, so only an exception yields False.
    ''' </summary>
    Function GrabarManejaSerie() As Boolean
        Try
            Dim strSQL As String
            strSQL = " UPDATE InvParametros "
            strSQL = strSQL & " SET    manejaSerie = " & _manejaserie
            _bd.EjecutarSQL(strSQL, False, True)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
