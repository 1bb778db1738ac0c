<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AyuConsultaArticulosNomart
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtFiltro = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnAyuda_Cliente = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.dgvAyuda = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SeleccionarTodosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesmarcarTodosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX3 = New DevComponents.DotNetBar.ButtonX()
        Me.BtnDocumentacion = New DevComponents.DotNetBar.ButtonX()
        Me.BtnMasivo = New DevComponents.DotNetBar.ButtonX()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.paPrincipal = New System.Windows.Forms.Panel()
        Me.paGrilla = New System.Windows.Forms.Panel()
        Me.paControlesInferiores = New System.Windows.Forms.Panel()
        Me.chBusquedaAlternativa = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnArticulos = New DevComponents.DotNetBar.ButtonX()
        Me.chMostrarDescAlt = New System.Windows.Forms.CheckBox()
        Me.chMostrarMarca = New System.Windows.Forms.CheckBox()
        Me.chMostrarFamilia = New System.Windows.Forms.CheckBox()
        Me.txtFiltroSubFamilia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtFiltroFamilia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtFiltroMarca = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtFiltroDescripcion = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label6 = New System.Windows.Forms.Label()
        CType(Me.dgvAyuda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.paPrincipal.SuspendLayout()
        Me.paGrilla.SuspendLayout()
        Me.paControlesInferiores.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtFiltro
        '
        Me.txtFiltro.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtFiltro.Border.Class = "TextBoxBorder"
        Me.txtFiltro.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFiltro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFiltro.Location = New System.Drawing.Point(6, 42)
        Me.txtFiltro.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(216, 22)
        Me.txtFiltro.TabIndex = 1
        '
        'btnAyuda_Cliente
        '
        Me.btnAyuda_Cliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAyuda_Cliente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAyuda_Cliente.Image = My.Resources.Resources.Search16
        Me.btnAyuda_Cliente.Location = New System.Drawing.Point(1086, 36)
        Me.btnAyuda_Cliente.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAyuda_Cliente.Name = "btnAyuda_Cliente"
        Me.btnAyuda_Cliente.Size = New System.Drawing.Size(32, 30)
        Me.btnAyuda_Cliente.TabIndex = 6
        Me.btnAyuda_Cliente.TabStop = False
        Me.btnAyuda_Cliente.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.Image = My.Resources.Resources.Drop16
        Me.Button1.Location = New System.Drawing.Point(1126, 36)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(32, 30)
        Me.Button1.TabIndex = 7
        Me.Button1.TabStop = False
        Me.Button1.UseVisualStyleBackColor = True
        '
        'dgvAyuda
        '
        Me.dgvAyuda.BackgroundColor = System.Drawing.Color.White
        Me.dgvAyuda.BorderStyle = System.Windows.Forms.BorderStyle.None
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
        Me.dgvAyuda.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvAyuda.EnableHeadersVisualStyles = False
        Me.dgvAyuda.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvAyuda.Location = New System.Drawing.Point(0, 0)
        Me.dgvAyuda.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvAyuda.Name = "dgvAyuda"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAyuda.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvAyuda.RowHeadersWidth = 51
        Me.dgvAyuda.Size = New System.Drawing.Size(1400, 478)
        Me.dgvAyuda.TabIndex = 0
        Me.dgvAyuda.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeleccionarTodosToolStripMenuItem, Me.DesmarcarTodosToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(194, 52)
        '
        'SeleccionarTodosToolStripMenuItem
        '
        Me.SeleccionarTodosToolStripMenuItem.Name = "SeleccionarTodosToolStripMenuItem"
        Me.SeleccionarTodosToolStripMenuItem.Size = New System.Drawing.Size(193, 24)
        Me.SeleccionarTodosToolStripMenuItem.Text = "Marcar Todos"
        '
        'DesmarcarTodosToolStripMenuItem
        '
        Me.DesmarcarTodosToolStripMenuItem.Name = "DesmarcarTodosToolStripMenuItem"
        Me.DesmarcarTodosToolStripMenuItem.Size = New System.Drawing.Size(193, 24)
        Me.DesmarcarTodosToolStripMenuItem.Text = "Desmarcar Todos"
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX1.Location = New System.Drawing.Point(470, 4)
        Me.ButtonX1.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(129, 28)
        Me.ButtonX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonX1.TabIndex = 24
        Me.ButtonX1.Text = "Consulta Stock"
        '
        'ButtonX2
        '
        Me.ButtonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX2.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX2.Location = New System.Drawing.Point(347, 4)
        Me.ButtonX2.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Size = New System.Drawing.Size(115, 28)
        Me.ButtonX2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonX2.TabIndex = 23
        Me.ButtonX2.Text = "Ver Imagenes"
        '
        'ButtonX3
        '
        Me.ButtonX3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX3.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX3.Location = New System.Drawing.Point(101, 4)
        Me.ButtonX3.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonX3.Name = "ButtonX3"
        Me.ButtonX3.Size = New System.Drawing.Size(115, 28)
        Me.ButtonX3.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonX3.TabIndex = 21
        Me.ButtonX3.Text = "Ubicaciones"
        '
        'BtnDocumentacion
        '
        Me.BtnDocumentacion.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnDocumentacion.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnDocumentacion.Location = New System.Drawing.Point(224, 4)
        Me.BtnDocumentacion.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDocumentacion.Name = "BtnDocumentacion"
        Me.BtnDocumentacion.Size = New System.Drawing.Size(115, 28)
        Me.BtnDocumentacion.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnDocumentacion.TabIndex = 22
        Me.BtnDocumentacion.Text = "Documentación"
        '
        'BtnMasivo
        '
        Me.BtnMasivo.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnMasivo.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnMasivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMasivo.Location = New System.Drawing.Point(4, 4)
        Me.BtnMasivo.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnMasivo.Name = "BtnMasivo"
        Me.BtnMasivo.Size = New System.Drawing.Size(89, 28)
        Me.BtnMasivo.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnMasivo.TabIndex = 20
        Me.BtnMasivo.Text = "Agregar Sel."
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label1.Location = New System.Drawing.Point(1092, 4)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(303, 26)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'paPrincipal
        '
        Me.paPrincipal.Controls.Add(Me.paGrilla)
        Me.paPrincipal.Controls.Add(Me.paControlesInferiores)
        Me.paPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.paPrincipal.Name = "paPrincipal"
        Me.paPrincipal.Size = New System.Drawing.Size(1400, 600)
        Me.paPrincipal.TabIndex = 18
        '
        'paGrilla
        '
        Me.paGrilla.Controls.Add(Me.dgvAyuda)
        Me.paGrilla.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paGrilla.Location = New System.Drawing.Point(0, 0)
        Me.paGrilla.Name = "paGrilla"
        Me.paGrilla.Size = New System.Drawing.Size(1400, 478)
        Me.paGrilla.TabIndex = 18
        '
        'paControlesInferiores
        '
        Me.paControlesInferiores.Controls.Add(Me.chBusquedaAlternativa)
        Me.paControlesInferiores.Controls.Add(Me.Label5)
        Me.paControlesInferiores.Controls.Add(Me.Label4)
        Me.paControlesInferiores.Controls.Add(Me.Label3)
        Me.paControlesInferiores.Controls.Add(Me.Label6)
        Me.paControlesInferiores.Controls.Add(Me.Label2)
        Me.paControlesInferiores.Controls.Add(Me.FlowLayoutPanel1)
        Me.paControlesInferiores.Controls.Add(Me.txtFiltroSubFamilia)
        Me.paControlesInferiores.Controls.Add(Me.txtFiltroFamilia)
        Me.paControlesInferiores.Controls.Add(Me.txtFiltroMarca)
        Me.paControlesInferiores.Controls.Add(Me.txtFiltroDescripcion)
        Me.paControlesInferiores.Controls.Add(Me.txtFiltro)
        Me.paControlesInferiores.Controls.Add(Me.btnAyuda_Cliente)
        Me.paControlesInferiores.Controls.Add(Me.Button1)
        Me.paControlesInferiores.Controls.Add(Me.Label1)
        Me.paControlesInferiores.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.paControlesInferiores.Location = New System.Drawing.Point(0, 478)
        Me.paControlesInferiores.Name = "paControlesInferiores"
        Me.paControlesInferiores.Size = New System.Drawing.Size(1400, 122)
        Me.paControlesInferiores.TabIndex = 17
        '
        'chBusquedaAlternativa
        '
        Me.chBusquedaAlternativa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chBusquedaAlternativa.AutoSize = True
        Me.chBusquedaAlternativa.Location = New System.Drawing.Point(1162, 46)
        Me.chBusquedaAlternativa.Name = "chBusquedaAlternativa"
        Me.chBusquedaAlternativa.Size = New System.Drawing.Size(129, 21)
        Me.chBusquedaAlternativa.TabIndex = 19
        Me.chBusquedaAlternativa.Text = "Bus. Alternativa"
        Me.chBusquedaAlternativa.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(876, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 17)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Sub-Familia"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(668, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 17)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Familia"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(460, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 17)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Marca"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 17)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Código | Cód. Alt. "
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.Controls.Add(Me.BtnMasivo)
        Me.FlowLayoutPanel1.Controls.Add(Me.ButtonX3)
        Me.FlowLayoutPanel1.Controls.Add(Me.BtnDocumentacion)
        Me.FlowLayoutPanel1.Controls.Add(Me.ButtonX2)
        Me.FlowLayoutPanel1.Controls.Add(Me.ButtonX1)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnArticulos)
        Me.FlowLayoutPanel1.Controls.Add(Me.chMostrarDescAlt)
        Me.FlowLayoutPanel1.Controls.Add(Me.chMostrarMarca)
        Me.FlowLayoutPanel1.Controls.Add(Me.chMostrarFamilia)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 80)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(1400, 40)
        Me.FlowLayoutPanel1.TabIndex = 17
        '
        'btnArticulos
        '
        Me.btnArticulos.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnArticulos.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnArticulos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnArticulos.Location = New System.Drawing.Point(607, 4)
        Me.btnArticulos.Margin = New System.Windows.Forms.Padding(4)
        Me.btnArticulos.Name = "btnArticulos"
        Me.btnArticulos.Size = New System.Drawing.Size(141, 28)
        Me.btnArticulos.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnArticulos.TabIndex = 25
        Me.btnArticulos.Text = "Nuevo Articulo"
        '
        'chMostrarDescAlt
        '
        Me.chMostrarDescAlt.AutoSize = True
        Me.chMostrarDescAlt.Checked = True
        Me.chMostrarDescAlt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chMostrarDescAlt.Location = New System.Drawing.Point(755, 3)
        Me.chMostrarDescAlt.Name = "chMostrarDescAlt"
        Me.chMostrarDescAlt.Size = New System.Drawing.Size(142, 21)
        Me.chMostrarDescAlt.TabIndex = 20
        Me.chMostrarDescAlt.Text = "Mostrar Desc. Alt."
        Me.chMostrarDescAlt.UseVisualStyleBackColor = True
        '
        'chMostrarMarca
        '
        Me.chMostrarMarca.AutoSize = True
        Me.chMostrarMarca.Checked = True
        Me.chMostrarMarca.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chMostrarMarca.Location = New System.Drawing.Point(903, 3)
        Me.chMostrarMarca.Name = "chMostrarMarca"
        Me.chMostrarMarca.Size = New System.Drawing.Size(125, 21)
        Me.chMostrarMarca.TabIndex = 20
        Me.chMostrarMarca.Text = "Mostrar marca."
        Me.chMostrarMarca.UseVisualStyleBackColor = True
        '
        'chMostrarFamilia
        '
        Me.chMostrarFamilia.AutoSize = True
        Me.chMostrarFamilia.Checked = True
        Me.chMostrarFamilia.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chMostrarFamilia.Location = New System.Drawing.Point(1034, 3)
        Me.chMostrarFamilia.Name = "chMostrarFamilia"
        Me.chMostrarFamilia.Size = New System.Drawing.Size(126, 21)
        Me.chMostrarFamilia.TabIndex = 20
        Me.chMostrarFamilia.Text = "Mostrar familia."
        Me.chMostrarFamilia.UseVisualStyleBackColor = True
        '
        'txtFiltroSubFamilia
        '
        Me.txtFiltroSubFamilia.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtFiltroSubFamilia.Border.Class = "TextBoxBorder"
        Me.txtFiltroSubFamilia.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFiltroSubFamilia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFiltroSubFamilia.Location = New System.Drawing.Point(874, 42)
        Me.txtFiltroSubFamilia.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFiltroSubFamilia.Name = "txtFiltroSubFamilia"
        Me.txtFiltroSubFamilia.Size = New System.Drawing.Size(202, 22)
        Me.txtFiltroSubFamilia.TabIndex = 5
        '
        'txtFiltroFamilia
        '
        Me.txtFiltroFamilia.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtFiltroFamilia.Border.Class = "TextBoxBorder"
        Me.txtFiltroFamilia.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFiltroFamilia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFiltroFamilia.Location = New System.Drawing.Point(666, 42)
        Me.txtFiltroFamilia.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFiltroFamilia.Name = "txtFiltroFamilia"
        Me.txtFiltroFamilia.Size = New System.Drawing.Size(202, 22)
        Me.txtFiltroFamilia.TabIndex = 4
        '
        'txtFiltroMarca
        '
        Me.txtFiltroMarca.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtFiltroMarca.Border.Class = "TextBoxBorder"
        Me.txtFiltroMarca.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFiltroMarca.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFiltroMarca.Location = New System.Drawing.Point(458, 42)
        Me.txtFiltroMarca.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFiltroMarca.Name = "txtFiltroMarca"
        Me.txtFiltroMarca.Size = New System.Drawing.Size(202, 22)
        Me.txtFiltroMarca.TabIndex = 3
        '
        'txtFiltroDescripcion
        '
        Me.txtFiltroDescripcion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtFiltroDescripcion.Border.Class = "TextBoxBorder"
        Me.txtFiltroDescripcion.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFiltroDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFiltroDescripcion.Location = New System.Drawing.Point(232, 42)
        Me.txtFiltroDescripcion.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFiltroDescripcion.Name = "txtFiltroDescripcion"
        Me.txtFiltroDescripcion.Size = New System.Drawing.Size(216, 22)
        Me.txtFiltroDescripcion.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(234, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(149, 21)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Desc. | Desc. Alt. "
        '
        'AyuConsultaArticulos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1400, 600)
        Me.Controls.Add(Me.paPrincipal)
        Me.DoubleBuffered = True
        Me.Name = "AyuConsultaArticulos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Listado de Artículos"
        CType(Me.dgvAyuda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.paPrincipal.ResumeLayout(False)
        Me.paGrilla.ResumeLayout(False)
        Me.paControlesInferiores.ResumeLayout(False)
        Me.paControlesInferiores.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtFiltro As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btnAyuda_Cliente As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents dgvAyuda As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnDocumentacion As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnMasivo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents SeleccionarTodosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DesmarcarTodosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label1 As Label
    Friend WithEvents paPrincipal As Panel
    Friend WithEvents paControlesInferiores As Panel
    Friend WithEvents paGrilla As Panel
    Friend WithEvents btnArticulos As DevComponents.DotNetBar.ButtonX
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents Label2 As Label
    Friend WithEvents txtFiltroSubFamilia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtFiltroFamilia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtFiltroMarca As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents chBusquedaAlternativa As CheckBox
    Friend WithEvents chMostrarDescAlt As CheckBox
    Friend WithEvents chMostrarFamilia As CheckBox
    Friend WithEvents chMostrarMarca As CheckBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtFiltroDescripcion As DevComponents.DotNetBar.Controls.TextBoxX
End Class
