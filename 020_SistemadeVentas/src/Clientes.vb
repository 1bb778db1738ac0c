' Loads, saves and deletes one customer row of conCtacte, along with its branch rows in
' ConSucursales and delivery-address rows in condirecciones, and keeps every column in a private
' field behind a plain property. Each Leer method fills fields from the first row of a SELECT and
' sets _isondatabase. Each Grabar method reads that flag to choose UPDATE or INSERT and then sets
' it, so the last read on the instance decides the next write. SQL text is built by concatenation,
' using SqlTexto for quoted text and SqlNumero for unquoted numbers. After a customer is saved or
' deleted, NotificarSync sends a JSON copy of its key fields; the remaining methods run stored
' procedures and collect their result rows.
Imports System.Data.SqlClient
Imports System.Globalization
Imports PrixusUtiles

Public Class Clientes

#Region "Variables"
    Private _tipo As String
    Private _rutcte As String
    Private _codcte As String
    Private _codsuc As String
    Private _coddes As String
    Private _nomsuc As String
    Private _digcte As String
    Private _nomcte As String
    Private _dircte As String
    Private _comcte As Integer
    Private _ciucte As Integer
    Private _regcte As Integer
    Private _dirdes As String
    Private _comdes As String
    Private _ciudes As String
    Private _regdes As String
    Private _foncte1 As String
    Private _foncte2 As String
    Private _faxcte1 As String
    Private _emacte As String
    Private _gircte As String
    Private _codpag As String
    Private _plapag As String
    Private _coment As String
    Private _bancopago As String
    Private _cuentapago As String
    Private _cuentaclientes As String
    Private _status As String
    Private _fecsta As String
    Private _motivo As String
    Private _maxcred As String
    Private _uticred As String
    Private _discred As String
    Private _ingcte As String
    Private _codlis As String
    Private _codven As String
    Private _codcen As String
    Private _cobrador As String
    Private _dirsuc As String
    Private _comsuc As String
    Private _ciusuc As String
    Private _regsuc As String
    Private _fonsuc As String
    Private _faxsuc As String
    Private _nomreg As String
    Private _nomcom As String
    Private _nomciu As String
    Private _ciudad As String
    Private _medpag As String
    Private _idcomuna As String
    Private _fantasia As String
    ''' <summary>
    ''' Built from the constructor's connection string. Every statement this class builds goes
    ''' through it, except the snapshot read in CapturarBaseSync, which opens its own connection.
    ''' </summary>
    Private _bd As BD
    ''' <summary>
    ''' JSON snapshot of the customer row as it stood before an UPDATE. CapturarBaseSync captures it
    ''' and NotificarSync attaches it as "base". It is reset to empty after each notification and
    ''' after a failed save, so a snapshot never travels with a later operation.
    ''' </summary>
    Private _baseSync As String = ""
    ''' <summary>
    ''' One flag is shared by the customer, branch and delivery-address methods. Reads set it to
    ''' whether a row was found, most saves set it True after writing, and deletes set it False.
    ''' Because there is only one flag, calling LeerSucursal or LeerDespacho after Leer changes
    ''' whether the next Grabar runs UPDATE or INSERT.
    ''' </summary>
    Private _isondatabase As Boolean
    Private _retenedor As String
    Private _loging As String
    Private _fecing As Date
    Private _logmod As String
    Private _fecmod As Date
    Private _logmodestado As String
    Private _fecmodestado As String
    Private _pais As String
    Private _codaduana As String
    Private _responsablepostventa As String
    Private _porcentajedescuento As Decimal
    ''' <summary>
    ''' Filled from the exento column by Leer and LeerCtaImportadorNP when that column is not NULL.
    ''' Every customer INSERT and UPDATE in this class writes it back as 1 for True or 0 for False
    ''' through Convert.ToByte.
    ''' </summary>
    Public Property Exento As Boolean
    ''' <summary>
    ''' Written unquoted as the plain Integer in both branches of Grabar, so it needs no SqlNumero
    ''' check. It stays 0 when it is never read or set.
    ''' </summary>
    Private _tipoPersona As Integer

#End Region

