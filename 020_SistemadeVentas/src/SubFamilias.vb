Imports System.Data.SqlClient
''' <summary>
''' One row of InvSubFamilia, keyed by codfam and codsub. _isondatabase decides whether Grabar
''' updates or inserts, and Borrar deletes only when it is True.
''' </summary>
Public Class SubFamilias
    Private _codfam As String
    Private _codsub As String
    Private _nomsub As String
    Private _ctacontable As String
    Private _ctaproductoterminado As String
    Private _ctamateriaprima As String
    Private _bd As BD
    Private _isondatabase As Boolean
    Private _Grupo As Long
    Private _idcategoria_woocommerce As Integer
    Private _activaWooCommerce As Integer

 
    'PROPIEDADES
    ''****************************************************************************************************
    Public Property codfam() As String
        Get
            'Se utiliza para obtener el valor de la Propiedad
            codfam = _codfam
        End Get
        Set(ByVal Value As String)
            'Se utiliza para asignar un Valor a la Propiedad
            _codfam = Value
        End Set
    End Property
    ''****************************************************************************************************
    Public Property codsub() As String
        Get
            'Se utiliza para obtener el valor de la Propiedad
            codsub = _codsub
        End Get
        Set(ByVal Value As String)
            'Se utiliza para asignar un Valor a la Propiedad
            _codsub = Value
        End Set
    End Property
    ''****************************************************************************************************
    Public Property nomsub() As String
        Get
            'Se utiliza para obtener el valor de la Propiedad
            nomsub = _nomsub
        End Get
        Set(ByVal Value As String)
            'Se utiliza para asignar un Valor a la Propiedad
            _nomsub = Value
        End Set
    End Property
    ''****************************************************************************************************
    Public Property ctacontable() As String
        Get
            'Se utiliza para obtener el valor de la Propiedad
            ctacontable = _ctacontable
        End Get
        Set(ByVal Value As String)
            'Se utiliza para asignar un Valor a la Propiedad
            _ctacontable = Value
        End Set
    End Property
    Public Property ctaproductoterminado() As String
        Get
            'Se utiliza para obtener el valor de la Propiedad
            ctaproductoterminado = _ctaproductoterminado
        End Get
        Set(ByVal Value As String)
            'Se utiliza para asignar un Valor a la Propiedad
            _ctaproductoterminado = Value
        End Set
    End Property
    Public Property ctamateriaprima() As String
        Get
            'Se utiliza para obtener el valor de la Propiedad
            ctamateriaprima = _ctamateriaprima
        End Get
        Set(ByVal Value As String)
            'Se utiliza para asignar un Valor a la Propiedad
            _ctamateriaprima = Value
        End Set
    End Property
    Public Property Grupo() As Long
        Get
            'Se utiliza para obtener el valor de la Propiedad
            Grupo = _Grupo
        End Get
        Set(ByVal Value As Long)
            'Se utiliza para asignar un Valor a la Propiedad
            _Grupo = Value
        End Set
    End Property
    ''**********************************************************************************************************
    Public Property idcategoria_woocommerce() As Integer
        Get
            'Se utiliza para obtener el valor de la Propiedad
            idcategoria_woocommerce = _idcategoria_woocommerce
        End Get
        Set(ByVal Value As Integer)
            'Se utiliza para asignar un Valor a la Propiedad
            _idcategoria_woocommerce = Value
        End Set
    End Property
    ''**********************************************************************************************************
    Public Property activaWooCommerce() As Integer
        Get
            'Se utiliza para obtener el valor de la Propiedad
            activaWooCommerce = _activaWooCommerce
        End Get
        Set(ByVal Value As Integer)
            'Se utiliza para asignar un Valor a la Propiedad
            _activaWooCommerce = Value
        End Set
    End Property


    'CONSTRUCTOR
    Public Sub New(ByVal strCon As String)
        MyBase.New()
        'Inicializa el objeto
        _bd = New BD(strCon)
    End Sub

    ''FIN CONSTRUCTOR

    'Duplica las comillas simples de un texto para usarlo dentro de una sentencia SQL
    Private Shared Function TextoSQL(ByVal valor As String) As String
        ' Nothing is returned unchanged. Joining it with & gives an empty string, so the SQL gets
        ' ''.
        If valor Is Nothing Then Return valor
        ' Example: a'b becomes a''b, which the SQL text reads back as a'b.
        Return valor.Replace("'", "''")
    End Function

    ''' <summary>
    ''' True when the procedure returns at least one row for this codfam and codsub.
    ''' </summary>
    Public Function SubEnUso() As Boolean
        'chequea si la sub-familia esta en uso en la tabla de inventario 
        Dim strSQL As String
        strSQL = "exec sp_invBusca_SubFamilia "
        strSQL = strSQL & "'" & TextoSQL(_codfam) & "'"
        strSQL = strSQL & ", '" & TextoSQL(_codsub) & "'"

        Dim lector As SqlDataReader
        lector = _bd.obtenerDatos(strSQL, 180)

        If lector.Read Then
            SubEnUso = True
        Else
            SubEnUso = False
        End If
        lector.Close()

    End Function

    Public Function Leer() As Boolean
        'Lee los datos de la Tabla familia segun la clave ingresada
        Dim strSQL As String
        strSQL = " SELECT * FROM InvSubFamilia "
        strSQL = strSQL & "WHERE codfam = '" & TextoSQL(_codfam) & "'"
        ' A Nothing codfam also equals "" here. An empty codfam searches by name among rows whose
        ' codfam is empty.
        If _codfam <> "" Then
            strSQL = strSQL & " AND codsub = '" & TextoSQL(_codsub) & "'"
        Else
            strSQL = strSQL & " AND nomsub = '" & TextoSQL(_nomsub) & "'"
        End If

        Dim lector As SqlDataReader
        lector = _bd.obtenerDatos(strSQL, 180)

        If lector.Read Then

            ' Columns that are NULL leave the property unchanged, so a reused object can keep
            ' values from an earlier read.
            If Not IsDBNull(lector("nomsub")) Then
                _nomsub = lector("nomsub").ToString
            End If
            If Not IsDBNull(lector("codsub")) Then
                _codsub = lector("codsub").ToString
            End If
            If Not IsDBNull(lector("ctacontable")) Then
                _ctacontable = lector("ctacontable").ToString
            End If
            If Not IsDBNull(lector("codgrupo")) Then
                _Grupo = CType(lector("codgrupo"), Long)
            End If
            If Not IsDBNull(lector("ctaproductoterminado")) Then
                _ctaproductoterminado = lector("ctaproductoterminado").ToString
            End If
            If Not IsDBNull(lector("ctamateriaprima")) Then
                _ctamateriaprima = lector("ctamateriaprima").ToString
            End If
            If Not IsDBNull(lector("idWooCommerce")) Then
                _idcategoria_woocommerce = CType(lector("idWooCommerce"), Integer)
            End If

            If Not IsDBNull(lector("activaWooCommerce")) Then
                _activaWooCommerce = CType(lector("activaWooCommerce"), Integer)
            End If

            ' Marks the row as existing, so a following Grabar issues an UPDATE instead of an
            ' INSERT.
            _isondatabase = True
            Leer = True
        Else
            _isondatabase = False
            Leer = False
        End If
        lector.Close()

        Dim Ok As Boolean = True
        _bd.CerrarBD()

        Return Leer
    End Function
    ''' <summary>
    ''' Blank account fields are stored as "0". The method returns True whenever EjecutarSQL does
    ''' not throw, and the sync is notified only after that.
    ''' </summary>
    Function Grabar() As Boolean

        ' Comprueba, por si acaso, que cta contable no sea vacio
        If _ctacontable Is Nothing OrElse String.IsNullOrWhiteSpace(_ctacontable) Then
            _ctacontable = "0"
        End If
        If _ctaproductoterminado Is Nothing OrElse String.IsNullOrWhiteSpace(_ctaproductoterminado) Then
            _ctaproductoterminado = "0"
        End If
        If _ctamateriaprima Is Nothing OrElse String.IsNullOrWhiteSpace(_ctamateriaprima) Then
            _ctamateriaprima = "0"
        End If

        Dim strSQL As String
        ' A new object that was never read always inserts, even if a row with the same key already
        ' exists.
        If _isondatabase Then   'es update

            strSQL = " UPDATE InvSubFamilia "
            strSQL = strSQL & " SET    nomsub = '" & TextoSQL(_nomsub) & "'"
            strSQL = strSQL & ",       codgrupo = " & _Grupo
            strSQL = strSQL & ",       ctacontable = '" & TextoSQL(_ctacontable) & "'"
            strSQL = strSQL & ",       ctaproductoterminado = '" & TextoSQL(_ctaproductoterminado) & "'"
            strSQL = strSQL & ",       ctamateriaprima = '" & TextoSQL(_ctamateriaprima) & "'"
            ' idcategoria_woocommerce is sent as quoted text, and is 0 when it was never set or
            ' read.
            strSQL = strSQL & ",       idWooCommerce = '" & _idcategoria_woocommerce & "'"
            strSQL = strSQL & "       ,activaWooCommerce  =  " & _activaWooCommerce

            strSQL = strSQL & " WHERE  codfam = '" & TextoSQL(_codfam) & "'"
            strSQL = strSQL & " AND    codsub = '" & TextoSQL(_codsub) & "'"

        Else                    ' es insert

            strSQL = " INSERT INTO InvSubFamilia (codfam, codsub, nomsub, ctacontable,codgrupo,ctaproductoterminado,ctamateriaprima,idWooCommerce,activaWooCommerce)"
            strSQL = strSQL & " VALUES ( '" & TextoSQL(_codfam) & "'"
            strSQL = strSQL & "         ,'" & TextoSQL(_codsub) & "'"
            strSQL = strSQL & "         ,'" & TextoSQL(_nomsub) & "'"
            strSQL = strSQL & "         ,'" & TextoSQL(_ctacontable) & "'"
            strSQL = strSQL & "         ," & _Grupo
            strSQL = strSQL & "         ,'" & TextoSQL(_ctaproductoterminado) & "'"
            strSQL = strSQL & "         ,'" & TextoSQL(_ctamateriaprima) & "'"
            strSQL = strSQL & "         ,'" & _idcategoria_woocommerce & "'"
            ' The leading 0 is joined to the value, e.g. 1 gives ",01", which the SQL reads as the
            ' number 1.
            strSQL = strSQL & "         ,0" & _activaWooCommerce

            strSQL = strSQL & " )"
        End If

        _bd.EjecutarSQL(strSQL, False, True)
        ' After an insert the object counts as stored, so saving it again updates the same row.
        _isondatabase = True
        NotificarSync("upsert")
        Grabar = True

    End Function
    ''' <summary>
    ''' Any error while building or sending the notification is ignored, so a failed notification
    ''' never fails the save or delete. operacion is inserted without escaping; here it is only
    ''' "upsert" or "delete".
    ''' </summary>
    Private Sub NotificarSync(ByVal operacion As String)
        Try
            Dim json As String = "{""idContrato"":" & idContrato & ",""idEmpresa"":" & idEmpresa & ",""codFam"":""" & ClsSyncMaestros.EscaparJson(_codfam) & """,""codSub"":""" & ClsSyncMaestros.EscaparJson(_codsub) & """,""nomSub"":""" & ClsSyncMaestros.EscaparJson(_nomsub) & """,""operation"":""" & operacion & """}"
            ClsSyncMaestros.Notificar("subfamilia", json)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Deletes only when the row was read or saved through this object; otherwise it returns False
    ''' and runs no SQL.
    ''' </summary>
    Public Function Borrar() As Boolean
        Borrar = False
        If _isondatabase Then
            Dim strSQL As String
            strSQL = " DELETE InvSubFamilia "
            strSQL = strSQL & " WHERE  codfam = '" & TextoSQL(_codfam) & "'"
            strSQL = strSQL & " AND    codsub = '" & TextoSQL(_codsub) & "'"

            _bd.EjecutarSQL(strSQL, False, True)
            NotificarSync("delete")
            Borrar = True
        End If
        _isondatabase = False

    End Function


    ''' <summary>
    ''' Fills only nomsub, codsub and ctacontable. Every other property keeps its previous value.
    ''' Only the first matching row is used.
    ''' </summary>
    Public Function LeerNombre() As Boolean
        'Lee los datos de la Tabla familia segun su Nombre
        Dim strSQL As String
        strSQL = " SELECT * FROM InvSubFamilia "
        If Not String.IsNullOrEmpty(_codfam) Then

            strSQL = strSQL & " WHERE codsub = '" & TextoSQL(_codsub) & "'"
            strSQL = strSQL & " AND codfam = '" & TextoSQL(_codfam) & "'"

        Else
            strSQL = strSQL & " WHERE nomsub = '" & TextoSQL(_nomsub) & "'"
        End If

        Dim lector As SqlDataReader
        lector = _bd.obtenerDatos(strSQL, 180)

        If lector.Read Then

            If Not IsDBNull(lector("nomsub")) Then
                _nomsub = lector("nomsub")
            End If
            If Not IsDBNull(lector("codsub")) Then
                _codsub = lector("codsub")
            End If

            If Not IsDBNull(lector("ctacontable")) Then
                _ctacontable = lector("ctacontable")
            End If
            _isondatabase = True
            LeerNombre = True
        Else
            _isondatabase = False
            LeerNombre = False
        End If
        lector.Close()

    End Function


End Class
