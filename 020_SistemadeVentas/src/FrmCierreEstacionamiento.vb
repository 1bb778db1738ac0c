' Prints a daily parking closing report for one cash register and operator. On load, the form
' reads the default register and branch from an INI file, looks up the register's description,
' sets the date to today and fills the operator list from that day's parking movements. Changing
' the date reloads the operator list and keeps the previous choice if it still exists. Printing
' loads a Stimulsoft report, points its first database at the configured server, fills its
' parameters from the form fields and shows it in a viewer. The load path writes the register and
' branch fields that printing reads.
Imports System.IO
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary

Public Class FrmCierreEstacionamiento

    ' -----------------------------------------------
    ' PUNTO DE VENTA - COMPLEMENTO DE INFORMES
    ' -----------------------------------------------
    ' Permite imprimir un extracto del movimiento de estacionamiento
    ' -----------------------------------------------

    Dim cajaDefault As Integer = 1
    Dim sucursalDefault As Integer = 0
    ''' <summary>
    ''' Holds the register description for the report; it falls back to the register code as text
    ''' when the lookup finds nothing.
    ''' </summary>
    Dim nombreCaja As String = ""

    ''' <summary>
    ''' Together these cover the whole day from one second past midnight; they are passed to the
    ''' report as strings.
    ''' </summary>
    Const HORA_DESDE As String = "00:00:01"
    Const HORA_HASTA As String = "23:59:59"
    Const UNIDAD_NEGOCIO As Integer = 0
    Const TODOS As String = "TODOS"

    ' INFORME
    Const TITULO As String = "Cierre Estacionamiento"
    Const NOMBRE_INFORME As String = "VenEstComplementario"

    Private Sub FrmCierreEstacionamiento_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LblNombreFantasia.Text = "<b>" + FrmMenuPrincipal.unRegistro.nombrefantasia.ToUpper + "</b>"
        CargaParametrosPuntoVenta()
        ' If the value actually changes, ValueChanged also reloads operators; the explicit call
        ' below covers the case where the date was already today.
        DtpFecha.Value = Now
        CargarOperadores()

    End Sub

    Private Sub CargaParametrosPuntoVenta()

        Try

            Dim oArc As New CIniClass
            oArc.Archivo = dirini

            ' The third argument is the value used when the key is absent; the result is converted
            ' to Integer on assignment, and a failed conversion is logged while the field keeps
            ' its earlier value.
            cajaDefault = oArc.LeeIni("PUNTO VENTA", "CAJA_DEFAULT", "1")
            sucursalDefault = oArc.LeeIni("PUNTO VENTA", "LOCAL_DEFAULT", "0")

        Catch ex As Exception
            Log(dirdellog, String.Format("ERROR - '{0}'", "al leer parametros de punto de venta " & ex.Message), Me.Name + " " + ex.StackTrace.ToString, False, MessageBoxIcon.Exclamation, "Alerta", False)

        End Try

        ' Leer nombre de la caja
        LeerNombreCaja()

    End Sub

    Private Sub LeerNombreCaja()

        ' Preset fallback: register 3 with no matching row is shown as "3".
        nombreCaja = cajaDefault.ToString

        Try

            Dim sql As String =
                "SELECT descripcion FROM pvtCajas WHERE codigo = @caja AND sucursal = @suc"

            Using cnn = New SqlClient.SqlConnection(StrCon)
                Using MyCommand As New SqlClient.SqlCommand(sql, cnn)

                    ' PARAMETROS
                    MyCommand.Parameters.Add("@caja", SqlDbType.Int).Value = cajaDefault
                    MyCommand.Parameters.Add("@suc", SqlDbType.Int).Value = sucursalDefault

                    cnn.Open()

                    Dim d = MyCommand.ExecuteScalar

                    If d IsNot Nothing Then
                        If Not Convert.IsDBNull(d) Then
                            ' A missing row, NULL or blank description all leave the fallback in
                            ' place.
                            If Not d.ToString.Trim = "" Then nombreCaja = d.ToString.Trim
                        End If
                    End If

                End Using
            End Using

        Catch ex As Exception
            Log(dirdellog, String.Format("ERROR - '{0}'", "al leer el nombre de la caja " & ex.Message), Me.Name + " " + ex.StackTrace.ToString, False, MessageBoxIcon.Exclamation, "Alerta", False)

        End Try

    End Sub

    Private Sub CargarOperadores()

        Dim operadorActual As String = TODOS
        ' Remembered before the list is cleared so it can be restored after reloading.
        If CmbOperador.SelectedIndex >= 0 Then operadorActual = CmbOperador.Text

        CmbOperador.BeginUpdate()

        Try

            CmbOperador.Items.Clear()
            CmbOperador.Items.Add(TODOS)

            ' Leer operadores usuarioEnt y usuarioSal
            Dim strSqlOpe As String = ""
            strSqlOpe += " SELECT DISTINCT LTRIM(RTRIM(usuarioEnt)) AS operador FROM venEstacionamiento "
            ' The range runs from midnight of the chosen date up to, but not including, midnight
            ' of the next day. Entries are matched on entrada and exits on salida, so an operator
            ' appears if they checked vehicles in or out that day.
            strSqlOpe += " WHERE entrada >= @d AND entrada < DATEADD(DAY,1,@d) AND ISNULL(usuarioEnt,'') <> '' "
            ' UNION also removes duplicates across both halves, so someone who did both appears
            ' once; ORDER BY sorts the combined result.
            strSqlOpe += " UNION "
            strSqlOpe += " SELECT DISTINCT LTRIM(RTRIM(usuarioSal)) AS operador FROM venEstacionamiento "
            strSqlOpe += " WHERE salida >= @d AND salida < DATEADD(DAY,1,@d) AND ISNULL(usuarioSal,'') <> '' "
            strSqlOpe += " ORDER BY operador "

            Using cnn = New SqlClient.SqlConnection(StrCon)
                Using MyCommand As New SqlClient.SqlCommand(strSqlOpe, cnn)

                    ' PARAMETROS
                    Dim dDesde = DtpFecha.Value.Date
                    ' SqlDbType.Date drops any time of day, making @d midnight of the selected
                    ' date.
                    MyCommand.Parameters.Add("@d", SqlDbType.Date).Value = dDesde

                    cnn.Open()

                    Using reader As SqlClient.SqlDataReader = MyCommand.ExecuteReader
                        While reader.Read
                            If Not reader.IsDBNull(0) Then CmbOperador.Items.Add(reader.GetString(0))
                        End While
                    End Using

                End Using
            End Using

        Catch ex As Exception
            Log(dirdellog, String.Format("ERROR - '{0}'", "al cargar operadores " & ex.Message), Me.Name + " " + ex.StackTrace.ToString, False, MessageBoxIcon.Exclamation, "Alerta", False)

        Finally

            Dim indexOperadorActual As Integer = CmbOperador.Items.IndexOf(operadorActual)
            If indexOperadorActual < 0 Then indexOperadorActual = 0
            CmbOperador.SelectedIndex = indexOperadorActual
            CmbOperador.EndUpdate()

        End Try

    End Sub

    ' COMBOS

    Private Sub DtpFecha_ValueChanged(sender As Object, e As EventArgs) Handles DtpFecha.ValueChanged
        CargarOperadores()
    End Sub

    ' IMPRESION

    Private Sub BtnImprimir_Click(sender As Object, e As EventArgs) Handles BtnImprimir.Click
        Imprimir()
    End Sub

    Private Sub Imprimir()

        Try

            ' Built from global settings and written over whatever connection the report was saved
            ' with.
            Dim strCnxDesign As String = "Data Source=" + mi_Servidor + ";Initial Catalog=" + bdempresa + ";Persist Security Info=True;User ID=" + usuario + ";Password=" + pass + ";Connect Timeout=100"
            Dim dirInformes = Path.Combine(My.Application.Info.DirectoryPath, "Informes")
            Dim rutaInforme = Path.Combine(dirInformes, NOMBRE_INFORME & ".dll")
            ' A precompiled .dll is preferred; the .mrt template is the fallback and must be
            ' compiled after loading.
            If Not File.Exists(rutaInforme) Then rutaInforme = Path.Combine(dirInformes, NOMBRE_INFORME & ".mrt")

            If Not File.Exists(rutaInforme) Then
                Alerta_Msgbox("No se encontró el informe " + NOMBRE_INFORME + " en " + dirInformes, TITULO)
                Exit Sub
            End If

            Dim report As New StiReport
            If rutaInforme.ToLower.EndsWith(".dll") Then
                ' Replaces the empty report created above with the one from the assembly.
                report = StiReport.GetReportFromAssembly(rutaInforme, False)
            Else
                report.Load(rutaInforme)
                report.Compile()
            End If

            ' FUENTE DE DATOS
            Dim dataconnection As StiSqlDatabase = CType(report.Dictionary.Databases(0), StiSqlDatabase)
            dataconnection.ConnectionString = strCnxDesign

            ' PARAMETROS
            If TypeOf report("RutEmpresa") Is String Then
                report("RutEmpresa") = rutempresa
            Else
                report("RutEmpresa") = CInt(rutempresa)
            End If

            report("Fecha") = DtpFecha.Value.Date
            report("HoraDesde") = HORA_DESDE
            report("HoraHasta") = HORA_HASTA
            report("Caja") = nombreCaja
            report("Sucursal") = sucursalDefault
            report("UnidadNegocio") = UNIDAD_NEGOCIO
            report("Operador") = CmbOperador.Text


            report.ReportName = TITULO

            ' Prevents the viewer from prompting for the parameters just set.
            report.RequestParameters = False
            report.Render()

            Dim visor As New FrmVisorStimulsoft
            visor.StiViewerControl1.Localize()

            visor.Text = TITULO
            visor.StiViewerControl1.Zoom = 0.91
            visor.StiViewerControl1.Report = report
            visor.Show()

        Catch ex As Exception
            ' Failures here are shown to the user instead of written to the log as in the loaders.
            Alerta_Msgbox(ex.Message, "Alerta")

        End Try

    End Sub

End Class
