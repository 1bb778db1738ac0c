' Holds one product family from the InvFamilia table and keeps it in step with the database
' through a shared BD connection object built from a connection string. Leer loads a row by code
' or by name and records whether it exists, Grabar then issues an UPDATE or an INSERT depending on
' that record, and Borrar deletes only a row known to exist. After each successful write, a
' reduced JSON summary is pushed to ClsSyncMaestros, and any error there is swallowed. FamEnUso
' asks a stored procedure whether the family is referenced elsewhere.
Imports System.Data.SqlClient


Public Class Familias

    Private _codfam As String
    Private _nomfam As String
    Private _facturable As Long
    Private _controlstock As Long
    Private _validastock As Long
    Private _exento As Long
    ''' <summary>
    ''' Shared by every query and command of this instance; Leer closes it through CerrarBD after
    ''' reading.
    ''' </summary>
    Private _bd As BD
    ''' <summary>
    ''' Set by Leer, Grabar and Borrar, and used by Grabar to choose UPDATE over INSERT and by
    ''' Borrar to decide whether to delete at all.
    ''' </summary>
    Private _isondatabase As Boolean
    Private _MateriaPrima As Long
    Private _ProdTerminado As Long
    Private _Deparatamento As Long
    Private _validastocknp As Long
    Private _ctaproductoterminado As String
    Private _idcategoria_jumpseller As Integer
    Private _idcategoria_woocommerce As Integer
    ''' <summary>
    ''' The two activa fields are Integer, but their properties are String, so assigned text is
    ''' converted to a number by implicit conversion.
    ''' </summary>
    Private _activaWooCommerce As Integer
    Private _activaJumpSeller As Integer
    Private _merma As Long


    Public Sub New(ByVal strCon As String)

        _bd = New BD(strCon)
    End Sub

    Public Property codfam() As String
        Get
            Return _codfam
        End Get
        Set(ByVal value As String)
            _codfam = value
        End Set
    End Property
    Public Property nomfam() As String
        Get
            Return _nomfam
        End Get
        Set(ByVal value As String)
            _nomfam = value
        End Set
    End Property
    Public Property facturable() As Long
        Get
            Return _facturable
        End Get
        Set(ByVal value As Long)
            _facturable = value
        End Set
    End Property

    Public Property controlstock() As Long
        Get
            Return _controlstock
        End Get
        Set(ByVal value As Long)
            _controlstock = value
        End Set
    End Property
    Public Property validastock() As Long
        Get
            Return _validastock
        End Get
        Set(ByVal value As Long)
            _validastock = value
        End Set
    End Property
    Public Property validastockNP() As Long
        Get
            Return _validastocknp
        End Get
        Set(ByVal value As Long)
            _validastocknp = value
        End Set
    End Property
    Public Property exento() As Long
        Get
            Return _exento
        End Get
        Set(ByVal value As Long)
            _exento = value
        End Set
    End Property
    Public Property MateriaPrima() As Long
        Get
            Return _MateriaPrima
        End Get
        Set(ByVal value As Long)
            _MateriaPrima = value
        End Set
    End Property
    Public Property ProdTerminado() As Long
        Get
            Return _ProdTerminado
        End Get
        Set(ByVal value As Long)
            _ProdTerminado = value
        End Set
    End Property
    Public Property Deparatamento() As Long
        Get
            Return _Deparatamento
        End Get
        Set(ByVal value As Long)
            _Deparatamento = value
        End Set
    End Property

    Public Property ctaproductoterminado() As String
        Get
            Return _ctaproductoterminado
        End Get
        Set(ByVal value As String)
            _ctaproductoterminado = value
        End Set
    End Property
    Public Property idcategoria_jumpseller() As Integer
        Get
            Return _idcategoria_jumpseller
        End Get
        Set(ByVal value As Integer)
            _idcategoria_jumpseller = value
        End Set
    End Property
    Public Property idcategoria_woocommerce() As Integer
        Get
            Return _idcategoria_woocommerce
        End Get
        Set(ByVal value As Integer)
            _idcategoria_woocommerce = value
        End Set
    End Property
    Public Property activaJumpSeller() As String
        Get
            Return _activaJumpSeller
        End Get
        Set(ByVal value As String)
            _activaJumpSeller = value
        End Set
    End Property
    Public Property activaWooCommerce() As String
        Get
            Return _activaWooCommerce
        End Get
        Set(ByVal value As String)
            _activaWooCommerce = value
        End Set
    End Property
    Public Property Merma() As Long
        Get
            Return _merma
        End Get
        Set(ByVal value As Long)
            _merma = value
        End Set
    End Property
    ''' <summary>
    ''' True when sp_InvBusca_Familia returns at least one row for the current code; only the
    ''' presence of a row matters, not its content.
    ''' </summary>
    Public Function FamEnUso() As Boolean
        Dim Cmd As String
        Cmd = "exec sp_InvBusca_Familia "
        ' Apostrophes are doubled so a code such as O'K becomes 'O''K' inside the quoted literal.
        Cmd = Cmd + "'" & Replace(_codfam, "'", "''") & "'"
        Dim registro As SqlDataReader = _bd.obtenerDatos(Cmd, 180)
        If registro.Read Then
            FamEnUso = True
        Else
            FamEnUso = False
        End If
        registro.Close()
        Return FamEnUso
    End Function

    ''' <summary>
    ''' Fills the object from the first matching row and returns whether one was found.
    ''' </summary>
    Public Function Leer() As Boolean
        Dim Cmd As String
        Cmd = " SELECT * FROM InvFamilia "
        ' The code wins as the lookup key; a Nothing code also compares equal to "" in VB, so it
        ' falls back to searching by name.
        If Not _codfam = "" Then
            Cmd = Cmd + "WHERE codfam = '" & Replace(_codfam, "'", "''") & "'"
        Else
            Cmd = Cmd + "WHERE nomfam = '" & Replace(_nomfam, "'", "''") & "'"
        End If
        Dim registro As SqlDataReader = _bd.obtenerDatos(Cmd, 180)
        If registro.Read Then
            ' Only the column that was not the key is copied back, so the key value the caller
            ' supplied stays unchanged.
            If Not _codfam = "" Then
                _nomfam = registro.Item("nomfam")
            Else
                _codfam = registro.Item("codfam")
            End If
            _facturable = registro.Item("facturable")
            _controlstock = registro.Item("controlstock")
            _validastock = registro.Item("validastock")
            _validastocknp = registro.Item("validastockNP")
            _exento = registro.Item("exento")
            ' Nullable columns are copied only when not NULL; a NULL leaves the field's previous
            ' value in place rather than resetting it.
            If Not IsDBNull(registro.Item("materiaprima")) Then
                _MateriaPrima = registro.Item("materiaprima")
            End If

            If Not IsDBNull(registro.Item("productoterminado")) Then
                _ProdTerminado = registro.Item("productoterminado")
            End If

            If Not IsDBNull(registro.Item("departamento")) Then
                _Deparatamento = registro.Item("departamento")
            End If
            If Not IsDBNull(registro.Item("Merma")) Then
                _merma = registro.Item("Merma")
            End If
            If Not IsDBNull(registro.Item("ctaproductoterminado")) Then
                _ctaproductoterminado = registro.Item("ctaproductoterminado")
            End If

            If Not IsDBNull(registro.Item("idcategoria_Jumpseller")) Then
                _idcategoria_jumpseller = registro.Item("idcategoria_Jumpseller")
            End If

            If Not IsDBNull(registro.Item("idcategoria_WooCommerce")) Then
                _idcategoria_woocommerce = registro.Item("idcategoria_WooCommerce")
            End If
            If Not IsDBNull(registro.Item("activaWooCommerce")) Then
                _activaWooCommerce = registro.Item("activaWooCommerce")
            End If
            If Not IsDBNull(registro.Item("activaJumpSeller")) Then
                _activaJumpSeller = registro.Item("activaJumpSeller")
            End If
            ' Marks the row as existing so the next Grabar updates it instead of inserting a
            ' duplicate code.
            _isondatabase = True
            Leer = True
        Else
            _isondatabase = False
            Leer = False
        End If
        registro.Close()
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' Writes the current field values and returns True whenever EjecutarSQL does not throw, then
    ''' treats the row as stored.
    ''' </summary>
    Public Function Grabar() As Boolean
        Dim Cmd As String
        ' Relies on Leer having run first: a new instance that never read an existing family will
        ' attempt an INSERT.
        If _isondatabase Then
            Cmd = " UPDATE InvFamilia "
            Cmd = Cmd + " SET    nomfam       = '" & Replace(_nomfam, "'", "''") & "'"
            ' Numeric fields are appended as their digit text without quotes; for example
            ' facturable = 1 produces facturable = 1.
            Cmd = Cmd + "       ,facturable   = " & _facturable
            Cmd = Cmd + "       ,controlstock = " & _controlstock
            Cmd = Cmd + "       ,validastock = " & _validastock
            Cmd = Cmd + "       ,validastockNP = " & _validastocknp
            Cmd = Cmd + "       ,exento = " & _exento
            Cmd = Cmd + "       ,materiaprima = " & _MateriaPrima
            Cmd = Cmd + "       ,productoterminado = " & _ProdTerminado
            Cmd = Cmd + "       ,departamento = " & _Deparatamento
            Cmd = Cmd + "       ,merma = " & _merma
            Cmd = Cmd + ",       ctaproductoterminado = '" & Replace(_ctaproductoterminado, "'", "''") & "'"
            ' The category ids are written as quoted text, so 15 becomes '15' in the statement.
            Cmd = Cmd + ",       idcategoria_Jumpseller = '" & _idcategoria_jumpseller & "'"
            Cmd = Cmd + ",       idcategoria_WooCommerce = '" & _idcategoria_woocommerce & "'"
            Cmd = Cmd + "       ,activaJumpSeller  =  " & _activaJumpSeller
            Cmd = Cmd + "       ,activaWooCommerce  =  " & _activaWooCommerce
            ' The code is the row key and is never changed by an update; renaming a code needs a
            ' delete and a new insert.
            Cmd = Cmd + " WHERE  codfam = '" & Replace(_codfam, "'", "''") & "'"
        Else
            Cmd = " INSERT INTO InvFamilia (codfam, nomfam, facturable, controlstock, validastock, validastockNP, exento, materiaprima, productoterminado, departamento, merma,ctaproductoterminado,idcategoria_Jumpseller,idcategoria_WooCommerce,activaWooCommerce,activaJumpSeller)"
            Cmd = Cmd + " VALUES ( '" & Replace(_codfam, "'", "''") & "'"
            Cmd = Cmd + "         ,'" & Replace(_nomfam, "'", "''") & "'"
            Cmd = Cmd + "         ," & _facturable
            Cmd = Cmd + "         ," & _controlstock
            Cmd = Cmd + "         ," & _validastock
            Cmd = Cmd + "         ," & _validastocknp
            Cmd = Cmd + "         ," & _exento
            Cmd = Cmd + "         ," & _MateriaPrima
            Cmd = Cmd + "         ," & _ProdTerminado
            Cmd = Cmd + "         ," & _Deparatamento
            Cmd = Cmd + "         ," & _merma
            Cmd = Cmd + "         ,'" & Replace(_ctaproductoterminado, "'", "''") & "'"
            Cmd = Cmd + "         ,'" & _idcategoria_jumpseller & "'"
            Cmd = Cmd + "         ,'" & _idcategoria_woocommerce & "'"
            ' The leading 0 is glued to the number, so a value of 1 becomes 01 and 0 becomes 00,
            ' both read as numeric literals.
            Cmd = Cmd + "         ,0" & _activaWooCommerce
            Cmd = Cmd + "         ,0" & _activaJumpSeller
            Cmd = Cmd + " )"

        End If
        _bd.EjecutarSQL(Cmd, False, True)
        ' Set after the command so that a repeated Grabar on the same instance takes the UPDATE
        ' branch.
        _isondatabase = True
        NotificarSync("upsert")
        Return True
    End Function

    ''' <summary>
    ''' Sends a partial picture of the family, with code, name, facturable, controlStock and exento
    ''' plus the contract and company ids, tagged with operacion.
    ''' </summary>
    Private Sub NotificarSync(ByVal operacion As String)

        Try
            ' The JSON is built by hand: text values go through EscaparJson and are quoted,
            ' numbers are inserted raw, so operacion "delete" ends the payload with
            ' "operation":"delete".
            Dim json As String = "{""idContrato"":" & idContrato & _
                ",""idEmpresa"":" & idEmpresa & _
                ",""codFam"":""" & ClsSyncMaestros.EscaparJson(_codfam) & """" & _
                ",""nomFam"":""" & ClsSyncMaestros.EscaparJson(_nomfam) & """" & _
                ",""facturable"":" & _facturable & _
                ",""controlStock"":" & _controlstock & _
                ",""exento"":" & _exento & _
                ",""operation"":""" & operacion & """}"
            ClsSyncMaestros.Notificar("familia", json)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Deletes by code and returns True only when the row was known to exist; otherwise it issues
    ''' no command and returns False.
    ''' </summary>
    Public Function Borrar() As Boolean
        Dim Cmd As String
        Dim res As Boolean = False
        If _isondatabase Then
            Cmd = " DELETE InvFamilia "
            Cmd = Cmd + " WHERE  codfam = '" & Replace(_codfam, "'", "''") & "'"
            _bd.EjecutarSQL(Cmd, False, True)

            ' The notification uses the field values still held in memory, so the deleted family's
            ' code and name are sent.
            NotificarSync("delete")
            res = True
        End If
        ' Cleared in both branches, so a later Grabar on this instance inserts the family again.
        _isondatabase = False
        Return res
    End Function

End Class
