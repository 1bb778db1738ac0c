''' <summary>
''' Keeps analysis codes in the conAnalisis table and their types in conTipoAnalisis. Each instance
''' loads one row into private fields, exposes them through properties and writes them back with SQL
''' built as text. Analisis keys rows by code plus type, while AnalisisVenta keys them by code
''' alone, always inserts type 1 and also carries an item column. In both classes, a Leer, LeerTipo
''' or LeerNombre call that finds a row sets the _isondatabase flag, which makes the next Grabar
''' issue an UPDATE instead of an INSERT, and Borrar clears that flag. Uso reports which modules
''' still reference the current code.
''' </summary>
Public Class Analisis
    Dim _codana As String
    Dim _nomana As String
    Dim _ctacontable As String
    Dim _tipo As String
    Dim _bd As BD
    ''' <summary>
    ''' True once the current record is known to exist in the table. Grabar and GrabarTipo read it
    ''' to choose UPDATE over INSERT, and both delete methods reset it.
    ''' </summary>
    Dim _isondatabase As Boolean

    ''' <summary>
    ''' Each instance builds and keeps its own BD from the connection string, and every query of the
    ''' object goes through it.
    ''' </summary>
    Sub New(ByVal strCon As String)
        _bd = New BD(strCon)
    End Sub
    Public Property codana() As String
        Get
            Return _codana
        End Get
        Set(ByVal vNewValue As String)
            _codana = vNewValue
        End Set
    End Property
    Public Property nomana() As String
        Get
            Return _nomana
        End Get
        Set(ByVal vNewValue As String)
            _nomana = vNewValue
        End Set
    End Property
    Public Property ctacontable() As String
        Get
            Return _ctacontable
        End Get
        Set(ByVal vNewValue As String)
            _ctacontable = vNewValue
        End Set
    End Property
    Public Property tipo() As String
        Get
            Return _tipo
        End Get
        Set(ByVal vNewValue As String)
            _tipo = vNewValue
        End Set
    End Property
    '*******************************************
    Function Leer() As Boolean
        Dim sqlstr As String
        Dim sqlreader As SqlClient.SqlDataReader
        ' The lookup needs both _codana and _tipo set beforehand. A miss leaves name and account
        ' as they were, but marks the object as new so the next Grabar inserts.
        sqlstr = " SELECT * FROM ConAnalisis "
        sqlstr += " WHERE codigoAnalisis = " & ValorSql(_codana)
        sqlstr += " AND tipoanalisis = " & ValorSql(_tipo)
        sqlreader = _bd.obtenerDatos(sqlstr, 180)
        If sqlreader.Read() Then
            ' Defaults are set before reading, so a NULL column gives account "0" (the integer is
            ' converted to the string field) and an empty name instead of values left over from an
            ' earlier record.
            _ctacontable = 0
            _nomana = ""
            If Not IsDBNull(sqlreader("descripcion")) Then _nomana = sqlreader("descripcion")
            If Not IsDBNull(sqlreader("ctacontable")) Then _ctacontable = sqlreader("ctacontable")
            _isondatabase = True
            Leer = True
        Else
            _isondatabase = False
            Leer = False
        End If
        ' The reader is closed on both the found and the not-found path before returning.
        sqlreader.Close()
    End Function
    Function LeerTipo() As Boolean
        Dim sqlstr As String
        Dim sqlreader As SqlClient.SqlDataReader
        ' Reads the type table, not conAnalisis. The type's description lands in _nomana and the
        ' account is reset to "0", so the same fields serve both a code record and a type record.
        sqlstr = " SELECT * FROM ConTipoAnalisis "
        sqlstr += "WHERE tipoanalisis= " & ValorSql(_tipo)
        sqlreader = _bd.obtenerDatos(sqlstr, 180)
        If sqlreader.Read() Then
            _ctacontable = 0
            _nomana = ""
            If Not IsDBNull(sqlreader("descripcion")) Then _nomana = sqlreader("descripcion")
            ' This is the same flag Leer sets, and GrabarTipo reads it to choose between UPDATE
            ' and INSERT on contipoAnalisis.
            _isondatabase = True
            LeerTipo = True
        Else
            _isondatabase = False
            LeerTipo = False
        End If
        sqlreader.Close()
    End Function
    '********************************************
    Function LeerNombre(ByVal nombre As String) As Boolean
        Dim sqlstr As String
        Dim sqlreader As SqlClient.SqlDataReader
        ' Matches the exact description and loads only the first row the reader returns. Columns
        ' that are NULL keep the field's previous value, and on no match _isondatabase is left
        ' unchanged.
        LeerNombre = False
        sqlstr = " SELECT * FROM ConAnalisis "
        sqlstr += "WHERE descripcion = '" & Replace(nombre, "'", "''") & "'"
        sqlreader = _bd.obtenerDatos(sqlstr, 180)
        If sqlreader.Read Then
            If Not IsDBNull(sqlreader("codigoAnalisis")) Then _codana = sqlreader("codigoAnalisis")
            If Not IsDBNull(sqlreader("descripcion")) Then _nomana = sqlreader("descripcion")
            If Not IsDBNull(sqlreader("ctacontable")) Then _ctacontable = sqlreader("ctacontable")
            ' Taking _tipo from the matched row makes a later Grabar or Borrar address the same
            ' code and type pair that was found.
            _tipo = sqlreader("tipoAnalisis")
            _isondatabase = True
            LeerNombre = True
        End If
        sqlreader.Close()
    End Function
    '*****************************************
    Function Grabar(Optional ByVal sincod As Boolean = False) As Boolean
        Dim sqlstr As String
        ' The UPDATE keys on code and type, the same pair Leer uses, and the INSERT writes all
        ' four columns. The account goes through ValorSql, so an account of 0 is sent as the
        ' literal '0'.
        If _isondatabase Then
            sqlstr = " UPDATE conAnalisis "
            sqlstr += " SET    descripcion = '" & Replace(_nomana, "'", "''") & "'"
            sqlstr += ",       ctacontable = " & ValorSql(_ctacontable)
            sqlstr += " WHERE  codigoAnalisis = " & ValorSql(_codana)
            sqlstr += " AND  tipoanalisis = " & ValorSql(_tipo)

        Else
            sqlstr = " INSERT INTO conAnalisis (tipoAnalisis,codigoanalisis "
            sqlstr += "                   ,descripcion,ctacontable"
            sqlstr += ")"
            sqlstr += " VALUES ( " & ValorSql(_tipo)
            sqlstr += "         ," & ValorSql(_codana)
            sqlstr += "         ,'" & Replace(_nomana, "'", "''") & "'"
            sqlstr += "         ," & ValorSql(_ctacontable)
            sqlstr += " )"
        End If
        ' Only a successful EjecutarSQL marks the object as stored. After a failed INSERT, the
        ' next call tries an INSERT again instead of an UPDATE.
        If Not _bd.EjecutarSQL(sqlstr, False, True) Then Return False
        _isondatabase = True
        Return True
    End Function
    Function GrabarTipo(Optional ByVal sincod As Boolean = False) As Boolean
        Dim sqlstr As String
        ' Writes only the type and its description to contipoAnalisis, taking the description from
        ' _nomana as LeerTipo filled it.
        If _isondatabase Then
            sqlstr = " UPDATE contipoAnalisis "
            sqlstr += " SET    descripcion = '" & Replace(_nomana, "'", "''") & "'"
            sqlstr += " WHERE tipoanalisis = " & ValorSql(_tipo)

        Else
            sqlstr = " INSERT INTO contipoAnalisis (tipoAnalisis,descripcion) "
            sqlstr += " VALUES ( " & ValorSql(_tipo)
            sqlstr += "         ,'" & Replace(_nomana, "'", "''") & "'"
            sqlstr += " )"
        End If
        If Not _bd.EjecutarSQL(sqlstr, False, True) Then Return False
        _isondatabase = True
        Return True
    End Function
    '*********************************************8
    Function Borrar() As Boolean
        Dim sqlstr As String
        If _isondatabase Then
            ' Deletes the row of this code and type, the same pair Leer looks up. Returns False
            ' when the object is not marked as stored.
            sqlstr = " DELETE conAnalisis "
            sqlstr += " WHERE  codigoAnalisis = " & ValorSql(_codana)
            sqlstr += " AND  tipoanalisis = " & ValorSql(_tipo)
            _bd.EjecutarSQL(sqlstr, False, True)
            Borrar = True

        End If
        ' The flag is cleared whether or not a row was deleted, so a following Grabar inserts the
        ' record again from the current fields.
        _isondatabase = False
    End Function
    Function BorrarTipo() As Boolean
        Dim sqlstr As String
        If _isondatabase Then
            ' Removes only the type row. Rows in conAnalisis that carry this type are not touched
            ' by this statement.
            sqlstr = " DELETE conTipoAnalisis "
            sqlstr += " WHERE  tipoanalisis = " & ValorSql(_tipo)
            _bd.EjecutarSQL(sqlstr, False, True)
            BorrarTipo = True

        End If
        _isondatabase = False
    End Function
    Function Uso() As String
        Dim sqlstr As String
        Dim sqlreader As SqlClient.SqlDataReader
        ' The stored procedure receives the code with a leading zero prepended, e.g. code 15 is
        ' passed as '015'.
        sqlstr = "exec sp_ConAnalisis_uso " & ValorSql("0" & _codana)
        sqlreader = _bd.obtenerDatos(sqlstr, 180)
        Uso = ""
        ' With no reader the result is an empty string, the same as for a code that no module
        ' reports using.
        If IsNothing(sqlreader) Then
            Exit Function
        End If
        If sqlreader.HasRows Then
            If sqlreader.Read Then
                ' Adds one bullet line per module whose count is above zero. If sales and quotes
                ' both use the code, the result has two lines ending in line breaks.
                If CInt(sqlreader("TOTVEN")) > 0 Then Uso &= "* Sistema de Ventas" & vbNewLine
                If CInt(sqlreader("TOTCOT")) > 0 Then Uso &= "* Cotizaciones" & vbNewLine
                If CInt(sqlreader("TOTINV")) > 0 Then Uso &= "* Sistema de Inventario" & vbNewLine
            End If
        End If
        sqlreader.Close()

    End Function
    ''' <summary>
    ''' Wraps a value in single quotes and doubles any quote inside it, e.g. a'b becomes 'a''b'.
    ''' Every value, numeric or not, therefore reaches SQL as a string literal.
    ''' </summary>
    Private Shared Function ValorSql(ByVal valor As String) As String
        Return "'" & Replace(valor, "'", "''") & "'"
    End Function
End Class
Public Class AnalisisVenta
    Dim _codana As String
    Dim _nomana As String
    Dim _ctacontable As String
    Dim _bd As BD
    Dim _isondatabase As Boolean
    ''' <summary>
    ''' Extra column that Grabar writes and that Leer and LeerNombre read back. Analisis has no such
    ''' column.
    ''' </summary>
    Dim _item As String

    Sub New(ByVal strCon As String)
        _bd = New BD(strCon)
    End Sub
    Public Property codana() As String
        Get
            Return _codana
        End Get
        Set(ByVal vNewValue As String)
            _codana = vNewValue
        End Set
    End Property
    Public Property nomana() As String
        Get
            Return _nomana
        End Get
        Set(ByVal vNewValue As String)
            _nomana = vNewValue
        End Set
    End Property
    Public Property ctacontable() As String
        Get
            Return _ctacontable
        End Get
        Set(ByVal vNewValue As String)
            _ctacontable = vNewValue
        End Set
    End Property
    Public Property item() As String
        Get
            Return _item
        End Get
        Set(ByVal vNewValue As String)
            _item = vNewValue
        End Set
    End Property
    '*******************************************
    Function Leer() As Boolean
        Dim sqlstr As String
        Dim sqlreader As SqlClient.SqlDataReader
        ' The lookup uses the code alone, so when several types share a code, whichever row the
        ' reader returns first is loaded.
        sqlstr = " SELECT * FROM ConAnalisis "
        sqlstr += "WHERE codigoAnalisis = " & ValorSql(_codana)
        ' With an empty code no query runs, the function returns False and _isondatabase keeps its
        ' previous value.
        If _codana <> "" Then
            sqlreader = _bd.obtenerDatos(sqlstr, 180)
            If sqlreader.Read() Then
                _ctacontable = 0
                _nomana = ""
                ' Like the other defaults, a NULL item becomes the string "0" through conversion
                ' of the integer.
                _item = 0
                If Not IsDBNull(sqlreader("descripcion")) Then _nomana = sqlreader("descripcion")
                If Not IsDBNull(sqlreader("ctacontable")) Then _ctacontable = sqlreader("ctacontable")
                If Not IsDBNull(sqlreader("item")) Then _item = sqlreader("item")
                _isondatabase = True
                Leer = True
            Else
                _isondatabase = False
                Leer = False
            End If
            sqlreader.Close()
        End If
    End Function
    '********************************************
    Function LeerNombre(ByVal nombre As String) As Boolean
        Dim sqlstr As String
        Dim sqlreader As SqlClient.SqlDataReader
        ' Unlike Analisis.LeerNombre, the type column is not read, since this class has no type
        ' field and Grabar addresses rows by code only.
        LeerNombre = False
        sqlstr = " SELECT * FROM ConAnalisis "
        sqlstr += "WHERE descripcion = '" & Replace(nombre, "'", "''") & "'"
        sqlreader = _bd.obtenerDatos(sqlstr, 180)
        If sqlreader.Read Then
            If Not IsDBNull(sqlreader("codigoAnalisis")) Then _codana = sqlreader("codigoAnalisis")
            If Not IsDBNull(sqlreader("descripcion")) Then _nomana = sqlreader("descripcion")
            If Not IsDBNull(sqlreader("ctacontable")) Then _ctacontable = sqlreader("ctacontable")
            If Not IsDBNull(sqlreader("item")) Then _item = sqlreader("item")
            _isondatabase = True
            LeerNombre = True
        End If
        sqlreader.Close()
    End Function
    '*****************************************
    Function Grabar(Optional ByVal sincod As Boolean = False) As Boolean
        Dim sqlstr As String
        ' The UPDATE keys on the code alone, so it changes every row with that code, whatever its
        ' type.
        If _isondatabase Then
            sqlstr = " UPDATE conAnalisis "
            sqlstr += " SET    descripcion = '" & Replace(_nomana, "'", "''") & "'"
            sqlstr += "          ,ctacontable = " & ValorSql(_ctacontable)
            sqlstr += "          ,item = " & ValorSql(_item)
            sqlstr += " WHERE  codigoAnalisis = " & ValorSql(_codana)
        Else
            sqlstr = " INSERT INTO conAnalisis (tipoAnalisis,codigoAnalisis "
            sqlstr += "                   ,descripcion "
            sqlstr += "                   ,ctacontable "
            sqlstr += "                   ,item "
            sqlstr += ")"
            ' With sincod the new code is the current maximum plus one, read into _codana before the
            ' INSERT: if the maximum is 41, the row gets 42 and the next Grabar updates that row.
            If sincod Then _codana = _bd.obtenerValor("SELECT MAX(codigoAnalisis)+1 FROM conAnalisis")
            ' The type column is fixed to 1 for every row this class inserts.
            sqlstr += " VALUES ( 1," & ValorSql(_codana)
            sqlstr += "         ,'" & Replace(_nomana, "'", "''") & "'"
            sqlstr += "         ," & ValorSql(_ctacontable)
            sqlstr += "         ," & ValorSql(_item)
            sqlstr += " )"
        End If
        If Not _bd.EjecutarSQL(sqlstr, False, True) Then Return False
        _isondatabase = True
        Return True
    End Function
    '*********************************************8
    Function Borrar() As Boolean
        Dim sqlstr As String
        If _isondatabase Then
            ' The DELETE also matches the code alone, so it removes that code under every type.
            sqlstr = " DELETE conAnalisis "
            sqlstr += " WHERE  codigoAnalisis = " & ValorSql(_codana)
            _bd.EjecutarSQL(sqlstr, False, True)
            Borrar = True

        End If
        _isondatabase = False
    End Function
    Function Uso() As String
        Dim sqlstr As String
        Dim sqlreader As SqlClient.SqlDataReader
        ' Same usage query as Analisis.Uso. The code gets the leading zero and the counts are
        ' turned into one bullet line per module.
        sqlstr = "exec sp_ConAnalisis_uso " & ValorSql("0" & _codana)
        sqlreader = _bd.obtenerDatos(sqlstr, 180)
        Uso = ""
        If IsNothing(sqlreader) Then
            Exit Function
        End If
        If sqlreader.HasRows Then
            If sqlreader.Read Then
                If CInt(sqlreader("TOTVEN")) > 0 Then Uso &= "* Sistema de Ventas" & vbNewLine
                If CInt(sqlreader("TOTCOT")) > 0 Then Uso &= "* Cotizaciones" & vbNewLine
                If CInt(sqlreader("TOTINV")) > 0 Then Uso &= "* Sistema de Inventario" & vbNewLine
            End If
        End If
        sqlreader.Close()

    End Function
    ''' <summary>
    ''' Binds the combo to every conAnalisis row of every type, showing descripcion and returning
    ''' codigoAnalisis as the selected value. Any exception yields False, while a result with no
    ''' tables returns True and leaves the combo unchanged.
    ''' </summary>
    Function Carga_Combo(ByVal cmb As ComboBox) As Boolean
        Try
            Dim sqlstr As String
            sqlstr = " SELECT     tipoAnalisis, codigoAnalisis, descripcion, ctacontable"
            sqlstr += " FROM conAnalisis"
            _bd.SetSentencia(sqlstr)
            Dim dts As DataSet = _bd.ObtenerDataset()
            If dts.Tables.Count >= 1 Then
                With cmb
                    .DataSource = dts.Tables(0)
                    .DisplayMember = "descripcion"
                    .ValueMember = "codigoAnalisis"
                End With
            End If
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Private copy of the same quoting helper as in Analisis. It doubles quotes and wraps the
    ''' value so each field is sent as a string literal.
    ''' </summary>
    Private Shared Function ValorSql(ByVal valor As String) As String
        Return "'" & Replace(valor, "'", "''") & "'"
    End Function

End Class
