''' <summary>
''' Edits a multi-line detail description that the caller passes in and reads back through the
''' form's Tag, as one string whose lines are joined by " ^ ". On load, a docked RichTextBox
''' replaces the panel's TxtGlosadet controls, and carga_lineas turns the Tag string into lines. On
''' deactivation, the lines are cleaned and re-joined, then written to the shared glosa_detalle_con
''' and to Tag. The public fields are read in Load, so they must be set before the form is shown.
''' </summary>
Public Class FrmEditorLineasDetalle


    Dim conca_glosas As String

    'Propiedades que deben estar seteadas al abrir el formulario
    Public tipo As Integer = 0

    Public largo_glosa_detalle As Object
    Public lineas_detalle As Object
    Public sololectura As Integer = 0
    Dim RtbGlosa As New RichTextBox


    Private Sub EditorLineasDetalle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ctl As Control
        'Recorremos todo el contenido del panel
        For Each ctl In Panel1.Controls
            If ctl.Name.Contains("TxtGlosadet") Then ctl.Visible = False
        Next


        With RtbGlosa
            .Name = "RtbGlosa"

            ' The limit is largo_glosa_detalle times 20, so 40 gives 800 characters. A non-numeric
            ' or non-positive value gives 0.
            .MaxLength = If(IsNumeric(largo_glosa_detalle) AndAlso CInt(largo_glosa_detalle) > 0, CInt(largo_glosa_detalle) * 20, 0)
            .ScrollBars = RichTextBoxScrollBars.Vertical
            .Dock = DockStyle.Fill
            .AcceptsTab = False
            .ReadOnly = If(sololectura = 1, True, False)
        End With

        Panel1.Controls.Add(RtbGlosa)

        AddHandler RtbGlosa.KeyDown, AddressOf RtbGlosa_KeyDown

        carga_lineas(Tag)
        RtbGlosa.Focus()

    End Sub


    Private Sub EditorLineasDetalle_Desactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Dim var_txt() As String

        Try 'Glosa detalle RDV
            var_txt = RtbGlosa.Text.Split({vbNewLine, vbLf}, StringSplitOptions.None)

            For var_i As Integer = 0 To var_txt.Length - 1
                ' Removing ^ stops a typed caret from being read as a line separator when the text
                ' is loaded again.
                var_txt(var_i) = var_txt(var_i).Replace("'", "").Replace("^", "").Replace("|", "")
            Next

            glosa_detalle_con = String.Join(" ^ ", var_txt)

            ' Each pass drops trailing whitespace and then trailing carets, so empty last lines
            ' vanish. For example, "a ^ b ^ " becomes "a ^ b" by the second pass.
            For var_i As Integer = 1 To 20
                glosa_detalle_con = glosa_detalle_con.TrimEnd
                glosa_detalle_con = glosa_detalle_con.TrimEnd("^")
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        'Devuelve la global
        Tag = glosa_detalle_con
    End Sub

    Private Sub RtbGlosa_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Public Sub limpiar()
        RtbGlosa.Text = ""
    End Sub

    Public Sub carga_lineas(ByVal cadena As String)
        limpiar()

        Text = codglosa

        ' This reverses the join done on deactivation, restoring one line per " ^ "-separated
        ' part.
        Dim resultado() As String = Split(cadena, " ^ ")

        RtbGlosa.Text = String.Join(vbNewLine, resultado)
    End Sub

End Class
