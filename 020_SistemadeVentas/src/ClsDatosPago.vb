''' <summary>
''' Looks up a payment condition in VenCondicionPago by codpag and copies its tippag, depositable
''' and conceptoCartola columns into integer properties. Callers set codpag, call Leer, then read
''' the other properties. Leer returns True when a row is found and False otherwise. A missing row
''' or a null column leaves the earlier property values in place. The code is concatenated into the
''' query as a number, so it is not quoted. Any exception raised during the query is rethrown to the
''' caller with its original stack.
''' </summary>
Public Class ClsDatosPago
    Private _tippag As Integer
    Private _codpag As Integer
    Private _depositable As Integer
    Private _cartola As Integer

    Private _bd As BD


    Public Sub New(ByVal strCon As String)
        _bd = New BD(strCon)
    End Sub

    Public Property tippag As Integer
        Get
            Return _tippag
        End Get
        Set(ByVal Value As Integer)
            _tippag = Value
        End Set
    End Property

    Public Property codpag As Integer
        Get
            Return _codpag
        End Get
        Set(ByVal Value As Integer)
            _codpag = Value
        End Set
    End Property

    Public Property depositable As Integer
        Get
            Return _depositable
        End Get
        Set(ByVal Value As Integer)
            _depositable = Value
        End Set
    End Property

    Public Property cartola As Integer
        Get
            Return _cartola
        End Get
        Set(ByVal Value As Integer)
            _cartola = Value
        End Set
    End Property

    Public Function Leer() As Boolean
        Dim resp As Boolean
        Try
            Dim sql As String = "select tippag, depositable, conceptoCartola from VenCondicionPago where codpag = " & _codpag

            Dim dr As SqlClient.SqlDataReader
            dr = _bd.obtenerDatos(sql, 180)

            If dr.Read Then
                If Not IsDBNull(dr("tippag")) Then _tippag = dr("tippag")
                If Not IsDBNull(dr("depositable")) Then _depositable = dr("depositable")
                If Not IsDBNull(dr("conceptoCartola")) Then _cartola = dr("conceptoCartola")

                resp = True
            Else
                resp = False
            End If

            dr.Close()
        Catch ex As Exception
            Throw
        End Try

        Return resp
    End Function
End Class
