' Edits report templates that are stored as binary rows in the VenFormatos table, using a
' Stimulsoft designer control hosted on this form. On load, the form reads a template selector
' from its Tag. cargar_reporte then fetches the matching row through Obtener_Reporte, attaches
' sample data from ClsPedido and hands the report to the designer. If no row is found, it offers
' to create a blank template, saves it and reloads. The designer's global save, open and close
' events are hooked in the constructor and unhooked on Disposed. Saves go through Guardar_reporte,
' and closing compares the ReportChanged value captured at load to decide whether to prompt.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Windows
Imports System.Data.SqlClient
Imports System.IO
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary


Public Class FrmDiseñadorDocumentos
    Dim preguntar As Boolean = False
    ''' <summary>
    ''' Snapshot of the report's ReportChanged value taken in cargar_reporte; the closing handler
    ''' treats any difference as unsaved edits.
    ''' </summary>
    Dim fecha_cambio As Date
    ''' <summary>
    ''' Data source object, rebuilt on every call to cargar_reporte.
    ''' </summary>
    Dim Cotizacion As ClsPedido

    ''' <summary>
    ''' Template selector, from 1 to 7, taken from the Tag in Form1_Load. Obtener_Reporte and
    ''' Guardar_reporte map each value to the same nombre_archivo, so a template is read from and
    ''' written back to the same row.
    ''' </summary>
    Dim tipo As Short
    ''' <summary>
    ''' For tipo 4 this string is itself the nombre_archivo, so it must be set before the form
    ''' loads.
    ''' </summary>
    Public iddoc As String
    ''' <summary>
    ''' The three handlers are attached to Stimulsoft's static GlobalEvents, so they stay attached
    ''' until Disposed removes them.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler Stimulsoft.Report.StiOptions.Engine.GlobalEvents.SavingReportInDesigner, New Stimulsoft.Report.Design.StiSavingObjectEventHandler(AddressOf GlobalEvents_SavingReportInDesigner)
        AddHandler Stimulsoft.Report.StiOptions.Engine.GlobalEvents.LoadingReportInDesigner, New Stimulsoft.Report.Design.StiLoadingObjectEventHandler(AddressOf GlobalEvents_LoadingReportInDesigner)
        AddHandler Stimulsoft.Report.StiOptions.Engine.GlobalEvents.ClosingDesigner, New CancelEventHandler(AddressOf GlobalEvents_ClosingReportInDesigner)
    End Sub

    Private Sub FrmDiseñadorDocumentos_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        ' RemoveHandler with a freshly built delegate still detaches the handler, because VB
        ' matches delegates by target object and method.
        RemoveHandler Stimulsoft.Report.StiOptions.Engine.GlobalEvents.SavingReportInDesigner, New Stimulsoft.Report.Design.StiSavingObjectEventHandler(AddressOf GlobalEvents_SavingReportInDesigner)
        RemoveHandler Stimulsoft.Report.StiOptions.Engine.GlobalEvents.LoadingReportInDesigner, New Stimulsoft.Report.Design.StiLoadingObjectEventHandler(AddressOf GlobalEvents_LoadingReportInDesigner)
        RemoveHandler Stimulsoft.Report.StiOptions.Engine.GlobalEvents.ClosingDesigner, New CancelEventHandler(AddressOf GlobalEvents_ClosingReportInDesigner)
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Show()

        Dim vc(3) As String
        ' The Tag must hold a string array; its first element is converted to Short. For example,
        ' a Tag of {"2", ...} sets tipo to 2, which selects "plantillaped".
        vc = Me.Tag
        tipo = vc(0)

        cargar_reporte()

    End Sub
    ''' <summary>
    ''' Builds a connection from the module-level server, database and credential values, selects
    ''' the row whose nombre_archivo matches tipo, and loads its archivo bytes into a new StiReport.
    ''' Any exception yields Nothing, and cargar_reporte reads that as "no format exists". This
    ''' includes the case where no row matches, because Rows(0) then throws.
    ''' </summary>
    Private Function Obtener_Reporte() As StiReport

        Dim veces As Integer = 1
        Dim rpt_nuevo As New StiReport
        Dim sql As String = ""
        Try
            Dim Cadena_Conexion As String

            Cadena_Conexion = "Data Source=" & mi_Servidor & ";Initial Catalog=" & bdempresa _
                & ";Persist Security Info=True;User ID=" & usuario & ";Password=" & pass & ";Connect Timeout=40"

            Dim cn As New SqlConnection(Cadena_Conexion)

            sql = "Select nombre_archivo,archivo FROM VenFormatos WHERE nombre_archivo= @nombre_archivo"
            ' SqlDataAdapter.Fill opens and closes the connection by itself, so the code never
            ' calls Open here.
            Dim command As New SqlDataAdapter(sql, cn)
            command.SelectCommand.Parameters.Clear()
            ' If tipo is outside 1–7, no parameter is added, the query fails, and the function
            ' returns Nothing.
            Select Case tipo
                Case 1
                    command.SelectCommand.Parameters.AddWithValue("@nombre_archivo", "plantillacot")
                Case 2
                    command.SelectCommand.Parameters.AddWithValue("@nombre_archivo", "plantillaped")
                Case 3
                    command.SelectCommand.Parameters.AddWithValue("@nombre_archivo", "plantillavale")
                Case 4
                    command.SelectCommand.Parameters.AddWithValue("@nombre_archivo", iddoc)
                Case 5
                    command.SelectCommand.Parameters.AddWithValue("@nombre_archivo", "plantillapresupuesto")
                Case 6
                    command.SelectCommand.Parameters.AddWithValue("@nombre_archivo", "plantillaComandasBoleta")
                Case 7
                    command.SelectCommand.Parameters.AddWithValue("@nombre_archivo", "plantillavalepagado")
            End Select
            Dim dataSet As New DataSet()
            command.Fill(dataSet, "Archivos")
            ' Only the first matching row is used.
            Dim byteArray As Byte() = dataSet.Tables("Archivos").Rows(0)("archivo")
            rpt_nuevo.Load(byteArray)
            Obtener_Reporte = rpt_nuevo

        Catch ex As Exception

            Obtener_Reporte = Nothing
        End Try

    End Function
    ''' <summary>
    ''' Loads the template for tipo into the designer along with data for previewing it.
    ''' </summary>
    Public Sub cargar_reporte()
        Cotizacion = New ClsPedido(StrCon)
        Me.Text = "Diseñador de Cotización"
        Dim report As New StiReport
        report = Obtener_Reporte()

        ' On Yes, a blank report is saved with nuevo = True and then reloaded by calling this
        ' method again, so the new row goes through the normal load path. If the save or the
        ' reload fails, Obtener_Reporte returns Nothing again and the user is asked again.
        If IsNothing(report) Then
            Dim result As Integer = MdlVariables.PreguntaSimple_Msgbox("No existe Formato ¿Desea Crear uno en Blanco?", "Confirmación", MessageBoxIcon.Exclamation)

            If result = DialogResult.Yes Then
                report = New StiReport
                designerControl1.Report = report
                Guardar_reporte(True)
                cargar_reporte()
            Else
                Me.Close()
            End If
        Else

            report.PreviewMode = StiPreviewMode.StandardAndDotMatrix
            Dim cadenasql As String = ""
            Dim Ds_cotizacion As New DataSet
            ' Each tipo picks a data set from ClsPedido; tipos 3 and 7 use the same arguments as
            ' tipo 2, and tipo 5 the same as tipo 1. Tipos 1 and 2 also add an Integer variable
            ' Ocultar_Totales under Opciones, with an initial value of 0.
            Select Case tipo
                Case 1
                    Ds_cotizacion = Cotizacion.Ds_Plantilla(1, 1, 0, 0)
                    report.Dictionary.Variables.Add(New Stimulsoft.Report.Dictionary.StiVariable("Opciones", "Ocultar_Totales", GetType(Integer), 0, False))
                Case 2
                    Ds_cotizacion = Cotizacion.Ds_Plantilla(1, 2, 0, 0)
                    report.Dictionary.Variables.Add(New Stimulsoft.Report.Dictionary.StiVariable("Opciones", "Ocultar_Totales", GetType(Integer), 0, False))
                Case 3
                    Ds_cotizacion = Cotizacion.Ds_Plantilla(1, 2, 0, 0)
                Case 4
                    Ds_cotizacion = Cotizacion.Ds_Promocion(0, 0)
                Case 5
                    Ds_cotizacion = Cotizacion.Ds_Plantilla(1, 1, 0, 0)
                Case 6
                    Ds_cotizacion = Cotizacion.Ds_Plantilla(6, 1, 0, 0)
                Case 7
                    Ds_cotizacion = Cotizacion.Ds_Plantilla(1, 2, 0, 0)
            End Select
            ' Data is registered only when a data set exists, so the designer still opens an empty
            ' template.
            If Not IsNothing(Ds_cotizacion) Then
                report.RegData(Ds_cotizacion)
            End If

            ' Taken after the data and variables are attached, so only edits the user makes later
            ' count as changes when closing.
            fecha_cambio = report.ReportChanged

            report.ReportName = "Cotizacion"

            designerControl1.Report = report
            designerControl1.Show()
        End If

    End Sub
    ''' <summary>
    ''' Setting e.Processed replaces the designer's own open command with a file dialog for .mrt
    ''' files. The chosen file is loaded into the report already in the designer, and the stream is
    ''' closed in Finally.
    ''' </summary>
    Private Sub GlobalEvents_LoadingReportInDesigner(ByVal sender As Object, ByVal e As Stimulsoft.Report.Design.StiLoadingObjectEventArgs)

        Dim report As New Stimulsoft.Report.StiReport
        e.Processed = True

        Dim stream As Stream = Nothing
        Dim openCotizacion As New OpenFileDialog()

        openCotizacion.InitialDirectory = "c:\"
        openCotizacion.Filter = "txt files (*.mrt)|*.mrt"
        openCotizacion.FilterIndex = 1
        openCotizacion.RestoreDirectory = True

        If openCotizacion.ShowDialog() = DialogResult.OK Then
            Try

                stream = openCotizacion.OpenFile()

                If (Not (stream) Is Nothing) Then

                    designerControl1.Report.Load(stream)

                End If

            Catch Ex As Exception

                ' Read errors are reported and the current report is left as it was.
                MessageBox.Show("Cannot read file from disk. Original error: " & Ex.Message)
            Finally
                ' Check this again, since we need to make sure we didn't throw an exception on open.
                If (Not (stream) Is Nothing) Then

                    stream.Close()

                End If
            End Try
        End If

    End Sub
    ''' <summary>
    ''' With no report loaded, the event is not marked as processed and the designer handles it
    ''' itself. Otherwise the report is written to the database row chosen by tipo.
    ''' </summary>
    Private Sub GlobalEvents_SavingReportInDesigner(ByVal sender As Object, ByVal e As Stimulsoft.Report.Design.StiSavingObjectEventArgs)

        If designerControl1.Report Is Nothing Then Return
        e.Processed = True

        Guardar_reporte(False)

    End Sub
    ''' <summary>
    ''' Loads CotizacionDefault.mrt from an Informes folder under the application directory,
    ''' serializes it, and inserts it as a "plantillacot" row. It returns True even when an
    ''' exception was caught and shown.
    ''' </summary>
    Private Function Restaurar_reporte() As Boolean
        Dim result As Boolean = True
        Try
            Dim directorio_actual As String = My.Application.Info.DirectoryPath

            directorio_actual = Path.Combine(directorio_actual, "Informes")

            directorio_actual = Path.Combine(directorio_actual, "CotizacionDefault.mrt")
            Dim report As New StiReport
            report.Load(directorio_actual)

            Dim stream As New MemoryStream()

            report.Save(stream)

            Dim cadenasql As String = ""

            Dim Cadena_Conexion As String
            ' SqlClient requires Asynchronous Processing=true for BeginExecuteNonQuery to be
            ' allowed on this connection.
            Cadena_Conexion = "Data Source=" & mi_Servidor & ";Initial Catalog=" & bdempresa _
                & ";Persist Security Info=True;User ID=" & usuario & ";Password=" & pass & ";Connect Timeout=40;Asynchronous Processing=true;" & _
                "Asynchronous Processing=true"

            '' Convert to byte[]
            Dim byteArray(stream.Length - 1) As Byte

            byteArray = stream.ToArray()

            '' Transform destination source to byte[] array – for saving to database ...
            Dim bytes As Byte() = stream.ToArray()

            Dim cn As New SqlConnection(Cadena_Conexion)

            cadenasql = "insert into VenFormatos (nombre_archivo,archivo) values(@nombre, @FileData)"
            Dim cmd As New SqlCommand(cadenasql, cn)

            cmd.Parameters.Add(New SqlParameter("@nombre", "plantillacot"))

            cmd.Parameters.Add(New SqlParameter("@FileData", bytes))

            cn.Open()
            Dim tupla As Integer = 0
            ' The insert is started asynchronously, and the loop waits until it completes before
            ' the connection is closed.
            Dim asynchResult As IAsyncResult = cmd.BeginExecuteNonQuery()

            Do While Not asynchResult.IsCompleted
            Loop

            cn.Close()

        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
        Return result
    End Function

    Private Function Guardar_reporte(nuevo As Boolean) As Boolean
        Dim result As Boolean = True
        Try

            Dim stream As New MemoryStream()
            designerControl1.Report.Save(stream)

            Dim cadenasql As String = ""

            Dim Cadena_Conexion As String
            Cadena_Conexion = "Data Source=" & mi_Servidor & ";Initial Catalog=" & bdempresa _
                & ";Persist Security Info=True;User ID=" & usuario & ";Password=" & pass & ";Connect Timeout=40;Asynchronous Processing=true;" & _
                "Asynchronous Processing=true"

            '' Convert to byte[]

            Dim data As Byte() = stream.ToArray()

            Dim cn As New SqlConnection(Cadena_Conexion)

            cadenasql = ""
            ' With nuevo, the row is inserted only when the name is absent, so an existing
            ' template is never overwritten. Otherwise the statement inserts the row or updates
            ' archivo, logmod and fecmod.
            If nuevo Then

                cadenasql = "   IF NOT EXISTS (SELECT nombre_archivo FROM VenFormatos WHERE nombre_archivo=@nombre_archivo)"
                cadenasql = cadenasql + "  BEGIN "
                cadenasql = cadenasql + "      INSERT INTO VenFormatos(nombre_archivo,archivo,loging,fecing,logmod,fecmod)"
                cadenasql = cadenasql + "      VALUES(@nombre_archivo,@FileData,@login_id,GETDATE(),@login_id,GETDATE())"
                cadenasql = cadenasql + "  END"
            Else

                cadenasql = "   IF NOT EXISTS (SELECT nombre_archivo FROM VenFormatos WHERE nombre_archivo=@nombre_archivo)"
                cadenasql = cadenasql + "  BEGIN "
                cadenasql = cadenasql + "      INSERT INTO VenFormatos(nombre_archivo,archivo,loging,fecing,logmod,fecmod)"
                cadenasql = cadenasql + "      VALUES(@nombre_archivo,@FileData,@login_id,GETDATE(),@login_id,GETDATE())"
                cadenasql = cadenasql + "  END"
                cadenasql = cadenasql + "  ELSE"
                cadenasql = cadenasql + "  BEGIN"
                cadenasql = cadenasql + "     UPDATE VenFormatos"
                cadenasql = cadenasql + "     SET archivo = @FileData"
                cadenasql = cadenasql + "     , logmod= @login_id "
                cadenasql = cadenasql + "     , fecmod = GETDATE()"
                cadenasql = cadenasql + "     WHERE nombre_archivo=@nombre_archivo "
                cadenasql = cadenasql + "  END"

            End If

            Dim cmd As New SqlCommand(cadenasql, cn)
            cmd.Parameters.Clear()
            Select Case tipo
                Case 1
                    cmd.Parameters.Add(New SqlParameter("@nombre_archivo", "plantillacot"))
                Case 2
                    cmd.Parameters.Add(New SqlParameter("@nombre_archivo", "plantillaped"))
                Case 3
                    cmd.Parameters.Add(New SqlParameter("@nombre_archivo", "plantillavale"))
                Case 4
                    cmd.Parameters.Add(New SqlParameter("@nombre_archivo", iddoc))
                Case 5
                    cmd.Parameters.Add(New SqlParameter("@nombre_archivo", "plantillapresupuesto"))
                Case 6
                    cmd.Parameters.Add(New SqlParameter("@nombre_archivo", "plantillaComandasBoleta"))
                Case 7
                    cmd.Parameters.Add(New SqlParameter("@nombre_archivo", "plantillavalepagado"))
            End Select

            ' The current login_id is stamped as creator on insert and as modifier on both insert
            ' and update.
            cmd.Parameters.Add(New SqlParameter("@login_id", login_id))
            cmd.Parameters.Add(New SqlParameter("@FileData", data))

            cn.Open()
            ' The inner Finally closes the connection even when execution throws; the outer Catch
            ' then reports the error.
            Try
                cmd.ExecuteNonQuery()
            Finally
                cn.Close()
            End Try

        Catch ex As Exception
            MessageBox.Show(ex.ToString())
            result = False
        End Try
        Return result
    End Function
    ''' <summary>
    ''' If ReportChanged still equals the snapshot, the form hides and the close proceeds. Otherwise
    ''' the user chooses among three answers. Yes saves, and the close is cancelled if the save
    ''' fails. No hides the form and detaches the report without saving. Cancel keeps the designer
    ''' open.
    ''' </summary>
    Private Sub GlobalEvents_ClosingReportInDesigner(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If (designerControl1.Report Is Nothing) Then
            Return
        End If

        If fecha_cambio = designerControl1.Report.ReportChanged Then
            Me.Hide()
            e.Cancel = False
        Else
            Dim result As Integer = MdlVariables.Pregunta_Msgbox("¿Desea Guardar los Cambios?", "Confirmación")

            If result = DialogResult.Yes Then

                If Guardar_reporte(False) = True Then
                    e.Cancel = False
                Else
                    e.Cancel = True

                End If

            ElseIf result = DialogResult.No Then
                Me.Hide()
                designerControl1.Report = Nothing
            ElseIf result = DialogResult.Cancel Then
                e.Cancel = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Writes the designer's report to the path chosen in a save dialog; a cancelled dialog leaves
    ''' FileName empty and nothing is written.
    ''' </summary>
    Private Sub ButtonItem16_Click(sender As Object, e As EventArgs)
        Dim OpenCotizacion As New SaveFileDialog
        Dim result As DialogResult = OpenCotizacion.ShowDialog()

        If OpenCotizacion.FileName.ToString <> "" Then

            designerControl1.Report.Save(OpenCotizacion.FileName)

        End If
    End Sub


End Class
