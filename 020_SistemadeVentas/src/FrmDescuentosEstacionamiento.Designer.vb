<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDescuentosEstacionamiento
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
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PnlAcciones = New DevComponents.DotNetBar.PanelEx()
        Me.BtnNuevo = New DevComponents.DotNetBar.ButtonX()
        Me.BtnGrabar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnCambiarEstado = New DevComponents.DotNetBar.ButtonX()
        Me.BtnEliminar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnSalir = New DevComponents.DotNetBar.ButtonX()
        Me.PnlSucursal = New DevComponents.DotNetBar.PanelEx()
        Me.LblSucursal = New DevComponents.DotNetBar.LabelX()
        Me.CmbSucursal = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.GrpRegla = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LblTipo = New DevComponents.DotNetBar.LabelX()
        Me.CmbTipo = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LblTipoDescuento = New DevComponents.DotNetBar.LabelX()
        Me.CmbTipoDescuento = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LblDesde = New DevComponents.DotNetBar.LabelX()
        Me.IntDesde = New DevComponents.Editors.IntegerInput()
        Me.LblHasta = New DevComponents.DotNetBar.LabelX()
        Me.IntHasta = New DevComponents.Editors.IntegerInput()
        Me.LblValor = New DevComponents.DotNetBar.LabelX()
        Me.IntValor = New DevComponents.Editors.IntegerInput()
        Me.LblOrden = New DevComponents.DotNetBar.LabelX()
        Me.IntOrden = New DevComponents.Editors.IntegerInput()
        Me.ChkActiva = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LblSolape = New DevComponents.DotNetBar.LabelX()
        Me.DgvReglas = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.PnlAcciones.SuspendLayout()
        Me.PnlSucursal.SuspendLayout()
        Me.GrpRegla.SuspendLayout()
        CType(Me.IntDesde, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IntHasta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IntValor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IntOrden, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvReglas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlAcciones
        '
        Me.PnlAcciones.CanvasColor = System.Drawing.SystemColors.Control
        Me.PnlAcciones.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PnlAcciones.Controls.Add(Me.BtnNuevo)
        Me.PnlAcciones.Controls.Add(Me.BtnCambiarEstado)
        Me.PnlAcciones.Controls.Add(Me.BtnSalir)
        Me.PnlAcciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlAcciones.Location = New System.Drawing.Point(0, 0)
        Me.PnlAcciones.Name = "PnlAcciones"
        Me.PnlAcciones.Size = New System.Drawing.Size(804, 46)
        Me.PnlAcciones.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PnlAcciones.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PnlAcciones.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PnlAcciones.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PnlAcciones.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PnlAcciones.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PnlAcciones.Style.GradientAngle = 90
        Me.PnlAcciones.TabIndex = 0
        '
        'BtnNuevo
        '
        Me.BtnNuevo.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnNuevo.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.BtnNuevo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BtnNuevo.Location = New System.Drawing.Point(12, 10)
        Me.BtnNuevo.Name = "BtnNuevo"
        Me.BtnNuevo.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.BtnNuevo.Size = New System.Drawing.Size(105, 26)
        Me.BtnNuevo.TabIndex = 0
        Me.BtnNuevo.Text = "&Nueva regla"
        '
        'BtnGrabar
        '
        Me.BtnGrabar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnGrabar.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.BtnGrabar.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BtnGrabar.Location = New System.Drawing.Point(581, 100)
        Me.BtnGrabar.Name = "BtnGrabar"
        Me.BtnGrabar.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.BtnGrabar.Size = New System.Drawing.Size(95, 26)
        Me.BtnGrabar.TabIndex = 1
        Me.BtnGrabar.Text = "&Guardar"
        '
        'BtnCambiarEstado
        '
        Me.BtnCambiarEstado.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnCambiarEstado.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.BtnCambiarEstado.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BtnCambiarEstado.Location = New System.Drawing.Point(224, 10)
        Me.BtnCambiarEstado.Name = "BtnCambiarEstado"
        Me.BtnCambiarEstado.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.BtnCambiarEstado.Size = New System.Drawing.Size(150, 26)
        Me.BtnCambiarEstado.TabIndex = 2
        Me.BtnCambiarEstado.Text = "&Activar / Desactivar"
        Me.BtnCambiarEstado.Visible = False
        '
        'BtnEliminar
        '
        Me.BtnEliminar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnEliminar.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.BtnEliminar.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BtnEliminar.Location = New System.Drawing.Point(480, 100)
        Me.BtnEliminar.Name = "BtnEliminar"
        Me.BtnEliminar.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.BtnEliminar.Size = New System.Drawing.Size(95, 26)
        Me.BtnEliminar.TabIndex = 3
        Me.BtnEliminar.Text = "&Eliminar"
        '
        'BtnSalir
        '
        Me.BtnSalir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnSalir.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.BtnSalir.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BtnSalir.Location = New System.Drawing.Point(123, 10)
        Me.BtnSalir.Name = "BtnSalir"
        Me.BtnSalir.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.BtnSalir.Size = New System.Drawing.Size(95, 26)
        Me.BtnSalir.TabIndex = 4
        Me.BtnSalir.Text = "&Salir"
        '
        'PnlSucursal
        '
        Me.PnlSucursal.CanvasColor = System.Drawing.SystemColors.Control
        Me.PnlSucursal.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PnlSucursal.Controls.Add(Me.LblSucursal)
        Me.PnlSucursal.Controls.Add(Me.CmbSucursal)
        Me.PnlSucursal.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlSucursal.Location = New System.Drawing.Point(0, 46)
        Me.PnlSucursal.Name = "PnlSucursal"
        Me.PnlSucursal.Size = New System.Drawing.Size(804, 40)
        Me.PnlSucursal.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PnlSucursal.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PnlSucursal.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PnlSucursal.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PnlSucursal.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PnlSucursal.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PnlSucursal.Style.GradientAngle = 90
        Me.PnlSucursal.TabIndex = 1
        '
        'LblSucursal
        '
        '
        '
        '
        Me.LblSucursal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblSucursal.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblSucursal.Location = New System.Drawing.Point(12, 8)
        Me.LblSucursal.Name = "LblSucursal"
        Me.LblSucursal.Size = New System.Drawing.Size(110, 23)
        Me.LblSucursal.TabIndex = 0
        Me.LblSucursal.Text = "Sucursal"
        '
        'CmbSucursal
        '
        Me.CmbSucursal.DisplayMember = "Text"
        Me.CmbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSucursal.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CmbSucursal.FormattingEnabled = True
        Me.CmbSucursal.ItemHeight = 15
        Me.CmbSucursal.Location = New System.Drawing.Point(128, 8)
        Me.CmbSucursal.Name = "CmbSucursal"
        Me.CmbSucursal.Size = New System.Drawing.Size(280, 23)
        Me.CmbSucursal.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CmbSucursal.TabIndex = 1
        '
        'GrpRegla
        '
        Me.GrpRegla.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.GrpRegla.CanvasColor = System.Drawing.SystemColors.Control
        Me.GrpRegla.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.GrpRegla.Controls.Add(Me.LblTipo)
        Me.GrpRegla.Controls.Add(Me.BtnGrabar)
        Me.GrpRegla.Controls.Add(Me.BtnEliminar)
        Me.GrpRegla.Controls.Add(Me.CmbTipo)
        Me.GrpRegla.Controls.Add(Me.LblTipoDescuento)
        Me.GrpRegla.Controls.Add(Me.CmbTipoDescuento)
        Me.GrpRegla.Controls.Add(Me.LblDesde)
        Me.GrpRegla.Controls.Add(Me.IntDesde)
        Me.GrpRegla.Controls.Add(Me.LblHasta)
        Me.GrpRegla.Controls.Add(Me.IntHasta)
        Me.GrpRegla.Controls.Add(Me.LblValor)
        Me.GrpRegla.Controls.Add(Me.IntValor)
        Me.GrpRegla.Controls.Add(Me.LblOrden)
        Me.GrpRegla.Controls.Add(Me.IntOrden)
        Me.GrpRegla.Controls.Add(Me.ChkActiva)
        Me.GrpRegla.Controls.Add(Me.LblSolape)
        Me.GrpRegla.Dock = System.Windows.Forms.DockStyle.Top
        Me.GrpRegla.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.GrpRegla.Location = New System.Drawing.Point(0, 86)
        Me.GrpRegla.Name = "GrpRegla"
        Me.GrpRegla.Padding = New System.Windows.Forms.Padding(8)
        Me.GrpRegla.Size = New System.Drawing.Size(804, 186)
        '
        '
        '
        Me.GrpRegla.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GrpRegla.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GrpRegla.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GrpRegla.TabIndex = 2
        Me.GrpRegla.Text = "Nueva regla de descuento"
        '
        'LblTipo
        '
        '
        '
        '
        Me.LblTipo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblTipo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTipo.Location = New System.Drawing.Point(12, 15)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(110, 23)
        Me.LblTipo.TabIndex = 0
        Me.LblTipo.Text = "Tipo de regla"
        '
        'CmbTipo
        '
        Me.CmbTipo.DisplayMember = "Text"
        Me.CmbTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CmbTipo.FormattingEnabled = True
        Me.CmbTipo.ItemHeight = 15
        Me.CmbTipo.Location = New System.Drawing.Point(128, 15)
        Me.CmbTipo.Name = "CmbTipo"
        Me.CmbTipo.Size = New System.Drawing.Size(180, 23)
        Me.CmbTipo.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CmbTipo.TabIndex = 1
        '
        'LblTipoDescuento
        '
        '
        '
        '
        Me.LblTipoDescuento.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblTipoDescuento.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTipoDescuento.Location = New System.Drawing.Point(340, 15)
        Me.LblTipoDescuento.Name = "LblTipoDescuento"
        Me.LblTipoDescuento.Size = New System.Drawing.Size(130, 23)
        Me.LblTipoDescuento.TabIndex = 2
        Me.LblTipoDescuento.Text = "Tipo de descuento"
        '
        'CmbTipoDescuento
        '
        Me.CmbTipoDescuento.DisplayMember = "Text"
        Me.CmbTipoDescuento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipoDescuento.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CmbTipoDescuento.FormattingEnabled = True
        Me.CmbTipoDescuento.ItemHeight = 15
        Me.CmbTipoDescuento.Location = New System.Drawing.Point(476, 15)
        Me.CmbTipoDescuento.Name = "CmbTipoDescuento"
        Me.CmbTipoDescuento.Size = New System.Drawing.Size(200, 23)
        Me.CmbTipoDescuento.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CmbTipoDescuento.TabIndex = 3
        '
        'LblDesde
        '
        '
        '
        '
        Me.LblDesde.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblDesde.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblDesde.Location = New System.Drawing.Point(12, 43)
        Me.LblDesde.Name = "LblDesde"
        Me.LblDesde.Size = New System.Drawing.Size(110, 23)
        Me.LblDesde.TabIndex = 4
        Me.LblDesde.Text = "Compra desde ($)"
        '
        'IntDesde
        '
        '
        '
        '
        Me.IntDesde.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.IntDesde.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.IntDesde.Location = New System.Drawing.Point(128, 43)
        Me.IntDesde.MaxValue = 999999999
        Me.IntDesde.MinValue = 0
        Me.IntDesde.Name = "IntDesde"
        Me.IntDesde.ShowUpDown = True
        Me.IntDesde.Size = New System.Drawing.Size(180, 23)
        Me.IntDesde.TabIndex = 5
        '
        'LblHasta
        '
        '
        '
        '
        Me.LblHasta.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblHasta.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblHasta.Location = New System.Drawing.Point(340, 43)
        Me.LblHasta.Name = "LblHasta"
        Me.LblHasta.Size = New System.Drawing.Size(130, 23)
        Me.LblHasta.TabIndex = 6
        Me.LblHasta.Text = "Compra hasta ($)"
        '
        'IntHasta
        '
        '
        '
        '
        Me.IntHasta.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.IntHasta.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.IntHasta.Location = New System.Drawing.Point(476, 43)
        Me.IntHasta.MaxValue = 999999999
        Me.IntHasta.MinValue = 0
        Me.IntHasta.Name = "IntHasta"
        Me.IntHasta.ShowUpDown = True
        Me.IntHasta.Size = New System.Drawing.Size(200, 23)
        Me.IntHasta.TabIndex = 7
        Me.IntHasta.WatermarkText = "Vacío = en adelante"
        '
        'LblValor
        '
        '
        '
        '
        Me.LblValor.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblValor.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblValor.Location = New System.Drawing.Point(12, 71)
        Me.LblValor.Name = "LblValor"
        Me.LblValor.Size = New System.Drawing.Size(110, 23)
        Me.LblValor.TabIndex = 8
        Me.LblValor.Text = "Minutos libres"
        '
        'IntValor
        '
        '
        '
        '
        Me.IntValor.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.IntValor.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.IntValor.Location = New System.Drawing.Point(128, 71)
        Me.IntValor.MaxValue = 999999999
        Me.IntValor.MinValue = 0
        Me.IntValor.Name = "IntValor"
        Me.IntValor.ShowUpDown = True
        Me.IntValor.Size = New System.Drawing.Size(180, 23)
        Me.IntValor.TabIndex = 9
        '
        'LblOrden
        '
        '
        '
        '
        Me.LblOrden.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblOrden.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblOrden.Location = New System.Drawing.Point(340, 71)
        Me.LblOrden.Name = "LblOrden"
        Me.LblOrden.Size = New System.Drawing.Size(130, 23)
        Me.LblOrden.TabIndex = 10
        Me.LblOrden.Text = "Orden (desempate)"
        '
        'IntOrden
        '
        '
        '
        '
        Me.IntOrden.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.IntOrden.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.IntOrden.Location = New System.Drawing.Point(476, 71)
        Me.IntOrden.MaxValue = 9999
        Me.IntOrden.MinValue = 0
        Me.IntOrden.Name = "IntOrden"
        Me.IntOrden.ShowUpDown = True
        Me.IntOrden.Size = New System.Drawing.Size(200, 23)
        Me.IntOrden.TabIndex = 11
        '
        'ChkActiva
        '
        '
        '
        '
        Me.ChkActiva.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ChkActiva.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ChkActiva.Location = New System.Drawing.Point(682, 15)
        Me.ChkActiva.Name = "ChkActiva"
        Me.ChkActiva.Size = New System.Drawing.Size(101, 23)
        Me.ChkActiva.TabIndex = 12
        Me.ChkActiva.Text = "Regla activa"
        '
        'LblSolape
        '
        Me.LblSolape.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(225, Byte), Integer))
        '
        '
        '
        Me.LblSolape.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblSolape.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblSolape.ForeColor = System.Drawing.Color.DarkOrange
        Me.LblSolape.Location = New System.Drawing.Point(12, 134)
        Me.LblSolape.Name = "LblSolape"
        Me.LblSolape.Size = New System.Drawing.Size(664, 23)
        Me.LblSolape.TabIndex = 13
        Me.LblSolape.Visible = False
        '
        'DgvReglas
        '
        Me.DgvReglas.AllowUserToAddRows = False
        Me.DgvReglas.AllowUserToDeleteRows = False
        Me.DgvReglas.AllowUserToResizeRows = False
        Me.DgvReglas.BackgroundColor = System.Drawing.Color.White
        Me.DgvReglas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DgvReglas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvReglas.DefaultCellStyle = DataGridViewCellStyle1
        Me.DgvReglas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvReglas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.DgvReglas.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DgvReglas.Location = New System.Drawing.Point(0, 272)
        Me.DgvReglas.MultiSelect = False
        Me.DgvReglas.Name = "DgvReglas"
        Me.DgvReglas.ReadOnly = True
        Me.DgvReglas.RowHeadersVisible = False
        Me.DgvReglas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvReglas.Size = New System.Drawing.Size(804, 368)
        Me.DgvReglas.TabIndex = 3
        '
        'FrmDescuentosEstacionamiento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(804, 640)
        Me.Controls.Add(Me.DgvReglas)
        Me.Controls.Add(Me.GrpRegla)
        Me.Controls.Add(Me.PnlSucursal)
        Me.Controls.Add(Me.PnlAcciones)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.KeyPreview = True
        Me.MaximumSize = New System.Drawing.Size(820, 679)
        Me.MinimumSize = New System.Drawing.Size(820, 679)
        Me.Name = "FrmDescuentosEstacionamiento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Descuentos de estacionamiento"
        Me.PnlAcciones.ResumeLayout(False)
        Me.PnlSucursal.ResumeLayout(False)
        Me.GrpRegla.ResumeLayout(False)
        CType(Me.IntDesde, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IntHasta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IntValor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IntOrden, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvReglas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PnlAcciones As DevComponents.DotNetBar.PanelEx
    Friend WithEvents BtnNuevo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnGrabar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnCambiarEstado As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnEliminar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnSalir As DevComponents.DotNetBar.ButtonX
    Friend WithEvents PnlSucursal As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LblSucursal As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbSucursal As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents GrpRegla As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LblTipo As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbTipo As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LblTipoDescuento As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbTipoDescuento As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LblDesde As DevComponents.DotNetBar.LabelX
    Friend WithEvents IntDesde As DevComponents.Editors.IntegerInput
    Friend WithEvents LblHasta As DevComponents.DotNetBar.LabelX
    Friend WithEvents IntHasta As DevComponents.Editors.IntegerInput
    Friend WithEvents LblValor As DevComponents.DotNetBar.LabelX
    Friend WithEvents IntValor As DevComponents.Editors.IntegerInput
    Friend WithEvents LblOrden As DevComponents.DotNetBar.LabelX
    Friend WithEvents IntOrden As DevComponents.Editors.IntegerInput
    Friend WithEvents ChkActiva As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LblSolape As DevComponents.DotNetBar.LabelX
    Friend WithEvents DgvReglas As DevComponents.DotNetBar.Controls.DataGridViewX
End Class
