<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCierreEstacionamiento
    Inherits DevComponents.DotNetBar.Office2007Form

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
        Me.LblNombreFantasia = New DevComponents.DotNetBar.LabelX()
        Me.GrpParametros = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.CmbOperador = New System.Windows.Forms.ComboBox()
        Me.LblOperador = New DevComponents.DotNetBar.LabelX()
        Me.DtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.LblFecha = New DevComponents.DotNetBar.LabelX()
        Me.BtnImprimir = New DevComponents.DotNetBar.ButtonX()
        Me.GrpParametros.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblNombreFantasia
        '
        Me.LblNombreFantasia.BackColor = System.Drawing.Color.Transparent
        Me.LblNombreFantasia.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblNombreFantasia.Location = New System.Drawing.Point(14, 8)
        Me.LblNombreFantasia.Name = "LblNombreFantasia"
        Me.LblNombreFantasia.Size = New System.Drawing.Size(397, 23)
        Me.LblNombreFantasia.TabIndex = 0
        Me.LblNombreFantasia.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'GrpParametros
        '
        Me.GrpParametros.CanvasColor = System.Drawing.SystemColors.Control
        Me.GrpParametros.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GrpParametros.Controls.Add(Me.CmbOperador)
        Me.GrpParametros.Controls.Add(Me.LblOperador)
        Me.GrpParametros.Controls.Add(Me.DtpFecha)
        Me.GrpParametros.Controls.Add(Me.LblFecha)
        Me.GrpParametros.IsShadowEnabled = True
        Me.GrpParametros.Location = New System.Drawing.Point(14, 36)
        Me.GrpParametros.Name = "GrpParametros"
        Me.GrpParametros.Size = New System.Drawing.Size(397, 140)
        '
        '
        '
        Me.GrpParametros.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GrpParametros.Style.BackColorGradientAngle = 90
        Me.GrpParametros.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GrpParametros.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GrpParametros.Style.BorderBottomWidth = 1
        Me.GrpParametros.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GrpParametros.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GrpParametros.Style.BorderLeftWidth = 1
        Me.GrpParametros.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GrpParametros.Style.BorderRightWidth = 1
        Me.GrpParametros.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GrpParametros.Style.BorderTopWidth = 1
        Me.GrpParametros.Style.CornerDiameter = 4
        Me.GrpParametros.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GrpParametros.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GrpParametros.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GrpParametros.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GrpParametros.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GrpParametros.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GrpParametros.TabIndex = 1
        Me.GrpParametros.Text = "Parametros del Informe"
        '
        'CmbOperador
        '
        Me.CmbOperador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOperador.FormattingEnabled = True
        Me.CmbOperador.Location = New System.Drawing.Point(140, 72)
        Me.CmbOperador.Name = "CmbOperador"
        Me.CmbOperador.Size = New System.Drawing.Size(230, 21)
        Me.CmbOperador.TabIndex = 3
        '
        'LblOperador
        '
        Me.LblOperador.BackColor = System.Drawing.Color.Transparent
        Me.LblOperador.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblOperador.Location = New System.Drawing.Point(20, 70)
        Me.LblOperador.Name = "LblOperador"
        Me.LblOperador.Size = New System.Drawing.Size(100, 23)
        Me.LblOperador.TabIndex = 2
        Me.LblOperador.Text = "Operador"
        '
        'DtpFecha
        '
        Me.DtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFecha.Location = New System.Drawing.Point(140, 31)
        Me.DtpFecha.Name = "DtpFecha"
        Me.DtpFecha.Size = New System.Drawing.Size(170, 20)
        Me.DtpFecha.TabIndex = 1
        '
        'LblFecha
        '
        Me.LblFecha.BackColor = System.Drawing.Color.Transparent
        Me.LblFecha.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblFecha.Location = New System.Drawing.Point(20, 30)
        Me.LblFecha.Name = "LblFecha"
        Me.LblFecha.Size = New System.Drawing.Size(100, 23)
        Me.LblFecha.TabIndex = 0
        Me.LblFecha.Text = "Fecha"
        '
        'BtnImprimir
        '
        Me.BtnImprimir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnImprimir.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.BtnImprimir.Image = My.Resources.Resources.Printer_InkJet48
        Me.BtnImprimir.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BtnImprimir.Location = New System.Drawing.Point(315, 182)
        Me.BtnImprimir.Name = "BtnImprimir"
        Me.BtnImprimir.Size = New System.Drawing.Size(96, 56)
        Me.BtnImprimir.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnImprimir.TabIndex = 2
        '
        'FrmCierreEstacionamiento
        '
        Me.AcceptButton = Me.BtnImprimir
        Me.ClientSize = New System.Drawing.Size(425, 250)
        Me.Controls.Add(Me.BtnImprimir)
        Me.Controls.Add(Me.GrpParametros)
        Me.Controls.Add(Me.LblNombreFantasia)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(441, 289)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(441, 289)
        Me.Name = "FrmCierreEstacionamiento"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Informe Complementario de Estacionamiento"
        Me.GrpParametros.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblNombreFantasia As DevComponents.DotNetBar.LabelX
    Friend WithEvents GrpParametros As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LblFecha As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblOperador As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbOperador As System.Windows.Forms.ComboBox
    Friend WithEvents BtnImprimir As DevComponents.DotNetBar.ButtonX
End Class
