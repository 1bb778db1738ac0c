' Holds the values of one accounting detail line and saves it by building a single call to the
' stored procedure sp_cyvGrabar_Detalle as a text command. The constructor creates the BD object
' from a connection string, callers fill the properties, then call Grabar, which reads the fields,
' turns each into an SQL literal in a fixed position and runs the command through that BD object.
' FechaSql formats the three dates Grabar sends. No property reaches the database until Grabar
' runs.
Imports Sistema_de_Ventas.clases

Public Class ClscyvDetalle

#Region "Atributos"

    ''' <summary>
    ''' Created once per instance in the constructor; every Grabar call on this object runs through
    ''' it.
    ''' </summary>
    Private _bd As BD
    Private _isondatabase As Boolean
    Private _tipo_ingreso As Integer
    Private _correlativo As Integer
    Private _rut As Integer
    Private _tipo_documento As Integer
    Private _num_documento As Long
    Private _num_documento_fin As Long
    Private _periodo As Integer
    Private _mes As Integer
    Private _numero As Long
    Private _tipo_Dcto As Integer
    Private _linea As Integer
    Private _cuenta As String
    Private _debe As Decimal
    Private _haber As Decimal
    Private _glosa_Linea As String
    Private _ctacte As Integer
    Private _item As Integer
    Private _tipo_Docto As Integer
    Private _num_Docto As Long
    Private _vencimiento As Date
    Private _analisis As Integer
    Private _uni_Negocio As Integer
    Private _moneda As Integer
    Private _tasa_Cambio As Decimal
    Private _grupo As Integer
    Private _flujo As Integer
    Private _loging As String
    Private _fecing As Date
    Private _logmod As String
    Private _fecmod As Date

    Private _monto As Decimal
    Private _concepto As Decimal
    Private _codigo_impuesto As Decimal

#End Region

#Region "Constructor"
    ''' <summary>
    ''' The connection string is handed to BD as it stands, so it selects the database for every
    ''' save this instance makes.
    ''' </summary>
    Public Sub New(ByVal strCon As String)
        Me._bd = New BD(strCon)
    End Sub
#End Region

