<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmConsolidacionPedidos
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
        Me.BtnBuscar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnConsolidar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnDespachar = New DevComponents.DotNetBar.ButtonX()
        Me.DgvLineas = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(12, 12)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(50, 20)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "Desde"
        '
        'DtpDesde
        '
        Me.DtpDesde.Location = New System.Drawing.Point(64, 12)
        Me.DtpDesde.Name = "DtpDesde"
        Me.DtpDesde.Size = New System.Drawing.Size(110, 20)
        Me.DtpDesde.TabIndex = 1
        Me.DtpDesde.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'LabelX2
        '
        Me.LabelX2.Location = New System.Drawing.Point(186, 12)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(50, 20)
        Me.LabelX2.TabIndex = 2
        Me.LabelX2.Text = "Hasta"
        '
        'DtpHasta
        '
        Me.DtpHasta.Location = New System.Drawing.Point(238, 12)
        Me.DtpHasta.Name = "DtpHasta"
        Me.DtpHasta.Size = New System.Drawing.Size(110, 20)
        Me.DtpHasta.TabIndex = 3
        Me.DtpHasta.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'BtnBuscar
        '
        Me.BtnBuscar.Location = New System.Drawing.Point(360, 10)
        Me.BtnBuscar.Name = "BtnBuscar"
        Me.BtnBuscar.Size = New System.Drawing.Size(90, 26)
        Me.BtnBuscar.TabIndex = 4
        Me.BtnBuscar.Text = "Buscar"
        '
        'BtnConsolidar
        '
        Me.BtnConsolidar.Location = New System.Drawing.Point(560, 10)
        Me.BtnConsolidar.Name = "BtnConsolidar"
        Me.BtnConsolidar.Size = New System.Drawing.Size(100, 26)
        Me.BtnConsolidar.TabIndex = 5
        Me.BtnConsolidar.Text = "Consolidar"
        '
        'BtnDespachar
        '
        Me.BtnDespachar.Location = New System.Drawing.Point(666, 10)
        Me.BtnDespachar.Name = "BtnDespachar"
        Me.BtnDespachar.Size = New System.Drawing.Size(100, 26)
        Me.BtnDespachar.TabIndex = 6
        Me.BtnDespachar.Text = "Despachar"
        '
        'DgvLineas
        '
        Me.DgvLineas.Location = New System.Drawing.Point(12, 44)
        Me.DgvLineas.Name = "DgvLineas"
        Me.DgvLineas.Size = New System.Drawing.Size(754, 380)
        Me.DgvLineas.TabIndex = 7
        Me.DgvLineas.AllowUserToAddRows = False
        Me.DgvLineas.AllowUserToDeleteRows = False
        Me.DgvLineas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'FrmConsolidacionPedidos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(778, 436)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.DtpDesde)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.DtpHasta)
        Me.Controls.Add(Me.BtnBuscar)
        Me.Controls.Add(Me.BtnConsolidar)
        Me.Controls.Add(Me.BtnDespachar)
        Me.Controls.Add(Me.DgvLineas)
        Me.Name = "FrmConsolidacionPedidos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consolidación de Pedidos"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents BtnBuscar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnConsolidar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnDespachar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents DgvLineas As DevComponents.DotNetBar.Controls.DataGridViewX
End Class
