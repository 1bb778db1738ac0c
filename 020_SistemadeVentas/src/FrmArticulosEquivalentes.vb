''' <summary>
''' Equivalent articles: links an article that may replace the one shown (Articulos.guardarArticuloEquivalente,
''' numbered after Articulos.ultimoEquivalente); AyuConsultaArtEquivalente lists the links of the article shown.
''' </summary>
Public Class FrmArticulosEquivalentes

    Private Sub TxtCodigo_Leave(sender As Object, e As EventArgs) Handles TxtCodigo.Leave
        Dim art As New Articulos(StrCon)
        art.codbus = TxtCodigo.Text.Trim
        LblNomArt.Text = If(art.codbus <> "" AndAlso art.Leer(), art.nomart, "")
    End Sub

    ''' <summary>Links TxtEquivalente to TxtCodigo; both must be existing, different articles.</summary>
    Private Function Agregar() As Boolean
        Dim principal As New Articulos(StrCon)
        principal.codbus = TxtCodigo.Text.Trim
        Dim art As New Articulos(StrCon)
        art.codbus = TxtEquivalente.Text.Trim
        If principal.codbus = "" OrElse Not principal.Leer() OrElse art.codbus = "" OrElse Not art.Leer() Then
            Alerta_Msgbox("Artículo no existe")
            Return False
        End If
        If art.codbus = principal.codbus Then
            Alerta_Msgbox("Un artículo no puede ser equivalente de sí mismo")
            Return False
        End If
        art.ultimoEquivalente()
        art.numeroequivalente += 1
        art.codequivalente = principal.codbus
        Return art.guardarArticuloEquivalente()
    End Function

    Private Sub BtnAgregar_Click(sender As Object, e As EventArgs) Handles BtnAgregar.Click
        If Agregar() Then
            TxtEquivalente.Clear()
            BtnConsultar.PerformClick()
        End If
    End Sub

    Private Sub BtnConsultar_Click(sender As Object, e As EventArgs) Handles BtnConsultar.Click
        codigobus = TxtCodigo.Text.Trim
        Dim consulta As New AyuConsultaArtEquivalente
        consulta.ShowDialog()
    End Sub

    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        Me.Close()
    End Sub
End Class
