' Runs one operation on a payment terminal over a serial port and writes its progress as
' timestamped lines in RtbMessage. The constructor stores the operation parameters and subscribes
' to the port's DataReceived event. When the form is shown, it opens the port through
' POSIntegrado, and SendCommand picks the library call from Functionality. Replies arrive on the
' serial event, are read and handed to DataReceived on the UI thread; that method shows the
' outcome through ResponseWorker, fills the response tuple and, for an approved sale, inserts a
' row into PvtGnetTrans. The shared Closed flag, set once a final reply or an exception has been
' handled, makes the serial handler close the form, and ReturnResponse shows the form modally and
' returns the tuple afterwards.
Imports DevComponents.DotNetBar
Imports Soltarix.POSIntegrado
Imports DevComponents.DotNetBar.Controls
Imports System.Threading
Imports Soltarix.POSIntegrado.POSCommands
Imports System.Data.SqlClient

Public Class Frm_Soltarix
    ''' <summary>
    ''' Both the port and the socket come from the POSIntegrado singleton rather than being created
    ''' here; this form subscribes to the port and shuts both down in SoltarixForm_Closed.
    ''' </summary>
    Dim serialPort As IO.Ports.SerialPort
    Dim socket As Net.Sockets.Socket
    Dim serializer As Web.Script.Serialization.JavaScriptSerializer
    Dim messageBuffer As String
    Dim receivedThread As Thread
    ''' <summary>
    ''' Both timers are fetched from the library in the constructor; this form starts and stops the
    ''' connection timer only through POSIntegrado.Instance methods (SendMessages starts it,
    ''' DataReceived stops it).
    ''' </summary>
    Dim timeoutForConnection As Timers.Timer
    Dim timeoutForPosResponse As Timers.Timer
    ''' <summary>
    ''' Value returned by ReturnResponse. It stays four empty strings unless an approved reply fills
    ''' it, so a caller can test Item1 for an empty string to detect a failed or cancelled
    ''' operation. The meaning of each item depends on the reply: for a sale or last voucher it is
    ''' operation id, sale type, card type and message; for a refund it is operation id, function
    ''' code, authorization code and message.
    ''' </summary>
    Dim response As (String, String, String, String) = ("", "", "", "")
    ''' <summary>
    ''' Last code passed to ResponseWorker, overwritten on every call.
    ''' </summary>
    Dim status As Integer
    ''' <summary>
    ''' Command code chosen by the caller; SendCommand dispatches on it, and BtnCancelar sends a
    ''' terminal cancel only when it is 100.
    ''' </summary>
    Dim Functionality As Integer
    ''' <summary>
    ''' Passed unchanged to Sale and Return and printed by status 7, for example "Realizando Venta
    ''' $1500...".
    ''' </summary>
    Dim Amount As Long
    Dim SaleType As Integer
    Dim AuthorizationCode As String
    Dim Ticket As String
    Dim SendMessage As Boolean
    Dim PrintOnPost As Boolean
    Dim EmployedId As Integer
    ''' <summary>
    ''' Operation id for functions 102 and 109, where it goes through Integer.Parse, or
    ''' authorization code for function 108; an empty string makes those three cases do nothing.
    ''' </summary>
    Dim Content As String
    ''' <summary>
    ''' SQL Server connection string, read only by GrabarVenta.
    ''' </summary>
    Dim StrCon As String
    ''' <summary>
    ''' Port name handed to UsbConnect when the form is shown.
    ''' </summary>
    Dim PuertoCOM As String
    Public sErrorTime As String
    Public sLogFormat As String
    Public logfile As String
    ''' <summary>
    ''' Log file path below the executable's folder, passed as the first argument of every Log call
    ''' in this form.
    ''' </summary>
    Public dirdellog As String = My.Application.Info.DirectoryPath & "\log\T_Log.txt"

    ''' <summary>
    ''' Error text last stored by ResponseWorker; statuses 12 and 18 reuse it without setting it, so
    ''' they print or log whatever an earlier error status left, or an empty text if none did.
    ''' </summary>
    Dim messageError As String
    ''' <summary>
    ''' voucher and voucherType are assigned only in the approved refund (102) branch of
    ''' DataReceived; statuses 14 and 17 format them, and while still Nothing they format as empty
    ''' text.
    ''' </summary>
    Dim voucher As String
    Dim voucherType As String
    ''' <summary>
    ''' Holds the approved sale reply; GrabarVenta reads every column value from it, so it must be
    ''' assigned before GrabarVenta runs, as the function 100 branch of DataReceived does.
    ''' </summary>
    Dim jsonDataSale As New Responses.SaleResponse
    ''' <summary>
    ''' True once the current operation has reached a final outcome; SerialPort_DataReceived checks
    ''' it before and after handling each message and closes the form on the UI thread, and
    ''' DataReceived resets it to False at the start of every message.
    ''' </summary>
    Dim Closed As Boolean = False

    Public Sub New(functionality As Integer, amount As Long, saleType As Integer, authorizationCode As String,
                   ticket As String, sendMessage As Boolean, printOnPost As Boolean, employedId As Integer,
                   content As String, strcon As String, puertoCom As String)

        InitializeComponent()

        ' The port must already exist in the library when the form is constructed, because the
        ' AddHandler at the end of this constructor dereferences it.
        serialPort = POSIntegrado.Instance.SoltarixSerialPort
        socket = POSIntegrado.Instance.SoltarixSocket
        messageBuffer = String.Empty
        timeoutForConnection = POSIntegrado.Instance.GetTimeoutForConnetion()
        timeoutForPosResponse = POSIntegrado.Instance.GetTimeoutForPosResponse()

        ' The Me. qualifier is required because each parameter has the same name as its field, and
        ' in VB, which ignores case, the unqualified name refers to the parameter.
        Me.Functionality = functionality
        Me.Amount = amount
        Me.SaleType = saleType
        Me.AuthorizationCode = authorizationCode
        Me.Ticket = ticket
        Me.SendMessage = sendMessage
        Me.PrintOnPost = printOnPost
        Me.EmployedId = employedId
        Me.Content = content
        Me.StrCon = strcon
        Me.PuertoCOM = puertoCom

        ' The subscription is made before the port is opened in SoltarixForm_Shown, so no early
        ' reply is missed; SoltarixForm_Closed removes it again.
        AddHandler serialPort.DataReceived, AddressOf SerialPort_DataReceived
    End Sub

    '''<summary>
    ''' Manejo de cualquier tipo de excepcion en tiempo de ejecucuion
    ''' </summary>
    ''' <param name="message">Mensaje a mostrar</param>
    Private Sub ExceptionMessage(message As String)
        ' Writes two lines; the second has no vbCrLf, so the next text appended to RtbMessage
        ' continues on that same line.
        RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> " & message & vbCrLf)
        RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Error al realizar la accion.")
        ' The three-second pause blocks whichever thread called this method before Closed is set.
        Threading.Thread.Sleep(3000)
        ' Nothing is closed here; setting the flag lets SerialPort_DataReceived close the form
        ' once the current message finishes, or when the next one arrives.
        Closed = True
    End Sub

    ''' <summary>
    ''' Cuando el formulario termina de cargar
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub SoltarixForm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        'Inicio Status Procesando 
        ResponseWorker(1)

        ' IniciarComunicacion turns any exception into False, so a port that cannot be opened
        ' shows status 3 and closes the form at once. The ResponseWorker calls are not awaited,
        ' but they contain no Await, so each line is appended before the next statement runs.
        If IniciarComunicacion() Then
            ResponseWorker(2)

            'Inicio Comunicacion con POS
            SendCommand()
        Else
            ResponseWorker(3)

            CloseForm()
        End If
    End Sub

    Private Sub CloseForm()
        ' Stops the reader thread, if one exists and is still running, before the form goes away.
        If receivedThread IsNot Nothing Then
            If receivedThread.IsAlive Then
                receivedThread.Abort()
            End If
        End If

        ' Status 56 prints the closing notice, and the two-second pause runs before Close.
        ResponseWorker(56)

        Threading.Thread.Sleep(2000)

        ' Close raises FormClosed, whose handler detaches the serial event and closes the port and
        ' socket. A form shown with ShowDialog is not disposed by Close, so the Dispose call
        ' releases it here.
        Me.Close()
        Me.Dispose()
    End Sub

    'Metodo para enviar comando segun lo parametrizado
    Private Sub SendCommand()
        ' Every case follows the same order: build the request object for that command, pass it to
        ' SignMessage, print the request status through SendMessages (which also restarts the
        ' connection timer), then call the matching POSIntegrado method, passing 60 as the last
        ' argument where it takes one. Any exception goes to ExceptionMessage, which sets Closed.
        ' A Functionality value with no case, such as 106, 109's neighbours 112 or 116, sends
        ' nothing, and the form then waits until Cancel closes it.
        Dim message As String
        Select Case Functionality
            Case 100
                Try
                    Dim saleRequest As New Requests.SaleRequest() With {
                        .Command = 100,
                        .Amount = Amount,
                        .TicketNumber = Ticket,
                        .PrintOnPos = PrintOnPost,
                        .SaleType = SaleType,
                        .SendMessage = SendMessage,
                        .EmployeeId = EmployedId,
                        .DateTime = Date.Now.ToString
                    }

                    ' The status line is printed before the library call, so it appears even if
                    ' Sale then throws.
                    message = Utils.Instance.SignMessage(saleRequest)
                    SendMessages(7)
                    POSIntegrado.Instance.Sale(Amount, Ticket, PrintOnPost, SaleType, SendMessage, EmployedId, 60)
                Catch ex As Exception
                    ExceptionMessage(ex.Message)
                End Try

            Case 101
                Try

                    Dim lastVoucherRequest As New Requests.LastVoucherRequest() With {
                        .Command = 101,
                        .PrintOnPos = PrintOnPost,
                        .DateTime = Date.Now.ToString
                    }
                    message = Utils.Instance.SignMessage(lastVoucherRequest)
                    SendMessages(13)
                    POSIntegrado.Instance.LastVoucher(PrintOnPost, 60)
                Catch ex As Exception
                    ExceptionMessage(ex.Message)
                End Try

            Case 102
                Try
                    ' With an empty Content the case does nothing and prints nothing. A
                    ' non-numeric Content makes Integer.Parse throw FormatException, which
                    ' ExceptionMessage then reports.
                    If Content <> "" Then
                        Dim refundRequest As New Requests.RefundRequest() With {
                            .Command = 102,
                            .OperationId = Integer.Parse(Content),
                            .PrintOnPos = PrintOnPost,
                            .DateTime = Date.Now.ToString
                        }
                        message = Utils.Instance.SignMessage(refundRequest)
                        SendMessages(16)
                        ' Content is parsed a second time here, for the library call, with the
                        ' same result as for the request object.
                        POSIntegrado.Instance.Refund(Integer.Parse(Content), PrintOnPost, 60)
                    End If
                Catch ex As Exception
                    ExceptionMessage(ex.Message)
                End Try
            Case 103
                Try
                    Dim closeRequest As New Requests.CloseRequest() With {
                        .Command = 103,
                        .PrintOnPos = PrintOnPost,
                        .DateTime = Date.Now.ToString()
                    }
                    message = Utils.Instance.SignMessage(closeRequest)
                    SendMessages(19)
                    POSIntegrado.Instance.Close(PrintOnPost, 60)
                Catch ex As Exception
                    ExceptionMessage(ex.Message)
                End Try
            Case 104
                Try
                    Dim totalsRequest As New Requests.TotalsRequest() With {
                        .Command = 104,
                        .PrintOnPos = PrintOnPost,
                        .DateTime = Date.Now.ToString()
                    }
                    message = Utils.Instance.SignMessage(totalsRequest)
                    SendMessages(22)
                    POSIntegrado.Instance.Totals(PrintOnPost, 60)
                Catch ex As Exception
                    ExceptionMessage(ex.Message)
                End Try
            Case 105
                Try
                    Dim detailsRequest As New Requests.DetailsRequest() With {
                        .Command = 105,
                        .PrintOnPos = PrintOnPost,
                        .DateTime = Date.Now.ToString()
                    }
                    message = Utils.Instance.SignMessage(detailsRequest)
                    SendMessages(25)
                    POSIntegrado.Instance.Details(PrintOnPost, 60)
                Catch ex As Exception
                    ExceptionMessage(ex.Message)
                End Try
            Case 107
                Try
                    Dim setNormalModeRequest As New Requests.SetNormalModeRequest() With {
                        .Command = 107,
                        .DateTime = Date.Now.ToString()
                    }
                    message = Utils.Instance.SignMessage(setNormalModeRequest)
                    SendMessages(28)
                    ' SetNormalMode takes no arguments, unlike the other commands here.
                    POSIntegrado.Instance.SetNormalMode()
                Catch ex As Exception
                    ExceptionMessage(ex.Message)
                End Try
            Case 108
                Try
                    If Content <> "" Then
                        ' The authorization code for a return comes from Content, not from the
                        ' AuthorizationCode field set by the constructor.
                        Dim returnRequest As New Requests.ReturnRequest() With {
                            .Command = 108,
                            .AuthorizationCode = Content,
                            .Amount = Amount,
                            .PrintOnPos = PrintOnPost,
                            .DateTime = Date.Now.ToString
                        }
                        message = Utils.Instance.SignMessage(returnRequest)
                        SendMessages(31)
                        POSIntegrado.Instance.Return(Content, Amount, PrintOnPost, 60)
                    End If
                Catch ex As Exception
                    ExceptionMessage(ex.Message)
                End Try
            Case 109
                Try
                    If Content <> "" Then
                        Dim duplicateOthersRequest As New Requests.DuplicateOthersRequest() With {
                            .Command = 109,
                            .OperationId = Integer.Parse(Content),
                            .PrintOnPos = PrintOnPost,
                            .DateTime = Date.Now.ToString
                        }
                        message = Utils.Instance.SignMessage(duplicateOthersRequest)
                        SendMessages(34)
                        POSIntegrado.Instance.DuplicateOthers(Integer.Parse(Content), PrintOnPost, 60)
                    End If
                Catch ex As Exception
                    ExceptionMessage(ex.Message)
                End Try
            Case 110
                Try
                    Dim salesBySellerRequest As New Requests.SalesBySellerRequest() With {
                        .Command = 110,
                        .EmployeeId = EmployedId,
                        .PrintOnPos = PrintOnPost,
                        .DateTime = Date.Now.ToString()
                    }
                    message = Utils.Instance.SignMessage(salesBySellerRequest)
                    SendMessages(37)
                    POSIntegrado.Instance.SalesBySeller(EmployedId, PrintOnPost, 60)
                Catch ex As Exception
                    ExceptionMessage(ex.Message)
                End Try
            Case 111
                Try
                    ' Case 111 builds a SalesBySellerRequest with Command 111, then calls
                    ' TipReport with the same employee and print flag.
                    Dim salesBySellerRequest As New Requests.SalesBySellerRequest() With {
                        .Command = 111,
                        .EmployeeId = EmployedId,
                        .PrintOnPos = PrintOnPost,
                        .DateTime = Date.Now.ToString()
                    }
                    message = Utils.Instance.SignMessage(salesBySellerRequest)
                    SendMessages(40)
                    POSIntegrado.Instance.TipReport(EmployedId, PrintOnPost, 60)
                Catch ex As Exception
                    ExceptionMessage(ex.Message)
                End Try
            Case 113
                Try
                    Dim defaultSaleTypeRequest As New Requests.DefaultSaleTypeRequest() With {
                        .Command = 113,
                        .SaleType = SaleType,
                        .DateTime = Date.Now.ToString()
                    }
                    message = Utils.Instance.SignMessage(defaultSaleTypeRequest)
                    SendMessages(43)
                    ' The Integer field is cast to the library's SaleType enum; CType does not
                    ' check that the value matches a defined member.
                    POSIntegrado.Instance.DefaultSaleType(CType(SaleType, Soltarix.POSIntegrado.POSCommands.SaleType))
                Catch ex As Exception
                    ExceptionMessage(ex.Message)
                End Try
            Case 114
                Try
                    Dim parameterReportRequest As New Requests.ParameterReportRequest() With {
                        .Command = 114,
                        .PrintOnPos = PrintOnPost,
                        .DateTime = Date.Now.ToString
                    }
                    message = Utils.Instance.SignMessage(parameterReportRequest)
                    SendMessages(46)
                    POSIntegrado.Instance.ParameterReport(PrintOnPost, 60)
                Catch ex As Exception
                    ExceptionMessage(ex.Message)
                End Try
            Case 115
                Try
                    Dim simReportRequest As New Requests.SimReportRequest() With {
                        .Command = 115,
                        .PrintOnPos = PrintOnPost,
                        .DateTime = Date.Now.ToString
                    }
                    message = Utils.Instance.SignMessage(simReportRequest)
                    SendMessages(49)
                    POSIntegrado.Instance.SimReport(PrintOnPost, 60)
                Catch ex As Exception
                    ExceptionMessage(ex.Message)
                End Try
        End Select
    End Sub

    Private Sub SoltarixForm_Closed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' The cleanup is wrapped in an Action and invoked at once. The inner Try blocks let the
        ' socket shutdown run even when closing the serial port throws, and the outer one ignores
        ' anything else.
        Dim cleanup As Action = Sub()
                   Try
                       Try
                           If serialPort IsNot Nothing Then
                               ' The handler is detached before the port is closed, so no
                               ' DataReceived event reaches this form once it has closed.
                               RemoveHandler serialPort.DataReceived, AddressOf SerialPort_DataReceived

                               If serialPort.IsOpen Then
                                   serialPort.Close()
                               End If
                           End If
                       Catch ex As Exception
                       End Try

                       Try
                           ' Shutdown is attempted only on a connected socket, and it precedes
                           ' Close so that both directions are ended first.
                           If socket IsNot Nothing AndAlso socket.Connected Then
                               socket.Shutdown(Net.Sockets.SocketShutdown.Both)
                               socket.Close()
                           End If
                       Catch ex As Exception
                       End Try
                   Catch ex As Exception
                   End Try
               End Sub
        cleanup()
    End Sub

    Public Function ReturnResponse() As (String, String, String, String)
        ' ShowDialog blocks until the form closes. The tuple is a value type, so the copy returned
        ' holds whatever DataReceived stored, or four empty strings when no approved reply
        ' arrived.
        Me.ShowDialog()

        Return response
    End Function

    Private Function IniciarComunicacion() As Boolean
        Try
            ' The second argument is passed through to the library unchanged; any exception is
            ' mapped to False and its text is dropped, so the user sees only the generic status 3.
            POSIntegrado.Instance.UsbConnect(PuertoCOM, 115200)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Unlike SendCommand, this calls Poll before printing status 4. A failure is reported through
    ''' ExceptionMessage, which sets Closed, and the function returns False.
    ''' </summary>
    Private Function IniciarPoll() As Boolean
        Try
            Dim pollRequest As New Requests.PollRequest() With {
                .Command = 106,
                .DateTime = Date.Now.ToString
            }

            Dim message As String = Utils.Instance.SignMessage(pollRequest)
            POSIntegrado.Instance.Poll()
            SendMessages(4)

            Return True
        Catch ex As Exception
            ExceptionMessage(ex.Message)

            Return False
        End Try
    End Function

    Private Sub BtnCancelar_Click(sender As Object, e As EventArgs) Handles BtnCancelar.Click
        Try
            ' Only a sale (100) is cancelled on the terminal. For every other functionality the
            ' button just closes the form without sending anything to the terminal.
            If Functionality = 100 Then
                Dim cancelSaleRequest As New Requests.CancelSaleRequest() With {
                     .Command = 116,
                     .DateTime = Date.Now.ToString()
                 }

                Dim message As String = Utils.Instance.SignMessage(cancelSaleRequest)
                ' CancelSale is called before status 52 is printed. The terminal's answer arrives
                ' later as function code 116 and is handled in DataReceived, which prints 53 or 54
                ' and sets Closed.
                POSIntegrado.Instance.CancelSale()

                SendMessages(52)
            Else
                CloseForm()
            End If
        Catch ex As Exception
            ExceptionMessage(ex.Message)
        End Try
    End Sub

    Private Function GrabarVenta() As Boolean

        Dim sSql As String
        Dim sConPath As String
        Try

            ' Builds a parameterized INSERT. Every column except AnulacionId is bound from
            ' jsonDataSale, and AnulacionId is the literal 0.
            sSql = "INSERT INTO PvtGnetTrans "
            sSql += "(FunctionCode "
            sSql += ",ResponseCode "
            sSql += ",ResponseMessage "
            sSql += ",CommerceCode "
            sSql += ",TerminalId "
            sSql += ",Ticket "
            sSql += ",AuthorizationCode "
            sSql += ",Amount "
            sSql += ",SharesNumber "
            sSql += ",SharesAmount "
            sSql += ",Last4Digits "
            sSql += ",OperationId "
            sSql += ",CardType "
            sSql += ",AccountingDate "
            sSql += ",AccountNumber "
            sSql += ",CardBrand "
            sSql += ",RealDate "
            sSql += ",EmployeeId "
            sSql += ",Tip "
            sSql += ",SaleType "
            sSql += ",PosMode"
            sSql += ",AnulacionId) "
            sSql += "VALUES (@FunctionCode"
            sSql += ", @ResponseCode"
            sSql += ", @ResponseMessage"
            sSql += ", @CommerceCode"
            sSql += ", @TerminalId"
            sSql += ", @Ticket"
            sSql += ", @AuthorizationCode"
            sSql += ", @Amount"
            sSql += ", @SharesNumber"
            sSql += ", @SharesAmount"
            sSql += ", @Last4Digits"
            sSql += ", @OperationId"
            sSql += ", @CardType"
            sSql += ", @AccountingDate"
            sSql += ", @AccountNumber"
            sSql += ", @CardBrand"
            sSql += ", @RealDate"
            sSql += ", @EmployeeId"
            sSql += ", @Tip"
            sSql += ", @SaleType"
            sSql += ", @PosMode"
            sSql += ",0)"


            ' The Using blocks close the connection and dispose the command on every exit path,
            ' including the early Return True and the exception handlers.
            Using cn As New SqlClient.SqlConnection(StrCon) 'La cadena de conexión
                Using cm As New SqlClient.SqlCommand
                    ' This is read before the connection is opened and is used only in log text.
                    ' If the connection string is malformed, the SqlConnection constructor throws
                    ' first, sConPath stays Nothing, and it concatenates as empty text in the
                    ' general handler.
                    sConPath = "Servidor: " & cn.DataSource.ToString & "   BD: " & cn.Database.ToString

                    cm.Connection = cn 'Se asocia la conexion al comando
                    cm.CommandText = sSql
                    cm.Parameters.AddWithValue("@FunctionCode", jsonDataSale.FunctionCode)
                    cm.Parameters.AddWithValue("@ResponseCode", jsonDataSale.ResponseCode)
                    ' In ADO.NET, a parameter whose value is Nothing (rather than DBNull) is
                    ' treated as not supplied and makes the command fail, so string fields fall
                    ' back to "". The numeric fields are value types and need no fallback.
                    cm.Parameters.AddWithValue("@ResponseMessage", If(jsonDataSale.ResponseMessage, ""))
                    cm.Parameters.AddWithValue("@CommerceCode", jsonDataSale.CommerceCode)
                    cm.Parameters.AddWithValue("@TerminalId", If(jsonDataSale.TerminalId, ""))
                    cm.Parameters.AddWithValue("@Ticket", If(jsonDataSale.Ticket, ""))
                    cm.Parameters.AddWithValue("@AuthorizationCode", If(jsonDataSale.AuthorizationCode, ""))
                    cm.Parameters.AddWithValue("@Amount", jsonDataSale.Amount)
                    cm.Parameters.AddWithValue("@SharesNumber", jsonDataSale.SharesNumber)
                    cm.Parameters.AddWithValue("@SharesAmount", jsonDataSale.SharesAmount)
                    cm.Parameters.AddWithValue("@Last4Digits", If(jsonDataSale.Last4Digits, ""))
                    cm.Parameters.AddWithValue("@OperationId", jsonDataSale.OperationId)
                    cm.Parameters.AddWithValue("@CardType", If(jsonDataSale.CardType, ""))
                    cm.Parameters.AddWithValue("@AccountingDate", If(jsonDataSale.AccountingDate, ""))
                    cm.Parameters.AddWithValue("@AccountNumber", If(jsonDataSale.AccountNumber, ""))
                    cm.Parameters.AddWithValue("@CardBrand", If(jsonDataSale.CardBrand, ""))
                    cm.Parameters.AddWithValue("@RealDate", If(jsonDataSale.RealDate, ""))
                    cm.Parameters.AddWithValue("@EmployeeId", jsonDataSale.EmployeeId)
                    cm.Parameters.AddWithValue("@Tip", jsonDataSale.Tip)
                    cm.Parameters.AddWithValue("@SaleType", jsonDataSale.SaleType)
                    cm.Parameters.AddWithValue("@PosMode", jsonDataSale.PosMode)
                    cm.Connection.Open()                 'Abre la conexion
                    ' Set before ExecuteNonQuery, which is when the timeout applies: 90 seconds.
                    cm.CommandTimeout = 90       '1 min y medio
                    cm.ExecuteNonQuery()                 'Lo ejecuta el comando

                    ' With a debugger attached, the executed SQL is written to the log after a
                    ' successful insert, with the same "ERROR" prefix used for failures.
                    If Debugger.IsAttached Then

                        Log(dirdellog, String.Format("ERROR – ‘{0}’", "Ejecutar") & Now.ToString & "-" & sSql, "", False, MessageBoxIcon.Error, sConPath, False)
                    End If

                    ' True means ExecuteNonQuery did not throw; the number of affected rows is not
                    ' checked.
                    Return True


                End Using
            End Using

        Catch ex As System.Data.SqlClient.SqlException
            ' A database error is logged together with the SQL text and the stack trace, and False
            ' makes DataReceived show status 10.
            Log(dirdellog, String.Format("ERROR – ‘{0}’", "SqlException ") & ex.Message & sSql, " - " & sConPath & "-" & ex.StackTrace & sSql, True, MessageBoxIcon.Error, "Cuadro de Mensaje", False)
            Return False
        Catch exSys As Exception
            Log(dirdellog, String.Format("ERROR – ‘{0}’", exSys.Message), sConPath & " - " & exSys.StackTrace & sSql, False, MessageBoxIcon.Error, sConPath, False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Managing the sent and received from POS messages and PC
    ''' </summary>
    ''' <param name="message"></param>
    Private Async Function DataReceived(message As String) As Task

        ' The serial event runs on a worker thread, so the call is re-entered on the UI thread
        ' through Invoke, which blocks until it returns. The body contains no Await, so all of it
        ' has run by then, and the caller's Await finishes with Closed already updated for this
        ' message.
        If InvokeRequired Then
            Invoke(Sub() DataReceived(message))
        Else
            Try
                ' Each message decides Closed afresh. Intermediate (112), poll and unhandled
                ' replies leave it False, so the form keeps waiting.
                Closed = False
                ' Data has arrived, so the connection timer is stopped; the next SendMessages call
                ' restarts it.
                POSIntegrado.Instance.StopTimerForConnetion()
                ' A Nothing result from ProcessData skips every branch, and nothing is printed.
                Dim posResponse = POSIntegrado.Instance.ProcessData(message)

                If posResponse IsNot Nothing Then
                    ' Approval is decided by the text "Aprobada" or "Aprobado" in ResponseMessage,
                    ' not by ResponseCode; a Nothing message makes Contains throw, and
                    ' ExceptionMessage handles it. The poll branch neither returns nor sets
                    ' Closed.
                    If posResponse.FunctionCode = 106 Then
                        Dim pollResponse = CType(posResponse, Responses.PollResponse)
                        If pollResponse.ResponseMessage.Contains("Aprobada") Or pollResponse.ResponseMessage.Contains("Aprobado") Then
                            RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Conexion con POS establecida correctamente." & vbCrLf)
                        Else
                            RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Error, no se pudo establecer la conexión con el POS" & vbCrLf)
                        End If
                    End If

                    If posResponse.FunctionCode = 100 Then
                        Dim saleResponse = CType(posResponse, Responses.SaleResponse)
                        ' On approval, status 8 is printed, the reply is kept in jsonDataSale and
                        ' the tuple is filled before saving. For example, OperationId 42 gives
                        ' Item1 "42". Closed is set whether GrabarVenta succeeds (status 9) or
                        ' fails (status 10), so the caller receives the approved tuple even when
                        ' the database insert failed.
                        If saleResponse.ResponseMessage.Contains("Aprobado") Or saleResponse.ResponseMessage.Contains("Aprobada") Then
                            SendMessages(8)

                            jsonDataSale = saleResponse
                            response.Item1 = saleResponse.OperationId.ToString
                            response.Item2 = saleResponse.SaleType.ToString
                            response.Item3 = saleResponse.CardType
                            response.Item4 = saleResponse.ResponseMessage

                            ' The insert runs synchronously on the UI thread, so the form stays
                            ' unresponsive for up to the 90-second command timeout.
                            If GrabarVenta() Then
                                SendMessages(9)

                                Closed = True
                            Else
                                SendMessages(10)

                                Closed = True
                            End If
                        Else
                            SendMessages(11)
                            Closed = True
                        End If

                        Return
                    End If

                    If posResponse.FunctionCode = 101 Then
                        ' The last-voucher reply is read as a SaleResponse. Status 14 formats
                        ' voucherType and voucher, which this branch does not set.
                        Dim lastVoucherResponse = CType(posResponse, Responses.SaleResponse)
                        If lastVoucherResponse.ResponseMessage.Contains("Aprobado") Or lastVoucherResponse.ResponseMessage.Contains("Aprobada") Then
                            response.Item1 = lastVoucherResponse.OperationId.ToString
                            response.Item2 = lastVoucherResponse.SaleType.ToString
                            response.Item3 = lastVoucherResponse.CardType
                            response.Item4 = lastVoucherResponse.ResponseMessage
                            SendMessages(14)

                            Closed = True

                        Else
                            SendMessages(15)

                            Closed = True
                        End If

                        Return
                    End If

                    If posResponse.FunctionCode = 102 Then
                        Dim refundResponse = CType(posResponse, Responses.RefundResponse)
                        If refundResponse.ResponseMessage.Contains("Aprobado") Or refundResponse.ResponseMessage.Contains("Aprobada") Then
                            ' The voucher fields are set before status 17 so its text includes
                            ' them; OperationId 42 prints "Anulación de Venta/42 realizada
                            ' exitosamente."
                            voucherType = "Anulación de Venta"

                            voucher = refundResponse.OperationId.ToString
                            SendMessages(17)

                            response.Item1 = refundResponse.OperationId.ToString
                            response.Item2 = refundResponse.FunctionCode.ToString
                            response.Item3 = refundResponse.AuthorizationCode
                            response.Item4 = refundResponse.ResponseMessage

                            Closed = True
                        Else
                            SendMessages(18)

                            Closed = True
                        End If

                        Return
                    End If

                    If posResponse.FunctionCode = 103 Then
                        Dim closeResponse = CType(posResponse, Responses.CloseResponse)
                        If closeResponse.ResponseMessage.Contains("Aprobado") Or closeResponse.ResponseMessage.Contains("Aprobada") Then
                            SendMessages(20)
                            ' For a close, only Item1 is filled, with the function code as text
                            ' (for example "103"); the other items stay empty.
                            response.Item1 = closeResponse.FunctionCode.ToString

                            Closed = True
                        Else
                            SendMessages(21)

                            Closed = True
                        End If

                        Return
                    End If

                    If posResponse.FunctionCode = 104 Then
                        Dim totalsResponse = CType(posResponse, Responses.TotalsResponse)
                        If totalsResponse.ResponseMessage.Contains("Aprobado") Or totalsResponse.ResponseMessage.Contains("Aprobada") Then
                            SendMessages(23)
                            ' Item3 and Item4 both receive ResponseMessage; the same pattern is
                            ' used for details (105) below.
                            response.Item1 = totalsResponse.ResponseCode.ToString
                            response.Item2 = totalsResponse.FunctionCode.ToString
                            response.Item3 = totalsResponse.ResponseMessage
                            response.Item4 = totalsResponse.ResponseMessage

                            Closed = True
                        Else
                            SendMessages(24)

                            Closed = True
                        End If

                        Return
                    End If

                    If posResponse.FunctionCode = 105 Then
                        Dim detailsResponse = CType(posResponse, Responses.DetailsResponse)
                        If detailsResponse.ResponseMessage.Contains("Aprobado") Or detailsResponse.ResponseMessage.Contains("Aprobada") Then
                            SendMessages(26)
                            response.Item1 = detailsResponse.ResponseCode.ToString
                            response.Item2 = detailsResponse.FunctionCode.ToString
                            response.Item3 = detailsResponse.ResponseMessage
                            response.Item4 = detailsResponse.ResponseMessage

                            Closed = True
                        Else
                            SendMessages(27)

                            Closed = True
                        End If

                        Return
                    End If

                    If posResponse.FunctionCode = 107 Then
                        Dim setNormalModeResponse = CType(posResponse, Responses.SetNormalModeResponse)
                        If setNormalModeResponse.ResponseMessage.Contains("Aprobado") Or setNormalModeResponse.ResponseMessage.Contains("Aprobada") Then
                            SendMessages(29)
                            ' The numeric FunctionCode is converted implicitly to String here,
                            ' giving "107".
                            response.Item1 = setNormalModeResponse.FunctionCode

                            Closed = True
                        Else
                            SendMessages(30)

                            Closed = True
                        End If

                        Return
                    End If

                    ' For codes 108, 110, 111, 113, 114 and 115 the reply is only cast. Nothing is
                    ' printed, Closed stays False and the tuple is left unchanged, so the form
                    ' waits until Cancel, which closes it directly for these functionalities. A
                    ' reply that is not of the named type makes CType throw InvalidCastException,
                    ' and ExceptionMessage handles it.
                    If posResponse.FunctionCode = 108 Then
                        Dim returnResponse = CType(posResponse, Responses.ReturnResponse)
                    End If

                    If posResponse.FunctionCode = 110 Then
                        Dim salesBySellerResponse = CType(posResponse, Responses.SalesBySellerResponse)
                    End If

                    If posResponse.FunctionCode = 111 Then
                        Dim tipReporteResponse = CType(posResponse, Responses.TipReportResponse)
                    End If

                    If posResponse.FunctionCode = 113 Then
                        Dim defaultSaleTypeResponse = CType(posResponse, Responses.DefaultSaleTypeResponse)
                    End If

                    If posResponse.FunctionCode = 114 Then
                        Dim parameterReportResponse = CType(posResponse, Responses.ParameterReportResponse)
                    End If

                    If posResponse.FunctionCode = 115 Then
                        Dim simReportResponse = CType(posResponse, Responses.SimReportResponse)
                    End If

                    ' This is the terminal's answer to the cancel sent by BtnCancelar.
                    If posResponse.FunctionCode = 116 Then
                        Dim cancelSaleResponse = CType(posResponse, Responses.CancelSaleResponse)

                        If cancelSaleResponse.ResponseMessage.Contains("Aprobado") Or cancelSaleResponse.ResponseMessage.Contains("Aprobada") Then
                            SendMessages(53)

                            Closed = True
                        Else
                            SendMessages(54)

                            Closed = True
                        End If

                        Return
                    End If

                    'Intermedio - 112
                    If posResponse.FunctionCode = 112 Then
                        ' Intermediate progress steps during an operation; Closed stays False, so
                        ' the form keeps waiting for the final reply. Invoke runs synchronously on
                        ' the UI thread, and ReportarIntermedio contains no Await, so its line is
                        ' appended before Invoke returns.
                        Dim saleIntermediateMessageResponse = CType(posResponse, Responses.SaleIntermediateMessageResponse)

                        Invoke(Async Sub()

                                   Await ReportarIntermedio(saleIntermediateMessageResponse.MessageCode)

                               End Sub)
                    End If

                End If
            Catch ex As Exception
                ' ExceptionMessage sets Closed, so SerialPort_DataReceived closes the form as soon
                ' as this call returns.
                ExceptionMessage(ex.Message)
            End Try
        End If

    End Function


    ''' <summary>
    ''' Evento que maneja la recepcion de datos via puerto COM
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Async Sub SerialPort_DataReceived(sender As Object, e As IO.Ports.SerialDataReceivedEventArgs)
        Try
            ' This check catches a Closed flag left set by ExceptionMessage or by a reply from an
            ' earlier event; Invoke blocks the serial thread until CloseForm has run on the UI
            ' thread.
            If Closed Then
                Invoke(Sub()
                           CloseForm()
                       End Sub)
            End If

            ' The data is read on the serial event's thread, before any switch to the UI thread.
            Dim message As String = POSIntegrado.Instance.UsbReadData()

            ' This completes only after DataReceived has run on the UI thread, so the check below
            ' sees the Closed value set by this message. All exceptions in the handler, including
            ' those from a form that is already closed, are ignored by the empty Catch.
            Await DataReceived(message)

            If Closed Then
                Invoke(Sub()
                           CloseForm()
                       End Sub)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Every status sent through here restarts the library's connection timer, both the request
    ''' statuses printed before a command and the outcome statuses printed after a reply. Being an
    ''' Async Sub, it cannot be awaited, but ResponseWorker contains no Await, so the line is
    ''' appended before this method returns.
    ''' </summary>
    Private Async Sub SendMessages(message As Integer)
        POSIntegrado.Instance.StartTimerForConnetion()
        Await ResponseWorker(message)
    End Sub

    ''' <summary>
    ''' Maps a status code to one timestamped line in RtbMessage and records it in status. The
    ''' method is Async but contains no Await, so it runs to the end on the calling thread, which
    ''' must be the UI thread because it touches the control. Codes with no Case, such as 0 or
    ''' anything above 56, print nothing. The timestamp is converted to UTC and back to local time,
    ''' then formatted with the current culture's default date format.
    ''' </summary>
    Private Async Function ResponseWorker(sta As Integer) As Task

        status = sta

        Select Case status
            Case 1
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Conectando Puertos..." & vbCrLf)
            Case 2
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Conexion Establecida." & vbCrLf)
            Case 3
                messageError = "Error, no se pudo establecer la conexión con algun Puerto"
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> " & messageError & vbCrLf)

            Case 4
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Conectando con POS..." & vbCrLf)
            Case 5
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Conexion con POS establecida correctamente." & vbCrLf)
            Case 6
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Error, no se pudo establecer la conexión con el POS" & vbCrLf)

            Case 7
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Realizando Venta $" & Amount & "..." & vbCrLf)
            Case 8
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Venta realizada exitosamente" & vbCrLf)
            Case 9
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "->Venta grabada exitosamente." & vbCrLf)

            Case 10
                messageError = "Error al grabar comprobante de Venta SoltaRix"
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> " & messageError & vbCrLf)
            Case 11
                messageError = "Error, no se pudo completar la venta"
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> " & messageError & vbCrLf)
            ' Prints messageError as left by an earlier status, then pauses the calling thread for
            ' 200 ms.
            Case 12

                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> " & messageError & vbCrLf)

                Threading.Thread.Sleep(200)

            Case 13
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Realizando petición último voucher..." & vbCrLf)
            Case 14
                ' Formats voucherType and voucher, which only the refund branch of DataReceived
                ' assigns.
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> " & String.Format("Ultimo voucher - {0}/{1} - encontrado exitosamente.", voucherType, voucher) & vbCrLf)
            Case 15
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Error, no se pudo obtener el último voucher." & vbCrLf)

            Case 16
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> " & String.Format("Realizando petición anulacion voucher {0}...", Content) & vbCrLf)
            Case 17
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> " & String.Format("{0}/{1} realizada exitosamente.", voucherType, voucher) & vbCrLf)
            Case 18
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Error, no se pudo anular la venta." & vbCrLf)

                ' Case 18 does not set messageError, so the logged text is whatever an earlier
                ' error status stored.
                Log(dirdellog, String.Format("ERROR – ‘{0}’", messageError), "", False, MessageBoxIcon.Information, "Cuadro de Mensaje", False)
            Case 19
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Realizando petición para realizar cierre..." & vbCrLf)
            Case 20
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Cierre realizado con exito." & vbCrLf)
            Case 21
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Error, no se pudo realizar el cierre." & vbCrLf)

            Case 22
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Realizando petición de Totales..." & vbCrLf)
            Case 23
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Totales encontrados exitosamente." & vbCrLf)
            Case 24
                messageError = "Error, no se pudo obtener los totales."
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> " & messageError & vbCrLf)

            Case 25
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Realizando petición de detalle de venta..." & vbCrLf)
            Case 26
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Detalles de venta encontrados exitosamente." & vbCrLf)
            Case 27
                messageError = "Error, no se pudo obtener los detalles de venta."
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> " & messageError & vbCrLf)

            Case 28
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Realizando cambio a modo normal..." & vbCrLf)
            Case 29
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Modo normal activado exitosamente." & vbCrLf)
            Case 30
                messageError = "Error, no se pudo cambiar a modo normal."
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> " & messageError & vbCrLf)

            Case 31
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Realizando devolucion de venta..." & vbCrLf)
            Case 32
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Devolución realizada con exito." & vbCrLf)
            Case 33
                messageError = "Error, no se pudo realizar la devolución."
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> " & messageError & vbCrLf)

            Case 34
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Solicitando duplicado..." & vbCrLf)
            Case 35
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Duplicado solicitado con exito." & vbCrLf)
            Case 36
                messageError = "Error, al solicitar duplicado."
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> " & messageError & vbCrLf)

            Case 37
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Solicitando ventas por vendedor..." & vbCrLf)
            Case 38
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Ventas por vendedor encontradas con exito." & vbCrLf)
            Case 39
                messageError = "Error, al solicitar ventas por vendedor."
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> " & messageError & vbCrLf)

            Case 40
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Solicitando report de propinas..." & vbCrLf)
            Case 41
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Report de propinas encontrado con exito." & vbCrLf)
            Case 42
                messageError = "Error, al solicitar reporte de propinas."
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> " & messageError & vbCrLf)

            Case 43
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Solictando cambio tipo compra predeterminada.." & vbCrLf)
            Case 44
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Tipo de compra predeterminada cambiada con exito." & vbCrLf)
            Case 45
                messageError = "Error, al intentar cambiar tipo de compra predeterminada."
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> " & messageError & vbCrLf)

            Case 46
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Solictando reporte de parametros.." & vbCrLf)
            Case 47
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Reporte de parametros encontrado con exito." & vbCrLf)
            Case 48
                messageError = "Error, al solicitar reporte de parametros."
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> " & messageError & vbCrLf)

            Case 49
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Solictando reporte de SIM.." & vbCrLf)
            Case 50
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Reporte de SIM encontrado con exito." & vbCrLf)
            Case 51
                messageError = "Error, al solicitar reporte de SIM."
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> " & messageError & vbCrLf)

            Case 52
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Cancelando venta.." & vbCrLf)
            Case 53
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Venta cancelada con exito." & vbCrLf)
            Case 54
                messageError = "Error, al cancelar Venta."
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> " & messageError & vbCrLf)
            ' Status 55 prints the same text as 54.
            Case 55
                messageError = "Error, al cancelar Venta."
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> " & messageError & vbCrLf)

            Case 56
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Cerando ventana..." & vbCrLf)
        End Select
    End Function

    ''' <summary>
    ''' Maps the MessageCode of an intermediate (112) reply, from 78 to 84, to a progress line; any
    ''' other code prints nothing. It is reached only through the Invoke in DataReceived, so it runs
    ''' on the UI thread, and it contains no Await, so it completes synchronously.
    ''' </summary>
    Private Async Function ReportarIntermedio(intermedio As Integer) As Task

        Select Case intermedio

            Case 78
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Lectura de Trajeta..." & vbCrLf)
            Case 79
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Confirmando Importe..." & vbCrLf)
            Case 80
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Selección de cuota..." & vbCrLf)
            Case 81
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Entrada de PIN..." & vbCrLf)
            Case 82
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Enviando transacción a Soltarix..." & vbCrLf)
            Case 83
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Entrada de Propina..." & vbCrLf)
            Case 84
                RtbMessage.AppendText(Now.ToUniversalTime().ToLocalTime & "-> Entrada de Vuelto..." & vbCrLf)
        End Select
    End Function

End Class
