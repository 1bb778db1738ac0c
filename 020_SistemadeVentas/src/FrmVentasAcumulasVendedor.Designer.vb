<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVentasAcumulasVendedor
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
        Me.GrpParametros = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LblPeriodo = New DevComponents.DotNetBar.LabelX()
        Me.IntPeriodo = New DevComponents.Editors.IntegerInput()
        Me.LblMes = New DevComponents.DotNetBar.LabelX()
        Me.CmbMes = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LblVendedor = New DevComponents.DotNetBar.LabelX()
        Me.TxtVendedorIni = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblHasta = New DevComponents.DotNetBar.LabelX()
        Me.TxtVendedorFin = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnImprimir = New DevComponents.DotNetBar.ButtonX()
        Me.GrpParametros.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrpParametros
        '
        Me.GrpParametros.CanvasColor = System.Drawing.SystemColors.Control
        Me.GrpParametros.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GrpParametros.Controls.Add(Me.LblPeriodo)
        Me.GrpParametros.Controls.Add(Me.IntPeriodo)
        Me.GrpParametros.Controls.Add(Me.LblMes)
        Me.GrpParametros.Controls.Add(Me.CmbMes)
        Me.GrpParametros.Controls.Add(Me.LblVendedor)
        Me.GrpParametros.Controls.Add(Me.TxtVendedorIni)
        Me.GrpParametros.Controls.Add(Me.LblHasta)
        Me.GrpParametros.Controls.Add(Me.TxtVendedorFin)
        Me.GrpParametros.Location = New System.Drawing.Point(12, 12)
        Me.GrpParametros.Name = "GrpParametros"
        Me.GrpParametros.Size = New System.Drawing.Size(316, 130)
        Me.GrpParametros.TabIndex = 0
        Me.GrpParametros.Text = "Parametros del Informe"
        '
        'LblPeriodo
        '
        Me.LblPeriodo.BackColor = System.Drawing.Color.Transparent
        Me.LblPeriodo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblPeriodo.Location = New System.Drawing.Point(15, 10)
        Me.LblPeriodo.Name = "LblPeriodo"
        Me.LblPeriodo.Size = New System.Drawing.Size(100, 23)
        Me.LblPeriodo.TabIndex = 0
        Me.LblPeriodo.Text = "Año"
        '
        'IntPeriodo
        '
        Me.IntPeriodo.ShowUpDown = True
        Me.IntPeriodo.Location = New System.Drawing.Point(120, 12)
        Me.IntPeriodo.Name = "IntPeriodo"
        Me.IntPeriodo.Size = New System.Drawing.Size(80, 20)
        Me.IntPeriodo.TabIndex = 1
        Me.IntPeriodo.MinValue = 2000
        Me.IntPeriodo.MaxValue = 2100
        '
        'LblMes
        '
        Me.LblMes.BackColor = System.Drawing.Color.Transparent
        Me.LblMes.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblMes.Location = New System.Drawing.Point(15, 40)
        Me.LblMes.Name = "LblMes"
        Me.LblMes.Size = New System.Drawing.Size(100, 23)
        Me.LblMes.TabIndex = 2
        Me.LblMes.Text = "Hasta el mes"
        '
        'CmbMes
        '
        Me.CmbMes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMes.Location = New System.Drawing.Point(120, 42)
        Me.CmbMes.Name = "CmbMes"
        Me.CmbMes.Size = New System.Drawing.Size(150, 21)
        Me.CmbMes.TabIndex = 3
        '
        'LblVendedor
        '
        Me.LblVendedor.BackColor = System.Drawing.Color.Transparent
        Me.LblVendedor.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblVendedor.Location = New System.Drawing.Point(15, 70)
        Me.LblVendedor.Name = "LblVendedor"
        Me.LblVendedor.Size = New System.Drawing.Size(100, 23)
        Me.LblVendedor.TabIndex = 4
        Me.LblVendedor.Text = "Vendedor (F4)"
        '
        'TxtVendedorIni
        '
        Me.TxtVendedorIni.Location = New System.Drawing.Point(120, 72)
        Me.TxtVendedorIni.Name = "TxtVendedorIni"
        Me.TxtVendedorIni.Size = New System.Drawing.Size(60, 20)
        Me.TxtVendedorIni.TabIndex = 5
        Me.TxtVendedorIni.Text = "0"
        '
        'LblHasta
        '
        Me.LblHasta.BackColor = System.Drawing.Color.Transparent
        Me.LblHasta.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblHasta.Location = New System.Drawing.Point(185, 70)
        Me.LblHasta.Name = "LblHasta"
        Me.LblHasta.Size = New System.Drawing.Size(40, 23)
        Me.LblHasta.TabIndex = 6
        Me.LblHasta.Text = "hasta"
        '
        'TxtVendedorFin
        '
        Me.TxtVendedorFin.Location = New System.Drawing.Point(230, 72)
        Me.TxtVendedorFin.Name = "TxtVendedorFin"
        Me.TxtVendedorFin.Size = New System.Drawing.Size(60, 20)
        Me.TxtVendedorFin.TabIndex = 7
        Me.TxtVendedorFin.Text = "999"
        '
        'BtnImprimir
        '
        Me.BtnImprimir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnImprimir.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.BtnImprimir.Location = New System.Drawing.Point(232, 148)
        Me.BtnImprimir.Name = "BtnImprimir"
        Me.BtnImprimir.Size = New System.Drawing.Size(96, 30)
        Me.BtnImprimir.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnImprimir.TabIndex = 1
        Me.BtnImprimir.Text = "Imprimir"
        '
        'FrmVentasAcumulasVendedor
        '
        Me.AcceptButton = Me.BtnImprimir
        Me.ClientSize = New System.Drawing.Size(340, 216)
        Me.Controls.Add(Me.BtnImprimir)
        Me.Controls.Add(Me.GrpParametros)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmVentasAcumulasVendedor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ventas Acumuladas por Vendedor"
        Me.GrpParametros.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GrpParametros As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LblPeriodo As DevComponents.DotNetBar.LabelX
    Friend WithEvents IntPeriodo As DevComponents.Editors.IntegerInput
    Friend WithEvents LblMes As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbMes As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LblVendedor As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtVendedorIni As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblHasta As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtVendedorFin As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnImprimir As DevComponents.DotNetBar.ButtonX
End Class
