Imports PrixusUtiles.Conversiones
Imports System.Drawing.Printing
Imports System.Management
Imports Microsoft.Office.Interop.Excel
Imports System.Net.Mail
Imports Sistema_de_Ventas.FrmRecepcionIntercambiosAutomaticos
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports PrixusOfflineDte
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft
Imports Newtonsoft.Json

Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates

Imports Microsoft.POSIntegrado

Imports Stimulsoft.Report
Imports Stimulsoft.Report.Design
Imports Stimulsoft.Report.Export
Imports Stimulsoft.Report.PrintReport
Imports System.Security.Cryptography
Imports ClosedXML.Excel
Imports System.Timers
Imports PrixusUtilesCSharp.Usuarios
Imports Sistema_de_Ventas.Administracion.Cobranza
Imports System.ComponentModel.DataAnnotations
Imports System.Data.Common
Imports Sistema_de_Ventas.CompraAutomaticaDem
Imports DevComponents.DotNetBar.Rendering
Imports System.Threading.Tasks
Imports System.Web.UI.WebControls
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices
Imports PrixusAyudantes
Imports PrixusAyudantes.ClsPrixusADO

Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ' Metodo para actualizar acuse
    Public Async Function ActualizarAcuseAsync(
    rut As String,
    codResp As Integer,
    desResp As String,
    tipoSii As Integer,
    numdoc As Integer
) As Task(Of Boolean)

        ' The table name takes rut as a suffix, so rut "123" targets xmlcompras_123. SQL
        ' parameters can hold only values, not table names, which is why rut is formatted in.
        Dim sql As String = String.Format(
            "UPDATE xmlcompras_{0} SET estado_sii = @codResp, motivo_sii = @desResp, fecha_acuse = GETDATE() WHERE tipo_sii = @tipoSii AND numdoc = @numdoc",
            rut
        )

        Try
            Using cnn As New Data.SqlClient.SqlConnection(ConexionFacturaGlobal)
                Using cmd As New Data.SqlClient.SqlCommand(sql, cnn)
                    cmd.Parameters.AddWithValue("@codResp", codResp)
                    ' A Nothing desResp is stored as SQL NULL. ADO.NET does not send a parameter
                    ' whose value is Nothing, so DBNull is needed, and CObj makes both If branches
                    ' Object.
                    cmd.Parameters.AddWithValue("@desResp", If(desResp, CObj(DBNull.Value)))
                    cmd.Parameters.AddWithValue("@tipoSii", tipoSii)
                    cmd.Parameters.AddWithValue("@numdoc", numdoc)
                    Await cnn.OpenAsync()
                    Dim result As Integer = Await cmd.ExecuteNonQueryAsync()
                    ' True only when at least one row matched tipoSii and numdoc. Zero matched
                    ' rows and any exception both give False, so callers cannot tell them apart.
                    Return result > 0
                End Using
            End Using
        Catch ex As Exception
            ' Connection and SQL failures end here as False; the exception is neither logged nor
            ' rethrown.
            Return False
        End Try
    End Function


    Private Async Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        Dim documentosSeleccionados As New List(Of String)

        For Each fila As DataGridViewRow In dgvDocumRecib.Rows
            If Not fila.IsNewRow Then
                ' Value can be Nothing on a checkbox cell that was never set, so FormattedValue is
                ' the fallback.
                Dim estadoCheckBox = fila.Cells("CheckBoxAcuse").Value
                If estadoCheckBox Is Nothing Then
                    estadoCheckBox = fila.Cells("CheckBoxAcuse").FormattedValue
                End If

                Dim isChecked As Boolean = False
                If estadoCheckBox IsNot Nothing Then
                    If TypeOf estadoCheckBox Is Boolean Then
                        isChecked = CType(estadoCheckBox, Boolean)
                    Else
                        ' A non-Boolean value counts as checked only when its text is exactly "1":
                        ' integer 1 or "1" pass, the string "True" does not.
                        isChecked = (estadoCheckBox.ToString() = "1")
                    End If
                End If

                If isChecked Then
                    ' Añadir el número de folio a la lista
                    documentosSeleccionados.Add(fila.Cells("dgvDocumRecibFolio").Value.ToString())
                End If
            End If
        Next

        ' Confirmación del usuario antes de proceder con la acción
        Dim mensaje As String = "¿Está seguro de otorgar recibo de mercaderías o servicios para los siguientes documentos:" & Environment.NewLine & String.Join(", ", documentosSeleccionados)
        ' Button2 (No) is the default, so pressing Enter does not confirm. The dialog still
        ' appears with an empty list when no row is ticked.
        Dim confirmacion As DialogResult = MessageBox.Show(mensaje, "Confirmación", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If confirmacion = DialogResult.Yes Then
            Await AcuseDteAceptacion()
        Else
            MessageBox.Show("Operación cancelada.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' EndEdit commits the pending checkbox edit rather than discarding it, so the ticks
            ' remain after cancelling.
            dgvDocumRecib.EndEdit()  ' Finaliza la edición pendiente
            dgvDocumRecib.Invalidate()  ' Forzar redibujo
            dgvDocumRecib.Update()  ' Asegurarse de que se actualice la vista
        End If
    End Sub


    Private Async Sub Rechazar_Click(sender As Object, e As EventArgs) Handles Rechazar.Click
        ' Confirmación inicial del usuario para asegurarse de que quiere cambiar el estado
        Dim confirmacionInicial As DialogResult = MessageBox.Show("¿Está seguro que desea rechazar el documento seleccionado?", "Confirmación de Rechazo", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        ' Verificar si el usuario no seleccionó "Sí"
        If confirmacionInicial <> DialogResult.Yes Then
            MessageBox.Show("Operación cancelada.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Cancelar visualmente la edición del checkbox y los cambios
            dgvDocumRecib.EndEdit()  ' Finaliza la edición pendiente
            dgvDocumRecib.Invalidate()  ' Forzar redibujo
            dgvDocumRecib.Update()  ' Asegurarse de que se actualice la vista

            Return  ' Salir del método si el usuario seleccionó "No"
        End If

        ' Mostrar el formulario de selección de opciones
        Using formulario As New FrmSeleccionRechazo()
        ' ShowDialog blocks until the selection form closes, and only OK continues.
        Dim resultadoFormulario As DialogResult = formulario.ShowDialog()

        ' Verificar la respuesta del usuario del formulario
        If resultadoFormulario <> DialogResult.OK Then
            MessageBox.Show("Operación cancelada.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Cancelar visualmente la edición del checkbox y los cambios
            dgvDocumRecib.EndEdit()  ' Finaliza la edición pendiente
            dgvDocumRecib.Invalidate()  ' Forzar redibujo
            dgvDocumRecib.Update()  ' Asegurarse de que se actualice la vista

            Return  ' Salir del método si el usuario no seleccionó una opción válida
        End If

        ' Obtener la opción seleccionada por el usuario desde el formulario
        Dim opcionElegida As String = formulario.OpcionSeleccionada.Trim().ToUpper()

        ' Validar la opción seleccionada
        If opcionElegida <> "RFP" AndAlso opcionElegida <> "RFT" AndAlso opcionElegida <> "RCD" Then
            ' Unlike the cancel paths, this exit leaves the grid without EndEdit or redraw.
            MessageBox.Show("La opción seleccionada no es válida. Debe ser RFP, RFT o RCD.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        ' Llamar al método para guardar el estado seleccionado
        Await AcuseDteRechazo(opcionElegida)

        ' Desmarcar el checkbox después de terminar la ejecución
        For Each fila As DataGridViewRow In dgvDocumRecib.Rows
            ' Every row is unticked, not only the ones rejected, and the new-row placeholder is
            ' skipped.
            If Not fila.IsNewRow Then
                fila.Cells("CheckBoxAcuse").Value = False ' Desmarcar el checkbox
            End If
        Next

        ' Llamar al método para actualizar la visibilidad del botón después de desmarcar los checkboxes
        ActualizarVisibilidadBoton()

        ' Cancelar visualmente la edición del checkbox y los cambios después de realizar las acciones
        dgvDocumRecib.EndEdit()  ' Finaliza la edición pendiente
        dgvDocumRecib.Invalidate()  ' Forzar redibujo
        dgvDocumRecib.Update()  ' Asegurarse de que se actualice la vista

        End Using
    End Sub

End Class
