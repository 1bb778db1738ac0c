' On load, queries the proxy columns of the Parametros table and reads the first returned row,
' copying each non-null proxy field into a local string. The connection opens before the reader
' runs and closes after that single row is handled.
Imports System.Data.SqlClient

Public Class FrmProxyConfig

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

    End Sub

    Private Sub FrmProxyConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim strSQL As String
        strSQL = "SELECT [proxy_activado],[proxy_ip],[proxy_puerto],[proxy_user],[proxy_pass] "
        strSQL = strSQL + " FROM([Prixus].[dbo].[Parametros])"
        Dim cn As New SqlConnection(StrCon)
        Dim cmd As SqlCommand = New SqlCommand(strSQL, cn)
        Dim reader As SqlDataReader
        cn.Open()
        reader = cmd.ExecuteReader()

        Dim ret_ip As String
        Dim ret_port As String
        Dim ret_user As String
        Dim ret_pass As String


        ' Only the first row is read; if the query returns none, every local stays Nothing.
        If reader.Read Then
            ' Each column is tested with IsDBNull first, because assigning DBNull to a String
            ' throws, so a null column just leaves its local empty.
            If Not IsDBNull(reader.Item("proxy_ip")) Then
                ret_ip = reader.Item("proxy_ip")
            End If
            If Not IsDBNull(reader.Item("proxy_puerto")) Then
                ret_port = reader.Item("proxy_puerto")
            End If
            If Not IsDBNull(reader.Item("proxy_user")) Then
                ret_user = reader.Item("proxy_user")
            End If
            If Not IsDBNull(reader.Item("proxy_pass")) Then
                ret_pass = reader.Item("proxy_pass")
            End If


        End If
        cn.Close()

    End Sub
End Class
