<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFacturarcontratos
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
        Me.CmbMes = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.TxtAnio = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.CmbTipoDocto = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.BtnBuscar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnFacturar = New DevComponents.DotNetBar.ButtonX()
        Me.DgvContratos = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.LblInfo = New DevComponents.DotNetBar.LabelX()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(12, 12)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(40, 20)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "Mes"
        '
        'CmbMes
        '
        Me.CmbMes.Location = New System.Drawing.Point(52, 12)
        Me.CmbMes.Name = "CmbMes"
        Me.CmbMes.Size = New System.Drawing.Size(110, 20)
        Me.CmbMes.TabIndex = 1
        Me.CmbMes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LabelX2
        '
        Me.LabelX2.Location = New System.Drawing.Point(172, 12)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(40, 20)
        Me.LabelX2.TabIndex = 2
        Me.LabelX2.Text = "Año"
        '
        'TxtAnio
        '
        Me.TxtAnio.Location = New System.Drawing.Point(212, 12)
        Me.TxtAnio.Name = "TxtAnio"
        Me.TxtAnio.Size = New System.Drawing.Size(60, 20)
        Me.TxtAnio.TabIndex = 3
        '
        'LabelX3
        '
        Me.LabelX3.Location = New System.Drawing.Point(284, 12)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(80, 20)
        Me.LabelX3.TabIndex = 4
        Me.LabelX3.Text = "Documento"
        '
        'CmbTipoDocto
        '
        Me.CmbTipoDocto.Location = New System.Drawing.Point(364, 12)
        Me.CmbTipoDocto.Name = "CmbTipoDocto"
        Me.CmbTipoDocto.Size = New System.Drawing.Size(200, 20)
        Me.CmbTipoDocto.TabIndex = 5
        Me.CmbTipoDocto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'BtnBuscar
        '
        Me.BtnBuscar.Location = New System.Drawing.Point(574, 10)
        Me.BtnBuscar.Name = "BtnBuscar"
        Me.BtnBuscar.Size = New System.Drawing.Size(80, 26)
        Me.BtnBuscar.TabIndex = 6
        Me.BtnBuscar.Text = "Buscar"
        '
        'BtnFacturar
        '
        Me.BtnFacturar.Location = New System.Drawing.Point(660, 10)
        Me.BtnFacturar.Name = "BtnFacturar"
        Me.BtnFacturar.Size = New System.Drawing.Size(88, 26)
        Me.BtnFacturar.TabIndex = 7
        Me.BtnFacturar.Text = "Facturar"
        '
        'DgvContratos
        '
        Me.DgvContratos.Location = New System.Drawing.Point(12, 44)
        Me.DgvContratos.Name = "DgvContratos"
        Me.DgvContratos.Size = New System.Drawing.Size(736, 340)
        Me.DgvContratos.TabIndex = 8
        Me.DgvContratos.AllowUserToAddRows = False
        Me.DgvContratos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        '
        'LblInfo
        '
        Me.LblInfo.Location = New System.Drawing.Point(12, 392)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(736, 20)
        Me.LblInfo.TabIndex = 9
        Me.LblInfo.Text = ""
        '
        'FrmFacturarcontratos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 420)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.CmbMes)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.TxtAnio)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.CmbTipoDocto)
        Me.Controls.Add(Me.BtnBuscar)
        Me.Controls.Add(Me.BtnFacturar)
        Me.Controls.Add(Me.DgvContratos)
        Me.Controls.Add(Me.LblInfo)
        Me.Name = "FrmFacturarcontratos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Facturar Contratos"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbMes As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtAnio As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbTipoDocto As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents BtnBuscar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnFacturar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents DgvContratos As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents LblInfo As DevComponents.DotNetBar.LabelX
End Class
