<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVisorPromociones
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
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvdetalle = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.ColumnLinea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnCodBus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnNomArt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnDescuentoLineal = New DevComponents.DotNetBar.Controls.DataGridViewIntegerInputColumn()
        CType(Me.dgvdetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvdetalle
        '
        Me.dgvdetalle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvdetalle.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvdetalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvdetalle.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnLinea, Me.ColumnCodBus, Me.ColumnNomArt, Me.ColumnDescuentoLineal})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvdetalle.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgvdetalle.EnableHeadersVisualStyles = False
        Me.dgvdetalle.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvdetalle.Location = New System.Drawing.Point(12, 12)
        Me.dgvdetalle.MultiSelect = False
        Me.dgvdetalle.Name = "dgvdetalle"
        Me.dgvdetalle.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvdetalle.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvdetalle.RowHeadersVisible = False
        Me.dgvdetalle.Size = New System.Drawing.Size(994, 268)
        Me.dgvdetalle.TabIndex = 1
        '
        'ColumnLinea
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ColumnLinea.DefaultCellStyle = DataGridViewCellStyle9
        Me.ColumnLinea.HeaderText = "#"
        Me.ColumnLinea.Name = "ColumnLinea"
        Me.ColumnLinea.Width = 40
        '
        'ColumnCodBus
        '
        Me.ColumnCodBus.HeaderText = "Codigo"
        Me.ColumnCodBus.Name = "ColumnCodBus"
        Me.ColumnCodBus.Visible = False
        Me.ColumnCodBus.Width = 140
        '
        'ColumnNomArt
        '
        Me.ColumnNomArt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnNomArt.HeaderText = "Descripción"
        Me.ColumnNomArt.Name = "ColumnNomArt"
        '
        'ColumnDescuentoLineal
        '
        Me.ColumnDescuentoLineal.BackgroundStyle.BackColor = System.Drawing.SystemColors.Window
        Me.ColumnDescuentoLineal.BackgroundStyle.Class = "DataGridViewNumericBorder"
        Me.ColumnDescuentoLineal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ColumnDescuentoLineal.BackgroundStyle.TextColor = System.Drawing.SystemColors.WindowText
        Me.ColumnDescuentoLineal.HeaderText = "Dsctos."
        Me.ColumnDescuentoLineal.Increment = 0
        Me.ColumnDescuentoLineal.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Left
        Me.ColumnDescuentoLineal.Name = "ColumnDescuentoLineal"
        Me.ColumnDescuentoLineal.Width = 70
        '
        'FrmVisorPromociones
        '
        Me.ClientSize = New System.Drawing.Size(1018, 292)
        Me.Controls.Add(Me.dgvdetalle)
        Me.Name = "FrmVisorPromociones"
        Me.Text = "Promociones y Descuentos"
        CType(Me.dgvdetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dgvdetalle As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents ColumnLinea As DataGridViewTextBoxColumn
    Friend WithEvents ColumnCodBus As DataGridViewTextBoxColumn
    Friend WithEvents ColumnNomArt As DataGridViewTextBoxColumn
    Friend WithEvents ColumnDescuentoLineal As DevComponents.DotNetBar.Controls.DataGridViewIntegerInputColumn
End Class
