' Builds in code a fixed dialog where the user picks one of three rejection options from a
' drop-down list. The chosen code is exposed through OpcionSeleccionada. The constructor lays out
' the controls, maps Enter and Esc to the two buttons and fills the list. Accepting copies the
' selected item's Codigo, while cancelling leaves the property empty. OpcionRechazo pairs a code
' with the text shown for it.
Partial Public Class FrmSeleccionRechazo
    ''' <summary>
    ''' Stays empty unless Aceptar is clicked with an item selected, so callers should also check
    ''' the dialog result.
    ''' </summary>
    Public Property OpcionSeleccionada As String = String.Empty
    Public Sub New()
        Me.Text = "Seleccione Opción de Rechazo"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.BackColor = Color.White
        Me.ClientSize = New Size(340, 120)
        lblMensaje = New Label() With {
            .Text = "Seleccione la opción de rechazo:",
            .Location = New Point(10, 10),
            .Size = New Size(320, 20),
            .Font = New Font("Segoe UI", 9, FontStyle.Regular),
            .ForeColor = Color.Black
        }
        cmbOpciones = New ComboBox() With {
            .DropDownStyle = ComboBoxStyle.DropDownList,
            .Location = New Point(10, 35),
            .Size = New Size(320, 23),
            .Font = New Font("Segoe UI", 9, FontStyle.Regular)
        }
        btnAceptar = New Button() With {
            .Text = "Aceptar",
            .DialogResult = DialogResult.OK,
            .Location = New Point(170, 70),
            .Size = New Size(75, 28),
            .Font = New Font("Segoe UI", 9, FontStyle.Regular)
        }
        btnCancelar = New Button() With {
            .Text = "Cancelar",
            .DialogResult = DialogResult.Cancel,
            .Location = New Point(255, 70),
            .Size = New Size(75, 28),
            .Font = New Font("Segoe UI", 9, FontStyle.Regular)
        }
        Me.Controls.Add(lblMensaje)
        Me.Controls.Add(cmbOpciones)
        Me.Controls.Add(btnAceptar)
        Me.Controls.Add(btnCancelar)
        Me.AcceptButton = btnAceptar
        Me.CancelButton = btnCancelar
        AddHandler btnAceptar.Click, AddressOf btnAceptar_Click
        AddHandler btnCancelar.Click, AddressOf btnCancelar_Click
        CargarOpciones()
    End Sub
    Private Sub CargarOpciones()
        Dim opciones As New List(Of OpcionRechazo) From {
            New OpcionRechazo("RFP", "RFP - Reclamo por Falta Parcial de Mercaderías"),
            New OpcionRechazo("RFT", "RFT - Reclamo por Falta Total de Mercaderías"),
            New OpcionRechazo("RCD", "RCD - Reclama al Contenido del Documento")
        }
        cmbOpciones.DataSource = opciones
        ' Descripcion is the shown text while SelectedValue returns Codigo, so picking the second
        ' entry sets OpcionSeleccionada to "RFT".
        cmbOpciones.DisplayMember = "Descripcion"
        cmbOpciones.ValueMember = "Codigo"
        ' Preselecting the first entry means accepting straight away returns "RFP".
        cmbOpciones.SelectedIndex = 0
    End Sub
    Private Sub btnAceptar_Click(sender As Object, e As EventArgs)
        If cmbOpciones.SelectedItem IsNot Nothing Then
            OpcionSeleccionada = cmbOpciones.SelectedValue.ToString()
        End If
        ' Setting OK before Close makes ShowDialog return OK to the caller.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
    Private Sub btnCancelar_Click(sender As Object, e As EventArgs)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
Public Class OpcionRechazo
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Sub New(codigo As String, descripcion As String)
        Me.Codigo = codigo
        Me.Descripcion = descripcion
    End Sub
    ''' <summary>
    ''' Returning the description makes the item show readable text wherever it is turned into a
    ''' string.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Descripcion
    End Function
End Class
