<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmIngresoBoleta
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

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
        Me.CmbTipoBoleta = New System.Windows.Forms.ComboBox()
        Me.txtNuminv = New System.Windows.Forms.TextBox()
        Me.TxtRutCliente = New System.Windows.Forms.TextBox()
        Me.TxtNomCliente = New System.Windows.Forms.TextBox()
        Me.CmbVendedor = New System.Windows.Forms.ComboBox()
        Me.LblCaja = New System.Windows.Forms.Label()
        Me.TxtCodigo = New System.Windows.Forms.TextBox()
        Me.DgvDetalle = New System.Windows.Forms.DataGridView()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me.CmbFormaPago = New System.Windows.Forms.ComboBox()
        Me.TxtPago = New System.Windows.Forms.TextBox()
        Me.BtnPagar = New DevComponents.DotNetBar.ButtonX()
        Me.LblMensaje = New System.Windows.Forms.Label()
        CType(Me.DgvDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmbTipoBoleta
        '
        Me.CmbTipoBoleta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipoBoleta.Location = New System.Drawing.Point(12, 12)
        Me.CmbTipoBoleta.Name = "CmbTipoBoleta"
        Me.CmbTipoBoleta.Size = New System.Drawing.Size(220, 21)
        Me.CmbTipoBoleta.TabIndex = 0
        '
        'txtNuminv
        '
        Me.txtNuminv.Location = New System.Drawing.Point(240, 12)
        Me.txtNuminv.Name = "txtNuminv"
        Me.txtNuminv.ReadOnly = True
        Me.txtNuminv.Size = New System.Drawing.Size(100, 20)
        Me.txtNuminv.TabIndex = 1
        '
        'LblCaja
        '
        Me.LblCaja.Location = New System.Drawing.Point(350, 12)
        Me.LblCaja.Name = "LblCaja"
        Me.LblCaja.Size = New System.Drawing.Size(330, 20)
        Me.LblCaja.TabIndex = 2
        '
        'TxtRutCliente
        '
        Me.TxtRutCliente.Location = New System.Drawing.Point(12, 41)
        Me.TxtRutCliente.Name = "TxtRutCliente"
        Me.TxtRutCliente.Size = New System.Drawing.Size(100, 20)
        Me.TxtRutCliente.TabIndex = 3
        '
        'TxtNomCliente
        '
        Me.TxtNomCliente.Location = New System.Drawing.Point(120, 41)
        Me.TxtNomCliente.Name = "TxtNomCliente"
        Me.TxtNomCliente.ReadOnly = True
        Me.TxtNomCliente.Size = New System.Drawing.Size(300, 20)
        Me.TxtNomCliente.TabIndex = 4
        '
        'CmbVendedor
        '
        Me.CmbVendedor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbVendedor.Location = New System.Drawing.Point(430, 41)
        Me.CmbVendedor.Name = "CmbVendedor"
        Me.CmbVendedor.Size = New System.Drawing.Size(250, 21)
        Me.CmbVendedor.TabIndex = 5
        '
        'TxtCodigo
        '
        Me.TxtCodigo.Location = New System.Drawing.Point(12, 70)
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(220, 20)
        Me.TxtCodigo.TabIndex = 6
        '
        'DgvDetalle
        '
        Me.DgvDetalle.AllowUserToAddRows = False
        Me.DgvDetalle.Location = New System.Drawing.Point(12, 98)
        Me.DgvDetalle.Name = "DgvDetalle"
        Me.DgvDetalle.ReadOnly = True
        Me.DgvDetalle.Size = New System.Drawing.Size(668, 260)
        Me.DgvDetalle.TabIndex = 7
        '
        'TxtTotal
        '
        Me.TxtTotal.Location = New System.Drawing.Point(560, 366)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(120, 20)
        Me.TxtTotal.TabIndex = 8
        Me.TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmbFormaPago
        '
        Me.CmbFormaPago.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFormaPago.Location = New System.Drawing.Point(12, 366)
        Me.CmbFormaPago.Name = "CmbFormaPago"
        Me.CmbFormaPago.Size = New System.Drawing.Size(200, 21)
        Me.CmbFormaPago.TabIndex = 9
        '
        'TxtPago
        '
        Me.TxtPago.Location = New System.Drawing.Point(220, 366)
        Me.TxtPago.Name = "TxtPago"
        Me.TxtPago.Size = New System.Drawing.Size(120, 20)
        Me.TxtPago.TabIndex = 10
        Me.TxtPago.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnPagar
        '
        Me.BtnPagar.Location = New System.Drawing.Point(350, 364)
        Me.BtnPagar.Name = "BtnPagar"
        Me.BtnPagar.Size = New System.Drawing.Size(100, 24)
        Me.BtnPagar.TabIndex = 11
        Me.BtnPagar.Text = "Pagar (F5)"
        '
        'LblMensaje
        '
        Me.LblMensaje.Location = New System.Drawing.Point(12, 396)
        Me.LblMensaje.Name = "LblMensaje"
        Me.LblMensaje.Size = New System.Drawing.Size(668, 20)
        Me.LblMensaje.TabIndex = 12
        '
        'FrmIngresoBoleta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(692, 424)
        Me.Controls.Add(Me.CmbTipoBoleta)
        Me.Controls.Add(Me.txtNuminv)
        Me.Controls.Add(Me.LblCaja)
        Me.Controls.Add(Me.TxtRutCliente)
        Me.Controls.Add(Me.TxtNomCliente)
        Me.Controls.Add(Me.CmbVendedor)
        Me.Controls.Add(Me.TxtCodigo)
        Me.Controls.Add(Me.DgvDetalle)
        Me.Controls.Add(Me.TxtTotal)
        Me.Controls.Add(Me.CmbFormaPago)
        Me.Controls.Add(Me.TxtPago)
        Me.Controls.Add(Me.BtnPagar)
        Me.Controls.Add(Me.LblMensaje)
        Me.KeyPreview = True
        Me.Name = "FrmIngresoBoleta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ingreso de Boletas"
        CType(Me.DgvDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmbTipoBoleta As System.Windows.Forms.ComboBox
    Friend WithEvents txtNuminv As System.Windows.Forms.TextBox
    Friend WithEvents TxtRutCliente As System.Windows.Forms.TextBox
    Friend WithEvents TxtNomCliente As System.Windows.Forms.TextBox
    Friend WithEvents CmbVendedor As System.Windows.Forms.ComboBox
    Friend WithEvents LblCaja As System.Windows.Forms.Label
    Friend WithEvents TxtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents DgvDetalle As System.Windows.Forms.DataGridView
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
    Friend WithEvents CmbFormaPago As System.Windows.Forms.ComboBox
    Friend WithEvents TxtPago As System.Windows.Forms.TextBox
    Friend WithEvents BtnPagar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LblMensaje As System.Windows.Forms.Label
End Class
