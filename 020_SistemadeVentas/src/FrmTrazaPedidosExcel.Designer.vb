<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTrazaPedidosExcel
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
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.DtpDesde = New System.Windows.Forms.DateTimePicker()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.DtpHasta = New System.Windows.Forms.DateTimePicker()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.TxtCliente = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.DtpDesdeDes = New System.Windows.Forms.DateTimePicker()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.DtpHastaDes = New System.Windows.Forms.DateTimePicker()
        Me.BtnExcel = New DevComponents.DotNetBar.ButtonX()
        Me.BtnInforme = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(12, 12)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(110, 20)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "Desde"
        '
        'DtpDesde
        '
        Me.DtpDesde.Location = New System.Drawing.Point(128, 12)
        Me.DtpDesde.Name = "DtpDesde"
        Me.DtpDesde.Size = New System.Drawing.Size(110, 20)
        Me.DtpDesde.TabIndex = 1
        Me.DtpDesde.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'LabelX2
        '
        Me.LabelX2.Location = New System.Drawing.Point(12, 38)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(110, 20)
        Me.LabelX2.TabIndex = 2
        Me.LabelX2.Text = "Hasta"
        '
        'DtpHasta
        '
        Me.DtpHasta.Location = New System.Drawing.Point(128, 38)
        Me.DtpHasta.Name = "DtpHasta"
        Me.DtpHasta.Size = New System.Drawing.Size(110, 20)
        Me.DtpHasta.TabIndex = 3
        Me.DtpHasta.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'LabelX3
        '
        Me.LabelX3.Location = New System.Drawing.Point(12, 64)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(110, 20)
        Me.LabelX3.TabIndex = 4
        Me.LabelX3.Text = "Cliente (RUT)"
        '
        'TxtCliente
        '
        Me.TxtCliente.Location = New System.Drawing.Point(128, 64)
        Me.TxtCliente.Name = "TxtCliente"
        Me.TxtCliente.Size = New System.Drawing.Size(110, 20)
        Me.TxtCliente.TabIndex = 5
        '
        'LabelX4
        '
        Me.LabelX4.Location = New System.Drawing.Point(12, 90)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(110, 20)
        Me.LabelX4.TabIndex = 6
        Me.LabelX4.Text = "Despacho desde"
        '
        'DtpDesdeDes
        '
        Me.DtpDesdeDes.Location = New System.Drawing.Point(128, 90)
        Me.DtpDesdeDes.Name = "DtpDesdeDes"
        Me.DtpDesdeDes.Size = New System.Drawing.Size(110, 20)
        Me.DtpDesdeDes.TabIndex = 7
        Me.DtpDesdeDes.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'LabelX5
        '
        Me.LabelX5.Location = New System.Drawing.Point(12, 116)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(110, 20)
        Me.LabelX5.TabIndex = 8
        Me.LabelX5.Text = "Despacho hasta"
        '
        'DtpHastaDes
        '
        Me.DtpHastaDes.Location = New System.Drawing.Point(128, 116)
        Me.DtpHastaDes.Name = "DtpHastaDes"
        Me.DtpHastaDes.Size = New System.Drawing.Size(110, 20)
        Me.DtpHastaDes.TabIndex = 9
        Me.DtpHastaDes.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'BtnExcel
        '
        Me.BtnExcel.Location = New System.Drawing.Point(12, 150)
        Me.BtnExcel.Name = "BtnExcel"
        Me.BtnExcel.Size = New System.Drawing.Size(110, 28)
        Me.BtnExcel.TabIndex = 10
        Me.BtnExcel.Text = "Exportar a Excel"
        '
        'BtnInforme
        '
        Me.BtnInforme.Location = New System.Drawing.Point(128, 150)
        Me.BtnInforme.Name = "BtnInforme"
        Me.BtnInforme.Size = New System.Drawing.Size(110, 28)
        Me.BtnInforme.TabIndex = 11
        Me.BtnInforme.Text = "Ver Informe"
        '
        'FrmTrazaPedidosExcel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(330, 190)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.DtpDesde)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.DtpHasta)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.TxtCliente)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.DtpDesdeDes)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.DtpHastaDes)
        Me.Controls.Add(Me.BtnExcel)
        Me.Controls.Add(Me.BtnInforme)
        Me.Name = "FrmTrazaPedidosExcel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Traza de Pedidos a Excel"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCliente As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpDesdeDes As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpHastaDes As System.Windows.Forms.DateTimePicker
    Friend WithEvents BtnExcel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnInforme As DevComponents.DotNetBar.ButtonX
End Class
