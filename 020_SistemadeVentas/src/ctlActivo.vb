' Opens a small semi-transparent window that appends a report on the application's focused form
' and control to a rich text box every 20 seconds. The constructor builds the window and timer,
' shows the window and starts ticking. Each tick calls controlActivo, which falls back to the form
' given to the constructor when no application form is active. Closing the window stops and
' disposes the timer. A separate function reads contract and company ids for a rut from the
' database.
Imports System.Windows.Forms
Imports System.Data.SqlClient

Class ctlActivo

    Dim temporizador As System.Windows.Forms.Timer = New System.Windows.Forms.Timer
    Private ventana As System.Windows.Forms.Form
    Private list As ListBox
    Private richTextBox As RichTextBox


    Private fPadre As System.Windows.Forms.Form
    Public Sub New(ByRef Frm As Form)
        fPadre = Frm

        temporizador = New System.Windows.Forms.Timer()
        ' 20000 milliseconds gives one report every 20 seconds.
        temporizador.Interval = 20000
        AddHandler temporizador.Tick, AddressOf temporizador_Tick

        list = New ListBox()
        richTextBox = New RichTextBox()

        With richTextBox
            .Location = New Point(10, 10)
            .Dock = DockStyle.Fill
            .BackColor = Color.LightCyan

        End With

        ventana = New Form
        With ventana
            .Size = New Size(600, 100)
            .Text = "Control Activo"
            .Opacity = 0.75
            .Controls.Add(richTextBox)
            .ShowIcon = False

        End With

        ' The handler is attached before Show, so closing the window stops the timer from
        ' appending to the window's text box.
        AddHandler ventana.FormClosed, AddressOf ventana_FormClosed
        ventana.Show()


        temporizador.Start()

    End Sub
    Private Sub temporizador_Tick(sender As Object, e As EventArgs)

        richTextBox.AppendText(controlActivo)

    End Sub
    Private Sub ventana_FormClosed(sender As Object, e As FormClosedEventArgs)
        temporizador.Stop()
        temporizador.Dispose()
    End Sub

    Private Function controlActivo() As String
        ' Form.ActiveForm is Nothing while another application has focus, so the constructor's
        ' form is used instead.
        Dim frmActivo As Form = Form.ActiveForm
        If IsNothing(frmActivo) Then
            frmActivo = fPadre
        End If
        Dim ctlActivo As Control = frmActivo.ActiveControl

        If Not IsNothing(ctlActivo) Then

            ' Values and vbCrLf alternate, so each field gets its own line. Environment.StackTrace
            ' captures the timer tick's call path, not the focused control's. The entry ends with
            ' a row of asterisks and line breaks.
            Return String.Format("{0} Form Actual: {1} | {2} Access Description: {3} | {4} Access Name: {5} | {6} ParentForm: {7} | {8} Parent: {9} | {10} Control Name: {11} | {12} StackTrace: {13} {14}****************************************************************" & " {15}{16}",
                                 Now, frmActivo.Name, vbCrLf,
                                  frmActivo.AccessibleDescription, vbCrLf,
                                  frmActivo.AccessibleName, vbCrLf,
                                  frmActivo.ParentForm, vbCrLf,
                                  frmActivo.Parent, vbCrLf,
                                  ctlActivo.Name, vbCrLf,
                                  Environment.StackTrace, vbCrLf, vbCrLf, vbCrLf)

        Else

            ' With no focused control, the entry has no timestamp and no line break.
            Return frmActivo.ToString + "- Sin Foco"
        End If

    End Function
    Private Function CargarIdContrato_IdEmpresa() As Boolean
        Try
            Dim conStr = "Data Source=" & mi_Servidor & ";Initial Catalog=Master;Persist Security Info=False;User ID=" & usuario & ";Password=" & pass & ";Connect Timeout=5"
            Using sql As New SqlConnection(conStr)
            Dim cSql As String = _
                    "SELECT id_contrato, id_empresa  " & _
                    "FROM PELDAREX.DBO.Empresas where rut = @rut"
            sql.Open()
            Dim cmd2 As New SqlCommand(cSql, sql)
            cmd2.Parameters.AddWithValue("@rut", rutempresa)
            Dim DR As SqlDataReader = cmd2.ExecuteReader
            cmd2.Dispose()

            ' Only the first matching row is read. With no match, the ids keep their earlier
            ' values and the function still returns True.
            If DR.Read Then
                idContrato = DR("id_contrato")
                idEmpresa = DR("id_empresa")
            End If
            sql.Close()
            Return True
            End Using
        Catch ex As Exception
            ' Any failure, including the 5-second connect timeout or a conversion error, returns
            ' False.
            Return False
        End Try
    End Function
End Class
