<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ayuComprobantes
    Inherits System.Windows.Forms.Form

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
        Me.dgvAyuda = New System.Windows.Forms.DataGridView
        Me.Pn_Buscar = New System.Windows.Forms.Panel
        Me.txtBuscar = New System.Windows.Forms.TextBox
        CType(Me.dgvAyuda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pn_Buscar.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvAyuda
        '
        Me.dgvAyuda.AllowUserToAddRows = False
        Me.dgvAyuda.AllowUserToDeleteRows = False
        Me.dgvAyuda.AllowUserToOrderColumns = True
        Me.dgvAyuda.AllowUserToResizeRows = False
        Me.dgvAyuda.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAyuda.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvAyuda.Location = New System.Drawing.Point(0, 0)
        Me.dgvAyuda.MultiSelect = False
        Me.dgvAyuda.Name = "dgvAyuda"
        Me.dgvAyuda.ReadOnly = True
        Me.dgvAyuda.RowHeadersVisible = False
        Me.dgvAyuda.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvAyuda.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvAyuda.ShowEditingIcon = False
        Me.dgvAyuda.Size = New System.Drawing.Size(677, 166)
        Me.dgvAyuda.TabIndex = 0
        '
        'Pn_Buscar
        '
        Me.Pn_Buscar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pn_Buscar.Controls.Add(Me.txtBuscar)
        Me.Pn_Buscar.Location = New System.Drawing.Point(61, 12)
        Me.Pn_Buscar.Name = "Pn_Buscar"
        Me.Pn_Buscar.Size = New System.Drawing.Size(214, 40)
        Me.Pn_Buscar.TabIndex = 2
        Me.Pn_Buscar.Visible = False
        '
        'txtBuscar
        '
        Me.txtBuscar.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBuscar.Location = New System.Drawing.Point(7, 8)
        Me.txtBuscar.Name = "txtBuscar"
        Me.txtBuscar.Size = New System.Drawing.Size(200, 20)
        Me.txtBuscar.TabIndex = 0
        '
        'ayuComprobantes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(677, 166)
        Me.Controls.Add(Me.Pn_Buscar)
        Me.Controls.Add(Me.dgvAyuda)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "ayuComprobantes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Comprobantes"
        CType(Me.dgvAyuda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pn_Buscar.ResumeLayout(False)
        Me.Pn_Buscar.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvAyuda As System.Windows.Forms.DataGridView
    Friend WithEvents Pn_Buscar As System.Windows.Forms.Panel
    Friend WithEvents txtBuscar As System.Windows.Forms.TextBox
End Class
