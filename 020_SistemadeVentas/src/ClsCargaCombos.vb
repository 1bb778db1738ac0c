' Binds ComboBoxes to lookup tables. Each public method runs a fixed SELECT through the BD helper,
' takes the first table of the returned DataSet as the combo's DataSource, and sets which column
' is shown and which is the value. The BD instance is built once from StrCon and reused for every
' call.
Imports System.Data.SqlClient
Public Class ClsCargaCombos
    Private _bd As BD

    Public Sub New()
        _bd = New BD(StrCon)
    End Sub
#Region "Metodos Publicos"
    Public Function Analisis(ByVal cmb As ComboBox) As Boolean
        Try
            Dim strSQL As String
            strSQL = " SELECT     tipoAnalisis, codigoAnalisis, descripcion, ctacontable"
            strSQL += " FROM conAnalisis"
            _bd.SetSentencia(strSQL)
            Dim ds As DataSet = _bd.ObtenerDataset()
            ' When no table comes back, the combo keeps its previous binding, yet the method still
            ' returns True.
            If ds.Tables.Count >= 1 Then
                With cmb
                    .DataSource = ds.Tables(0)
                    .DisplayMember = "descripcion"
                    .ValueMember = "codigoAnalisis"
                End With
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Vendedores(ByVal cmb As ComboBox) As Boolean
        Try
            Dim strSQL As String
            strSQL = " SELECT     codven, nomven"
            strSQL += " FROM venVendedores"
            _bd.SetSentencia(strSQL)
            Dim ds As DataSet = _bd.ObtenerDataset()
            If ds.Tables.Count >= 1 Then
                With cmb
                    .DataSource = ds.Tables(0)
                    .DisplayMember = "nomven"
                    .ValueMember = "codven"
                End With
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Unlike the other two methods, this one has no Try block, so a database error reaches the
    ''' caller; rows come sorted by idunineg.
    ''' </summary>
    Public Function UniNeg(ByVal cmb As ComboBox) As Boolean

        Dim strSQL As String
        strSQL = "SELECT idunineg,descripcion FROM [conUnidadNegocio] ORDER BY idunineg"
        _bd.SetSentencia(strSQL)
        Dim ds As DataSet = _bd.ObtenerDataset()
        If ds.Tables.Count >= 1 Then
            With cmb
                .DataSource = ds.Tables(0)
                .DisplayMember = "descripcion"
                .ValueMember = "idunineg"
            End With
        End If
        Return True

    End Function
#End Region

End Class
