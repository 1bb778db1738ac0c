<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AyuConsultaStock
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.busCodbus = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.busNomart = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnAyuda_Cliente = New System.Windows.Forms.Button()
        Me.dgvAyuda = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.ColumnSaldoInicial = New DevComponents.DotNetBar.Controls.DataGridViewDoubleInputColumn()
        Me.ColumnSaldoTotal = New DevComponents.DotNetBar.Controls.DataGridViewDoubleInputColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnCodBod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvAyuda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'busCodbus
        '
        Me.busCodbus.Border.Class = "TextBoxBorder"
        Me.busCodbus.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.busCodbus.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.busCodbus.Location = New System.Drawing.Point(0, 258)
        Me.busCodbus.Name = "busCodbus"
        Me.busCodbus.Size = New System.Drawing.Size(150, 20)
        Me.busCodbus.TabIndex = 1
        '
        'busNomart
        '
        Me.busNomart.Border.Class = "TextBoxBorder"
        Me.busNomart.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.busNomart.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.busNomart.Location = New System.Drawing.Point(150, 258)
        Me.busNomart.Name = "busNomart"
        Me.busNomart.Size = New System.Drawing.Size(300, 20)
        Me.busNomart.TabIndex = 2
        '
        'btnAyuda_Cliente
        '
        Me.btnAyuda_Cliente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAyuda_Cliente.Image = My.Resources.Resources.Search16
        Me.btnAyuda_Cliente.Location = New System.Drawing.Point(456, 258)
        Me.btnAyuda_Cliente.Name = "btnAyuda_Cliente"
        Me.btnAyuda_Cliente.Size = New System.Drawing.Size(24, 24)
        Me.btnAyuda_Cliente.TabIndex = 5
        Me.btnAyuda_Cliente.TabStop = False
        Me.btnAyuda_Cliente.UseVisualStyleBackColor = True
        '
        'dgvAyuda
        '
        Me.dgvAyuda.AllowUserToAddRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAyuda.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvAyuda.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAyuda.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnCodBod, Me.ColumnDescripcion, Me.ColumnSaldoInicial, Me.ColumnSaldoTotal})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAyuda.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvAyuda.EnableHeadersVisualStyles = False
        Me.dgvAyuda.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvAyuda.Location = New System.Drawing.Point(0, 4)
        Me.dgvAyuda.Name = "dgvAyuda"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAyuda.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvAyuda.RowHeadersVisible = False
        Me.dgvAyuda.Size = New System.Drawing.Size(555, 247)
        Me.dgvAyuda.TabIndex = 0
        '
        'ColumnSaldoInicial
        '
        Me.ColumnSaldoInicial.BackgroundStyle.Class = "DataGridViewNumericBorder"
        Me.ColumnSaldoInicial.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.Format = "N2"
        Me.ColumnSaldoInicial.DefaultCellStyle = DataGridViewCellStyle4
        Me.ColumnSaldoInicial.DisplayFormat = "N2"
        Me.ColumnSaldoInicial.HeaderText = "Saldo Inicial"
        Me.ColumnSaldoInicial.Increment = 1.0R
        Me.ColumnSaldoInicial.Name = "ColumnSaldoInicial"
        Me.ColumnSaldoInicial.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'ColumnSaldoTotal
        '
        Me.ColumnSaldoTotal.BackgroundStyle.Class = "DataGridViewNumericBorder"
        Me.ColumnSaldoTotal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColumnSaldoTotal.DefaultCellStyle = DataGridViewCellStyle5
        Me.ColumnSaldoTotal.DisplayFormat = "N2"
        Me.ColumnSaldoTotal.HeaderText = "Saldo Total"
        Me.ColumnSaldoTotal.Increment = 1.0R
        Me.ColumnSaldoTotal.Name = "ColumnSaldoTotal"
        Me.ColumnSaldoTotal.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn1.HeaderText = "Bodega"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn2.HeaderText = "Descripcion"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'ColumnCodBod
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColumnCodBod.DefaultCellStyle = DataGridViewCellStyle7
        Me.ColumnCodBod.HeaderText = "Bodega"
        Me.ColumnCodBod.Name = "ColumnCodBod"
        Me.ColumnCodBod.Width = 50
        '
        'ColumnDescripcion
        '
        Me.ColumnDescripcion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColumnDescripcion.DefaultCellStyle = DataGridViewCellStyle9
        Me.ColumnDescripcion.HeaderText = "Descripcion"
        Me.ColumnDescripcion.Name = "ColumnDescripcion"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Saldo Inicial"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Saldo Total"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Solicitado"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Disponible"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'AyuConsultaStock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(557, 288)
        Me.Controls.Add(Me.dgvAyuda)
        Me.Controls.Add(Me.btnAyuda_Cliente)
        Me.Controls.Add(Me.busNomart)
        Me.Controls.Add(Me.busCodbus)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximumSize = New System.Drawing.Size(573, 327)
        Me.MinimumSize = New System.Drawing.Size(573, 327)
        Me.Name = "AyuConsultaStock"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Listado de Artículos"
        CType(Me.dgvAyuda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents busCodbus As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents busNomart As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btnAyuda_Cliente As Button
    Friend WithEvents dgvAyuda As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents ColumnCodBod As DataGridViewTextBoxColumn
    Friend WithEvents ColumnDescripcion As DataGridViewTextBoxColumn
    Friend WithEvents ColumnSaldoInicial As DevComponents.DotNetBar.Controls.DataGridViewDoubleInputColumn
    Friend WithEvents ColumnSaldoTotal As DevComponents.DotNetBar.Controls.DataGridViewDoubleInputColumn
End Class
