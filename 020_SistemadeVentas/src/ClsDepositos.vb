''' <summary>
''' Holds the fields of one deposit and moves them between the object and the database by building
''' command text from those fields and running it through the single _bd made in the constructor.
''' The lookup methods run a query, read only the first row, copy each non-null column into its
''' field (leaving the old value when the column is null) and return True only when a row came back.
''' Callers must fill the key fields first: foliodep for BuscaDeposito; serie, bancodep and
''' numerodep for Leer; numerodep, bancodep and fechadep for Doctos_Deposito; detallecodbanco for
''' leedetallebanco. The write methods (Grabar, Borrar, actualizar) return True unless the call
''' throws, whether or not any row was affected.
''' </summary>
Public Class ClsDepositos
    Dim _serie As String
    Dim _banco As String
    Dim _fecha As String
    Dim _cuenta As Integer
    Dim _valor As Double
    Dim _rut As String
    Dim _digve As String
    Dim _glosa As String
    Dim _id As String
    ''' <summary>
    ''' Stored as text but exposed through the Integer property foliodep, so each get and set goes
    ''' through Visual Basic's implicit String/Integer conversion.
    ''' </summary>
    Dim _foliodep As String
    Dim _numerodep As String
    Dim _bancodep As String
    Dim _fechadep As String
    Dim _detallebanco As Integer
    Dim _detallecodbanco As Integer
    Dim _origen As Integer
    Dim _nomban As String
    Dim _bd As BD

    ''' <summary>
    ''' Every query and command in the class goes through this one _bd, built once from strCon.
    ''' </summary>
    Sub New(strCon As String)
        _bd = New BD(strCon)
    End Sub
    Public Property glosa() As String
        Get
            Return _glosa
        End Get
        Set(value As String)
            _glosa = value
        End Set
    End Property
    Public Property ID() As String
        Get
            Return _id
        End Get
        Set(value As String)
            _id = value
        End Set
    End Property
    Public Property digve() As String
        Get
            Return _digve
        End Get
        Set(value As String)
            _digve = value
        End Set
    End Property

    Public Property rut() As String
        Get
            Return _rut
        End Get
        Set(value As String)
            _rut = value
        End Set
    End Property

    Public Property valor() As Double
        Get
            Return _valor
        End Get
        Set(value As Double)
            _valor = value
        End Set
    End Property

    Public Property cuenta() As Integer
        Get
            Return _cuenta
        End Get
        Set(value As Integer)
            _cuenta = value
        End Set
    End Property
    Public Property foliodep() As Integer
        Get
            Return _foliodep
        End Get
        Set(value As Integer)
            _foliodep = value
        End Set
    End Property

    Public Property numerodep() As String
        Get
            Return _numerodep
        End Get
        Set(value As String)
            _numerodep = value
        End Set
    End Property

    Public Property bancodep() As String
        Get
            Return _bancodep
        End Get
        Set(value As String)
            _bancodep = value
        End Set
    End Property

    Public Property fechadep() As String
        Get
            Return _fechadep
        End Get
        Set(value As String)
            _fechadep = value
        End Set
    End Property
    Public Property serie() As String
        Get
            Return _serie
        End Get
        Set(value As String)
            _serie = value
        End Set
    End Property

    Public Property banco() As String
        Get
            Return _banco
        End Get
        Set(value As String)
            _banco = value
        End Set
    End Property
    Public Property nomban() As String
        Get
            Return _nomban
        End Get
        Set(value As String)
            _nomban = value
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

    Public Property detallebanco() As Integer
        Get
            Return _detallebanco
        End Get
        Set(value As Integer)
            _detallebanco = value
        End Set
    End Property

    Public Property detallecodbanco() As Integer
        Get
            Return _detallecodbanco
        End Get
        Set(value As Integer)
            _detallecodbanco = value
        End Set
    End Property

    Public Property origen() As Integer
        Get
            Return _origen
        End Get
        Set(value As Integer)
            _origen = value
        End Set
    End Property

    Public Function BuscaDeposito() As Boolean

        Try
            Dim strSql As String = " sp_cobBuscaDeposito "
            ' foliodep is appended without quotes, so a folio of 1234 produces "
            ' sp_cobBuscaDeposito 1234".
            strSql &= _foliodep
            Dim rs As SqlClient.SqlDataReader = _bd.obtenerDatos(strSql, 180)
            ' Only the first row is used; only numerodep, bancodep and fechadep are refreshed, so
            ' every other field keeps what the caller set.
            If rs.Read Then

                If Not IsDBNull(rs.Item("numerodep")) Then
                    _numerodep = CType(rs.Item("numerodep"), String)
                End If

                If Not IsDBNull(rs.Item("bancodep")) Then
                    _bancodep = CType(rs.Item("bancodep"), String)
                End If

                If Not IsDBNull(rs.Item("fechadep")) Then
                    _fechadep = CType(rs.Item("fechadep"), String)
                End If

                BuscaDeposito = True
            Else
                BuscaDeposito = False
            End If
            rs.Close()
        Catch ex As Exception
            ' Any exception, from the query or from a CType conversion, returns the same False as
            ' "no row found".
            BuscaDeposito = False
        End Try

    End Function


    Public Function Leer() As Boolean

        Try
            Dim strSql As String = " sp_depositos_sel "
            ' Each key is wrapped in single quotes with embedded quotes doubled, so a serie of O'B
            ' is sent as 'O''B'.
            strSql &= " '" & Replace(_serie, "'", "''") & "' "
            strSql &= " , '" & Replace(_bancodep, "'", "''") & "' "
            strSql &= " ,'" & Replace(_numerodep, "'", "''") & "' "
            Dim rs As SqlClient.SqlDataReader = _bd.obtenerDatos(strSql, 180)
            ' A found row overwrites the three key fields with the stored values and also loads
            ' cuenta, rut, digve, valor, glosa and id; fechadep, banco, fecha and nomban are not
            ' touched.
            If rs.Read Then

                If Not IsDBNull(rs.Item("serie")) Then
                    _serie = CType(rs.Item("serie"), String)
                End If

                If Not IsDBNull(rs.Item("numerodep")) Then
                    _numerodep = CType(rs.Item("numerodep"), String)
                End If

                If Not IsDBNull(rs.Item("bancodep")) Then
                    _bancodep = CType(rs.Item("bancodep"), String)
                End If

                If Not IsDBNull(rs.Item("cuenta")) Then
                    _cuenta = CType(rs.Item("cuenta"), Integer)
                End If

                If Not IsDBNull(rs.Item("rut")) Then
                    _rut = CType(rs.Item("rut"), String)
                End If

                If Not IsDBNull(rs.Item("digve")) Then
                    _digve = CType(rs.Item("digve"), String)
                End If

                If Not IsDBNull(rs.Item("valor")) Then
                    ' CType throws if the column cannot convert to Double, and the catch then
                    ' makes Leer return False even though a row was read.
                    _valor = CType(rs.Item("valor"), Double)
                End If

                If Not IsDBNull(rs.Item("glosa")) Then
                    _glosa = CType(rs.Item("glosa"), String)
                End If

                If Not IsDBNull(rs.Item("id")) Then
                    _id = CType(rs.Item("id"), String)
                End If

                Leer = True
            Else
                Leer = False
            End If
            rs.Close()
        Catch ex As Exception
            Leer = False
        End Try

    End Function

    ''' <summary>
    ''' Sets numerodep to an empty string and bancodep to 0 on the pagodocumentos row whose id
    ''' equals _id; it returns True even when no row matches.
    ''' </summary>
    Public Function actualizar() As Boolean
        Dim strSql As String
        Try
            strSql = "update pagodocumentos "
            strSql &= " set numerodep = ''"
            strSql &= " , bancodep = 0"
            strSql &= "where id = '" & Replace(_id, "'", "''") & "' "
            _bd.EjecutarSQL(strSql, False, True)
            actualizar = True
        Catch ex As Exception
            actualizar = False
        End Try

    End Function

    Function Grabar() As Boolean
        Dim strSql As String
        Try
            ' Arguments are positional, so the order of the lines below must match the parameter
            ' order of sp_depositos_ins: bancodep, numerodep, fechadep, origen, id, foliodep,
            ' serie, banco, fecha, rut.
            strSql = "sp_depositos_ins "
            strSql &= "'" & Replace(_bancodep, "'", "''") & "' "
            strSql &= " , '" & Replace(_numerodep, "'", "''") & "' "
            strSql &= " , '" & Replace(_fechadep, "'", "''") & "' "
            ' origen and foliodep go in unquoted as numbers; every other argument is a quoted
            ' string.
            strSql &= " , " & _origen
            strSql &= " , '" & Replace(_id, "'", "''") & "' "
            strSql &= " , " & _foliodep
            strSql &= " , '" & Replace(_serie, "'", "''") & "' "
            strSql &= " , '" & Replace(_banco, "'", "''") & "' "
            strSql &= " , '" & Replace(_fecha, "'", "''") & "' "
            strSql &= " , '" & Replace(_rut, "'", "''") & "' "
            _bd.EjecutarSQL(strSql, False, True)
            Grabar = True

        Catch ex As Exception
            Grabar = False
        End Try
    End Function

    Function Borrar() As Boolean
        Dim strsql As String
        Try
            ' The deletion is keyed by origen first and foliodep second, both unquoted.
            strsql = "sp_depositos_del "
            strsql &= _origen.ToString
            strsql &= " ," & _foliodep
            _bd.EjecutarSQL(strsql, False, True)
            Borrar = True
        Catch ex As Exception
            ' Unlike the other methods, a failure here also shows the exception message in a
            ' message box before returning False.
            MsgBox(ex.Message)
            Borrar = False
        End Try
    End Function

    ''' <summary>Documents of the deposit; -1 when the query fails.</summary>
    Public Function Doctos_Deposito() As Integer

        Try
            ' Keyed by numerodep, bancodep and fechadep; when no row comes back or cantidad is
            ' null, nothing is assigned, so the function returns Integer's default of 0, which is
            ' distinct from the -1 returned on an exception.
            Dim strSql As String = " sp_doctos_deposito "
            strSql &= "'" & Replace(_numerodep, "'", "''") & "' "
            strSql &= " , '" & Replace(_bancodep, "'", "''") & "' "
            strSql &= " , '" & Replace(_fechadep, "'", "''") & "'"
            Dim rs As SqlClient.SqlDataReader = _bd.obtenerDatos(strSql, 180)
            If rs.Read Then
                If Not IsDBNull(rs.Item("cantidad")) Then
                    ' The Object from the reader is converted implicitly to the Integer return
                    ' value.
                    Doctos_Deposito = rs.Item("cantidad")
                End If
            End If
            rs.Close()
        Catch ex As Exception
            Doctos_Deposito = -1
        End Try
    End Function

    Public Function leedetallebanco() As Boolean

        Try
            ' detallecodbanco is an Integer, so it is concatenated without quotes; a code of 7
            ' gives "... where codban = 7".
            Dim strSql As String = " SELECT ndepositos FROM cobMisBancos where codban = " & _detallecodbanco
            Dim rs As SqlClient.SqlDataReader = _bd.obtenerDatos(strSql, 180)
            If rs.Read Then

                If Not IsDBNull(rs.Item("ndepositos")) Then
                    ' ndepositos is copied into detallebanco only when a row exists and the column
                    ' is not null.
                    _detallebanco = CType(rs.Item("ndepositos"), Integer)
                End If


                leedetallebanco = True
            Else
                leedetallebanco = False
            End If
            rs.Close()
        Catch ex As Exception
            leedetallebanco = False
        End Try

    End Function
End Class
