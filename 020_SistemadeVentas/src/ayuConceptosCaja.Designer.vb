<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ayuConceptosCaja
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TxtbusId = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtbusDescripcion = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.dgvAyuda = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NuevoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnEliminar = New System.Windows.Forms.Button()
        Me.BtnNuevo = New System.Windows.Forms.Button()
        Me.BtnEditar = New System.Windows.Forms.Button()
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.LblInfo = New DevComponents.DotNetBar.LabelItem()
        Me.lblnombrefantasia = New DevComponents.DotNetBar.LabelItem()
        Me.CmbTipoConcepto = New System.Windows.Forms.ComboBox()
        CType(Me.dgvAyuda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtbusId
        '
        '
        '
        '
        Me.TxtbusId.Border.Class = "TextBoxBorder"
        Me.TxtbusId.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtbusId.ButtonCustom.Image = Global.Sistema_de_Ventas.My.Resources.Resources.Drop16
        Me.TxtbusId.ButtonCustom.Shortcut = DevComponents.DotNetBar.eShortcut.Del
        Me.TxtbusId.ButtonCustom.Visible = True
        Me.TxtbusId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtbusId.Location = New System.Drawing.Point(92, 181)
        Me.TxtbusId.Name = "TxtbusId"
        Me.TxtbusId.Size = New System.Drawing.Size(104, 22)
        Me.TxtbusId.TabIndex = 1
        '
        'TxtbusDescripcion
        '
        '
        '
        '
        Me.TxtbusDescripcion.Border.Class = "TextBoxBorder"
        Me.TxtbusDescripcion.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtbusDescripcion.ButtonCustom.Image = Global.Sistema_de_Ventas.My.Resources.Resources.Drop16
        Me.TxtbusDescripcion.ButtonCustom.Shortcut = DevComponents.DotNetBar.eShortcut.Del
        Me.TxtbusDescripcion.ButtonCustom.Visible = True
        Me.TxtbusDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtbusDescripcion.Location = New System.Drawing.Point(202, 181)
        Me.TxtbusDescripcion.Name = "TxtbusDescripcion"
        Me.TxtbusDescripcion.Size = New System.Drawing.Size(341, 22)
        Me.TxtbusDescripcion.TabIndex = 3
        '
        'dgvAyuda
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAyuda.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvAyuda.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAyuda.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAyuda.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvAyuda.EnableHeadersVisualStyles = False
        Me.dgvAyuda.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvAyuda.Location = New System.Drawing.Point(2, 4)
        Me.dgvAyuda.Name = "dgvAyuda"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAyuda.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvAyuda.Size = New System.Drawing.Size(541, 172)
        Me.dgvAyuda.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoToolStripMenuItem, Me.EditarToolStripMenuItem, Me.EliminarToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(118, 70)
        '
        'NuevoToolStripMenuItem
        '
        Me.NuevoToolStripMenuItem.Name = "NuevoToolStripMenuItem"
        Me.NuevoToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.NuevoToolStripMenuItem.Text = "Nuevo"
        '
        'EditarToolStripMenuItem
        '
        Me.EditarToolStripMenuItem.Name = "EditarToolStripMenuItem"
        Me.EditarToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.EditarToolStripMenuItem.Text = "Editar"
        '
        'EliminarToolStripMenuItem
        '
        Me.EliminarToolStripMenuItem.Name = "EliminarToolStripMenuItem"
        Me.EliminarToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.EliminarToolStripMenuItem.Text = "Eliminar"
        '
        'BtnEliminar
        '
        Me.BtnEliminar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnEliminar.Location = New System.Drawing.Point(458, 205)
        Me.BtnEliminar.Name = "BtnEliminar"
        Me.BtnEliminar.Size = New System.Drawing.Size(85, 22)
        Me.BtnEliminar.TabIndex = 6
        Me.BtnEliminar.TabStop = False
        Me.BtnEliminar.Text = "Eliminar"
        Me.BtnEliminar.UseVisualStyleBackColor = True
        '
        'BtnNuevo
        '
        Me.BtnNuevo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnNuevo.Location = New System.Drawing.Point(257, 205)
        Me.BtnNuevo.Name = "BtnNuevo"
        Me.BtnNuevo.Size = New System.Drawing.Size(99, 22)
        Me.BtnNuevo.TabIndex = 4
        Me.BtnNuevo.TabStop = False
        Me.BtnNuevo.Text = "Nuevo "
        Me.BtnNuevo.UseVisualStyleBackColor = True
        '
        'BtnEditar
        '
        Me.BtnEditar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnEditar.Location = New System.Drawing.Point(362, 205)
        Me.BtnEditar.Name = "BtnEditar"
        Me.BtnEditar.Size = New System.Drawing.Size(90, 22)
        Me.BtnEditar.TabIndex = 5
        Me.BtnEditar.TabStop = False
        Me.BtnEditar.Text = "Editar"
        Me.BtnEditar.UseVisualStyleBackColor = True
        '
        'Bar1
        '
        Me.Bar1.AntiAlias = True
        Me.Bar1.BarType = DevComponents.DotNetBar.eBarType.StatusBar
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Bar1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LblInfo, Me.lblnombrefantasia})
        Me.Bar1.Location = New System.Drawing.Point(0, 233)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(547, 20)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Bar1.TabIndex = 7
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "Bar1"
        '
        'LblInfo
        '
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Text = "LabelItem1"
        '
        'lblnombrefantasia
        '
        Me.lblnombrefantasia.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.lblnombrefantasia.Name = "lblnombrefantasia"
        Me.lblnombrefantasia.Text = "Ventas"
        '
        'CmbTipoConcepto
        '
        Me.CmbTipoConcepto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipoConcepto.FormattingEnabled = True
        Me.CmbTipoConcepto.Items.AddRange(New Object() {"TODOS", "ENTRADAS", "SALIDAS"})
        Me.CmbTipoConcepto.Location = New System.Drawing.Point(2, 182)
        Me.CmbTipoConcepto.Name = "CmbTipoConcepto"
        Me.CmbTipoConcepto.Size = New System.Drawing.Size(84, 21)
        Me.CmbTipoConcepto.TabIndex = 10
        '
        'ayuConceptosCaja
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(547, 253)
        Me.Controls.Add(Me.CmbTipoConcepto)
        Me.Controls.Add(Me.Bar1)
        Me.Controls.Add(Me.BtnEditar)
        Me.Controls.Add(Me.BtnNuevo)
        Me.Controls.Add(Me.dgvAyuda)
        Me.Controls.Add(Me.BtnEliminar)
        Me.Controls.Add(Me.TxtbusDescripcion)
        Me.Controls.Add(Me.TxtbusId)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FlattenMDIBorder = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(563, 292)
        Me.MinimumSize = New System.Drawing.Size(563, 292)
        Me.Name = "ayuConceptosCaja"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Clasificación Conceptos"
        CType(Me.dgvAyuda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

  Friend WithEvents TxtbusId As DevComponents.DotNetBar.Controls.TextBoxX
  Friend WithEvents TxtbusDescripcion As DevComponents.DotNetBar.Controls.TextBoxX
  Friend WithEvents dgvAyuda As DevComponents.DotNetBar.Controls.DataGridViewX
  Friend WithEvents BtnEliminar As System.Windows.Forms.Button
  Friend WithEvents BtnNuevo As System.Windows.Forms.Button
  Friend WithEvents BtnEditar As System.Windows.Forms.Button
  Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Friend WithEvents LblInfo As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents NuevoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EditarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EliminarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CmbTipoConcepto As ComboBox
    Friend WithEvents lblnombrefantasia As DevComponents.DotNetBar.LabelItem
End Class
