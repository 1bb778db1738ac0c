''' <summary>
''' Keeps parking plate lists (white list, black list and per-plate price lists) in database tables
''' through one `BD` object made from the connection string. Reads return whole tables as DataSets.
''' Inserts call stored procedures. Updates and deletes build SQL text in which each text value is
''' quoted, with single quotes doubled. The white/black list insert and delete methods read the
''' `patente`, `fecing` and `login` properties, so those must be set first. The price list and
''' description methods take their values as arguments instead.
''' </summary>
Public Class ClsEstacionamiento

    Private _patente As String
    Private _fecing As Date
    Private _login As String
    ''' <summary>
    ''' Created once in the constructor and shared by every query method, so all calls use the same
    ''' connection string.
    ''' </summary>
    Private _bd As BD
    Private _isondatabase As Boolean

#Region " Propiedades "

    Public Property patente() As String
        Get
            Return _patente
        End Get
        Set(ByVal Value As String)
            _patente = Value
        End Set
    End Property


    Public Property fecing() As Date
        Get
            Return _fecing
        End Get
        Set(ByVal Value As Date)
            _fecing = Value
        End Set
    End Property


    Public Property login() As String
        Get
            Return _login
        End Get
        Set(ByVal Value As String)
            _login = Value
        End Set
    End Property

#End Region


    Public Sub New(ByVal strCon As String)
        _bd = New BD(strCon)
    End Sub

#Region "Lista Blanca"
    ''' <summary>
    ''' The statement must be set with `SetSentencia` before `ObtenerDataset` runs it. Every column
    ''' and row of the table is returned.
    ''' </summary>
    Public Function grillaListaBlanca() As DataSet
        Dim Sql As String

        Sql = " select * from venEstacionamientoListaBlanca"

        _bd.SetSentencia(Sql)
        Return (_bd.ObtenerDataset())
    End Function

    Public Function grillaListaNegra() As DataSet
        Dim Sql As String

        Sql = " select * from venEstacionamientoListaNegra"

        _bd.SetSentencia(Sql)
        Return (_bd.ObtenerDataset())
    End Function

    ''' <summary>
    ''' The command is built from the current properties. For example, patente " AB'1 " and login
    ''' "op1" give sp_venEstInsertaListaBlanca  'AB''1',  '&lt;fecing&gt;',  'op1'. Any exception is
    ''' swallowed and reported as False.
    ''' </summary>
    Public Function guardarListaBlanca() As Boolean
        Dim Sql As String
        Try
            Sql = "sp_venEstInsertaListaBlanca "
            Sql = Sql & " '" & Trim(_patente).Replace("'", "''") & "'"
            ' The date is turned into text with the fixed sortable format (yyyy-MM-ddTHH:mm:ss), so
            ' it does not depend on the current culture.
            Sql = Sql & ",  '" & _fecing.ToString("s") & "'"
            Sql = Sql & ",  '" & Trim(_login).Replace("'", "''") & "'"
            ' The result of `EjecutarSQL` is ignored here. Only an exception makes this method
            ' return False.
            _bd.EjecutarSQL(Sql, False, True)
            Me._isondatabase = True
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same steps as `guardarListaBlanca`, but it calls the black list stored procedure.
    ''' </summary>
    Public Function guardarListaNegra() As Boolean
        Dim Sql As String
        Try
            Sql = "sp_venEstInsertaListaNegra "
            Sql = Sql & " '" & Trim(_patente).Replace("'", "''") & "'"
            Sql = Sql & ",  '" & _fecing.ToString("s") & "'"
            Sql = Sql & ",  '" & Trim(_login).Replace("'", "''") & "'"
            _bd.EjecutarSQL(Sql, False, True)
            Me._isondatabase = True
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The plate is not trimmed, so it must match the stored value exactly. A Nothing argument
    ''' makes `Replace` throw, and the method then returns False.
    ''' </summary>
    Public Function actualizarDescripcionListaBlanca(patente As String, descripcion As String) As Boolean
        Try
            Dim Sql As String = "UPDATE venEstacionamientoListaBlanca SET descripcion = '" & descripcion.Replace("'", "''") & "' WHERE patente = '" & patente.Replace("'", "''") & "'"
            _bd.EjecutarSQL(Sql, False, True)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function actualizarDescripcionListaNegra(patente As String, descripcion As String) As Boolean
        Try
            Dim Sql As String = "UPDATE venEstacionamientoListaNegra SET descripcion = '" & descripcion.Replace("'", "''") & "' WHERE patente = '" & patente.Replace("'", "''") & "'"
            _bd.EjecutarSQL(Sql, False, True)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Unlike the insert methods, there is no Try here. Exceptions reach the caller, and the
    ''' Boolean comes straight from `EjecutarSQL`.
    ''' </summary>
    Public Function BorrarListaBlanca() As Boolean
        Dim Sql As String

        Sql = " exec sp_VenEstEliminaListaBlanca "
        Sql = Sql & " '" & Replace(Me._patente, "'", "''") & "'"

        Return _bd.EjecutarSQL(Sql, False, True)
    End Function

    Public Function BorrarListaNegra() As Boolean
        Dim Sql As String

        Sql = " exec sp_VenEstEliminaListanegra "
        Sql = Sql & " '" & Replace(Me._patente, "'", "''") & "'"

        Return _bd.EjecutarSQL(Sql, False, True)
    End Function

