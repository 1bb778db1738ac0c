' Fills the client form from the RUT typed in txtRutcte, in two async steps.
' AutocompletarDesdePadron reads a Clientes record on a background thread. If it finds one, it
' sets the name and code and locks the RUT boxes. It then chains into
' AutocompletarDesdeChilePymes, which queries ClsChilePymesService and passes each returned value
' to AsignarSiVacio. Each step keeps its own CancellationTokenSource field, and a new call cancels
' the previous one. Results are dropped if the form was closed or the RUT text changed while
' awaiting.
Imports System.Windows
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Drawing.SystemIcons
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.ComponentModel.DataAnnotations

Partial Public Class FrmClientes
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    'Encapsula la consulta en su propia corrutina. La cancelación evita que una consulta anterior que continúe corriendo
    ' prevalezca sobre una más reciente.
    Private Async Sub AutocompletarDesdeChilePymes()

        Try
            ' These guards make the external query depend on the parametrosVen setting and the
            ' country values. Once past them, any exception ends in the catch and is only logged.
            If parametrosVen Is Nothing OrElse parametrosVen.ObtenerChilePYMES = 0 Then Exit Sub
            If pais.Contains("Panama") OrElse empresaPais <> "56" Then Exit Sub

            Dim rut As String = txtRutcte.Text.Trim()
            Dim dig As String = txtDigcte.Text.Trim()

            ' An empty digit box is replaced by dv(rut) for this query only. txtDigcte itself is
            ' left unchanged.
            If dig = "" AndAlso rut <> "" Then dig = dv(rut)

            If rut = "" OrElse dig = "" Then Exit Sub
            If MdlVariables.token = "" Then Exit Sub

            ' Cancelling the older source makes that pending call exit at its post-await check.
            ' This way only the newest call writes to the controls.
            If ctsChilePymes IsNot Nothing Then
                ctsChilePymes.Cancel()
                ctsChilePymes.Dispose()
            End If

            ctsChilePymes = New System.Threading.CancellationTokenSource()
            Dim token As System.Threading.CancellationToken = ctsChilePymes.Token
            ' This is a snapshot of the searched RUT. It is compared after the await because the
            ' user may keep typing.
            Dim rutBuscado As String = rut

            Dim ficha As FichaChilePymes
            Me.Cursor = Cursors.AppStarting
            Try
                ficha = Await ClsChilePymesService.ConsultarAsync(rut & "-" & dig, MdlVariables.token, token)
            Finally
                ' Resetting the cursor in Finally restores it even when the service throws. The
                ' reset is skipped if the form is already disposed.
                If Not Me.IsDisposed Then Me.Cursor = Cursors.Default
            End Try
            If Me.IsDisposed OrElse token.IsCancellationRequested Then Exit Sub

            ' Even if nothing was cancelled, a reply for an older RUT is discarded. For example,
            ' if 12345678 was queried and the box now reads 1234567, nothing is written.
            If Me.txtRutcte.Text.Trim() <> rutBuscado Then Exit Sub
            If ficha Is Nothing OrElse Not ficha.Encontrada Then Exit Sub

            AsignarSiVacio(txtNomcte, ficha.RazonSocial)
            AsignarSiVacio(TxtNombreFantasia, ficha.NombreFantasia)
            AsignarSiVacio(TxtGircte, ficha.Giro)
            AsignarSiVacio(txtDircte, ficha.Calle)
            AsignarSiVacio(TxtCiudad, ficha.Ciudad)
            AsignarSiVacio(txtEmacte, ficha.Email)
            AsignarSiVacio(txtFoncte1, ficha.Telefono)

            ' The comuna is looked up in CmbComcte. A negative position leaves the current
            ' selection untouched.
            If ficha.Comuna <> "" Then
                Dim pos As Integer = BuscarComunaEnCombo(ficha.Comuna)
                If pos >= 0 Then CmbComcte.SelectedIndex = pos
            End If

            AsignarSiVacio(TxtRegion, ficha.Region)
        Catch ex As Exception
            Log(dirdellog, "Autocompletar ChilePymes: " & ex.Message, Name, False, MessageBoxIcon.Information, "Info", False)
        End Try

    End Sub

    'Encapsula la consulta pesada en su propia corrutina. La cancelación evita que una consulta
    'anterior que continúe corriendo reescriba los controles.
    'El Task.Run corre el Leer en un hilo de background, de ese modo no "freezea" la ventana.
    'La sincronización para el ctsPadron ocurre porque el código posterior al "Await"
    'siempre corre en el hilo de la UI entonces la asignación se serializa.

    Private Async Sub AutocompletarDesdePadron()

        ' This is captured before the Try so the chaining check at the end can still use it after
        ' an exception.
        Dim rutBuscado As String = txtRutcte.Text.Trim()

        Try
            If rutBuscado = "" Then Exit Sub

            If ctsPadron IsNot Nothing Then
                ctsPadron.Cancel()
                ctsPadron.Dispose()
            End If

            ctsPadron = New System.Threading.CancellationTokenSource()
            Dim token As System.Threading.CancellationToken = ctsPadron.Token

            Dim digBuscado As String = txtDigcte.Text.Trim()

            Dim entidad As Clientes = Nothing
            Me.Cursor = Cursors.AppStarting
            Try
                ' If the token is already cancelled, the awaited task is cancelled. The resulting
                ' OperationCanceledException is caught and ignored below.
                entidad = Await Task.Run(Function()
                                             Dim o As New Clientes(ConexionPadronRapida)
                                             o.rutcte = rutBuscado
                                             o.digcte = digBuscado

                                             ' Strategies are tried in the order 1, 2, 3, and the
                                             ' first Leer that returns True wins. Cancellation is
                                             ' checked only between attempts, so a read already
                                             ' running is not interrupted.
                                             Dim estrategias As Integer() = {1, 2, 3}

                                             For Each estrategia In estrategias
                                                 If token.IsCancellationRequested Then Return Nothing
                                                 If Not o.Leer(estrategia) Then Continue For
                                                 Return o
                                             Next

                                             Return Nothing

                                         End Function, token)
            Finally
                If Not Me.IsDisposed Then Me.Cursor = Cursors.Default
            End Try
            If Me.IsDisposed OrElse token.IsCancellationRequested Then Exit Sub

            If Me.txtRutcte.Text.Trim() <> rutBuscado Then Exit Sub
            If entidad IsNot Nothing Then
                ' After a match the RUT and digit boxes are disabled. The name and code are
                ' overwritten, not filled only when blank.
                txtRutcte.Enabled = False
                txtDigcte.Enabled = False
                txtNomcte.Text = entidad.nomcte
                txtCodcte.Text = entidad.codcte
            End If

        Catch ex As OperationCanceledException

        Catch ex As Exception
            Log(dirdellog, "Autocompletar padrón: " & ex.Message, Name, False, MessageBoxIcon.Information, "Info", False)
        End Try

        ' This is reached after the lookup or a caught exception, but not after an Exit Sub.
        ' ChilePymes is queried only if the RUT is still the one searched.
        If Not Me.IsDisposed AndAlso Me.txtRutcte.Text.Trim() = rutBuscado Then
            AutocompletarDesdeChilePymes()
        End If

    End Sub
End Class
