''' <summary>
''' Maintains the VenImpuestos list of taxes: the grid shows every code, description and value, and
''' a code that is typed or double-clicked is read through ClsImpuestos into the fields. Saving
''' first reads the code, then sets the edited description and value and calls Grabar. Deleting
''' requires a code that exists and a confirmation. Both actions refresh the grid through Limpiar.
''' </summary>
Public Class FrmImpAdicional

    Private Sub FrmImpAdicional_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Limpiar()
    End Sub

    ''' <summary>Clears the fields and lists the taxes again.</summary>
    Private Sub Limpiar()
        TxtCodigo.Text = ""
        TxtNombre.Text = ""
        TxtValor.Text = ""
        Dim lista As New BD(StrCon)
        lista.SetSentencia("SELECT codigo, descripcion, valor FROM VenImpuestos ORDER BY codigo")
        DgvImpuestos.DataSource = lista.ObtenerDataset().Tables(0)
    End Sub

    Private Sub Consulta()
        Dim unImpuesto As New ClsImpuestos(StrCon)
        unImpuesto.codigo = Trim(TxtCodigo.Text)
        ' AndAlso skips the read for an empty code, and an unknown code leaves the fields as they
        ' were.
        If unImpuesto.codigo <> "" AndAlso unImpuesto.Leer Then
            TxtNombre.Text = unImpuesto.descripcion
            TxtValor.Text = unImpuesto.valor
        End If
    End Sub

    Private Sub TxtCodigo_Leave(sender As Object, e As EventArgs) Handles TxtCodigo.Leave
        Consulta()
    End Sub

    Private Sub DgvImpuestos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvImpuestos.CellDoubleClick
        ' A click on the header row gives RowIndex -1.
        If e.RowIndex < 0 Then Exit Sub
        TxtCodigo.Text = DgvImpuestos.Rows(e.RowIndex).Cells("codigo").Value.ToString
        Consulta()
    End Sub

    Private Sub BtnGrabar_Click(sender As Object, e As EventArgs) Handles BtnGrabar.Click
        ' Or evaluates all three tests, and the value must pass IsNumeric after trimming.
        If Trim(TxtCodigo.Text) = "" Or Trim(TxtNombre.Text) = "" Or Not IsNumeric(Trim(TxtValor.Text)) Then
            Alerta_Msgbox("Debe ingresar código, descripción y valor del impuesto", Me.Text)
            Exit Sub
        End If
        Dim unImpuesto As New ClsImpuestos(StrCon)
        unImpuesto.codigo = Trim(TxtCodigo.Text)
        ' The result of Leer is ignored, so an unknown code still reaches Grabar with the fields
        ' just set.
        unImpuesto.Leer()
        unImpuesto.descripcion = Trim(TxtNombre.Text)
        unImpuesto.valor = Trim(TxtValor.Text)
        If unImpuesto.Grabar Then
            Info_Msgbox("Impuesto grabado", Me.Text)
            Limpiar()
        End If
    End Sub

    Private Sub BtnEliminar_Click(sender As Object, e As EventArgs) Handles BtnEliminar.Click
        Dim unImpuesto As New ClsImpuestos(StrCon)
        unImpuesto.codigo = Trim(TxtCodigo.Text)
        ' OrElse avoids a read for an empty code, and a code that is not found is refused before
        ' any confirmation is asked.
        If unImpuesto.codigo = "" OrElse Not unImpuesto.Leer Then
            Alerta_Msgbox("El impuesto no existe", Me.Text)
        ElseIf MsgBox("Está Seguro ?", MsgBoxStyle.Question + vbYesNo, "Elimina Impuesto") = MsgBoxResult.Yes Then
            If unImpuesto.Borrar Then
                Limpiar()
                Info_Msgbox("Registro borrado", Me.Text)
            End If
        End If
    End Sub

    Private Sub BtnLimpiar_Click(sender As Object, e As EventArgs) Handles BtnLimpiar.Click
        Limpiar()
    End Sub

    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        Me.Close()
    End Sub

End Class
