' Hosts a Stimulsoft ribbon designer for the quotation print template, which is stored as a byte
' blob in the VenFormatos table under the name 'plantillacot'. On load, cargar_reporte reads that
' template. If no row exists, it offers to insert the default .mrt file from the Informes folder
' beside the executable and then reads again. It then registers quotation data and a variable
' before handing the report to the designer. The constructor hooks three global designer events,
' and Disposed removes them: loading is swallowed, saving writes back with an UPDATE, and closing
' compares ReportChanged with fecha_cambio to decide whether to ask about unsaved edits.
Imports Stimulsoft.Controls
Imports Stimulsoft.Report.Dictionary
Imports System.IO
Imports Stimulsoft.Report.Design
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports Stimulsoft.Report
Public Class FrmDiseñaCot2
    Dim preguntar As Boolean = False
    ''' <summary>
    ''' Snapshot of the report's ReportChanged value, taken in cargar_reporte and after each
    ''' successful save; a different current value at close counts as unsaved changes.
    ''' </summary>
    Dim fecha_cambio As Date
    ''' <summary>
    ''' Created in cargar_reporte and used there only to supply the dataset registered with the
    ''' report.
    ''' </summary>
    Dim Cotizacion As ClsPedido
    Sub New()

        ' This call is required by designer.
        InitializeComponent()

        ' These are process-wide StiOptions events, not events of this control, so
        ' FrmDiseñaCot2_Disposed must remove the same three handlers.
        AddHandler StiOptions.Engine.GlobalEvents.SavingReportInDesigner, AddressOf GlobalEvents_SavingReportInDesigner ' Agrega este evento
        AddHandler StiOptions.Engine.GlobalEvents.LoadingReportInDesigner, AddressOf GlobalEvents_LoadingReportInDesigner
        AddHandler StiOptions.Engine.GlobalEvents.ClosingDesigner, AddressOf GlobalEvents_ClosingReportInDesigner 'Agrega Evento de Cierre
    End Sub
    ''' <summary>
    ''' Returns Nothing when the row is missing; other errors are raised. cargar_reporte takes Nothing to
    ''' mean there is no stored template.
    ''' </summary>
    Private Function Obtener_Reporte() As StiReport
        Dim id_implicita As Integer = 1
        Dim rep As New StiReport

        Try
            Dim Str_Conexion As String = "Data Source=" & mi_Servidor & ";" & _
                 "Initial Catalog=" & bdempresa & ";" & _
                 "Persist Security Info=True;" & _
                 "User ID=" & usuario & ";Password=" & pass & ";Connect Timeout=40"
            Dim db As New SqlConnection(Str_Conexion)
            ' Rows are chosen by the fixed name 'plantillacot'; if several match, only the first
            ' is loaded.
            Dim cmd As New SqlDataAdapter("Select nombre_archivo,archivo FROM VenFormatos WHERE nombre_archivo= 'plantillacot'", db)
            Dim dsArchivos As New DataSet
            cmd.Fill(dsArchivos, "Archivos")

            ' With no matching row there is no stored template.
            If dsArchivos.Tables("Archivos").Rows.Count = 0 Then Return Nothing
            ' The archivo column holds the serialized report bytes, which rep.Load parses back
            ' into a report.
            Dim img As Byte() = CType(dsArchivos.Tables("Archivos").Rows(0).Item("archivo"), Byte())
            rep.Load(img)
            Return rep

        Catch ex As Exception
            ' The exception is rethrown unchanged; cargar_reporte shows it and closes the form.
            Throw

        End Try

    End Function

    Private Sub GlobalEvents_LoadingReportInDesigner(ByVal sender As Object, ByVal e As StiLoadingObjectEventArgs)
        ' Marking the request processed without loading anything keeps the designer from opening
        ' other files in place of the stored template.
        e.Processed = True
    End Sub

    Private Sub GlobalEvents_SavingReportInDesigner(ByVal sender As Object, ByVal e As StiSavingObjectEventArgs)
        If StiRibbonDesignerControl1.Report Is Nothing Then Exit Sub
        ' Processed stops the designer's own save, so the report goes only to the database.
        ' fecha_cambio moves only on success, so a failed save still counts as unsaved at close.
        e.Processed = True
        If Guardar_reporte() Then fecha_cambio = StiRibbonDesignerControl1.Report.ReportChanged
        ' Agrega este codigo  
    End Sub
    ''' <summary>
    ''' Serializes Informes\CotizacionDefault.mrt into memory and inserts it as a new 'plantillacot'
    ''' row. Errors, such as a missing file, are only shown. Because True comes back in every case,
    ''' cargar_reporte judges success by reading the template again.
    ''' </summary>
    Private Function Restaurar_reporte() As Boolean
        Dim grabo As Boolean = True
        Try


            Dim directorio As String

            directorio = My.Application.Info.DirectoryPath
            directorio = Path.Combine(directorio, "Informes")
            directorio = Path.Combine(directorio, "CotizacionDefault.mrt")
            Dim rep As New StiReport
            rep.Load(directorio)
            Dim ms As New MemoryStream


            rep.Save(ms)
            Dim Str_Conexion As String = "Data Source=" & mi_Servidor & ";" & _
                               "Initial Catalog=" & bdempresa & ";" & _
                               "Persist Security Info=True;" & _
                               "User ID=" & usuario & ";Password=" & pass & ";Connect Timeout=40;Asynchronous Processing=true;Asynchronous Processing=true"
            Dim array(ms.Length - 1) As Byte
            Dim Buffer() As Byte

            ' ToArray copies the whole stream content whatever the current position, so no rewind
            ' is needed after Save.
            array = ms.ToArray
            Buffer = ms.ToArray
            Using cn As New SqlConnection(Str_Conexion)
            Dim sSQL As String = "insert into VenFormatos (nombre_archivo,archivo) values(@nombre, @FileData)"
            Dim cmd As New SqlCommand(sSQL, cn)
            Dim objParam As SqlParameter = New SqlParameter("@nombre", "plantillacot")
            cmd.Parameters.Add(objParam)
            Dim objParam1 As SqlParameter = New SqlParameter("@FileData", Buffer)
            cmd.Parameters.Add(objParam1)

            cn.Open() 'Open the connection
            Dim p As Integer = 0
            Dim res As IAsyncResult = cmd.BeginExecuteNonQuery 'execution asynchronously 
            ' The loop polls until the command finishes; EndExecuteNonQuery then raises any SQL
            ' error into the Catch.
            While Not (res.IsCompleted) 'the while loop will ending by end false
            End While
            cmd.EndExecuteNonQuery(res)
            cn.Close()
            End Using


        Catch ex As Exception

            MessageBox.Show(ex.ToString)


        End Try
        Return grabo

    End Function

    ''' <summary>
    ''' Writes the designer's report over the stored template. Errors are shown and False is
    ''' returned.
    ''' </summary>
    Private Function Guardar_reporte() As Boolean
        ' Stays False unless EndExecuteNonQuery returns without error, which is what the save and
        ' close handlers test.
        Dim grabo As Boolean = False
        Try


            Dim ms As New MemoryStream


            StiRibbonDesignerControl1.Report.Save(ms)
            Dim Str_Conexion As String = "Data Source=" & mi_Servidor & ";" & _
                               "Initial Catalog=" & bdempresa & ";" & _
                               "Persist Security Info=True;" & _
                               "User ID=" & usuario & ";Password=" & pass & ";Connect Timeout=40;Asynchronous Processing=true;Asynchronous Processing=true"
            Dim array(ms.Length - 1) As Byte
            Dim Buffer() As Byte

            array = ms.ToArray
            Buffer = ms.ToArray
            Using cn As New SqlConnection(Str_Conexion)
            Dim sSQL As String = "insert into Archivos (nombre_archivo,archivo) values(@nombre, @FileData)"
            ' This UPDATE replaces the INSERT text assigned just above, so only the UPDATE runs;
            ' it overwrites every row named 'plantillacot'.
            sSQL = "UPDATE VenFormatos  SET nombre_archivo = @nombre, archivo  = @FileData  WHERE nombre_archivo= 'plantillacot'"
            Dim cmd As New SqlCommand(sSQL, cn)
            Dim objParam As SqlParameter = New SqlParameter("@nombre", "plantillacot")
            cmd.Parameters.Add(objParam)
            Dim objParam1 As SqlParameter = New SqlParameter("@FileData", Buffer)
            cmd.Parameters.Add(objParam1)

            cn.Open() 'Open the connection
            Dim p As Integer = 0
            Dim res As IAsyncResult = cmd.BeginExecuteNonQuery 'execution asynchronously 
            While Not (res.IsCompleted) 'the while loop will ending by end false
            End While
            cmd.EndExecuteNonQuery(res)
            grabo = True
            cn.Close()
            End Using


        Catch ex As Exception

            MessageBox.Show(ex.ToString)


        End Try
        Return grabo

    End Function

    Private Sub designerControl1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Order matters: fetch or restore the template, set preview mode, add data and the variable,
    ''' snapshot fecha_cambio, and only then give the report to the designer.
    ''' </summary>
    Public Sub cargar_reporte()
        Cotizacion = New ClsPedido(StrCon)
        Me.Text = "Diseñador de Cotización"

        Dim rep As New StiReport
        Try
            rep = Obtener_Reporte()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Me.Close()
            Exit Sub
        End Try
        ' With no stored template, No closes the form. Yes inserts the default and reads again; if
        ' that read fails or still finds nothing, rep remains Nothing and the form closes.
        If IsNothing(rep) Then
            Dim resp As Integer
            resp = PreguntaSimple_Msgbox("No existe Formato desea Restaurar uno por default", "Confirmación", MessageBoxIcon.Warning)

            If resp = MsgBoxResult.Yes Then
                Restaurar_reporte()
                Try
                    rep = Obtener_Reporte()
                Catch ex As Exception
                    MessageBox.Show(ex.ToString)
                End Try
                If IsNothing(rep) Then
                    Me.Close()
                    Exit Sub
                End If
            Else
                Me.Close()
                Exit Sub
            End If

        End If
        rep.PreviewMode = Stimulsoft.Report.StiPreviewMode.StandardAndDotMatrix

        Dim strfiltro As String = ""

        Dim ds_1 As New DataSet
        ' RegData registers this dataset's tables with the report, so the designer has fields to
        ' bind against.
        ds_1 = Cotizacion.Ds_Plantilla(1, 1, 1, 0)

        ' Adds an Integer variable Ocultar_Totales in the Opciones category with initial value 0,
        ' so the template can reference it while being designed.
        rep.Dictionary.Variables.Add(New StiVariable("Opciones", "Ocultar_Totales", GetType(Integer), CType(0, String), False))


        rep.RegData(ds_1)
        ' Taken just before the designer receives the report, so the close check compares against
        ' this loaded state.
        fecha_cambio = rep.ReportChanged
        rep.ReportName = "Cotizacion"
        StiRibbonDesignerControl1.Report = rep
        StiRibbonDesignerControl1.Show()
    End Sub
    Private Sub FrmDiseñaCot2_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        RemoveHandler StiOptions.Engine.GlobalEvents.SavingReportInDesigner, AddressOf GlobalEvents_SavingReportInDesigner
        RemoveHandler StiOptions.Engine.GlobalEvents.LoadingReportInDesigner, AddressOf GlobalEvents_LoadingReportInDesigner
        RemoveHandler StiOptions.Engine.GlobalEvents.ClosingDesigner, AddressOf GlobalEvents_ClosingReportInDesigner
    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Showing first makes the form visible behind any confirmation prompt that cargar_reporte
        ' raises before it may close the form.
        Me.Show()
        cargar_reporte()



    End Sub

    Private Sub GlobalEvents_ClosingReportInDesigner(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        If StiRibbonDesignerControl1.Report Is Nothing Then Exit Sub
        ' When nothing changed since load or the last save, the designer closes without asking.
        If fecha_cambio = StiRibbonDesignerControl1.Report.ReportChanged Then   ' ------ El parámetro "e" contiene una propiedad cancelar ------
            e.Cancel = False    ' ------ Si usted establece este parámetro a verdadero, el evento será cancelado ------
        Else
            Dim resultado = Pregunta_Msgbox("¿Desea Guardar los Cambios?", "Confirmación")

            Select Case resultado
                Case MsgBoxResult.Yes
                    ' A failed save keeps the designer open, so edits are not lost.
                    If Not Guardar_reporte() Then e.Cancel = True
                    ' Si
                Case MsgBoxResult.Cancel
                    ' Cancel keeps the designer open. Yes saves and then lets it close, unless the
                    ' save fails.
                    e.Cancel = True
                    ' Cancelar
                Case MsgBoxResult.No
                    e.Cancel = False
                    ' No
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Writes the current report to the chosen path; a cancelled dialog leaves FileName empty, so
    ''' nothing is written.
    ''' </summary>
    Private Sub ButtonItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sdl As New SaveFileDialog
        Dim r As DialogResult = sdl.ShowDialog
        If Not sdl.FileName.ToString = "" Then
            StiRibbonDesignerControl1.Report.Save(sdl.FileName)

        End If
    End Sub
End Class
