''' <summary>
''' Loads and saves one set of accounting parameters: segment lengths for two account charts,
''' numbering, period, month, a date, default purchase and sales account codes, and a set of
''' per-year month flags. Leer fills the fields from the first row of conParametros and records
''' whether a row was found; Grabar uses that record to choose between UPDATE and INSERT.
''' Leer_Periodo and Grabar_Periodo work the same way on ConPeriodos, keyed by agno, using their own
''' flag. Each statement is built as text: numbers and 1/0 flags are placed bare, and every string
''' goes through SqlTexto inside single quotes. Call each read before its write, since a new
''' instance starts with both flags False and would insert.
''' </summary>
Public Class ClsParametrosCon

    Private _largo_Nat As Int32
    Private _largo_Nat_IFRS As Int32

    '*********************************************
    '*                CUENTAS DE CHILE GAPP      *
    '*********************************************
    'Largo Clasificador
    Private _largo_Cla As Int32

    Public Overridable Property Largo_cla() As Int32
        Get
            Return _largo_Cla
        End Get
        Set(ByVal value As Int32)
            _largo_Cla = value
        End Set
    End Property

    'Largo Sub ClasIficador
    Private _largo_Sub As Int32

    Public Overridable Property Largo_sub() As Int32
        Get
            Return _largo_Sub
        End Get
        Set(ByVal value As Int32)
            _largo_Sub = value
        End Set
    End Property

    'Largo Cuenta
    Private _largo_Cta As Int32

    Public Overridable Property Largo_cta() As Int32
        Get
            Return _largo_Cta
        End Get
        Set(ByVal value As Int32)
            _largo_Cta = value
        End Set
    End Property
    '*********************************************
    '*                CUENTAS DE CHILE IFRS      *
    '*********************************************
    'Largo Clasificador
    Private _largo_Cla_IFRS As Int32

    Public Overridable Property Largo_cla_IFRS() As Int32
        Get
            Return _largo_Cla_IFRS
        End Get
        Set(ByVal value As Int32)
            _largo_Cla_IFRS = value
        End Set
    End Property

    'Largo Sub ClasIficador
    Private _largo_Sub_IFRS As Int32

    Public Overridable Property Largo_sub_IFRS() As Int32
        Get
            Return _largo_Sub_IFRS
        End Get
        Set(ByVal value As Int32)
            _largo_Sub_IFRS = value
        End Set
    End Property

    'Largo Cuenta
    Private _largo_Cta_IFRS As Int32

    Public Overridable Property Largo_cta_IFRS() As Int32
        Get
            Return _largo_Cta_IFRS
        End Get
        Set(ByVal value As Int32)
            _largo_Cta_IFRS = value
        End Set
    End Property

    ''' <summary>
    ''' Written bare as a number in both branches of Grabar.
    ''' </summary>
    Private _foliacion As Int32


    Public Overridable Property Foliacion() As Int32
        Get
            Return _foliacion
        End Get
        Set(ByVal value As Int32)
            _foliacion = Value
        End Set
    End Property

    ''' <summary>
    ''' Leer loads the version column into this field, but neither branch of Grabar writes it, so a
    ''' value set here stays in memory only.
    ''' </summary>
    Private _version As String

    Public Overridable Property Version() As String
        Get
            Return _version
        End Get
        Set(ByVal Value As String)
            _version = Value
        End Set
    End Property

    ''' <summary>
    ''' Periodo and Mes come from conParametros through Leer and are saved by Grabar. Leer_Periodo
    ''' does not use them; it selects by agno, which the caller fills separately.
    ''' </summary>
    Private _periodo As Int32

    Public Overridable Property Periodo() As Int32
        Get
            Return _periodo
        End Get
        Set(ByVal Value As Int32)
            _periodo = Value
        End Set
    End Property

    Private _mes As Int32

    Public Overridable Property Mes() As Int32
        Get
            Return _mes
        End Get
        Set(ByVal Value As Int32)
            _mes = Value
        End Set
    End Property

    ''' <summary>
    ''' Integer column, so Grabar writes it without quotes, unlike Fecha.
    ''' </summary>
    Private _fechaFija As Int32

    Public Overridable Property FechaFija() As Int32
        Get
            Return _fechaFija
        End Get
        Set(ByVal Value As Int32)
            _fechaFija = Value
        End Set
    End Property

    ''' <summary>
    ''' Held as text. Setting Fecha converts the Date to a string in the current culture's format,
    ''' and reading it converts back. Grabar writes that same text into the varchar column, and
    ''' Leer reads it back as written.
    ''' </summary>
    Private _fecha As String

    Public Overridable Property Fecha() As Date
        Get
            Return _fecha
        End Get
        Set(ByVal Value As Date)
            _fecha = Value
        End Set
    End Property
    'para inserts las DEFAULT ----------------------------
    Private _afedefcompra As String

    ''' <summary>
    ''' The purchase defaults from here through TotDefcompra are loaded by Leer but written only by
    ''' the UPDATE branch of Grabar. They reach the table only once a row exists and has been read,
    ''' or a first insert has succeeded.
    ''' </summary>
    Public Overridable Property Afedefcompra() As String
        Get
            Return _afedefcompra
        End Get
        Set(ByVal Value As String)
            _afedefcompra = Value
        End Set
    End Property

    Private _exedefcompra As String

    Public Overridable Property Exedefcompra() As String
        Get
            Return _exedefcompra
        End Get
        Set(ByVal Value As String)
            _exedefcompra = Value
        End Set
    End Property

    Private _ivadefcompra As String

    Public Overridable Property Ivadefcompra() As String
        Get
            Return _ivadefcompra
        End Get
        Set(ByVal Value As String)
            _ivadefcompra = Value
        End Set
    End Property

    Private _adidefcompra As String

    Public Overridable Property Adidefcompra() As String
        Get
            Return _adidefcompra
        End Get
        Set(ByVal Value As String)
            _adidefcompra = Value
        End Set
    End Property

    Private _espdefcompra As String

    Public Overridable Property Espdefcompra() As String
        Get
            Return _espdefcompra
        End Get
        Set(ByVal Value As String)
            _espdefcompra = Value
        End Set
    End Property

    Private _retdefcompra As String

    Public Overridable Property Retdefcompra() As String
        Get
            Return _retdefcompra
        End Get
        Set(ByVal Value As String)
            _retdefcompra = Value
        End Set
    End Property

    Private _recdefcompra As String

    Public Overridable Property Recdefcompra() As String
        Get
            Return _recdefcompra
        End Get
        Set(ByVal Value As String)
            _recdefcompra = Value
        End Set
    End Property

    Private _totDefcompra As String

    Public Overridable Property TotDefcompra() As String
        Get
            Return _totDefcompra
        End Get
        Set(ByVal Value As String)
            _totDefcompra = Value
        End Set
    End Property


    ''' <summary>
    ''' The sales defaults from here through TotDefventa follow the same rule as the purchase ones:
    ''' Leer reads them and only Grabar's UPDATE writes them.
    ''' </summary>
    Private _afedefventa As String

    Public Overridable Property Afedefventa() As String
        Get
            Return _afedefventa
        End Get
        Set(ByVal Value As String)
            _afedefventa = Value
        End Set
    End Property

    Private _exedefventa As String

    Public Overridable Property Exedefventa() As String
        Get
            Return _exedefventa
        End Get
        Set(ByVal Value As String)
            _exedefventa = Value
        End Set
    End Property


    Private _ivadefventa As String

    Public Overridable Property Ivadefventa() As String
        Get
            Return _ivadefventa
        End Get
        Set(ByVal Value As String)
            _ivadefventa = Value
        End Set
    End Property

    Private _adidefventa As String

    Public Overridable Property Adidefventa() As String
        Get
            Return _adidefventa
        End Get
        Set(ByVal Value As String)
            _adidefventa = Value
        End Set
    End Property

    Private _espdefventa As String

    Public Overridable Property Espdefventa() As String
        Get
            Return _espdefventa
        End Get
        Set(ByVal Value As String)
            _espdefventa = Value
        End Set
    End Property

    Private _retdefventa As String

    Public Overridable Property Retdefventa() As String
        Get
            Return _retdefventa
        End Get
        Set(ByVal Value As String)
            _retdefventa = Value
        End Set
    End Property

    Private _recdefventa As String

    Public Overridable Property Recdefventa() As String
        Get
            Return _recdefventa
        End Get
        Set(ByVal Value As String)
            _recdefventa = Value
        End Set
    End Property

    Private _totDefventa As String

    Public Overridable Property TotDefventa() As String
        Get
            Return _totDefventa
        End Get
        Set(ByVal Value As String)
            _totDefventa = Value
        End Set
    End Property

    ''' <summary>
    ''' Also saved only in the UPDATE branch of Grabar; the INSERT column list does not include it.
    ''' </summary>
    Private _cyvconiva As String

    Public Overridable Property cyvconiva() As String
        Get
            Return _cyvconiva
        End Get
        Set(ByVal Value As String)
            _cyvconiva = Value
        End Set
    End Property

'cta plan de centralizacion
    Private _ctacentralizacion As String

    ''' <summary>
    ''' Saved only through Grabar's UPDATE, like the default account fields.
    ''' </summary>
    Public Overridable Property ctacentralizacion() As String
        Get
            Return _ctacentralizacion
        End Get
        Set(ByVal Value As String)
            _ctacentralizacion = Value
        End Set
    End Property

    'Control Periodo
    Private _agno As String
    ''' <summary>
    ''' Key of the ConPeriodos row, compared as quoted text. Set it before calling Leer_Periodo or
    ''' Grabar_Periodo: both put it in the WHERE clause or VALUES list.
    ''' </summary>
    Public Property agno() As String
        Get
            Return _agno
        End Get
        Set(ByVal value As String)
            _agno = value
        End Set
    End Property

    Private _mes01 As Boolean
    ''' <summary>
    ''' Each of mes01 to mes12 maps to the column of the same name in ConPeriodos. Leer_Periodo
    ''' loads it, and Grabar_Periodo writes it as 1 for True or 0 for False.
    ''' </summary>
    Public Property mes01() As Boolean
        Get
            Return _mes01
        End Get
        Set(ByVal value As Boolean)
            _mes01 = value
        End Set
    End Property

    Private _mes02 As Boolean
    Public Property mes02() As Boolean
        Get
            Return _mes02
        End Get
        Set(ByVal value As Boolean)
            _mes02 = value
        End Set
    End Property

    Private _mes03 As Boolean
    Public Property mes03() As Boolean
        Get
            Return _mes03
        End Get
        Set(ByVal value As Boolean)
            _mes03 = value
        End Set
    End Property

    Private _mes04 As Boolean
    Public Property mes04() As Boolean
        Get
            Return _mes04
        End Get
        Set(ByVal value As Boolean)
            _mes04 = value
        End Set
    End Property

    Private _mes05 As Boolean
    Public Property mes05() As Boolean
        Get
            Return _mes05
        End Get
        Set(ByVal value As Boolean)
            _mes05 = value
        End Set
    End Property

    Private _mes06 As Boolean
    Public Property mes06() As Boolean
        Get
            Return _mes06
        End Get
        Set(ByVal value As Boolean)
            _mes06 = value
        End Set
    End Property

    Private _mes07 As Boolean
    Public Property mes07() As Boolean
        Get
            Return _mes07
        End Get
        Set(ByVal value As Boolean)
            _mes07 = value
        End Set
    End Property

    Private _mes08 As Boolean
    Public Property mes08() As Boolean
        Get
            Return _mes08
        End Get
        Set(ByVal value As Boolean)
            _mes08 = value
        End Set
    End Property

    Private _mes09 As Boolean
    Public Property mes09() As Boolean
        Get
            Return _mes09
        End Get
        Set(ByVal value As Boolean)
            _mes09 = value
        End Set
    End Property

    Private _mes10 As Boolean
    Public Property mes10() As Boolean
        Get
            Return _mes10
        End Get
        Set(ByVal value As Boolean)
            _mes10 = value
        End Set
    End Property

    Private _mes11 As Boolean
    Public Property mes11() As Boolean
        Get
            Return _mes11
        End Get
        Set(ByVal value As Boolean)
            _mes11 = value
        End Set
    End Property

    Private _mes12 As Boolean
    Public Property mes12() As Boolean
        Get
            Return _mes12
        End Get
        Set(ByVal value As Boolean)
            _mes12 = value
        End Set
    End Property

    Private _cred_proporcional As String

    ''' <summary>
    ''' Read by Leer and saved only by the UPDATE branch of Grabar.
    ''' </summary>
    Public Property cred_proporcional() As String
        Get
            Return _cred_proporcional
        End Get
        Set(ByVal value As String)
            _cred_proporcional = value
        End Set
    End Property


    ''' <summary>
    ''' Created once in the constructor from the connection string. All four database methods issue
    ''' their statements through this one instance.
    ''' </summary>
    Private _bd As BD
    ''' <summary>
    ''' True after Leer reads a row or after Grabar succeeds, and False after a failed or empty Leer
    ''' or a failed Grabar. It decides whether Grabar issues UPDATE or INSERT.
    ''' </summary>
    Private _isondatabase As Boolean
    ''' <summary>
    ''' Set by Leer_Periodo and by a successful Grabar_Periodo. It decides whether Grabar_Periodo
    ''' updates or inserts the row for agno.
    ''' </summary>
    Private _periodoEnBd As Boolean

    ''' <summary>
    ''' Instances are built only from a connection string; no data is read until Leer or
    ''' Leer_Periodo is called.
    ''' </summary>
    Public Sub New(ByVal strCon As String)
        _bd = New BD(strCon)
    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value stays inside its quoted SQL literal. For example, a'b
    ''' becomes a''b, and the statement then holds 'a''b', which the database reads back as a'b.
    ''' </summary>
    Private Shared Function SqlTexto(ByVal valor As String) As String
        Return Replace(valor, "'", "''")
    End Function

    Public Function Leer() As Boolean
        ' The flag is cleared first, so a read that gets no row, or no reader at all, makes the
        ' next Grabar insert rather than update.
        _isondatabase = False
        Dim resultado = False
        ' No filter and no ordering: the table is expected to hold one parameter row, and only the
        ' first row returned is used.
        Dim sql = " SELECT * FROM conParametros "
        Dim rs = _bd.obtenerDatos(sql, 180)
        ' When no reader comes back, the method returns False with the flag still cleared and
        ' fields unchanged.
        If Not IsNothing(rs) Then

            ' One Read only. Any further rows are ignored.
            If rs.Read Then
                ' Each column is checked for DBNull before it is assigned. A null column leaves
                ' its field as it was: zero or Nothing on a new instance, or the value from an
                ' earlier read or set.
                If Not IsDBNull(rs("largo_Cla")) Then
                    _largo_Cla = (rs("largo_Cla"))
                End If
                If Not IsDBNull(rs("largo_Sub")) Then
                    _largo_Sub = rs("largo_Sub")
                End If
                If Not IsDBNull(rs("largo_Cta")) Then
                    _largo_Cta = rs("largo_Cta")
                End If
                If Not IsDBNull(rs("largo_Cla_IFRS")) Then
                    _largo_Cla_IFRS = (rs("largo_Cla_IFRS"))
                End If
                If Not IsDBNull(rs("largo_Sub_IFRS")) Then
                    _largo_Sub_IFRS = rs("largo_Sub_IFRS")
                End If
                If Not IsDBNull(rs("largo_Cta_IFRS")) Then
                    _largo_Cta_IFRS = rs("largo_Cta_IFRS")
                End If
                If Not IsDBNull(rs("foliacion")) Then
                    _foliacion = rs("foliacion")
                End If
                ' The fecha column is stored straight into the string field, so whatever text the
                ' column holds is what the Fecha getter later converts to a Date.
                If Not IsDBNull(rs("fecha")) Then
                    _fecha = rs("fecha")
                End If
                If Not IsDBNull(rs("fechaFija")) Then
                    _fechaFija = rs("fechaFija")
                End If
                If Not IsDBNull(rs("periodo")) Then
                    _periodo = rs("periodo")
                End If
                If Not IsDBNull(rs("mes")) Then
                    _mes = rs("mes")
                End If
                If Not IsDBNull(rs("version")) Then
                    _version = rs("version")
                End If
                If Not IsDBNull(rs("Afedefcompra")) Then
                    _afedefcompra = rs("Afedefcompra")
                End If
                If Not IsDBNull(rs("exedefcompra")) Then
                    _exedefcompra = rs("exedefcompra")
                End If
                If Not IsDBNull(rs("ivadefcompra")) Then
                    _ivadefcompra = rs("ivadefcompra")
                End If
                If Not IsDBNull(rs("adidefcompra")) Then
                    _adidefcompra = rs("adidefcompra")
                End If
                If Not IsDBNull(rs("espdefcompra")) Then
                    _espdefcompra = rs("espdefcompra")
                End If
                If Not IsDBNull(rs("retdefcompra")) Then
                    _retdefcompra = rs("retdefcompra")
                End If
                If Not IsDBNull(rs("recdefcompra")) Then
                    _recdefcompra = rs("recdefcompra")
                End If
                If Not IsDBNull(rs("totdefcompra")) Then
                    _totDefcompra = rs("totdefcompra")
                End If
                If Not IsDBNull(rs("Afedefventa")) Then
                    _afedefventa = rs("Afedefventa")
                End If
                If Not IsDBNull(rs("exedefventa")) Then
                    _exedefventa = rs("exedefventa")
                End If
                If Not IsDBNull(rs("ivadefventa")) Then
                    _ivadefventa = rs("ivadefventa")
                End If
                If Not IsDBNull(rs("adidefventa")) Then
                    _adidefventa = rs("adidefventa")
                End If
                If Not IsDBNull(rs("espdefventa")) Then
                    _espdefventa = rs("espdefventa")
                End If
                If Not IsDBNull(rs("retdefventa")) Then
                    _retdefventa = rs("retdefventa")
                End If
                If Not IsDBNull(rs("recdefventa")) Then
                    _recdefventa = rs("recdefventa")
                End If
                If Not IsDBNull(rs("totdefventa")) Then
                    _totDefventa = rs("totdefventa")
                End If
                If Not IsDBNull(rs("cyvconiva")) Then
                    _cyvconiva = rs("cyvconiva")
                End If
                If Not IsDBNull(rs("ctacentralizacion")) Then
                    _ctacentralizacion = rs("ctacentralizacion")
                End If
                If Not IsDBNull(rs("cred_proporcional")) Then
                    _cred_proporcional = rs("cred_proporcional")
                End If
                ' Success and the on-database flag are set only after every field has been copied.
                ' If any assignment throws before this point, both stay False.
                resultado = True
                _isondatabase = True
            End If
            rs.Close()
            ' The connection is closed here, whether or not a row was read.
            _bd.CerrarBD()
        End If
        Return resultado
    End Function

    Public Function Fecha_Server() As Boolean
        Return False
    End Function

    Public Function Existen_Cuentas() As Boolean
        Return False
    End Function

    Public Function Existen_Cuentas_IFRS() As Boolean
        Return False
    End Function

    Public Function Grabar() As Boolean
        Dim resultado As Boolean
        Dim strSql = ""

        ' The branch follows the last Leer or Grabar outcome, not a fresh check of the table.
        If _isondatabase Then
            ' The UPDATE has no WHERE clause, so it writes every column listed here to all rows of
            ' conParametros. It carries the numeric lengths and counters bare and every text field
            ' quoted through SqlTexto.
            strSql = strSql &
                    "   Update conParametros " &
                    "   SET largo_cla = " & _largo_Cla &
                    "   ,largo_sub =  " & _largo_Sub &
                    "   ,largo_cta =  " & _largo_Cta &
                    "   ,largo_cla_IFRS =  " & _largo_Cla_IFRS &
                    "   ,largo_sub_IFRS =  " & _largo_Sub_IFRS &
                    "   ,largo_cta_IFRS =  " & _largo_Cta_IFRS &
                    "   ,foliacion =  " & _foliacion &
                    "   ,periodo =  " & _periodo &
                    "   ,mes =  " & _mes &
                    "   ,fechaFija =  " & _fechaFija &
                    "   ,fecha = '" & SqlTexto(_fecha) & "'" &
                    "   ,Afedefcompra = '" & SqlTexto(_afedefcompra) & "'" &
                    "   ,exedefcompra = '" & SqlTexto(_exedefcompra) & "'" &
                    "   ,ivadefcompra = '" & SqlTexto(_ivadefcompra) & "'" &
                    "   ,adidefcompra = '" & SqlTexto(_adidefcompra) & "'" &
                    "   ,espdefcompra = '" & SqlTexto(_espdefcompra) & "'" &
                    "   ,retdefcompra = '" & SqlTexto(_retdefcompra) & "'" &
                    "   ,recdefcompra = '" & SqlTexto(_recdefcompra) & "'" &
                    "   ,totdefcompra = '" & SqlTexto(_totDefcompra) & "'" &
                    "   ,Afedefventa = '" & SqlTexto(_afedefventa) & "'" &
                    "   ,exedefventa = '" & SqlTexto(_exedefventa) & "'" &
                    "   ,ivadefventa = '" & SqlTexto(_ivadefventa) & "'" &
                    "   ,adidefventa = '" & SqlTexto(_adidefventa) & "'" &
                    "   ,espdefventa = '" & SqlTexto(_espdefventa) & "'" &
                    "   ,retdefventa = '" & SqlTexto(_retdefventa) & "'" &
                    "   ,recdefventa = '" & SqlTexto(_recdefventa) & "'" &
                    "   ,totdefventa = '" & SqlTexto(_totDefventa) & "'" &
                    "   ,cyvconiva = '" & SqlTexto(_cyvconiva) & "'" &
                    "   ,ctacentralizacion = '" & SqlTexto(_ctacentralizacion) & "'" &
                    "   ,cred_proporcional = '" & SqlTexto(_cred_proporcional) & "'"
        Else
            ' The INSERT names only the six lengths, foliacion, periodo, mes, fechaFija and fecha.
            ' The default account codes, cyvconiva, ctacentralizacion and cred_proporcional are
            ' left to the table and are saved only by a later UPDATE. For example, if Largo_cla is
            ' 1 and Largo_sub is 2, VALUES begins with 1,2 and no quotes.
            strSql = strSql &
                    "   INSERT INTO conParametros" &
                    "  (largo_cla" &
                    "   ,largo_sub" &
                    "   ,largo_cta" &
                    " , largo_cla_IFRS" &
                    "   ,largo_sub_IFRS" &
                    "   ,largo_cta_IFRS" &
                    "   ,foliacion" &
                    "   ,periodo" &
                    "   ,mes" &
                    "   ,fechaFija" &
                    "   ,fecha)" &
                    "     VALUES(" &
                    "         " & _largo_Cla &
                     "         ," & _largo_Sub &
                     "         ," & _largo_Cta &
                   "         ," & _largo_Cla_IFRS &
                     "         ," & _largo_Sub_IFRS &
                     "         ," & _largo_Cta_IFRS &
                     "         ," & _foliacion &
                     "         ," & _periodo &
                     "         ," & _mes &
                     "         ," & _fechaFija &
                     "         ,'" & SqlTexto(_fecha) & "')"
        End If

        ' The Boolean result of the execution is both the return value and the new on-database
        ' flag.
        resultado = _bd.EjecutarSQL(strSql, False, True)
        ' A failure resets the flag even when a row was read before, so the next Grabar call tries
        ' an INSERT instead of an UPDATE.
        _isondatabase = resultado
        Return resultado
    End Function

    '2018 02 13 control de periodo 1.5.8.96
    Public Function Leer_Periodo() As Boolean
        'solo leera mes de periodo 
        'periodo se lee desde parametros

        Dim resultado As Boolean


        ' The year is quoted and passed through SqlTexto. With agno unset, the comparison uses
        ' whatever text the concatenation produces for Nothing.
        Dim sql As String

        sql = " SELECT * FROM ConPeriodos WHERE año = '" & SqlTexto(_agno) & "'"

        Dim rs As SqlClient.SqlDataReader
        ' Unlike Leer, this method calls Read on the result without first checking it for Nothing.
        rs = _bd.obtenerDatos(sql, 180)

        If rs.Read = True Then
            ' As in Leer, a null month column keeps the flag's previous value instead of setting
            ' it to False.
            If Not IsDBNull(rs("mes01")) Then _mes01 = rs("mes01")
            If Not IsDBNull(rs("mes02")) Then _mes02 = rs("mes02")
            If Not IsDBNull(rs("mes03")) Then _mes03 = rs("mes03")
            If Not IsDBNull(rs("mes04")) Then _mes04 = rs("mes04")
            If Not IsDBNull(rs("mes05")) Then _mes05 = rs("mes05")
            If Not IsDBNull(rs("mes06")) Then _mes06 = rs("mes06")
            If Not IsDBNull(rs("mes07")) Then _mes07 = rs("mes07")
            If Not IsDBNull(rs("mes08")) Then _mes08 = rs("mes08")
            If Not IsDBNull(rs("mes09")) Then _mes09 = rs("mes09")
            If Not IsDBNull(rs("mes10")) Then _mes10 = rs("mes10")
            If Not IsDBNull(rs("mes11")) Then _mes11 = rs("mes11")
            If Not IsDBNull(rs("mes12")) Then _mes12 = rs("mes12")

            ' This flag records whether a ConPeriodos row exists for the year. It is kept apart
            ' from the one Leer sets, and picks the branch Grabar_Periodo takes.
            _periodoEnBd = True
            resultado = True
        Else
            ' With no row for the year, the month flags are left untouched. The values the caller
            ' set, or those from an earlier year, are what Grabar_Periodo then inserts.
            _periodoEnBd = False
            resultado = False
        End If
        ' Only the reader is closed here; unlike Leer, this method does not call CerrarBD
        ' afterwards.
        rs.Close()

        Return resultado

    End Function

    Public Function Grabar_Periodo() As Boolean
        ' 20180124 control de periodo
        'Esta función direcciona por un lado al update o al insert
        'según _periodoEnBd

        Dim resultado As Boolean
        Dim sql As String

        ' Chooses UPDATE when Leer_Periodo found the year's row or a previous save succeeded, and
        ' INSERT otherwise.
        If _periodoEnBd Then

            sql = " UPDATE ConPeriodos "
            ' IIf turns each Boolean into the literal 1 or 0, so the column receives a bit value.
            ' For example, with mes01 True and mes02 False, the SET list begins mes01 = 1, mes02 =
            ' 0.
            sql += " SET    mes01 = " & IIf(_mes01, "1", "0")
            sql += ",          mes02 = " & IIf(_mes02, "1", "0")
            sql += ",          mes03 = " & IIf(_mes03, "1", "0")
            sql += ",          mes04 = " & IIf(_mes04, "1", "0")
            sql += ",          mes05 = " & IIf(_mes05, "1", "0")
            sql += ",          mes06 = " & IIf(_mes06, "1", "0")
            sql += ",          mes07 = " & IIf(_mes07, "1", "0")
            sql += ",          mes08 = " & IIf(_mes08, "1", "0")
            sql += ",          mes09 = " & IIf(_mes09, "1", "0")
            sql += ",          mes10 = " & IIf(_mes10, "1", "0")
            sql += ",          mes11 = " & IIf(_mes11, "1", "0")
            sql += ",          mes12 = " & IIf(_mes12, "1", "0")
            ' The modifying user is taken from login_id, which this class reads but does not set,
            ' and is quoted through SqlTexto.
            sql += ",          logmod = '" & SqlTexto(login_id) & "'"
            ' The date is written as the short-date text of the current culture inside quotes, so
            ' the column receives whatever form that culture produces.
            sql += ",          fecmod = '" & Now.ToShortDateString & "'"

            ' Only the row whose año matches agno is updated. If no such row exists, the statement
            ' changes nothing.
            sql += " WHERE año = '" & SqlTexto(_agno) & "'"
        Else
            'inserta
            sql = " INSERT INTO ConPeriodos ( "
            ' The year comes first in the column list, to match the first value in VALUES.
            sql += "        año "
            sql += "       ,mes01 "
            sql += "       ,mes02 "
            sql += "       ,mes03 "
            sql += "       ,mes04 "
            sql += "       ,mes05 "
            sql += "       ,mes06 "
            sql += "       ,mes07 "
            sql += "       ,mes08 "
            sql += "       ,mes09 "
            sql += "       ,mes10 "
            sql += "       ,mes11 "
            sql += "       ,mes12 "
            sql += ",          loging "
            sql += ",          fecing "
            sql += ",          logmod "
            sql += ",          fecmod "
            sql += ")"
            sql += " VALUES ( "

            ' The values follow the column order above: year, the twelve month flags, then
            ' creating user, creating date, modifying user and modifying date.
            sql += "          '" & SqlTexto(_agno) & "'"
            sql += "         ," & IIf(_mes01, "1", "0")
            sql += "         ," & IIf(_mes02, "1", "0")
            sql += "         ," & IIf(_mes03, "1", "0")
            sql += "         ," & IIf(_mes04, "1", "0")
            sql += "         ," & IIf(_mes05, "1", "0")
            sql += "         ," & IIf(_mes06, "1", "0")
            sql += "         ," & IIf(_mes07, "1", "0")
            sql += "         ," & IIf(_mes08, "1", "0")
            sql += "         ," & IIf(_mes09, "1", "0")
            sql += "         ," & IIf(_mes10, "1", "0")
            sql += "         ," & IIf(_mes11, "1", "0")
            sql += "         ," & IIf(_mes12, "1", "0")
            ' On insert, the creating and modifying columns both get the same user and the same
            ' short date.
            sql += ",          '" & SqlTexto(login_id) & "'"
            sql += ",          '" & Now.ToShortDateString & "'"
            sql += ",          '" & SqlTexto(login_id) & "'"
            sql += ",          '" & Now.ToShortDateString & "'"
            sql += " )"

        End If

        ' The statement text is the same for update and insert, apart from the branch chosen by
        ' _periodoEnBd.
        resultado = _bd.EjecutarSQL(sql, False, True)
        ' Only success sets the flag, so the next call updates the new row. A failure leaves the
        ' flag as it was, unlike Grabar, which copies the result into its flag either way.
        If resultado Then _periodoEnBd = True
        Return resultado

    End Function

End Class
