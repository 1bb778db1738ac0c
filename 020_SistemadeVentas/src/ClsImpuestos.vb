''' <summary>
''' Maps one VenImpuestos row keyed by codigo. Set codigo, then call Leer to load descripcion and
''' valor and record whether the row exists. Grabar sends an UPDATE when that flag is set and an
''' INSERT otherwise, then sets the flag. Borrar deletes only when the flag is set and then clears
''' it. Because the flag decides between insert and update, skipping Leer before Grabar on an
''' existing code sends an INSERT. Every value is put into the SQL as text with single quotes
''' doubled.
''' </summary>
Public Class ClsImpuestos
    Dim _codigo As String
    Dim _descripcion As String
    Dim _valor As String
    Dim _bd As BD
    ''' <summary>
    ''' Starts False; Leer, Grabar and Borrar are the only code that changes it.
    ''' </summary>
    Dim _isondatabase As Boolean

    Public Sub New(strCon As String)
        _bd = New BD(strCon)
    End Sub

    Public Property codigo() As String
        Get
            Return _codigo
        End Get
        Set(ByVal Value As String)
            _codigo = Value
        End Set
    End Property
    Public Property valor() As String
        Get
            Return _valor
        End Get
        Set(ByVal Value As String)
            _valor = Value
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


    ''' <summary>
    ''' When codigo is empty no query runs, the result stays the default False and the existence
    ''' flag keeps its previous value.
    ''' </summary>
    Public Function Leer() As Boolean
        'Filtramos el query
        Dim sqlcmd As String
        Dim dtr As SqlClient.SqlDataReader

        sqlcmd = " SELECT * FROM VenImpuestos "
        ' Quotes are doubled so text stays inside the literal, e.g. O'Brien becomes 'O''Brien'.
        sqlcmd = sqlcmd & "WHERE codigo = '" & Replace(_codigo, "'", "''") & "'"

        'En caso de que sea una mostrar 
        If _codigo <> "" Then
            dtr = _bd.obtenerDatos(sqlcmd, 180)
            If dtr.Read Then
                ' A NULL column leaves the field as it was, so a value from an earlier read or
                ' assignment can remain.
                If Not IsDBNull(dtr("descripcion")) Then _descripcion = dtr("descripcion")
                If Not IsDBNull(dtr("valor")) Then _valor = dtr("valor")
                _isondatabase = True
                Leer = True
            Else
                _isondatabase = False
                Leer = False
            End If
            ' The reader is closed before the shared BD connection is closed.
            dtr.Close()
            _bd.CerrarBD()
        End If

    End Function

    Public Function Grabar() As Boolean
        Dim sqlCmd As String
        'Verificamos si ya existe en la base 
        If _isondatabase Then
            'Actualización de la BD
            sqlCmd = " UPDATE VenImpuestos "
            sqlCmd &= " SET    descripcion = '" & Replace(_descripcion, "'", "''") & "'"
            sqlCmd &= "       ,valor = '" & Replace(_valor, "'", "''") & "'"
            sqlCmd &= " WHERE  codigo = '" & Replace(_codigo, "'", "''") & "'"
        Else
            'Es un ingreso
            sqlCmd = " INSERT INTO VenImpuestos (codigo "
            sqlCmd &= "                   ,descripcion "
            sqlCmd &= "                   ,valor "
            sqlCmd &= ")"
            sqlCmd &= " VALUES ( '" & Replace(_codigo, "'", "''") & "'"
            sqlCmd &= "         ,'" & Replace(_descripcion, "'", "''") & "'"
            sqlCmd &= "         ,'" & Replace(_valor, "'", "''") & "'"
            sqlCmd &= " )"
        End If
        ' After EjecutarSQL returns, the flag is set, so a second Grabar on the same object sends
        ' an UPDATE instead of a second INSERT.
        _bd.EjecutarSQL(sqlCmd, False, True)
        _isondatabase = True
        Return True
    End Function

    Public Function Borrar() As Boolean
        Dim sqlCmd As String
        ' When the row is not known to exist, no SQL runs and the function returns its default
        ' False.
        If _isondatabase Then
            sqlCmd = " DELETE VenImpuestos "
            sqlCmd &= " WHERE  codigo = '" & Replace(_codigo, "'", "''") & "'"
            _bd.EjecutarSQL(sqlCmd, False, True)
            _isondatabase = False
            Return True
        Else
            _isondatabase = False
        End If
    End Function
End Class
