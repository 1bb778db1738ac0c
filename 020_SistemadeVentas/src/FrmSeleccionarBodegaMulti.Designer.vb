<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmSeleccionarBodegaMulti
    Inherits DevComponents.DotNetBar.RibbonForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.LblTitulo = New System.Windows.Forms.Label()
        Me.LblCodbus = New System.Windows.Forms.Label()
        Me.TxtCodbus = New System.Windows.Forms.TextBox()
        Me.LblBodega = New System.Windows.Forms.Label()
        Me.CmbBodega = New System.Windows.Forms.ComboBox()
        Me.LblSaldo = New System.Windows.Forms.Label()
        Me.TxtSaldo = New System.Windows.Forms.TextBox()
        Me.ButtonAceptar = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonCancelar = New DevComponents.DotNetBar.ButtonX()
        Me.TxtNomart = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'LblTitulo
        '
        Me.LblTitulo.BackColor = System.Drawing.Color.Transparent
        Me.LblTitulo.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LblTitulo.Location = New System.Drawing.Point(12, 12)
        Me.LblTitulo.Name = "LblTitulo"
        Me.LblTitulo.Size = New System.Drawing.Size(450, 27)
        Me.LblTitulo.TabIndex = 0
        Me.LblTitulo.Text = "SELECCIONAR BODEGA"
        Me.LblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCodbus
        '
        Me.LblCodbus.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblCodbus.Location = New System.Drawing.Point(12, 50)
        Me.LblCodbus.Name = "LblCodbus"
        Me.LblCodbus.Size = New System.Drawing.Size(120, 20)
        Me.LblCodbus.TabIndex = 1
        Me.LblCodbus.Text = "Cod. Búsqueda:"
        '
        'TxtCodbus
        '
        Me.TxtCodbus.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCodbus.Location = New System.Drawing.Point(132, 50)
        Me.TxtCodbus.Name = "TxtCodbus"
        Me.TxtCodbus.ReadOnly = True
        Me.TxtCodbus.Size = New System.Drawing.Size(135, 23)
        Me.TxtCodbus.TabIndex = 2
        '
        'LblBodega
        '
        Me.LblBodega.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblBodega.Location = New System.Drawing.Point(12, 84)
        Me.LblBodega.Name = "LblBodega"
        Me.LblBodega.Size = New System.Drawing.Size(120, 20)
        Me.LblBodega.TabIndex = 3
        Me.LblBodega.Text = "Bodega:"
        '
        'CmbBodega
        '
        Me.CmbBodega.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBodega.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.CmbBodega.FormattingEnabled = True
        Me.CmbBodega.Location = New System.Drawing.Point(132, 80)
        Me.CmbBodega.Name = "CmbBodega"
        Me.CmbBodega.Size = New System.Drawing.Size(379, 26)
        Me.CmbBodega.TabIndex = 4
        '
        'LblSaldo
        '
        Me.LblSaldo.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblSaldo.Location = New System.Drawing.Point(12, 119)
        Me.LblSaldo.Name = "LblSaldo"
        Me.LblSaldo.Size = New System.Drawing.Size(120, 20)
        Me.LblSaldo.TabIndex = 5
        Me.LblSaldo.Text = "Saldo:"
        '
        'TxtSaldo
        '
        Me.TxtSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSaldo.Location = New System.Drawing.Point(132, 119)
        Me.TxtSaldo.Name = "TxtSaldo"
        Me.TxtSaldo.ReadOnly = True
        Me.TxtSaldo.Size = New System.Drawing.Size(135, 23)
        Me.TxtSaldo.TabIndex = 6
        '
        'ButtonAceptar
        '
        Me.ButtonAceptar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonAceptar.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAceptar.Image = My.Resources.Resources.Cash_Registry_New
        Me.ButtonAceptar.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonAceptar.Location = New System.Drawing.Point(313, 119)
        Me.ButtonAceptar.Name = "ButtonAceptar"
        Me.ButtonAceptar.Size = New System.Drawing.Size(96, 92)
        Me.ButtonAceptar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonAceptar.TabIndex = 7
        Me.ButtonAceptar.Text = "ACEPTAR (ENTER)"
        '
        'ButtonCancelar
        '
        Me.ButtonCancelar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonCancelar.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCancelar.Image = My.Resources.Resources.Cash_Registry_Cancel
        Me.ButtonCancelar.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonCancelar.Location = New System.Drawing.Point(415, 119)
        Me.ButtonCancelar.Name = "ButtonCancelar"
        Me.ButtonCancelar.Size = New System.Drawing.Size(96, 92)
        Me.ButtonCancelar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonCancelar.TabIndex = 8
        Me.ButtonCancelar.Text = "CANCELAR " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(ESC)"
        '
        'TxtNomart
        '
        Me.TxtNomart.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNomart.Location = New System.Drawing.Point(273, 50)
        Me.TxtNomart.Name = "TxtNomart"
        Me.TxtNomart.ReadOnly = True
        Me.TxtNomart.Size = New System.Drawing.Size(238, 23)
        Me.TxtNomart.TabIndex = 9
        '
        'FrmSeleccionarBodegaMulti
        '
        Me.ClientSize = New System.Drawing.Size(528, 219)
        Me.Controls.Add(Me.TxtNomart)
        Me.Controls.Add(Me.ButtonCancelar)
        Me.Controls.Add(Me.ButtonAceptar)
        Me.Controls.Add(Me.TxtSaldo)
        Me.Controls.Add(Me.LblSaldo)
        Me.Controls.Add(Me.CmbBodega)
        Me.Controls.Add(Me.LblBodega)
        Me.Controls.Add(Me.TxtCodbus)
        Me.Controls.Add(Me.LblCodbus)
        Me.Controls.Add(Me.LblTitulo)
        Me.EnableGlass = False
        Me.MaximumSize = New System.Drawing.Size(528, 220)
        Me.MinimumSize = New System.Drawing.Size(528, 220)
        Me.Name = "FrmSeleccionarBodegaMulti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Seleccionar Bodega"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LblTitulo As Label
    Friend WithEvents LblCodbus As Label
    Friend WithEvents TxtCodbus As TextBox
    Friend WithEvents LblBodega As Label
    Friend WithEvents CmbBodega As ComboBox
    Friend WithEvents LblSaldo As Label
    Friend WithEvents TxtSaldo As TextBox
    Friend WithEvents ButtonAceptar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonCancelar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TxtNomart As TextBox
End Class