#Region "New and Dispose"

    ''' <summary>
    ''' Sets pais to 0, which the String property stores as "0". This way LeerPais and the pais
    ''' value in Grabar see numeric text even before any row has been read.
    ''' </summary>
    Public Sub New(strCon As String)
        _bd = New BD(strCon)
        pais = 0
    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Mapped to the postResponsable column. Only Leer reads it and only Grabar writes it, and
    ''' NotificarSync leaves it out of the JSON it sends.
    ''' </summary>
    Property responsablepostventa As String
        Get
            Return _responsablepostventa
        End Get
        Set(value As String)
            _responsablepostventa = value
        End Set
    End Property

    ''' <summary>
    ''' Exportacion en 0, Importacion en 1
    ''' </summary>
    ''' <returns></returns>
    Public Property tipo As String
        Get
            Return _tipo
        End Get
        Set(value As String)
            _tipo = value
        End Set
    End Property

    ''' <summary>
    ''' Key for LeerCtaImportadorNP, where it goes unquoted through SqlNumero and so must be numeric
    ''' text. Leer's taxpayer branches (cases 1 to 3) overwrite it with the rutcte digits.
    ''' </summary>
    Public Property codcte As String
        Get
            Return _codcte
        End Get
        Set(value As String)
            _codcte = value
        End Set
    End Property

    ''' <summary>
    ''' Together with rutcte it identifies one ConSucursales row. The branch read, save, delete and
    ''' usage methods all pass it through SqlNumero, so it must be numeric text or empty.
    ''' </summary>
    Public Property codsuc As String
        Get
            Return _codsuc
        End Get
        Set(value As String)
            _codsuc = value
        End Set
    End Property

    Public Property coddes As String
        Get
            Return _coddes
        End Get
        Set(value As String)
            _coddes = value
        End Set
    End Property

    Public Property nomsuc As String
        Get
            Return _nomsuc
        End Get
        Set(value As String)
            _nomsuc = value
        End Set
    End Property

    Public Property nomcte As String
        Get
            Return _nomcte
        End Get
        Set(value As String)
            _nomcte = value
        End Set
    End Property

    ''' <summary>
    ''' Key for most queries in the class. Leer case 0 sends it quoted, but elsewhere it goes
    ''' unquoted through SqlNumero, so it should hold digits only. CapturarBaseSync also needs it to
    ''' fit an Int32. When it is empty, Leer and the branch and address read methods skip their
    ''' query entirely.
    ''' </summary>
    Public Property rutcte As String
        Get
            Return _rutcte
        End Get
        Set(value As String)
            _rutcte = value
        End Set
    End Property

    ''' <summary>
    ''' Joined to rutcte with a hyphen when Leer looks up the taxpayer tables. For example, rutcte
    ''' "123" and digcte "4" give "123-4".
    ''' </summary>
    Public Property digcte As String
        Get
            Return _digcte
        End Get
        Set(value As String)
            _digcte = value
        End Set
    End Property

    Public Property dircte As String
        Get
            Return _dircte
        End Get
        Set(value As String)
            _dircte = value
        End Set
    End Property

    Public Property dirsuc As String
        Get
            Return _dirsuc
        End Get
        Set(value As String)
            _dirsuc = value
        End Set
    End Property

    Public Property comsuc As String
        Get
            Return _comsuc
        End Get
        Set(value As String)
            _comsuc = value
        End Set
    End Property

    Public Property ciusuc As String
        Get
            Return _ciusuc
        End Get
        Set(value As String)
            _ciusuc = value
        End Set
    End Property

    Public Property regsuc As String
        Get
            Return _regsuc
        End Get
        Set(value As String)
            _regsuc = value
        End Set
    End Property

    Public Property comdes As String
        Get
            Return _comdes
        End Get
        Set(value As String)
            _comdes = value
        End Set
    End Property

    Public Property ciudes As String
        Get
            Return _ciudes
        End Get
        Set(value As String)
            _ciudes = value
        End Set
    End Property

    Public Property regdes As String
        Get
            Return _regdes
        End Get
        Set(value As String)
            _regdes = value
        End Set
    End Property

    Public Property fonsuc As String
        Get
            Return _fonsuc
        End Get
        Set(value As String)
            _fonsuc = value
        End Set
    End Property

    Public Property faxsuc As String
        Get
            Return _faxsuc
        End Get
        Set(value As String)
            _faxsuc = value
        End Set
    End Property

    Public Property dirdes As String
        Get
            Return _dirdes
        End Get
        Set(value As String)
            _dirdes = value
        End Set
    End Property

    Public Property gircte As String
        Get
            Return _gircte
        End Get
        Set(value As String)
            _gircte = value
        End Set
    End Property

    ''' <summary>
    ''' Integer commune id. Grabar writes it as a literal 0 followed by the number, so 13 becomes
    ''' 013, and leer_comuna builds its lookup the same way.
    ''' </summary>
    Public Property comcte As Integer
        Get
            Return _comcte
        End Get
        Set(value As Integer)
            _comcte = value
        End Set
    End Property

    Public Property ciucte As Integer
        Get
            Return _ciucte
        End Get
        Set(value As Integer)
            _ciucte = value
        End Set
    End Property

    Public Property regcte As Integer
        Get
            Return _regcte
        End Get
        Set(value As Integer)
            _regcte = value
        End Set
    End Property

    Public Property foncte1 As String
        Get
            Return _foncte1
        End Get
        Set(value As String)
            _foncte1 = value
        End Set
    End Property

    Public Property foncte2 As String
        Get
            Return _foncte2
        End Get
        Set(value As String)
            _foncte2 = value
        End Set
    End Property

    Public Property emacte As String
        Get
            Return _emacte
        End Get
        Set(value As String)
            _emacte = value
        End Set
    End Property

    Public Property faxcte1 As String
        Get
            Return _faxcte1
        End Get
        Set(value As String)
            _faxcte1 = value
        End Set
    End Property

    Public Property codpag As String
        Get
            Return _codpag
        End Get
        Set(value As String)
            _codpag = value
        End Set
    End Property

    Public Property plapag As String
        Get
            Return _plapag
        End Get
        Set(value As String)
            _plapag = value
        End Set
    End Property

    Public Property coment As String
        Get
            Return _coment
        End Get
        Set(value As String)
            _coment = value
        End Set
    End Property

    Public Property bancopago As String
        Get
            Return _bancopago
        End Get
        Set(value As String)
            _bancopago = value
        End Set
    End Property

    Public Property cuentapago As String
        Get
            Return _cuentapago
        End Get
        Set(value As String)
            _cuentapago = value
        End Set
    End Property

    Public Property cuentaclientes As String
        Get
            Return _cuentaclientes
        End Get
        Set(value As String)
            _cuentaclientes = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as text, but written unquoted through SqlNumero and sent as a JSON number through
    ''' NumeroJson. It must therefore hold numeric text.
    ''' </summary>
    Public Property status As String
        Get
            Return _status
        End Get
        Set(value As String)
            _status = value
        End Set
    End Property

    Public Property fecsta As String
        Get
            Return _fecsta
        End Get
        Set(value As String)
            _fecsta = value
        End Set
    End Property

    Public Property motivo As String
        Get
            Return _motivo
        End Get
        Set(value As String)
            _motivo = value
        End Set
    End Property

    ''' <summary>
    ''' Credit figures are copied from the reader as text with CStr and are passed through
    ''' F2_FormattedValue when Grabar writes them.
    ''' </summary>
    Public Property maxcred As String
        Get
            Return _maxcred
        End Get
        Set(value As String)
            _maxcred = value
        End Set
    End Property

    Public Property uticred As String
        Get
            Return _uticred
        End Get
        Set(value As String)
            _uticred = value
        End Set
    End Property

    Public Property discred As String
        Get
            Return _discred
        End Get
        Set(value As String)
            _discred = value
        End Set
    End Property

    Public Property ingcte As String
        Get
            Return _ingcte
        End Get
        Set(value As String)
            _ingcte = value
        End Set
    End Property

    Public Property codlis As String
        Get
            Return _codlis
        End Get
        Set(value As String)
            _codlis = value
        End Set
    End Property

    Public Property codcen As String
        Get
            Return _codcen
        End Get
        Set(value As String)
            _codcen = value
        End Set
    End Property

    Public Property codven As String
        Get
            Return _codven
        End Get
        Set(value As String)
            _codven = value
        End Set
    End Property

    Public Property cobrador As String
        Get
            Return _cobrador
        End Get
        Set(value As String)
            _cobrador = value
        End Set
    End Property

    Public Property nomreg As String
        Get
            Return _nomreg
        End Get
        Set(value As String)
            _nomreg = value
        End Set
    End Property

    Public Property nomcom As String
        Get
            Return _nomcom
        End Get
        Set(value As String)
            _nomcom = value
        End Set
    End Property

    Public Property nomciu As String
        Get
            Return _nomciu
        End Get
        Set(value As String)
            _nomciu = value
        End Set
    End Property

    Public Property ciudad As String
        Get
            Return _ciudad
        End Get
        Set(value As String)
            _ciudad = value
        End Set
    End Property

    Public Property medpag As String
        Get
            Return _medpag
        End Get
        Set(value As String)
            _medpag = value
        End Set
    End Property

    ''' <summary>
    ''' Used only by Region_PorComuna. No Leer method loads it, so the caller must set it before
    ''' that call.
    ''' </summary>
    Public Property idcomuna As String
        Get
            Return _idcomuna
        End Get
        Set(value As String)
            _idcomuna = value
        End Set
    End Property

    Public Property fantasia As String
        Get
            Return _fantasia
        End Get
        Set(value As String)
            _fantasia = value
        End Set
    End Property

    Public Property retenedor As String
        Get
            Return _retenedor
        End Get
        Set(value As String)
            _retenedor = value
        End Set
    End Property

    Public Property logmodestado As String
        Get
            Return _logmodestado
        End Get
        Set(value As String)
            _logmodestado = value
        End Set
    End Property

    Public Property fecmodestado As String
        Get
            Return _fecmodestado
        End Get
        Set(value As String)
            _fecmodestado = value
        End Set
    End Property

    ''' <summary>
    ''' Numeric country id kept as text. It defaults to "0" from the constructor, Leer and
    ''' LeerCtaImportadorNP overwrite it when the column is not NULL, and LeerPais uses it as the
    ''' key to fill codaduana.
    ''' </summary>
    Public Property pais As String
        Get
            Return _pais
        End Get
        Set(value As String)
            _pais = value
        End Set
    End Property

    Public Property codaduana As String
        Get
            Return _codaduana
        End Get
        Set(value As String)
            _codaduana = value
        End Set
    End Property

    ''' <summary>
    ''' Decimal mapped to the porcentajedcto column. Only Leer reads it and only Grabar writes it,
    ''' through F2_FormattedValue; Grabar_Basico leaves the column out.
    ''' </summary>
    Public Property porcentajedescuento As Decimal
        Get
            Return _porcentajedescuento
        End Get
        Set(value As Decimal)
            _porcentajedescuento = value
        End Set
    End Property

    ''' <summary>
    ''' Audit values that Leer loads. No save writes them back: the saves take the user from
    ''' MdlVariables.login_id and the time from the server's GETDATE() instead.
    ''' </summary>
    Public Overridable Property Loging As String
        Get
            Return _loging
        End Get
        Set(value As String)
            _loging = value
        End Set
    End Property

    Public Overridable Property Fecing As Date
        Get
            Return _fecing
        End Get
        Set(value As Date)
            _fecing = value
        End Set
    End Property

    Public Overridable Property Logmod As String
        Get
            Return _logmod
        End Get
        Set(value As String)
            _logmod = value
        End Set
    End Property

    Public Overridable Property Fecmod As Date
        Get
            Return _fecmod
        End Get
        Set(value As Date)
            _fecmod = value
        End Set
    End Property

    Public Property TipoPersona As Integer
        Get
            Return _tipoPersona
        End Get
        Set(value As Integer)
            _tipoPersona = value
        End Set
    End Property

#End Region

#Region "Methods"

    ' Leer datos
    Function Leer(Optional tablaFacturas As Integer = 0) As Boolean
        ' tablaFacturas chooses one lookup. With 0 the full customer row is read from conCtacte by
        ' rutcte; with 1, 2 and 3 only the company name is read from one of three taxpayer tables,
        ' keyed by "rut-digit" text. Any other value runs no query and returns False without
        ' touching _isondatabase.
        Dim strRegistros As String
        Dim dr As SqlDataReader
        ' Only cases 1 to 3 use the hyphenated form; case 0 matches on the bare rutcte.
        Dim rut As String = _rutcte & "-" & _digcte

        Select Case tablaFacturas
            Case 0
                'si es desde importacion de facturas buscar datos en la tabla de clientes
                strRegistros = " SELECT * FROM conCtacte "
                strRegistros = strRegistros & " WHERE rutcte = '" & SqlTexto(_rutcte) & "'"
                ' With an empty rutcte no query runs, so the function returns its default False
                ' and _isondatabase keeps its previous value.
                If Not _rutcte = "" Then
                    dr = _bd.obtenerDatos(strRegistros, 180)
                    ' A Nothing reader means no result came back. The instance is marked as not
                    ' stored, so a later Grabar would INSERT.
                    If IsNothing(dr) Then
                        _isondatabase = False
                        Return False
                    End If
                    ' Only the first row is used. Each column is copied only when it is not NULL,
                    ' so a NULL column leaves whatever the field already held, including a value
                    ' from an earlier customer read into the same instance.
                    If dr.Read Then
                        If Not IsDBNull(dr.Item("tipo")) Then
                            _tipo = CStr(dr.Item("tipo"))
                        End If
                        If Not IsDBNull(dr.Item("nomcte")) Then
                            _nomcte = CStr(dr.Item("nomcte"))
                        End If
                        If Not IsDBNull(dr.Item("codcte")) Then
                            _codcte = CStr(dr.Item("codcte"))
                        End If
                        If Not IsDBNull(dr.Item("digcte")) Then
                            _digcte = CStr(dr.Item("digcte"))
                        End If
                        If Not IsDBNull(dr.Item("dircte")) Then
                            _dircte = CStr(dr.Item("dircte"))
                        End If
                        If Not IsDBNull(dr.Item("comcte")) Then
                            _comcte = CInt(dr.Item("comcte"))
                        End If
                        If Not IsDBNull(dr.Item("ciucte")) Then
                            _ciucte = CInt(dr.Item("ciucte"))
                        End If
                        If Not IsDBNull(dr.Item("regcte")) Then
                            _regcte = CInt(dr.Item("regcte"))
                        End If
                        If Not IsDBNull(dr.Item("foncte1")) Then
                            _foncte1 = CStr(dr.Item("foncte1"))
                        End If
                        If Not IsDBNull(dr.Item("foncte2")) Then
                            _foncte2 = CStr(dr.Item("foncte2"))
                        End If
                        If Not IsDBNull(dr.Item("faxcte1")) Then
                            _faxcte1 = CStr(dr.Item("faxcte1"))
                        End If
                        If Not IsDBNull(dr.Item("emacte")) Then
                            _emacte = CStr(dr.Item("emacte"))
                        End If
                        If Not IsDBNull(dr.Item("gircte")) Then
                            _gircte = CStr(dr.Item("gircte"))
                        End If
                        If Not IsDBNull(dr.Item("coment")) Then
                            _coment = CStr(dr.Item("coment"))
                        End If
                        If Not IsDBNull(dr.Item("codpag")) Then
                            _codpag = CStr(dr.Item("codpag"))
                        End If
                        If Not IsDBNull(dr.Item("plapag")) Then
                            _plapag = CStr(dr.Item("plapag"))
                        End If
                        If Not IsDBNull(dr.Item("cuentapago")) Then
                            _cuentapago = CStr(dr.Item("cuentapago"))
                        End If
                        If Not IsDBNull(dr.Item("cuentaclientes")) Then
                            _cuentaclientes = CStr(dr.Item("cuentaclientes"))
                        End If
                        If Not IsDBNull(dr.Item("status")) Then
                            _status = CStr(dr.Item("status"))
                        End If
                        If Not IsDBNull(dr.Item("fecsta")) Then
                            _fecsta = CStr(dr.Item("fecsta"))
                        End If
                        If Not IsDBNull(dr.Item("motivo")) Then
                            _motivo = CStr(dr.Item("motivo"))
                        End If
                        If Not IsDBNull(dr.Item("maxcred")) Then
                            _maxcred = CStr(dr.Item("maxcred"))
                        End If
                        If Not IsDBNull(dr.Item("uticred")) Then
                            _uticred = CStr(dr.Item("uticred"))
                        End If
                        If Not IsDBNull(dr.Item("discred")) Then
                            _discred = CStr(dr.Item("discred"))
                        End If
                        If Not IsDBNull(dr.Item("ingcte")) Then
                            _ingcte = CStr(dr.Item("ingcte"))
                        End If
                        If Not IsDBNull(dr.Item("codlis")) Then
                            _codlis = CStr(dr.Item("codlis"))
                        End If
                        If Not IsDBNull(dr.Item("codcen")) Then
                            _codcen = CStr(dr.Item("codcen"))
                        End If
                        If Not IsDBNull(dr.Item("codven")) Then
                            _codven = CStr(dr.Item("codven"))
                        End If
                        If Not IsDBNull(dr.Item("cobrador")) Then
                            _cobrador = CStr(dr.Item("cobrador"))
                        End If
                        If Not IsDBNull(dr.Item("medpag")) Then
                            _medpag = CStr(dr.Item("medpag"))
                        Else
                            ' A NULL payment method is stored as -1; since the field is a String,
                            ' it holds "-1".
                            _medpag = -1
                        End If
                        If Not IsDBNull(dr.Item("ciudad")) Then
                            _ciudad = CStr(dr.Item("ciudad"))
                        End If

                        If Not IsDBNull(dr.Item("fantasia")) Then
                            _fantasia = CStr(dr.Item("fantasia"))
                        Else
                            ' Unlike most columns, fantasia and retenedor get explicit values on
                            ' NULL ("" and "0"). This guarantees Grabar has text for both of them.
                            fantasia = ""
                        End If

                        If Not IsDBNull(dr.Item("retenedor")) Then
                            _retenedor = CStr(dr.Item("retenedor"))
                        Else
                            retenedor = 0
                        End If

                        If Not IsDBNull(dr.Item("loging")) Then
                            _loging = CStr(dr.Item("loging"))
                        End If
                        If Not IsDBNull(dr.Item("fecing")) Then
                            _fecing = CDate(dr.Item("fecing"))
                        End If
                        If Not IsDBNull(dr.Item("logmod")) Then
                            _logmod = CStr(dr.Item("logmod"))
                        End If
                        If Not IsDBNull(dr.Item("fecmod")) Then
                            _fecmod = CDate(dr.Item("fecmod"))
                        End If

                        If Not IsDBNull(dr.Item("logmodestado")) Then
                            _logmodestado = CStr(dr.Item("logmodestado"))
                        End If

                        If Not IsDBNull(dr.Item("fecmodestado")) Then
                            _fecmodestado = CStr(dr.Item("fecmodestado"))
                        End If

                        If Not IsDBNull(dr.Item("pais")) Then
                            _pais = CStr(dr.Item("pais"))
                        End If

                        If Not IsDBNull(dr.Item("exento")) Then
                            Exento = Convert.ToBoolean(dr.Item("exento"))
                        End If

                        If Not IsDBNull(dr.Item("postResponsable")) Then
                            _responsablepostventa = CStr(dr.Item("postResponsable"))
                        End If

                        If Not IsDBNull(dr.Item("porcentajedcto")) Then
                            _porcentajedescuento = CDec(dr.Item("porcentajedcto"))
                        End If

                        If Not IsDBNull(dr.Item("tipoPersona")) Then
                            _tipoPersona = CInt(dr.Item("tipoPersona"))
                        End If

                        ' Marking the row as found makes the next Grabar send an UPDATE keyed by
                        ' rutcte instead of an INSERT.
                        _isondatabase = True
                        Leer = True
                    Else
                        _isondatabase = False
                        Leer = False
                    End If
                    dr.Close()
                    _bd.CerrarBD()
                End If
            Case 1
                ' The taxpayer tables supply only the name. Every other customer field keeps its
                ' previous value, and a match marks the instance as stored even though the name
                ' came from a different table.
                strRegistros = " SELECT * FROM dbo.contribuyentes "
                strRegistros = strRegistros & " WHERE rut = '" & SqlTexto(rut) & "'"
                If Not _rutcte = "" Then
                    dr = _bd.obtenerDatos(strRegistros, 180)
                    If IsNothing(dr) Then
                        _isondatabase = False
                        Return False
                    End If
                    If dr.Read Then
                        If Not IsDBNull(dr.Item("razon")) Then
                            _nomcte = CStr(dr.Item("razon"))
                        End If
                        ' Uses the rut digits without the check digit as the customer code. For
                        ' example, rut "123" with digit "4" gives codcte "123".
                        _codcte = rutcte
                        _isondatabase = True
                        Leer = True
                    Else
                        _isondatabase = False
                        Leer = False
                    End If
                    dr.Close()
                    _bd.CerrarBD()
                End If
            Case 2
                ' Same flow as case 1, but reading the name from the "RAZON SOCIAL" column, whose
                ' name contains a space.
                strRegistros = " SELECT * FROM dbo.contribuyentes1 "
                strRegistros = strRegistros & " WHERE rut = '" & SqlTexto(rut) & "'"
                If Not _rutcte = "" Then
                    dr = _bd.obtenerDatos(strRegistros, 180)
                    If IsNothing(dr) Then
                        _isondatabase = False
                        Return False
                    End If
                    If dr.Read Then
                        If Not IsDBNull(dr.Item("RAZON SOCIAL")) Then
                            _nomcte = CStr(dr.Item("RAZON SOCIAL"))
                        End If
                        _codcte = rutcte
                        _isondatabase = True
                        Leer = True
                    Else
                        _isondatabase = False
                        Leer = False
                    End If
                    dr.Close()
                    _bd.CerrarBD()
                End If
            Case 3
                ' Same as case 2, run against contribuyentes2.
                strRegistros = " SELECT * FROM dbo.contribuyentes2 "
                strRegistros = strRegistros & " WHERE rut = '" & SqlTexto(rut) & "'"
                If Not _rutcte = "" Then
                    dr = _bd.obtenerDatos(strRegistros, 180)
                    If IsNothing(dr) Then
                        _isondatabase = False
                        Return False
                    End If
                    If dr.Read Then
                        If Not IsDBNull(dr.Item("RAZON SOCIAL")) Then
                            _nomcte = CStr(dr.Item("RAZON SOCIAL"))
                        End If
                        _codcte = rutcte
                        _isondatabase = True
                        Leer = True
                    Else
                        _isondatabase = False
                        Leer = False
                    End If
                    dr.Close()
                    _bd.CerrarBD()
                End If
        End Select
    End Function

    ' Grabar datos
    Function Grabar() As Boolean
        ' The snapshot has to be taken before the UPDATE runs; taken afterwards, it would already
        ' hold the new values. An INSERT has no previous row, so the snapshot is cleared.
        If _isondatabase Then
            CapturarBaseSync()
        Else
            _baseSync = ""
        End If
        Dim strRegistros As String
        If _isondatabase Then
            ' The UPDATE rewrites every editable column from the fields, so fields that were never
            ' loaded overwrite stored data with their empty or zero values. discred, loging and
            ' fecing are not in the SET list and keep their stored values.
            strRegistros = " UPDATE conCtacte "
            strRegistros = strRegistros & " SET    nomcte  = '" & SqlTexto(_nomcte) & "'"
            strRegistros = strRegistros & "       ,codcte  =  '" & SqlTexto(_codcte) & "'"
            strRegistros = strRegistros & "       ,tipo    =  " & SqlNumero(_tipo)
            strRegistros = strRegistros & "       ,digcte  = '" & SqlTexto(_digcte) & "'"
            strRegistros = strRegistros & "       ,dircte  = '" & SqlTexto(_dircte) & "'"
            strRegistros = strRegistros & "       ,gircte  = '" & SqlTexto(_gircte) & "'"
            ' Integer fields are appended after a literal 0, so 13 is sent as 013 and 0 as 00; SQL
            ' Server reads both as plain numbers.
            strRegistros = strRegistros & "       ,comcte  =  0" & _comcte
            strRegistros = strRegistros & "       ,ciucte  =  0" & _ciucte
            strRegistros = strRegistros & "       ,regcte  =  0" & _regcte
            strRegistros = strRegistros & "       ,foncte1 = '" & SqlTexto(_foncte1) & "'"
            strRegistros = strRegistros & "       ,foncte2 = '" & SqlTexto(_foncte2) & "'"
            strRegistros = strRegistros & "       ,faxcte1 = '" & SqlTexto(_faxcte1) & "'"
            strRegistros = strRegistros & "       ,emacte  = '" & SqlTexto(_emacte) & "'"
            ' CInt converts codpag (and, further down, codven and codcen) before anything is sent.
            ' Text that is not a number raises an exception, and no statement runs.
            strRegistros = strRegistros & "       ,codpag  = 0" & CInt(_codpag).ToString
            strRegistros = strRegistros & "       ,plapag  = " & SqlNumero(_plapag)
            strRegistros = strRegistros & "       ,coment  = '" & SqlTexto(_coment) & "'"
            strRegistros = strRegistros & "       ,status  = " & SqlNumero(_status)
            strRegistros = strRegistros & "       ,fecsta  = '" & SqlTexto(_fecsta) & "'"
            strRegistros = strRegistros & "       ,motivo  = '" & SqlTexto(_motivo) & "'"
            strRegistros = strRegistros & "       ,maxcred = " & _maxcred.F2_FormattedValue
            strRegistros = strRegistros & "       ,uticred = " & _uticred.F2_FormattedValue
            strRegistros = strRegistros & "       ,ingcte = '" & SqlTexto(_ingcte) & "'"
            ' SqlNumero returns an empty or Nothing value unchanged, so the leading 0 turns an
            ' unset list code into 0 and turns 5 into 05.
            strRegistros = strRegistros & "       ,codlis = 0" & SqlNumero(_codlis)
            strRegistros = strRegistros & "       ,codven = 0" & CInt(_codven).ToString
            strRegistros = strRegistros & "       ,codcen = 0" & CInt(_codcen).ToString
            strRegistros = strRegistros & "       ,cuentapago = '" & SqlTexto(_cuentapago) & "'"
            strRegistros = strRegistros & "       ,cuentaclientes = 0" & SqlNumero(_cuentaclientes)
            strRegistros = strRegistros & "       ,cobrador = 0" & SqlNumero(_cobrador)
            ' The modifying user comes from MdlVariables.login_id and the time from the server's
            ' GETDATE(), never from the Logmod and Fecmod properties.
            strRegistros = strRegistros & "       ,logmod = '" & MdlVariables.login_id & "'"
            strRegistros = strRegistros & "       ,fecmod = GETDATE()"
            strRegistros = strRegistros & "       ,ciudad = '" & SqlTexto(_ciudad) & "'"
            strRegistros = strRegistros & "       ,retenedor = " & SqlNumero(_retenedor)
            strRegistros = strRegistros & "       ,logmodestado = '" & SqlTexto(logmodestado) & "'"
            strRegistros = strRegistros & "       ,fecmodestado= '" & SqlTexto(fecmodestado) & "'"
            strRegistros = strRegistros & "       ,pais= " & SqlNumero(_pais)
            strRegistros = strRegistros & "       ,exento= " & Convert.ToByte(Exento)
            strRegistros = strRegistros & "       ,postResponsable = '" & SqlTexto(_responsablepostventa) & "'"
            strRegistros = strRegistros & "       ,porcentajedcto = " & _porcentajedescuento.F2_FormattedValue
            strRegistros = strRegistros & "       ,fantasia = '" & SqlTexto(fantasia) & "'"
            strRegistros = strRegistros & "       ,tipoPersona = " & _tipoPersona
            ' The row is matched by rutcte alone, so an UPDATE never changes rutcte itself.
            ' Changing the field before saving makes this statement target a different row.
            strRegistros = strRegistros & " WHERE  rutcte  =  " & SqlNumero(_rutcte)
        Else
            'Tipo = 0 para clientes nacionales y 1 export.
            strRegistros = " INSERT INTO conCtacte (rutcte "
            strRegistros = strRegistros & ",codcte "
            strRegistros = strRegistros & ",nomcte "
            strRegistros = strRegistros & ",digcte "
            strRegistros = strRegistros & ",dircte "
            strRegistros = strRegistros & ",gircte "
            strRegistros = strRegistros & ",comcte "
            strRegistros = strRegistros & ",ciucte "
            strRegistros = strRegistros & ",regcte "
            strRegistros = strRegistros & ",foncte1 "
            strRegistros = strRegistros & ",foncte2 "
            strRegistros = strRegistros & ",faxcte1 "
            strRegistros = strRegistros & ",emacte "
            strRegistros = strRegistros & ",codpag "
            strRegistros = strRegistros & ",plapag "
            strRegistros = strRegistros & ",coment "
            strRegistros = strRegistros & ",tipo "
            strRegistros = strRegistros & ",status "
            strRegistros = strRegistros & ",fecsta "
            strRegistros = strRegistros & ",motivo "
            strRegistros = strRegistros & ",maxcred "
            strRegistros = strRegistros & ",uticred "
            strRegistros = strRegistros & ",ingcte "
            strRegistros = strRegistros & ",codlis "
            strRegistros = strRegistros & ",codven "
            strRegistros = strRegistros & ",codcen "
            strRegistros = strRegistros & ",cuentapago "
            strRegistros = strRegistros & ",cuentaclientes "
            strRegistros = strRegistros & ",cobrador "
            strRegistros = strRegistros & ",loging "
            strRegistros = strRegistros & ",ciudad "
            strRegistros = strRegistros & ",retenedor "
            strRegistros = strRegistros & ",fecing "
            strRegistros = strRegistros & ",logmod "
            strRegistros = strRegistros & ",fecmod "
            strRegistros = strRegistros & ",logmodestado "
            strRegistros = strRegistros & ",fecmodestado "
            strRegistros = strRegistros & ",pais "
            strRegistros = strRegistros & ",exento "
            strRegistros = strRegistros & ",postResponsable "
            strRegistros = strRegistros & ",porcentajedcto "
            strRegistros = strRegistros & ",fantasia "
            strRegistros = strRegistros & ",tipoPersona "
            strRegistros = strRegistros & ")"

            ' The 43 column names above pair with these 43 values by position. A new column must
            ' be added at the same place in both lists.
            strRegistros = strRegistros & " VALUES ( " & SqlNumero(_rutcte)
            strRegistros = strRegistros & "        ,'" & SqlTexto(_codcte) & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_nomcte) & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_digcte) & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_dircte) & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_gircte) & "'"
            strRegistros = strRegistros & "        , 0" & _comcte
            strRegistros = strRegistros & "        , 0" & _ciucte
            strRegistros = strRegistros & "        , 0" & _regcte
            strRegistros = strRegistros & "        ,'" & SqlTexto(_foncte1) & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_foncte2) & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_faxcte1) & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_emacte) & "'"
            strRegistros = strRegistros & "        , 0" & SqlNumero(_codpag.Trim)
            strRegistros = strRegistros & "        , " & SqlNumero(_plapag)
            strRegistros = strRegistros & "        ,'" & SqlTexto(_coment) & "'"
            strRegistros = strRegistros & "        , " & SqlNumero(_tipo)
            strRegistros = strRegistros & "        , " & SqlNumero(_status)
            strRegistros = strRegistros & "        ,'" & SqlTexto(_fecsta) & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_motivo) & "'"
            strRegistros = strRegistros & "        , 0" & _maxcred.Trim.F2_FormattedValue
            strRegistros = strRegistros & "        , 0" & _uticred.Trim.F2_FormattedValue
            strRegistros = strRegistros & "        ,'" & SqlTexto(_ingcte) & "'"
            strRegistros = strRegistros & "        ," & SqlNumero(_codlis)
            strRegistros = strRegistros & "        ," & SqlNumero(_codven)
            strRegistros = strRegistros & "        ," & SqlNumero(_codcen)
            strRegistros = strRegistros & "        ,'" & SqlTexto(_cuentapago) & "'"
            strRegistros = strRegistros & "        ,0" & SqlNumero(_cuentaclientes)
            strRegistros = strRegistros & "        ,0" & CInt(_cobrador).ToString
            ' loging and logmod both get the current user, and fecing and fecmod both get
            ' GETDATE(), so a new row starts with equal creation and modification stamps.
            strRegistros = strRegistros & "        ,'" & MdlVariables.login_id & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_ciudad) & "'"
            strRegistros = strRegistros & "        ," & SqlNumero(_retenedor)
            strRegistros = strRegistros & "        , GETDATE()"
            strRegistros = strRegistros & "        ,'" & MdlVariables.login_id & "'"
            strRegistros = strRegistros & "        , GETDATE()"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_logmodestado) & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_fecmodestado) & "'"
            strRegistros = strRegistros & "        ," & SqlNumero(_pais)
            strRegistros = strRegistros & "        ," & Convert.ToByte(Exento)
            strRegistros = strRegistros & "        ,'" & SqlTexto(_responsablepostventa) & "'"
            strRegistros = strRegistros & "        ," & _porcentajedescuento.F2_FormattedValue
            strRegistros = strRegistros & "        ,'" & SqlTexto(_fantasia) & "'"
            strRegistros = strRegistros & "        ," & _tipoPersona
            strRegistros = strRegistros & ")"
        End If

        ' On failure the snapshot is dropped and _isondatabase keeps its value, so a retry repeats
        ' the same UPDATE or INSERT.
        If Not _bd.EjecutarSQL(strRegistros, False, True) Then
            _baseSync = ""
            Return False
        End If
        ' After a successful INSERT the flag becomes True, so saving the same instance again
        ' updates the row instead of inserting it twice.
        _isondatabase = True
        ' The notification runs only after the database write succeeded. It cannot make Grabar
        ' fail, because NotificarSync catches its own exceptions.
        NotificarSync("upsert")

        Return True

    End Function

    ''' <summary>
    ''' Sends the customer's current key fields as JSON. ClsSyncMaestros.EsCajaQuePublica chooses
    ''' the route: either a local queue together with the pre-change snapshot, or a payload for
    ''' Notificar. Grabar and Grabar_Basico call it with "upsert", and Borrar calls it with
    ''' "delete".
    ''' </summary>
    Private Sub NotificarSync(operacion As String)
        ' rutcte/digcte/nomcte llegan ya vigentes a este punto.
        Try
            ' Eleven keys are written. Text fields go through EscaparJson and are wrapped in
            ' double quotes, numeric text goes through NumeroJson without quotes, and comcte is
            ' appended as the Integer itself. For example:
            ' "rutcte":123,"digcte":"4",...,"comcte":13,...
            Dim camposJson As String =
                "" & """rutcte"":" & ClsSyncMaestros.NumeroJson(_rutcte) &
                ",""digcte"":""" & ClsSyncMaestros.EscaparJson(_digcte) & """" &
                ",""nomcte"":""" & ClsSyncMaestros.EscaparJson(_nomcte) & """" &
                ",""gircte"":""" & ClsSyncMaestros.EscaparJson(_gircte) & """" &
                ",""dircte"":""" & ClsSyncMaestros.EscaparJson(_dircte) & """" &
                ",""comcte"":" & _comcte &
                ",""emacte"":""" & ClsSyncMaestros.EscaparJson(_emacte) & """" &
                ",""foncte1"":""" & ClsSyncMaestros.EscaparJson(_foncte1) & """" &
                ",""codlis"":" & ClsSyncMaestros.NumeroJson(_codlis) &
                ",""codpag"":" & ClsSyncMaestros.NumeroJson(_codpag) &
                ",""status"":" & ClsSyncMaestros.NumeroJson(_status)

            ' In this branch the operation name goes as a separate argument and the body may carry
            ' a "base" member. In the other branch the operation is a field of the body, next to
            ' the contract and company ids.
            If ClsSyncMaestros.EsCajaQuePublica Then
                'Caja piloto: encola local (SQL directo) si Sync esta activo.
                Dim baseJson As String = ""
                ' When no snapshot was captured (an INSERT, a delete, a non-publishing machine or
                ' a failed read), the "base" member is left out rather than sent empty.
                If _baseSync <> "" Then
                    baseJson = ",""base"":" & _baseSync
                End If
                ClsSyncMaestros.EncolarLocal("cliente", operacion, "{" & camposJson & baseJson & "}")
            Else
                'Caja seguidora: notifica via API al contrato.
                Dim payload As String =
                    "{" &
                    """idContrato"":" & MdlVariables.idContrato & "," &
                    """idEmpresa"":" & MdlVariables.idEmpresa & "," &
                    camposJson & "," &
                    """operation"":""" & operacion & """" &
                    "}"
                ' MdlVariables.idContrato and idEmpresa are concatenated as they are, so they
                ' appear unquoted in the JSON.
                ClsSyncMaestros.Notificar("cliente", payload)
            End If
        Catch
            ' Nunca propagamos: la sync no debe bloquear el grabado del cliente.
        End Try
        ' Clearing after every attempt, whether it succeeded or failed, stops one save's snapshot
        ' from being attached to a later notification.
        _baseSync = ""
    End Sub

    ''' <summary>
    ''' Reads the stored row through its own connection and a stored procedure, and keeps ten of its
    ''' fields as a JSON object in _baseSync. It does nothing unless this machine publishes, rutcte
    ''' parses as an Int32 and MdlVariables.StrCon is set; any error just leaves the snapshot empty.
    ''' </summary>
    Private Sub CapturarBaseSync()
        _baseSync = ""
        Try
            If Not ClsSyncMaestros.EsCajaQuePublica Then Exit Sub
            Dim rutInt As Integer
            ' Integer.TryParse rejects text with dots or a hyphen, and values above 2147483647.
            ' For example, "12.345.678" fails, and then no snapshot is taken.
            If Not Integer.TryParse(_rutcte, rutInt) Then Exit Sub
            If String.IsNullOrEmpty(MdlVariables.StrCon) Then Exit Sub

            'Conexion propia para leer el estado previo sin tocar la de la clase.
            Using cnB As New SqlConnection(MdlVariables.StrCon)
                ' Opening a new connection instead of using _bd leaves the class's own connection
                ' untouched. The Using blocks close the connection, command and reader even when
                ' the read throws.
                cnB.Open()
                Using cmd As New SqlCommand("dbo.sp_ApiPos_Cliente_LeerBase", cnB)
                    cmd.CommandType = CommandType.StoredProcedure
                    ' The 10-second limit keeps a slow snapshot read short. A timeout is caught
                    ' below, and the save continues without a base.
                    cmd.CommandTimeout = 10
                    cmd.Parameters.AddWithValue("@rutcte", rutInt)
                    Using dr As SqlDataReader = cmd.ExecuteReader()
                        If dr.Read() Then
                            ' Same keys as NotificarSync except rutcte. TextoDe and NumeroDe turn
                            ' NULL columns into "" and 0, so the object always has all ten
                            ' members.
                            _baseSync = "{" &
                                """digcte"":""" & ClsSyncMaestros.EscaparJson(TextoDe(dr, "digcte")) & """" &
                                ",""nomcte"":""" & ClsSyncMaestros.EscaparJson(TextoDe(dr, "nomcte")) & """" &
                                ",""gircte"":""" & ClsSyncMaestros.EscaparJson(TextoDe(dr, "gircte")) & """" &
                                ",""dircte"":""" & ClsSyncMaestros.EscaparJson(TextoDe(dr, "dircte")) & """" &
                                ",""comcte"":" & NumeroDe(dr, "comcte") &
                                ",""emacte"":""" & ClsSyncMaestros.EscaparJson(TextoDe(dr, "emacte")) & """" &
                                ",""foncte1"":""" & ClsSyncMaestros.EscaparJson(TextoDe(dr, "foncte1")) & """" &
                                ",""codlis"":" & NumeroDe(dr, "codlis") &
                                ",""codpag"":" & NumeroDe(dr, "codpag") &
                                ",""status"":" & NumeroDe(dr, "status") &
                                "}"
                        End If
                    End Using
                End Using
            End Using
        Catch
            ' Any failure, including a connection or timeout error, only loses the snapshot;
            ' Grabar still goes on to run its UPDATE.
            _baseSync = ""
        End Try
    End Sub

    ''' <summary>
    ''' Returns "" for a NULL column, otherwise the column's ToString text.
    ''' </summary>
    Private Shared Function TextoDe(dr As SqlDataReader, columna As String) As String
        If IsDBNull(dr(columna)) Then Return ""
        Return dr(columna).ToString()
    End Function

    ''' <summary>
    ''' Returns "0" for NULL, so the JSON always gets a number; otherwise returns the column text
    ''' passed through NumeroJson.
    ''' </summary>
    Private Shared Function NumeroDe(dr As SqlDataReader, columna As String) As String
        If IsDBNull(dr(columna)) Then Return "0"
        Return ClsSyncMaestros.NumeroJson(dr(columna).ToString())
    End Function

    ' Duplica las comillas simples para usar el valor dentro de un literal SQL
    Private Shared Function SqlTexto(valor As String) As String
        ' For example, a'b becomes a''b. Callers still add the surrounding quotes themselves.
        Return Replace(valor, "'", "''")
    End Function

    ' Comprueba que el valor sea numerico antes de usarlo fuera de comillas en SQL
    Private Shared Function SqlNumero(valor As String) As String
        ' Empty or Nothing input passes through untouched, which is why many callers put a literal
        ' 0 in front of the result.
        If String.IsNullOrEmpty(valor) Then Return valor
        Dim numero As Decimal
        ' Parsed in the invariant culture, allowing surrounding spaces, a leading sign and a point
        ' as the decimal separator. "-3", " 12 " and "1.5" pass; "1,5", "1e3" and "1,000" raise
        ' FormatException, which propagates before any SQL is sent.
        If Not Decimal.TryParse(valor, NumberStyles.AllowLeadingWhite Or NumberStyles.AllowTrailingWhite Or NumberStyles.AllowLeadingSign Or NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture, numero) Then
            Throw New FormatException("Valor numerico no valido: " & valor)
        End If
        ' Returns the original text, not the parsed number, so " 12 " keeps its spaces in the SQL.
        Return valor
    End Function

    'Leer datos del cliente importador para facturas de NP
    Function LeerCtaImportadorNP() As Boolean
        ' Copies columns like Leer case 0 does, but finds the row by codcte and also fills rutcte
        ' from it. It does not read loging, fecing, postResponsable, porcentajedcto or
        ' tipoPersona, so those fields keep their earlier values.
        Dim strRegistros As String

        strRegistros = " SELECT * FROM conCtacte "
        ' codcte goes unquoted through SqlNumero here, so a non-numeric code throws before the
        ' query runs.
        strRegistros = strRegistros & " WHERE codcte = " & SqlNumero(_codcte)
        Dim dr As SqlDataReader = _bd.obtenerDatos(strRegistros, 180)
        If IsNothing(dr) Then
            _isondatabase = False
            Return False
        End If
        ' Only the first row is read, and NULL columns leave their fields as they were.
        If dr.Read Then
            If Not IsDBNull(dr.Item("tipo")) Then
                _tipo = CStr(dr.Item("tipo"))
            End If
            If Not IsDBNull(dr.Item("nomcte")) Then
                _nomcte = CStr(dr.Item("nomcte"))
            End If
            If Not IsDBNull(dr.Item("rutcte")) Then
                _rutcte = CStr(dr.Item("rutcte"))
            End If
            If Not IsDBNull(dr.Item("digcte")) Then
                _digcte = CStr(dr.Item("digcte"))
            End If
            If Not IsDBNull(dr.Item("dircte")) Then
                _dircte = CStr(dr.Item("dircte"))
            End If
            If Not IsDBNull(dr.Item("comcte")) Then
                _comcte = CInt(dr.Item("comcte"))
            End If
            If Not IsDBNull(dr.Item("ciucte")) Then
                _ciucte = CInt(dr.Item("ciucte"))
            End If
            If Not IsDBNull(dr.Item("regcte")) Then
                _regcte = CInt(dr.Item("regcte"))
            End If
            If Not IsDBNull(dr.Item("foncte1")) Then
                _foncte1 = CStr(dr.Item("foncte1"))
            End If
            If Not IsDBNull(dr.Item("foncte2")) Then
                _foncte2 = CStr(dr.Item("foncte2"))
            End If
            If Not IsDBNull(dr.Item("faxcte1")) Then
                _faxcte1 = CStr(dr.Item("faxcte1"))
            End If
            If Not IsDBNull(dr.Item("emacte")) Then
                _emacte = CStr(dr.Item("emacte"))
            End If
            If Not IsDBNull(dr.Item("gircte")) Then
                _gircte = CStr(dr.Item("gircte"))
            End If
            If Not IsDBNull(dr.Item("coment")) Then
                _coment = CStr(dr.Item("coment"))
            End If
            If Not IsDBNull(dr.Item("codpag")) Then
                _codpag = CStr(dr.Item("codpag"))
            End If
            If Not IsDBNull(dr.Item("plapag")) Then
                _plapag = CStr(dr.Item("plapag"))
            End If
            If Not IsDBNull(dr.Item("cuentapago")) Then
                _cuentapago = CStr(dr.Item("cuentapago"))
            End If
            If Not IsDBNull(dr.Item("cuentaclientes")) Then
                _cuentaclientes = CStr(dr.Item("cuentaclientes"))
            End If
            If Not IsDBNull(dr.Item("status")) Then
                _status = CStr(dr.Item("status"))
            End If
            If Not IsDBNull(dr.Item("fecsta")) Then
                _fecsta = CStr(dr.Item("fecsta"))
            End If
            If Not IsDBNull(dr.Item("motivo")) Then
                _motivo = CStr(dr.Item("motivo"))
            End If
            If Not IsDBNull(dr.Item("maxcred")) Then
                _maxcred = CStr(dr.Item("maxcred"))
            End If
            If Not IsDBNull(dr.Item("uticred")) Then
                _uticred = CStr(dr.Item("uticred"))
            End If
            If Not IsDBNull(dr.Item("discred")) Then
                _discred = CStr(dr.Item("discred"))
            End If
            If Not IsDBNull(dr.Item("ingcte")) Then
                _ingcte = CStr(dr.Item("ingcte"))
            End If
            If Not IsDBNull(dr.Item("codlis")) Then
                _codlis = CStr(dr.Item("codlis"))
            End If
            If Not IsDBNull(dr.Item("codcen")) Then
                _codcen = CStr(dr.Item("codcen"))
            End If
            If Not IsDBNull(dr.Item("codven")) Then
                _codven = CStr(dr.Item("codven"))
            End If
            If Not IsDBNull(dr.Item("cobrador")) Then
                _cobrador = CStr(dr.Item("cobrador"))
            End If
            If Not IsDBNull(dr.Item("medpag")) Then
                _medpag = CStr(dr.Item("medpag"))
            Else
                _medpag = -1
            End If
            If Not IsDBNull(dr.Item("ciudad")) Then
                _ciudad = CStr(dr.Item("ciudad"))
            End If

            If Not IsDBNull(dr.Item("fantasia")) Then
                _fantasia = CStr(dr.Item("fantasia"))
            Else
                fantasia = ""
            End If

            If Not IsDBNull(dr.Item("retenedor")) Then
                _retenedor = CStr(dr.Item("retenedor"))
            Else
                retenedor = 0
            End If

            If Not IsDBNull(dr.Item("logmod")) Then
                _logmod = CStr(dr.Item("logmod"))
            End If
            If Not IsDBNull(dr.Item("fecmod")) Then
                _fecmod = CDate(dr.Item("fecmod"))
            End If

            If Not IsDBNull(dr.Item("logmodestado")) Then
                _logmodestado = CStr(dr.Item("logmodestado"))
            End If

            If Not IsDBNull(dr.Item("fecmodestado")) Then
                _fecmodestado = CStr(dr.Item("fecmodestado"))
            End If

            If Not IsDBNull(dr.Item("exento")) Then
                Exento = Convert.ToBoolean(dr.Item("exento"))
            End If

            If Not IsDBNull(dr.Item("pais")) Then
                _pais = CStr(dr.Item("pais"))
            End If

            ' A found row makes the next Grabar or Grabar_Basico treat the customer as stored.
            _isondatabase = True
            LeerCtaImportadorNP = True
        Else
            _isondatabase = False
            LeerCtaImportadorNP = False
        End If
        dr.Close()
        _bd.CerrarBD()
    End Function

    'Grabar datos de importador del cliente desde facturas de NP
    Function Grabar_Basico() As Boolean
        ' Inserts a minimal customer row of 16 columns. If the instance is already marked as
        ' stored, it writes nothing and returns False. Columns not listed get whatever the table
        ' supplies for omitted columns.
        Dim strRegistros As String = Nothing
        If Not (_isondatabase) Then
            'Tipo = 0 para clientes nacionales y 1 export.
            strRegistros = " INSERT INTO conCtacte (rutcte "
            strRegistros = strRegistros & ",codcte "
            strRegistros = strRegistros & ",nomcte "
            strRegistros = strRegistros & ",digcte "
            strRegistros = strRegistros & ",dircte "
            strRegistros = strRegistros & ",gircte "
            strRegistros = strRegistros & ",comcte "
            strRegistros = strRegistros & ",ciucte "
            strRegistros = strRegistros & ",regcte "
            strRegistros = strRegistros & ",foncte1 "
            strRegistros = strRegistros & ",emacte "
            strRegistros = strRegistros & ",loging "
            strRegistros = strRegistros & ",fecing "
            strRegistros = strRegistros & ",logmod "
            strRegistros = strRegistros & ",fecmod "
            strRegistros = strRegistros & ",exento "
            strRegistros = strRegistros & ")"

            ' These values pair with the 16 columns above by position. The creation and
            ' modification stamps both get the current user and GETDATE().
            strRegistros = strRegistros & " VALUES ( " & SqlNumero(_rutcte)
            strRegistros = strRegistros & "        ,'" & SqlTexto(_codcte) & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_nomcte) & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_digcte) & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_dircte) & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_gircte) & "'"
            strRegistros = strRegistros & "        , 0" & _comcte
            strRegistros = strRegistros & "        , 0" & _ciucte
            strRegistros = strRegistros & "        , 0" & _regcte
            strRegistros = strRegistros & "        ,'" & SqlTexto(_foncte1) & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_emacte) & "'"
            strRegistros = strRegistros & "        ,'" & MdlVariables.login_id & "'"
            strRegistros = strRegistros & "        , GETDATE()"
            strRegistros = strRegistros & "        ,'" & MdlVariables.login_id & "'"
            strRegistros = strRegistros & "        , GETDATE()"
            strRegistros = strRegistros & "        ," & Convert.ToByte(Exento)
            strRegistros = strRegistros & ")"
        Else
            Return False
        End If

        _bd.EjecutarSQL(strRegistros, False, True)
        ' After the execute call the instance counts as stored, so calling this method again
        ' returns False instead of inserting a second time.
        _isondatabase = True
        NotificarSync("upsert")

        Return True
    End Function

    ' Borrar datos
    Function Borrar() As Boolean
        Dim strRegistros As String
        ' Returns True only when the instance was marked as stored. In every case the flag ends up
        ' False, so the next Grabar would INSERT.
        Borrar = False

        If _isondatabase Then
            ' Removes the customer row and every branch, delivery-address and contact row with the
            ' same rutcte, as four separate statements in this order.
            strRegistros = " DELETE conCtacte "
            strRegistros = strRegistros & " WHERE  rutcte = " & SqlNumero(_rutcte)
            _bd.EjecutarSQL(strRegistros, False, True)

            strRegistros = " DELETE conSucursales "
            strRegistros = strRegistros & " WHERE  rutcte = " & SqlNumero(_rutcte)
            _bd.EjecutarSQL(strRegistros, False, True)

            strRegistros = " DELETE conDirecciones "
            strRegistros = strRegistros & " WHERE  rutcte = " & SqlNumero(_rutcte)
            _bd.EjecutarSQL(strRegistros, False, True)

            strRegistros = " DELETE conContactos "
            strRegistros = strRegistros & " WHERE  rutcte = " & SqlNumero(_rutcte)
            _bd.EjecutarSQL(strRegistros, False, True)

            ' The delete notification carries the field values still held in memory, so rutcte and
            ' the other fields must still be set here. Borrar captures no base snapshot.
            NotificarSync("delete")

            Borrar = True
        End If
        _isondatabase = False
    End Function

    ' Leer subcuenta
    Function LeerSucursal() As Boolean
        Dim strRegistros As String
        LeerSucursal = False

        ' Finds one branch by rutcte and codsuc; only the first row returned is read.
        strRegistros = " SELECT * FROM ConSucursales "
        strRegistros = strRegistros & " WHERE rutcte = " & SqlNumero(_rutcte)
        strRegistros = strRegistros & " AND codsuc = " & SqlNumero(_codsuc)
        strRegistros = strRegistros & " ORDER BY codsuc"

        ' When rutcte is empty the query is skipped, and the method returns False with the flag
        ' unchanged.
        If Not _rutcte = "" Then
            Dim dr As SqlDataReader = _bd.obtenerDatos(strRegistros, 180)

            If dr.Read Then
                If Not IsDBNull(dr.Item("nomsuc")) Then
                    _nomsuc = CStr(dr.Item("nomsuc"))
                End If
                If Not IsDBNull(dr.Item("codsuc")) Then
                    _codsuc = CStr(dr.Item("codsuc"))
                End If
                If Not IsDBNull(dr.Item("dirdes")) Then
                    _dirdes = CStr(dr.Item("dirdes"))
                End If
                If Not IsDBNull(dr.Item("dirsuc")) Then
                    _dirsuc = CStr(dr.Item("dirsuc"))
                End If
                If Not IsDBNull(dr.Item("comsuc")) Then
                    _comsuc = CStr(dr.Item("comsuc"))
                End If
                If Not IsDBNull(dr.Item("ciusuc")) Then
                    _ciusuc = CStr(dr.Item("ciusuc"))
                End If
                If Not IsDBNull(dr.Item("regsuc")) Then
                    _regsuc = CStr(dr.Item("regsuc"))
                End If
                If Not IsDBNull(dr.Item("fonsuc")) Then
                    _fonsuc = CStr(dr.Item("fonsuc"))
                End If
                If Not IsDBNull(dr.Item("faxsuc")) Then
                    _faxsuc = CStr(dr.Item("faxsuc"))
                End If
                ' This sets the same _isondatabase that Grabar uses, so reading a branch between
                ' Leer and Grabar changes how the customer is saved.
                _isondatabase = True
                LeerSucursal = True
            Else
                _isondatabase = False
                LeerSucursal = False
            End If
            dr.Close()
            _bd.CerrarBD()
        End If
    End Function

    ' Leer subcuenta para cliente
    Function LeerSucursal_Cliente() As Boolean
        Dim strRegistros As String
        LeerSucursal_Cliente = False

        ' Same lookup as LeerSucursal but without ORDER BY. It also copies the branch's ciudad
        ' into the customer-level ciudad field, which Grabar later writes to conCtacte.
        strRegistros = " SELECT * FROM ConSucursales "
        strRegistros = strRegistros & " WHERE rutcte = " & SqlNumero(_rutcte)
        strRegistros = strRegistros & " AND codsuc = " & SqlNumero(_codsuc)

        If Not _rutcte = "" Then
            Dim dr As SqlDataReader = _bd.obtenerDatos(strRegistros, 180)

            If dr.Read Then
                If Not IsDBNull(dr.Item("nomsuc")) Then
                    _nomsuc = CStr(dr.Item("nomsuc"))
                End If
                If Not IsDBNull(dr.Item("codsuc")) Then
                    _codsuc = CStr(dr.Item("codsuc"))
                End If
                If Not IsDBNull(dr.Item("dirdes")) Then
                    _dirdes = CStr(dr.Item("dirdes"))
                End If
                If Not IsDBNull(dr.Item("dirsuc")) Then
                    _dirsuc = CStr(dr.Item("dirsuc"))
                End If
                If Not IsDBNull(dr.Item("comsuc")) Then
                    _comsuc = CStr(dr.Item("comsuc"))
                End If
                If Not IsDBNull(dr.Item("ciusuc")) Then
                    _ciusuc = CStr(dr.Item("ciusuc"))
                End If
                If Not IsDBNull(dr.Item("regsuc")) Then
                    _regsuc = CStr(dr.Item("regsuc"))
                End If
                If Not IsDBNull(dr.Item("fonsuc")) Then
                    _fonsuc = CStr(dr.Item("fonsuc"))
                End If
                If Not IsDBNull(dr.Item("faxsuc")) Then
                    _faxsuc = CStr(dr.Item("faxsuc"))
                End If
                If Not IsDBNull(dr.Item("ciudad")) Then
                    _ciudad = CStr(dr.Item("ciudad"))
                End If
                _isondatabase = True
                LeerSucursal_Cliente = True
            Else
                _isondatabase = False
                LeerSucursal_Cliente = False
            End If
            dr.Close()
            _bd.CerrarBD()
        End If
    End Function

    ' Grabar Sucursal
    Function GrabarSucursal() As Boolean
        Dim strRegistros As String
        GrabarSucursal = False

        ' The shared flag chooses UPDATE or INSERT, so LeerSucursal for the same rutcte and codsuc
        ' should run first. The flag becomes True only when the execute call reports success.
        If _isondatabase Then
            strRegistros = " UPDATE ConSucursales "
            strRegistros = strRegistros & " SET    nomsuc  = '" & SqlTexto(_nomsuc) & "'"
            strRegistros = strRegistros & "       ,dirdes  = '" & SqlTexto(_dirdes) & "'"
            strRegistros = strRegistros & "       ,dirsuc  = '" & SqlTexto(_dirsuc) & "'"
            ' The commune, city and region ids go unquoted through SqlNumero, so they must hold
            ' numeric text.
            strRegistros = strRegistros & "       ,comsuc  =  " & SqlNumero(_comsuc)
            strRegistros = strRegistros & "       ,ciusuc  =  " & SqlNumero(_ciusuc)
            strRegistros = strRegistros & "       ,regsuc  =  " & SqlNumero(_regsuc)
            strRegistros = strRegistros & "       ,fonsuc  = '" & SqlTexto(_fonsuc) & "'"
            strRegistros = strRegistros & "       ,faxsuc  = '" & SqlTexto(_faxsuc) & "'"
            strRegistros = strRegistros & " WHERE  rutcte  =  " & SqlNumero(_rutcte)
            strRegistros = strRegistros & " AND codsuc =  " & SqlNumero(_codsuc)
        Else
            strRegistros = " INSERT INTO ConSucursales ("
            strRegistros = strRegistros & "rutcte "
            strRegistros = strRegistros & ",codsuc "
            strRegistros = strRegistros & ",nomsuc "
            strRegistros = strRegistros & ",dirdes "
            strRegistros = strRegistros & ",dirsuc "
            strRegistros = strRegistros & ",comsuc "
            strRegistros = strRegistros & ",ciusuc "
            strRegistros = strRegistros & ",regsuc "
            strRegistros = strRegistros & ",fonsuc "
            strRegistros = strRegistros & ",faxsuc "
            strRegistros = strRegistros & ")"
            strRegistros = strRegistros & " VALUES ( "
            ' The 10 columns above pair with these 10 values by position.
            strRegistros = strRegistros & "         '" & SqlTexto(_rutcte) & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_codsuc) & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_nomsuc) & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_dirdes) & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_dirsuc) & "'"
            ' The leading 0 turns an empty commune id into 0 and turns 7 into 07.
            strRegistros = strRegistros & "        , 0" & SqlNumero(_comsuc)
            strRegistros = strRegistros & "        , 0" & SqlNumero(_ciusuc)
            strRegistros = strRegistros & "        , 0" & SqlNumero(_regsuc)
            strRegistros = strRegistros & "        ,'" & SqlTexto(_fonsuc) & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_faxsuc) & "'"
            strRegistros = strRegistros & ")"
        End If

        If _bd.EjecutarSQL(strRegistros, False, True) Then
            _isondatabase = True
            GrabarSucursal = True
        End If

    End Function

    ' Grabar Sucursal Para los Clientes
    Function GrabarSucursal_Cliente() As Boolean
        Dim strRegistros As String
        GrabarSucursal_Cliente = False

        ' Unlike GrabarSucursal, this version also saves ciudad and the audit pair logmod and
        ' fecmod, taken from MdlVariables.login_id and GETDATE().
        If _isondatabase Then
            strRegistros = " UPDATE ConSucursales "
            strRegistros = strRegistros & " SET    nomsuc  = '" & SqlTexto(_nomsuc) & "'"
            strRegistros = strRegistros & "       ,dirdes  = '" & SqlTexto(_dirdes) & "'"
            strRegistros = strRegistros & "       ,dirsuc  = '" & SqlTexto(_dirsuc) & "'"
            strRegistros = strRegistros & "       ,comsuc  =  0" & SqlNumero(_comsuc)
            strRegistros = strRegistros & "       ,ciusuc  =  0" & SqlNumero(_ciusuc)
            strRegistros = strRegistros & "       ,regsuc  =  0" & SqlNumero(_regsuc)
            strRegistros = strRegistros & "       ,fonsuc  = '" & SqlTexto(_fonsuc) & "'"
            strRegistros = strRegistros & "       ,faxsuc  = '" & SqlTexto(_faxsuc) & "'"
            strRegistros = strRegistros & "       ,ciudad  = '" & SqlTexto(_ciudad) & "'"
            strRegistros = strRegistros & "       ,logmod = '" & MdlVariables.login_id & "'"
            strRegistros = strRegistros & "       ,fecmod = GETDATE() "
            strRegistros = strRegistros & " WHERE  rutcte  =  " & SqlNumero(_rutcte)
            strRegistros = strRegistros & " AND codsuc =  " & SqlNumero(_codsuc)
        Else
            ' 15 columns pair with 15 values below. loging and logmod get the current user, and
            ' fecing and fecmod get the server time.
            strRegistros = " INSERT INTO ConSucursales ("
            strRegistros = strRegistros & "rutcte "
            strRegistros = strRegistros & ",codsuc "
            strRegistros = strRegistros & ",nomsuc "
            strRegistros = strRegistros & ",dirdes "
            strRegistros = strRegistros & ",dirsuc "
            strRegistros = strRegistros & ",comsuc "
            strRegistros = strRegistros & ",ciusuc "
            strRegistros = strRegistros & ",regsuc "
            strRegistros = strRegistros & ",fonsuc "
            strRegistros = strRegistros & ",faxsuc "
            strRegistros = strRegistros & ",loging "
            strRegistros = strRegistros & ",fecing "
            strRegistros = strRegistros & ",logmod "
            strRegistros = strRegistros & ",fecmod "
            strRegistros = strRegistros & ",ciudad "
            strRegistros = strRegistros & ")"
            strRegistros = strRegistros & " VALUES ( "
            strRegistros = strRegistros & "          " & SqlNumero(_rutcte)
            strRegistros = strRegistros & "        ," & SqlNumero(_codsuc)
            strRegistros = strRegistros & "        ,'" & SqlTexto(_nomsuc) & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_dirdes) & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_dirsuc) & "'"
            ' Trim is called on comsuc and ciusuc, so both must be set; a Nothing value raises
            ' NullReferenceException before any SQL is sent.
            strRegistros = strRegistros & "        , 0" & SqlNumero(_comsuc.Trim())
            strRegistros = strRegistros & "        , 0" & SqlNumero(_ciusuc.Trim)
            ' regsuc goes through CInt instead of SqlNumero, so "3" is sent as 03 and non-numeric
            ' text raises an exception.
            strRegistros = strRegistros & "        , 0" & CInt(_regsuc).ToString.Trim
            strRegistros = strRegistros & "        ,'" & SqlTexto(_fonsuc) & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_faxsuc) & "'"
            strRegistros = strRegistros & "        , '" & MdlVariables.login_id & "'"
            strRegistros = strRegistros & "        , GETDATE()"
            strRegistros = strRegistros & "        ,'" & MdlVariables.login_id & "'"
            strRegistros = strRegistros & "        , GETDATE()"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_ciudad) & "'"
            strRegistros = strRegistros & ")"
        End If

        If _bd.EjecutarSQL(strRegistros, False, True) Then
            _isondatabase = True
            GrabarSucursal_Cliente = True
        End If

    End Function

    ' Borrar Sucrusal
    Function BorrarSucursal() As Boolean
        Dim strRegistros As String
        BorrarSucursal = False

        ' Removes the branch and its contacts by rutcte and codsuc. It returns True only when the
        ' flag was set, and leaves the flag False either way.
        If _isondatabase Then
            strRegistros = " DELETE ConSucursales "
            strRegistros = strRegistros & " WHERE  rutcte = " & SqlNumero(_rutcte)
            strRegistros = strRegistros & " AND codsuc = " & SqlNumero(_codsuc)
            _bd.EjecutarSQL(strRegistros, False, True)

            strRegistros = " DELETE ConContactos "
            strRegistros = strRegistros & " WHERE  rutcte = " & SqlNumero(_rutcte)
            strRegistros = strRegistros & " AND codsuc = " & SqlNumero(_codsuc)
            _bd.EjecutarSQL(strRegistros, False, True)
            BorrarSucursal = True
        End If
        _isondatabase = False
    End Function

    ' Leer Despacho
    Function LeerDespacho() As Boolean
        Dim strRegistros As String
        LeerDespacho = False

        ' Finds one delivery address by rutcte and coddes. The 0 prefix turns an empty coddes into
        ' 0, which matches only a row whose coddes is 0.
        strRegistros = " SELECT * FROM condirecciones "
        strRegistros = strRegistros & " WHERE rutcte = " & SqlNumero(_rutcte)
        strRegistros = strRegistros & " AND coddes = 0" & SqlNumero(_coddes)

        If Not _rutcte = "" Then
            Dim dr As SqlDataReader = _bd.obtenerDatos(strRegistros, 180)

            If dr.Read Then
                If Not IsDBNull(dr.Item("coddes")) Then
                    _coddes = CStr(dr.Item("coddes"))
                End If
                If Not IsDBNull(dr.Item("dirdes")) Then
                    _dirdes = CStr(dr.Item("dirdes"))
                End If
                If Not IsDBNull(dr.Item("comdes")) Then
                    _comdes = CStr(dr.Item("comdes"))
                End If
                If Not IsDBNull(dr.Item("ciudes")) Then
                    _ciudes = CStr(dr.Item("ciudes"))
                End If
                If Not IsDBNull(dr.Item("regdes")) Then
                    _regdes = CStr(dr.Item("regdes"))
                End If
                ' Sets the shared flag, so a GrabarDespacho after a successful read updates this
                ' address instead of inserting one.
                _isondatabase = True
                LeerDespacho = True
            Else
                _isondatabase = False
                LeerDespacho = False
            End If
            dr.Close()
        End If
    End Function

    'Leer datos del despacho para facturas de NP.
    Function LeerDespachoImportNP() As Boolean
        Dim strRegistros As String
        LeerDespachoImportNP = False

        ' Filters by rutcte only and reads the first row returned. With several addresses and no
        ' ORDER BY, SQL Server does not guarantee which one comes first.
        strRegistros = " SELECT * FROM condirecciones "
        strRegistros = strRegistros & " WHERE rutcte = " & SqlNumero(_rutcte)

        If Not _rutcte = "" Then
            Dim dr As SqlDataReader = _bd.obtenerDatos(strRegistros, 180)

            If dr.Read Then
                If Not IsDBNull(dr.Item("coddes")) Then
                    _coddes = CStr(dr.Item("coddes"))
                End If
                If Not IsDBNull(dr.Item("dirdes")) Then
                    _dirdes = CStr(dr.Item("dirdes"))
                End If
                If Not IsDBNull(dr.Item("comdes")) Then
                    _comdes = CStr(dr.Item("comdes"))
                End If
                If Not IsDBNull(dr.Item("ciudes")) Then
                    _ciudes = CStr(dr.Item("ciudes"))
                End If
                If Not IsDBNull(dr.Item("regdes")) Then
                    _regdes = CStr(dr.Item("regdes"))
                End If
                _isondatabase = True
                LeerDespachoImportNP = True
            Else
                _isondatabase = False
                LeerDespachoImportNP = False
            End If
            dr.Close()
        End If
    End Function

    Function LeerVendedorCliente() As Boolean
        Dim strRegistros As String
        LeerVendedorCliente = False

        ' Joins the customer to venVendedores on codven and keeps one row. codven is therefore
        ' filled only when the customer's seller code exists in venVendedores; when nothing
        ' matches, the flag becomes False.
        strRegistros = " select top(1) * from venVendedores join conctacte "
        strRegistros = strRegistros & " on venVendedores.codven = conctacte.codven"
        strRegistros = strRegistros & " where rutcte =" & SqlNumero(_rutcte)
        strRegistros = strRegistros & "order by conctacte.codven asc"

        If Not _rutcte = "" Then
            Dim dr As SqlDataReader = _bd.obtenerDatos(strRegistros, 180)

            If dr.Read Then

                If Not IsDBNull(dr.Item("codven")) Then
                    _codven = CStr(dr.Item("codven"))
                End If

                _isondatabase = True
                LeerVendedorCliente = True
            Else
                _isondatabase = False
                LeerVendedorCliente = False
            End If
            dr.Close()
        End If
    End Function

    ' Leer despacho por nombre si existe
    Function LeerDespachoNombre(cliente As Integer, direccion As String) As Boolean
        Dim strRegistros As String
        LeerDespachoNombre = False
        ' The flag is cleared first, so a miss leaves the instance ready for GrabarDespacho to
        ' INSERT the new address.
        _isondatabase = False

        strRegistros = " SELECT * FROM condirecciones "
        ' cliente is an Integer and is appended directly. direccion is trimmed and must equal
        ' dirdes under the database's own comparison rules.
        strRegistros = strRegistros & " WHERE rutcte = " & cliente
        strRegistros = strRegistros & " AND dirdes = '" & SqlTexto(direccion.Trim) & "'"

        Dim dr As SqlDataReader = _bd.obtenerDatos(strRegistros, 180)

        ' On a match, coddes is taken from the row, so GrabarDespacho then updates that address
        ' instead of adding another one.
        If dr.Read Then
            If Not IsDBNull(dr.Item("coddes")) Then
                _coddes = CStr(dr.Item("coddes"))
            End If

            If Not IsDBNull(dr.Item("dirdes")) Then
                _dirdes = CStr(dr.Item("dirdes"))
            End If

            If Not IsDBNull(dr.Item("comdes")) Then
                _comdes = CStr(dr.Item("comdes"))
            End If

            If Not IsDBNull(dr.Item("ciudes")) Then
                _ciudes = CStr(dr.Item("ciudes"))
            End If

            If Not IsDBNull(dr.Item("regdes")) Then
                _regdes = CStr(dr.Item("regdes"))
            End If

            LeerDespachoNombre = True
            _isondatabase = True
        End If

        dr.Close()
    End Function

    ' Grabar Despacho
    Function GrabarDespacho() As Boolean
        Dim strRegistros As String

        ' The UPDATE matches rutcte and coddes. The INSERT below leaves coddes out of its column
        ' list entirely.
        If _isondatabase Then
            strRegistros = " UPDATE condirecciones "
            strRegistros = strRegistros & " SET    dirdes  = '" & SqlTexto(_dirdes) & "'"
            strRegistros = strRegistros & "       ,comdes  = '" & SqlTexto(_comdes) & "'"
            strRegistros = strRegistros & "       ,ciudes  = '" & SqlTexto(_ciudes) & "'"
            strRegistros = strRegistros & "       ,regdes  = '" & SqlTexto(_regdes) & "'"
            strRegistros = strRegistros & " WHERE  rutcte  =  " & SqlNumero(_rutcte)
            strRegistros = strRegistros & " AND coddes =  " & SqlNumero(_coddes)
        Else
            strRegistros = " INSERT INTO condirecciones ("
            strRegistros = strRegistros & "rutcte "
            strRegistros = strRegistros & ",dirdes "
            strRegistros = strRegistros & ",comdes "
            strRegistros = strRegistros & ",ciudes "
            strRegistros = strRegistros & ",regdes "
            strRegistros = strRegistros & ")"
            strRegistros = strRegistros & " VALUES ( "
            strRegistros = strRegistros & "         '" & SqlTexto(_rutcte) & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_dirdes) & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_comdes) & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_ciudes) & "'"
            strRegistros = strRegistros & "        ,'" & SqlTexto(_regdes) & "'"
            strRegistros = strRegistros & ")"
        End If

        _bd.EjecutarSQL(strRegistros, False, True)
        _isondatabase = True
        Return True
    End Function

    ' Grabar Despacho que sirva además para la carga de clientes
    ' no reconocibles (solo tiene rut)
    Function GrabarDespachoCarga() As Boolean
        Dim strRegistros As String

        ' Always inserts, without reading or changing _isondatabase, and returns the execute
        ' call's result directly. Only rutcte and the four address fields are needed, which suits
        ' rows loaded with nothing more than a rut.
        strRegistros = " INSERT INTO condirecciones ("
        strRegistros = strRegistros & "rutcte "
        strRegistros = strRegistros & ",dirdes "
        strRegistros = strRegistros & ",comdes "
        strRegistros = strRegistros & ",ciudes "
        strRegistros = strRegistros & ",regdes "
        strRegistros = strRegistros & ")"
        strRegistros = strRegistros & " VALUES ( "
        strRegistros = strRegistros & "         '" & SqlTexto(_rutcte) & "'"
        strRegistros = strRegistros & "        ,'" & SqlTexto(_dirdes) & "'"
        strRegistros = strRegistros & "        ,'" & SqlTexto(_comdes) & "'"
        strRegistros = strRegistros & "        ,'" & SqlTexto(_ciudes) & "'"
        strRegistros = strRegistros & "        ,'" & SqlTexto(_regdes) & "'"
        strRegistros = strRegistros & ")"

        Return _bd.EjecutarSQL(strRegistros, False, True)
    End Function

    ' Borrar Despacho
    Function BorrarDespacho() As Boolean
        Dim strRegistros As String
        BorrarDespacho = False

        If _isondatabase Then
            strRegistros = " DELETE condirecciones "
            strRegistros = strRegistros & " WHERE  rutcte = " & SqlNumero(_rutcte)
            strRegistros = strRegistros & " AND coddes = " & SqlNumero(_coddes)
            _bd.EjecutarSQL(strRegistros, False, True)
            BorrarDespacho = True
        End If
        _isondatabase = False
    End Function

    ' Importar
    Function Importar_Clientes(archivo As String, tipo As Integer, unidad As String) As Boolean
        Dim strRegistros As String
        Dim dr As SqlDataReader
        Dim i As Integer = 0

        'Tipo = 0 para clientes nacionales y 1 export.
        strRegistros = "exec Contabilidad..sp_Importacion_Clientes "
        ' The file, tipo, the unit and MdlVariables.mi_Servidor are passed positionally, so their
        ' order must stay as written. tipo is an Integer and goes in unquoted.
        strRegistros = strRegistros & "'" & SqlTexto(archivo) & "'"
        strRegistros = strRegistros & ", " & tipo
        strRegistros = strRegistros & ", '" & SqlTexto(unidad) & "'"
        strRegistros = strRegistros & ", '" & MdlVariables.mi_Servidor & "'"

        dr = _bd.obtenerDatos(strRegistros, 180)
        Dim al As New ArrayList
        Importar_Clientes = False
        ' Returns True as soon as any row is read, even one whose output column is NULL; only
        ' non-NULL output values are kept.
        Do While dr.Read
            If Not IsDBNull(dr.Item("output")) Then
                al.Add(dr.Item("output"))
            End If
            Importar_Clientes = True
        Loop

        ' The array is resized to the message count: 3 rows give indexes 0 to 2, and no rows give
        ' ReDim with -1, which is an empty array. Old messages never remain.
        ReDim MdlVariables.mensajes_exp(al.Count - 1)
        al.CopyTo(MdlVariables.mensajes_exp)

        dr.Close()

    End Function

    ' Exportar
    Function Exportar_Clientes_CC(hora As String, unidad As String) As Boolean
        Dim strRegistros As String
        Dim dr As SqlDataReader
        Dim i As Integer = 0

        ' Same pattern as Importar_Clientes, passing the hour, the unit and the server. This
        ' variant returns False at once if no reader comes back.
        strRegistros = "exec sp_VenExportacion_Clientes_CC "
        strRegistros = strRegistros & "'" & SqlTexto(hora) & "'"
        strRegistros = strRegistros & ", '" & SqlTexto(unidad) & "'"
        strRegistros = strRegistros & ", '" & MdlVariables.mi_Servidor & "'"

        dr = _bd.obtenerDatos(strRegistros, 180)
        If IsNothing(dr) Then
            Return False
        End If
        Dim al As New ArrayList
        Exportar_Clientes_CC = False
        Do While dr.Read
            If Not IsDBNull(dr.Item("output")) Then
                al.Add(dr.Item("output"))
            End If
            Exportar_Clientes_CC = True
        Loop

        ' mensajes_exp is replaced by this call's messages, so the caller must read it before the
        ' next import or export runs.
        ReDim MdlVariables.mensajes_exp(al.Count - 1)
        al.CopyTo(MdlVariables.mensajes_exp)

        dr.Close()
    End Function

    ' Exportar
    Function Exportar_Clientes_CON(hora As String, unidad As String) As Boolean
        Dim strRegistros As String
        Dim dr As SqlDataReader
        Dim i As Integer = 0

        ' Same as Exportar_Clientes_CC apart from the stored procedure, and it returns False
        ' through its default when no rows come back.
        strRegistros = "exec sp_VenExportacion_Clientes_CON "
        strRegistros = strRegistros & "'" & SqlTexto(hora) & "'"
        strRegistros = strRegistros & ", '" & SqlTexto(unidad) & "'"
        strRegistros = strRegistros & ", '" & MdlVariables.mi_Servidor & "'"

        dr = _bd.obtenerDatos(strRegistros, 180)
        Dim al As New ArrayList
        Exportar_Clientes_CON = False
        Do While dr.Read
            If Not IsDBNull(dr.Item("output")) Then
                al.Add(dr.Item("output"))
            End If
            Exportar_Clientes_CON = True
        Loop

        ReDim MdlVariables.mensajes_exp(al.Count - 1)
        al.CopyTo(MdlVariables.mensajes_exp)

        dr.Close()
    End Function

    ' Exportar
    Function Exportar_Clientes_DES(hora As String, unidad As String) As Boolean
        Dim strRegistros As String
        Dim dr As SqlDataReader
        Dim i As Integer = 0

        ' Same collection pattern as the other export methods, for the address export procedure.
        strRegistros = "exec sp_VenExportacion_Clientes_DES "
        strRegistros = strRegistros & "'" & SqlTexto(hora) & "'"
        strRegistros = strRegistros & ", '" & SqlTexto(unidad) & "'"
        strRegistros = strRegistros & ", '" & MdlVariables.mi_Servidor & "'"

        dr = _bd.obtenerDatos(strRegistros, 180)
        Dim al As New ArrayList
        Exportar_Clientes_DES = False
        Do While dr.Read
            If Not IsDBNull(dr.Item("output")) Then
                al.Add(dr.Item("output"))
            End If
            Exportar_Clientes_DES = True
        Loop

        ReDim MdlVariables.mensajes_exp(al.Count - 1)
        al.CopyTo(MdlVariables.mensajes_exp)

        dr.Close()
    End Function

    ' Exportar
    Function Exportar_Clientes_SUC(hora As String, unidad As String) As Boolean
        Dim strRegistros As String
        Dim dr As SqlDataReader
        Dim i As Integer = 0

        ' Same collection pattern as the other export methods, for the branch export procedure.
        strRegistros = "exec sp_venExportacion_Clientes_SUC "
        strRegistros = strRegistros & "'" & SqlTexto(hora) & "'"
        strRegistros = strRegistros & ", '" & SqlTexto(unidad) & "'"
        strRegistros = strRegistros & ", '" & MdlVariables.mi_Servidor & "'"

        dr = _bd.obtenerDatos(strRegistros, 180)
        Dim al As New ArrayList
        Exportar_Clientes_SUC = False
        Do While dr.Read
            If Not IsDBNull(dr.Item("output")) Then
                al.Add(dr.Item("output"))
            End If
            Exportar_Clientes_SUC = True
        Loop

        ReDim MdlVariables.mensajes_exp(al.Count - 1)
        al.CopyTo(MdlVariables.mensajes_exp)

        dr.Close()
    End Function

    ' Buscar region por la comuna
    Function Region_PorComuna() As String

        Dim strRegistros As String
        Dim dr As SqlDataReader

        Region_PorComuna = ""
        ' The 0 prefix turns an empty idcomuna into 0. The result is "" when there is no reader,
        ' no row, or a NULL Region.
        strRegistros = "exec sp_SolRegion_Sel_Por_Comuna " & "0" & SqlNumero(_idcomuna)
        dr = _bd.obtenerDatos(strRegistros, 180)
        If IsNothing(dr) Then
            Exit Function
        Else
            If dr.Read Then
                If Not IsDBNull(dr.Item("Region")) Then
                    Region_PorComuna = dr.Item("Region")
                End If
            End If

            dr.Close()
        End If
    End Function

    ' Buscar archivos en directorio de 'exportar'
    Function Buscar_Archivo(archivo As String, unidad_busqueda As String) As Boolean

        Dim strRegistros As String
        Dim dr As SqlDataReader
        Dim i As Integer = 0

        ' Starts True and turns False for any row whose estado is "N" or NULL, staying False after
        ' that. A result with no rows leaves it True.
        Buscar_Archivo = True

        strRegistros = "exec sp_solBusca_Archivo "
        strRegistros = strRegistros & "'" & SqlTexto(archivo) & "'"
        strRegistros = strRegistros & ", '" & SqlTexto(unidad_busqueda) & "'"

        dr = _bd.obtenerDatos(strRegistros, 180)
        Do While dr.Read
            If Not IsDBNull(dr.Item("estado")) Then
                If dr.Item("estado").ToString = "N" Then
                    Buscar_Archivo = False
                End If
            Else
                Buscar_Archivo = False
            End If

        Loop

        dr.Close()

    End Function

    ' Mover archivo generado
    Function Mover_Archivo(archivo As String) As Boolean

        Dim strRegistros As String
        Dim dr As SqlDataReader
        Dim i As Integer = 0

        Mover_Archivo = False

        strRegistros = "exec sp_solMover_Archivo "
        strRegistros = strRegistros & "'" & SqlTexto(archivo) & "'"
        ' The archivo name and MdlVariables.uni_import are passed to the procedure, and the result
        ' is judged from its output text rows.
        strRegistros = strRegistros & ", '" & MdlVariables.uni_import & "'"

        dr = _bd.obtenerDatos(strRegistros, 180)
        ' Each row is tested for "denegado" before "1 archivo", so a row containing both yields
        ' False. The first row with either text stops the scan; if no row matches, the result
        ' stays False.
        Do While dr.Read
            If Not IsDBNull(dr.Item("output")) Then
                If dr.Item("output").ToString.Contains("denegado") Then
                    Mover_Archivo = False
                    Exit Do
                End If
                If dr.Item("output").ToString.Contains("1 archivo") Then
                    Mover_Archivo = True
                    Exit Do
                End If
            End If
        Loop

        dr.Close()
    End Function

    ' Activar CMD SHELL
    Function Activar_CMDSHELL() As Boolean

        Dim strRegistros As String
        Dim dr As SqlDataReader
        Dim i As Integer = 0

        Activar_CMDSHELL = False

        strRegistros = "exec sp_solActiva_Cmd_Shell "

        dr = _bd.obtenerDatos(strRegistros, 180)
        ' The first non-NULL resultado containing "1" gives True, and one containing "0" gives
        ' False. "1" is checked first, so "10" counts as True; rows with neither text keep the
        ' scan going.
        Do While dr.Read
            If Not IsDBNull(dr.Item("resultado")) Then
                If dr.Item("resultado").ToString.Contains("1") Then
                    Activar_CMDSHELL = True
                    Exit Do
                End If
                If dr.Item("resultado").ToString.Contains("0") Then
                    Activar_CMDSHELL = False
                    Exit Do
                End If
            End If
        Loop

        dr.Close()
    End Function

    ' Crear directorios
    Function Crear_Directorio(directorio As Integer) As Boolean

        Dim strRegistros As String
        Dim dr As SqlDataReader
        Dim i As Integer = 0

        Crear_Directorio = False

        strRegistros = "exec sp_solCrear_Directorios "
        ' Passes the import and export paths from MdlVariables, plus directorio as an unquoted
        ' Integer.
        strRegistros = strRegistros & "'" & MdlVariables.uni_import & "'"
        strRegistros = strRegistros & ", '" & MdlVariables.uni_export & "'"
        strRegistros = strRegistros & ", " & directorio

        dr = _bd.obtenerDatos(strRegistros, 180)
        Do While dr.Read
            If Not IsDBNull(dr.Item("output")) Then
                ' directorio chooses which marker ends the scan: 1 looks for existe_input, 2 for
                ' existe_backup, 3 for existe_output. With any other value every row is read.
                If directorio = 1 Then

                    If dr.Item("output").ToString.Contains("existe_input") Then
                        Crear_Directorio = False
                        Exit Do
                    End If

                End If
                If directorio = 2 Then

                    If dr.Item("output").ToString.Contains("existe_backup") Then
                        Crear_Directorio = False
                        Exit Do
                    End If

                End If
                If directorio = 3 Then

                    If dr.Item("output").ToString.Contains("existe_output") Then
                        Crear_Directorio = False
                        Exit Do
                    End If

                End If
            End If
        Loop

        dr.Close()
    End Function

    'LEER COMUNA
    Public Function leer_comuna() As Boolean
        Dim strRegistros As String
        Dim dr As SqlDataReader

        leer_comuna = False

        ' A literal 0 is placed before the Integer comcte, so 13 gives IdComuna=013. The name
        ' comes back upper-cased under the alias COMUNA, which dr.Item finds below as comuna.
        strRegistros = "SELECT UPPER(Descripcion) AS COMUNA FROM pricomuna WHERE IdComuna=0" & _comcte
        dr = _bd.obtenerDatos(strRegistros, 180)

        ' nomcom is cleared before the result is checked, so a failed lookup leaves it empty
        ' rather than holding an earlier name.
        _nomcom = ""

        If IsNothing(dr) Then
            ' Nothing converts to False, since the function returns Boolean.
            Return Nothing
        End If

        If dr.Read Then
            If Not IsDBNull(dr.Item("comuna")) Then
                _nomcom = CStr(dr.Item("comuna"))
            End If
            leer_comuna = True
        End If
        dr.Close()

        _bd.CerrarBD()
    End Function

    ' Revisa si cliente esta en uso
    Function Cliente_Uso() As String
        Dim strRegistros As String
        Dim dr As SqlDataReader
        Cliente_Uso = False


        ' The procedure returns usage counts per subsystem, and each count above zero adds one
        ' bullet line.
        strRegistros = "exec sp_conCuentaCorriente_Uso " & SqlNumero(_rutcte)
        dr = _bd.obtenerDatos(strRegistros, 180)

        ' The text starts empty, so a customer with no uses, or no row, yields "". For example,
        ' TOTVEN 2, TOTCOT 0 and TOTINV 1 give "* Sistema de Ventas" and "* Sistema de Inventario"
        ' on two lines.
        Cliente_Uso = ""
        If dr.HasRows Then
            If dr.Read Then
                ' Sist. de Ventas
                If CInt(dr.Item("TOTVEN")) > 0 Then
                    Cliente_Uso = Cliente_Uso + "* Sistema de Ventas" + vbNewLine

                End If
                ' Cotizaciones
                If CInt(dr.Item("TOTCOT")) > 0 Then
                    Cliente_Uso = Cliente_Uso + "* Cotizaciones" + vbNewLine

                End If
                ' Inventario
                If CInt(dr.Item("TOTINV")) > 0 Then
                    Cliente_Uso = Cliente_Uso + "* Sistema de Inventario" + vbNewLine

                End If

            End If

        End If
        dr.Close()
    End Function

    ' Revisa si sucursale esta en uso
    Function Sucursal_Uso() As String
        Dim strRegistros As String
        Dim dr As SqlDataReader
        Sucursal_Uso = False

        strRegistros = "exec sp_conSucursal_uso " & SqlNumero(_rutcte)
        ' codsuc gets a 0 prefix, so an empty branch code is sent as 0.
        strRegistros = strRegistros & " ,0" & SqlNumero(_codsuc)
        dr = _bd.obtenerDatos(strRegistros, 180)

        Sucursal_Uso = ""
        ' With no reader, the empty string comes back, which reads the same as no uses.
        If IsNothing(dr) Then Return Sucursal_Uso

        If dr.HasRows Then
            If dr.Read Then
                ' Sist. de Ventas
                If CInt(dr.Item("TOTVEN")) > 0 Then
                    Sucursal_Uso = Sucursal_Uso + "* Sistema de Ventas" + vbNewLine
                End If
                ' Cotizaciones
                If CInt(dr.Item("TOTCOT")) > 0 Then
                    Sucursal_Uso = Sucursal_Uso + "* Cotizaciones" + vbNewLine
                End If
                ' Inventario
                If CInt(dr.Item("TOTINV")) > 0 Then
                    Sucursal_Uso = Sucursal_Uso + "* Sistema de Inventario" + vbNewLine
                End If
            End If
        End If
        dr.Close()
    End Function

    ' Revisa si contacto esta en uso
    Function Contacto_Uso(codcon As Integer) As String
        Dim strRegistros As String
        Dim dr As SqlDataReader
        Contacto_Uso = False

        strRegistros = "exec sp_ConContacto_uso " & SqlNumero(_rutcte)
        strRegistros = strRegistros & " ,0" & SqlNumero(_codsuc)
        ' codcon is an Integer appended after a 0, so 7 becomes 07. rutcte and codsuc come from
        ' the instance, so they must be set first.
        strRegistros = strRegistros & " ,0" & codcon
        dr = _bd.obtenerDatos(strRegistros, 180)

        Contacto_Uso = ""
        If IsNothing(dr) Then Return Contacto_Uso

        If dr.HasRows Then
            If dr.Read Then
                ' Sist. de Ventas
                If CInt(dr.Item("TOTVEN")) > 0 Then
                    Contacto_Uso = Contacto_Uso + "* Sistema de Ventas" + vbNewLine
                End If
                ' Cotizaciones
                If CInt(dr.Item("TOTCOT")) > 0 Then
                    Contacto_Uso = Contacto_Uso + "* Cotizaciones" + vbNewLine
                End If
                ' Inventario
                If CInt(dr.Item("TOTINV")) > 0 Then
                    Contacto_Uso = Contacto_Uso + "* Sistema de Inventario" + vbNewLine
                End If
            End If
        End If
        dr.Close()
    End Function

    Public Function LeerPais() As Boolean
        Dim strRegistros As String
        Dim dr As SqlDataReader
        LeerPais = False

        ' Uses the pais field, which is "0" from the constructor unless a read changed it, and
        ' fills only codaduana. A missing row or a NULL leaves codaduana as it was.
        strRegistros = "select * From PriPaises where id = " & SqlNumero(_pais)
        dr = _bd.obtenerDatos(strRegistros, 180)

        If IsNothing(dr) Then Return False

        If dr.HasRows Then
            If dr.Read Then
                If Not IsDBNull(dr.Item("codaduana")) Then
                    _codaduana = CStr(dr.Item("codaduana"))
                End If
                LeerPais = True
            End If
        End If
        dr.Close()
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' Looks up the exento value for the given codcte without changing any field of the instance,
    ''' matching codcte as quoted text. It returns False when no row is found or any exception is
    ''' raised, because the Catch is empty.
    ''' </summary>
    Public Function EsExento(codcte As String) As Boolean
        Dim dr As SqlDataReader = Nothing
        Dim resultado As Boolean = False

        Try

            Dim strCon As String = " SELECT exento FROM conCtacte WHERE codcte = '" + SqlTexto(codcte) + "'"
            dr = _bd.obtenerDatos(strCon, 180)

            If Not IsNothing(dr) Then
                If dr.Read() Then
                    ' The value is read as text with "0" as the fallback and converted with
                    ' Convert.ToBoolean, which accepts "True" or "False" text. Text it cannot
                    ' convert raises FormatException, and the empty Catch turns that into a False
                    ' result.
                    resultado = Convert.ToBoolean(dr.TryGetValueToString("exento", "0"))
                End If
            End If

        Catch ex As Exception

        Finally

            ' The Finally block closes the reader if it is still open and always calls CerrarBD,
            ' including after an exception.
            If Not IsNothing(dr) Then
                If Not dr.IsClosed Then
                    dr.Close()
                End If
            End If

            _bd.CerrarBD()

        End Try

        Return resultado

    End Function
#End Region


End Class
