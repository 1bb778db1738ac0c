' Turns weighing-scale vouchers into sales orders through three background loops that share this
' form's fields. BackgroundWorker2 reads semicolon-separated text exports, keeps each voucher
' whose header total matches the sum of its lines, and writes it as an XML file into the Vales
' folder. BackgroundWorker1 polls that folder and passes each XML DataSet to GuardarNP, which
' saves header, lines and voucher record while holding a row in a shared folio lock table; the
' file is deleted only when GuardarNP returns True. BackgroundWorker3 drives an external tool for
' each scale address to read two data files, loads their records through stored procedures,
' converts them, and sends delete commands for vouchers that already have an order. The workers
' report through ProgressChanged handlers, which update the grids on the UI thread.
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Xml
Imports System.Drawing.Color
Imports System.Timers
Imports System.ComponentModel
Imports System.IO
Imports System.IO.Ports
Imports PrixusUtiles.GlobalSettings
Imports PrixusUtiles
Imports DevComponents.DotNetBar.SuperGrid
Imports System.Runtime.CompilerServices
Imports Impresion.Core


Public Class FrmRescateVales
    ''' <summary>
    ''' Single order object built once per BackgroundWorker1 run. GuardarNP fills its header
    ''' properties and saves them, then overwrites the same properties for each detail line, so
    ''' every line value is assigned again before each Grabar_Detalle.
    ''' </summary>
    Private Pedidos As ClsPedido
    ''' <summary>
    ''' Article lookup reused for every line: LeerBus loads an article by PLU and, when it returns
    ''' True, nomart, codbus and imp_adi hold that article's values until the next lookup.
    ''' </summary>
    Dim unarticulo As Articulos
    ''' <summary>
    ''' Date of the last voucher GuardarNP stored; ProgressChanged shows it when the voucher's XML
    ''' file could not be deleted.
    ''' </summary>
    Dim fecvale As Date
    ''' <summary>
    ''' Number of the voucher in progress. It is set at the start of GuardarNP before any check, so
    ''' the catch-all log in BackgroundWorker1 and the ProgressChanged handler report the last
    ''' voucher attempted, whether or not it was saved.
    ''' </summary>
    Dim numvale As Long
    ''' <summary>
    ''' Holds the two-character scale id as a string. It and xmlname are set just before GuardarNP
    ''' and read inside it.
    ''' </summary>
    Dim idbalanza
    Private Ini As CIniClass
    ''' <summary>
    ''' Local code read from the ini file by each worker. GuardarNP converts it with CInt, so a
    ''' non-numeric value raises inside GuardarNP and is logged with code 3.
    ''' </summary>
    Private mi_Local As String
    Private mi_bodega As String
    Dim xmlname As String
    Dim folionp As String
    Dim parametrosver As ParametrosVen
    ''' <summary>
    ''' Cost-unit code from the ini file, copied to Pedidos.costo for every order.
    ''' </summary>
    Private UniNeg As String
    Private CmbVendedores As String
    Private unImpAdi As ClsImpuestos
    ''' <summary>
    ''' When the ini value is 1, BackgroundWorker1 starts the capture program if no process of that
    ''' name is running.
    ''' </summary>
    Private digicom As Integer

    ''' <summary>
    ''' Host name of the first other session found holding a folio lock row; EstadoBloqueo fills it
    ''' and Bloqueado writes it to the log when it gives up.
    ''' </summary>
    Dim hostuso As String
    ''' <summary>
    ''' The current process. Its Id, together with the host name, identifies this instance's rows in
    ''' the lock table and keeps them out of the lock check.
    ''' </summary>
    Dim Miproceso As Process = Process.GetCurrentProcess
    Dim host As String = System.Net.Dns.GetHostName
    Dim listavales As New List(Of String)
    Private _bd As BD
    Dim leyendo As Boolean = False
    Dim enviando As Boolean = True
    ''' <summary>
    ''' Path of the external program that enviaComando launches for each scale command.
    ''' </summary>
    Dim tws As String = "C:\TWS\TWS.exe"
    ''' <summary>
    ''' Per-scale state for BackgroundWorker3, one row per line of ip.txt. idprocesoE and idprocesoD
    ''' hold 0 before a read is launched, the tool's process id while it runs, and -1 after it has
    ''' exited.
    ''' </summary>
    Dim table As New DataTable
    Dim tableError As New DataTable
    Dim Encabezado As New DataTable
    Dim Detalle As New DataTable
    Dim dellevaledt As New DataTable("DetalleVale")
    Dim productodt As New DataTable("Producto")
    Dim dsxml As New DataSet
    ''' <summary>
    ''' Root folder under which enviaComando builds VALES\&lt;ip&gt; for reads and
    ''' VALES\TEMP\&lt;ip&gt;\... for deletes, and where BackgroundWorker3 looks for the .DAT files.
    ''' </summary>
    Dim carpetaBalanza As String = "C:\TWS\"


    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Log(dirdellog, "", False, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
        ColumnCodigoError.Visible = False
        DataGridViewX1.AllowUserToAddRows = False

        GeneraGrid()
    End Sub

    Private Sub DataGridViewX1_RowsAdded(sender As System.Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs)
        ' Sets the row at e.RowIndex to 48 pixels, the same height as the fixed button image size
        ' used in X1Country_BeforeCellPaint.
        DataGridViewX1.Rows(e.RowIndex).Height = 48
    End Sub

    Private Sub X1Country_BeforeCellPaint(sender As Object, e As DevComponents.DotNetBar.Controls.BeforeCellPaintEventArgs)
        ' Column 0's button loses its image and gets gray and yellow default cell colors; every
        ' other button column shows its image at a fixed 96 by 48 on the left, with left-aligned
        ' text and no spacing. Both branches act only when sender is a DataGridViewButtonXColumn;
        ' for any other sender TryCast gives Nothing and nothing changes.
        If e.ColumnIndex = 0 Then
            Dim button = TryCast(sender, DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn)
            If button IsNot Nothing Then
                ' This allows you to change how the button looks after painting the Image (post-processing)

                button.Image = Nothing
                button.ColorTable = CType(0, DevComponents.DotNetBar.eButtonColor)

                CType(button, DataGridViewButtonColumn).DefaultCellStyle.BackColor = Color.Gray
                CType(button, DataGridViewButtonColumn).DefaultCellStyle.ForeColor = Color.Yellow
            End If
        Else

            Dim Button = TryCast(sender, DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn)
            If Button IsNot Nothing Then
                Button.PressedImage = Nothing
                Button.ImagePosition = DevComponents.DotNetBar.eImagePosition.Left
                Button.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
                Button.ImageFixedSize = New Size(96, 48)
                Button.ImageTextSpacing = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records this instance as holder of the folio lock: one row per company, host name and
    ''' process id, written only if that triple is not already present, with origen 1. Any exception
    ''' is caught and ignored, so GuardarNP goes on whether or not the row was written.
    ''' </summary>
    Public Function Insertar_Bloqueo()
        Try
            Dim sql As String = ""
            sql = "  IF NOT EXISTS (SELECT id_log FROM PRIXUS.dbo.BloqueoFoliosCot"
            sql += " WHERE empresa=@empresa AND hostname=@hostname AND hostprocess=@hostprocess)"
            sql += " BEGIN INSERT INTO PRIXUS.dbo.BloqueoFoliosCot "
            sql += " (empresa,hostname,hostprocess,login_id,origen) "
            sql += "  VALUES (@empresa,@hostname, @hostprocess,@login_id,@origen)"
            sql += " END"
            Dim host As String = System.Net.Dns.GetHostName

            Using cn As New SqlConnection(StrCon)
                Dim cmd As New SqlCommand(sql, cn)

                cmd.Parameters.AddWithValue("@empresa", rutempresa)
                cmd.Parameters.AddWithValue("@hostname", host)
                cmd.Parameters.AddWithValue("@hostprocess", Miproceso.Id)
                cmd.Parameters.AddWithValue("@origen", 1)
                cmd.Parameters.AddWithValue("@login_id", login_id)
                cn.Open()
                ' The IF NOT EXISTS batch makes repeated calls from the same process insert at
                ' most one row; the scalar result is not read.
                cmd.ExecuteScalar()
            End Using

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Waits for other instances to release the folio lock by calling EstadoBloqueo every 50 ms,
    ''' pumping messages between polls. It returns False as soon as EstadoBloqueo reports no holder,
    ''' and True after 20 polls that still find one, so GuardarNP waits at least about one second
    ''' before it gives up. Example: a holder that disappears after the seventh poll ends the wait
    ''' after roughly 350 ms with False.
    ''' </summary>
    Public Function Bloqueado() As Boolean
        Const valor As Integer = 50
        Dim intervalos As Integer = 0
        Bloqueado = True
        While EstadoBloqueo()
            Thread.Sleep(valor)
            Application.DoEvents()
            intervalos += 1
            If intervalos = 20 Then
                Log(dirdellog, "Error Captura Vales – ", "Imposible Obtener Folio - Equipo en Uso Limit Intentos " & hostuso, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
                Bloqueado = True
                Exit Function
            End If

        End While
        Bloqueado = False
    End Function

    ''' <summary>
    ''' Reports whether another live session holds the lock. Lock rows are joined to the server's
    ''' session list by host name and process id, so rows left by a process that is no longer
    ''' connected to the company database do not count. A row is ignored when either its host name
    ''' or its process id equals this instance's. Any exception returns True, which Bloqueado treats
    ''' as held and keeps polling.
    ''' </summary>
    Public Function EstadoBloqueo() As Boolean
        Try
            EstadoBloqueo = False
            Dim sql As String = ""
            sql += " SELECT PRIXUS.dbo.BloqueoFoliosCot.id_log,a.hostname"
            sql += " FROM sys.sysprocesses AS a INNER JOIN "
            sql += " sys.sysdatabases AS b ON a.dbid = b.dbid INNER JOIN PRIXUS.dbo.BloqueoFoliosCot "
            sql += " ON a.hostname = PRIXUS.dbo.BloqueoFoliosCot.hostname AND a.hostprocess = PRIXUS.dbo.BloqueoFoliosCot.hostprocess"
            ' The company database is matched by its upper-cased name, which must equal the prefix
            ' plus rutempresa built below; the LIKE clause also limits it to names containing that
            ' prefix.
            sql += " WHERE   UPPER(b.name)=@empresa"
            sql += " AND    (b.name LIKE N'%PRIXUS_%')"
            sql += " AND    (a.hostname <> @hostname AND a.hostprocess <> @hostprocess)"
            Using cn As New SqlConnection(StrCon)
                Dim cmd As New SqlCommand(sql, cn)

                cmd.Parameters.AddWithValue("@empresa", "PRIXUS_" & rutempresa)
                cmd.Parameters.AddWithValue("@hostname", host)
                cmd.Parameters.AddWithValue("@hostprocess", Miproceso.Id)
                cn.Open()
                Dim tabla As New DataTable
                tabla.Load(cmd.ExecuteReader)
                If tabla.Rows.Count > 0 Then
                    ' Keeps the first holder's host name for the log line in Bloqueado.
                    hostuso = tabla.Rows(0).Item("hostname").ToString
                    Return True
                End If
                cn.Close()
            End Using

        Catch ex As Exception
            EstadoBloqueo = True
        End Try
    End Function

    ''' <summary>
    ''' Removes every lock row for this company and host name, whatever its process id, so it also
    ''' clears rows left by earlier processes on the same machine. GuardarNP calls it first and
    ''' again in Finally, so each voucher attempt starts and ends by clearing this host's rows.
    ''' Errors are swallowed.
    ''' </summary>
    Public Function Eliminar_Bloqueos()
        Try
            Dim sql As String = ""
            sql = "  DELETE [PRIXUS].[dbo].[BloqueoFoliosCot] "
            sql += " WHERE empresa=@empresa AND hostname=@hostname"
            Using cn As New SqlConnection(StrCon)
                Dim cmd As New SqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@empresa", rutempresa)
                cmd.Parameters.AddWithValue("@hostname", host)
                cmd.Parameters.AddWithValue("@login_id", login_id)
                cn.Open()
                cmd.ExecuteScalar()
                cn.Close()

            End Using

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Saves one voucher as a sales order under the shared folio lock. Returns True when the
    ''' voucher record is stored at the end or was already recorded; any other outcome returns
    ''' False and the caller keeps the file.
    ''' </summary>
    Private Function GuardarNP(ds As DataSet, archivoxml As String) As Boolean
        Try
            ' Clears any lock row this host left behind before the voucher is examined; the lock
            ' is only taken again after the totals have been validated.
            Eliminar_Bloqueos()
            Dim dt As New DataTable
            ' The first table is the voucher header. An empty table raises here, which the Catch
            ' logs with code 3, and the function returns False.
            Dim dr As DataRow = ds.Tables(0).Rows(0)
            Dim flat As Boolean = False
            Dim neto As Double
            Dim vale As Long
            Dim codigob As String

            numvale = CType(dr("NroVale"), Long)
            ' FechayHora is read as ten digits in the form ddMMyyHHmm. Example "1503241430" gives
            ' day 15, month 3, year 24 and 14:30; New Date builds year 24 and AddYears(2000) moves
            ' it to 2024-03-15 14:30. A shorter string or an out-of-range part throws and is
            ' logged with code 3.
            Dim fecha As String = CStr(dr("FechayHora"))
            Dim dd = fecha.Substring(0, 2)
            Dim mm = fecha.Substring(2, 2)
            Dim aa = fecha.Substring(4, 2)
            Dim HH = fecha.Substring(6, 2)
            Dim min = fecha.Substring(8, 2)
            Dim dfecnp As Date = New Date(aa, mm, dd, HH, min, 0)
            dfecnp = dfecnp.AddYears(2000)
            If IsNumeric(numvale) AndAlso IsDate(dfecnp) Then
            Else
                Return False
            End If

            Dim numvaleci As Long = numvale
            ' A voucher already recorded for this number, date, local and scale is logged with
            ' code 4 and not saved again. True is returned so the caller deletes its file.
            If Pedidos.LeeVale(numvale, dfecnp, CInt(mi_Local), idbalanza) Then
                AgregaLog(4, numvaleci, "   FECHA :" & dfecnp.ToString & "   LOCAL :" & mi_Local & "    ID BALANZA :" & idbalanza)
                Return True
            End If

            ' The second table holds the product lines. It is scanned twice, once for totals and
            ' once to write lines, with the same filter both times.
            dt = ds.Tables(1)
            ' Header defaults are the same for every voucher; only the dates, seller, local, cost
            ' unit and warehouse vary. poriva, moneda and dir_despacho are assigned more than
            ' once, and the last assignment is the one in force when Grabar runs.
            Pedidos.coddoc = 2
            Pedidos.fecha_ingreso = dfecnp
            Pedidos.fechatermino = dfecnp
            Pedidos.FechaValidez = dfecnp
            Pedidos.cliente = 66666666
            Pedidos.cotizacion = 0
            Pedidos.orden_compra = 0
            Pedidos.sucursal = mi_Local
            Pedidos.contacto = 0
            Pedidos.dir_despacho = ""
            Pedidos.com_des = ""
            Pedidos.ciu_des = ""
            Pedidos.vendedor = CStr(dr("CodigoVendedor"))
            Pedidos.descuentoglo = 0
            Pedidos.poriva = 0
            Pedidos.poriva = 0
            Pedidos.plazoentrega = ""
            Pedidos.cod_articulo = ""
            Pedidos.cantidad = 0
            Pedidos.listaprecio = 0
            Pedidos.precio = 0
            Pedidos.moneda = 0
            Pedidos.forma_pago = 0
            Pedidos.cantidad_dias = 0
            Pedidos.comentarios = ""
            Pedidos.tasa = 0
            Pedidos.dir_despacho = 0
            Pedidos.analisis = 0
            Pedidos.codloc = mi_Local
            Pedidos.moneda = 1
            Pedidos.costo = UniNeg
            Pedidos.codbod = mi_bodega
            Pedidos.exento = 0
            Pedidos.mon_exento = 0
            Pedidos.mon_iva = 0
            Pedidos.totimpadi = 0
            Pedidos.tipoVenta = 0
            Pedidos.desde_cotizacion = 0
            Pedidos.origen = 2
            Pedidos.estado = 1

            Dim total As Long
            Dim netoVale As Decimal
            Dim iva As Decimal
            Dim pesototal As Decimal
            Dim dtotal As Decimal

            ' First pass, totals only. A line counts when its PLU is not null, Eliminado is 0 and
            ' LeerBus finds the article; every other line is left out of both the total and the
            ' order.
            For Each FilaVale As DataRow In dt.Rows
                codigob = ""
                neto = 0
                If Not IsDBNull(FilaVale("CodigoPLU")) Then
                    If Not IsNothing(FilaVale("CodigoPLU")) Then
                        If FilaVale("Eliminado") = 0 Then
                            Dim codplu As String = CStr(FilaVale("CodigoPLU"))
                            ' CInt normalises the PLU text before the lookup, e.g. "000123"
                            ' becomes "123". A non-numeric PLU throws and the voucher fails with
                            ' code 3.
                            codplu = CInt(codplu)
                            Dim res As Boolean = unarticulo.LeerBus(codplu, 0)
                            If res Then
                                ' A positive Peso marks a weighed line: the quantity is Peso/1000
                                ' and the amount is PrecioPorKilo times Peso divided by 1000,
                                ' rounded half away from zero. Example: Peso 250 and PrecioPorKilo
                                ' 5990 give quantity 0.25 and 1497500/1000 = 1497.5, rounded to
                                ' 1498. Otherwise Cantidad times PrecioPorKilo is added unrounded,
                                ' e.g. 3 × 1200 = 3600.
                                If FilaVale("Peso") > 0 Then
                                    Pedidos.cantidad = FilaVale("Peso") / 1000
                                    Dim totalfila As Long = FilaVale("PrecioPorKilo") * FilaVale("Peso")
                                    total += Math.Round(totalfila / 1000, 0, System.MidpointRounding.AwayFromZero)
                                Else
                                    Pedidos.cantidad = FilaVale("Cantidad")
                                    total += FilaVale("PrecioPorKilo") * FilaVale("Cantidad")
                                End If

                                ' dtotal adds the quantities of all counted lines, mixing
                                ' kilograms and units; it is only used to detect an empty voucher
                                ' and as the header quantity.
                                dtotal += Pedidos.cantidad

                            End If
                        End If
                    End If
                End If


            Next

            ' No counted quantity logs code 1 and a zero total logs code 2, and both can be logged
            ' for the same voucher. The file is then tried again on every pass of
            ' BackgroundWorker1, logging again each time.
            If dtotal = 0 Or total = 0 Then
                If dtotal = 0 Then
                    AgregaLog(1, numvaleci, "")
                End If
                If total = 0 Then
                    AgregaLog(2, numvaleci, "")
                End If
                Return False
            End If
            ' The lock is checked only after validation. If another instance still holds it when
            ' Bloqueado stops waiting, the voucher is left for a later pass and Finally still
            ' clears this host's rows.
            If Bloqueado() Then Return False

            ' The lock row is written before the last folio is read, so the read, increment and
            ' save below happen while other instances see this row and wait in Bloqueado.
            Insertar_Bloqueo()


            ' piva is the gross-to-net factor, e.g. moniva 19 gives 1.19. A gross total of 11900
            ' then gives netoVale 10000 and iva 1900.
            Dim piva As Decimal = ((CDbl(parametrosver.moniva) / 100) + 1)
            netoVale = total / piva
            iva = total - netoVale
            ' The header stores the gross total and the rounded VAT as strings, and the quantity
            ' and rate with '.' as decimal separator whatever the machine's culture.
            Pedidos.precio = CStr(Math.Round(total, 0))
            Pedidos.mon_iva = CStr(Math.Round(iva, 0))
            Pedidos.cantidad = dtotal.ToString.Replace(",", ".")
            Pedidos.poriva = parametrosver.moniva.ToString.Replace(",", ".")

            ' When the rounded VAT exceeds the net amount, which the formula above only gives for
            ' rates of about 100 or more, every readable property of Pedidos is written to the log
            ' as name = value pairs. Saving continues either way.
            If Pedidos.mon_iva > netoVale Then
                Dim unprops() As System.Reflection.PropertyInfo = Pedidos.GetType().GetProperties
                Log(dirdellog, "Vale Iva ", "", False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
                Dim texto As String

                For Each p In unprops
                    If p.CanRead Then
                        texto += p.Name & " = " & p.GetValue(Pedidos, Nothing) & " "
                    End If
                Next
                Log(dirdellog, texto, "", False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
            Else
            End If

            Dim ok As Boolean = False
            Dim intentos As Integer = 0
            Dim GoodIva As Boolean = False
            ' Each attempt reads the last document number and uses the next one as folio, so a
            ' retry reads the last number again instead of reusing the rejected one. Grabar
            ' failing with pkregistro False ends the loop without retry; failing with pkregistro
            ' True waits 200 ms and tries again. The count is checked after the folio read, so at
            ' most three saves run, attempts 0, 1 and 2, and the fourth entry returns False.
            While Not ok
                ' If UltimoDocto returns False, numdoc keeps whatever value the previous attempt
                ' or voucher left in it.
                If Pedidos.UltimoDocto Then
                    folionp = (CDbl(Pedidos.numdoc) + 1).ToString
                    Pedidos.numdoc = folionp
                End If
                If intentos >= 3 Then
                    Return False
                End If
                If Pedidos.Grabar(True, False, False, False) Then
                    ok = True
                    GoodIva = True
                    Exit While
                Else
                    If Pedidos.pkregistro = False Then
                        Exit While
                    End If
                    Thread.Sleep(200)
                    intentos += 1
                End If
            End While

            ' flat starts True from the saved header and then takes the result of the detail loop
            ' below.
            flat = GoodIva

            If Not GoodIva Then
                Return False
            End If


            ' Second pass writes one detail line per counted row, reusing Pedidos. numlin comes
            ' from NroItem, so line numbers keep the gaps of skipped or deleted items.
            For Each FilaVale As DataRow In dt.Rows
                codigob = ""
                neto = 0
                If Not IsDBNull(FilaVale("CodigoPLU")) Then
                    If Not IsNothing(FilaVale("CodigoPLU")) Then
                        If FilaVale("Eliminado") = 0 Then
                            Dim codplu As String = CStr(FilaVale("CodigoPLU"))
                            codplu = CInt(codplu)
                            Dim res As Boolean = unarticulo.LeerBus(codplu, 0)
                            If Not res Then Continue For
                            Pedidos.nomart = unarticulo.nomart
                            Pedidos.numlin = FilaVale("NroItem")
                            Pedidos.cod_articulo = unarticulo.codbus

                            If FilaVale("Peso") > 0 Then
                                Pedidos.cantidad = FilaVale("Peso") / 1000
                            Else
                                Pedidos.cantidad = FilaVale("Cantidad")
                            End If

                            Pedidos.cantidad = Pedidos.cantidad.ToString.Replace(",", ".")
                            ' preunibruto keeps the gross unit price from the file, and precio
                            ' becomes the net price rounded to four decimals. Example: 5990 with
                            ' piva 1.19 gives 5033.6134.
                            Pedidos.precio = FilaVale("PrecioPorKilo")
                            Pedidos.preunibruto = Pedidos.precio
                            Pedidos.precio = Math.Round(Pedidos.precio / CDbl(piva), 4)

                            Pedidos.precio = Pedidos.precio.ToString.Replace(",", ".")
                            ' Every per-line field is reset here because Pedidos still carries the
                            ' previous line's values; without these resets a line with no
                            ' additional tax would inherit tip_adicional and porcadicional from
                            ' the line before it.
                            Pedidos.porcdescuento = 0
                            Pedidos.descuento = 0
                            Pedidos.prelis = 0
                            Pedidos.glosa = ""
                            Pedidos.canalt = 0
                            Pedidos.porcadicional = 0
                            Pedidos.codcen = 0
                            Pedidos.codana = 0
                            Pedidos.adicional = 0
                            Pedidos.tip_adicional = 0
                            ' Line delivery and end dates are today's date, not the voucher date
                            ' used in the header.
                            Pedidos.fechaentrega = Now.Date
                            Pedidos.fechatermino = Now.Date
                            Pedidos.dirdes = ""


                            ' An additional tax applies when the article's imp_adi is numeric and
                            ' ClsImpuestos.Leer finds that code; its rate is then copied with '.'
                            ' as decimal separator.
                            If IsNumeric(unarticulo.imp_adi) Then
                                unImpAdi.codigo = CInt(unarticulo.imp_adi)
                                If unImpAdi.Leer Then
                                    Pedidos.tip_adicional = CInt(unarticulo.imp_adi)
                                    Pedidos.porcadicional = unImpAdi.valor.Replace(",", ".")
                                End If

                            End If

                            Pedidos.idlinea = NuevoIdLinea()

                            ' The first line that fails to save stops the loop with flat False,
                            ' which leads to the order being deleted below.
                            If Pedidos.Grabar_Detalle() Then
                                flat = True
                            Else
                                flat = False
                                Exit For
                            End If
                        End If
                    End If
                End If

            Next

            If flat Then
                Pedidos.precio = CStr(total)
                ' The barcode is idbalanza, the voucher number padded to 4 digits and the total
                ' padded to 6, followed by the check digit. Example: idbalanza "07", numvale 45
                ' and total 3600 give "070045003600", ChecksumEAN13 returns 9, so the code is
                ' "0700450036009". PadLeft never cuts, so a number above 9999 or a total above
                ' 999999 makes a longer string, and the check digit still comes from its first
                ' twelve characters only.
                Dim codigobarra As String = idbalanza & numvale.ToString.PadLeft(4, "0"c) & total.ToString.PadLeft(6, "0"c)
                codigobarra &= ChecksumEAN13(codigobarra)
                ' A stored voucher row makes GuardarNP return True, and that is what lets the
                ' caller delete the XML file.
                If Pedidos.Grabar_vALE(numvale, dfecnp, idbalanza, xmlname, CInt(mi_Local), codigobarra) Then
                    vale = numvale
                    ' fecvale changes only after a voucher record is stored.
                    fecvale = dfecnp
                    GuardarNP = True
                Else
                    GuardarNP = False
                End If

            End If
            ' A detail line or the voucher record that failed after the header was saved deletes
            ' that order again, so the kept file does not make a second order on the next scan.
            If Not GuardarNP Then
                Pedidos.tipo_eliminacion = "1"
                Pedidos.Borrar()
            End If


        Catch ex As Exception
            ' Any exception ends the attempt with code 3 in the error grid and the function's
            ' default False, so the file stays for the next pass.
            AgregaLog(3, numvale, ex.Message)
            Log(dirdellog, "Error Captura Vales – ", ex.StackTrace, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
        Finally
            ' Runs on every exit, including the early Returns, so this host's lock rows are
            ' removed after each voucher attempt.
            Eliminar_Bloqueos()
        End Try

    End Function

    ''' <summary>
    ''' Returns the first dash-separated group of a new GUID in upper case, eight hex characters,
    ''' e.g. "3F2504E0" from "3f2504e0-4f89-...".
    ''' </summary>
    Private Function NuevoIdLinea() As String
        Return System.Guid.NewGuid().ToString().Split(New Char() {"-"c})(0).ToString.ToUpper

    End Function

    ''' <summary>
    ''' Adds a row to the error grid with time, voucher number, message and code. When called from a
    ''' worker thread it re-posts itself to the UI thread with BeginInvoke and returns at once.
    ''' Codes 1 to 5 choose the message; any other code adds nothing, and grid errors are swallowed.
    ''' </summary>
    Private Sub AgregaLog(coderror As Integer, vale As Long, textoerror As String)
        Try
            If DgvErrores.InvokeRequired Then
                DgvErrores.BeginInvoke(New Action(Sub() AgregaLog(coderror, vale, textoerror)))
                Return
            End If
            Select Case coderror
                Case 1
                    DgvErrores.Rows.Add(Now.ToString, vale, "CANTIDAD EN CERO", coderror)
                Case 2
                    DgvErrores.Rows.Add(Now.ToString, vale, "TOTAL EN CERO", coderror)
                Case 3
                    DgvErrores.Rows.Add(Now.ToString, vale, "EXC." & textoerror, coderror)
                Case 4
                    DgvErrores.Rows.Add(Now.ToString, vale, "VALE INGRESADO " & textoerror, coderror)
                Case 5
                    DgvErrores.Rows.Add(Now.ToString, vale, textoerror, coderror)

            End Select
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ButtonX1_Click(sender As System.Object, e As System.EventArgs)

    End Sub
    Private Sub BackgroundWorker1_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Settings are read from the ini file at each start of the worker, so changes take effect
        ' only when it is started again.
        Ini = New CIniClass
        Ini.Archivo = dirini
        mi_Local = Ini.LeeIni("PUNTO VENTA", "LOCAL_DEFAULT", 0)
        mi_bodega = Ini.LeeIni("PUNTO VENTA", "BODEGA_DEFAULT", 0)
        UniNeg = Ini.LeeIni("PUNTO VENTA", "UNINEG_DEFAULT", 0)
        CmbVendedores = Ini.LeeIni("PUNTO VENTA", "VENDEDOR_DEFAULT", 0)
        digicom = Ini.LeeIni("PUNTO VENTA", "DIGICOM", 0)
        ' When the capture program is needed and cannot be started, the worker ends at once.
        If digicom = 1 Then
            Dim procesos() = Process.GetProcessesByName("DigiCom")
            If procesos.Length = 0 Then
                Try
                    System.Diagnostics.Process.Start("C:\Capturador\DigiCom.exe")
                Catch ex As Exception
                    Console.WriteLine("FrmRescataVales.BackgroundWorker1_DoWork" & ex.Message)
                    Exit Sub
                End Try

            End If
        End If

        Dim empresa As String = ""
        ' Sales parameters, including the VAT rate GuardarNP uses, are read once per worker run.
        parametrosver = New ParametrosVen(StrCon)
        parametrosver.Leer()

        Thread.Sleep(1000)
        ' The order, article and tax objects exist only from this point; GuardarNP is called only
        ' from the loop below, after they are created.
        Pedidos = New ClsPedido(StrCon)
        unarticulo = New Articulos(StrCon)
        unImpAdi = New ClsImpuestos(StrCon)
        ' Polls every 500 ms until cancellation is requested or the global capturavales flag turns
        ' False.
        While True
            Try
                Thread.Sleep(500)
                If BackgroundWorker1.CancellationPending Then Exit Sub
                If Not capturavales Then Exit Sub
                Dim pathip As String = "C:\Capturador\IP\ip.txt"
                Dim patharchivovale As String = "C:\Capturador\Vales"
                Dim contador As Integer = 0
                ' ip.txt only gates the scan: contador counts lines whose first ';' field splits
                ' into exactly four dot-separated parts, and the folder is scanned when at least
                ' one such line exists. A line like "a.b.c.d;x" counts; "scale;x" does not.
                If File.Exists(pathip) Then
                    If BackgroundWorker1.CancellationPending Then Exit Sub
                    Using fs As StreamReader = New StreamReader(pathip)
                        Dim lineas As String() = System.IO.File.ReadAllLines(pathip)

                        For Each linea As String In lineas
                            Dim partes As String() = linea.Split(";"c)
                            If partes.Length > 0 Then
                                Dim patharchivocomando As String = partes(0)
                                ' A line without ";" leaves unip empty.
                                Dim unip As String = If(partes.Length > 1, partes(1), "")
                                Dim subpartes As String() = patharchivocomando.Split("."c)
                                If subpartes.Length = 4 Then
                                    contador += 1
                                End If
                            End If
                        Next
                    End Using
                End If
                If BackgroundWorker1.CancellationPending Then Exit Sub
                If contador > 0 And Directory.Exists(patharchivovale) Then
                    BackgroundWorker1.ReportProgress(3)
                    Thread.Sleep(100)
                    Dim dir As New DirectoryInfo(patharchivovale)
                    Dim Fileinf() As FileInfo
                    ' The file list is taken once per pass, so files written while the pass runs
                    ' wait for the next one.
                    Fileinf = dir.GetFiles("*.xml")
                    Dim listaarchivos As List(Of String) = New List(Of String)
                    For Each FileInfo As FileInfo In Fileinf
                        listaarchivos.Add(FileInfo.FullName.ToString)
                    Next


                    For Each archivo As String In listaarchivos
                        If File.Exists(archivo) Then
                            Dim ds As New DataSet
                            ' The file is read, then read again after 500 ms into a fresh DataSet,
                            ' and only the second read is passed on. If the first read throws, the
                            ' outer Catch logs code 5 and the remaining files of this pass wait
                            ' for the next pass.
                            ds.ReadXml(archivo)

                            idbalanza = 0
                            xmlname = ""
                            Try
                                xmlname = System.IO.Path.GetFileName(archivo)
                                ' idbalanza is the first two characters of the file name, matching
                                ' the names BackgroundWorker2 writes: "070045.xml" gives "07". A
                                ' name shorter than two characters throws, is logged, and leaves
                                ' idbalanza at 0.
                                idbalanza = System.IO.Path.GetFileName(archivo).Substring(0, 2)
                            Catch ex As Exception
                                Log(dirdellog, "Error Rescate Vales 542 – " & ex.Message, ex.StackTrace, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
                            End Try

                            Thread.Sleep(500)
                            ds = New DataSet
                            ds.ReadXml(archivo)


                            idbalanza = 0
                            xmlname = ""
                            Try
                                xmlname = System.IO.Path.GetFileName(archivo)
                                idbalanza = System.IO.Path.GetFileName(archivo).Substring(0, 2)
                            Catch ex As Exception
                                Log(dirdellog, "Error Rescate Vales 556 – " & ex.Message, ex.StackTrace, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
                            End Try

                            ' Only DataSets with a header table and a product table of at least
                            ' seven columns and no row errors reach GuardarNP; others stay in the
                            ' folder untouched.
                            If ds.Tables.Count > 1 Then
                                If ds.Tables(0).Columns.Count > 0 Then
                                    If ds.Tables(1).Columns.Count >= 7 Then
                                        If Not ds.Tables(1).HasErrors Then
                                            ' On True the grid is refreshed and the file deleted;
                                            ' a failed delete shows the voucher in the grid
                                            ' through progress code 2. On False the file stays and
                                            ' is tried again on the next pass.
                                            If GuardarNP(ds, xmlname) Then
                                                If Not listavales.Contains(CStr(numvale) & fecvale.ToString) Then
                                                    BackgroundWorker1.ReportProgress(1)
                                                End If

                                                Try
                                                    File.Delete(archivo)
                                                Catch ex As Exception
                                                    Log(dirdellog, "Error Rescate Vales 570 -" & ex.Message, ex.StackTrace, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
                                                    BackgroundWorker1.ReportProgress(2)
                                                End Try

                                            End If

                                        End If
                                    End If
                                End If
                            End If

                        End If

                    Next
                End If
            Catch ex As Exception
                ' Any other error is logged with code 5 against the last voucher number, and the
                ' loop continues.
                AgregaLog(5, numvale, "Error Rescate Vales 628 " & ex.Message.ToString)
            End Try
        End While

    End Sub

    ''' <summary>
    ''' Computes the EAN-13 check digit of the first twelve characters. Digits are taken from right
    ''' to left: the rightmost and every second one after it are weighted 3, the others 1, and the
    ''' check digit brings the sum up to a multiple of ten. Example "070045003600": the weighted
    ''' digits 0,6,0,5,0,7 sum to 18, the others 0,3,0,4,0,0 to 7, 7 + 3×18 = 61, check (10 - 1) mod
    ''' 10 = 9. Non-digit characters count as 0 through Val; fewer than twelve characters throw,
    ''' show a message box and return 0.
    ''' </summary>
    Public Function ChecksumEAN13(ByVal barcode As String) As Integer
        Dim checksum As Integer = 0

        Dim pares As Integer = 0
        Dim impares As Integer = 0
        Dim i As Integer

        Dim intValue As Integer = 11
        Dim Suma As Integer

        Try
            For i = 1 To 12
                If i Mod 2 = 0 Then
                    pares += Val(barcode(intValue))
                Else
                    impares += Val(barcode(intValue))
                End If

                intValue = intValue - 1
            Next

            Suma = pares + 3 * impares
            checksum = (10 - (Suma Mod 10)) Mod 10
            Return checksum
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            checksum = 0
            Return checksum
        End Try

    End Function

    Private Sub ButtonX2_Click(sender As System.Object, e As System.EventArgs)
        ' Runs a fixed command line through CMD.EXE in a hidden window and blocks the calling
        ' thread until it exits.
        Dim unproceso As System.Diagnostics.Process = New Process()
        Dim comando As ProcessStartInfo = New ProcessStartInfo()
        comando.FileName = "CMD.EXE"
        comando.Arguments = "/C Famadigi.fm RD 2 192.168.2.239"
        comando.CreateNoWindow = True
        comando.WindowStyle = ProcessWindowStyle.Hidden
        unproceso.StartInfo = comando
        unproceso.Start()
        unproceso.WaitForExit()
        unproceso.Close()
    End Sub

    Private Sub IniciaGrilla()
    End Sub
    ''' <summary>
    ''' Refills the voucher grid with the 100 most recent rows of PvtVales by voucher date, showing
    ''' number, order, voucher date, entry date and barcode. It does nothing while the form is not
    ''' visible, so a refresh requested then is skipped until the next one.
    ''' </summary>
    Private Sub GeneraGrid()
        If Me.Visible Then
            Using conexion As New SqlConnection(StrCon)

            conexion.Open()
            Dim SqlConsultaPro As String = ""
            SqlConsultaPro += "SELECT TOP(100) vale, dtvale,local, np, monto, idbalanza,host,fecing,loging,codigobarras FROM  PvtVales  "
            SqlConsultaPro += " ORDER BY dtvale DESC"
            Dim dtd_Pro As New SqlDataAdapter(SqlConsultaPro, conexion)
            Dim ds_Pro As New DataSet
            dtd_Pro.Fill(ds_Pro)
            Me.DataGridViewX1.Rows.Clear()
            For Each Fila As DataRow In ds_Pro.Tables(0).Rows
                DataGridViewX1.Rows.Add(Fila("vale"), Fila("np"), Fila("dtvale"), Fila("fecing"), Fila("codigobarras"))
            Next
            End Using
        End If

    End Sub
    ''' <summary>
    ''' Runs on the UI thread for BackgroundWorker1's reports. Code 1 refreshes the grid; code 2
    ''' adds and selects a row for the voucher whose file could not be deleted; code 3 shows the
    ''' running state on FrmParametrosPuntoVenta only if that form's handle exists; code 4 shows the
    ''' stopped state. Codes 1 and 2 do nothing while numvale is 0 or less.
    ''' </summary>
    Private Sub BackgroundWorker1_ProgressChanged(sender As System.Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        If e.ProgressPercentage = 1 Then
            If numvale > 0 Then
                GeneraGrid()
            End If

        End If
        If e.ProgressPercentage = 2 Then
            If numvale > 0 Then

                Dim fila As New DataGridViewRow
                ' The second cell gets the message followed directly by the voucher date.
                DataGridViewX1.Rows.Add(numvale, "IMPOSIBLE ELIMINAR ARCHIVO" & CStr(fecvale))
                DataGridViewX1.CurrentCell = DataGridViewX1.Rows(DataGridViewX1.Rows.Count - 1).Cells(0)
            End If
        End If
        If e.ProgressPercentage = 3 Then
            If FrmParametrosPuntoVenta.IsHandleCreated Then
                FrmParametrosPuntoVenta.LabelX2.Text = "Lectura Ejecutandose..."
            End If

        End If

        If e.ProgressPercentage = 4 Then
            FrmParametrosPuntoVenta.LabelX2.Text = "Lectura Detenida"
        End If



    End Sub



    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        ' Shows the stopped state once the worker ends, whether by cancellation, capturavales
        ' turning False or a failed start of the capture program.
        FrmParametrosPuntoVenta.LabelX2.Text = "Lectura Detenida"

    End Sub

    ''' <summary>
    ''' Converts the text exports in the SALIDA folder into XML vouchers for BackgroundWorker1,
    ''' every 500 ms with no exit condition. Each pass rereads every export file; the ValesOk.txt
    ''' record, which the file scan skips, is what keeps a voucher from being written twice.
    ''' </summary>
    Private Sub BackgroundWorker2_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork


        Thread.Sleep(1000)
        Ini = New CIniClass
        Ini.Archivo = dirini
        mi_Local = Ini.LeeIni("PUNTO VENTA", "LOCAL_DEFAULT", 0)
        mi_bodega = Ini.LeeIni("PUNTO VENTA", "BODEGA_DEFAULT", 0)
        UniNeg = Ini.LeeIni("PUNTO VENTA", "UNINEG_DEFAULT", 0)
        CmbVendedores = Ini.LeeIni("PUNTO VENTA", "VENDEDOR_DEFAULT", 0)
        digicom = Ini.LeeIni("PUNTO VENTA", "DIGICOM", 0)

        While 1
            Thread.Sleep(500)
            Try
                Dim dir As New DirectoryInfo("C:\Digi_Comunicacion\SALIDA\")
                Dim Fileinf() As FileInfo
                Fileinf = dir.GetFiles("*.txt")
                Dim listaarchivos As List(Of String) = New List(Of String)

                For Each FileInfo As FileInfo In Fileinf
                    If FileInfo.FullName.Contains("ValesOk") Then
                    Else
                        listaarchivos.Add(FileInfo.FullName.ToString)
                    End If
                Next

                For Each archivo As String In listaarchivos
                    Dim path_salida As String = archivo
                    Dim Listanotasped As List(Of Long) = New List(Of Long)
                    Dim tableencabezado As New DataTable
                    tableencabezado.Columns.Add("Barras")
                    tableencabezado.Columns.Add("NVale")
                    tableencabezado.Columns.Add("Vendedor")
                    tableencabezado.Columns.Add("Total")
                    tableencabezado.Columns.Add("PesoTotal")
                    tableencabezado.Columns.Add("Fecha")
                    tableencabezado.Columns.Add("Hora")
                    tableencabezado.Columns.Add("Ip")

                    Dim tabledetalle As New DataTable
                    tabledetalle.Columns.Add("Barras")
                    tabledetalle.Columns.Add("NVale")
                    tabledetalle.Columns.Add("Vendedor")
                    tabledetalle.Columns.Add("Total")
                    tabledetalle.Columns.Add("PesoTotal")
                    tabledetalle.Columns.Add("Linea")
                    tabledetalle.Columns.Add("PLU")
                    tabledetalle.Columns.Add("Descripcion")
                    tabledetalle.Columns.Add("Tipo")
                    tabledetalle.Columns.Add("Peso")
                    tabledetalle.Columns.Add("Cantidad")
                    tabledetalle.Columns.Add("Precio")
                    tabledetalle.Columns.Add("TotalLinea", GetType(Integer))
                    tabledetalle.Columns.Add("Fecha")
                    tabledetalle.Columns.Add("Hora")
                    tabledetalle.Columns.Add("Ip")

                    ' Each line is split on ';'. Only lines whose field 12, the line total, is
                    ' numeric are used; the first line of a voucher number also creates its header
                    ' row from fields 0-4 and 13-15, and every used line becomes a detail row. A
                    ' used line needs at least thirteen fields and a voucher's first line sixteen;
                    ' more than sixteen also throws, and any of these ends the whole pass through
                    ' the outer Catch.
                    Dim lineasarchivo As String() = System.IO.File.ReadAllLines(path_salida)
                    For Each linea As String In lineasarchivo
                        Dim partes As String() = linea.Split(";"c)

                        If IsNumeric(partes(12)) Then
                            If Not Listanotasped.Contains(CLng(partes(1))) Then
                                tableencabezado.Rows.Add(partes(0), partes(1), partes(2), partes(3), partes(4), partes(13), partes(14), partes(15))
                                Listanotasped.Add(CLng(partes(1)))
                            End If
                            partes(12) = CInt(partes(12))
                            tabledetalle.Rows.Add(partes)

                        End If
                    Next

                    tabledetalle.AcceptChanges()
                    tableencabezado.AcceptChanges()

                    Dim tableencabezadook As New DataTable
                    Dim tabledetalleook As New DataTable
                    tableencabezadook = tableencabezado.Clone
                    tabledetalleook = tabledetalle.Clone

                    For g As Integer = 0 To tableencabezado.Rows.Count - 1

                        Dim drc As DataRow = tableencabezado.Rows(g)
                        Dim totalencabezado As Decimal = drc("Total")
                        Dim totaldetalle As Decimal = tabledetalle.Compute("Sum(TotalLinea)", "NVale=" & drc("NVale"))

                        If totalencabezado = totaldetalle Then
                            tableencabezadook.ImportRow(drc)

                            Dim drcdetalles As DataRow() = tabledetalle.Select("NVale=" & drc("NVale"))
                            For i As Integer = 0 To drcdetalles.Length - 1

                                tabledetalleook.ImportRow(drcdetalles(i))

                                tabledetalleook.AcceptChanges()

                            Next

                        Else

                        End If
                    Next

                    'relleno el encabezado y el detalle del dataset 
                    tabledetalleook.AcceptChanges()
                    tableencabezadook.AcceptChanges()

                    Dim dat As New DataSet
                    Dim dellevale As New DataTable("DetalleVale")
                    Dim productodt As New DataTable("Producto")
                    dellevale.Columns.Add("NroVale")
                    dellevale.Columns.Add("CodigoVendedor")
                    dellevale.Columns.Add("FechayHora")

                    productodt.Columns.Add("NroItem")
                    productodt.Columns.Add("CodigoPLU")
                    productodt.Columns.Add("Eliminado")
                    productodt.Columns.Add("Cantidad")
                    productodt.Columns.Add("Peso")
                    productodt.Columns.Add("PrecioPorKilo")
                    productodt.Columns.Add("PrecioVenta")

                    For Each dra As DataRow In tableencabezadook.Rows

                        ' Fecha is read as two ignored characters followed by ddMMyy: the year
                        ' comes from characters 6-7, the month from 4-5, the day from 2-3.
                        Dim sfecha As String = CStr(dra("Fecha"))
                        Dim dfecha As Date = DateSerial(sfecha.Substring(6, 2), sfecha.Substring(4, 2), sfecha.Substring(2, 2))
                        Dim idbalanza As String = dra("Barras").ToString.Substring(0, 2)
                        ' The XML name is the first two characters of the barcode plus the voucher
                        ' number padded to four digits, e.g. a barcode starting "07" and voucher
                        ' 45 give "070045.xml"; BackgroundWorker1 reads the scale id back from
                        ' those two characters. A voucher number above 9999 gives a longer name.
                        Dim numvale = dra("NVale").ToString.PadLeft(4, "0"c)
                        Dim archivovale As String = "C:\Capturador\Vales\" & idbalanza & numvale & ".xml"
                        Dim encabezadoverifica As List(Of String) = New List(Of String)
                        Dim sigueh As Boolean = True

                        ' ValesOk.txt holds one "NVale-date" line per voucher already written, and
                        ' a match skips the voucher. The date part is Date.ToString in the current
                        ' culture, so the same culture has to be in force when the record is
                        ' written and read.
                        If System.IO.File.Exists("C:\Digi_Comunicacion\SALIDA\ValesOk.txt") Then
                            Dim enc As String() = System.IO.File.ReadAllLines("C:\Digi_Comunicacion\SALIDA\ValesOk.txt")
                            For Each unvale As String In enc
                                Dim eval As String = CStr(dra("NVale") & "-" & dfecha.Date)
                                If unvale = eval Then
                                    sigueh = False
                                End If
                            Next
                        End If
                        If sigueh Then
                            dellevale.Rows.Clear()
                            productodt.Rows.Clear()
                            Dim filadv As DataRow
                            filadv = dellevale.NewRow
                            filadv("NroVale") = dra("NVale")
                            filadv("CodigoVendedor") = dra("Vendedor")
                            Dim dia As String = dfecha.Date.Day.ToString.PadLeft(2, "0"c)
                            Dim mes As String = dfecha.Date.Month.ToString.PadLeft(2, "0"c)
                            Dim ano As String = dfecha.Date.Year.ToString.Substring(2, 2)

                            filadv("FechayHora") = "2809180756"
                            ' FechayHora becomes characters 2-7 of Fecha followed by characters
                            ' 4-7 of Hora: with "150324" and "1430" there it is "1503241430", the
                            ' ddMMyyHHmm form that GuardarNP splits.
                            filadv("FechayHora") = dra("Fecha").ToString.Substring(2, 6) & dra("Hora").ToString.Substring(4, 4)
                            dellevale.Rows.Add(filadv)

                            Dim drdetalle As DataRow()
                            ' Every detail row with the same voucher number becomes a product line
                            ' with Eliminado 0; Precio goes to PrecioPorKilo and TotalLinea to
                            ' PrecioVenta. Peso is copied unchanged, and GuardarNP treats a
                            ' positive Peso as a weighed line and divides it by 1000.
                            drdetalle = tabledetalle.Select("NVale=" & filadv("NroVale"))

                            For Each drd As DataRow In drdetalle

                                filadv = productodt.NewRow
                                filadv("NroItem") = drd("Linea")
                                filadv("CodigoPLU") = drd("PLU")
                                filadv("Eliminado") = 0
                                filadv("Cantidad") = drd("Cantidad")
                                filadv("Peso") = drd("Peso")
                                filadv("PrecioPorKilo") = drd("Precio")
                                filadv("PrecioVenta") = drd("TotalLinea")
                                productodt.Rows.Add(filadv)

                            Next

                            dellevale.AcceptChanges()
                            productodt.AcceptChanges()
                            ' The same two DataTable objects are reused for every voucher, so they
                            ' are removed from the DataSet and added again before each write.
                            dat.Tables.Clear()
                            dat.Tables.Add(dellevale)
                            dat.Tables.Add(productodt)
                            ' Written without schema, so BackgroundWorker1 infers every column as
                            ' text when it reads the file back.
                            dat.WriteXml(archivovale, XmlWriteMode.IgnoreSchema)
                            ' The record is appended only after the XML is written; if the process
                            ' stops in between, the next pass writes the same XML file again,
                            ' overwriting it, and then records it.
                            Using w As StreamWriter = New StreamWriter("C:\Digi_Comunicacion\SALIDA\ValesOk.txt", True)
                                Dim valefecha As String = CStr(dra("NVale") & "-" & dfecha.Date)

                                w.WriteLine(valefecha)
                            End Using
                        End If
                    Next
                Next

            Catch ex As Exception
                ' Any error abandons the rest of the pass; it is printed to the console and the
                ' loop starts over after 500 ms.
                Console.WriteLine(ex)
            End Try
        End While

    End Sub
    ''' <summary>
    ''' Returns True when the address answers a ping, and then logs that through
    ''' sp_pvtValesTwsInsertaLog on every call; any exception counts as no answer.
    ''' </summary>
    Private Function ping(ip As String) As Boolean
        Try
            If My.Computer.Network.Ping(ip) Then
                EjecutaProcedimiento("sp_pvtValesTwsInsertaLog", login_id, String.Format("Balanza {0} con ping", ip))
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Derives the tool's port argument from the last octet: padded to three digits with zeros,
    ''' then to four with a leading 2. A last octet of 5 gives "005" and then "2005"; 123 gives
    ''' "2123". An address with fewer than four dot parts throws, which enviaComando catches.
    ''' </summary>
    Public Function port(ByVal ip As String) As String
        Dim comandos = ip.Split(".")
        Dim str_port As String

        str_port = comandos(3).PadLeft(3).Replace(" ", "0").PadLeft(4).Replace(" ", "2") 'último octeto en 3 dígitos, remplaza blancos por 0, completa a 4 dígitos, remplaza los 

        Return str_port

    End Function
    ''' <summary>
    ''' True while any running process has this id; BackgroundWorker3 uses it to tell when a
    ''' launched read has finished.
    ''' </summary>
    Private Function validaProceso(id As Integer) As Boolean
        Dim procesos = Process.GetProcesses

        Return procesos.Any(Function(x) x.Id = id)
    End Function
    ''' <summary>
    ''' Launches the external tool as "&lt;command&gt; &lt;ip&gt; &lt;port&gt;" in a hidden window
    ''' and returns its process id without waiting. The command chooses the working folder, created
    ''' if missing: RDF 51 and RDF 52, matched exactly, use VALES\&lt;ip&gt;; commands containing
    ''' DELR 52 or DELR 51 use VALES\TEMP\&lt;ip&gt;\52 or \51; DELF 51 or 52 use
    ''' VALES\TEMP\&lt;ip&gt;. Any other command returns 0 without launching; a launch error is
    ''' logged and also returns 0, which callers read as not started.
    ''' </summary>
    Public Function enviaComando(ip As String, comando As String) As Integer
        Dim id As Integer
        Dim cmdtws As New ProcessStartInfo
        Try


            cmdtws.FileName = tws
            cmdtws.CreateNoWindow = True
            cmdtws.WindowStyle = ProcessWindowStyle.Hidden

            If comando = "RDF 51" Or comando = "RDF 52" Then
                Dim path = carpetaBalanza & String.Format("VALES\{0}", ip)
                If Directory.Exists(path) Then
                    cmdtws.WorkingDirectory = path
                Else
                    Directory.CreateDirectory(path)

                    cmdtws.WorkingDirectory = path
                End If
            ElseIf comando.Contains("DELR 52") Then
                Dim path = carpetaBalanza & String.Format("VALES\TEMP\{0}\52", ip)
                If Directory.Exists(path) Then
                    cmdtws.WorkingDirectory = path
                Else
                    Directory.CreateDirectory(path)

                    cmdtws.WorkingDirectory = path
                End If
            ElseIf comando.Contains("DELR 51") Then
                Dim path = carpetaBalanza & String.Format("VALES\TEMP\{0}\51", ip)
                If Directory.Exists(path) Then
                    cmdtws.WorkingDirectory = path
                Else
                    Directory.CreateDirectory(path)

                    cmdtws.WorkingDirectory = path
                End If
            ElseIf comando.Contains("DELF 51") Or comando.Contains("DELF 52") Then
                Dim path = carpetaBalanza & String.Format("VALES\TEMP\{0}", ip)
                If Directory.Exists(path) Then
                    cmdtws.WorkingDirectory = path
                Else
                    Directory.CreateDirectory(path)

                    cmdtws.WorkingDirectory = path
                End If
            Else
                Return 0
            End If

            cmdtws.Arguments = String.Format("{0} {1} {2}", comando, ip, port(ip))
            id = System.Diagnostics.Process.Start(cmdtws).Id
            Return id
        Catch ex As Exception
            EjecutaProcedimiento("sp_pvtValesTwsInsertaLog", login_id, mi_Local, String.Format("Error al enviar comando {0} a balanza {1}", comando, ip))
            Return 0
        End Try

    End Function

    Private Sub EjecutaProcedimiento(procedimiento As String, ParamArray valores() As Object)
        Try
            ' Errors from the procedure call are swallowed, so a failed log write never stops a
            ' worker loop.
            EjecutaInsercion(procedimiento, valores)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub EjecutaInsercion(procedimiento As String, ParamArray valores() As Object)
        Dim nombres As New List(Of String)
        Using cn As New SqlConnection(StrCon)
            Dim cmd As New SqlCommand("", cn)
            For i As Integer = 0 To valores.Length - 1
                nombres.Add("@p" & i)
                cmd.Parameters.AddWithValue("@p" & i, Convert.ToString(valores(i)))
            Next
            cmd.CommandText = "EXEC " & procedimiento & " " & String.Join(",", nombres)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Runs one cycle per pass for every address in ip.txt: ping, read file 51, then file 52, parse
    ''' the .DAT files into the database, run the conversion procedure, and send delete commands for
    ''' vouchers that already have an order. There is no pause between passes; pings and database
    ''' calls set the pace.
    ''' </summary>
    Private Sub BackgroundWorker3_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        Ini = New CIniClass
        Ini.Archivo = dirini
        mi_Local = Ini.LeeIni("PUNTO VENTA", "LOCAL_DEFAULT", 0)
        mi_bodega = Ini.LeeIni("PUNTO VENTA", "BODEGA_DEFAULT", 0)
        UniNeg = Ini.LeeIni("PUNTO VENTA", "UNINEG_DEFAULT", 0)
        CmbVendedores = Ini.LeeIni("PUNTO VENTA", "VENDEDOR_DEFAULT", 0)
        ' Reset clears rows and columns, so a restart of the worker can add the same columns again
        ' without a duplicate-name error.
        table.Reset()
        Encabezado.Reset()
        Detalle.Reset()
        dellevaledt.Reset()
        productodt.Reset()
        table.Columns.Add("ip", GetType(String))
        table.Columns.Add("ping", GetType(Boolean))
        table.Columns.Add("leyendo", GetType(Boolean))
        table.Columns.Add("enviandoE", GetType(Boolean))
        table.Columns.Add("idprocesoE", GetType(Integer))
        table.Columns.Add("enviandoD", GetType(Boolean))
        table.Columns.Add("idprocesoD", GetType(Integer))
        table.Columns.Add("cantidadvales", GetType(Integer))
        table.Columns.Add("ultimovale", GetType(Integer))
        Dim pathip As String = "C:\Capturador\ip\ip.txt"
        ' Without ip.txt the worker asks for its own cancellation; with an empty table the first
        ' pass does nothing, and the check at its end exits.
        If Not File.Exists(pathip) Then
            BackgroundWorker3.CancelAsync()
        Else
            Dim lineasip As String() = File.ReadAllLines(pathip)
            For Each lineaip As String In lineasip
                Dim partes As String() = lineaip.Split(";"c)
                If partes.Length > 0 Then
                    ' Only the first ';' field of each line is used as the address, and every
                    ' scale starts idle with both process ids at 0.
                    table.Rows.Add(partes(0), False, False, False, 0, False, 0, 0, 0)
                End If
            Next
        End If
        _bd = New BD(StrCon)
        Encabezado.Columns.Add("Barras")
        Encabezado.Columns.Add("NVale")
        Encabezado.Columns.Add("Vendedor")
        Encabezado.Columns.Add("Total")
        Encabezado.Columns.Add("PesoTotal")
        Encabezado.Columns.Add("Fecha")
        Encabezado.Columns.Add("Hora")
        Encabezado.Columns.Add("Ip")
        Encabezado.Columns.Add("Lineas")
        Detalle.Columns.Add("Barras")
        Detalle.Columns.Add("NVale")
        Detalle.Columns.Add("Vendedor")
        Detalle.Columns.Add("Total")
        Detalle.Columns.Add("PesoTotal")
        Detalle.Columns.Add("Linea")
        Detalle.Columns.Add("PLU")
        Detalle.Columns.Add("Descripcion")
        Detalle.Columns.Add("Tipo")
        Detalle.Columns.Add("Peso")
        Detalle.Columns.Add("Cantidad")
        Detalle.Columns.Add("Precio")
        Detalle.Columns.Add("TotalLinea")
        Detalle.Columns.Add("Fecha")
        Detalle.Columns.Add("Hora")
        Detalle.Columns.Add("Ip")
        dellevaledt.Columns.Add("NroVale")
        dellevaledt.Columns.Add("CodigoVendedor")
        dellevaledt.Columns.Add("FechayHora")
        dellevaledt.Columns.Add("Barras")
        productodt.Columns.Add("NroItem")
        productodt.Columns.Add("CodigoPLU")
        productodt.Columns.Add("Eliminado")
        productodt.Columns.Add("Cantidad")
        productodt.Columns.Add("Peso")
        productodt.Columns.Add("PrecioPorKilo")
        productodt.Columns.Add("PrecioVenta")

        While True
            Try
                ' Every scale is pinged on every pass, and the result gates starting reads and
                ' deletes below.
                For Each fila As DataRow In table.Rows
                    Dim conping As Boolean = ping(CStr(fila("ip")))
                    fila("ping") = conping
                    fila.AcceptChanges()
                Next

                For Each fila As DataRow In table.Rows
                    ' A read of file 51 starts only for an answering scale that is idle in every
                    ' respect; a failed launch leaves idprocesoE at 0, so it is tried again on the
                    ' next pass.
                    If fila("ping") And Not fila("leyendo") And Not fila("enviandoE") And fila("idprocesoE") = 0 And Not fila("enviandoD") And fila("idprocesoD") = 0 Then
                        Dim idproceso As Integer = enviaComando(CStr(fila("ip")), "RDF 51")
                        fila("idprocesoE") = idproceso
                        fila("enviandoE") = idproceso <> 0
                    End If
                Next

                For Each fila As DataRow In table.Rows
                    ' When the launched process is gone the read counts as finished; -1 marks it
                    ' done and blocks a new launch until the ids return to 0.
                    If fila("idprocesoE") > 0 Then
                        If Not validaProceso(CInt(fila("idprocesoE"))) Then
                            fila("idprocesoE") = -1
                            fila("enviandoE") = False
                        End If
                    End If
                Next

                For Each fila As DataRow In table.Rows
                    ' File 52 is read only after the read of file 51 has finished and before any
                    ' read of 52 has been started.
                    If fila("ping") And Not fila("leyendo") And Not fila("enviandoE") And fila("idprocesoE") = -1 And Not fila("enviandoD") And fila("idprocesoD") = 0 Then
                        Dim idproceso As Integer = enviaComando(CStr(fila("ip")), "RDF 52")
                        fila("idprocesoD") = idproceso
                        fila("enviandoD") = idproceso <> 0
                    End If
                Next

                For Each fila As DataRow In table.Rows
                    If fila("idprocesoD") > 0 Then
                        If Not validaProceso(CInt(fila("idprocesoD"))) Then
                            fila("idprocesoD") = -1
                            fila("enviandoD") = False
                        End If
                    End If
                Next

                ' Both reads finished marks the scale for parsing. This happens on every pass
                ' while both ids are -1, so a scale that stops answering before its delete step
                ' has its files parsed again on each pass.
                For Each fila As DataRow In table.Rows
                    If fila("idprocesoE") = -1 And fila("idprocesoD") = -1 Then
                        fila("leyendo") = True
                    End If
                Next

                For Each fila As DataRow In table.Rows
                    If fila("idprocesoE") = -1 And fila("idprocesoD") = -1 And fila("leyendo") Then
                        Dim pathvales As String = carpetaBalanza & String.Format("VALES\{0}", fila("ip"))
                        Dim dir As New DirectoryInfo(pathvales)
                        Dim archivos() As FileInfo = dir.GetFiles("*.DAT")
                        For Each archivoDat As FileInfo In archivos
                            Dim lineas As String() = File.ReadAllLines(archivoDat.FullName)
                            For Each linea As String In lineas
                                Try
                                    ' Lines of a .52.DAT file go to the header procedure, taking
                                    ' fields at fixed character positions; several are hexadecimal
                                    ' and converted with base 16, e.g. "00000E10" becomes 3600. A
                                    ' line too short for its positions throws, is logged, and the
                                    ' rest of that file is skipped.
                                    If archivoDat.FullName.Contains(String.Format("{0}", fila("ip"))) And archivoDat.FullName.Contains(".52.DAT") Then
                                        EjecutaInsercion("sp_pvtValesTwsEncabezadoInserta",
                                                             archivoDat.Name,
                                                             linea.Substring(336, 13),
                                                             linea.Substring(4, 4),
                                                             linea.Substring(280, 4),
                                                             Convert.ToInt32(linea.Substring(112, 8), 16),
                                                             Convert.ToInt32(linea.Substring(64, 8), 16),
                                                             linea.Substring(262, 6),
                                                             linea.Substring(272, 4),
                                                             fila("ip"),
                                                             Convert.ToInt32(linea.Substring(12, 2), 16),
                                                             mi_Local,
                                                             UniNeg,
                                                             mi_bodega,
                                                             login_id,
                                                             host)
                                    ElseIf archivoDat.FullName.Contains(String.Format("{0}", fila("ip"))) And archivoDat.FullName.Contains(".51.DAT") Then
                                        ' Lines of a .51.DAT file go to the detail procedure.
                                        ' Amount, weight, quantity and price are hexadecimal,
                                        ' while the PLU is decimal. The one-character type gives
                                        ' marca "0" for 0 or 1 and "1" for any other digit, and a
                                        ' non-digit type throws. The weight value appears twice in
                                        ' the argument list.
                                        Dim importeLinea As Integer = Convert.ToInt32(linea.Substring(76, 8), 16)
                                        Dim pesoLinea As Integer = Convert.ToInt32(linea.Substring(44, 8), 16)
                                        Dim pluLinea As Integer = Convert.ToInt32(linea.Substring(20, 8))
                                        Dim cantidadLinea As Integer = Convert.ToInt32(linea.Substring(36, 8), 16)
                                        Dim precioLinea As Integer = Convert.ToInt32(linea.Substring(52, 8), 16)
                                        Dim tipo As Integer = CInt(linea.Substring(13, 1))
                                        Dim marca As String
                                        If tipo = 0 Or tipo = 1 Then
                                            marca = "0"
                                        Else
                                            marca = "1"
                                        End If
                                        EjecutaInsercion("sp_pvtValesTwsDetalleInserta",
                                                             archivoDat.Name,
                                                             "",
                                                             linea.Substring(0, 4),
                                                             linea.Substring(724, 4),
                                                             importeLinea,
                                                             pesoLinea,
                                                             linea.Substring(4, 4),
                                                             pluLinea,
                                                             "",
                                                             "",
                                                             pesoLinea,
                                                             cantidadLinea,
                                                             precioLinea,
                                                             importeLinea,
                                                             "",
                                                             "",
                                                             fila("ip"),
                                                             marca)
                                    End If
                                Catch ex As Exception
                                    EjecutaProcedimiento("sp_pvtValesTwsInsertaLog", login_id, mi_Local, ex.ToString())
                                    Exit For
                                End Try
                            Next
                        Next
                        ' leyendo is cleared but both ids stay -1, so no new read starts until the
                        ' delete step resets them.
                        fila("leyendo") = False
                    End If
                Next

                For Each fila As DataRow In table.Rows
                    Try
                        ' The same conversion procedure runs once per configured scale on each
                        ' pass; the first failure is logged and skips the remaining runs.
                        Dim sqlconvierte As String = "EXEC sp_pvtValesTwsConvierteNotaPedido"
                        _bd.EjecutaQuery(sqlconvierte)
                        _bd.CerrarBD()
                    Catch ex As Exception
                        EjecutaProcedimiento("sp_pvtValesTwsInsertaLog", login_id, mi_Local, ex.ToString())
                        Exit For
                    End Try
                Next

                For Each fila As DataRow In table.Rows
                    ' Delete step, only for answering scales whose reads and parsing are done. At
                    ' most five vouchers per scale and pass are taken, lowest number first, among
                    ' those that have an order number and are not yet marked as deleted.
                    If fila("ping") And Not fila("leyendo") And fila("idprocesoE") = -1 And fila("idprocesoD") = -1 Then
                        Try
                            Dim sql As String = ""
                            sql += "SELECT top(5) Nvale, Lineas FROM pvtValesTwsEncabezado WHERE Ip = @ip and Np <> 0 and borrado = 0 order by Nvale asc"
                            Using cn As New SqlConnection(StrCon)
                                Dim cmd As New SqlCommand(sql, cn)
                                cmd.Parameters.AddWithValue("@ip", Convert.ToString(fila("ip")))
                                cn.Open()
                                Dim vales As New DataTable
                                vales.Load(cmd.ExecuteReader)
                                For Each filavale As DataRow In vales.Rows
                                    Dim lineasvale As Integer = Convert.ToInt32(filavale("Lineas"))
                                    Dim nvale As String = filavale("Nvale").ToString
                                    ' DELR 52 takes the voucher number padded to 8 digits, and
                                    ' each DELR 51 the voucher padded to 4 plus the line number
                                    ' padded to 4. Example: voucher "45" with 2 lines gives "DELR
                                    ' 52 00000045", then "DELR 51 00450001" and "DELR 51
                                    ' 00450002".
                                    Dim comandoborra As String = String.Format("DELR 52 {0}", nvale.PadLeft(8, "0"c))
                                    ' The voucher is marked borrado as soon as the tool is
                                    ' launched for DELR 52, without waiting for it or checking its
                                    ' result, and its line deletes are only sent in that case.
                                    If enviaComando(fila("ip").ToString, comandoborra) <> 0 Then
                                        Using cnupd As New SqlConnection(StrCon)
                                            Dim sqlupd As String = "UPDATE pvtValesTwsEncabezado SET borrado = 1 WHERE Ip = @ip AND Nvale = @nvale AND Np <> 0;"
                                            Dim cmdupd As New SqlCommand(sqlupd, cnupd)
                                            cmdupd.Parameters.AddWithValue("@ip", Convert.ToString(fila("ip")))
                                            cmdupd.Parameters.AddWithValue("@nvale", nvale)
                                            cnupd.Open()
                                            cmdupd.ExecuteNonQuery()
                                            cnupd.Close()
                                        End Using
                                        For numlinea As Integer = 1 To lineasvale
                                            enviaComando(fila("ip").ToString, String.Format("DELR 51 {0}{1}", nvale.PadLeft(4, "0"c), numlinea.ToString.PadLeft(4, "0"c)))
                                        Next
                                    End If
                                Next
                                cn.Close()
                            End Using
                            ' Both ids return to 0, so the next pass starts a new read of file 51
                            ' for this scale.
                            fila("idprocesoE") = 0
                            fila("idprocesoD") = 0
                        Catch ex As Exception
                            ' On error the ids are reset as well, the error is logged, and the
                            ' remaining scales skip their delete step this pass.
                            fila("idprocesoE") = 0
                            fila("idprocesoD") = 0
                            EjecutaProcedimiento("sp_pvtValesTwsInsertaLog", login_id, mi_Local, String.Format("ERROR AL BORRAR VALES DE BALANZA {0}", fila("ip")))
                            Exit For
                        End Try
                    End If
                Next

                ' Cancellation is checked only at the end of a full pass, and the shared tables
                ' are reset before the worker exits.
                If BackgroundWorker3.CancellationPending Then
                    Try
                        table.Reset()
                        Encabezado.Reset()
                        Detalle.Reset()
                        dellevaledt.Reset()
                        productodt.Reset()
                        BackgroundWorker3.CancelAsync()
                        Exit Sub
                    Catch ex As Exception
                        EjecutaProcedimiento("sp_pvtValesTwsInsertaLog", login_id, mi_Local, "ERROR AL DETENER PROCESO EN SEGUNDO PLANO")
                    End Try
                End If
            Catch ex As Exception
                ' Any other error in a pass is logged in upper case, and the loop continues.
                EjecutaProcedimiento("sp_pvtValesTwsInsertaLog", login_id, mi_Local, ex.ToString().ToUpper())
            End Try
        End While
    End Sub

    ''' <summary>
    ''' Adds a timestamped row per scale to the second grid with the status of its last ping.
    ''' </summary>
    Private Sub BackgroundWorker3_ProgressChanged(sender As System.Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker3.ProgressChanged
        Select Case e.ProgressPercentage
            Case 1
                For Each fila As DataRow In table.Rows
                    If Not fila("ping") Then
                        DataGridViewX2.Rows.Add(DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss"), fila("ip"), "Balanza sin conexion")
                    ElseIf fila("ping") Then
                        DataGridViewX2.Rows.Add(DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss"), fila("ip"), "Balanza con conexion")
                    End If
                Next
        End Select
    End Sub


End Class
