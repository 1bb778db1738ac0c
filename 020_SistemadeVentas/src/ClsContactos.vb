' Maps one row of conContactos, keyed by rutcte, codsuc and codcon, onto an object whose
' properties callers set before reading, saving or deleting. The read methods copy the first
' matching row into the fields and set _isondatabase. Grabar uses that flag to choose between
' UPDATE and INSERT, so an existing contact must be read before it is saved, or the save will try
' to insert it again. Every statement is built as text with single quotes doubled, then run
' through the BD instance made in the constructor. Uso asks a stored procedure which modules
' reference the contact.
Imports System.Data.SqlClient

Public Class ClsContactos
    Private _rutcte As String
    Private _codsuc As String
    Private _codcon As String
    Private _dircon As String
    Private _nomcon As String
    Private _carcon As String
    Private _emacon As String
    Private _foncon1 As String
    Private _foncon2 As String
    Private _faxcon1 As String
    Private _coment As String
    Private _correodte As String
    Private _loging As String
    Private _fecing As String
    Private _logmod As String
    Private _fecmod As String
    Private _tipocontacto As String

    Private _bd As BD
    ''' <summary>
    ''' True after a read found the row or a save succeeded, and False after a read found nothing.
    ''' Only Grabar consults it.
    ''' </summary>
    Private _isondatabase As Boolean

    ''' <summary>
    ''' Each instance creates its own BD from the given connection string. No query runs here.
    ''' </summary>
    Public Sub New(ByVal strCon As String)
        _bd = New BD(strCon)
    End Sub

    ''' <summary>
    ''' Wraps text as a SQL string literal and doubles any embedded quotes, so O'Brien becomes
    ''' 'O''Brien'.
    ''' </summary>
    Private Shared Function ValorSql(ByVal valor As String) As String
        Return "'" & Replace(valor, "'", "''") & "'"
    End Function

    Public Property rutcte As String
        Get
            Return _rutcte
        End Get
        Set(ByVal Value As String)
            _rutcte = Value
        End Set
    End Property

    Public Property codsuc As String
        Get
            Return _codsuc
        End Get
        Set(ByVal Value As String)
            _codsuc = Value
        End Set
    End Property

    Public Property codcon As String
        Get
            Return _codcon
        End Get
        Set(ByVal Value As String)
            _codcon = Value
        End Set
    End Property

    Public Property dircon As String
        Get
            Return _dircon
        End Get
        Set(ByVal Value As String)
            _dircon = Value
        End Set
    End Property

    Public Property nomcon As String
        Get
            Return _nomcon
        End Get
        Set(ByVal Value As String)
            _nomcon = Value
        End Set
    End Property

    Public Property carcon As String
        Get
            Return _carcon
        End Get
        Set(ByVal Value As String)
            _carcon = Value
        End Set
    End Property

    Public Property emacon As String
        Get
            Return _emacon
        End Get
        Set(ByVal Value As String)
            _emacon = Value
        End Set
    End Property

    Public Property foncon1 As String
        Get
            Return _foncon1
        End Get
        Set(ByVal Value As String)
            _foncon1 = Value
        End Set
    End Property

    Public Property foncon2 As String
        Get
            Return _foncon2
        End Get
        Set(ByVal Value As String)
            _foncon2 = Value
        End Set
    End Property

    Public Property faxcon1 As String
        Get
            Return _faxcon1
        End Get
        Set(ByVal Value As String)
            _faxcon1 = Value
        End Set
    End Property

    Public Property coment As String
        Get
            Return _coment
        End Get
        Set(ByVal Value As String)
            _coment = Value
        End Set
    End Property

    Public Property correodte As String
        Get
            Return _correodte
        End Get
        Set(ByVal Value As String)
            _correodte = Value
        End Set
    End Property

    Public Property loging As String
        Get
            Return _loging
        End Get
        Set(ByVal Value As String)
            _loging = Value
        End Set
    End Property

    Public Property fecing As String
        Get
            Return _fecing
        End Get
        Set(ByVal Value As String)
            _fecing = Value
        End Set
    End Property

    Public Property logmod As String
        Get
            Return _logmod
        End Get
        Set(ByVal Value As String)
            _logmod = Value
        End Set
    End Property

    Public Property fecmod As String
        Get
            Return _fecmod
        End Get
        Set(ByVal Value As String)
            _fecmod = Value
        End Set
    End Property

    Public Property tipocontacto As String
        Get
            Return _tipocontacto
        End Get
        Set(ByVal Value As String)
            _tipocontacto = Value
        End Set
    End Property

    ''' <summary>
    ''' Loads the contact for the current rutcte and codsuc into the fields and returns True if a
    ''' row was found. When the codcon filter is off, the first row the server returns for that
    ''' branch is taken, and codsuc, codcon and tipocontacto are overwritten from it.
    ''' </summary>
    Public Function Leer(Optional ByVal codcon As Integer = 0) As Boolean
        Dim Sql = " SELECT * FROM conContactos "
        Sql += "WHERE rutcte = " & ValorSql(_rutcte)
        Sql += "AND codsuc = " & ValorSql(_codsuc)
        ' The argument only turns the codcon filter on when it is above zero. The value compared
        ' is the _codcon field, so that field must be set first. With the default of 0, any
        ' contact of the branch can match.
        If codcon > 0 Then Sql += "AND codcon = " & ValorSql(_codcon)

        Dim resp As Boolean
        Dim dr As SqlClient.SqlDataReader

        ' With an empty rutcte no query runs, the method returns False, and _isondatabase keeps
        ' its earlier value.
        If _rutcte <> "" Then
            dr = _bd.obtenerDatos(Sql, 180)

            ' Only the first row is used. A null column leaves the field's previous value in place
            ' instead of clearing it, so a reused instance can carry values over from an earlier
            ' contact.
            If dr.Read() Then
                If Not IsDBNull(dr("codsuc")) Then _codsuc = dr("codsuc")
                If Not IsDBNull(dr("codcon")) Then _codcon = dr("codcon")
                If Not IsDBNull(dr("dircon")) Then _dircon = dr("dircon")
                If Not IsDBNull(dr("nomcon")) Then _nomcon = dr("nomcon")
                If Not IsDBNull(dr("carcon")) Then _carcon = dr("carcon")
                If Not IsDBNull(dr("emacon")) Then _emacon = dr("emacon")
                If Not IsDBNull(dr("foncon1")) Then _foncon1 = dr("foncon1")
                If Not IsDBNull(dr("foncon2")) Then _foncon2 = dr("foncon2")
                If Not IsDBNull(dr("faxcon1")) Then _faxcon1 = dr("faxcon1")
                If Not IsDBNull(dr("coment")) Then _coment = dr("coment")
                If Not IsDBNull(dr("correodte")) Then _correodte = dr("correodte")
                If Not IsDBNull(dr("tipocontacto")) Then _tipocontacto = dr("tipocontacto")

                _isondatabase = True
                resp = True
            Else
                ' Marks the record as new so the next Grabar inserts it. The fields keep whatever
                ' they held before.
                _isondatabase = False
                resp = False
            End If

            dr.Close()
        End If
        Return resp
    End Function

    ''' <summary>
    ''' Reads one contact by all three keys. Unlike Leer, it never overwrites codsuc, codcon or
    ''' tipocontacto. It follows the same rules for an empty rutcte and for null columns.
    ''' </summary>
    Public Function LeerUno() As Boolean
        Dim Sql = " SELECT * FROM conContactos "
        Sql += " WHERE rutcte = " & ValorSql(_rutcte)
        Sql += " AND codsuc = " & ValorSql(_codsuc)
        Sql += " AND codcon = " & ValorSql(_codcon)

        Dim resp As Boolean
        Dim dr As SqlClient.SqlDataReader

        If _rutcte <> "" Then
            dr = _bd.obtenerDatos(Sql, 180)

            If dr.Read() Then
                If Not IsDBNull(dr("dircon")) Then _dircon = dr("dircon")
                If Not IsDBNull(dr("nomcon")) Then _nomcon = dr("nomcon")
                If Not IsDBNull(dr("carcon")) Then _carcon = dr("carcon")
                If Not IsDBNull(dr("emacon")) Then _emacon = dr("emacon")
                If Not IsDBNull(dr("foncon1")) Then _foncon1 = dr("foncon1")
                If Not IsDBNull(dr("foncon2")) Then _foncon2 = dr("foncon2")
                If Not IsDBNull(dr("faxcon1")) Then _faxcon1 = dr("faxcon1")
                If Not IsDBNull(dr("coment")) Then _coment = dr("coment")
                If Not IsDBNull(dr("correodte")) Then _correodte = dr("correodte")
                _isondatabase = True
                resp = True
            Else
                _isondatabase = False
                resp = False
            End If

            dr.Close()
        End If
        Return resp
    End Function

    ''' <summary>
    ''' Saves the fields as an UPDATE when _isondatabase is True and as an INSERT otherwise. Returns
    ''' whether BD.EjecutarSQL reported success.
    ''' </summary>
    Public Function Grabar() As Boolean
        Dim Sql As String
        If _isondatabase Then
            Sql = " UPDATE conContactos "
            ' codsuc is set to the same value the WHERE clause matches, so the branch does not
            ' change here.
            Sql += " SET    codsuc = '" & Replace(_codsuc, "'", "''") & "'"
            Sql += "       ,dircon = '" & Replace(_dircon, "'", "''") & "'"
            Sql += "       ,nomcon = '" & Replace(_nomcon, "'", "''") & "'"
            Sql += "       ,carcon = '" & Replace(_carcon, "'", "''") & "'"
            Sql += "       ,emacon = '" & Replace(_emacon, "'", "''") & "'"
            Sql += "       ,foncon1 = '" & Replace(_foncon1, "'", "''") & "'"
            Sql += "       ,foncon2 = '" & Replace(_foncon2, "'", "''") & "'"
            Sql += "       ,faxcon1 = '" & Replace(_faxcon1, "'", "''") & "'"
            Sql += "       ,coment = '" & Replace(_coment, "'", "''") & "'"
            Sql += "       ,correodte = '" & Replace(_correodte, "'", "''") & "'"
            Sql += "       ,tipocontacto = '" & Replace(_tipocontacto, "'", "''") & "'"
            ' The modifier comes from the shared login_id, not from the logmod property. The date
            ' is today's short date string, whose format follows the current culture.
            Sql += "       ,logmod = '" & Replace(login_id, "'", "''") & "'"
            Sql += "       ,fecmod = '" & Date.Today.ToShortDateString.Trim & "'"
            ' The row is located by the three key fields, so changing codcon or rutcte before
            ' saving targets a different row instead of renaming this one.
            Sql += " WHERE  codcon = " & ValorSql(_codcon)
            Sql += " AND rutcte = " & ValorSql(_rutcte)
            Sql += " AND codsuc = " & ValorSql(_codsuc)
        Else
            ' A new row takes all three keys from the fields exactly as they were set.
            Sql = " INSERT INTO conContactos (rutcte "
            Sql += "                      ,codsuc "
            Sql += "                      ,codcon "
            Sql += "                      ,dircon "
            Sql += "                      ,nomcon "
            Sql += "                      ,carcon "
            Sql += "                      ,emacon "
            Sql += "                      ,foncon1 "
            Sql += "                      ,foncon2 "
            Sql += "                      ,faxcon1 "
            Sql += "                      ,coment "
            Sql += "                      ,correodte "
            Sql += "                      ,tipocontacto "
            Sql += "                      ,loging "
            Sql += "                      ,fecing "
            Sql += "                      ,logmod "
            Sql += "                      ,fecmod "
            Sql += ")"
            Sql += " VALUES ( " & ValorSql(_rutcte)
            Sql += "         ," & ValorSql(_codsuc)
            Sql += "         ," & ValorSql(_codcon)
            Sql += "         ,'" & Replace(_dircon, "'", "''") & "'"
            Sql += "         ,'" & Replace(_nomcon, "'", "''") & "'"
            Sql += "         ,'" & Replace(_carcon, "'", "''") & "'"
            Sql += "         ,'" & Replace(_emacon, "'", "''") & "'"
            Sql += "         ,'" & Replace(_foncon1, "'", "''") & "'"
            Sql += "         ,'" & Replace(_foncon2, "'", "''") & "'"
            Sql += "         ,'" & Replace(_faxcon1, "'", "''") & "'"
            Sql += "         ,'" & Replace(_coment, "'", "''") & "'"
            Sql += "         ,'" & Replace(_correodte, "'", "''") & "'"
            Sql += "         ,'" & Replace(_tipocontacto, "'", "''") & "'"
            ' Creator and modifier are both written as the fixed text ADMIN, and both dates as
            ' today, whatever the loging and logmod properties hold.
            Sql += "         , 'ADMIN' "
            Sql += "         ,'" & Date.Today.ToShortDateString.Trim & "'"
            Sql += "         , 'ADMIN' "
            Sql += "         ,'" & Date.Today.ToShortDateString.Trim & "'"
            Sql += " )"
        End If

        ' On failure _isondatabase keeps its value. On success it becomes True, so a second Grabar
        ' on the same instance updates the row it just inserted.
        If Not _bd.EjecutarSQL(Sql, False, True) Then Return False
        _isondatabase = True
        Return True
    End Function

    Public Function Borrar() As Boolean
        Dim resp As Boolean = False
        Dim Sql As String

        ' Matches on rutcte, codsuc and codcon, so only that contact is removed. Always returns
        ' True.
        Sql = " DELETE ConContactos "
        Sql += " WHERE rutcte = " & ValorSql(_rutcte)
        Sql += " AND   codsuc = " & ValorSql(_codsuc)
        Sql += " AND   codcon = " & ValorSql(_codcon)

        ' The result of EjecutarSQL is not checked, and _isondatabase keeps its value after the
        ' delete.
        _bd.EjecutarSQL(Sql, False, True)

        resp = True
        Return resp
    End Function

    ''' <summary>
    ''' Returns one line for each module that still uses this contact. Returns an empty string when
    ''' none does or when no reader comes back.
    ''' </summary>
    Public Function Uso(ByVal codcon As Integer) As String
        Dim sql As String
        Dim mens As String

        sql = "exec sp_solContacto_uso " & ValorSql(_rutcte)
        ' Both keys are sent with a leading zero. A codsuc of 5 becomes the literal '05', and a
        ' codcon of 7 becomes the number 07, which SQL reads as 7. The codcon argument is used
        ' here, not the _codcon field.
        sql += " ," & ValorSql("0" & _codsuc)
        sql += " ,0" & codcon

        Dim dr As SqlClient.SqlDataReader
        dr = _bd.obtenerDatos(sql, 180)
        mens = ""
        ' A reader of Nothing produces an empty result instead of an error.
        If IsNothing(dr) = True Then
        Else
            If dr.HasRows Then
                If dr.Read Then
                    ' Each count column is converted with CInt and tested on its own. For TOTVEN
                    ' 2, TOTCOT 0 and TOTINV 1, the result is two lines, Sistema de Ventas and
                    ' Sistema de Inventario, each ending in CRLF.
                    If CInt(dr("TOTVEN")) > 0 Then mens += "* Sistema de Ventas" & vbCrLf
                    If CInt(dr("TOTCOT")) > 0 Then mens += "* Cotizaciones" & vbCrLf
                    If CInt(dr("TOTINV")) > 0 Then mens += "* Sistema de Inventario" & vbCrLf
                End If
            End If
            dr.Close()
        End If

        Return mens


    End Function

    ''' <summary>
    ''' Reads one contact like LeerUno, but sends both codsuc and codcon with a leading zero. For
    ''' example, codsuc 3 and codcon 12 are compared as '03' and '012'. It fills only the fields up
    ''' to coment and leaves correodte and tipocontacto untouched.
    ''' </summary>
    Public Function LeerContacto11() As Boolean
        Dim Sql = " SELECT * FROM ConContactos "
        Sql += " WHERE rutcte = " & ValorSql(_rutcte)
        Sql += " AND codsuc = " & ValorSql("0" & _codsuc)
        Sql += " AND codcon = " & ValorSql("0" & _codcon)

        Dim resp As Boolean
        Dim dr As SqlClient.SqlDataReader

        If _rutcte <> "" Then
            dr = _bd.obtenerDatos(Sql, 180)

            If dr.Read() Then
                If Not IsDBNull(dr("dircon")) Then _dircon = dr("dircon")
                If Not IsDBNull(dr("nomcon")) Then _nomcon = dr("nomcon")
                If Not IsDBNull(dr("carcon")) Then _carcon = dr("carcon")
                If Not IsDBNull(dr("emacon")) Then _emacon = dr("emacon")
                If Not IsDBNull(dr("foncon1")) Then _foncon1 = dr("foncon1")
                If Not IsDBNull(dr("foncon2")) Then _foncon2 = dr("foncon2")
                If Not IsDBNull(dr("faxcon1")) Then _faxcon1 = dr("faxcon1")
                If Not IsDBNull(dr("coment")) Then _coment = dr("coment")
                _isondatabase = True
                resp = True
            Else
                _isondatabase = False
                resp = False
            End If

            dr.Close()
        End If
        Return resp

    End Function

    ''' <summary>
    ''' Updates only emacon and foncon1 of one contact, using the same zero-prefixed keys as
    ''' LeerContacto11, and returns the EjecutarSQL result. The audit columns and _isondatabase are
    ''' not changed.
    ''' </summary>
    Public Function update_correo_telefono() As Boolean
        Dim resp As Boolean = False
        Dim Sql As String

        Sql = " UPDATE ConContactos "
        Sql += " SET emacon = '" & Replace(_emacon, "'", "''") & "'"
        Sql += " ,foncon1 = '" & Replace(_foncon1, "'", "''") & "'"
        Sql += " WHERE rutcte = " & ValorSql(_rutcte)
        Sql += " AND codsuc = " & ValorSql("0" & _codsuc)
        Sql += " AND codcon = " & ValorSql("0" & _codcon)

        If _bd.EjecutarSQL(Sql, False, True) Then
            resp = True
        Else
            resp = False
        End If
        Return resp
    End Function
End Class
