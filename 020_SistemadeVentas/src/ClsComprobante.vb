Imports System.ComponentModel.DataAnnotations
Imports System.Data.SqlClient
Imports System.Linq.Expressions
Public Class ClsComprobante

    ''' <summary>
    ''' The compiler creates the backing fields _periodo, _mes, _loging, _fecing, _logmod and
    ''' _fecmod for these properties, and the methods below use those fields directly.
    ''' </summary>
    Public Overridable Property periodo As String
    Public Overridable Property mes As String
    Public Overridable Property Loging As String
    Public Overridable Property Fecing As DateTime
    Public Overridable Property Logmod As String
    Public Overridable Property Fecmod As DateTime
    Dim _desdeaux As String
    Dim _sistema As String
    ''' <summary>
    ''' Created once in the constructor from the connection string, and used by every method except
    ''' Ds_Plantilla.
    ''' </summary>
    Private _bd As BD
    Private _isondatabase As Boolean

    Public Sub New(ByVal strCon As String)
        _bd = New BD(strCon)
    End Sub

    ''' <summary>
    ''' These auto-properties are read and written through their backing fields (_tipo, _numero, and
    ''' so on). Every value except uni_negocio is kept as text and placed unchanged into SQL
    ''' strings.
    ''' </summary>
    Public Overloads Property tipo As String
    Public Overloads Property clasificacion As String
    Public Overloads Property numero As String
    Public Overloads Property fecha As String
    Public Overloads Property glosa As String
    Public Overloads Property linea As String
    Public Overloads Property cuenta As String
    Public Overloads Property debe As String
    Public Overloads Property haber As String
    Public Overloads Property glosa_linea As String
    Public Overloads Property ctacte As String
    Public Overloads Property item As String
    Public Overloads Property tipo_docto As String
    Public Overloads Property num_docto As String
    Public Overloads Property vencimiento As String
    Public Overloads Property analisis As String
    Public Overloads Property moneda As String
    Public Overloads Property uni_negocio As Int64
    Public Overloads Property tasa_cambio As String
    Public Overloads Property grupo As String
    Public Overloads Property flujo As String
    Public Overloads Property sistema() As String
        Get
            Return _sistema
        End Get
        Set(ByVal value As String)
            _sistema = value
        End Set
    End Property

    Public Overloads Property desdeaux() As String
        Get
            Return _desdeaux
        End Get
        Set(ByVal value As String)
            _desdeaux = value
        End Set
    End Property
    ''' <summary>
    ''' Sets numero to one more than the highest numero stored for the year given by periodo. When
    ''' tipo is not "0", only rows of that tipo count. Returns True only when the query produced a
    ''' row.
    ''' </summary>
    Public Function UltimoDocto(periodo As String) As Boolean

        Dim sql As String
        Dim dr As SqlDataReader

        ' COALESCE turns an empty match into 0, so the first number of a year or tipo comes out as
        ' 1.
        sql = "SELECT    COALESCE(MAX(numero),0) as numero "
        sql = sql & " FROM conComprobantes"
        sql = sql & " WHERE  DATEPART(year,concomprobantes.fecha) =" & periodo


        ' The "0" prefix keeps the SQL valid when _tipo is empty, because an empty value becomes
        ' tipo =0. A value of "5" becomes 05, which SQL reads as 5.
        If _tipo <> "0" Then
            sql = sql & " AND    tipo =0" & _tipo
        End If

        dr = _bd.obtenerDatos(sql, 180)

        If Not IsNothing(dr) Then
            If dr.Read() Then
                If Not IsDBNull(dr("numero")) Then
                    ' For example, if the stored maximum is 41, numero becomes 42.
                    _numero = CInt(dr("numero")) + 1
                End If
                dr.Close()
                _bd.CerrarBD()
                Return True
            Else
                dr.Close()
                _bd.CerrarBD()

                Return False
            End If
        Else
            If Not IsNothing(dr) Then dr.Close()
            _bd.CerrarBD()
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns True when a row exists in the periodo year with the current numero property and,
    ''' unless tipo is "0", with the current tipo. numero must be set before this call.
    ''' </summary>
    Public Function Existe(periodo As String) As Boolean
        Dim sql As String
        Dim dr As SqlDataReader


        Existe = False
        sql = "SELECT numero "
        sql = sql & " FROM conComprobantes"
        sql = sql & " WHERE  DATEPART(year,concomprobantes.fecha) =" & periodo

        If _tipo <> "0" Then
            sql = sql & " AND    tipo =0" & _tipo
        End If

        ' No parameter is named numero here, so this line uses the object's own numero property.
        sql = sql & " AND numero =  " & numero

        dr = _bd.obtenerDatos(sql, 180)

        If Not IsNothing(dr) Then
            If dr.Read() Then
                If Not IsDBNull(dr("numero")) Then
                    _numero = dr("numero")
                End If
                Existe = True
            Else
                Existe = False
            End If
        Else
            Existe = False
        End If
        If Not IsNothing(dr) Then dr.Close()
    End Function

    ''' <summary>
    ''' Runs sp_conComprobantes_Sel and copies the columns of the first returned row into the
    ''' properties. A column that comes back NULL leaves its property as it was. The ByRef arguments
    ''' are only read, never assigned.
    ''' </summary>
    Public Function LeerComprobante(ByRef tipo As Integer, ByRef numero As Integer, periodo As Integer) As Boolean
        Dim sql As String
        Dim dr As SqlDataReader


        LeerComprobante = False
        ' With tipo 2 and numero 15, the text becomes "sp_conComprobantes_Sel 2,15," followed by
        ' the periodo.
        sql = " sp_conComprobantes_Sel "
        sql = sql & (tipo).ToString
        sql = sql & "," & (numero).ToString
        sql = sql & "," & (periodo).ToString


        dr = _bd.obtenerDatos(sql, 180)
        If dr.Read() Then
            If Not IsDBNull(dr("tipo")) Then
                _tipo = dr("tipo")
            End If

            If Not IsDBNull(dr("fecha")) Then
                _fecha = dr("fecha")
            End If

            If Not IsDBNull(dr("glosa")) Then
                _glosa = dr("glosa")
            End If

            If Not IsDBNull(dr("linea")) Then
                _linea = dr("linea")
            End If

            If Not IsDBNull(dr("cuenta")) Then
                _cuenta = dr("cuenta")
            End If

            If Not IsDBNull(dr("debe")) Then
                _debe = dr("debe")
            End If

            If Not IsDBNull(dr("haber")) Then
                _haber = dr("haber")
            End If

            If Not IsDBNull(dr("glosa_linea")) Then
                _glosa_linea = dr("glosa_linea")
            End If

            If Not IsDBNull(dr("ctacte")) Then
                _ctacte = dr("ctacte")
            End If

            If Not IsDBNull(dr("item")) Then
                _item = dr("item")
            End If

            If Not IsDBNull(dr("tipo_docto")) Then
                _tipo_docto = dr("tipo_docto")
            End If

            If Not IsDBNull(dr("num_docto")) Then
                _num_docto = dr("num_docto")
            End If

            If Not IsDBNull(dr("vencimiento")) Then
                _vencimiento = dr("vencimiento")
            End If

            If Not IsDBNull(dr("analisis")) Then
                _analisis = dr("analisis")
            End If

            If Not IsDBNull(dr("uni_negocio")) Then
                _uni_negocio = dr("uni_negocio")
            End If

            If Not IsDBNull(dr("moneda")) Then
                _moneda = dr("moneda")
            End If

            If Not IsDBNull(dr("tasa_cambio")) Then
                _tasa_cambio = dr("tasa_cambio")
            End If

            If Not IsDBNull(dr("clasificacion")) Then
                _clasificacion = dr("clasificacion")
            End If

            If Not IsDBNull(dr("sistema")) Then
                _sistema = dr("sistema")
            End If

            ' VB names are case-insensitive, so _loging is the backing field of Loging, and the
            ' same holds for the three audit fields below.
            If Not IsDBNull(dr("loging")) Then
                _loging = dr("loging")
            End If

            If Not IsDBNull(dr("fecing")) Then
                _fecing = dr("fecing")
            End If

            If Not IsDBNull(dr("logmod")) Then
                _logmod = dr("logmod")
            End If

            If Not IsDBNull(dr("fecmod")) Then
                _fecmod = dr("fecmod")
            End If


            LeerComprobante = True
        End If
        dr.Close()
    End Function
    ''' <summary>
    ''' Inserts the current line through sp_conComprobante_Ins and then closes the connection
    ''' through _bd.CerrarBD. The arguments are positional, so their order must match the
    ''' procedure's parameter list.
    ''' </summary>
    Public Function GrabarComprobante(Optional ByRef ultLinea As Integer = 0) As Boolean
        Dim sql As String
        GrabarComprobante = True
        sql = "sp_conComprobante_Ins " & _tipo
        sql = sql & ",  " & _clasificacion
        sql = sql & ",  " & _numero
        sql = sql & ", '" & _fecha & "'"
        ' Doubling single quotes keeps text such as it's inside the SQL literal, where it becomes
        ' it''s.
        sql = sql & ", '" & Replace(_glosa, "'", "''") & "'"
        sql = sql & ",  " & _linea
        sql = sql & ",  " & _cuenta
        ' Decimal commas become points, and the leading 0 covers an empty value. For example,
        ' "12,5" is sent as 012.5 and "" is sent as 0.
        sql = sql & ",  0" & _debe.Replace(",", ".")
        sql = sql & ",  0" & _haber.Replace(",", ".")
        sql = sql & ", '" & Replace(_glosa_linea, "'", "''") & "'"
        ' Dots are removed from ctacte, so "12.345.678" is sent as 12345678.
        sql = sql & ",  " & _ctacte.Replace(".", "")
        ' IIf evaluates both branches and sends 0 when the value is Nothing. The same pattern is
        ' used for each of the next optional fields.
        sql += ",  " & IIf(IsNothing(_item), 0, _item)
        sql += ",  " & IIf(IsNothing(_tipo_docto), 0, _tipo_docto)
        sql += ",  " & IIf(IsNothing(_num_docto), 0, _num_docto)
        sql = sql & ", '" & _vencimiento & "'"
        sql += ",  " & IIf(IsNothing(_analisis), 0, _analisis)
        sql += ",  " & IIf(IsNothing(_uni_negocio), 0, _uni_negocio)
        sql += ",  " & IIf(IsNothing(_moneda), 0, _moneda)
        ' A missing or zero exchange rate is sent as 1, so "0" gives 1 and "850" stays 850.
        sql += ",  " & IIf(IsNothing(_tasa_cambio) Or _tasa_cambio = 0, 1, _tasa_cambio)
        sql = sql & ",  0" & _grupo
        sql = sql & ",  0" & _flujo
        ' login_id is sent along with the stored _loging and _fecing, so both the current user and
        ' the original creator reach the procedure.
        sql = sql & ", '" & login_id & "'"
        sql = sql & ", '" & _loging & "'"
        sql = sql & ", '" & _fecing & "'"
        sql = sql & ", '" & _sistema & "'"
        GrabarComprobante = _bd.EjecutarSQL(sql, False, True)
        _bd.CerrarBD()
    End Function
    ''' <summary>
    ''' Copied from _bd.pkregistro after each GrabarComprobanteCaja or GrabarLineaComprobante call.
    ''' </summary>
    Public pkregistro As Boolean

    ''' <summary>
    ''' Calls the same procedure as GrabarComprobante with the same first 24 arguments. It then
    ''' appends nuevo and encabezado as 1 or 0 and idinsert as a quoted string, and passes nuevo to
    ''' EjecutarSQL as well.
    ''' </summary>
    Public Function GrabarComprobanteCaja(Optional ByVal nuevo As Boolean = False, Optional encabezado As Boolean = False, Optional idinsert As String = "") As Boolean
        Dim sql As String
        GrabarComprobanteCaja = True
        sql = "sp_conComprobante_Ins " & _tipo
        sql = sql & ",  " & _clasificacion
        sql = sql & ",  " & _numero
        sql = sql & ", '" & _fecha & "'"
        sql = sql & ", '" & Replace(_glosa, "'", "''") & "'"
        sql = sql & ",  " & _linea
        sql = sql & ",  " & _cuenta
        sql = sql & ",  0" & Replace(_debe, ",", ".")
        sql = sql & ",  0" & Replace(_haber, ",", ".")
        sql = sql & ", '" & Replace(_glosa_linea, "'", "''") & "'"
        sql = sql & ",  " & _ctacte.Replace(".", "")
        sql += ",  " & IIf(IsNothing(_item), 0, _item)
        sql += ",  " & IIf(IsNothing(_tipo_docto), 0, _tipo_docto)
        sql += ",  " & IIf(IsNothing(_num_docto), 0, _num_docto)
        sql = sql & ", '" & _vencimiento & "'"
        sql += ",  " & IIf(IsNothing(_analisis), 0, _analisis)
        sql += ",  " & IIf(IsNothing(_uni_negocio), 0, _uni_negocio)
        sql += ",  " & IIf(IsNothing(_moneda), 0, _moneda)
        ' Unlike GrabarComprobante, a missing exchange rate is sent as 0 here and a zero rate is
        ' kept as 0.
        sql += ",  " & IIf(IsNothing(_tasa_cambio), 0, _tasa_cambio)
        sql = sql & ",  0" & _grupo
        sql = sql & ",  0" & _flujo
        sql = sql & ", '" & login_id & "'"
        sql = sql & ", '" & _loging & "'"
        sql = sql & ", '" & _fecing & "'"
        sql = sql & ", '" & _sistema & "'"
        sql += ", " & IIf(nuevo, 1, 0)
        sql += ", " & IIf(encabezado, 1, 0)
        sql += ", '" & idinsert & "'"
        ' Cleared before running the SQL, so if EjecutarSQL throws, the field does not keep the
        ' value from an earlier save.
        pkregistro = False
        GrabarComprobanteCaja = _bd.EjecutarSQL(sql, nuevo, False)
        pkregistro = _bd.pkregistro
        _bd.CerrarBD()

        Return GrabarComprobanteCaja
    End Function

    ''' <summary>
    ''' Returns True when any row matches the object's own periodo, numero, linea and tipo fields.
    ''' The query is built from those fields, not from the arguments.
    ''' </summary>
    Public Function ComproLineaExiste(ByVal periodo As Integer, ByVal mes As Integer, foliacion As Integer) As Boolean
        Dim sql As String
        Dim dr As SqlDataReader
        ComproLineaExiste = False
        sql = "  SELECT numero "
        sql = sql & " FROM conComprobantes"
        sql = sql & " WHERE  periodo  =" & _periodo
        sql = sql & " AND numero =  " & _numero
        sql = sql & " AND linea =  " & _linea
        sql = sql & " AND tipo =0" & _tipo

        dr = _bd.obtenerDatos(sql, 180)

        If dr.HasRows Then
            ComproLineaExiste = True
        End If
        dr.Close()
    End Function

    ''' <summary>
    ''' Saves one detail line through conComprobante_GuardarDetalle. Its arguments start with
    ''' periodo, tipo, numero, linea and mes, so the order differs from sp_conComprobante_Ins, and
    ''' it also sends sistema before login_id and no _loging.
    ''' </summary>
    Public Function GrabarLineaComprobante(Optional ByVal nuevo As Integer = 0, Optional encabezado As Boolean = False, Optional idinsert As String = "") As Boolean
        Dim sql As String
        GrabarLineaComprobante = True
        sql = "conComprobante_GuardarDetalle " & _periodo
        sql = sql & ",  " & _tipo
        sql = sql & ",  " & _numero
        sql = sql & ",  " & _linea
        sql = sql & ",  " & _mes
        sql = sql & ",  " & _clasificacion
        sql = sql & ", '" & _fecha & "'"
        sql = sql & ", '" & Replace(_glosa, "'", "''") & "'"
        sql = sql & ",  " & _cuenta
        sql = sql & ",  0" & Replace(_debe, ",", ".")
        sql = sql & ",  0" & Replace(_haber, ",", ".")
        sql = sql & ", '" & Replace(_glosa_linea, "'", "''") & "'"
        sql = sql & ",  " & _ctacte.Replace(".", "")
        sql += ",  " & IIf(IsNothing(_item), 0, _item)
        sql += ",  " & IIf(IsNothing(_tipo_docto), 0, _tipo_docto)
        sql += ",  " & IIf(IsNothing(_num_docto), 0, _num_docto)
        sql = sql & ", '" & _vencimiento & "'"
        sql += ",  " & IIf(IsNothing(_analisis), 0, _analisis)
        sql += ",  " & IIf(IsNothing(_uni_negocio), 0, _uni_negocio)
        sql += ",  " & IIf(IsNothing(_moneda), 0, _moneda)
        sql += ",  " & IIf(IsNothing(_tasa_cambio), 0, _tasa_cambio)
        sql = sql & ",  0" & _grupo
        sql = sql & ",  0" & _flujo
        sql = sql & ", '" & _sistema & "'"
        sql = sql & ", '" & login_id & "'"
        sql = sql & ", '" & _fecing & "'"
        ' nuevo is sent as the integer it is. CBool on the next call turns any nonzero value into
        ' True, so 2 counts as new just as 1 does.
        sql = sql & ",  " & nuevo
        pkregistro = False
        GrabarLineaComprobante = _bd.EjecutarSQL(sql, CBool(nuevo), False)
        pkregistro = _bd.pkregistro
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' Runs sp_conMarcaCentralizacion with the quoted tipo, date range and fecom, and the unquoted
    ''' ticom and nucom. Returns the result of EjecutarSQL.
    ''' </summary>
    Public Function MarcaCentralizacion(ByVal tipo As String, ByVal fecini As String, ByVal fecfin As String, ByVal ticom As Integer, ByVal nucom As Integer, ByVal fecom As String) As Boolean
        Dim sql As String
        Dim resp As Boolean = False

        sql = "exec sp_conMarcaCentralizacion "
        sql = sql & "'" & tipo & "'"
        sql = sql & ",'" & fecini & "'"
        sql = sql & ",'" & fecfin & "'"
        sql = sql & "," & ticom
        sql = sql & "," & nucom
        sql = sql & ",'" & fecom & "'"
        resp = _bd.EjecutarSQL(sql, False, True)
        Return resp
    End Function

    ''' <summary>
    ''' Deletes through sp_conComprobante_Del by tipo, numero and fecha, and always passes the
    ''' constant 'VEN' as the last argument.
    ''' </summary>
    Function Borrar() As Boolean
        Dim sql As String

        ' CInt throws when _tipo is empty or not numeric, so tipo must hold a number before this
        ' call.
        sql = " exec sp_conComprobante_Del " & CInt(_tipo)
        sql = sql & "," & _numero
        sql = sql & ",'" & _fecha & "'"
        sql = sql & ",'VEN'"
        Borrar = _bd.EjecutarSQL(sql, False, True)
    End Function

    ''' <summary>
    ''' Builds a DataSet named "Datos" with two tables: "Empresa" from sp_cotPlantilla_Empresa for
    ''' rutempresa, and "Comprobante" from sp_conPlantillaComprobante for the given tipo and numcot.
    ''' </summary>
    Public Function Ds_Plantilla(tipo As Integer, numcot As String) As DataSet
        Dim sql As String

        Dim ds As New DataSet
        sql = ""
        ' Opens its own connection from StrCon instead of using _bd. The Using block disposes it
        ' even when a Fill throws.
        Using sqlCon As New SqlConnection(StrCon)
            sqlCon.Open()
            ' The adapter starts with empty command text, and that text is replaced before each
            ' Fill.
            Dim sqlDa As New SqlDataAdapter(sql, sqlCon)
            ds.DataSetName = "Datos"
            sql = "sp_cotPlantilla_Empresa " & rutempresa.ToString()
            sqlDa.SelectCommand.CommandText = sql
            sqlDa.Fill(ds, "Empresa")

            sql = "sp_conPlantillaComprobante " & tipo.ToString() & "," & numcot.ToString()
            sqlDa.SelectCommand.CommandText = sql
            sqlDa.Fill(ds, "Comprobante")


            sqlCon.Close()
        End Using
        Return ds
    End Function

    ''' <summary>
    ''' The dictionary must contain the keys FecIni, FecFin, tipo and Estado, or the indexer throws
    ''' KeyNotFoundException. All four values are sent as quoted strings.
    ''' </summary>
    Public Function ListadoComprobantes(filtro As Dictionary(Of String, String)) As DataSet

        Dim mdatos As DataSet
        Dim sql As String

        sql = "  sp_conListadoComprobantes"
        sql = sql & " '" & filtro("FecIni") & "'"
        sql = sql & ", '" & filtro("FecFin") & "'"
        sql = sql & ", '" & filtro("tipo") & "'"
        sql = sql & ", '" & filtro("Estado") & "'"

        _bd.SetSentencia(sql)
        mdatos = _bd.ObtenerDataset
        Return mdatos

    End Function
    ''' <summary>
    ''' Needs the keys tipo, periodo, mes, FecIni, FecFin, Estado, Contabilizado and porfecdoc. The
    ''' values of tipo, Estado, Contabilizado and porfecdoc are written without quotes, so they must
    ''' be valid SQL literals such as 0 or 1.
    ''' </summary>
    Public Function ListadoCompraVentas(filtro As Dictionary(Of String, String)) As DataSet

        Dim mdatos As DataSet
        Dim sql As String

        sql = "  sp_conListadoCompraVentas " & filtro("tipo")
        sql = sql & ", '" & filtro("periodo") & "'"
        sql = sql & ", '" & filtro("mes") & "'"
        sql = sql & ",'" & filtro("FecIni") & "'"
        sql = sql & ", '" & filtro("FecFin") & "'"
        sql = sql & ", " & filtro("Estado")
        sql = sql & ", " & filtro("Contabilizado")
        sql = sql & ", " & filtro("porfecdoc")

        _bd.SetSentencia(sql)
        mdatos = _bd.ObtenerDataset
        Return mdatos

    End Function

    ''' <summary>
    ''' Runs sp_venMarcaCentralizacion over a date range and a number range, together with ticom,
    ''' nucom, fecom and the business unit number.
    ''' </summary>
    Public Function MarcaCentralizado(fecini As String, fecfin As String, numini As Long, numfin As Long, ticom As Integer, nucom As Integer, fecom As String, uninegocio As Integer) As Boolean
        Dim sql As String
        Dim resp As Boolean = False


        sql = "exec sp_venMarcaCentralizacion "
        sql = sql & "'" & fecini & "'"
        sql = sql & ",'" & fecfin & "'"
        sql = sql & "," & numini
        sql = sql & "," & numfin
        sql = sql & "," & ticom
        sql = sql & "," & nucom
        sql = sql & ",'" & fecom & "'"
        sql = sql & "," & uninegocio
        ' The result of EjecutarSQL is not checked, so this method returns True whenever the call
        ' does not throw.
        _bd.EjecutarSQL(sql, False, True)
        resp = True
        Return resp
    End Function

    ''' <summary>
    ''' Fills vencimiento for the document given by num_docto, tipo_docto and ctacte. It looks first
    ''' in venEncabezado and then in cyvEncabezado, and returns True when either table gives a
    ''' non-null date.
    ''' </summary>
    Public Function LeeDocumento() As Boolean
        Dim sql As String
        Dim dr As SqlDataReader
        Dim ok As Boolean = False

        LeeDocumento = False

        ' The "0" prefixes turn empty keys into 0, so a missing value matches nothing instead of
        ' making the SQL invalid.
        sql = "  SELECT fecven"
        sql = sql & " FROM venEncabezado "
        sql = sql & " WHERE codsii = 0" & _num_docto
        sql = sql & " AND numinv=0" & _tipo_docto
        sql = sql & " AND rutcte = 0" & _ctacte

        dr = _bd.obtenerDatos(sql, 180)

        If Not IsNothing(dr) Then
            If dr.HasRows AndAlso dr.Read() Then
                If Not IsDBNull(dr("fecven")) Then
                    _vencimiento = dr("fecven")
                    ok = True
                End If
            End If
        End If
        If Not IsNothing(dr) Then dr.Close()

        ' This fallback runs only when the first table gave no row or a NULL fecven.
        If ok Then
            LeeDocumento = True
        Else

            ' This lookup matches tipo_docto to tipo_documento and num_docto to num_documento. The
            ' first query matched num_docto to codsii and tipo_docto to numinv.
            sql = " SELECT fecha_vto "
            sql = sql & " FROM cyvEncabezado "
            sql = sql & " where tipo_documento = 0" & _tipo_docto
            sql = sql & " AND num_documento = 0" & _num_docto
            sql = sql & " AND rut = 0" & _ctacte

            dr = _bd.obtenerDatos(sql, 180)

            If Not IsNothing(dr) Then
                If dr.Read Then
                    If dr.HasRows Then
                        If Not IsDBNull(dr("fecha_vto")) Then
                            _vencimiento = dr("fecha_vto")
                            ok = True
                        End If
                    End If
                End If
            End If
            If Not IsNothing(dr) Then dr.Close()

            If ok Then
                LeeDocumento = True
            Else
                LeeDocumento = False
            End If
        End If

    End Function
End Class
