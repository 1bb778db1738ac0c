<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCerrarCaja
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
        Me.IdCorrelativo = New DevComponents.Editors.IntegerInput()
        Me.LblCaja = New System.Windows.Forms.Label()
        Me.DgvPagos = New System.Windows.Forms.DataGridView()
        Me.LblApertura = New System.Windows.Forms.Label()
        Me.TxtApertura = New System.Windows.Forms.TextBox()
        Me.LblVentas = New System.Windows.Forms.Label()
        Me.TxtVentas = New System.Windows.Forms.TextBox()
        Me.LblEntradas = New System.Windows.Forms.Label()
        Me.TxtEntradas = New System.Windows.Forms.TextBox()
        Me.LblSalidas = New System.Windows.Forms.Label()
        Me.TxtSalidas = New System.Windows.Forms.TextBox()
        Me.LblEfectivoCaja = New System.Windows.Forms.Label()
        Me.TxtEfectivoCaja = New System.Windows.Forms.TextBox()
        Me.LblEfectivo = New System.Windows.Forms.Label()
        Me.TxtEfectivo = New System.Windows.Forms.TextBox()
        Me.LblDiferencia = New System.Windows.Forms.Label()
        Me.TxtDiferencia = New System.Windows.Forms.TextBox()
        Me.TxtComentario = New System.Windows.Forms.TextBox()
        Me.BtnCerrar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnImprimir = New DevComponents.DotNetBar.ButtonX()
        CType(Me.DgvPagos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IdCorrelativo
        '
        Me.IdCorrelativo.Location = New System.Drawing.Point(12, 12)
        Me.IdCorrelativo.Name = "IdCorrelativo"
        Me.IdCorrelativo.Size = New System.Drawing.Size(100, 20)
        Me.IdCorrelativo.TabIndex = 0
        '
        'LblCaja
        '
        Me.LblCaja.Location = New System.Drawing.Point(120, 14)
        Me.LblCaja.Name = "LblCaja"
        Me.LblCaja.Size = New System.Drawing.Size(388, 18)
        Me.LblCaja.TabIndex = 1
        '
        'DgvPagos
        '
        Me.DgvPagos.AllowUserToAddRows = False
        Me.DgvPagos.Location = New System.Drawing.Point(12, 40)
        Me.DgvPagos.Name = "DgvPagos"
        Me.DgvPagos.ReadOnly = True
        Me.DgvPagos.Size = New System.Drawing.Size(496, 130)
        Me.DgvPagos.TabIndex = 2
        '
        'LblApertura
        '
        Me.LblApertura.Location = New System.Drawing.Point(12, 182)
        Me.LblApertura.Name = "LblApertura"
        Me.LblApertura.Size = New System.Drawing.Size(150, 18)
        Me.LblApertura.TabIndex = 3
        Me.LblApertura.Text = "Monto apertura"
        '
        'TxtApertura
        '
        Me.TxtApertura.Location = New System.Drawing.Point(170, 180)
        Me.TxtApertura.Name = "TxtApertura"
        Me.TxtApertura.ReadOnly = True
        Me.TxtApertura.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtApertura.Size = New System.Drawing.Size(120, 20)
        Me.TxtApertura.TabIndex = 4
        '
        'LblVentas
        '
        Me.LblVentas.Location = New System.Drawing.Point(12, 208)
        Me.LblVentas.Name = "LblVentas"
        Me.LblVentas.Size = New System.Drawing.Size(150, 18)
        Me.LblVentas.TabIndex = 5
        Me.LblVentas.Text = "Total ventas"
        '
        'TxtVentas
        '
        Me.TxtVentas.Location = New System.Drawing.Point(170, 206)
        Me.TxtVentas.Name = "TxtVentas"
        Me.TxtVentas.ReadOnly = True
        Me.TxtVentas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtVentas.Size = New System.Drawing.Size(120, 20)
        Me.TxtVentas.TabIndex = 6
        '
        'LblEntradas
        '
        Me.LblEntradas.Location = New System.Drawing.Point(12, 234)
        Me.LblEntradas.Name = "LblEntradas"
        Me.LblEntradas.Size = New System.Drawing.Size(150, 18)
        Me.LblEntradas.TabIndex = 7
        Me.LblEntradas.Text = "Entradas"
        '
        'TxtEntradas
        '
        Me.TxtEntradas.Location = New System.Drawing.Point(170, 232)
        Me.TxtEntradas.Name = "TxtEntradas"
        Me.TxtEntradas.ReadOnly = True
        Me.TxtEntradas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtEntradas.Size = New System.Drawing.Size(120, 20)
        Me.TxtEntradas.TabIndex = 8
        '
        'LblSalidas
        '
        Me.LblSalidas.Location = New System.Drawing.Point(12, 260)
        Me.LblSalidas.Name = "LblSalidas"
        Me.LblSalidas.Size = New System.Drawing.Size(150, 18)
        Me.LblSalidas.TabIndex = 9
        Me.LblSalidas.Text = "Salidas"
        '
        'TxtSalidas
        '
        Me.TxtSalidas.Location = New System.Drawing.Point(170, 258)
        Me.TxtSalidas.Name = "TxtSalidas"
        Me.TxtSalidas.ReadOnly = True
        Me.TxtSalidas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtSalidas.Size = New System.Drawing.Size(120, 20)
        Me.TxtSalidas.TabIndex = 10
        '
        'LblEfectivoCaja
        '
        Me.LblEfectivoCaja.Location = New System.Drawing.Point(12, 286)
        Me.LblEfectivoCaja.Name = "LblEfectivoCaja"
        Me.LblEfectivoCaja.Size = New System.Drawing.Size(150, 18)
        Me.LblEfectivoCaja.TabIndex = 11
        Me.LblEfectivoCaja.Text = "Efectivo esperado"
        '
        'TxtEfectivoCaja
        '
        Me.TxtEfectivoCaja.Location = New System.Drawing.Point(170, 284)
        Me.TxtEfectivoCaja.Name = "TxtEfectivoCaja"
        Me.TxtEfectivoCaja.ReadOnly = True
        Me.TxtEfectivoCaja.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtEfectivoCaja.Size = New System.Drawing.Size(120, 20)
        Me.TxtEfectivoCaja.TabIndex = 12
        '
        'LblEfectivo
        '
        Me.LblEfectivo.Location = New System.Drawing.Point(12, 312)
        Me.LblEfectivo.Name = "LblEfectivo"
        Me.LblEfectivo.Size = New System.Drawing.Size(150, 18)
        Me.LblEfectivo.TabIndex = 13
        Me.LblEfectivo.Text = "Efectivo contado"
        '
        'TxtEfectivo
        '
        Me.TxtEfectivo.Location = New System.Drawing.Point(170, 310)
        Me.TxtEfectivo.Name = "TxtEfectivo"
        Me.TxtEfectivo.ReadOnly = True
        Me.TxtEfectivo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtEfectivo.Size = New System.Drawing.Size(120, 20)
        Me.TxtEfectivo.TabIndex = 14
        '
        'LblDiferencia
        '
        Me.LblDiferencia.Location = New System.Drawing.Point(12, 338)
        Me.LblDiferencia.Name = "LblDiferencia"
        Me.LblDiferencia.Size = New System.Drawing.Size(150, 18)
        Me.LblDiferencia.TabIndex = 15
        Me.LblDiferencia.Text = "Diferencia"
        '
        'TxtDiferencia
        '
        Me.TxtDiferencia.Location = New System.Drawing.Point(170, 336)
        Me.TxtDiferencia.Name = "TxtDiferencia"
        Me.TxtDiferencia.ReadOnly = True
        Me.TxtDiferencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtDiferencia.Size = New System.Drawing.Size(120, 20)
        Me.TxtDiferencia.TabIndex = 16
        '
        'TxtComentario
        '
        Me.TxtComentario.Location = New System.Drawing.Point(12, 364)
        Me.TxtComentario.Name = "TxtComentario"
        Me.TxtComentario.Size = New System.Drawing.Size(496, 20)
        Me.TxtComentario.TabIndex = 17
        '
        'BtnCerrar
        '
        Me.BtnCerrar.Location = New System.Drawing.Point(300, 390)
        Me.BtnCerrar.Name = "BtnCerrar"
        Me.BtnCerrar.Size = New System.Drawing.Size(100, 24)
        Me.BtnCerrar.TabIndex = 18
        Me.BtnCerrar.Text = "Cerrar Caja"
        '
        'BtnImprimir
        '
        Me.BtnImprimir.Location = New System.Drawing.Point(408, 390)
        Me.BtnImprimir.Name = "BtnImprimir"
        Me.BtnImprimir.Size = New System.Drawing.Size(100, 24)
        Me.BtnImprimir.TabIndex = 19
        Me.BtnImprimir.Text = "Imprimir"
        '
        'FrmCerrarCaja
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 420)
        Me.Controls.Add(Me.IdCorrelativo)
        Me.Controls.Add(Me.LblCaja)
        Me.Controls.Add(Me.DgvPagos)
        Me.Controls.Add(Me.LblApertura)
        Me.Controls.Add(Me.TxtApertura)
        Me.Controls.Add(Me.LblVentas)
        Me.Controls.Add(Me.TxtVentas)
        Me.Controls.Add(Me.LblEntradas)
        Me.Controls.Add(Me.TxtEntradas)
        Me.Controls.Add(Me.LblSalidas)
        Me.Controls.Add(Me.TxtSalidas)
        Me.Controls.Add(Me.LblEfectivoCaja)
        Me.Controls.Add(Me.TxtEfectivoCaja)
        Me.Controls.Add(Me.LblEfectivo)
        Me.Controls.Add(Me.TxtEfectivo)
        Me.Controls.Add(Me.LblDiferencia)
        Me.Controls.Add(Me.TxtDiferencia)
        Me.Controls.Add(Me.TxtComentario)
        Me.Controls.Add(Me.BtnCerrar)
        Me.Controls.Add(Me.BtnImprimir)
        Me.Name = "FrmCerrarCaja"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cierre de Caja"
        CType(Me.DgvPagos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents IdCorrelativo As DevComponents.Editors.IntegerInput
    Friend WithEvents LblCaja As System.Windows.Forms.Label
    Friend WithEvents DgvPagos As System.Windows.Forms.DataGridView
    Friend WithEvents LblApertura As System.Windows.Forms.Label
    Friend WithEvents TxtApertura As System.Windows.Forms.TextBox
    Friend WithEvents LblVentas As System.Windows.Forms.Label
    Friend WithEvents TxtVentas As System.Windows.Forms.TextBox
    Friend WithEvents LblEntradas As System.Windows.Forms.Label
    Friend WithEvents TxtEntradas As System.Windows.Forms.TextBox
    Friend WithEvents LblSalidas As System.Windows.Forms.Label
    Friend WithEvents TxtSalidas As System.Windows.Forms.TextBox
    Friend WithEvents LblEfectivoCaja As System.Windows.Forms.Label
    Friend WithEvents TxtEfectivoCaja As System.Windows.Forms.TextBox
    Friend WithEvents LblEfectivo As System.Windows.Forms.Label
    Friend WithEvents TxtEfectivo As System.Windows.Forms.TextBox
    Friend WithEvents LblDiferencia As System.Windows.Forms.Label
    Friend WithEvents TxtDiferencia As System.Windows.Forms.TextBox
    Friend WithEvents TxtComentario As System.Windows.Forms.TextBox
    Friend WithEvents BtnCerrar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnImprimir As DevComponents.DotNetBar.ButtonX
End Class
