''' <summary>
''' Stores one payment applied to a sales document, builds SQL text from those values, and sends it
''' through the _bd object created from the connection string. The SQL covers stored procedures for
''' inserting and deleting payments and for paying with an advance or a surplus, plus direct UPDATE
''' and SELECT statements on pagodocumentos, cobPagoDocumentos, anticipos and VenDocumentos. Callers
''' fill the properties first and then call one operation, which reads only the fields it needs.
''' Text values pass through SqlTexto and numeric text through SqlNumero before concatenation. Most
''' methods call _bd.CerrarBD on both success and failure, and they report errors as False or a zero
''' result instead of throwing.
''' </summary>
Public Class Clscancelaciones
    Private _id As String
    Private _idPago As String
    Private _saldo As Decimal
    Private _excedente As Decimal
    Private _fpago As Integer
    Private _ndocumento As Integer
    Private _monto As Decimal
    Private _serie As String
    Private _fecha As Date
    Private _rut As Integer
    Private _dv As String
    Private _tippag As Integer
    Private _banco As String
    Private _tipo As Integer
    Private _fechamov As Date
    Private _c As String
    Private _tipondcto As Integer
    Private _id_excedente As Integer
    Private _debe As Decimal
    Private _saldoexcedente As Decimal
    Private _totpag As Decimal
    Private _numerodep As String
    Private _fechadep As DateTime
    Private _bancodep As Integer
    Private _cdeposito As String
    Private _foliodep As String
    Private _bd As BD
    ''' <summary>
    ''' Sent as the last argument of sp_Venpagodocumentos_ins in Grabar, inside quotes and escaped.
    ''' Keeps this default text unless a caller sets it.
    ''' </summary>
    Public Property FechaVencimiento As String = "1900-01-01 00:00:00"

    ''' <summary>
    ''' Every database call in the class goes through this one _bd instance, so calls on one object
    ''' share it and must run one after another.
    ''' </summary>
    Public Sub New(strCon As String)
        _bd = New BD(strCon)
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, for example it's
    ''' becomes it''s. Nothing else is changed.
    ''' </summary>
    Private Shared Function SqlTexto(ByVal valor As String) As String
        Return Replace(valor, "'", "''")
    End Function

    ''' <summary>
    ''' Trims the text and accepts only an optional sign and a period as the decimal point, so "
    ''' -12.50 " becomes -12.50. Text with a comma, a thousands separator or letters throws
    ''' FormatException, which each caller's Catch turns into a failure result. The output always
    ''' uses the invariant culture, whatever the machine's settings.
    ''' </summary>
    Private Shared Function SqlNumero(ByVal valor As String) As String
        Return Decimal.Parse(Trim(valor), System.Globalization.NumberStyles.AllowLeadingSign Or System.Globalization.NumberStyles.AllowDecimalPoint, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Property c As String
        Get
            Return Me._c
        End Get
        Set(ByVal value As String)
            Me._c = value
        End Set
    End Property
    Public Property tipondcto As Integer
        Get
            Return Me._tipondcto
        End Get
        Set(ByVal value As Integer)
            Me._tipondcto = value
        End Set
    End Property
    Public Property tipo As Integer
        Get
            Return Me._tipo
        End Get
        Set(ByVal value As Integer)
            Me._tipo = value
        End Set
    End Property
    Public Property tippag As Integer
        Get
            Return Me._tippag
        End Get
        Set(ByVal value As Integer)
            Me._tippag = value
        End Set
    End Property
    Public Property banco As String
        Get
            Return Me._banco
        End Get
        Set(ByVal value As String)
            Me._banco = value
        End Set
    End Property
    Public Property ID As String
        Get
            Return Me._id
        End Get
        Set(ByVal value As String)
            Me._id = value
        End Set
    End Property
    Public Property idPago As String
        Get
            Return Me._idPago
        End Get
        Set(ByVal value As String)
            Me._idPago = value
        End Set
    End Property
    ''' <summary>
    ''' Declared as String but backed by an Integer field. Setting text that is not a whole number
    ''' throws InvalidCastException, and the getter returns the number as text.
    ''' </summary>
    Public Property rut As String
        Get
            Return Me._rut
        End Get
        Set(ByVal value As String)
            Me._rut = value
        End Set
    End Property
    Public Property saldo As Decimal
        Get
            Return Me._saldo
        End Get
        Set(ByVal value As Decimal)
            Me._saldo = value
        End Set
    End Property
    Public Property dv As String
        Get
            Return Me._dv
        End Get
        Set(ByVal value As String)
            Me._dv = value
        End Set
    End Property
    Public Property excedente As Decimal
        Get
            Return Me._excedente
        End Get
        Set(ByVal value As Decimal)
            Me._excedente = value
        End Set
    End Property
    Public Property fpago As Integer
        Get
            Return Me._fpago
        End Get
        Set(ByVal value As Integer)
            Me._fpago = value
        End Set
    End Property
    Public Property monto As Decimal
        Get
            Return Me._monto
        End Get
        Set(ByVal value As Decimal)
            Me._monto = value
        End Set
    End Property
    Public Property serie As String
        Get
            Return Me._serie
        End Get
        Set(ByVal value As String)
            Me._serie = value
        End Set
    End Property
    Public Property ndocumento As Integer
        Get
            Return Me._ndocumento
        End Get
        Set(ByVal value As Integer)
            Me._ndocumento = value
        End Set
    End Property
    Public Property fecha As Date
        Get
            Return Me._fecha
        End Get
        Set(ByVal value As Date)
            Me._fecha = value
        End Set
    End Property
    Public Property fechamov As Date
        Get
            Return Me._fechamov
        End Get
        Set(ByVal value As Date)
            Me._fechamov = value
        End Set
    End Property
    Public Property id_excedente As Integer
        Get
            Return Me._id_excedente
        End Get
        Set(ByVal value As Integer)
            Me._id_excedente = value
        End Set
    End Property
    Public Property saldoexcedente As Decimal
        Get
            Return Me._saldoexcedente
        End Get
        Set(ByVal value As Decimal)
            Me._saldoexcedente = value
        End Set
    End Property
    Public Property debe As Decimal
        Get
            Return Me._debe
        End Get
        Set(ByVal value As Decimal)
            Me._debe = value
        End Set
    End Property
    Public Property totpag As Decimal
        Get
            Return Me._totpag
        End Get
        Set(ByVal value As Decimal)
            Me._totpag = value
        End Set
    End Property
    Public Property numerodep As String
        Get
            Return Me._numerodep
        End Get
        Set(ByVal value As String)
            Me._numerodep = value
        End Set
    End Property
    Public Property fechadep As DateTime
        Get
            Return Me._fechadep
        End Get
        Set(ByVal value As DateTime)
            Me._fechadep = value
        End Set
    End Property
    Public Property bancodep As Integer
        Get
            Return Me._bancodep
        End Get
        Set(ByVal value As Integer)
            Me._bancodep = value
        End Set
    End Property
    Public Property cdeposito As String
        Get
            Return Me._cdeposito
        End Get
        Set(ByVal value As String)
            Me._cdeposito = value
        End Set
    End Property
    Public Property foliodep As String
        Get
            Return Me._foliodep
        End Get
        Set(ByVal value As String)
            Me._foliodep = value
        End Set
    End Property


    ''' <summary>
    ''' Function para efectuar pago de documento con anticipo
    ''' </summary>
    Public Function pago_con_anticipo() As Boolean
        ' When deposit data is present (_bancodep > 0), the advance row is updated first. If that
        ' update fails, the procedure is never called.
        If _bancodep > 0 Then
            If Not actualiza_anticipo() Then
                Return False
            End If
        End If
        Dim sSQL As String
        Dim objeto As SqlClient.SqlDataReader = Nothing

        Try
            ' Argument order is advance id, document number, rut, tipo and movement date.
            ' pagoconexcedentes uses a different order, so the two must not be swapped.
            sSQL = "sp_Pago_con_Anticipo"
            sSQL = sSQL & " " & _id_excedente
            sSQL = sSQL & " ," & _ndocumento
            sSQL = sSQL & ", " & _rut
            sSQL = sSQL & ", " & _tipo
            sSQL = sSQL & ", '" & _fechamov & "' "
            objeto = _bd.obtenerDatos(sSQL, 180)
            If Not IsNothing(objeto) Then
                ' Only the first returned row is read. debe and saldo stay unchanged when a column
                ' is NULL or no row comes back.
                If objeto.Read Then
                    If Not IsDBNull(objeto("debe")) Then
                        _debe = objeto("debe")
                    End If
                    If Not IsDBNull(objeto("saldo")) Then
                        _saldoexcedente = objeto("saldo")
                    End If
                End If
            End If
            ' True only means no exception occurred. A procedure that returns no row still yields
            ' True, with debe and saldoexcedente keeping their earlier values.
            Return True
        Catch ex As Exception
            Return False
        Finally
            ' This block also runs after the Return statements above, so the reader is closed and
            ' CerrarBD is called on every path.
            If Not IsNothing(objeto) Then
                objeto.Close()
            End If
            _bd.CerrarBD()
        End Try
    End Function

    ''' <summary>
    ''' Function para efectuar el update y marca los datos del anticipo nuevo
    ''' </summary>
    Private Function actualiza_anticipo() As Boolean
        ' Writes the deposit fields onto the anticipos row whose id_anticipo equals id_excedente.
        ' The result of EjecutarSQL is returned directly, and an exception gives False.
        Try
            Dim _sql As String = "update anticipos set "
            _sql = _sql & " bancodep = " & _bancodep
            _sql = _sql & ", numerodep = '" & SqlTexto(_numerodep) & "' "
            _sql = _sql & ", fechadep = '" & _fechadep & "' "
            _sql = _sql & ", cdeposito = '" & SqlTexto(_cdeposito) & "' "
            ' The leading "0" lets an empty or Nothing folio parse as 0, and "45" becomes "045",
            ' which parses to 45.
            _sql = _sql & ", foliodep = " & SqlNumero("0" & _foliodep)
            _sql = _sql & " where id_anticipo = " & _id_excedente
            actualiza_anticipo = _bd.EjecutarSQL(_sql, False, True)
            _bd.CerrarBD()
        Catch ex As Exception
            _bd.CerrarBD()
            actualiza_anticipo = False
        End Try
    End Function

    ''' <summary>
    ''' Function para efectuar pago de documento con excedente
    ''' </summary>
    Public Function pagoconexcedentes() As Boolean
        ' Same sequence as pago_con_anticipo, but the deposit data goes to pagodocumentos through
        ' actualiza_excedente and a different procedure is called.
        If _bancodep > 0 Then
            If Not actualiza_excedente() Then
                Return False
            End If
        End If
        Dim sSQL As String
        Dim objeto As SqlClient.SqlDataReader = Nothing

        Try
            ' Argument order is document number, rut, dv, tipo, surplus id and movement date. dv
            ' is the only text argument besides the date.
            sSQL = "sp_pagoconexcedentes"
            sSQL = sSQL & " " & _ndocumento
            sSQL = sSQL & ", " & _rut
            sSQL = sSQL & ", '" & SqlTexto(_dv) & "' "
            sSQL = sSQL & ", " & _tipo
            sSQL = sSQL & " , " & _id_excedente
            sSQL = sSQL & " , '" & _fechamov & "' "
            objeto = _bd.obtenerDatos(sSQL, 180)
            If Not IsNothing(objeto) Then
                If objeto.Read Then
                    If Not IsDBNull(objeto("debe")) Then
                        _debe = objeto("debe")
                    End If
                    If Not IsDBNull(objeto("saldo")) Then
                        _saldoexcedente = objeto("saldo")
                    End If
                End If
            End If
            Return True
        Catch ex As Exception
            Return False
        Finally
            If Not IsNothing(objeto) Then
                objeto.Close()
            End If
            _bd.CerrarBD()
        End Try
    End Function

    ''' <summary>
    ''' Writes the deposit fields onto the pagodocumentos row whose id equals id_excedente. The
    ''' result decides whether pagoconexcedentes continues.
    ''' </summary>
    Private Function actualiza_excedente() As Boolean
        Try
            Dim _sql As String = "UPDATE pagodocumentos SET "
            _sql = _sql & " bancodep = " & _bancodep
            _sql = _sql & ", numerodep = '" & SqlTexto(_numerodep) & "' "
            _sql = _sql & ", fechadep = '" & _fechadep & "' "
            _sql = _sql & ", cdeposito = '" & SqlTexto(_cdeposito) & "' "
            ' There is no "0" prefix here, unlike actualiza_anticipo. An empty or Nothing folio
            ' fails to parse, so this returns False and the surplus payment is not made.
            _sql = _sql & ", foliodep = " & SqlNumero(_foliodep)
            _sql = _sql & " WHERE id = " & _id_excedente
            actualiza_excedente = _bd.EjecutarSQL(_sql, False, True)
            _bd.CerrarBD()
        Catch ex As Exception
            _bd.CerrarBD()
            actualiza_excedente = False
        End Try
    End Function

    ''' <summary>
    ''' Funcion para sumar al monto del documento en el  PAGODOCUMENTO
    ''' </summary>
    Public Function update() As Boolean
        ' Adds monto to the stored amount of every matching row rather than replacing it. For
        ' example, 500 plus a monto of 250.5 becomes 750.5, and a negative monto subtracts.
        ' Invariant formatting keeps the period as the decimal separator.
        Try
            Dim sSQL As String
            sSQL = "UPDATE pagodocumentos SET"
            sSQL = sSQL & " monto = monto + " & _monto.ToString(System.Globalization.CultureInfo.InvariantCulture)
            sSQL = sSQL & " WHERE serie = '" & SqlTexto(_serie) & "' "
            sSQL = sSQL & " AND banco = " & SqlNumero(_banco)
            sSQL = sSQL & " AND ndcto = " & _ndocumento
            ' The tipondcto column is matched against the tipo property, not the tipondcto
            ' property.
            sSQL = sSQL & " AND tipondcto = " & _tipo
            sSQL = sSQL & " AND rut = " & _rut
            update = _bd.EjecutarSQL(sSQL, False, True)
            _bd.CerrarBD()
        Catch ex As Exception
            _bd.CerrarBD()
            update = False
        End Try
    End Function

    ''' <summary>
    ''' Function para actualizar la forma de pago en pagodocumento
    ''' </summary>
    Public Function updatefpago() As Boolean
        ' Sets fpago on the cobpagodocumentos row with this id. The result of EjecutarSQL is not
        ' used, so True only means no exception was thrown.
        Try
            Dim sSQL As String
            sSQL = "UPDATE cobpagodocumentos SET"
            sSQL = sSQL & " fpago = " & _fpago
            sSQL = sSQL & " WHERE id = " & SqlNumero(_id)
            _bd.EjecutarSQL(sSQL, False, True)
            updatefpago = True
            _bd.CerrarBD()
        Catch ex As Exception
            _bd.CerrarBD()
            updatefpago = False
        End Try
    End Function


    ''' <summary>
    ''' Calls sp_Venpagodocumentos_ins with eighteen positional arguments built from the current
    ''' properties. The order must match the procedure's parameter list exactly. Returns the result
    ''' of EjecutarSQL, or False on an exception, including an unparsable id or banco.
    ''' </summary>
    Public Function Grabar() As Boolean
        Try
            Dim sSQL As String
            sSQL = "sp_Venpagodocumentos_ins "
            sSQL = sSQL & SqlNumero(_id)
            sSQL = sSQL & " , " & _ndocumento
            sSQL = sSQL & " , " & _fpago
            ' "F2" with en-US always gives two decimals and a period with no grouping, so 1234.5
            ' becomes 1234.50.
            sSQL = sSQL & " , " & _monto.ToString("F2", New System.Globalization.CultureInfo("en-US"))
            sSQL = sSQL & " , '" & SqlTexto(_serie) & "' "
            sSQL = sSQL & " , '" & _fecha & "' "
            sSQL = sSQL & ", " & _rut
            sSQL = sSQL & ", '" & SqlTexto(_dv) & "' "
            sSQL = sSQL & ", " & _tippag
            sSQL = sSQL & ", " & SqlNumero(_banco)
            sSQL = sSQL & ", " & _tipo
            sSQL = sSQL & ", '" & _fechamov & "'"
            sSQL = sSQL & ", " & _totpag.ToString("F2", New System.Globalization.CultureInfo("en-US"))

            sSQL = sSQL & ", " & _bancodep
            sSQL = sSQL & ", '" & SqlTexto(_numerodep) & "' "
            sSQL = sSQL & ", '" & _fechadep & "' "
            sSQL = sSQL & ", '" & SqlTexto(_cdeposito) & "' "
            ' As in actualiza_anticipo, the "0" prefix turns an empty folio into 0 instead of a
            ' parse error.
            sSQL = sSQL & ", " & SqlNumero("0" & _foliodep)
            sSQL = sSQL & ", '" & SqlTexto(Me.FechaVencimiento) & "'"
            Grabar = _bd.EjecutarSQL(sSQL, False, True)
            _bd.CerrarBD()
        Catch ex As Exception
            _bd.CerrarBD()
            Grabar = False
        End Try
    End Function

    ''' <summary>
    ''' Calls sp_Venpagodocumentos_del by id, banco, rut and date. Here banco is sent as quoted
    ''' text, while other methods send it as a number. As in updatefpago, True only means no
    ''' exception.
    ''' </summary>
    Public Function Borrar() As Boolean
        Try
            Dim sSQL As String
            sSQL = "sp_Venpagodocumentos_del "
            sSQL = sSQL & " " & SqlNumero(_id)
            sSQL = sSQL & ", '" & SqlTexto(_banco) & "'"
            sSQL = sSQL & ", " & _rut
            sSQL = sSQL & ", '" & _fecha & "' "
            _bd.EjecutarSQL(sSQL, False, True)
            Borrar = True
            _bd.CerrarBD()
        Catch ex As Exception
            _bd.CerrarBD()
            Borrar = False
        End Try
    End Function

    ''' <summary>
    ''' Clears the payment fields so the object can be reused. Numeric fields set to Nothing become
    ''' 0 and dates become their default value. The deposit fields, tipo, tipondcto, fechamov,
    ''' id_excedente, debe, saldoexcedente and totpag keep their values.
    ''' </summary>
    Public Function borrarmemoria() As Boolean
        _id = Nothing
        _idPago = Nothing
        _saldo = Nothing
        _excedente = Nothing
        _fpago = Nothing
        _ndocumento = Nothing
        _monto = Nothing
        _serie = Nothing
        _fecha = Nothing
        _rut = Nothing
        _dv = Nothing
        _tippag = Nothing
        _banco = Nothing
        exan = Nothing
        borrarmemoria = True
    End Function

    ''' <summary>
    ''' Returns the unpaid balance of one document found by number, tipo, rut and dv. The result is
    ''' 0 when the document is not found, when the value is NULL, or when any error occurs, and the
    ''' exception is swallowed.
    ''' </summary>
    Public Function Leesaldo(ByVal documento As Integer, ByVal ltipo As Integer, ByVal lrut As Integer, ByVal ldv As String) As Integer
        Dim sSQL As String
        Dim objeto As SqlClient.SqlDataReader = Nothing
        Dim saldoact As Integer = 0

        Try
            ' When the document has no payments, SUM gives NULL, the subtraction gives NULL, and
            ' coalesce falls back to debe. For example, a debe of 1000 with payments of 300 and
            ' 200 gives 500, and with no payments it gives 1000. The subquery matches on ndcto,
            ' rut and tipondcto, but not on dv.
            sSQL = " SELECT coalesce(documentos.debe - (SELECT SUM(monto) FROM pagodocumentos WHERE ndcto = " & documento
            sSQL = sSQL & " AND rut = " & lrut
            sSQL = sSQL & " AND tipondcto = " & ltipo & "  ),documentos.debe) "
            sSQL = sSQL & "FROM VenDocumentos AS documentos WHERE numero = " & documento
            sSQL = sSQL & " AND tipo = " & ltipo
            sSQL = sSQL & " AND rut = " & lrut
            sSQL = sSQL & " AND dv = '" & SqlTexto(ldv) & "'"
            objeto = _bd.obtenerDatos(sSQL, 180)
            If Not IsNothing(objeto) Then
                If objeto.Read Then
                    If Not IsDBNull(objeto(0)) Then
                        ' The value is converted to Integer, so fractions are rounded. A value
                        ' outside the Integer range throws, and the method then returns 0.
                        saldoact = objeto(0)
                    End If
                End If
            End If

        Catch ex As Exception

        Finally
            If Not IsNothing(objeto) Then
                objeto.Close()
            End If
            _bd.CerrarBD()
        End Try
        Return saldoact
    End Function

    ''' <summary>
    ''' Counts pagodocumentos rows matching serie, banco and rut. It returns 0 when nothing matches
    ''' or when the query fails.
    ''' </summary>
    Public Function Leepagos(ByVal serie As String, ByVal banco As Integer, ByVal rut As Integer) As Integer
        Dim sSQL As String
        Dim objeto As SqlClient.SqlDataReader = Nothing
        Dim resultado As Integer = 0

        Try
            sSQL = "SELECT COUNT(*) FROM pagodocumentos WHERE serie = '" & SqlTexto(serie) & "' AND banco = " & banco & " AND rut = " & rut
            objeto = _bd.obtenerDatos(sSQL, 180)
            If Not IsNothing(objeto) Then
                If objeto.Read Then
                    If Not IsDBNull(objeto(0)) Then
                        resultado = objeto(0)
                    End If
                End If
            End If
        Catch ex As Exception

        Finally
            If Not IsNothing(objeto) Then
                objeto.Close()
            End If
            _bd.CerrarBD()
        End Try
        Return resultado
    End Function

    ''' <summary>
    ''' Gives this payment the next idPago, which is one more than the current maximum in
    ''' cobPagoDocumentos, and writes it to the row with this id. When the table has no idPago yet,
    ''' _idPago keeps its previous value. Errors are shown through Alerta_Msgbox and return False.
    ''' </summary>
    Public Function ActualizaIdPago() As Boolean
        Try
            Dim sSQL As String
            sSQL = " SELECT MAX(idPago) As ultimo FROM cobPagoDocumentos "
            Dim objeto As SqlClient.SqlDataReader = _bd.obtenerDatos(sSQL, 180)
            If objeto.Read Then
                If Not IsDBNull(objeto("ultimo")) Then
                    ' For example, a maximum of 41 stores 42 in the idPago property.
                    _idPago = (CInt(objeto("ultimo")) + 1)
                End If
                ' The reader is closed, and CerrarBD is called, before the UPDATE runs through the
                ' same _bd object.
                objeto.Close()
                _bd.CerrarBD()
                sSQL = " UPDATE cobPagoDocumentos "
                sSQL = sSQL & " SET idPago = " & CInt(_idPago)
                sSQL = sSQL & " WHERE id = " & SqlNumero(_id)
                ActualizaIdPago = _bd.EjecutarSQL(sSQL, False, True)
            Else
                objeto.Close()
                _bd.CerrarBD()
                ActualizaIdPago = False
            End If
        Catch ex As Exception
            _bd.CerrarBD()
            Alerta_Msgbox(ex.Message, "Alerta")
            ActualizaIdPago = False
        End Try
    End Function

    ''' <summary>
    ''' Returns the largest id in cobPagoDocumentos, or 0 when the table is empty or the query
    ''' fails. Failures are also shown through Alerta_Msgbox.
    ''' </summary>
    Public Function ObtenerUltimoId() As Long
        Dim sSQL As String
        Dim Ultimo As Long = 0
        Try
            sSQL = " SELECT MAX(id) As ultimo FROM cobPagoDocumentos "
            Dim objeto As SqlClient.SqlDataReader = _bd.obtenerDatos(sSQL, 180)
            If objeto.Read Then
                If Not IsDBNull(objeto("ultimo")) Then
                    Ultimo = (objeto("ultimo"))
                End If
                objeto.Close()
                _bd.CerrarBD()
                Return Ultimo
            Else
                objeto.Close()
                _bd.CerrarBD()
                Return Ultimo
            End If
        Catch ex As Exception
            _bd.CerrarBD()
            Alerta_Msgbox(ex.Message, "Alerta")
            Return Ultimo
        End Try
    End Function

    ''' <summary>
    ''' Records the accounting voucher type, number and date on one cobPagoDocumentos row and sets
    ''' depositado to 's'. The type and number must be plain numeric text, or SqlNumero throws and
    ''' the method returns False.
    ''' </summary>
    Public Function MarcaCentralizacionPagos(ByVal id As String, ByVal tipocompro As String, ByVal numcompro As String, ByVal fechacompro As Date) As Boolean
        Try
            Dim sSQL As String = "  UPDATE cobPagoDocumentos "
            sSQL = sSQL & " SET    tipocontable = " & SqlNumero(tipocompro)
            sSQL = sSQL & ",       comprocontable = " & SqlNumero(numcompro)
            sSQL = sSQL & ",       fechacontable = '" & fechacompro & "'"
            sSQL = sSQL & ",       depositado = 's' "
            sSQL = sSQL & " WHERE id = " & SqlNumero(id)
            MarcaCentralizacionPagos = _bd.EjecutarSQL(sSQL, False, True)
            _bd.CerrarBD()
        Catch ex As Exception
            _bd.CerrarBD()
            MarcaCentralizacionPagos = False
        End Try
    End Function

    ''' <summary>
    ''' Reads the voucher number recorded for this id and, as a side effect, loads idPago from the
    ''' same row. A result of 0 covers a missing row, a NULL voucher and an error alike.
    ''' </summary>
    Public Function RevisaCentralizacionPagos() As Integer
        Dim sSQL As String
        Dim objeto As SqlClient.SqlDataReader = Nothing
        Dim IdCompro As Integer = 0

        Try
            sSQL = " SELECT comprocontable, idPago "
            sSQL = sSQL & " FROM cobPagoDocumentos "
            sSQL = sSQL & " WHERE id = " & SqlNumero(_id)
            objeto = _bd.obtenerDatos(sSQL, 180)
            If Not IsNothing(objeto) Then
                If objeto.Read Then
                    If Not IsDBNull(objeto("idPago")) Then
                        _idPago = objeto("idPago")
                    End If
                    If Not IsDBNull(objeto("comprocontable")) Then
                        IdCompro = objeto("comprocontable")
                    End If
                End If
            End If
        Catch ex As Exception
            ' Assigning Nothing to an Integer stores 0, so an error returns 0.
            IdCompro = Nothing
        Finally
            If Not IsNothing(objeto) Then
                objeto.Close()
            End If
            _bd.CerrarBD()
        End Try
        Return (IdCompro)
    End Function


End Class
