Imports System.Data.SqlClient
Public Class CalculoCostos
    Dim _mes As String
    Private _bd As BD
    Public Sub New(ByVal strCon As String)
        MyBase.New()
        _bd = New BD(strCon)
    End Sub
    Public Property mes() As String
        Get
            Return _mes
        End Get
        Set(ByVal value As String)
            _mes = value
        End Set
    End Property
    ''' <summary>
    ''' Runs sp_invCalculo_Costo with mes as a quoted string with single quotes doubled. The result
    ''' is True regardless of what EjecutarSQL returns.
    ''' </summary>
    Public Function Procesar() As Boolean
        Dim strsql As String
        strsql = "exec sp_invCalculo_Costo '" & Replace(_mes, "'", "''") & "'"
        _bd.EjecutarSQL(strsql, False, True)
        Return True
    End Function
End Class
