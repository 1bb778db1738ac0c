' Stores a price list in SQL Server and reads it back, using stored procedures and SQL built as
' strings. A list has a header, a per-article detail, and a ranged detail with seven rf/valor
' pairs, seven gross values and a margin. Callers set the public properties first, chiefly codigo
' and CodBus, and then call a read or write method. Reads copy columns into the private fields,
' and writes take their arguments from those same fields. Text and numeric text go through
' SqlTexto or SqlNumero before reaching SQL. Saving or purging ranged rows is followed by a JSON
' notification through ClsSyncMaestros, and any error it raises is swallowed.
Imports System.Data.SqlClient
Imports PrixusUtiles.DefaultValuesExtensions
Public Class ClsListaPrecio
    ''' <summary>
    ''' Command text shared by most methods and overwritten on every call. TraerPrecio,
    ''' TraerPrecioRango, TraerPrecioMasBajo, existeEnListaPrecio, costo_margen and traeMargenLista
    ''' declare a local sql that hides this field.
    ''' </summary>
    Private sql As String
    Private _Codigo, _tipo, _Nombre As String
    Private _F_Inicio, _F_Termino As Date
    Private _NumFolio As Integer
    Private _CodBus, _NomArt As String
    ''' <summary>
    ''' The price is held as text. Every write passes it through SqlNumero, so it may contain only
    ''' digits, '.', ',', '-' or whitespace when a write method runs.
    ''' </summary>
    Private _PreLis As String
    Private _costoLista, _margen As Decimal
    Private _bd As BD
    ''' <summary>
    ''' Set to True when a read finds a row or a write method runs, and to False when a read returns
    ''' no row.
    ''' </summary>
    Private _isondatabase As Boolean

    Private _loging As String
    Private _fecing As Date
    Private _logmod As String
    Private _fecmod As Date

    ''' <summary>
    ''' These seven rf/valor pairs are sent in this order by Grabar_Detalle_Rango and repeated in
    ''' the sync JSON. _rf1 is Decimal, while _rf2 to _rf7 are Integer.
    ''' </summary>
    Private _rf1 As Decimal
    Private _valor1 As Decimal
    Private _rf2 As Integer
    Private _valor2 As Decimal
    Private _rf3 As Integer
    Private _valor3 As Decimal
    Private _rf4 As Integer
    Private _valor4 As Decimal
    Private _rf5 As Integer
    Private _valor5 As Decimal
    Private _rf6 As Integer
    Private _valor6 As Decimal
    Private _rf7 As Integer
    Private _valor7 As Decimal
    ''' <summary>
    ''' Sent to sp_venPreciorango, with a comma decimal separator swapped for a dot.
    ''' </summary>
    Private _cantidad As Decimal
    Private _tipomargen As Integer

    ''' <summary>
    ''' Every database call in the class goes through the _bd instance built here from the
    ''' connection string.
    ''' </summary>
    Public Sub New(ByVal strCon As String)
        _bd = New BD(strCon)
    End Sub
    Public Property codigo() As String
        Get
            Return _Codigo
        End Get
        Set(ByVal Value As String)
            _Codigo = Value
        End Set
    End Property
    Public Property tipo() As String
        Get
            Return _tipo
        End Get
        Set(ByVal Value As String)
            _tipo = Value
        End Set
    End Property
    Public Property Nombre() As String
        Get
            Return _Nombre
        End Get
        Set(ByVal Value As String)
            _Nombre = Value
        End Set
    End Property
    Public Property F_Inicio() As Date
        Get
            Return _F_Inicio
        End Get
        Set(ByVal Value As Date)
            _F_Inicio = Value
        End Set
    End Property
    Public Property F_Termino() As Date
        Get
            Return _F_Termino
        End Get
        Set(ByVal Value As Date)
            _F_Termino = Value
        End Set
    End Property
    Public Property NumFolio() As Integer
        Get
            Return _NumFolio
        End Get
        Set(ByVal Value As Integer)
            _NumFolio = Value
        End Set
    End Property

    Public Property CodBus() As String
        Get
            Return _CodBus
        End Get
        Set(ByVal Value As String)
            _CodBus = Value
        End Set
    End Property
    Public Property NomArt() As String
        Get
            Return _NomArt
        End Get
        Set(ByVal Value As String)
            _NomArt = Value
        End Set
    End Property
    Public Property PreLis() As String
        Get
            Return _PreLis
        End Get
        Set(ByVal Value As String)
            _PreLis = Value
        End Set
    End Property

    Public Overridable Property Rf1() As Decimal
        Get
            Return _rf1
        End Get
        Set(ByVal value As Decimal)
            _rf1 = value
        End Set
    End Property
    Public Overridable Property Valor1() As Decimal
        Get
            Return _valor1
        End Get
        Set(ByVal value As Decimal)
            _valor1 = value
        End Set
    End Property
    Public Overridable Property Rf2() As Integer
        Get
            Return _rf2
        End Get
        Set(ByVal value As Integer)
            _rf2 = value
        End Set
    End Property
    Public Overridable Property Valor2() As Decimal
        Get
            Return _valor2
        End Get
        Set(ByVal value As Decimal)
            _valor2 = value
        End Set
    End Property
    Public Overridable Property Rf3() As Integer
        Get
            Return _rf3
        End Get
        Set(ByVal value As Integer)
            _rf3 = value
        End Set
    End Property
    Public Overridable Property Valor3() As Decimal
        Get
            Return _valor3
        End Get
        Set(ByVal value As Decimal)
            _valor3 = value
        End Set
    End Property
    Public Overridable Property Rf4() As Integer
        Get
            Return _rf4
        End Get
        Set(ByVal value As Integer)
            _rf4 = value
        End Set
    End Property
    Public Overridable Property Valor4() As Decimal
        Get
            Return _valor4
        End Get
        Set(ByVal value As Decimal)
            _valor4 = value
        End Set
    End Property
    Public Overridable Property Rf5() As Integer
        Get
            Return _rf5
        End Get
        Set(ByVal value As Integer)
            _rf5 = value
        End Set
    End Property
    Public Overridable Property Valor5() As Decimal
        Get
            Return _valor5
        End Get
        Set(ByVal value As Decimal)
            _valor5 = value
        End Set
    End Property

    Public Overridable Property Rf6() As Integer
        Get
            Return _rf6
        End Get
        Set(ByVal value As Integer)
            _rf6 = value
        End Set
    End Property
    Public Overridable Property Valor6() As Decimal
        Get
            Return _valor6
        End Get
        Set(ByVal value As Decimal)
            _valor6 = value
        End Set
    End Property
    Public Overridable Property Rf7() As Integer
        Get
            Return _rf7
        End Get
        Set(ByVal value As Integer)
            _rf7 = value
        End Set
    End Property
    Public Overridable Property Valor7() As Decimal
        Get
            Return _valor7
        End Get
        Set(ByVal value As Decimal)
            _valor7 = value
        End Set
    End Property

    Public Overridable Property cantidad() As Decimal
        Get
            Return _cantidad
        End Get
        Set(ByVal value As Decimal)
            _cantidad = value
        End Set
    End Property
    Public Overridable Property tipomargen() As Integer
        Get
            Return _tipomargen
        End Get
        Set(ByVal value As Integer)
            _tipomargen = value
        End Set
    End Property
    Public Property costoLista() As Decimal
        Get
            Return _costoLista
        End Get
        Set(ByVal Value As Decimal)
            _costoLista = Value
        End Set
    End Property
    Public Property margen() As Decimal
        Get
            Return _margen
        End Get
        Set(ByVal Value As Decimal)
            _margen = Value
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

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside '...' in SQL text. For example, ab'c
    ''' becomes ab''c.
    ''' </summary>
    Private Shared Function SqlTexto(ByVal valor As String) As String
        Return Replace(valor, "'", "''")
    End Function

    ''' <summary>
    ''' Validates rather than rewrites: it returns the input unchanged when each character is a
    ''' digit, '.', ',', '-' or whitespace, and otherwise throws ArgumentException. For example,
    ''' "-12,5" passes and "12a" throws. Nothing is returned as Nothing.
    ''' </summary>
    Private Shared Function SqlNumero(ByVal valor As String) As String
        If valor Is Nothing Then Return valor
        For Each c As Char In valor
            If Not ((c >= "0"c AndAlso c <= "9"c) OrElse c = "."c OrElse c = ","c OrElse c = "-"c OrElse Char.IsWhiteSpace(c)) Then
                Throw New ArgumentException("Valor numérico no válido: " & valor)
            End If
        Next
        Return valor
    End Function

    ''' <summary>
    ''' Reads only the first row for list _Codigo. A null column leaves the earlier field value in
    ''' place. The result tells whether a row was found.
    ''' </summary>
    Public Function Leer_Encabezado() As Boolean
        sql = "Sp_VenListaEncabezado_Sel " & SqlNumero(Trim(_Codigo))
        Dim datos As SqlDataReader
        datos = _bd.obtenerDatos(sql, 180)
        If datos.Read() Then
            ' Trim turns each column into text, and CDate then parses that text back using the
            ' current culture's date format.
            If Not IsDBNull(datos.Item("nomlis")) Then _Nombre = Trim(datos.Item("nomlis"))
            If Not IsDBNull(datos.Item("fecini")) Then _F_Inicio = CDate(Trim(datos.Item("fecini")))
            If Not IsDBNull(datos.Item("fecfin")) Then _F_Termino = CDate(Trim(datos.Item("fecfin")))

            _isondatabase = True
            Leer_Encabezado = True
        Else
            _isondatabase = False
            Leer_Encabezado = False
        End If
        datos.Close()
    End Function


    ''' <summary>
    ''' Works like Leer_Encabezado but through the range procedure. It also loads tipo, tipomargen
    ''' and the four audit fields, and it calls _bd.CerrarBD after closing the reader.
    ''' </summary>
    Public Function Leer_Encabezado_Rango() As Boolean
        sql = "Sp_VenListaEncabezadoRango_Sel " & SqlNumero(Trim(_Codigo))
        Dim datos As SqlDataReader
        datos = _bd.obtenerDatos(sql, 180)
        If datos.Read() Then
            If Not IsDBNull(datos.Item("nomlis")) Then _Nombre = Trim(datos.Item("nomlis"))
            If Not IsDBNull(datos.Item("fecini")) Then _F_Inicio = CDate(Trim(datos.Item("fecini")))
            If Not IsDBNull(datos.Item("fecfin")) Then _F_Termino = CDate(Trim(datos.Item("fecfin")))
            If Not IsDBNull(datos.Item("tipo")) Then _tipo = Trim(datos.Item("tipo"))
            ' Relies on an implicit conversion from the trimmed text to Integer.
            If Not IsDBNull(datos.Item("tipomargen")) Then _tipomargen = Trim(datos.Item("tipomargen"))

            If Not IsDBNull(datos.Item("loging")) Then _loging = Trim(datos.Item("loging"))
            If Not IsDBNull(datos.Item("fecing")) Then _fecing = CDate(Trim(datos.Item("fecing")))
            If Not IsDBNull(datos.Item("fecmod")) Then _fecmod = CDate(Trim(datos.Item("fecmod")))
            If Not IsDBNull(datos.Item("logmod")) Then _logmod = Trim(datos.Item("logmod"))

            _isondatabase = True
            Leer_Encabezado_Rango = True
        Else
            _isondatabase = False
            Leer_Encabezado_Rango = False
        End If
        datos.Close()
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' Looks up article _CodBus in list _Codigo and fills NomArt and PreLis. The list code is sent
    ''' as a bare number, and CodBus is sent quoted and escaped.
    ''' </summary>
    Public Function Leer_Detalle() As Boolean
        sql = "Sp_VenListaDetalle_Sel " & SqlNumero(Trim(_Codigo)) & ", '" & SqlTexto(Trim(_CodBus)) & "'"
        Dim datos As SqlDataReader
        datos = _bd.obtenerDatos(sql, 180)
        If datos.Read() Then
            If Not IsDBNull(datos.Item("nomart")) Then _NomArt = Trim(datos.Item("nomart"))
            If Not IsDBNull(datos.Item("prelis")) Then _PreLis = Trim(datos.Item("prelis"))
            _isondatabase = True
            Leer_Detalle = True
        Else
            _isondatabase = False
            Leer_Detalle = False
        End If
        datos.Close()
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' An aggregate query always returns one row, so this returns True even on an empty table. In
    ''' that case MAX is NULL and _NumFolio keeps its earlier value. With codes 1, 2 and 7, NumFolio
    ''' becomes 7.
    ''' </summary>
    Public Function Folio() As Boolean
        sql = "SELECT MAX(codlis) AS maximo FROM VenListaEncabezado "
        Dim datos As SqlDataReader
        datos = _bd.obtenerDatos(sql, 180)
        If datos.Read() Then
            If Not IsDBNull(datos.Item("maximo")) Then _NumFolio = Trim(datos.Item("maximo"))
            _isondatabase = True
            Folio = True
        Else
            _isondatabase = False
            Folio = False
        End If
        datos.Close()
        _bd.CerrarBD()
    End Function

    Public Function ActualizaPrecio() As Boolean
        ' Arguments go in the order list code, quoted CodBus, price. True is returned once
        ' EjecutarSQL returns, and no result is checked here.
        sql = "Sp_VenActualiza_Precio " & SqlNumero(_Codigo) & ", '" & SqlTexto(_CodBus) & "', " & SqlNumero(_PreLis)
        _bd.EjecutarSQL(sql, False, True)
        Return True
    End Function

    Public Function Grabar() As Boolean
        ' Dates are joined using their default string form, so the text follows the current
        ' culture's date format.
        sql = "Sp_venListaEncabezado_Ins " & SqlNumero(_Codigo) & ", " & "'" & SqlTexto(_Nombre) & "', " & "'" & _F_Inicio & "', '" & F_Termino & "'"
        _bd.EjecutarSQL(sql, False, True)
        _isondatabase = True
        Return True
    End Function
    Public Function Grabar_Rango() As Boolean
        ' Arguments go in the order code, name, start, end, literal 1, tipo (which must be numeric
        ' text), tipomargen, login_id.
        sql = "Sp_venListaEncabezadoRango_Ins " & SqlNumero(_Codigo) & ", " & "'" & SqlTexto(_Nombre) & "', " & "'" & _F_Inicio & "', '" & F_Termino & "',1," & SqlNumero(_tipo) & "," & _tipomargen & ",'" & SqlTexto(login_id) & "'"
        _bd.EjecutarSQL(sql, False, True)
        _isondatabase = True
        Return True
    End Function

    Public Function Grabar_Detalle() As Boolean
        ' The literal 0 written just before the price keeps the argument numeric when PreLis is
        ' empty or Nothing, in which case 0 is sent. With PreLis "150", the text sent is 0150. An
        ' empty quoted string is the last argument.
        sql = "Sp_VenListaDetalle_Ins " & SqlNumero(_Codigo) & ", '" & SqlTexto(_CodBus) & "', 0" & SqlNumero(_PreLis) & ", ''"
        _bd.EjecutarSQL(sql, False, True)
        _isondatabase = True
        Return True
    End Function

    ''' <summary>
    ''' Builds a positional argument list whose order must match the procedure: code, CodBus, the
    ''' seven rf/valor pairs from the fields, seven ValorBruto cells and MARGEN from the grid row,
    ''' then login_id. The sync notification follows the save.
    ''' </summary>
    Public Function Grabar_Detalle_Rango(row As DataGridViewRow) As Boolean
        sql = "Sp_VenListaDetalleRango_Ins " & SqlNumero(_Codigo) & ", '" & SqlTexto(_CodBus) & "'"
        ' _rf1 goes through the F4_FormattedValue extension, while the Integer rf2 to rf7 are
        ' joined directly.
        sql += ", " & _rf1.F4_FormattedValue()
        ' Decimal.ToString follows the current culture and adds no group separators. Under a comma
        ' culture, 12.5 prints as "12,5" and is sent as 12.5.
        sql += ", " & _valor1.ToString.Replace(",", ".")
        sql += ", " & _rf2
        sql += ", " & _valor2.ToString.Replace(",", ".")
        sql += ", " & _rf3
        sql += ", " & _valor3.ToString.Replace(",", ".")
        sql += ", " & _rf4
        sql += ", " & _valor4.ToString.Replace(",", ".")
        sql += ", " & _rf5
        sql += ", " & _valor5.ToString.Replace(",", ".")
        sql += ", " & _rf6
        sql += ", " & _valor6.ToString.Replace(",", ".")
        sql += ", " & _rf7
        sql += ", " & _valor7.ToString.Replace(",", ".")
        ' When empresaPais is 507, the cell text keeps its decimals, with commas turned into dots
        ' and then checked by SqlNumero. Any other value rounds each cell to a whole number.
        If empresaPais = 507 Then
            sql += ", " & SqlNumero(row.Cells("ValorBruto1").Value.ToString.Replace(",", "."))
            sql += ", " & SqlNumero(row.Cells("ValorBruto2").Value.ToString.Replace(",", "."))
            sql += ", " & SqlNumero(row.Cells("ValorBruto3").Value.ToString.Replace(",", "."))
            sql += ", " & SqlNumero(row.Cells("ValorBruto4").Value.ToString.Replace(",", "."))
            sql += ", " & SqlNumero(row.Cells("ValorBruto5").Value.ToString.Replace(",", "."))
            sql += ", " & SqlNumero(row.Cells("ValorBruto6").Value.ToString.Replace(",", "."))
            sql += ", " & SqlNumero(row.Cells("ValorBruto7").Value.ToString.Replace(",", "."))
        Else
            ' Math.Round with 0 digits rounds midpoints to even, so 1234.5 becomes 1234 and 1235.5
            ' becomes 1236. A whole number prints with no decimal separator, so culture cannot
            ' change the text.
            sql += ", " & Math.Round(row.Cells("ValorBruto1").Value, 0)
            sql += ", " & Math.Round(row.Cells("ValorBruto2").Value, 0)
            sql += ", " & Math.Round(row.Cells("ValorBruto3").Value, 0)
            sql += ", " & Math.Round(row.Cells("ValorBruto4").Value, 0)
            sql += ", " & Math.Round(row.Cells("ValorBruto5").Value, 0)
            sql += ", " & Math.Round(row.Cells("ValorBruto6").Value, 0)
            sql += ", " & Math.Round(row.Cells("ValorBruto7").Value, 0)
        End If

        ' MARGEN is handled like the 507 branch regardless of empresaPais.
        sql += ", " & SqlNumero(row.Cells("MARGEN").Value.ToString.Replace(",", "."))
        sql += ",  '" & SqlTexto(login_id) & "'"
        _bd.EjecutarSQL(sql, False, True)
        _isondatabase = True

        ' Runs only after EjecutarSQL returns, so an exception thrown by the save skips the
        ' notification.
        NotificarSync(row)

        Return True
    End Function

    ''' <summary>
    ''' Builds the upsert JSON by concatenation. Inv and CeldaNum render numbers in the invariant
    ''' culture, so 12.5 is always written as 12.5 whatever the culture. The empty Catch makes a
    ''' sync failure invisible to the caller of Grabar_Detalle_Rango.
    ''' </summary>
    Private Sub NotificarSync(row As DataGridViewRow)
        Try
            Dim op = "{" &
                """idContrato"":" & idContrato & ",""idEmpresa"":" & idEmpresa &
                ",""codLis"":" & ClsSyncMaestros.NumeroJson(_Codigo) &
                ",""codBus"":""" & ClsSyncMaestros.EscaparJson(_CodBus) & """" &
                ",""rf1"":" & Inv(_rf1) & ",""valor1"":" & Inv(_valor1) &
                ",""rf2"":" & Inv(_rf2) & ",""valor2"":" & Inv(_valor2) &
                ",""rf3"":" & Inv(_rf3) & ",""valor3"":" & Inv(_valor3) &
                ",""rf4"":" & Inv(_rf4) & ",""valor4"":" & Inv(_valor4) &
                ",""rf5"":" & Inv(_rf5) & ",""valor5"":" & Inv(_valor5) &
                ",""rf6"":" & Inv(_rf6) & ",""valor6"":" & Inv(_valor6) &
                ",""rf7"":" & Inv(_rf7) & ",""valor7"":" & Inv(_valor7) &
                ",""valorBruto1"":" & CeldaNum(row, "ValorBruto1") &
                ",""valorBruto2"":" & CeldaNum(row, "ValorBruto2") &
                ",""valorBruto3"":" & CeldaNum(row, "ValorBruto3") &
                ",""valorBruto4"":" & CeldaNum(row, "ValorBruto4") &
                ",""valorBruto5"":" & CeldaNum(row, "ValorBruto5") &
                ",""valorBruto6"":" & CeldaNum(row, "ValorBruto6") &
                ",""valorBruto7"":" & CeldaNum(row, "ValorBruto7") &
                ",""margen"":" & CeldaNum(row, "MARGEN") &
                ",""operation"":""upsert""" & "}"
            Call ClsSyncMaestros.Notificar("precio", op)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' The Integer rf values widen to Decimal here. Invariant formatting always uses '.' and no
    ''' grouping, so 1234.5 gives "1234.5".
    ''' </summary>
    Private Shared Function Inv(ByVal valor As Decimal) As String
        Return valor.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function
    ''' <summary>
    ''' Returns "0" for a missing row, cell or value, for unparseable text, or for any exception.
    ''' Looking up a column name that does not exist throws ArgumentException, which also ends as
    ''' "0". Otherwise the text is parsed with the current culture and NumberStyles.Any and written
    ''' out in the invariant culture. Under a culture with ',' for decimals and '.' for groups,
    ''' "1.234,5" becomes "1234.5".
    ''' </summary>
    Private Shared Function CeldaNum(ByVal row As DataGridViewRow, ByVal columna As String) As String
        Try
            If row Is Nothing OrElse row.Cells(columna) Is Nothing OrElse row.Cells(columna).Value Is Nothing Then Return "0"
            Dim v As Decimal
            If Decimal.TryParse(row.Cells(columna).Value.ToString(), Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, v) Then
                Return v.ToString(Globalization.CultureInfo.InvariantCulture)
            End If
            Return "0"
        Catch
            Return "0"
        End Try
    End Function

    Public Function Borrar_Encabezado() As Boolean
        ' Passes the list code as a bare number and returns True once the call returns.
        sql = "Sp_VenListaEncabezado_Del " & SqlNumero(_Codigo)
        _bd.EjecutarSQL(sql, False, True)
        Return True
    End Function
    ''' <summary>
    ''' Uses the same procedure as Leer_Detalle but updates only PreLis. It guards against a Nothing
    ''' reader and calls CerrarBD on both branches.
    ''' </summary>
    Public Function TraerPrecio() As Boolean
        Dim lee As SqlDataReader
        Dim sql As String = "sp_VenListaDetalle_Sel " & SqlNumero(_Codigo) & ", " & "'" & SqlTexto(_CodBus) & "'"
        lee = _bd.obtenerDatos(sql, 180)
        If Not IsNothing(lee) AndAlso lee.Read Then
            If Not IsDBNull(lee.Item("prelis")) Then _PreLis = Trim(lee.Item("prelis"))
            lee.Close()
            _bd.CerrarBD()
            Return True
        Else
            If Not IsNothing(lee) Then lee.Close()
            _bd.CerrarBD()
            Return False
        End If
    End Function
    ''' <summary>
    ''' Arguments go in the order code, CodBus, cantidad with a dot decimal, origen, desdeCero (0
    ''' unless given).
    ''' </summary>
    Public Function TraerPrecioRango(ByVal origen As Integer, Optional desdeCero As Integer = 0) As Boolean

        ' Assigning the Integer 0 to this String property stores "0". A missing row or a null
        ' Precio therefore leaves "0" rather than the price of an earlier article.
        PreLis = 0

        Dim lee As SqlDataReader
        Dim sql As String = "sp_venPreciorango " & SqlNumero(_Codigo) & ", " & "'" & SqlTexto(_CodBus) & "' ," & _cantidad.ToString.Replace(",", ".") & "," & origen & "," & desdeCero
        lee = _bd.obtenerDatos(sql, 180)
        If Not IsNothing(lee) AndAlso lee.Read Then
            If Not IsDBNull(lee.Item("Precio")) Then _PreLis = Trim(lee.Item("Precio"))
            TraerPrecioRango = True
        Else
            TraerPrecioRango = False
        End If
        lee.Close()
        _bd.CerrarBD()
    End Function
    Public Function uso() As String
        Return ""
    End Function

    ''' <summary>
    ''' Removes ranged rows of list _Codigo whose rf/valor pairs and margin are all zero, then sends
    ''' a delete notification for each one. The keys must be captured before the DELETE, because the
    ''' rows are gone afterwards.
    ''' </summary>
    Public Function LimpiaLista()
        ' Primero capturamos los items que van a quedar vacios
        Dim codbusVacios As New List(Of String)
        Dim lee As SqlDataReader

        ' If this capture fails, the error is swallowed and the DELETE still runs, but rows not
        ' captured get no notification.
        Try
            ' This predicate must stay identical to the DELETE below so that the notifications
            ' name exactly the deleted rows.
            Dim s1 = "SELECT codbus FROM venListaDetalleRango WHERE codlis = " & SqlNumero(_Codigo) & " AND (Rf1=0) AND (Valor1=0) AND (Rf2=0) AND (Valor2=0) AND (Rf3=0) AND (valor3=0) AND (rf4=0) AND (valor4=0) AND (rf5=0) AND (valor5=0) AND (rf6=0) AND (valor6=0) AND (rf7=0) AND (valor7=0) AND margen=0"
            lee = _bd.obtenerDatos(s1, 180)
            While lee.Read
                If Not IsDBNull(lee.Item("codbus")) Then codbusVacios.Add(lee.Item("codbus").ToString)
            End While
            lee.Close()
        Catch
        End Try

        sql = " DELETE venListaDetalleRango"
        sql += " WHERE  codlis = " & SqlNumero(_Codigo)
        sql += " AND (Rf1 = 0) And (Valor1 = 0) And (Rf2 = 0) And (Valor2 = 0) And (Rf3 = 0)"
        sql += " AND (valor3 = 0) AND (rf4 = 0) AND (valor4 = 0) AND (rf5 = 0) AND (valor5 = 0) "
        sql += " AND (rf6 = 0) AND   (valor6 = 0)  AND (rf7 = 0) AND (valor7 = 0) AND margen=0 "
        _bd.EjecutarSQL(sql, False, True)

        ' One delete message is sent per captured codbus, and only after the DELETE has returned.
        For Each codbus As String In codbusVacios
            NotificarSyncDelete(codbus)
        Next
        Return True
    End Function

    ''' <summary>
    ''' Sends only the identifiers and operation "delete". Errors are swallowed as in NotificarSync.
    ''' </summary>
    Private Sub NotificarSyncDelete(codbus As String)
        Try
            Dim op = "{" &
                """idContrato"":" & idContrato & ",""idEmpresa"":" & idEmpresa &
                ",""codLis"":" & ClsSyncMaestros.NumeroJson(_Codigo) &
                ",""codBus"":""" & ClsSyncMaestros.EscaparJson(codbus) & """" &
                ",""operation"":""delete""" & "}"
            Call ClsSyncMaestros.Notificar("precio", op)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Trae precio de un producto pero solo de las listas consideradas desde una cantidad=0 
    ''' </summary>
    Public Function TraerPrecioMasBajo(ByVal origen As Integer, listabajo As Long) As Boolean

        ' Stores "0" first so that a missing row leaves PreLis at "0". The query uses listabajo
        ' instead of _Codigo and always passes 1 in the position where TraerPrecioRango passes
        ' desdeCero.
        PreLis = 0

        Dim lee As SqlDataReader
        ' listabajo is a Long, so it is joined directly without SqlNumero.
        Dim sql As String = "sp_venPreciorango " & listabajo & ", " & "'" & SqlTexto(_CodBus) & "' ," & _cantidad.ToString.Replace(",", ".") & "," & origen & ",1"
        lee = _bd.obtenerDatos(sql, 180)
        If Not IsNothing(lee) AndAlso lee.Read Then
            If Not IsDBNull(lee.Item("Precio")) Then _PreLis = Trim(lee.Item("Precio"))
            TraerPrecioMasBajo = True
            lee.Close()
        Else
            TraerPrecioMasBajo = False
        End If

        _bd.CerrarBD()
    End Function
    ''' <summary>
    ''' Returns True when any venListaDetalleRango row exists for lista and codbus. Only Read is
    ''' checked and no column is used. PreLis is also set to "0" as a side effect.
    ''' </summary>
    Public Function existeEnListaPrecio(ByVal lista As Integer, ByVal codbus As String) As Boolean

        PreLis = 0
        Dim sql As String

        sql = "SELECT * FROM venListaDetalleRango "
        sql += " WHERE codlis = " & lista
        sql += " AND codbus ='" & SqlTexto(codbus) & "'"

        Dim lee As SqlDataReader
        lee = _bd.obtenerDatos(sql, 180)
        If Not IsNothing(lee) AndAlso lee.Read Then
            existeEnListaPrecio = True
        Else
            existeEnListaPrecio = False
        End If
        lee.Close()
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' Fills _costoLista. A tipocosto of 0 reads the article's costo from invArticulos. Any other
    ''' value takes the most recent preuni, by fecdoc, from invDetalle rows with coddoc 1 whose
    ''' glolin is not 'APERTURA'. A missing row returns False, and a null cost returns True; both
    ''' leave costoLista unchanged.
    ''' </summary>
    Public Function costo_margen(codbus As String, tipocosto As Integer) As Boolean
        Dim lee As SqlDataReader
        Dim sql As String
        If tipocosto = 0 Then
            sql = "SELECT invArticulos.costo FROM invArticulos WHERE codbus = '" & SqlTexto(codbus) & "'"
        Else
            ' The alias costo lets the shared read below handle either query.
            sql = "SELECt TOP 1 preuni as costo FROM invDetalle I where I.codbus= '" & SqlTexto(codbus) & "' And coddoc = 1 And glolin <> 'APERTURA' order by fecdoc desc "
        End If

        lee = _bd.obtenerDatos(sql, 180)
        If Not IsNothing(lee) AndAlso lee.Read Then
            If Not IsDBNull(lee.Item("costo")) Then _costoLista = Trim(lee.Item("costo"))

            costo_margen = True

        Else
            costo_margen = False
        End If
        lee.Close()
        _bd.CerrarBD()
    End Function
    ''' <summary>
    ''' Reads the margin of codbus in list codlista into _margen, using the first row only. A
    ''' missing row returns False and leaves _margen unchanged.
    ''' </summary>
    Public Function traeMargenLista(ByVal codbus As String, codlista As Integer) As Boolean
        Dim lee As SqlDataReader
        Dim sql As String
        sql = "SELECT margen FROM venListaDetalleRango WHERE codbus = '" & SqlTexto(codbus) & "'"
        sql &= " AND codlis = " & codlista


        lee = _bd.obtenerDatos(sql, 180)
        If Not IsNothing(lee) AndAlso lee.Read Then
            If Not IsDBNull(lee.Item("margen")) Then _margen = Trim(lee.Item("margen"))
            traeMargenLista = True
            lee.Close()
        Else
            traeMargenLista = False
        End If
        _bd.CerrarBD()
    End Function

End Class
