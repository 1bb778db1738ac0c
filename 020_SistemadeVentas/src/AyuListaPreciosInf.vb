''' <summary>
''' Price list report: report 026 ReportListaDePrecios, the articles of one price list (or all) of one
''' family/subfamily (or all) with their net and gross prices.
''' </summary>
Public Class AyuListaPreciosInf

    Private Sub AyuListaPreciosInf_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim listas As New DataTable
        Using cn As New SqlClient.SqlConnection(StrCon)
            ' A row with code 0 named 'TODAS' is added to the real lists. ORDER BY codlis puts it
            ' before positive codes, and UNION also drops duplicate rows.
            Call New SqlClient.SqlDataAdapter("SELECT 0 AS codlis, 'TODAS' AS nomlis UNION SELECT codlis, nomlis FROM venListaEncabezadoRango ORDER BY codlis", cn).Fill(listas)
        End Using
        CmbLista.DisplayMember = "nomlis"
        CmbLista.ValueMember = "codlis"
        ' DisplayMember and ValueMember are set before DataSource, so the binding uses them from
        ' the start.
        CmbLista.DataSource = listas
    End Sub

    Private Sub TxtFamilia_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtFamilia.KeyDown, TxtSubFamilia.KeyDown
        ' Both boxes share one handler, which lets the family and subfamily lookup fill either
        ' box.
        FrmMenuPrincipal.BuscarSubFamilia(TxtFamilia, TxtSubFamilia, e)
    End Sub

    Private Sub BtnImprimir_Click(sender As Object, e As EventArgs) Handles BtnImprimir.Click
        Try
            Dim report = FrmMenuPrincipal.CargarInforme("ReportListaDePrecios")
            ' When CargarInforme gives Nothing, no report is shown.
            If report Is Nothing Then Exit Sub
            report("Lista") = CmbLista.SelectedValue.ToString
            ' A blank family or subfamily is sent as "0", the same code the list box uses for all.
            report("Familia") = If(TxtFamilia.Text.Trim = "", "0", TxtFamilia.Text.Trim)
            report("SubFamilia") = If(TxtSubFamilia.Text.Trim = "", "0", TxtSubFamilia.Text.Trim)
            FrmMenuPrincipal.MostrarInforme(report, Text)
        Catch ex As Exception
            ' Any failure, including a missing list selection, ends in an alert and is not
            ' rethrown.
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub

End Class