#Region "Propiedades"
    ''' <summary>
    ''' Each property reads or writes its field directly, with no checks. Grabar reads the fields,
    ''' so a value set here is only stored when Grabar is called afterwards.
    ''' </summary>
    Public Overridable Property tipo_ingreso() As Integer
        Get
            Return _tipo_ingreso
        End Get
        Set(ByVal value As Integer)
            _tipo_ingreso = value
        End Set
    End Property
    Public Overridable Property correlativo() As Integer
        Get
            Return _correlativo
        End Get
        Set(ByVal value As Integer)
            _correlativo = value
        End Set
    End Property
    Public Overridable Property Rut() As Integer
        Get
            Return _rut
        End Get
        Set(ByVal value As Integer)
            _rut = value
        End Set
    End Property
    Public Overridable Property tipo_documento() As Integer
        Get
            Return _tipo_documento
        End Get
        Set(ByVal value As Integer)
            _tipo_documento = value
        End Set
    End Property

    Public Overridable Property num_documento() As Long
        Get
            Return _num_documento
        End Get
        Set(ByVal value As Long)
            _num_documento = value
        End Set
    End Property

    Public Overridable Property num_documento_fin() As Long
        Get
            Return _num_documento_fin
        End Get
        Set(ByVal value As Long)
            _num_documento_fin = value
        End Set
    End Property

    Public Overridable Property Periodo() As Integer
        Get
            Return _periodo
        End Get
        Set(ByVal value As Integer)
            _periodo = value
        End Set
    End Property
    Public Overridable Property Mes() As Integer
        Get
            Return _mes
        End Get
        Set(ByVal value As Integer)
            _mes = value
        End Set
    End Property
    Public Overridable Property Numero() As Long
        Get
            Return _numero
        End Get
        Set(ByVal value As Long)
            _numero = value
        End Set
    End Property
    Public Overridable Property Tipo_dcto() As Integer
        Get
            Return _tipo_Dcto
        End Get
        Set(ByVal value As Integer)
            _tipo_Dcto = value
        End Set
    End Property
    Public Overridable Property Linea() As Integer
        Get
            Return _linea
        End Get
        Set(ByVal value As Integer)
            _linea = value
        End Set
    End Property
    Public Overridable Property Cuenta() As String
        Get
            Return _cuenta
        End Get
        Set(ByVal value As String)
            _cuenta = value
        End Set
    End Property
    Public Overridable Property Debe() As Decimal
        Get
            Return _debe
        End Get
        Set(ByVal value As Decimal)
            _debe = value
        End Set
    End Property
    Public Overridable Property Haber() As Decimal
        Get
            Return _haber
        End Get
        Set(ByVal value As Decimal)
            _haber = value
        End Set
    End Property
    Public Overridable Property Glosa_linea() As String
        Get
            Return _glosa_Linea
        End Get
        Set(ByVal value As String)
            _glosa_Linea = value
        End Set
    End Property
    Public Overridable Property Ctacte() As Integer
        Get
            Return _ctacte
        End Get
        Set(ByVal value As Integer)
            _ctacte = value
        End Set
    End Property
    Public Overridable Property Item() As Integer
        Get
            Return _item
        End Get
        Set(ByVal value As Integer)
            _item = value
        End Set
    End Property
    Public Overridable Property Tipo_docto() As Integer
        Get
            Return _tipo_Docto
        End Get
        Set(ByVal value As Integer)
            _tipo_Docto = value
        End Set
    End Property
    Public Overridable Property Num_docto() As Long
        Get
            Return _num_Docto
        End Get
        Set(ByVal value As Long)
            _num_Docto = value
        End Set
    End Property
    Public Overridable Property Vencimiento() As Date
        Get
            Return _vencimiento
        End Get
        Set(ByVal value As Date)
            _vencimiento = value
        End Set
    End Property

    Public Overridable Property Analisis() As Integer
        Get
            Return _analisis
        End Get
        Set(ByVal value As Integer)
            _analisis = value
        End Set
    End Property
    Public Overridable Property Uni_negocio() As Integer
        Get
            Return _uni_Negocio
        End Get
        Set(ByVal value As Integer)
            _uni_Negocio = value
        End Set
    End Property
    Public Overridable Property Moneda() As Integer
        Get
            Return _moneda
        End Get
        Set(ByVal value As Integer)
            _moneda = value
        End Set
    End Property
    Public Overridable Property Tasa_cambio() As Decimal
        Get
            Return _tasa_Cambio
        End Get
        Set(ByVal value As Decimal)
            _tasa_Cambio = value
        End Set
    End Property
    Public Overridable Property Grupo() As Integer
        Get
            Return _grupo
        End Get
        Set(ByVal value As Integer)
            _grupo = value
        End Set
    End Property
    Public Overridable Property Flujo() As Integer
        Get
            Return _flujo
        End Get
        Set(ByVal value As Integer)
            _flujo = value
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

    Public Overridable Property monto As Decimal
        Get
            Return _monto
        End Get
        Set(ByVal value As Decimal)
            _monto = value
        End Set
    End Property
    Public Overridable Property concepto As Decimal
        Get
            Return _concepto
        End Get
        Set(ByVal value As Decimal)
            _concepto = value
        End Set
    End Property

    Public Overridable Property codigo_impuesto As Decimal
        Get
            Return _codigo_impuesto
        End Get
        Set(ByVal value As Decimal)
            _codigo_impuesto = value
        End Set
    End Property

#End Region

