' Runs one request against a card terminal over a serial port inside a modal progress form, then
' hands the result back through ReturnResponse. The constructor only stores the request; the Shown
' event opens the port and starts BackgroundWorker1, whose Send method polls the terminal, sends
' the command chosen by Functionality and loops on ReadingData until a final reply, a failure
' limit or a cancel. Each stage is a numbered step given to ProgressAuto, which keeps it in status
' and has ResponseWorker write the matching line on the UI thread. Steps that end an operation
' call ExitPOS, which closes the form and releases ShowDialog. Approved sale replies are also
' inserted into SQL Server by GrabarVenta, and the Cancel button stops the read loop and, for a
' sale, sends a cancel command to the terminal.
Imports System.Data.SqlClient
Imports System.Threading
Imports DevComponents.DotNetBar
Imports Newtonsoft.Json
Imports MivaVio

''' <summary>
''' Callers build it with the request values and then call ReturnResponse. All the work happens
''' between the form being shown and the form closing itself, so each instance serves a single
''' request.
''' </summary>
Public Class SoltaRix

    ''' <summary>
    ''' Only stores the request: no port or terminal traffic happens until the form is shown. The
    ''' bar starts at 2 and each later ProgressAuto adds 1, so its value rises through the run until
    ''' ExitPOS fills it to 100. A functionality that has no Case in Send gets only the initial
    ''' poll.
    ''' </summary>
    Public Sub New(functionality As Integer, amount As Long, saleType As Integer, authorizationCode As String, ticket As String, sendMessage As Boolean, printOnPos As Boolean,
             employedId As Integer, content As String, strcon As String, puertoCom As String)

        ' Esta llamada es exigida por el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        ProgressBarX1.Value = 2
        ProgressBarX1.ProgressType = DevComponents.DotNetBar.eProgressItemType.Standard


        ' These assignments go through the properties, which do nothing but set the backing fields
        ' declared further down.
        Me.Functionality = functionality
        Me.Amount = amount
        Me.SaleType = saleType
        Me.AuthorizationCode = authorizationCode
        Me.Ticket = ticket
        Me.SendMessage = sendMessage
        Me.PrintOnPos = printOnPos
        Me.EmployedId = employedId
        Me.Content = content
        Me.StrCon = strcon
        Me.PuertoCom = puertoCom

        ' A 30-second time on a date base. SoltaRix_Shown sets the same value again just before
        ' the exchange starts.
        DtiTiempoRestante.Value = New DateTime(2000, 1, 1, 0, 0, 30)
        RichTextBox1.Text = ""

        'determinar Sale Mode
        If _functionality = FunctionRequest.Sale Then
            saleMode = True
        Else
            saleMode = False
        End If
    End Sub

    ''' <summary>
    ''' Plays two roles. Functionality holds one of these values to pick the branch in Send, and the
    ''' terminal answers with the same number as its reply code, so each branch compares the parsed
    ''' reply code with the value it sent. Reply codes 78 to 84 lie outside this range; they are
    ''' progress codes handled by ReportarIntermedio.
    ''' </summary>
    Friend Enum FunctionRequest
        Sale = 100
        LastVoucher = 101
        Refund = 102
        Close = 103
        Totals = 104
        Details = 105
        Poll = 106
        SetNormalMode = 107
        ReturnR = 108
        DuplicateOthers = 109
        SalesBySeller = 110
        TipReport = 111
        AlternativeSaleExemptedAffects = 112
        DefaultSaleType = 113
        ParameterReport = 114
        SimReport = 115
        CancelSale = 116
    End Enum

    ''' <summary>
    ''' Chooses the Select Case branch in Send and decides whether Cancel sends a cancel command. It
    ''' is an Integer, so it is compared with FunctionRequest members by their numeric value.
    ''' </summary>
    Public Property Functionality As Integer
        Get
            Return _functionality
        End Get
        Set(value As Integer)
            _functionality = value
        End Set
    End Property

    ''' <summary>
    ''' Passed unchanged to SendSale, printed in the step 7 line, and sent as text through CStr for
    ''' ReturnR.
    ''' </summary>
    Public Property Amount As Long
        Get
            Return _amount
        End Get
        Set(value As Long)
            _amount = value
        End Set
    End Property

    Public Property AuthorizationCode As String
        Get
            Return _authorizationCode
        End Get
        Set(value As String)
            _authorizationCode = value
        End Set
    End Property

    ''' <summary>
    ''' Passed to SendSale together with Amount, PrintOnPos, SaleType, SendMessage and EmployedId.
    ''' </summary>
    Public Property Ticket As String
        Get
            Return _ticket
        End Get
        Set(value As String)
            _ticket = value
        End Set
    End Property

    Public Property SendMessage As Boolean
        Get
            Return _sendMessage
        End Get
        Set(value As Boolean)
            _sendMessage = value
        End Set
    End Property

    Public Property PrintOnPos As Boolean
        Get
            Return _printOnPos
        End Get
        Set(value As Boolean)
            _printOnPos = value
        End Set
    End Property

    Public Property EmployedId As Integer
        Get
            Return _employedId
        End Get
        Set(value As Integer)
            _employedId = value
        End Set
    End Property

    ''' <summary>
    ''' Read by two commands: SendSale in the sale branch and SendDefaultSale, where it becomes the
    ''' new default.
    ''' </summary>
    Public Property SaleType As Integer
        Get
            Return _saleType
        End Get
        Set(value As Integer)
            _saleType = value
        End Set
    End Property

    ''' <summary>
    ''' Request text for the branches that need one. The refund, return, duplicate, seller-sales and
    ''' tip-report commands receive it, and the step 16 line echoes it as the voucher being
    ''' annulled.
    ''' </summary>
    Public Property Content As String
        Get
            Return _content
        End Get
        Set(value As String)
            _content = value
        End Set
    End Property

    ''' <summary>
    ''' Connection string that GrabarVenta opens for each insert.
    ''' </summary>
    Public Property StrCon As String
        Get
            Return _strCon
        End Get
        Set(value As String)
            _strCon = value
        End Set
    End Property

    ''' <summary>
    ''' Serial port name passed to ConecctionPort when the form is shown.
    ''' </summary>
    Public Property PuertoCom As String
        Get
            Return _puertoCom
        End Get
        Set(value As String)
            _puertoCom = value
        End Set
    End Property

    Dim _strCon As String
    Dim _puertoCom As String

#Region "Propiedades Locales"

    Dim _functionality As Integer
    Dim _amount As Long
    Dim _saleType As Integer


    Dim _authorizationCode As String
    Dim _ticket As String
    Dim _sendMessage As Boolean
    Dim _printOnPos As Boolean
    Dim _employedId As Integer
    Dim _content As String


    ''' <summary>
    ''' Holds the outcome of IniciarComunicacionCom. The worker is started only when it is True.
    ''' </summary>
    Dim _Conexion As Boolean
    ''' <summary>
    ''' Holds the last progress code (78 to 84) seen during a sale. It is set on the worker thread
    ''' just before ReportarIntermedio reads it on the UI thread.
    ''' </summary>
    Dim intermedio As Integer
    ''' <summary>
    ''' Text shared between the worker and ResponseWorker. Send and Cancel set it before raising
    ''' step 12 or a failure step, and ResponseWorker then prints it or replaces it with the fixed
    ''' text for that step.
    ''' </summary>
    Dim messageError As String

    ''' <summary>
    ''' ReadingData replaces each root/data pair when it deserializes an approved reply for that
    ''' function; until then the pair holds the empty instances created here. jsonDataSale feeds
    ''' GrabarVenta, and the sale, refund and return data objects feed the voucher text in Send.
    ''' </summary>
    Dim rootObjectSale As New SaleJObject.RootObjectSale
    Public jsonDataSale As New SaleJObject.JsonDataSale
    Dim rootObjectRefund As New RefundObject.RootObjectRefund
    Public jsonDataRefund As New RefundObject.JsonDataRefund
    Dim rootObjectReturn As New ReturnObject.RootObjectReturn
    Public jsonDataReturn As New ReturnObject.JsonDataReturn
    Dim rootObjectTotals As New TotalsObject.RootObjectTotals
    Public jsonDataTotals As New TotalsObject.JsonDataTotals
    Dim rootObjectDetails As New DetailsObjectDetails.RootObjectDetails
    Public sErrorTime As String
    Public sLogFormat As String
    Public logfile As String
    ''' <summary>
    ''' Path under the application folder. Every log call in this class passes it to ErrorLog as
    ''' sPathName.
    ''' </summary>
    Public dirdellog As String = My.Application.Info.DirectoryPath & "\log\" & "T_Log.txt"
    ''' <summary>
    ''' Set by the Cancel button and cleared again at the start of Cancel's UI-thread pass.
    ''' </summary>
    Dim cancelSale As Boolean = False
    Dim saliendo As Boolean = False
    Dim saleMode As Boolean = False
    ''' <summary>
    ''' Text for the success lines of steps 14 and 17. Send fills it from the stored reply objects,
    ''' and ReadingData fills it when the terminal has no transactions.
    ''' </summary>
    Dim voucher As String
    Dim voucherType As String
    ''' <summary>
    ''' Step number most recently passed to ProgressAuto. ResponseWorker reads it when it runs, not
    ''' when the step was raised.
    ''' </summary>
    Dim status As Integer
    Dim progress As Integer = 0
    ''' <summary>
    ''' Result returned to the caller by ReturnResponse, and its slots mean different things per
    ''' function. For an approved sale they hold OperationId, SaleType, CardType and the raw reply.
    ''' For refund and return the second and third hold FunctionCode and AuthorizationCode. Failure
    ''' paths put the error text in code_response or estado_response and blank string_response.
    ''' </summary>
    Dim response As (string_response As String, code_response As String, estado_response As String, respuesta As String) = ("", "", "", "")
#End Region


    ''' <summary>
    ''' A new source is created in SoltaRix_Shown before the worker starts, because ReadingData
    ''' reads it on every pass. Only the Cancel button cancels it.
    ''' </summary>
    Private _cancellationTokenSource As CancellationTokenSource
    ''' <summary>
    ''' Terminal reply codes that have a message. ReadingData ends a read on a failed reply whose
    ''' code is a key here, and the sale loop puts that message into response.
    ''' </summary>
    Private dic As Generic.Dictionary(Of Integer, String) = Dictionaries.GetDicTbkResponses
    Private token As CancellationToken

    ''' <summary>
    ''' Runs once the dialog is visible. DoEvents first processes pending messages so the window
    ''' appears before the blocking port setup below.
    ''' </summary>
    Private Sub SoltaRix_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        Application.DoEvents()

        DtiTiempoRestante.Value = New DateTime(2000, 1, 1, 0, 0, 30)

        ' This source must exist before RunWorkerAsync, because ReadingData dereferences it on its
        ' first pass.
        _cancellationTokenSource = New CancellationTokenSource

        If IniciarComunicacionCom() Then
            _Conexion = True
        Else
            _Conexion = False
        End If

        If _Conexion Then
            If Not BackgroundWorker1.IsBusy Then 'Comprobamos que el hilo no sigue corriendo
                BackgroundWorker1.RunWorkerAsync()
            End If
        Else
            ' When the port fails no worker is started, so ExitPOS is what closes the dialog.
            ' ReturnResponse then returns with response still holding four empty strings.
            MsgBox("Error de Conexión con Puerto COM")
            ExitPOS()
        End If
    End Sub

    ''' <summary>
    ''' Blocks in ShowDialog for the whole exchange, and the wait ends only when ExitPOS closes the
    ''' form. The returned tuple is whatever ReadingData, Send or Cancel last stored in response.
    ''' </summary>
    Public Function ReturnResponse() As (String, String, String, String)
        ShowDialog()
        Return response
    End Function

    ''' <summary>
    ''' Raises step 1, then step 2 or step 3 depending on Item1 of ConecctionPort's result. These
    ''' calls run on the UI thread, so ProgressAuto shows them directly without the worker. Step 3
    ''' also logs the error; closing the form is left to SoltaRix_Shown.
    ''' </summary>
    Private Function IniciarComunicacionCom() As Boolean
        ProgressAuto(1)
        Dim gestorPuertos = New PuertosCOM
        Dim ConectaOk = False
        Dim ports = gestorPuertos.portsUpdate()

        If gestorPuertos.ConecctionPort(_puertoCom).Item1 Then
            ConectaOk = True
        End If

        If ConectaOk Then
            ProgressAuto(2)
        Else
            ProgressAuto(3)
        End If

        Return ConectaOk

    End Function

    ''' <summary>
    ''' Records the step in status and advances the bar by one, then decides where its message is
    ''' shown. Steps 1 to 3 come from IniciarComunicacionCom on the UI thread and call
    ''' ResponseWorker directly, as does step 12 when Cancel reports it on the UI thread (the worker
    ''' may have finished by then, and ReportProgress would throw). Steps 52 to 54 come from Cancel
    ''' and run through Invoke. Every other step goes through ReportProgress, so ProgressChanged
    ''' shows it on the UI thread.
    ''' </summary>
    Private Sub ProgressAuto(ByVal s As Integer)
        ' During Dispose, which ExitPOS starts, a late step returns here without touching the
        ' controls.
        If Disposing Then
            Exit Sub
        End If

        status = s
        ' The bar is always changed on the UI thread, whichever thread calls. Its new value then
        ' serves as the report number below.
        If InvokeRequired Then
            Invoke(Sub() ProgressBarX1.Value += 1)
        Else
            ProgressBarX1.Value += 1
        End If

        If (s >= 1 And s <= 3) Or (s = 12 And Not InvokeRequired) Then
            ResponseWorker()
        Else
            If s >= 52 And s <= 54 Then
                Invoke(Sub()
                           ResponseWorker()
                       End Sub)
            Else
                ' Worked case: with the bar at 10, step 4 raises it to 11 and reports 11;
                ' ProgressChanged finds 11 equal to the bar and prints step 4. If step 5 had
                ' already raised the bar to 12 before that handler ran, the report of 11 is
                ' dropped, and only the report of 12 prints, reading status 5.
                BackgroundWorker1.ReportProgress(ProgressBarX1.Value) 'el reporte se hace con un entero en este caso es el progressbar
            End If

        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. It leaves through Exit Function or through the
    ''' OperationCanceledException thrown by ReadingData. Its outcome reaches the form and the
    ''' caller through steps, response and ExitPOS, not through the return value.
    ''' </summary>
    Private Function Send() As Boolean
        If token.IsCancellationRequested Then
            Return Nothing
        End If

        If BackgroundWorker1.CancellationPending Then
            Return Nothing
        End If


        ' timeoutveces is the number of counted failures allowed, and realizadas counts them. A
        ' failure counts only when Item2 holds text, so replies with an empty Item2 keep a loop
        ' reading with no limit.
        Dim timeoutveces As Integer = 5
        Dim realizadas As Integer = 0

        Dim poll = New Poll()


        ProgressAuto(4)
        ' The poll must get a successful reply before the real command is sent. This 1 s pause
        ' comes before the first read, and ReadingData adds its own 2 s on top.
        Dim sendP = poll.PollRequest()

        Thread.Sleep(1000)

        realizadas = 0

        Do
            Dim datares = ReadingData()

            If datares.Item1 Then
                ProgressAuto(5)
                Exit Do
            Else
                ProgressAuto(6)

                If datares.Item2 <> "" Then
                    messageError = "TimeOut - " & datares.Item2
                    ' Counting starts at 0 and the check comes before the increment. With
                    ' timeoutveces at 5, the sixth counted failure logs the error, closes the form
                    ' and ends Send.
                    If timeoutveces = realizadas Then
                        Log(dirdellog, String.Format("ERROR – ‘{0}’", messageError))
                        ExitPOS()
                        Exit Function
                    End If
                    realizadas += 1
                End If
            End If

        Loop

        ' Reset for the command phase. Only the Sale branch raises timeoutveces to 20; every other
        ' branch keeps the 5 set for the poll.
        realizadas = 0

        Thread.Sleep(3000)

        ' A Functionality with no Case here, such as Poll, CancelSale or
        ' AlternativeSaleExemptedAffects, ends Send right after the poll exchange.
        Select Case _functionality

            Case FunctionRequest.Sale
                Dim sale = New Sale()

                ProgressAuto(7)
                Dim sendsale = sale.SendSale(Amount, Ticket, PrintOnPos, SaleType, SendMessage, EmployedId)
                ' In the sale loop, integer reply codes decide the outcome. Non-numeric replies
                ' from ReadingData, such as its "Comando ... no aprobado" text or the no-response
                ' text, count toward this limit of 20.
                timeoutveces = 20

                Do
                    Dim datares = ReadingData()
                    Dim valDatar As Integer
                    If Integer.TryParse(datares.Item2, valDatar) Then
                        ' Codes 78 to 84 come back as successful reads while the terminal goes
                        ' through card reading, amount confirmation, PIN entry and similar stages.
                        ' Each one adds a line, and the loop keeps reading until the final code
                        ' 100 arrives.
                        If datares.Item1 And (valDatar >= 78 And valDatar <= 84) Then
                            intermedio = valDatar

                            ' Send runs on the worker, so the Invoke path is the one normally
                            ' taken. Invoke waits for ReportarIntermedio to finish, so intermedio
                            ' cannot change before it is printed.
                            If InvokeRequired Then
                                Invoke(Sub()
                                           ReportarIntermedio()
                                       End Sub)
                            Else
                                ReportarIntermedio()
                            End If

                        ElseIf datares.Item1 And valDatar = FunctionRequest.Sale Then
                            ProgressAuto(8)

                            ' By this point ReadingData has stored the approved reply in
                            ' jsonDataSale, and GrabarVenta inserts it. Step 9 or step 10 then
                            ' closes the form through ResponseWorker.
                            If GrabarVenta() Then
                                ProgressAuto(9)
                                Exit Function
                            Else
                                ProgressAuto(10)
                                Exit Function
                            End If
                        ElseIf datares.Item1 = False And valDatar = FunctionRequest.Sale Then
                            ProgressAuto(11)
                            Exit Function
                        ElseIf datares.Item1 = False And dic.ContainsKey(valDatar) Then
                            messageError = dic(valDatar)
                            response = ("", messageError, "", "")
                            ProgressAuto(55)

                            Exit Function
                        End If

                    Else
                        If datares.Item2 <> "" Then
                            messageError = "TimeOut - " & datares.Item2
                            If timeoutveces = realizadas Then
                                Log(dirdellog, String.Format("ERROR – ‘{0}’", messageError))
                                response = ("", messageError, "", "")
                                ExitPOS()
                                Exit Function
                            End If
                            realizadas += 1
                        End If
                    End If
                Loop


            ' The reply carries the code of the last transaction rather than 101. The branch
            ' therefore reads the operation id from whichever stored reply object ReadingData
            ' filled for that code: 100 for a sale, 102 for a refund, 108 for a return. When
            ' ReadingData found no transactions it returns 101; none of the three cases match, and
            ' step 14 prints its message with voucher N/A.
            Case FunctionRequest.LastVoucher
                Dim lastSale = New LastSale()

                ProgressAuto(13)
                Dim sendsale = lastSale.SendLastSale(PrintOnPos)

                Do
                    Dim datares = ReadingData()

                    Dim valDatar As Integer
                    If Integer.TryParse(datares.Item2, valDatar) Then
                        If datares.Item1 Then
                            If valDatar = FunctionRequest.Sale Then
                                voucherType = "Venta"
                                voucher = jsonDataSale.OperationId.ToString

                            ElseIf valDatar = FunctionRequest.Refund Then
                                voucherType = "Anulación de Venta"
                                voucher = jsonDataRefund.OperationId.ToString

                            ElseIf valDatar = FunctionRequest.ReturnR Then
                                voucherType = "Devolución"
                                voucher = jsonDataReturn.OperationId.ToString
                            End If
                            ProgressAuto(14)
                            Exit Function
                        ElseIf datares.Item1 = False And valDatar = FunctionRequest.LastVoucher Then
                            ProgressAuto(15)
                            ExitPOS()
                            Exit Function
                        End If
                    Else
                        ' Each non-numeric reply prints messageError through step 12 and counts
                        ' against the limit of 5 kept from the poll.
                        If datares.Item2 <> "" Then
                            messageError = "TimeOut - " & datares.Item2
                            ProgressAuto(12)
                            If timeoutveces = realizadas Then
                                Log(dirdellog, String.Format("ERROR – ‘{0}’", messageError))
                                response.code_response = messageError
                                response.string_response = ""
                                ExitPOS()
                                Exit Function
                            End If
                            realizadas += 1
                        End If
                    End If
                Loop

            ' Content names the voucher to annul. On success, voucher takes the operation id from
            ' the refund reply that ReadingData deserialized into jsonDataRefund.
            Case FunctionRequest.Refund
                Dim refund = New Refund()
                ProgressAuto(16)
                Dim sendsale = refund.SendRefund(Content, PrintOnPos)
                Do
                    Dim datares = ReadingData()
                    Dim valDatar As Integer
                    If Integer.TryParse(datares.Item2, valDatar) Then
                        If datares.Item1 And valDatar = FunctionRequest.Refund Then
                            voucherType = "Anulación de Venta"
                            voucher = jsonDataRefund.OperationId.ToString
                            ProgressAuto(17)
                            Exit Function
                        ElseIf datares.Item1 = False And valDatar = FunctionRequest.Refund Then
                            ProgressAuto(18)
                            ' messageError here holds whatever text the last timeout or earlier
                            ' failure set. Step 18 prints its own fixed line and logs that same
                            ' messageError.
                            response.code_response = messageError
                            response.string_response = ""
                            ExitPOS()
                            Exit Function
                        End If
                    Else
                        If datares.Item2 <> "" Then
                            messageError = "TimeOut - " & datares.Item2
                            ProgressAuto(12)
                            If timeoutveces = realizadas Then
                                Log(dirdellog, String.Format("ERROR – ‘{0}’", messageError))
                                response.code_response = messageError
                                response.string_response = ""
                                ExitPOS()
                                Exit Function
                            End If
                            realizadas += 1
                        End If
                    End If
                Loop

            ' A successful close is reported to the caller as string_response "103". Failures and
            ' timeouts put their text in estado_response instead.
            Case FunctionRequest.Close
                Dim closeCmd = New MivaVio.Close()

                ProgressAuto(19)

                Dim sendsale = closeCmd.SendClose()
                Do
                    Dim datares = ReadingData()
                    Dim valDatar As Integer
                    If Integer.TryParse(datares.Item2, valDatar) Then
                        If datares.Item1 And valDatar = FunctionRequest.Close Then
                            response.string_response = "103"
                            ProgressAuto(20)
                            Exit Function
                        ElseIf datares.Item1 = False And valDatar = FunctionRequest.Close Then
                            ProgressAuto(21)
                            response.estado_response = messageError
                            response.string_response = ""
                            ExitPOS()
                            Exit Function
                        End If
                    Else
                        If datares.Item2 <> "" Then
                            messageError = "TimeOut - " & datares.Item2
                            ProgressAuto(12)
                            If timeoutveces = realizadas Then
                                response.estado_response = messageError
                                response.string_response = ""
                                ExitPOS()
                                Exit Function
                            End If
                            realizadas += 1
                        End If
                    End If
                Loop


            ' Totals and Details only confirm the reply code here. The parsed totals or details
            ' are already in response, because ReadingData filled it when it recognised the
            ' approved reply.
            Case FunctionRequest.Totals
                Dim totals = New Totals()

                ProgressAuto(22)
                Dim sendsale = totals.SendTotals(PrintOnPos)
                Do
                    Dim datares = ReadingData()
                    Dim valDatar As Integer
                    If Integer.TryParse(datares.Item2, valDatar) Then
                        If datares.Item1 And valDatar = FunctionRequest.Totals Then
                            ProgressAuto(23)
                            Exit Function
                        ElseIf datares.Item1 = False And valDatar = FunctionRequest.Totals Then
                            ProgressAuto(24)
                            response.estado_response = messageError
                            response.string_response = ""
                            ExitPOS()
                            Exit Function
                        End If
                    Else
                        If datares.Item2 <> "" Then
                            messageError = "TimeOut - " & datares.Item2
                            ProgressAuto(12)
                            If timeoutveces = realizadas Then
                                response.estado_response = messageError
                                response.string_response = ""
                                ExitPOS()
                                Exit Function
                            End If
                            realizadas += 1
                        End If
                    End If
                Loop


            Case FunctionRequest.Details
                Dim details = New Details()

                ProgressAuto(25)
                Dim sendsale = details.SendDetails(PrintOnPos)
                Do
                    Dim datares = ReadingData()
                    Dim valDatar As Integer
                    If Integer.TryParse(datares.Item2, valDatar) Then
                        If datares.Item1 And valDatar = FunctionRequest.Details Then
                            ProgressAuto(26)
                            Exit Function
                        ElseIf datares.Item1 = False And valDatar = FunctionRequest.Details Then
                            ProgressAuto(27)
                            response.estado_response = messageError
                            response.string_response = ""
                            ExitPOS()
                            Exit Function
                        End If
                    Else
                        If datares.Item2 <> "" Then
                            messageError = "TimeOut - " & datares.Item2
                            ProgressAuto(12)
                            If timeoutveces = realizadas Then
                                response.estado_response = messageError
                                response.string_response = ""
                                ExitPOS()
                                Exit Function
                            End If
                            realizadas += 1
                        End If
                    End If
                Loop

            ' Success is reported as string_response "107", and failure or timeout text goes to
            ' code_response.
            Case FunctionRequest.SetNormalMode
                Dim nomalMode = New NormalMode()

                ProgressAuto(28)
                Dim sendsale = nomalMode.SendSetNomalMode()
                Do
                    Dim datares = ReadingData()
                    Dim valDatar As Integer
                    If Integer.TryParse(datares.Item2, valDatar) Then
                        If datares.Item1 And valDatar = FunctionRequest.SetNormalMode Then
                            ProgressAuto(29)
                            response.string_response = "107"
                            Exit Function
                        ElseIf datares.Item1 = False And valDatar = FunctionRequest.SetNormalMode Then
                            ProgressAuto(30)
                            response.string_response = ""
                            response.code_response = messageError
                            ExitPOS()
                            Exit Function
                        End If
                    Else
                        If datares.Item2 <> "" Then
                            messageError = "TimeOut - " & datares.Item2
                            ProgressAuto(12)
                            If timeoutveces = realizadas Then
                                response.string_response = ""
                                response.code_response = messageError
                                ExitPOS()
                                Exit Function
                            End If
                            realizadas += 1
                        End If
                    End If
                Loop

            ' Amount is sent as text together with Content. For this branch, response is filled
            ' only by ReadingData on approval; neither the failure path nor the timeout path here
            ' writes it.
            Case FunctionRequest.ReturnR
                Dim returnR = New MivaVio.ReturnR()

                ProgressAuto(31)
                Dim sendsale = returnR.SendReturn(Content, CStr(Amount), PrintOnPos)
                Do
                    Dim datares = ReadingData()
                    Dim valDatar As Integer
                    If Integer.TryParse(datares.Item2, valDatar) Then
                        If datares.Item1 = True And valDatar = FunctionRequest.ReturnR Then
                            ProgressAuto(32)
                            Exit Function
                        ElseIf datares.Item1 = False And valDatar = FunctionRequest.ReturnR Then
                            ProgressAuto(33)
                            Exit Function
                        End If
                    Else
                        If datares.Item2 <> "" Then
                            messageError = "TimeOut - " & datares.Item2
                            ProgressAuto(12)
                            If timeoutveces = realizadas Then
                                MsgBox(messageError)
                                ExitPOS()
                                Exit Function
                            End If
                            realizadas += 1
                        End If
                    End If
                Loop

            ' This branch and the report branches after it share one pattern. A start step n is
            ' followed by step n+1 on the matching success code or n+2 on the matching failure
            ' code. On timeout a message box is shown from the worker thread, then ExitPOS runs.
            Case FunctionRequest.DuplicateOthers
                Dim duplicate = New Duplicate()
                ProgressAuto(34)
                Dim sendsale = duplicate.SendDuplicate(Content, PrintOnPos)
                Do
                    Dim datares = ReadingData()
                    Dim valDatar As Integer
                    If Integer.TryParse(datares.Item2, valDatar) Then
                        If datares.Item1 And valDatar = FunctionRequest.DuplicateOthers Then
                            ProgressAuto(35)
                            Exit Function
                        ElseIf datares.Item1 = False And valDatar = FunctionRequest.DuplicateOthers Then
                            ProgressAuto(36)
                            Exit Function
                        End If
                    Else
                        If datares.Item2 <> "" Then
                            messageError = "TimeOut - " & datares.Item2
                            ProgressAuto(12)
                            If timeoutveces = realizadas Then
                                MsgBox(messageError)
                                ExitPOS()
                                Exit Function
                            End If
                            realizadas += 1
                        End If
                    End If
                Loop

            Case FunctionRequest.SalesBySeller
                Dim sellerSales = New SellerSales()
                ProgressAuto(37)
                Dim sendsale = sellerSales.SendSellerSales(Content, PrintOnPos)
                Do
                    Dim datares = ReadingData()
                    Dim valDatar As Integer
                    If Integer.TryParse(datares.Item2, valDatar) Then
                        If datares.Item1 And valDatar = FunctionRequest.SalesBySeller Then
                            ProgressAuto(38)
                            Exit Function
                        ElseIf datares.Item1 = False And valDatar = FunctionRequest.SalesBySeller Then
                            ProgressAuto(39)
                            Exit Function
                        End If
                    Else
                        If datares.Item2 <> "" Then
                            messageError = "TimeOut - " & datares.Item2
                            ProgressAuto(12)
                            If timeoutveces = realizadas Then
                                MsgBox(messageError)
                                ExitPOS()
                                Exit Function
                            End If
                            realizadas += 1
                        End If
                    End If
                Loop
            Case FunctionRequest.TipReport
                Dim tipsreport = New TipsReport()
                ProgressAuto(40)
                Dim sendsale = tipsreport.SendTipsReport(Content, PrintOnPos)
                Do
                    Dim datares = ReadingData()
                    Dim valDatar As Integer
                    If Integer.TryParse(datares.Item2, valDatar) Then
                        If datares.Item1 And valDatar = FunctionRequest.TipReport Then
                            ProgressAuto(41)
                            Exit Function
                        ElseIf datares.Item1 = False And valDatar = FunctionRequest.TipReport Then
                            ProgressAuto(42)
                            Exit Function
                        End If
                    Else
                        If datares.Item2 <> "" Then
                            messageError = "TimeOut - " & datares.Item2
                            ProgressAuto(12)
                            If timeoutveces = realizadas Then
                                MsgBox(messageError)
                                ExitPOS()
                                Exit Function
                            End If
                            realizadas += 1
                        End If
                    End If
                Loop

            ' Sends SaleType as the new default, and the request's Amount and Content take no
            ' part.
            Case FunctionRequest.DefaultSaleType
                Dim defaultsale = New DefaultSale()

                ProgressAuto(43)
                Dim sendsale = defaultsale.SendDefaultSale(SaleType)
                Do
                    Dim datares = ReadingData()
                    Dim valDatar As Integer
                    If Integer.TryParse(datares.Item2, valDatar) Then
                        If datares.Item1 And valDatar = FunctionRequest.DefaultSaleType Then
                            ProgressAuto(44)
                            Exit Function
                        ElseIf datares.Item1 = False And valDatar = FunctionRequest.DefaultSaleType Then
                            ProgressAuto(45)
                            Exit Function

                        End If
                    Else
                        If datares.Item2 <> "" Then
                            messageError = "TimeOut - " & datares.Item2
                            ProgressAuto(12)
                            If timeoutveces = realizadas Then
                                MsgBox(messageError)
                                ExitPOS()
                                Exit Function
                            End If
                            realizadas += 1
                        End If
                    End If
                Loop


            Case FunctionRequest.ParameterReport
                Dim parameter = New ParameterReport()
                ProgressAuto(46)
                Dim sendsale = parameter.SendParameterReport(PrintOnPos)
                Do
                    Dim datares = ReadingData()
                    Dim valDatar As Integer
                    If Integer.TryParse(datares.Item2, valDatar) Then
                        If datares.Item1 And valDatar = FunctionRequest.ParameterReport Then
                            ProgressAuto(47)
                            Exit Function
                        ElseIf datares.Item1 = False And valDatar = FunctionRequest.ParameterReport Then
                            ProgressAuto(48)
                            Exit Function
                        End If
                    Else
                        If datares.Item2 <> "" Then
                            messageError = "TimeOut - " & datares.Item2
                            ProgressAuto(12)
                            If timeoutveces = realizadas Then
                                MsgBox(messageError)
                                ExitPOS()
                                Exit Function
                            End If
                            realizadas += 1
                        End If
                    End If
                Loop

            Case FunctionRequest.SimReport
                Dim sim = New SimReport()

                ProgressAuto(49)
                Dim sendsale = sim.SendSimReport(PrintOnPos)
                Do
                    Dim datares = ReadingData()
                    Dim valDatar As Integer
                    If Integer.TryParse(datares.Item2, valDatar) Then
                        If datares.Item1 And valDatar = FunctionRequest.SimReport Then
                            ProgressAuto(50)
                            Exit Function
                        ElseIf datares.Item1 = False And valDatar = FunctionRequest.SimReport Then
                            ProgressAuto(51)
                            Exit Function
                        End If
                    Else
                        If datares.Item2 <> "" Then
                            messageError = "TimeOut - " & datares.Item2
                            ProgressAuto(12)
                            If timeoutveces = realizadas Then
                                MsgBox(messageError)
                                ExitPOS()
                                Exit Function
                            End If
                            realizadas += 1
                        End If
                    End If
                Loop

        End Select

    End Function

    ''' <summary>
    ''' Blocks until the terminal gives a reply this method can classify, and returns (success,
    ''' code-or-text). The 2 s sleep happens once per call, before the first read; unrecognised
    ''' replies are read again at once. Besides the returned tuple it fills the class field response
    ''' and the stored reply objects that Send and GrabarVenta rely on.
    ''' </summary>
    Private Function ReadingData() As (Boolean, String)

        ' This local hides the response field of the same name, so the code below writes the field
        ' through Me.response.
        Dim response As (resultCom As Boolean, responseCodeCom As String) = (False, "")
        Thread.Sleep(2000)
        Dim reading = New MivaVio.ReadingData
        Do
            ' A cancelled read throws OperationCanceledException, which ends Send on the worker
            ' thread; BackgroundWorker catches it there, so the worker finishes.
            If _cancellationTokenSource.IsCancellationRequested Then
                Throw New OperationCanceledException(_cancellationTokenSource.Token)
            End If

            Dim datares = reading.RecibingData

            ' Checked first, so a cancelled operation ends the read whatever its code, returning
            ' False with the terminal's code.
            If datares.Item2.Contains("Operacion Cancelada") Then
                response.resultCom = False
                response.responseCodeCom = datares.Item3
                Exit Do
            Else
                ' Item3 goes through Convert.ToInt32 in each test, so it has to be numeric text:
                ' Nothing gives 0, and other text throws FormatException. Approval is recognised
                ' by "Aprobado" or "Aprobada" in Item2, and only then is Item2 parsed as JSON.
                If datares.Item1 And Convert.ToInt32(datares.Item3) = FunctionRequest.Sale And (datares.Item2.Contains("Aprobado") Or datares.Item2.Contains("Aprobada")) Then
                    rootObjectSale = JsonConvert.DeserializeObject(Of SaleJObject.RootObjectSale)(datares.Item2)
                    Me.response.string_response = rootObjectSale.GetJsonData.OperationId.ToString
                    Me.response.code_response = rootObjectSale.GetJsonData.SaleType.ToString
                    Me.response.estado_response = rootObjectSale.GetJsonData.CardType.ToString
                    Me.response.respuesta = datares.Item2

                    jsonDataSale = rootObjectSale.GetJsonData

                    response.resultCom = True
                    response.responseCodeCom = datares.Item3
                    Exit Do

                ElseIf datares.Item1 = False And dic.ContainsKey(Convert.ToInt32(datares.Item3)) And Convert.ToInt32(datares.Item3) <> 0 Then

                    response.resultCom = False
                    response.responseCodeCom = datares.Item3
                    Exit Do

                ElseIf datares.Item1 And Convert.ToInt32(datares.Item3) = FunctionRequest.LastVoucher And datares.Item2.Contains("No hay transacciones") Then
                    voucherType = datares.Item2
                    voucher = "N/A"

                    Me.response.code_response = datares.Item3
                    Me.response.respuesta = datares.Item2


                    response.resultCom = True
                    response.responseCodeCom = datares.Item3
                    Exit Do
                ElseIf datares.Item1 And Convert.ToInt32(datares.Item3) = FunctionRequest.Refund And (datares.Item2.Contains("Aprobado") Or datares.Item2.Contains("Aprobada")) Then
                    rootObjectRefund = JsonConvert.DeserializeObject(Of RefundObject.RootObjectRefund)(datares.Item2)
                    Me.response.string_response = rootObjectRefund.GetJsonData.OperationId.ToString
                    Me.response.code_response = rootObjectRefund.GetJsonData.FunctionCode.ToString
                    Me.response.estado_response = rootObjectRefund.GetJsonData.AuthorizationCode.ToString
                    Me.response.respuesta = datares.Item2

                    jsonDataRefund = rootObjectRefund.GetJsonData

                    response.resultCom = True
                    response.responseCodeCom = datares.Item3
                    Exit Do

                ElseIf datares.Item1 And Convert.ToInt32(datares.Item3) = FunctionRequest.ReturnR And (datares.Item2.Contains("Aprobado") Or datares.Item2.Contains("Aprobada")) Then
                    rootObjectReturn = JsonConvert.DeserializeObject(Of ReturnObject.RootObjectReturn)(datares.Item2)
                    Me.response.string_response = rootObjectReturn.GetJsonData.OperationId.ToString
                    Me.response.code_response = rootObjectReturn.GetJsonData.FunctionCode.ToString
                    Me.response.estado_response = rootObjectReturn.GetJsonData.AuthorizationCode.ToString
                    Me.response.respuesta = datares.Item2

                    jsonDataReturn = rootObjectReturn.GetJsonData

                    response.resultCom = True
                    response.responseCodeCom = datares.Item3
                    Exit Do

                ElseIf datares.Item1 And Convert.ToInt32(datares.Item3) = FunctionRequest.Totals And (datares.Item2.Contains("Aprobado") Or datares.Item2.Contains("Aprobada")) Then
                    rootObjectTotals = JsonConvert.DeserializeObject(Of TotalsObject.RootObjectTotals)(datares.Item2)
                    Me.response.string_response = rootObjectTotals.GetJsonData.ResponseCode.ToString
                    Me.response.code_response = rootObjectTotals.GetJsonData.FunctionCode.ToString
                    Me.response.estado_response = rootObjectTotals.GetJsonData.ResponseMessage.ToString
                    Me.response.respuesta = datares.Item2

                    jsonDataTotals = rootObjectTotals.GetJsonData

                    response.resultCom = True
                    response.responseCodeCom = datares.Item3
                    Exit Do

                ElseIf datares.Item1 And Convert.ToInt32(datares.Item3) = FunctionRequest.Details And (datares.Item2.Contains("Aprobado") Or datares.Item2.Contains("Aprobada")) Then
                    ' Details replies are read through GetResponseData, and unlike the other
                    ' functions their data is not kept in a field.
                    rootObjectDetails = JsonConvert.DeserializeObject(Of DetailsObjectDetails.RootObjectDetails)(datares.Item2)

                    Dim res = rootObjectDetails.GetResponseData
                    Me.response.string_response = res.ResponseCode.ToString
                    Me.response.code_response = res.FunctionCode.ToString
                    Me.response.estado_response = res.ResponseMessage.ToString
                    Me.response.respuesta = datares.Item2
                    response.resultCom = True
                    response.responseCodeCom = datares.Item3
                    Exit Do
                ElseIf datares.Item1 = False And datares.Item2 <> "Aprobado" And datares.Item2 <> "" And (Convert.ToInt32(datares.Item3) < 78 Or Convert.ToInt32(datares.Item3) > 84) And Convert.ToInt32(datares.Item3) <> 0 Then
                    response.resultCom = False
                    response.responseCodeCom = $"Comando {datares.Item2} no aprobado"
                    Exit Do
                ElseIf datares.Item2.Contains("The POS does not respond") Then
                    response.resultCom = False
                    response.responseCodeCom = "El POS no responde al comando enviado, Por favor revise la conexión del POS"
                    Exit Do
                ElseIf datares.Item1 Then
                    response.resultCom = True
                    response.responseCodeCom = datares.Item3
                    Exit Do
                End If
            End If

        Loop
        Return response
    End Function

    ''' <summary>
    ''' Moves the bar from its current value up to termino one unit at a time, repainting after each
    ''' step. If the bar is already past termino, nothing happens.
    ''' </summary>
    Private Sub FillProgressBar(termino As Integer)
        Dim comienzo As Integer = ProgressBarX1.Value

        For i As Integer = comienzo To termino
            ProgressBarX1.Value = i
            Application.DoEvents()
        Next

    End Sub

    ''' <summary>
    ''' Runs on the UI thread, because Send calls it through Invoke. It turns intermedio into a
    ''' progress line plus one bar step; values outside 78 to 84 add nothing.
    ''' </summary>
    Private Sub ReportarIntermedio()
        Application.DoEvents()
        Select Case intermedio
            Case 78
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Lectura de Trajeta..." &
                                       vbNewLine)
                ProgressBarX1.Value += 1
            Case 79
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Confirmando Importe..." &
                                       vbNewLine)
                ProgressBarX1.Value += 1

            Case 80
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Selección de cuota..." &
                                       vbNewLine)
                ProgressBarX1.Value += 1

            Case 81
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Entrada de PIN..." &
                                       vbNewLine)
                ProgressBarX1.Value += 1

            Case 82
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Enviando transacción a Soltarix..." &
                                       vbNewLine)
                ProgressBarX1.Value += 1

            Case 83
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Entrada de Propina..." &
                                       vbNewLine)
                ProgressBarX1.Value += 1

            Case 84
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Entrada de Vuelto..." &
                                       vbNewLine)
                ProgressBarX1.Value += 1

        End Select
    End Sub

    ''' <summary>
    ''' Closes the form for every path in this class. It stops the worker if it is running, moves to
    ''' the UI thread, fills the bar, pauses 2 s, and then calls Close, which ends ShowDialog so
    ''' ReturnResponse can return. Invoke waits for the UI-thread call, so a worker thread that
    ''' calls this is held until the form has closed.
    ''' </summary>
    Private Sub ExitPOS()
        If BackgroundWorker1.IsBusy Then
            BackgroundWorker1.CancelAsync()
            BackgroundWorker1.Dispose()
        End If

        If InvokeRequired Then
            Invoke(Sub() ExitPOS())
        Else
            ' A step that ends the operation calls ExitPOS from ResponseWorker and from Send; the
            ' second call, let in by the first one's DoEvents, must not close the form again.
            If saliendo Then Exit Sub
            saliendo = True
            FillProgressBar(100)
            Thread.Sleep(2000)
            Application.DoEvents()
            Close()
            Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Writes the line for status. Steps come in threes per operation: start, success, failure (13
    ''' to 15 last voucher, 16 to 18 refund, and so on up to 49 to 51 SIM report, 52 to 54 cancel).
    ''' Steps 1 to 6 cover the port and the poll, 7 to 11 the sale, 12 any counted timeout, and 55 a
    ''' failure code from dic. Steps that end an operation call ExitPOS; the rest only add a line.
    ''' </summary>
    Private Sub ResponseWorker()

        Select Case status
            Case 1
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Conectando Puertos..." &
                                   vbNewLine)

            Case 2
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Conexion Establecida." &
                                   vbNewLine)
            Case 3
                messageError = "Error, no se pudo establecer la conexión con algun Puerto"
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> " & messageError &
                                   vbNewLine)
                Log(dirdellog, String.Format("ERROR – ‘{0}’", messageError))

            Case 4
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Conectando con POS..." &
                                   vbNewLine)

            Case 5
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Conexion con POS establecida correctamente." &
                                   vbNewLine)

            Case 6
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Error, no se pudo establecer la conexión con el POS" &
                                   vbNewLine)

            Case 7
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Realizando Venta $" & _amount & "..." &
                                   vbNewLine)

            Case 8
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Venta realizada exitosamente" &
                                   vbNewLine)

            Case 9
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "->Venta grabada exitosamente." &
                                   vbNewLine)
                ExitPOS()
            Case 10
                messageError = "Error al grabar comprobante de Venta SoltaRix"
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> " & messageError &
                                   vbNewLine)
                Log(dirdellog, String.Format("ERROR – ‘{0}’", messageError))

                ExitPOS()
            Case 11
                messageError = "Error, no se pudo completar la venta"
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> " & messageError &
                                   vbNewLine)
                Log(dirdellog, String.Format("ERROR – ‘{0}’", messageError))

                ExitPOS()
            Case 12
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> " & messageError &
                                   vbNewLine)
                ' This pause runs on whatever thread called ResponseWorker, which is the UI
                ' thread.
                Thread.Sleep(200)

            Case 13
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Realizando petición último voucher..." &
                                   vbNewLine)

            ' voucherType and voucher were set just before by Send or ReadingData. With no
            ' transactions, the line shows the terminal's text followed by "/N/A".
            Case 14
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> " &
                                        $"Ultimo voucher - {voucherType}/{voucher} - encontrado exitosamente." &
                                   vbNewLine)
                ExitPOS()

            Case 15
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Error, no se pudo obtener el último voucher." &
                                   vbNewLine)
                Log(dirdellog, String.Format("ERROR – ‘{0}’", messageError))

                ExitPOS()

            Case 16
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> " &
                                        $"Realizando petición anulacion voucher {Content}..." &
                                   vbNewLine)

            Case 17
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> " &
                                        $"{voucherType}/{voucher} realizada exitosamente." &
                                   vbNewLine)
                ExitPOS()
            Case 18
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Error, no se pudo anular la venta." &
                                   vbNewLine)
                Log(dirdellog, String.Format("ERROR – ‘{0}’", messageError))

                ExitPOS()
            Case 19
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Realizando petición para realizar cierre..." &
                                   vbNewLine)

            Case 20
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Cierre realizado con exito." &
                                   vbNewLine)
                ExitPOS()
            Case 21
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Error, no se pudo realizar el cierre." &
                                   vbNewLine)

                ExitPOS()
            Case 22
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Realizando petición de Totales..." &
                                   vbNewLine)

            Case 23
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Totales encontrados exitosamente." &
                                   vbNewLine)
                ExitPOS()
            Case 24
                messageError = $"Error, no se pudo obtener los totales."
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> " & messageError &
                                  vbNewLine)
                Log(dirdellog, String.Format("ERROR – ‘{0}’", messageError))

                ExitPOS()
            Case 25
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Realizando petición de detalle de venta..." &
                                   vbNewLine)

            Case 26
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Detalles de venta encontrados exitosamente." &
                                   vbNewLine)
                ExitPOS()
            Case 27
                messageError = $"Error, no se pudo obtener los detalles de venta."
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> " & messageError &
                                  vbNewLine)
                Log(dirdellog, String.Format("ERROR – ‘{0}’", messageError))

                ExitPOS()
            Case 28
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Realizando cambio a modo normal..." &
                                   vbNewLine)

            Case 29
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Modo normal activado exitosamente." &
                                   vbNewLine)
                ExitPOS()
            Case 30
                messageError = $"Error, no se pudo cambiar a modo normal."
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> " & messageError &
                                  vbNewLine)
                Log(dirdellog, String.Format("ERROR – ‘{0}’", messageError))

                ExitPOS()
            Case 31
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Realizando devolucion de venta..." &
                                   vbNewLine)

            Case 32
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Devolución realizada con exito." &
                                   vbNewLine)
                ExitPOS()
            Case 33
                messageError = $"Error, no se pudo realizar la devolución."
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> " & messageError &
                                  vbNewLine)
                Log(dirdellog, String.Format("ERROR – ‘{0}’", messageError))
                ExitPOS()
            Case 34
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Solicitando duplicado..." &
                                   vbNewLine)

            Case 35
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Duplicado solicitado con exito." &
                                   vbNewLine)
                ExitPOS()
            Case 36
                messageError = $"Error, al solicitar duplicado."
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> " & messageError &
                                  vbNewLine)
                Log(dirdellog, String.Format("ERROR – ‘{0}’", messageError))
                ExitPOS()
            Case 37
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Solicitando ventas por vendedor..." &
                                   vbNewLine)

            Case 38
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Ventas por vendedor encontradas con exito." &
                                   vbNewLine)
                ExitPOS()
            Case 39
                messageError = $"Error, al solicitar ventas por vendedor."
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> " & messageError &
                                  vbNewLine)
                Log(dirdellog, String.Format("ERROR – ‘{0}’", messageError))
                ExitPOS()
            Case 40
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Solicitando report de propinas..." &
                                   vbNewLine)

            Case 41
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Report de propinas encontrado con exito." &
                                   vbNewLine)
                ExitPOS()
            Case 42
                messageError = $"Error, al solicitar reporte de propinas."
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> " & messageError &
                                  vbNewLine)
                Log(dirdellog, String.Format("ERROR – ‘{0}’", messageError))
                ExitPOS()
            Case 43
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Solictando cambio tipo compra predeterminada.." &
                                   vbNewLine)

            Case 44
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Tipo de compra predeterminada cambiada con exito." &
                                   vbNewLine)
                ExitPOS()
            Case 45
                messageError = $"Error, al intentar cambiar tipo de compra predeterminada."
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> " & messageError &
                                  vbNewLine)
                Log(dirdellog, String.Format("ERROR – ‘{0}’", messageError))
                ExitPOS()
            Case 46
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Solictando reporte de parametros.." &
                                   vbNewLine)

            Case 47
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Reporte de parametros encontrado con exito." &
                                   vbNewLine)
                ExitPOS()
            Case 48
                messageError = $"Error, al solicitar reporte de parametros."
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> " & messageError &
                                  vbNewLine)
                Log(dirdellog, String.Format("ERROR – ‘{0}’", messageError))
                ExitPOS()
            Case 49
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Solictando reporte de SIM.." &
                                   vbNewLine)

            Case 50
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Reporte de SIM encontrado con exito." &
                                   vbNewLine)
                ExitPOS()
            Case 51
                messageError = $"Error, al solicitar reporte de SIM."
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> " & messageError &
                                  vbNewLine)
                Log(dirdellog, String.Format("ERROR – ‘{0}’", messageError))
                ExitPOS()
            Case 52
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Cancelando venta.." &
                                   vbNewLine)

            Case 53
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> Venta cancelada con exito." &
                                   vbNewLine)
                ExitPOS()
            Case 54
                messageError = $"Error, al cancelar Venta."
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> " & messageError &
                                  vbNewLine)
                Log(dirdellog, String.Format("ERROR – ‘{0}’", messageError))
                ExitPOS()
            Case 55
                messageError = $"Error, al cancelar Venta."
                RichTextBox1.AppendText(Now.ToUniversalTime.ToLocalTime & "-> " & messageError &
                                  vbNewLine)
                Log(dirdellog, String.Format("ERROR – ‘{0}’", messageError))
                ExitPOS()
        End Select
    End Sub

    ''' <summary>
    ''' Runs on the worker thread started in SoltaRix_Shown. The whole terminal exchange happens
    ''' inside Send, so the UI is updated only through ProgressChanged and Invoke.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        ' Either cancellation check ends the worker before any terminal traffic. Setting e.Cancel
        ' marks the run as cancelled for RunWorkerCompleted.
        If token.IsCancellationRequested Then
            e.Cancel = True
            Exit Sub
        End If

        If BackgroundWorker1.CancellationPending Then
            e.Cancel = True
            Exit Sub
        Else
            Send()
        End If
    End Sub

    ''' <summary>
    ''' Raised on the UI thread for each ReportProgress from ProgressAuto. Only a report whose
    ''' number still equals the bar is shown, so a delayed report of an older step is dropped rather
    ''' than printed with a newer status.
    ''' </summary>
    Private Sub BackgroundWorker1_ProgressChanged(sender As Object, e As ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged

        ' Once CancelAsync has been called, no further step lines are printed from reports.
        If BackgroundWorker1.CancellationPending Then
            Exit Sub
        End If

        If e.ProgressPercentage = 1 Then
            Application.DoEvents()
        End If

        If e.ProgressPercentage = ProgressBarX1.Value Then

            If InvokeRequired Then
                Invoke(Sub()
                           ResponseWorker()
                       End Sub)
            Else
                ResponseWorker()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Writes through ErrorLog, passing the path and the two message texts.
    ''' </summary>
    Public Sub Log(sPathName As String, sMsg As String, Optional ByVal sMsg2 As String = Nothing, Optional ByVal MostrarMsgBox As Boolean = False, Optional ByVal TipoDeMsgBox As MessageBoxIcon = MessageBoxIcon.Asterisk, Optional ByVal titulo As String = "Cuadro de Mensaje", Optional ByVal info_error As Boolean = True)
        ErrorLog(sPathName, sMsg, sMsg2)
    End Sub

    ''' <summary>
    ''' Runs from the Cancel button. For a sale it sends the terminal's cancel command and reads the
    ''' replies itself with RecibingData rather than ReadingData, because the token source is
    ''' already cancelled and ReadingData would throw at once. Every other function just closes the
    ''' form.
    ''' </summary>
    Private Sub Cancel()

        If BackgroundWorker1.IsBusy Then
            BackgroundWorker1.CancelAsync()
            BackgroundWorker1.Dispose()
        End If


        ' The worker has already been asked to stop above. From here on, Cancel runs on the UI
        ' thread.
        If InvokeRequired Then
            Invoke(Sub() Cancel())
            Exit Sub
        Else
            cancelSale = False
            If Functionality = FunctionRequest.Sale Then
                Dim cancelSaleCmd = New MivaVio.CancelSale

                Dim timeoutveces As Integer = 5
                Dim realizadas As Integer = 0
                ProgressAuto(52)
                Dim sendsale = cancelSaleCmd.SendCancelSale
                ' resp starts as (False, Nothing) and only successful reads update it, so it keeps
                ' the last successful code from one pass to the next.
                Dim resp As (resultCom As Boolean, responseCodeCom As String)
                Dim reading = New MivaVio.ReadingData

                Do
                    Dim datares = reading.RecibingData

                    If datares.Item1 Then
                        resp.resultCom = True
                        resp.responseCodeCom = datares.Item3
                    End If

                    Dim valDatar As Integer
                    ' Until a successful read arrives, responseCodeCom is Nothing and TryParse
                    ' fails, so each failed read goes to the counting branch below.
                    If Integer.TryParse(resp.responseCodeCom, valDatar) Then

                        ' A successful reply with code 116 ends the cancel: step 53 runs, a
                        ' success message goes into code_response, and the form closes.
                        If resp.resultCom And valDatar = FunctionRequest.CancelSale Then
                            ProgressAuto(53)
                            messageError = "Cancelación de venta realizada con exito"
                            response = ("", messageError, "", "")
                            ExitPOS()
                            Exit Sub

                        ElseIf resp.resultCom = False And valDatar = FunctionRequest.CancelSale Then
                            ProgressAuto(54)
                            response = ("", messageError, "", "")
                            ExitPOS()
                            Exit Sub
                        End If
                    Else
                        ' In VB, Nothing <> "" is False, so a pass counts only when a code was
                        ' kept or the read failed. With the limit of 5, the sixth counted pass
                        ' logs the error and closes the form.
                        If resp.responseCodeCom <> "" Or Not datares.Item1 Then
                            messageError = "TimeOut - " & resp.responseCodeCom
                            ProgressAuto(12)
                            If timeoutveces = realizadas Then
                                Log(dirdellog, String.Format("ERROR – ‘{0}’", messageError))
                                response = ("", messageError, "", "")
                                ExitPOS()
                                Exit Sub
                            End If
                            realizadas += 1
                        End If
                    End If

                Loop

            Else
                ExitPOS()
            End If


        End If
    End Sub


    ''' <summary>
    ''' Appends one entry to a file for the current day under sPathName, creating the folder when
    ''' needed. Any exception is caught and discarded, so a logging problem never stops the terminal
    ''' exchange.
    ''' </summary>
    Public Sub ErrorLog(ByVal sPathName As String, ByVal sErrMsg1 As String, Optional ByVal sErrMsg2 As String = Nothing)
        Try
            If Not IO.Directory.Exists(sPathName) Then
                ' Create the log folder
                IO.Directory.CreateDirectory(sPathName)
            End If
            ' Write the error info into the daily T_Log_<date>.log file
            sErrorTime = Date.Now.ToShortDateString.Replace("/", "")
            ' The timestamp is the short date with "-" turned into "/", then the long time, then "
            ' ==> " before the first message.
            sLogFormat = Date.Now.ToShortDateString.Replace("-", "/") + " " + Date.Now.ToLongTimeString() + " ==> "
            Dim sLogPath As String
            Dim sErrFileName As String
            ' Set Error file name 
            sErrFileName = "T_Log_" & Date.Now.ToShortDateString.Replace("/", "-") & ".log"
            sLogPath = IO.Path.Combine(sPathName, sErrFileName)
            ' Opened in append mode, so earlier entries of the day are kept.
            Dim sw As New IO.StreamWriter(sLogPath, True)
            sw.WriteLine(sLogFormat + sErrMsg1)
            ' VB treats a Nothing string as equal to "", so an empty second message is skipped
            ' just like a missing one. A second message that is present goes on its own indented
            ' line.
            If sErrMsg2 <> Nothing Then
                sw.WriteLine("                        " + sErrMsg2)
            End If
            sw.AutoFlush = True
            sw.Flush()
            sw.Close()
            sw.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Acts only while the worker is still running. Cancelling the token source makes ReadingData
    ''' throw on its next pass, which ends Send. CancelAsync makes ProgressChanged ignore later
    ''' reports. Cancel then sends the terminal's cancel command for a sale, or just closes the
    ''' form.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        If BackgroundWorker1.IsBusy Then
            cancelSale = True
            _cancellationTokenSource.Cancel()

            BackgroundWorker1.CancelAsync()
            BackgroundWorker1.Dispose()

            Cancel()

        End If

    End Sub

    ''' <summary>
    ''' Inserts the approved sale held in jsonDataSale into PvtGnetTrans and returns True. It runs
    ''' on the worker thread from Send's sale loop, after ReadingData has filled jsonDataSale. Any
    ''' exception is logged and returns False, which Send reports as step 10.
    ''' </summary>
    Private Function GrabarVenta() As Boolean

        Dim strSQL As String
        Dim msgDBStr As String

        Try
            ' 22 columns: the 21 named parameters in the same order, then AnulacionId, written as
            ' the literal 0.
            strSQL = "INSERT INTO PvtGnetTrans "
            strSQL += "(FunctionCode "
            strSQL += ",ResponseCode "
            strSQL += ",ResponseMessage "
            strSQL += ",CommerceCode "
            strSQL += ",TerminalId "
            strSQL += ",Ticket "
            strSQL += ",AuthorizationCode "
            strSQL += ",Amount "
            strSQL += ",SharesNumber "
            strSQL += ",SharesAmount "
            strSQL += ",Last4Digits "
            strSQL += ",OperationId "
            strSQL += ",CardType "
            strSQL += ",AccountingDate "
            strSQL += ",AccountNumber "
            strSQL += ",CardBrand "
            strSQL += ",RealDate "
            strSQL += ",EmployeeId "
            strSQL += ",Tip "
            strSQL += ",SaleType "
            strSQL += ",PosMode"
            strSQL += ",AnulacionId) "


            strSQL += "VALUES (@FunctionCode"
            strSQL += ", @ResponseCode"
            strSQL += ", @ResponseMessage"
            strSQL += ", @CommerceCode"
            strSQL += ", @TerminalId"
            strSQL += ", @Ticket"
            strSQL += ", @AuthorizationCode"
            strSQL += ", @Amount"
            strSQL += ", @SharesNumber"
            strSQL += ", @SharesAmount"
            strSQL += ", @Last4Digits"
            strSQL += ", @OperationId"
            strSQL += ", @CardType"
            strSQL += ", @AccountingDate"
            strSQL += ", @AccountNumber"
            strSQL += ", @CardBrand"
            strSQL += ", @RealDate"
            strSQL += ", @EmployeeId"
            strSQL += ", @Tip"
            strSQL += ", @SaleType"
            strSQL += ", @PosMode"
            strSQL += ",0)"

            Using cn As New SqlConnection(StrCon)
                Using cmd As New SqlCommand()
                    ' DataSource and Database come from the connection string, so this text is
                    ' ready before Open and can appear in the error log entries below.
                    msgDBStr = "Servidor: " & cn.DataSource.ToString() & "   BD: " & cn.Database.ToString()
                    cmd.Connection = cn
                    cmd.CommandText = strSQL
                    cmd.Parameters.AddWithValue("@FunctionCode", jsonDataSale.FunctionCode)
                    cmd.Parameters.AddWithValue("@ResponseCode", jsonDataSale.ResponseCode)
                    ' If(x, "") stores an empty string wherever the reply left a text field as
                    ' Nothing.
                    cmd.Parameters.AddWithValue("@ResponseMessage", If(jsonDataSale.ResponseMessage, ""))
                    cmd.Parameters.AddWithValue("@CommerceCode", jsonDataSale.CommerceCode)
                    cmd.Parameters.AddWithValue("@TerminalId", If(jsonDataSale.TerminalId, ""))
                    cmd.Parameters.AddWithValue("@Ticket", If(jsonDataSale.Ticket, ""))
                    cmd.Parameters.AddWithValue("@AuthorizationCode", If(jsonDataSale.AuthorizationCode, ""))
                    cmd.Parameters.AddWithValue("@Amount", jsonDataSale.Amount)
                    cmd.Parameters.AddWithValue("@SharesNumber", jsonDataSale.SharesNumber)
                    cmd.Parameters.AddWithValue("@SharesAmount", jsonDataSale.SharesAmount)
                    cmd.Parameters.AddWithValue("@Last4Digits", jsonDataSale.Last4Digits)
                    cmd.Parameters.AddWithValue("@OperationId", jsonDataSale.OperationId)
                    cmd.Parameters.AddWithValue("@CardType", If(jsonDataSale.CardType, ""))
                    cmd.Parameters.AddWithValue("@AccountingDate", If(CStr(jsonDataSale.AccountingDate), ""))
                    cmd.Parameters.AddWithValue("@AccountNumber", If(jsonDataSale.AccountNumber, ""))
                    cmd.Parameters.AddWithValue("@CardBrand", If(jsonDataSale.CardBrand, ""))
                    cmd.Parameters.AddWithValue("@RealDate", If(CStr(jsonDataSale.RealDate), ""))
                    cmd.Parameters.AddWithValue("@EmployeeId", jsonDataSale.EmployeeId)
                    cmd.Parameters.AddWithValue("@Tip", jsonDataSale.Tip)
                    cmd.Parameters.AddWithValue("@SaleType", jsonDataSale.SaleType)
                    cmd.Parameters.AddWithValue("@PosMode", jsonDataSale.PosMode)
                    cmd.Connection.Open()
                    ' The timeout takes effect at ExecuteNonQuery, so the insert may take up to 90
                    ' s before it fails.
                    cmd.CommandTimeout = 90

                    cmd.ExecuteNonQuery()

                    ' When a debugger is attached, every insert is also written to the log with
                    ' its SQL text.
                    If Diagnostics.Debugger.IsAttached Then
                        Log(dirdellog, String.Format("ERROR – ‘{0}’", "Ejecutar") & Now.ToString & "-" & strSQL, "", False, MessageBoxIcon.Error, msgDBStr, True)
                    End If

                    Return True
                End Using
            End Using

        Catch ex As SqlException
            ' SqlException is caught before the general handler so that database errors get their
            ' own log entry, with the connection details and SQL text added.
            Log(dirdellog, String.Format("ERROR – ‘{0}’", "SqlException ") & ex.Message & strSQL, " - " & msgDBStr & "-" & ex.StackTrace & strSQL, True, MessageBoxIcon.Error, "Cuadro de Mensaje", True)
            Return False
        Catch ex As Exception
            Log(dirdellog, String.Format("ERROR – ‘{0}’", ex.Message), msgDBStr & " - " & ex.StackTrace & strSQL, False, MessageBoxIcon.Error, msgDBStr, True)
            Return False
        End Try

    End Function


End Class
