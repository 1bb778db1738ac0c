''' <summary>
''' The assignment (cesión) state of one DTE, as stored in xmlcesion_&lt;rut&gt; of the invoicing database
''' (FrmGeneradorCesion): when it was generated and transferred, to whom, and its states.
''' </summary>
Public Class AyuDteEstadoCesion
    Public Overloads Function ShowDialog(ByVal tipoDte As String, ByVal folio As String) As DialogResult
        Text = "Estado de Cesión del DTE " & tipoDte & " N° " & folio
        Cargar(tipoDte, folio)
        Return ShowDialog()
    End Function

    Public Sub Cargar(ByVal tipoDte As String, ByVal folio As String)
        Dim dt As New DataTable
        dt.Columns.Add("Dato") : dt.Columns.Add("Valor")
        ' Reads from cnxGlobalProducion rather than StrCon. Each company has its own table, named
        ' xmlcesion_ followed by the company Rut.
        Using cn As New SqlClient.SqlConnection(cnxGlobalProducion)
            Dim cmd As New SqlClient.SqlCommand("SELECT fecha_ingreso, fecha_transferencia, cesionario, estado_sii, estado_cesion FROM xmlcesion_" & My.DTE.Estructuras.Empresa.mdlEmpresa.Rut &
                " WHERE tipo_sii = @tipo AND numdoc = @folio", cn)
            ' Type and folio go through Val as in AyuDTE, so non-numeric text becomes 0 and finds
            ' no row.
            cmd.Parameters.AddWithValue("@tipo", CInt(Val(tipoDte)))
            cmd.Parameters.AddWithValue("@folio", CLng(Val(folio)))
            cn.Open()
            Using rdr = cmd.ExecuteReader()
                If rdr.Read() Then
                    dt.Rows.Add("Cesionario", rdr("cesionario").ToString)
                    dt.Rows.Add("AEC generado", rdr("fecha_ingreso").ToString)
                    ' A NULL transfer date means the AEC was generated but the transfer was not
                    ' recorded.
                    dt.Rows.Add("Transferencia", If(IsDBNull(rdr("fecha_transferencia")), "Sin registrar", rdr("fecha_transferencia").ToString))
                    dt.Rows.Add("Estado SII del DTE", AyuDTE.EstadoSii(CInt(rdr("estado_sii"))))
                    ' The cession state goes through the same code table as the DTE's SII state,
                    ' so 3 reads "Aceptado" for either one.
                    dt.Rows.Add("Estado de la cesión", AyuDTE.EstadoSii(CInt(rdr("estado_cesion"))))
                Else
                    ' No row in the company table means the DTE was never assigned.
                    dt.Rows.Add("Cesionario", "El DTE " & tipoDte & " N° " & folio & " no ha sido cedido")
                End If
            End Using
        End Using
        DgvEstado.DataSource = dt
    End Sub
End Class
