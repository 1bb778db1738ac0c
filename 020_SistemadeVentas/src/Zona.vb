Imports System.Data.SqlClient
Public Class Zona
    Dim _id As Integer
    Dim _nombre As String
    Dim _activo As Integer
    Private _bd As BD
    ''' <summary>
    ''' Set by a successful Leer or Grabar. Grabar uses it to choose UPDATE or INSERT, and Borrar
    ''' runs only while it is set.
    ''' </summary>
    Private _isondatabase As Boolean
    Public Sub New(ByVal strCon As String)
        MyBase.New()
        _bd = New BD(strCon)
    End Sub
    Public Property id() As Integer
        Get
            Return _id
        End Get
        Set(ByVal value As Integer)
            _id = value
        End Set
    End Property
    Public Property nombre() As String
        Get
            Return _nombre
        End Get
        Set(ByVal value As String)
            _nombre = value
        End Set
    End Property
    Public Property Activo() As Integer
        Get
            Return _activo
        End Get
        Set(ByVal value As Integer)
            _activo = value
        End Set
    End Property
    ''' <summary>
    ''' Loads nombre and activo for the zone whose id is set and returns True when a row exists;
    ''' otherwise it clears the flag.
    ''' </summary>
    Public Function Leer() As Boolean
        Dim strsql As String
        Dim dr As System.Data.SqlClient.SqlDataReader
        strsql = " SELECT * FROM RestZonas "
        strsql = strsql & " WHERE id = " & _id
        ' An id of zero or below returns False without a query and leaves the flag as it was.
        If _id <= 0 Then Exit Function
        dr = _bd.obtenerDatos(strsql, 180)
        If Not IsNothing(dr) AndAlso dr.Read() Then
            _nombre = dr.Item("nombre")
            _activo = dr.Item("activo")
            _isondatabase = True
            Leer = True
        Else
            _isondatabase = False
            Leer = False
        End If
        If Not IsNothing(dr) Then
            dr.Close()
        End If
        _bd.CerrarBD()
    End Function
    ''' <summary>
    ''' The INSERT supplies id explicitly along with nombre and activo. Unlike Bodega.Grabar, a
    ''' failure leaves the flag unchanged, so a failed UPDATE is retried as an UPDATE.
    ''' </summary>
    Public Function Grabar() As Boolean
        Dim strsql As String
        If _isondatabase = True Then
            strsql = " UPDATE RestZonas "
            strsql = strsql & " SET    nombre = '" & _nombre.Replace("'", "''") & "'"
            strsql = strsql & " , activo = " & _activo
            strsql = strsql & " WHERE  id = " & _id
        Else
            strsql = " INSERT INTO RestZonas (id, nombre, activo) "
            strsql = strsql & " VALUES (" & _id & ", '" & _nombre.Replace("'", "''") & "', " & _activo & ")"
        End If
        If _bd.EjecutarSQL(strsql, False, True) = False Then
            Grabar = False
        Else
            _isondatabase = True
            Grabar = True
        End If
    End Function
    Public Function Borrar() As Boolean
        Dim strsql As String
        If _isondatabase = True Then
            strsql = " DELETE RestZonas "
            strsql = strsql & " WHERE  id = " & _id
            Borrar = _bd.EjecutarSQL(strsql, False, True)
        End If
        ' The flag stays set only when a delete was attempted and failed. For example, flag True
        ' and EjecutarSQL False keeps it True, while a clear flag makes Borrar False and the flag
        ' stays False.
        _isondatabase = _isondatabase AndAlso Not Borrar
    End Function
End Class
