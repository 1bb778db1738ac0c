<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmConsultaPrecios
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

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
        Me.components = New System.ComponentModel.Container()
        Me.PnlEncabezado = New DevComponents.DotNetBar.PanelEx()
        Me.PicLogoCliente = New System.Windows.Forms.PictureBox()
        Me.LblTitulo = New DevComponents.DotNetBar.LabelX()
        Me.PnlTarjeta = New DevComponents.DotNetBar.PanelEx()
        Me.LblInstruccion = New DevComponents.DotNetBar.LabelX()
        Me.TxtCodigo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblDescripcion = New DevComponents.DotNetBar.LabelX()
        Me.LblPrecio = New DevComponents.DotNetBar.LabelX()
        Me.LblDetalle = New DevComponents.DotNetBar.LabelX()
        Me.LblTotal = New DevComponents.DotNetBar.LabelX()
        Me.LblHora = New DevComponents.DotNetBar.LabelX()
        Me.LblFecha = New DevComponents.DotNetBar.LabelX()
        Me.PicLogo = New System.Windows.Forms.PictureBox()
        Me.LblDesarrolladoPor = New DevComponents.DotNetBar.LabelX()
        Me.TmrInactividad = New System.Windows.Forms.Timer(Me.components)
        Me.TmrReloj = New System.Windows.Forms.Timer(Me.components)
        Me.PnlEncabezado.SuspendLayout()
        CType(Me.PicLogoCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTarjeta.SuspendLayout()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlEncabezado
        '
        Me.PnlEncabezado.CanvasColor = System.Drawing.SystemColors.Control
        Me.PnlEncabezado.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.PnlEncabezado.Controls.Add(Me.PicLogoCliente)
        Me.PnlEncabezado.Controls.Add(Me.LblTitulo)
        Me.PnlEncabezado.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlEncabezado.Location = New System.Drawing.Point(5, 1)
        Me.PnlEncabezado.Name = "PnlEncabezado"
        Me.PnlEncabezado.Size = New System.Drawing.Size(1226, 110)
        Me.PnlEncabezado.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PnlEncabezado.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PnlEncabezado.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PnlEncabezado.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PnlEncabezado.Style.ForeColor.Color = System.Drawing.Color.Black
        Me.PnlEncabezado.Style.GradientAngle = 90
        Me.PnlEncabezado.TabIndex = 1
        '
        'PicLogoCliente
        '
        Me.PicLogoCliente.BackColor = System.Drawing.Color.Transparent
        Me.PicLogoCliente.Image = My.Resources.Resources.logoRenneTec
        Me.PicLogoCliente.Location = New System.Drawing.Point(95, 3)
        Me.PicLogoCliente.Name = "PicLogoCliente"
        Me.PicLogoCliente.Size = New System.Drawing.Size(111, 104)
        Me.PicLogoCliente.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicLogoCliente.TabIndex = 1
        Me.PicLogoCliente.TabStop = False
        '
        'LblTitulo
        '
        Me.LblTitulo.BackColor = System.Drawing.Color.Transparent
        Me.LblTitulo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblTitulo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblTitulo.Font = New System.Drawing.Font("Segoe UI", 30.0!, System.Drawing.FontStyle.Bold)
        Me.LblTitulo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Name = "LblTitulo"
        Me.LblTitulo.Size = New System.Drawing.Size(1226, 110)
        Me.LblTitulo.TabIndex = 0
        Me.LblTitulo.Text = "CONSULTA DE PRECIOS"
        Me.LblTitulo.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'PnlTarjeta
        '
        Me.PnlTarjeta.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PnlTarjeta.CanvasColor = System.Drawing.SystemColors.Control
        Me.PnlTarjeta.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.PnlTarjeta.Controls.Add(Me.LblInstruccion)
        Me.PnlTarjeta.Controls.Add(Me.TxtCodigo)
        Me.PnlTarjeta.Controls.Add(Me.LblDescripcion)
        Me.PnlTarjeta.Controls.Add(Me.LblPrecio)
        Me.PnlTarjeta.Controls.Add(Me.LblDetalle)
        Me.PnlTarjeta.Controls.Add(Me.LblTotal)
        Me.PnlTarjeta.Location = New System.Drawing.Point(203, 202)
        Me.PnlTarjeta.Name = "PnlTarjeta"
        Me.PnlTarjeta.Size = New System.Drawing.Size(820, 430)
        Me.PnlTarjeta.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PnlTarjeta.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PnlTarjeta.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PnlTarjeta.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PnlTarjeta.Style.BorderColor.Color = System.Drawing.Color.Gainsboro
        Me.PnlTarjeta.Style.ForeColor.Color = System.Drawing.Color.Black
        Me.PnlTarjeta.Style.GradientAngle = 90
        Me.PnlTarjeta.TabIndex = 0
        '
        'LblInstruccion
        '
        Me.LblInstruccion.BackColor = System.Drawing.Color.Transparent
        Me.LblInstruccion.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblInstruccion.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInstruccion.ForeColor = System.Drawing.Color.DimGray
        Me.LblInstruccion.Location = New System.Drawing.Point(20, 22)
        Me.LblInstruccion.Name = "LblInstruccion"
        Me.LblInstruccion.Size = New System.Drawing.Size(780, 30)
        Me.LblInstruccion.TabIndex = 1
        Me.LblInstruccion.Text = "Acerque el código de barras al lector"
        Me.LblInstruccion.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'TxtCodigo
        '
        Me.TxtCodigo.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtCodigo.Border.Class = "TextBoxBorder"
        Me.TxtCodigo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtCodigo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodigo.Font = New System.Drawing.Font("Consolas", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCodigo.Location = New System.Drawing.Point(250, 61)
        Me.TxtCodigo.MaxLength = 50
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(320, 32)
        Me.TxtCodigo.TabIndex = 0
        Me.TxtCodigo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtCodigo.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.TxtCodigo.WatermarkText = "CÓDIGO DE BARRAS"
        '
        'LblDescripcion
        '
        Me.LblDescripcion.BackColor = System.Drawing.Color.Transparent
        Me.LblDescripcion.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblDescripcion.Font = New System.Drawing.Font("Segoe UI", 28.0!, System.Drawing.FontStyle.Bold)
        Me.LblDescripcion.ForeColor = System.Drawing.Color.Black
        Me.LblDescripcion.Location = New System.Drawing.Point(20, 102)
        Me.LblDescripcion.Name = "LblDescripcion"
        Me.LblDescripcion.Size = New System.Drawing.Size(780, 104)
        Me.LblDescripcion.TabIndex = 2
        Me.LblDescripcion.TextAlignment = System.Drawing.StringAlignment.Center
        Me.LblDescripcion.WordWrap = True
        '
        'LblPrecio
        '
        Me.LblPrecio.BackColor = System.Drawing.Color.Transparent
        Me.LblPrecio.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblPrecio.Font = New System.Drawing.Font("Segoe UI", 60.0!, System.Drawing.FontStyle.Bold)
        Me.LblPrecio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.LblPrecio.Location = New System.Drawing.Point(20, 221)
        Me.LblPrecio.Name = "LblPrecio"
        Me.LblPrecio.Size = New System.Drawing.Size(780, 110)
        Me.LblPrecio.TabIndex = 3
        Me.LblPrecio.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LblDetalle
        '
        Me.LblDetalle.BackColor = System.Drawing.Color.Transparent
        Me.LblDetalle.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblDetalle.Font = New System.Drawing.Font("Consolas", 9.0!)
        Me.LblDetalle.ForeColor = System.Drawing.Color.Gray
        Me.LblDetalle.Location = New System.Drawing.Point(20, 386)
        Me.LblDetalle.Name = "LblDetalle"
        Me.LblDetalle.Size = New System.Drawing.Size(780, 26)
        Me.LblDetalle.TabIndex = 4
        Me.LblDetalle.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LblTotal
        '
        Me.LblTotal.BackColor = System.Drawing.Color.Transparent
        Me.LblTotal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblTotal.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold)
        Me.LblTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.LblTotal.Location = New System.Drawing.Point(20, 337)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.Size = New System.Drawing.Size(780, 34)
        Me.LblTotal.TabIndex = 5
        Me.LblTotal.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LblHora
        '
        Me.LblHora.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblHora.BackColor = System.Drawing.Color.Transparent
        Me.LblHora.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblHora.Font = New System.Drawing.Font("Segoe UI", 26.0!, System.Drawing.FontStyle.Bold)
        Me.LblHora.ForeColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.LblHora.Location = New System.Drawing.Point(100, 690)
        Me.LblHora.Name = "LblHora"
        Me.LblHora.Size = New System.Drawing.Size(300, 48)
        Me.LblHora.TabIndex = 3
        Me.LblHora.TextLineAlignment = System.Drawing.StringAlignment.Far
        '
        'LblFecha
        '
        Me.LblFecha.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblFecha.BackColor = System.Drawing.Color.Transparent
        Me.LblFecha.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblFecha.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.LblFecha.ForeColor = System.Drawing.Color.DimGray
        Me.LblFecha.Location = New System.Drawing.Point(100, 738)
        Me.LblFecha.Name = "LblFecha"
        Me.LblFecha.Size = New System.Drawing.Size(460, 24)
        Me.LblFecha.TabIndex = 4
        Me.LblFecha.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'PicLogo
        '
        Me.PicLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PicLogo.BackColor = System.Drawing.Color.Transparent
        Me.PicLogo.Image = My.Resources.Resources.logoPrixusRojo
        Me.PicLogo.Location = New System.Drawing.Point(1034, 738)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(92, 24)
        Me.PicLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicLogo.TabIndex = 2
        Me.PicLogo.TabStop = False
        '
        'LblDesarrolladoPor
        '
        Me.LblDesarrolladoPor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblDesarrolladoPor.BackColor = System.Drawing.Color.Transparent
        Me.LblDesarrolladoPor.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblDesarrolladoPor.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.LblDesarrolladoPor.ForeColor = System.Drawing.Color.DimGray
        Me.LblDesarrolladoPor.Location = New System.Drawing.Point(908, 738)
        Me.LblDesarrolladoPor.Name = "LblDesarrolladoPor"
        Me.LblDesarrolladoPor.Size = New System.Drawing.Size(120, 24)
        Me.LblDesarrolladoPor.TabIndex = 5
        Me.LblDesarrolladoPor.Text = "Desarrollado por"
        Me.LblDesarrolladoPor.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'TmrInactividad
        '
        Me.TmrInactividad.Interval = 15000
        '
        'TmrReloj
        '
        Me.TmrReloj.Interval = 500
        '
        'FrmConsultaPrecios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1236, 813)
        Me.ControlBox = False
        Me.Controls.Add(Me.LblFecha)
        Me.Controls.Add(Me.LblDesarrolladoPor)
        Me.Controls.Add(Me.LblHora)
        Me.Controls.Add(Me.PicLogo)
        Me.Controls.Add(Me.PnlTarjeta)
        Me.Controls.Add(Me.PnlEncabezado)
        Me.EnableGlass = False
        Me.FlattenMDIBorder = False
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1236, 814)
        Me.Name = "FrmConsultaPrecios"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consulta de Precios"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PnlEncabezado.ResumeLayout(False)
        CType(Me.PicLogoCliente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTarjeta.ResumeLayout(False)
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlEncabezado As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LblTitulo As DevComponents.DotNetBar.LabelX
    Friend WithEvents PnlTarjeta As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LblInstruccion As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCodigo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblDescripcion As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblPrecio As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblDetalle As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblTotal As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblHora As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblFecha As DevComponents.DotNetBar.LabelX
    Friend WithEvents PicLogo As System.Windows.Forms.PictureBox
    Friend WithEvents PicLogoCliente As System.Windows.Forms.PictureBox
    Friend WithEvents LblDesarrolladoPor As DevComponents.DotNetBar.LabelX
    Friend WithEvents TmrInactividad As System.Windows.Forms.Timer
    Friend WithEvents TmrReloj As System.Windows.Forms.Timer
End Class
