Partial Public Class FrmSeleccionRechazo
    Inherits Form
    Private lblMensaje As Label
    Private cmbOpciones As ComboBox
    Private btnAceptar As Button
    Private btnCancelar As Button
End Class
