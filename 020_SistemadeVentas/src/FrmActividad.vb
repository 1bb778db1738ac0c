''' <summary>
''' An activity of a CRM opportunity (crmActividad): a new one for TxtIdOportunidad (desdeOportunidad,
''' with the opportunity's seller codven) or the one of TxtIdActividad; its type is picked in
''' AyuMaestrosCRM (crmTipoActividad).
''' </summary>
Public Class FrmActividad
    Public desdeOportunidad As Boolean
    Public codven As Integer

    Private Sub FrmActividad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DtpVencimiento.Value = Today
        If desdeOportunidad OrElse TxtIdActividad.Text = "" Then Return
        Using cn As New SqlClient.SqlConnection(StrCon)
            Dim cmd As New SqlClient.SqlCommand("SELECT idOportunidad, tipo, vencimiento, resumen, comentario, estado, codven FROM crmActividad WHERE id = @id", cn)
            cmd.Parameters.AddWithValue("@id", CInt(TxtIdActividad.Text))
            cn.Open()
            Using dr = cmd.ExecuteReader()
                If Not dr.Read() Then Return
                TxtIdOportunidad.Text = dr("idOportunidad").ToString
                FrmMaestroCRM.Mostrar(2, CInt(dr("tipo")), TxtTipo, LblTipo)
                DtpVencimiento.Value = CDate(dr("vencimiento"))
                TxtResumen.Text = dr("resumen").ToString
                TxtComentario.Text = dr("comentario").ToString
                ChkRealizada.Checked = CInt(dr("estado")) = 2
                codven = CInt(dr("codven"))
            End Using
        End Using
    End Sub

    Private Sub BtnTipo_Click(sender As Object, e As EventArgs) Handles BtnTipo.Click
        FrmMaestroCRM.Elegir(2, TxtTipo, LblTipo)
    End Sub

    ''' <summary>Saves the activity (estado 1 pending, 2 done); it needs a type.</summary>
    Private Sub BtnGrabar_Click(sender As Object, e As EventArgs) Handles BtnGrabar.Click
        If Val(TxtTipo.Text) = 0 Then
            Alerta_Msgbox("Debe ingresar el tipo de actividad", Text)
            Return
        End If
        Dim sql As String
        If TxtIdActividad.Text = "" Then
            sql = "INSERT INTO crmActividad (idOportunidad, tipo, vencimiento, resumen, comentario, estado, codven, login)" &
                  " VALUES (@idOportunidad, @tipo, @vencimiento, @resumen, @comentario, @estado, @codven, @login); SELECT SCOPE_IDENTITY()"
        Else
            sql = "UPDATE crmActividad SET tipo = @tipo, vencimiento = @vencimiento, resumen = @resumen, comentario = @comentario," &
                  " estado = @estado WHERE id = @id; SELECT @id"
        End If
        Using cn As New SqlClient.SqlConnection(StrCon)
            Dim cmd As New SqlClient.SqlCommand(sql, cn)
            cmd.Parameters.AddWithValue("@id", CInt(Val(TxtIdActividad.Text)))
            cmd.Parameters.AddWithValue("@idOportunidad", CInt(Val(TxtIdOportunidad.Text)))
            cmd.Parameters.AddWithValue("@tipo", CInt(TxtTipo.Text))
            cmd.Parameters.AddWithValue("@vencimiento", DtpVencimiento.Value.Date)
            cmd.Parameters.AddWithValue("@resumen", TxtResumen.Text.Trim)
            cmd.Parameters.AddWithValue("@comentario", TxtComentario.Text.Trim)
            cmd.Parameters.AddWithValue("@estado", If(ChkRealizada.Checked, 2, 1))
            cmd.Parameters.AddWithValue("@codven", codven)
            cmd.Parameters.AddWithValue("@login", login_id)
            cn.Open()
            TxtIdActividad.Text = CInt(cmd.ExecuteScalar()).ToString
        End Using
        Close()
    End Sub
End Class
