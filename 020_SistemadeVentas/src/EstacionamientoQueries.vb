''' <summary>
''' Looks up a parking record that has no exit yet by code, barcode or plate, returning its fields
''' through ByRef parameters and success as a Boolean.
''' </summary>
Public Class EstacionamientoQueries
    Public Function LeerCodBarra_Patente(ByVal codBarra_Patente As String, ByRef codEstacionamiento As String, ByRef patente As String, ByRef entrada As Date) As Boolean
        Dim Resultado As Boolean = False
        Dim Db As New BD(MdlVariables.StrCon)
        ' A null input becomes empty, and single quotes are doubled so the value stays inside the
        ' SQL string literals.
        Dim valor As String = If(codBarra_Patente, "").Replace("'", "''")
        ' One value is tried against code and barcode with LIKE, so % and _ act as wildcards, and
        ' against the plate exactly; only the first matching row is read.
        Dim ST As String = String.Format("Select TOP (1) codEstacionamiento, patente, entrada FROM venEstacionamiento WHERE (codEstacionamiento LIKE '{0}' or codbar LIKE '{1}' or patente='{2}') AND salida IS NULL ", valor, valor, valor)
        Dim Dr As SqlClient.SqlDataReader = Nothing
        Try

            Dr = Db.obtenerDatos(ST, 180)

            Using Dr
                Dr.Read()
                codEstacionamiento = Dr.TryGetValueToString("codEstacionamiento", "")
                patente = Dr.TryGetValueToString("patente", "")
                entrada = CDate(Dr.TryGetValueToString("entrada", Date.MinValue.ToString("dd-MM-yyyy HH:mm")))
            End Using
            Db.Dispose()
            ' These exceptions land in the empty Catch, so the function returns False while the
            ' ByRef outputs may already hold partial values.
            If codEstacionamiento = "" Then Throw New Exception("Código no leido.")
            If patente = "" Then Throw New Exception("Patente no leida.")
            If entrada = Date.MinValue Then Throw New Exception("Entrada no leida.")
            Resultado = True

        Catch ex As Exception

        End Try
        Return Resultado
    End Function
End Class
