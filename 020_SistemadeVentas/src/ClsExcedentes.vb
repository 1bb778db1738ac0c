''' <summary>
''' Applies a batch adjustment to the comma-separated ids the caller passes in ajustes, which are
''' placed unchanged inside IN ( ). When id is 0, it deletes those pagodocumentos rows. Otherwise,
''' it subtracts saldo from monto and zeroes saldo on those anticipos, then deletes every anticipo
''' whose monto is 0, including rows outside the list. The method returns True unless the command
''' throws.
''' </summary>
Public Class ClsExcedentes
    Dim _bd As BD

    Sub New(strCon As String)
        _bd = New BD(strCon)
    End Sub
    Private _id As Integer
    Public Property id() As Integer
        Get
            Return _id
        End Get
        Set(value As Integer)
            _id = value
        End Set
    End Property

    Public Function update(ajustes As String) As Boolean
        Dim _Actualizacion As Boolean
        Dim StrSql As String

        Try
            If _id = 0 Then
                StrSql = "DELETE FROM pagodocumentos WHERE dbo.pagodocumentos.id  IN ( " & ajustes & ")"
            Else
                StrSql = "UPDATE anticipos SET monto = monto - saldo, saldo = 0 WHERE anticipos.id_anticipo  IN ( " & ajustes & ")"
                StrSql &= ";"
                StrSql &= "DELETE FROM Anticipos WHERE monto = 0"
            End If

            _bd.EjecutarSQL(StrSql, False, True)
            _Actualizacion = True

        Catch ex As Exception
            _Actualizacion = False
        End Try
        Return _Actualizacion
    End Function

End Class
