<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmClasificacionConceptos
    Inherits DevComponents.DotNetBar.Office2007Form
    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblCodigo = New System.Windows.Forms.Label()
        Me.TxtCodigo = New System.Windows.Forms.TextBox()
        Me.LblDescripcion = New System.Windows.Forms.Label()
        Me.TxtDescripcion = New System.Windows.Forms.TextBox()
        Me.LblCuenta = New System.Windows.Forms.Label()
        Me.TxtCuenta = New System.Windows.Forms.TextBox()
        Me.BtnGrabar = New DevComponents.DotNetBar.ButtonX()
        Me.RbEntrada = New System.Windows.Forms.RadioButton()
        Me.RbSalida = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'LblCodigo
        '
        Me.LblCodigo.Location = New System.Drawing.Point(12, 15)
        Me.LblCodigo.Name = "LblCodigo"
        Me.LblCodigo.Size = New System.Drawing.Size(90, 18)
        Me.LblCodigo.TabIndex = 0
        Me.LblCodigo.Text = "Código"
        '
        'TxtCodigo
        '
        Me.TxtCodigo.Location = New System.Drawing.Point(110, 12)
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(80, 20)
        Me.TxtCodigo.TabIndex = 1
        '
        'LblDescripcion
        '
        Me.LblDescripcion.Location = New System.Drawing.Point(12, 41)
        Me.LblDescripcion.Name = "LblDescripcion"
        Me.LblDescripcion.Size = New System.Drawing.Size(90, 18)
        Me.LblDescripcion.TabIndex = 2
        Me.LblDescripcion.Text = "Descripción"
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(110, 38)
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(276, 20)
        Me.TxtDescripcion.TabIndex = 3
        '
        'LblCuenta
        '
        Me.LblCuenta.Location = New System.Drawing.Point(12, 67)
        Me.LblCuenta.Name = "LblCuenta"
        Me.LblCuenta.Size = New System.Drawing.Size(90, 18)
        Me.LblCuenta.TabIndex = 4
        Me.LblCuenta.Text = "Cuenta contable"
        '
        'TxtCuenta
        '
        Me.TxtCuenta.Location = New System.Drawing.Point(110, 64)
        Me.TxtCuenta.Name = "TxtCuenta"
        Me.TxtCuenta.Size = New System.Drawing.Size(150, 20)
        Me.TxtCuenta.TabIndex = 5
        '
        'BtnGrabar
        '
        Me.BtnGrabar.Location = New System.Drawing.Point(286, 98)
        Me.BtnGrabar.Name = "BtnGrabar"
        Me.BtnGrabar.Size = New System.Drawing.Size(100, 24)
        Me.BtnGrabar.TabIndex = 8
        Me.BtnGrabar.Text = "Grabar"
        '
        'RbEntrada
        '
        Me.RbEntrada.Checked = True
        Me.RbEntrada.Location = New System.Drawing.Point(12, 100)
        Me.RbEntrada.Name = "RbEntrada"
        Me.RbEntrada.Size = New System.Drawing.Size(90, 20)
        Me.RbEntrada.TabIndex = 6
        Me.RbEntrada.TabStop = True
        Me.RbEntrada.Text = "Entrada"
        '
        'RbSalida
        '
        Me.RbSalida.Location = New System.Drawing.Point(110, 100)
        Me.RbSalida.Name = "RbSalida"
        Me.RbSalida.Size = New System.Drawing.Size(90, 20)
        Me.RbSalida.TabIndex = 7
        Me.RbSalida.Text = "Salida"
        '
        'FrmClasificacionConceptos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 140)
        Me.Controls.Add(Me.LblCodigo)
        Me.Controls.Add(Me.TxtCodigo)
        Me.Controls.Add(Me.LblDescripcion)
        Me.Controls.Add(Me.TxtDescripcion)
        Me.Controls.Add(Me.LblCuenta)
        Me.Controls.Add(Me.TxtCuenta)
        Me.Controls.Add(Me.RbEntrada)
        Me.Controls.Add(Me.RbSalida)
        Me.Controls.Add(Me.BtnGrabar)
        Me.Name = "FrmClasificacionConceptos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Concepto de Caja"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblCodigo As System.Windows.Forms.Label
    Friend WithEvents TxtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents LblDescripcion As System.Windows.Forms.Label
    Friend WithEvents TxtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents LblCuenta As System.Windows.Forms.Label
    Friend WithEvents TxtCuenta As System.Windows.Forms.TextBox
    Friend WithEvents BtnGrabar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents RbEntrada As System.Windows.Forms.RadioButton
    Friend WithEvents RbSalida As System.Windows.Forms.RadioButton
End Class
