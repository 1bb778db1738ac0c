<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class paAutoServicioDetallesCompra
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.paSuperior = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.paInferior = New System.Windows.Forms.Panel()
        Me.paCuerpo = New System.Windows.Forms.Panel()
        Me.dgvDetalles = New System.Windows.Forms.DataGridView()
        Me.dgvDetalleNumLin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDetallesDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDetallesUnidaMedida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDetallesCantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDetallesPrecio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDetallesDescuento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDetalleTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDetallesNumdoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDetallesCoddoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.paLatDer = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.btnAnularCompra = New PrixusControles.PrixusRoundedButton()
        Me.btnPagar = New PrixusControles.PrixusRoundedButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblHistorial = New PrixusControles.PrixusRoundedLabel()
        Me.paSuperior.SuspendLayout()
        Me.paCuerpo.SuspendLayout()
        CType(Me.dgvDetalles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.paLatDer.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'paSuperior
        '
        Me.paSuperior.BackColor = System.Drawing.Color.WhiteSmoke
        Me.paSuperior.Controls.Add(Me.Label1)
        Me.paSuperior.Dock = System.Windows.Forms.DockStyle.Top
        Me.paSuperior.Location = New System.Drawing.Point(0, 0)
        Me.paSuperior.Name = "paSuperior"
        Me.paSuperior.Size = New System.Drawing.Size(456, 57)
        Me.paSuperior.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Rubik", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(3, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(296, 35)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Detalle productos"
        '
        'paInferior
        '
        Me.paInferior.BackColor = System.Drawing.Color.Transparent
        Me.paInferior.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.paInferior.Location = New System.Drawing.Point(0, 458)
        Me.paInferior.Name = "paInferior"
        Me.paInferior.Size = New System.Drawing.Size(456, 30)
        Me.paInferior.TabIndex = 1
        '
        'paCuerpo
        '
        Me.paCuerpo.BackColor = System.Drawing.Color.White
        Me.paCuerpo.Controls.Add(Me.dgvDetalles)
        Me.paCuerpo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paCuerpo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.paCuerpo.Location = New System.Drawing.Point(0, 57)
        Me.paCuerpo.Name = "paCuerpo"
        Me.paCuerpo.Padding = New System.Windows.Forms.Padding(10)
        Me.paCuerpo.Size = New System.Drawing.Size(456, 401)
        Me.paCuerpo.TabIndex = 2
        '
        'dgvDetalles
        '
        Me.dgvDetalles.AllowUserToAddRows = False
        Me.dgvDetalles.AllowUserToDeleteRows = False
        Me.dgvDetalles.AllowUserToResizeColumns = False
        Me.dgvDetalles.AllowUserToResizeRows = False
        Me.dgvDetalles.BackgroundColor = System.Drawing.Color.White
        Me.dgvDetalles.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvDetalles.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvDetalles.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(93, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDetalles.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDetalles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDetalles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvDetalleNumLin, Me.dgvDetallesDescripcion, Me.dgvDetallesUnidaMedida, Me.dgvDetallesCantidad, Me.dgvDetallesPrecio, Me.dgvDetallesDescuento, Me.dgvDetalleTotal, Me.dgvDetallesNumdoc, Me.dgvDetallesCoddoc})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDetalles.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDetalles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDetalles.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvDetalles.EnableHeadersVisualStyles = False
        Me.dgvDetalles.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvDetalles.Location = New System.Drawing.Point(10, 10)
        Me.dgvDetalles.MultiSelect = False
        Me.dgvDetalles.Name = "dgvDetalles"
        Me.dgvDetalles.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDetalles.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvDetalles.RowHeadersVisible = False
        Me.dgvDetalles.RowHeadersWidth = 51
        Me.dgvDetalles.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvDetalles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDetalles.ShowCellErrors = False
        Me.dgvDetalles.ShowCellToolTips = False
        Me.dgvDetalles.ShowEditingIcon = False
        Me.dgvDetalles.ShowRowErrors = False
        Me.dgvDetalles.Size = New System.Drawing.Size(436, 381)
        Me.dgvDetalles.TabIndex = 3
        '
        'dgvDetalleNumLin
        '
        Me.dgvDetalleNumLin.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgvDetalleNumLin.DataPropertyName = "numlin"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvDetalleNumLin.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvDetalleNumLin.HeaderText = "#"
        Me.dgvDetalleNumLin.MinimumWidth = 20
        Me.dgvDetalleNumLin.Name = "dgvDetalleNumLin"
        Me.dgvDetalleNumLin.ReadOnly = True
        Me.dgvDetalleNumLin.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvDetalleNumLin.Width = 20
        '
        'dgvDetallesDescripcion
        '
        Me.dgvDetallesDescripcion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgvDetallesDescripcion.DataPropertyName = "nomart"
        Me.dgvDetallesDescripcion.HeaderText = "Descripción"
        Me.dgvDetallesDescripcion.Name = "dgvDetallesDescripcion"
        Me.dgvDetallesDescripcion.ReadOnly = True
        Me.dgvDetallesDescripcion.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'dgvDetallesUnidaMedida
        '
        Me.dgvDetallesUnidaMedida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dgvDetallesUnidaMedida.DataPropertyName = "abruni"
        Me.dgvDetallesUnidaMedida.HeaderText = "U/M"
        Me.dgvDetallesUnidaMedida.Name = "dgvDetallesUnidaMedida"
        Me.dgvDetallesUnidaMedida.ReadOnly = True
        Me.dgvDetallesUnidaMedida.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvDetallesUnidaMedida.Width = 36
        '
        'dgvDetallesCantidad
        '
        Me.dgvDetallesCantidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dgvDetallesCantidad.DataPropertyName = "cantidad"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        Me.dgvDetallesCantidad.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvDetallesCantidad.HeaderText = "Cantidad"
        Me.dgvDetallesCantidad.Name = "dgvDetallesCantidad"
        Me.dgvDetallesCantidad.ReadOnly = True
        Me.dgvDetallesCantidad.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvDetallesCantidad.Width = 62
        '
        'dgvDetallesPrecio
        '
        Me.dgvDetallesPrecio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dgvDetallesPrecio.DataPropertyName = "preuni"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N0"
        Me.dgvDetallesPrecio.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvDetallesPrecio.HeaderText = "Precio"
        Me.dgvDetallesPrecio.Name = "dgvDetallesPrecio"
        Me.dgvDetallesPrecio.ReadOnly = True
        Me.dgvDetallesPrecio.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvDetallesPrecio.Width = 48
        '
        'dgvDetallesDescuento
        '
        Me.dgvDetallesDescuento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dgvDetallesDescuento.DataPropertyName = "descuento"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N0"
        Me.dgvDetallesDescuento.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgvDetallesDescuento.HeaderText = "Descto."
        Me.dgvDetallesDescuento.Name = "dgvDetallesDescuento"
        Me.dgvDetallesDescuento.ReadOnly = True
        Me.dgvDetallesDescuento.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvDetallesDescuento.Width = 54
        '
        'dgvDetalleTotal
        '
        Me.dgvDetalleTotal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dgvDetalleTotal.DataPropertyName = "pretot"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N0"
        Me.dgvDetalleTotal.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvDetalleTotal.HeaderText = "Total"
        Me.dgvDetalleTotal.Name = "dgvDetalleTotal"
        Me.dgvDetalleTotal.ReadOnly = True
        Me.dgvDetalleTotal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvDetalleTotal.Width = 40
        '
        'dgvDetallesNumdoc
        '
        Me.dgvDetallesNumdoc.DataPropertyName = "numdoc"
        Me.dgvDetallesNumdoc.HeaderText = "numdoc"
        Me.dgvDetallesNumdoc.Name = "dgvDetallesNumdoc"
        Me.dgvDetallesNumdoc.ReadOnly = True
        Me.dgvDetallesNumdoc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvDetallesNumdoc.Visible = False
        '
        'dgvDetallesCoddoc
        '
        Me.dgvDetallesCoddoc.DataPropertyName = "coddoc"
        Me.dgvDetallesCoddoc.HeaderText = "coddoc"
        Me.dgvDetallesCoddoc.Name = "dgvDetallesCoddoc"
        Me.dgvDetallesCoddoc.ReadOnly = True
        Me.dgvDetallesCoddoc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvDetallesCoddoc.Visible = False
        '
        'paLatDer
        '
        Me.paLatDer.BackColor = System.Drawing.Color.Transparent
        Me.paLatDer.Controls.Add(Me.Label2)
        Me.paLatDer.Controls.Add(Me.lblTotal)
        Me.paLatDer.Controls.Add(Me.btnAnularCompra)
        Me.paLatDer.Controls.Add(Me.btnPagar)
        Me.paLatDer.Controls.Add(Me.PictureBox1)
        Me.paLatDer.Controls.Add(Me.lblHistorial)
        Me.paLatDer.Dock = System.Windows.Forms.DockStyle.Right
        Me.paLatDer.Location = New System.Drawing.Point(456, 0)
        Me.paLatDer.Name = "paLatDer"
        Me.paLatDer.Padding = New System.Windows.Forms.Padding(5)
        Me.paLatDer.Size = New System.Drawing.Size(219, 488)
        Me.paLatDer.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Rubik", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(138, 346)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Total a pagar"
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblTotal.Font = New System.Drawing.Font("Rubik", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.lblTotal.Location = New System.Drawing.Point(42, 364)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(175, 35)
        Me.lblTotal.TabIndex = 0
        Me.lblTotal.Text = "$1.000.000"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnAnularCompra
        '
        Me.btnAnularCompra.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnAnularCompra.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnAnularCompra.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnAnularCompra.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.btnAnularCompra.BorderRadius = 5
        Me.btnAnularCompra.BorderSize = 0
        Me.btnAnularCompra.FlatAppearance.BorderSize = 0
        Me.btnAnularCompra.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnularCompra.Font = New System.Drawing.Font("Rubik", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnularCompra.ForeColor = System.Drawing.Color.White
        Me.btnAnularCompra.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAnularCompra.Location = New System.Drawing.Point(6, 216)
        Me.btnAnularCompra.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAnularCompra.MaximumSize = New System.Drawing.Size(635, 80)
        Me.btnAnularCompra.Name = "btnAnularCompra"
        Me.btnAnularCompra.Size = New System.Drawing.Size(208, 27)
        Me.btnAnularCompra.TabIndex = 3
        Me.btnAnularCompra.Text = "Anular compra"
        Me.btnAnularCompra.TextColor = System.Drawing.Color.White
        Me.btnAnularCompra.UseVisualStyleBackColor = False
        '
        'btnPagar
        '
        Me.btnPagar.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnPagar.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.btnPagar.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.btnPagar.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.btnPagar.BorderRadius = 5
        Me.btnPagar.BorderSize = 0
        Me.btnPagar.FlatAppearance.BorderSize = 0
        Me.btnPagar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPagar.Font = New System.Drawing.Font("Rubik", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPagar.ForeColor = System.Drawing.Color.White
        Me.btnPagar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPagar.Location = New System.Drawing.Point(5, 413)
        Me.btnPagar.Margin = New System.Windows.Forms.Padding(2)
        Me.btnPagar.MaximumSize = New System.Drawing.Size(635, 80)
        Me.btnPagar.Name = "PrixusRoundedButton1"
        Me.btnPagar.Size = New System.Drawing.Size(209, 43)
        Me.btnPagar.TabIndex = 3
        Me.btnPagar.Text = "Pagar"
        Me.btnPagar.TextColor = System.Drawing.Color.White
        Me.btnPagar.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Image = My.Resources.Resources.AutoServicio_LogoPrixus
        Me.PictureBox1.Location = New System.Drawing.Point(5, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(209, 47)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'lblHistorial
        '
        Me.lblHistorial.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblHistorial.BackColor = System.Drawing.Color.White
        Me.lblHistorial.Font = New System.Drawing.Font("Rubik", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHistorial.ForeColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.lblHistorial.Location = New System.Drawing.Point(5, 55)
        Me.lblHistorial.Name = "lblHistorial"
        Me.lblHistorial.Padding = New System.Windows.Forms.Padding(5, 18, 5, 5)
        Me.lblHistorial.Size = New System.Drawing.Size(209, 156)
        Me.lblHistorial.TabIndex = 0
        Me.lblHistorial.Text = "Vale Nº 123456789 agregado..."
        '
        'paAutoServicioDetallesCompra
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.paCuerpo)
        Me.Controls.Add(Me.paInferior)
        Me.Controls.Add(Me.paSuperior)
        Me.Controls.Add(Me.paLatDer)
        Me.MinimumSize = New System.Drawing.Size(675, 488)
        Me.Name = "paAutoServicioDetallesCompra"
        Me.Size = New System.Drawing.Size(675, 488)
        Me.paSuperior.ResumeLayout(False)
        Me.paCuerpo.ResumeLayout(False)
        CType(Me.dgvDetalles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.paLatDer.ResumeLayout(False)
        Me.paLatDer.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents paSuperior As Panel
    Friend WithEvents paInferior As Panel
    Friend WithEvents paCuerpo As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents paLatDer As Panel
    Friend WithEvents lblHistorial As PrixusControles.PrixusRoundedLabel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents dgvDetalles As DataGridView
    Friend WithEvents Label2 As Label
    Friend WithEvents lblTotal As Label
    Friend WithEvents btnPagar As PrixusControles.PrixusRoundedButton
    Friend WithEvents btnAnularCompra As PrixusControles.PrixusRoundedButton
    Friend WithEvents dgvDetalleNumLin As DataGridViewTextBoxColumn
    Friend WithEvents dgvDetallesDescripcion As DataGridViewTextBoxColumn
    Friend WithEvents dgvDetallesUnidaMedida As DataGridViewTextBoxColumn
    Friend WithEvents dgvDetallesCantidad As DataGridViewTextBoxColumn
    Friend WithEvents dgvDetallesPrecio As DataGridViewTextBoxColumn
    Friend WithEvents dgvDetallesDescuento As DataGridViewTextBoxColumn
    Friend WithEvents dgvDetalleTotal As DataGridViewTextBoxColumn
    Friend WithEvents dgvDetallesNumdoc As DataGridViewTextBoxColumn
    Friend WithEvents dgvDetallesCoddoc As DataGridViewTextBoxColumn
End Class
