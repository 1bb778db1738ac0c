''' <summary>
''' Builds a SQL Server connection string, with pooling settings and a 40-second timeout, from
''' shared server, catalog and credential values, and stores it in StrCon.
''' </summary>
Public Class ClsConexión
    Public SQL_SERVIDOR As String

    Public Sub BDD_(ByVal BDD As String)
        Const PARAMS_BD_BIO = ";Min Pool Size=0;Max Pool Size=10024;Pooling=true;"
        StrCon = "Data Source=" & mi_Servidor & PARAMS_BD_BIO & "Initial Catalog=" & bdempresa & ";Persist Security Info=False;User ID=" & usuario & ";Password=" & pass & ";Connect Timeout=40"
    End Sub

End Class