#Region "Metodos"
    ''' <summary>
    ''' Metodo que graba la linea de detalle
    ''' </summary>
    Public Function Grabar() As Boolean
        Dim status As Boolean = True
        ' Arguments are positional and separated by commas, so the order of the appends below must
        ' match the procedure's parameter list. Moving, adding or dropping one shifts every later
        ' value into the wrong parameter.
        Dim Sql As String = "sp_cyvGrabar_Detalle "
        Sql &= _tipo_ingreso.ToString
        Sql &= ",  " & _mes
        Sql &= ",  " & _periodo
        Sql &= ",  " & _tipo_documento
        Sql &= ",  " & _correlativo
        Sql &= ",  " & _num_documento
        Sql &= ",  " & _linea
        Sql &= ",  " & _concepto
        ' Each single quote is doubled so the text stays one SQL string literal, for example
        ' O'Higgins is sent as 'O''Higgins'.
        Sql &= ",  '" & Replace(_cuenta, "'", "''") & "'"
        ' Decimal.ToString uses the current culture, so under a comma-decimal culture 1234,5
        ' becomes 1234.5 here. With no format given, no thousands separator is written, so
        ' replacing commas touches only the decimal mark.
        Sql &= ",  " & _monto.ToString.Replace(",", ".")
        Sql &= ", '" & Replace(_glosa_Linea, "'", "''") & "'"
        Sql &= ",  " & _codigo_impuesto
        ' The field is an Integer, so IsNothing on it is False and the field value itself is sent.
        ' An unassigned field already holds 0.
        Sql += ",  " & IIf(IsNothing(_ctacte), 0, _ctacte)
        Sql += ",  " & IIf(IsNothing(_item), 0, _item)
        Sql += ",  " & IIf(IsNothing(_tipo_Docto), 0, _tipo_Docto)
        Sql += ",  " & IIf(IsNothing(_num_Docto), 0, _num_Docto)
        ' The date goes in quotes in the unambiguous yyyyMMdd form, or as NULL when it is unset.
        Sql &= ", " & FechaSql(_vencimiento)
        Sql += ",  " & IIf(IsNothing(_analisis), 0, _analisis)
        Sql += ",  " & IIf(IsNothing(_uni_Negocio), 0, _uni_Negocio)
        Sql += ",  " & IIf(IsNothing(_moneda), 0, _moneda)
        ' IIf evaluates both branches, so the invariant-culture text is always built and always
        ' chosen. A rate of 1.5 is sent as 1.5 whatever the machine's culture.
        Sql += ",  " & IIf(IsNothing(_tasa_Cambio), 0, _tasa_Cambio.ToString(Globalization.CultureInfo.InvariantCulture))
        ' A literal 0 is written before the value, so 7 is sent as 07 and 0 as 00, both read as
        ' numbers. A negative value such as -3 becomes 0-3, which the server evaluates to -3.
        Sql &= ",  0" & _grupo
        Sql &= ",  0" & _flujo
        ' The same login_id value fills both the creating-user and modifying-user slots. The
        ' Loging and Logmod properties are not sent.
        Sql &= ", '" & Replace(login_id, "'", "''") & "'"
        Sql &= ", " & FechaSql(_fecing)
        Sql &= ", '" & Replace(login_id, "'", "''") & "'"
        Sql &= ", " & FechaSql(_fecmod)
        ' The command runs synchronously on the BD object built in the constructor. Grabar has no
        ' Try block, so any exception raised by this call reaches the caller.
        Me._bd.EjecutarSQL(Sql, False, True)
        ' status is True whenever execution gets past EjecutarSQL. A failed save therefore shows
        ' up only as an exception, never as False.
        status = True

        Return status
    End Function

    ''' <summary>
    ''' Date.MinValue is the default of an unassigned Date field, so an unset vencimiento, fecing or
    ''' fecmod becomes NULL. Any other value is quoted with a 24-hour clock. The invariant culture
    ''' keeps the colon separators fixed regardless of the machine's regional settings.
    ''' </summary>
    Private Function FechaSql(ByVal fecha As Date) As String
        If fecha = Date.MinValue Then Return "NULL"
        Return "'" & fecha.ToString("yyyyMMdd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "'"
    End Function

#End Region

End Class
