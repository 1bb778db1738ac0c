''' <summary>
''' Holds one branch record and one salesperson record as string fields and moves them to and from
''' the database through stored procedures run by the BD object. Leer and LeerVen fill fields from
''' the first returned row and set a flag telling whether the record exists. Grabar and GrabarVen
''' use that flag to pick an insert or an update procedure. A caller therefore sets the key, reads,
''' edits properties and saves. The one flag is shared by branch and salesperson operations, so the
''' last read of either kind decides how the next save of either kind runs.
''' </summary>
Public Class ClsLocales
    Private _codloc, _nomloc, _Encargado, _codven, _nomven, _comision, _cargo, _fono1, _fono2, _celu, _fax, _email As String
    Private _correlativo, _cajero, _supervisor, _deshabilitado As String
    ''' <summary>
    ''' Built from the connection string given to the constructor; every query and command in the
    ''' class goes through it.
    ''' </summary>
    Private _bd As BD
    ''' <summary>
    ''' True after a successful read or any save, false after a read that found no row or a
    ''' confirmed delete; Grabar and GrabarVen insert when it is false and update when it is true.
    ''' </summary>
    Private _isondatabase As Boolean
    Public Sub New(ByVal strCon As String)
        _bd = New BD(strCon)
    End Sub
    Property codloc() As String
        Get
            Return _codloc
        End Get

        Set(ByVal Value As String)
            _codloc = Value
        End Set
    End Property
    Property nomloc() As String
        Get
            Return _nomloc
        End Get

        Set(ByVal Value As String)
            _nomloc = Value
        End Set
    End Property
    Property encargado() As String
        Get
            Return _Encargado
        End Get

        Set(ByVal Value As String)
            _Encargado = Value
        End Set
    End Property

    Property codven() As String
        Get
            Return _codven
        End Get
        Set(ByVal value As String)
            _codven = value
        End Set
    End Property
    Property nomven() As String
        Get
            Return _nomven
        End Get
        Set(ByVal value As String)
            _nomven = value
        End Set
    End Property
    Property Comision() As String
        Get
            Return _comision
        End Get
        Set(ByVal value As String)
            _comision = value
        End Set
    End Property
    Property cargo() As String
        Get
            Return _cargo
        End Get
        Set(ByVal value As String)
            _cargo = value
        End Set
    End Property
    Property fono1() As String
        Get
            Return _fono1
        End Get
        Set(ByVal value As String)
            _fono1 = value
        End Set
    End Property

    Property fono2() As String
        Get
            Return _fono2
        End Get
        Set(ByVal value As String)
            _fono2 = value
        End Set
    End Property

    Property celu() As String
        Get
            Return _celu
        End Get
        Set(ByVal value As String)
            _celu = value
        End Set
    End Property

    Property fax() As String
        Get
            Return _fax
        End Get
        Set(ByVal value As String)
            _fax = value
        End Set
    End Property

    Property email() As String
        Get
            Return _email
        End Get
        Set(ByVal value As String)
            _email = value
        End Set
    End Property
    Property correlativo() As String
        Get
            Return _correlativo
        End Get
        Set(ByVal value As String)
            _correlativo = value
        End Set
    End Property
    Property cajero() As String
        Get
            Return _cajero
        End Get
        Set(ByVal value As String)
            _cajero = value
        End Set
    End Property
    Property supervisor() As String
        Get
            Return _supervisor
        End Get
        Set(ByVal value As String)
            _supervisor = value
        End Set
    End Property
    Property Deshabilitado() As String
        Get
            Return _deshabilitado
        End Get
        Set(ByVal value As String)
            _deshabilitado = value
        End Set
    End Property


    Public Function Leer() As Boolean
        Dim sql As String
        Dim rdr As SqlClient.SqlDataReader


        ' The key is trimmed but not uppercased here, while Grabar stores it uppercased.
        sql = "sp_Local_Sel " & SqlLiteral(Trim(_codloc))

        rdr = _bd.obtenerDatos(sql, 180)

        ' With no row the flag goes false, so the next Grabar inserts; fields from earlier reads
        ' keep their values.
        If rdr.Read() = False Then
            _isondatabase = False
            rdr.Close()
            _bd.CerrarBD()

            Return False
        End If

        ' The emaloc column fills the encargado field; null columns leave their fields untouched
        ' rather than clearing them.
        If IsDBNull(rdr("nomloc")) = False Then _nomloc = Trim(Trim(rdr("nomloc")))
        If IsDBNull(rdr("emaloc")) = False Then _Encargado = Trim(Trim(rdr("emaloc")))
        If IsDBNull(rdr("correlativo")) = False Then _correlativo = Trim(Trim(rdr("correlativo")))

        _isondatabase = True

        rdr.Close()
        _bd.CerrarBD()

        Return True

    End Function
    Public Function LeerVen() As Boolean
        Dim sql As String
        Dim rdr As SqlClient.SqlDataReader

        ' A "0" is prefixed to the trimmed code, so codven "5" is sent as '05'.
        sql = "sp_VenVendedores_Sel " & SqlLiteral("0" & Trim(_codven))

        rdr = _bd.obtenerDatos(sql, 180)

        ' Here a missing reader is also treated as not found, and it is closed only when it
        ' exists.
        If IsNothing(rdr) OrElse rdr.Read() = False Then
            _isondatabase = False
            If IsNothing(rdr) = False Then rdr.Close()
            _bd.CerrarBD()

            Return False
        End If

        ' Only non-null columns overwrite fields, so stale values from a previous salesperson can
        ' remain after this read.
        If IsDBNull(rdr("nomven")) = False Then _nomven = Trim(rdr("nomven"))
        If IsDBNull(rdr("comision")) = False Then _comision = Trim(rdr("comision"))
        If IsDBNull(rdr("codloc")) = False Then _codloc = Trim(rdr("codloc"))
        If IsDBNull(rdr("cargo")) = False Then _cargo = Trim(rdr("cargo"))
        If IsDBNull(rdr("fono1")) = False Then _fono1 = Trim(rdr("fono1"))
        If IsDBNull(rdr("fono2")) = False Then _fono2 = Trim(rdr("fono2"))
        If IsDBNull(rdr("celu")) = False Then _celu = Trim(rdr("celu"))
        If IsDBNull(rdr("fax")) = False Then _fax = Trim(rdr("fax"))
        If IsDBNull(rdr("email")) = False Then _email = Trim(rdr("email"))
        If IsDBNull(rdr("cajero")) = False Then _cajero = Trim(rdr("cajero"))
        If IsDBNull(rdr("supervisor")) = False Then _supervisor = Trim(rdr("supervisor"))
        If IsDBNull(rdr("deshabilitado")) = False Then _deshabilitado = Trim(rdr("deshabilitado"))

        _isondatabase = True

        rdr.Close()
        _bd.CerrarBD()

        Return True

    End Function
    Public Function Grabar() As Boolean
        Dim sql As String

        ' Name and encargado are uppercased and their single quotes doubled, so " o'hara " is sent
        ' as 'O''HARA'.
        If _isondatabase = False Then
            sql = "sp_Local_Ins " & SqlLiteral(UCase(Trim(_codloc))) & ", '" & Replace(UCase(Trim(_nomloc)), "'", "''") & "', '" & Replace(UCase(Trim(_Encargado)), "'", "''") & "' "
        Else
            sql = "sp_Local_Up " & SqlLiteral(UCase(Trim(_codloc))) & ", '" & Replace(UCase(Trim(_nomloc)), "'", "''") & "', '" & Replace(UCase(Trim(_Encargado)), "'", "''") & "' "
        End If
        ' Returns True and marks the record as stored without inspecting any result from
        ' EjecutarSQL.
        _bd.EjecutarSQL(sql, False, True)
        _isondatabase = True

        Return True

    End Function
    Public Function GrabarVen() As Boolean
        Dim sql As String

        If _isondatabase = False Then
            sql = "sp_Venvendedores_Ins "
        Else
            sql = "sp_Venvendedores_Up "
        End If
        ' The code is sent untrimmed and without the "0" prefix that LeerVen adds when reading.
        sql &= SqlLiteral(_codven)
        sql &= ", '" & Replace(UCase(Trim(_nomven)), "'", "''") & "'"
        sql &= ", " & SqlLiteral(_comision)
        ' Same "0" prefix as LeerVen uses, so codloc "3" is sent as '03'; cajero, supervisor and
        ' deshabilitado below get the same prefix.
        sql &= ", " & SqlLiteral("0" & _codloc)
        ' These text fields are sent as typed, only with single quotes doubled, unlike nomven
        ' which is also trimmed and uppercased.
        sql &= ", '" & Replace(_cargo, "'", "''") & "'"
        sql &= ", '" & Replace(_fono1, "'", "''") & "'"
        sql &= ", '" & Replace(_fono2, "'", "''") & "'"
        sql &= ", '" & Replace(_celu, "'", "''") & "'"
        sql &= ", '" & Replace(_fax, "'", "''") & "'"
        sql &= ", '" & Replace(_email, "'", "''") & "'"
        sql &= ", " & SqlLiteral("0" & _cajero)
        sql &= ", " & SqlLiteral("0" & _supervisor)
        sql &= ", " & SqlLiteral("0" & _deshabilitado)
        _bd.EjecutarSQL(sql, False, True)
        _isondatabase = True

        Return True

    End Function
    Public Function Borrar() As Boolean
        Dim sql As String
        Dim Resp As Integer

        ' MsgBox returns a MsgBoxResult; it matches DialogResult.Yes because both enums give Yes
        ' the value 6.
        Resp = MsgBox("Desea Eliminar Local...?", MsgBoxStyle.YesNo)

        If Resp = DialogResult.Yes Then
            ' The delete runs only for a record known to exist, yet any Yes answer clears the
            ' flag. With no Return the function yields False.
            If _isondatabase = True Then
                sql = "sp_Local_Del " & SqlLiteral(Trim(_codloc))

                _bd.EjecutarSQL(sql, False, True)

                MsgBox("Datos Eliminados Correctamente...", MsgBoxStyle.Information)
            End If

            _isondatabase = False
        End If

    End Function
    Public Function BorrarVen() As Boolean
        Dim sql As String
        Dim Resp As Integer

        Resp = MsgBox("Desea Eliminar Vendedor...?", MsgBoxStyle.YesNo)

        If Resp = DialogResult.Yes Then
            If _isondatabase = True Then

                ' The trimmed code is sent without the "0" prefix used by LeerVen.
                sql = "sp_Venvendedores_Del " & SqlLiteral(Trim(_codven))

                _bd.EjecutarSQL(sql, False, True)

                MsgBox("Datos Eliminados Correctamente...", MsgBoxStyle.Information)

            End If

            _isondatabase = False
        End If

    End Function
    Function Vendedor_Uso(ByVal codven As Integer) As String
        Dim _sql As String
        Dim _rdr As SqlClient.SqlDataReader
        Dim _result As String

        ' The integer code is appended directly as text, so 12 produces "exec sp_venVendedores_uso
        ' 12".
        _sql = "exec sp_venVendedores_uso " & codven
        _rdr = _bd.obtenerDatos(_sql, 180)
        _result = ""
        ' An empty string means no usage was found or no reader came back.
        If IsNothing(_rdr) Then Return _result

        If _rdr.HasRows Then
            If _rdr.Read Then
                ' Each positive count adds one line; TOTVEN 3, TOTCOT 0, TOTINV 1 yields two
                ' lines, sales and inventory.
                If CInt(_rdr.Item("TOTVEN")) > 0 Then _result &= "* Sistema de Ventas" & vbCrLf
                If CInt(_rdr.Item("TOTCOT")) > 0 Then _result &= "* Cotizaciones" & vbCrLf
                If CInt(_rdr.Item("TOTINV")) > 0 Then _result &= "* Sistema de Inventario" & vbCrLf
            End If
        End If
        _rdr.Close()
        Return _result
    End Function
    Function Actualizar_Correlativo() As Boolean
        Dim sql As String

        ' Writes the counter straight to priSucursales, matching codsuc against the branch code.
        sql = " UPDATE priSucursales "
        sql &= " SET correlativo = " & SqlLiteral(_correlativo)
        sql &= " WHERE codsuc = " & SqlLiteral(_codloc)

        _bd.EjecutarSQL(sql, False, True)
        ' Sets the flag true even though this update does not insert a missing row.
        _isondatabase = True

        Actualizar_Correlativo = True

        _bd.CerrarBD()
    End Function
    ''' <summary>
    ''' Appending "" turns Nothing into an empty string; quotes are doubled and the result wrapped,
    ''' so O'Brien becomes 'O''Brien'.
    ''' </summary>
    Private Shared Function SqlLiteral(ByVal value As String) As String
        Return "'" & Replace(value & "", "'", "''") & "'"
    End Function
End Class
