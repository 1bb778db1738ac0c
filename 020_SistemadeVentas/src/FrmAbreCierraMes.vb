''' <summary>
''' Opens and closes the months of a year of sales (ParametrosVen, VenPeriodos), inventory
''' (ParametrosInv, InvPeriodos) or accounting (ClsParametrosCon, ConPeriodos): a checked month is closed.
''' </summary>
Public Class FrmAbreCierraMes
    Private periodo As Object

    Private Sub FrmAbreCierraMes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CmbSistema.Items.AddRange({"Ventas", "Inventario", "Contabilidad"})
        TxtAño.Text = Now.Year
        CmbSistema.SelectedIndex = 0
    End Sub

    Private Sub CmbSistema_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbSistema.SelectedIndexChanged, TxtAño.Validated
        If Not IsNumeric(TxtAño.Text) OrElse CmbSistema.SelectedIndex < 0 Then Exit Sub
        Select Case CmbSistema.SelectedIndex
            Case 0
                periodo = New ParametrosVen(StrCon)
                periodo.año = TxtAño.Text
            Case 1
                periodo = New ParametrosInv(StrCon)
                periodo.año = TxtAño.Text
            Case 2
                periodo = New ClsParametrosCon(StrCon)
                periodo.agno = TxtAño.Text
        End Select
        Dim existe As Boolean = periodo.Leer_Periodo()
        For mes = 1 To 12
            Mes_Check(mes).Checked = existe AndAlso CBool(CallByName(periodo, "mes" & mes.ToString("00"), CallType.Get))
        Next
    End Sub

    Private Function Mes_Check(ByVal mes As Integer) As DevComponents.DotNetBar.Controls.CheckBoxX
        Return GrpMeses.Controls("ChkMes" & mes.ToString("00"))
    End Function

    Private Sub BtnGrabar_Click(sender As Object, e As EventArgs) Handles BtnGrabar.Click
        If periodo Is Nothing Then Exit Sub
        For mes = 1 To 12
            ' ParametrosInv keeps its months as text, the other two as Boolean.
            Dim cerrado As Object = Mes_Check(mes).Checked
            If TypeOf periodo Is ParametrosInv Then cerrado = If(cerrado, "1", "0")
            CallByName(periodo, "mes" & mes.ToString("00"), CallType.Let, cerrado)
        Next
        periodo.Grabar_Periodo()
        Mensaje_Balloom(Me, "Meses de " & CmbSistema.Text & " " & TxtAño.Text, "Grabados", 3, 1)
    End Sub

    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        Me.Close()
    End Sub
End Class
