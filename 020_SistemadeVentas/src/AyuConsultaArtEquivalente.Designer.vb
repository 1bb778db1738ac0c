<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AyuConsultaArtEquivalente
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvAyuda = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.ColumnFamilia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnSubFamilia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnCodbus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnNomArt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.columNomAlt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnCosto = New DevComponents.DotNetBar.Controls.DataGridViewDoubleInputColumn()
        CType(Me.dgvAyuda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvAyuda
        '
        Me.dgvAyuda.AllowUserToAddRows = False
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAyuda.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.dgvAyuda.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAyuda.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnFamilia, Me.ColumnSubFamilia, Me.ColumnCodbus, Me.ColumnNomArt, Me.columNomAlt, Me.ColumnCosto})
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAyuda.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgvAyuda.EnableHeadersVisualStyles = False
        Me.dgvAyuda.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvAyuda.Location = New System.Drawing.Point(1, 12)
        Me.dgvAyuda.Name = "dgvAyuda"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAyuda.RowHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.dgvAyuda.RowHeadersVisible = False
        Me.dgvAyuda.Size = New System.Drawing.Size(861, 245)
        Me.dgvAyuda.TabIndex = 1
        '
        'ColumnFamilia
        '
        Me.ColumnFamilia.HeaderText = "Familia"
        Me.ColumnFamilia.Name = "ColumnFamilia"
        Me.ColumnFamilia.Width = 70
        '
        'ColumnSubFamilia
        '
        Me.ColumnSubFamilia.HeaderText = "SubFamilia"
        Me.ColumnSubFamilia.Name = "ColumnSubFamilia"
        '
        'ColumnCodbus
        '
        Me.ColumnCodbus.HeaderText = "Codbus"
        Me.ColumnCodbus.Name = "ColumnCodbus"
        Me.ColumnCodbus.Width = 120
        '
        'ColumnNomArt
        '
        Me.ColumnNomArt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnNomArt.HeaderText = "Nombre Art"
        Me.ColumnNomArt.Name = "ColumnNomArt"
        '
        'columNomAlt
        '
        Me.columNomAlt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.columNomAlt.HeaderText = "Nombre Alt"
        Me.columNomAlt.Name = "columNomAlt"
        '
        'ColumnCosto
        '
        Me.ColumnCosto.BackgroundStyle.Class = "DataGridViewNumericBorder"
        Me.ColumnCosto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        DataGridViewCellStyle20.Format = "N2"
        Me.ColumnCosto.DefaultCellStyle = DataGridViewCellStyle20
        Me.ColumnCosto.DisplayFormat = "N2"
        Me.ColumnCosto.HeaderText = "Costo"
        Me.ColumnCosto.Increment = 1.0R
        Me.ColumnCosto.Name = "ColumnCosto"
        Me.ColumnCosto.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColumnCosto.Width = 80
        '
        'AyuConsultaArtEquivalente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(862, 258)
        Me.Controls.Add(Me.dgvAyuda)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FlattenMDIBorder = False
        Me.MaximumSize = New System.Drawing.Size(878, 297)
        Me.MinimumSize = New System.Drawing.Size(878, 297)
        Me.Name = "AyuConsultaArtEquivalente"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Articulo Equivalente"
        CType(Me.dgvAyuda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvAyuda As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents ColumnFamilia As DataGridViewTextBoxColumn
    Friend WithEvents ColumnSubFamilia As DataGridViewTextBoxColumn
    Friend WithEvents ColumnCodbus As DataGridViewTextBoxColumn
    Friend WithEvents ColumnNomArt As DataGridViewTextBoxColumn
    Friend WithEvents columNomAlt As DataGridViewTextBoxColumn
    Friend WithEvents ColumnCosto As DevComponents.DotNetBar.Controls.DataGridViewDoubleInputColumn
End Class