#End Region
#Region "Lista Precios"

    Public Function grillaListaPrecios() As DataSet
        Dim Sql As String = "SELECT * FROM venEstacionamientoListaPrecios"
        _bd.SetSentencia(Sql)
        Return (_bd.ObtenerDataset())
    End Function

    ''' <summary>
    ''' The plate is trimmed and upper-cased, so " ab1 " is stored as 'AB1'. The date sent is
    ''' today's date as yyyy-MM-dd, not the `fecing` property. The integers go in unquoted, e.g.
    ''' ..., 3, 5000, ...
    ''' </summary>
    Public Function guardarListaPrecios(ByVal patente As String, ByVal descripcion As String, ByVal listaPrecios As Integer,
                                        ByVal topePago As Integer, ByVal login As String) As Boolean
        Try
            Dim sql As String = "sp_venEstInsertaListaPrecios"
            sql &= " '" & Trim(patente).ToUpper.Replace("'", "''") & "'"
            sql &= ", '" & descripcion.Replace("'", "''") & "'"
            sql &= ", " & listaPrecios
            sql &= ", " & topePago
            sql &= ", '" & Date.Now.ToString("yyyy-MM-dd") & "'"
            sql &= ", '" & Trim(login).Replace("'", "''") & "'"
            _bd.EjecutarSQL(sql, False, True)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The plate is neither trimmed nor upper-cased here. A lower-case argument will not match a
    ''' row written by `guardarListaPrecios`.
    ''' </summary>
    Public Function actualizarListaPrecios(ByVal patente As String, ByVal listaPrecios As Integer, ByVal topePago As Integer, ByVal descripcion As String) As Boolean
        Try
            Dim sql As String = "UPDATE venEstacionamientoListaPrecios SET listaPrecios = " & listaPrecios & ", topePago = " & topePago & ", descripcion = '" & descripcion.Replace("'", "''") & "' WHERE patente = '" & patente.Replace("'", "''") & "'"
            _bd.EjecutarSQL(sql, False, True)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes by the `patente` property, not by an argument. There is no Try, so failures
    ''' propagate to the caller.
    ''' </summary>
    Public Function BorrarListaPrecios() As Boolean
        Dim Sql As String = "DELETE FROM venEstacionamientoListaPrecios WHERE patente = '" & Replace(_patente, "'", "''") & "'"
        Return _bd.EjecutarSQL(Sql, False, True)
    End Function

    ''' <summary>
    ''' Writes to the list header table instead of the per-plate table. Every row with the given
    ''' `codlis` gets the new `topepagoest`.
    ''' </summary>
    Public Function actualizarTopeEncabezado(ByVal codlis As Integer, ByVal topePago As Integer) As Boolean
        Try
            Dim sql As String = "UPDATE venListaencabezadoRango SET topepagoest = " & topePago & " WHERE codlis = " & codlis
            _bd.EjecutarSQL(sql, False, True)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

End Class
