''' <summary>
''' Marks rows of pagodocumentos and Anticipos as posted to an accounting voucher within a date
''' range, and looks up voucher numbers. Callers set fechaini and fechafin, and the voucher type,
''' number and date in tcompro, ncompro and fcompro, before calling the update methods. BuscaCompro
''' tests whether a voucher is already referenced, and BuscaUltimoCompro finds the highest voucher
''' number of a type. Flags change from 'n' to 's', so rows already marked are not touched again.
''' All statements go through the shared BD helper.
''' </summary>
Public Class Clscentralizacion
    Dim _bd As BD
    Private _fechaini As DateTime
    Private _fechafin As DateTime
    Private _tipo As Integer
    ''' <summary>
    ''' tcompro and ncompro are stored as text but pass through CLng before use, so they must hold
    ''' numeric text. With non-numeric text, CLng throws: the update methods then return False and
    ''' BuscaCompro rethrows.
    ''' </summary>
    Private _tcompro As String
    Private _ncompro As String
    Private _fcompro As String

    Public Sub New(strCon As String)
        _bd = New BD(strCon)
    End Sub
    Public Property fechaini() As DateTime
        Get
            Return _fechaini
        End Get
        Set(ByVal value As DateTime)
            _fechaini = value
        End Set
    End Property
    Public Property fechafin() As DateTime
        Get
            Return _fechafin
        End Get
        Set(ByVal value As DateTime)
            _fechafin = value
        End Set
    End Property
    Public Property tipo() As Integer
        Get
            Return _tipo
        End Get
        Set(ByVal value As Integer)
            _tipo = value
        End Set
    End Property
    Public Property tcompro() As String
        Get
            Return _tcompro
        End Get
        Set(ByVal value As String)
            _tcompro = value
        End Set
    End Property

    Public Property ncompro() As String
        Get
            Return _ncompro
        End Get
        Set(ByVal value As String)
            _ncompro = value
        End Set
    End Property

    Public Property fcompro() As String
        Get
            Return _fcompro
        End Get
        Set(ByVal value As String)
            _fcompro = value
        End Set
    End Property

    ''' <summary>
    ''' Sets c and cexcedente to 's' for rows still marked c = 'n' in the range, leaving out tippag
    ''' 3 and 4. The DateTime values are written with the current culture's format and read back
    ''' with style 103, which expects day first.
    ''' </summary>
    Public Function update() As Boolean
        Try
            Dim Str As String = "update pagodocumentos "
            Str += " set c = 's' , cexcedente = 's' "
            ' Converting fechamov to text with style 103 and back drops its time part. A movement
            ' at 18:00 on the end date therefore still counts as on or before fechafin.
            Str &= " where convert(datetime,convert(nvarchar,dbo.pagodocumentos.fechamov,103),105) <= convert(datetime,'" & _fechafin & "',103)"
            Str &= " and   convert(datetime,convert(nvarchar,dbo.pagodocumentos.fechamov,103),105) >= convert(datetime,'" & _fechaini & "',103)"
            Str += " and c = 'n'"
            Str += " and tippag not in (3,4) "
            ' The Boolean from EjecutarSQL is not read: True is returned whenever no exception
            ' reaches this method.
            _bd.EjecutarSQL(Str, False, True)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True if any pagodocumentos row carries this voucher type and number in its first or
    ''' second voucher columns. Errors, including a CLng failure, propagate to the caller.
    ''' </summary>
    Public Function BuscaCompro() As Boolean
        Dim Str As String
        Dim Rs As SqlClient.SqlDataReader
        Try
            Str = " SELECT rut FROM pagodocumentos "
            Str &= "WHERE (comprocontable = " & CLng(_ncompro)
            Str &= "AND   tipocontable = " & CLng(_tcompro) & ")"
            Str &= "OR    (comprocontable2 = " & CLng(_ncompro)
            Str &= "AND   tipocontable2 = " & CLng(_tcompro) & ")"

            Rs = _bd.obtenerDatos(Str)
            If Rs.Read Then
                BuscaCompro = True
            Else
                BuscaCompro = False
            End If
            Rs.Close()
        Catch ex As Exception
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Runs five MAX subqueries in one row, over three voucher column sets in pagodocumentos and
    ''' two in Anticipos, all filtered by the given type. A NULL maximum leaves its variable at 0.
    ''' </summary>
    Public Function BuscaUltimoCompro(tipo As Integer) As Integer
        Dim Str As String
        Dim Rs As SqlClient.SqlDataReader = Nothing
        Dim comprocontable, comprocontable2, comprocontable3, comprocontable4, comprocontable5 As Integer
        Try
            Str = " SELECT (SELECT MAX(comprocontable) FROM pagodocumentos WHERE tipocontable = " & tipo & ") AS compro1,"
            Str &= " (SELECT MAX(comprocontable2) FROM pagodocumentos WHERE tipocontable2 = " & tipo & ") AS compro2,"
            Str &= " (SELECT MAX(comprocontable3) FROM pagodocumentos WHERE tipocontable3 = " & tipo & ") AS compro3,"
            Str &= " (SELECT MAX(comprocontable) FROM Anticipos WHERE tipocontable = " & tipo & ") AS compro4,"
            Str &= " (SELECT MAX(comprocontable3) FROM Anticipos WHERE tipocontable3 = " & tipo & ") AS compro5"
            Rs = _bd.obtenerDatos(Str)

            If Rs.Read Then
                If Not IsDBNull(Rs("compro1")) Then
                    comprocontable = Rs("compro1")
                End If
                If Not IsDBNull(Rs("compro2")) Then
                    comprocontable2 = Rs("compro2")
                End If
                If Not IsDBNull(Rs("compro3")) Then
                    comprocontable3 = Rs("compro3")
                End If
                If Not IsDBNull(Rs("compro4")) Then
                    comprocontable4 = Rs("compro4")
                End If
                If Not IsDBNull(Rs("compro5")) Then
                    comprocontable5 = Rs("compro5")
                End If
                ' A value that is strictly greater than the other four is returned directly. Ties
                ' and all-zero results fall through to the Else. For example, 7,7,3,0,0 has no
                ' strict winner and gives 7, while 0,0,0,0,0 gives 1.
                If comprocontable > comprocontable2 And comprocontable > comprocontable3 And comprocontable > comprocontable4 And comprocontable > comprocontable5 Then
                    BuscaUltimoCompro = comprocontable
                ElseIf comprocontable2 > comprocontable And comprocontable2 > comprocontable3 And comprocontable2 > comprocontable4 And comprocontable2 > comprocontable5 Then
                    BuscaUltimoCompro = comprocontable2
                ElseIf comprocontable3 > comprocontable And comprocontable3 > comprocontable2 And comprocontable3 > comprocontable4 And comprocontable3 > comprocontable5 Then
                    BuscaUltimoCompro = comprocontable3
                ElseIf comprocontable4 > comprocontable And comprocontable4 > comprocontable2 And comprocontable4 > comprocontable3 And comprocontable4 > comprocontable5 Then
                    BuscaUltimoCompro = comprocontable4
                ElseIf comprocontable5 > comprocontable And comprocontable5 > comprocontable2 And comprocontable5 > comprocontable3 And comprocontable5 > comprocontable4 Then
                    BuscaUltimoCompro = comprocontable5
                Else
                    BuscaUltimoCompro = Math.Max(1, Math.Max(comprocontable, Math.Max(comprocontable2, Math.Max(comprocontable3, Math.Max(comprocontable4, comprocontable5)))))
                End If
            Else
                BuscaUltimoCompro = 0
            End If
            Rs.Close()
        Catch ex As Exception
            BuscaUltimoCompro = 0
            If Rs IsNot Nothing Then Rs.Close()
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Sends two UPDATE statements in one batch. They stamp the third voucher columns and set
    ''' cdeposito to 's' for deposits with foliodep above 0, inside the range and still 'n'. The
    ''' dates are read with style 105, and fechadep keeps its time part in the comparison.
    ''' </summary>
    Public Function updatedepositos() As Boolean
        Dim Str As String
        Try
            Str = "UPDATE pagodocumentos SET cdeposito = 's' "
            Str &= ", comprocontable3 = " & CLng(_ncompro)
            Str &= ", fechacontable3 = '" & _fcompro.Replace("'", "''") & "'"
            Str &= ", tipocontable3 = " & CLng(_tcompro)
            Str &= " WHERE dbo.pagodocumentos.fechadep <= CONVERT(DATETIME,'" & fechafin & "',105)"
            Str &= " AND   dbo.pagodocumentos.fechadep >= CONVERT(DATETIME,'" & fechaini & "',105)"
            Str &= " AND  (dbo.pagodocumentos.cdeposito = 'n') "
            Str &= " AND  (dbo.pagodocumentos.tippag NOT IN (3, 4)) "
            Str &= " AND  (dbo.pagodocumentos.foliodep > 0) "
            Str &= "; "
            ' The Anticipos statement has no tippag filter. It uses the same voucher values as the
            ' pagodocumentos statement above.
            Str &= "UPDATE anticipos SET cdeposito = 's' "
            Str &= ", comprocontable3 = " & CLng(_ncompro)
            Str &= ", fechacontable3 = '" & _fcompro.Replace("'", "''") & "'"
            Str &= ", tipocontable3 = " & CLng(_tcompro)
            Str &= " WHERE dbo.anticipos.fechadep <= CONVERT(DATETIME,'" & fechafin & "',105)"
            Str &= " AND   dbo.anticipos.fechadep >= CONVERT(DATETIME,'" & fechaini & "',105)"
            Str &= " AND (Anticipos.foliodep > 0) "
            Str &= " AND (Anticipos.cdeposito = 'n')"


            _bd.EjecutarSQL(Str, False, True)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' When tipo is below 2, the range, tipo and voucher values are passed in order to
    ''' sp_Centralizacion_pagos_marca. Otherwise, rows with tippag 2 and cexcedente 'n' get the
    ''' voucher in the second column set. Either way, True means only that no exception occurred.
    ''' </summary>
    Public Function updatepagos() As Boolean
        Dim Str As String
        Try
            Str = Nothing
            If _tipo < 2 Then
                Str = "sp_Centralizacion_pagos_marca "
                Str &= "'" & fechaini & "'"
                Str &= ",'" & fechafin & "'"
                Str &= ", " & tipo
                Str &= ", " & CLng(ncompro)
                Str &= ", '" & fcompro.Replace("'", "''") & " '"
                Str &= ", " & CLng(tcompro)

            Else
                Str = "UPDATE pagodocumentos "
                Str &= " SET cexcedente = 's' "
                Str &= ", comprocontable2 = " & CLng(_ncompro)
                Str &= ", fechacontable2 = '" & _fcompro.Replace("'", "''") & "'"
                Str &= ", tipocontable2 = " & CLng(_tcompro)
                Str &= " WHERE dbo.pagodocumentos.fechapago <= CONVERT(DATETIME,'" & fechafin & "',105)"
                Str &= " AND   dbo.pagodocumentos.fechapago >= CONVERT(DATETIME,'" & fechaini & "',105)"
                Str &= " AND   dbo.pagodocumentos.tippag IN (2) "
                Str &= " AND   dbo.pagodocumentos.cexcedente = 'n'"
            End If
            _bd.EjecutarSQL(Str, False, True)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Passes the voucher type, voucher number and periodo to sp_Descentralizacion in that
    ''' positional order. Returns False only if building or running the statement throws.
    ''' </summary>
    Public Function ProcesaDesc(periodo As Integer) As Boolean
        Dim Str As String
        Try
            Str = "sp_Descentralizacion "
            Str &= CLng(_tcompro)
            Str &= ", " & CLng(_ncompro)
            Str &= ", " & periodo
            _bd.EjecutarSQL(Str, False, True)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
