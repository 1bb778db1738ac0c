<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AyuSeleccionLineasNC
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.paInfoDoc = New System.Windows.Forms.Panel()
        Me.lblValCliente = New System.Windows.Forms.Label()
        Me.lblNomCliente = New System.Windows.Forms.Label()
        Me.lblValNumero = New System.Windows.Forms.Label()
        Me.lblNomNumero = New System.Windows.Forms.Label()
        Me.lblValTipoDoc = New System.Windows.Forms.Label()
        Me.lblNomTipoDoc = New System.Windows.Forms.Label()
        Me.paEscaneo = New System.Windows.Forms.Panel()
        Me.lblMensaje = New System.Windows.Forms.Label()
        Me.txtEscaneo = New System.Windows.Forms.TextBox()
        Me.lblEscaneo = New System.Windows.Forms.Label()
        Me.paGrid = New System.Windows.Forms.Panel()
        Me.dgvLineas = New System.Windows.Forms.DataGridView()
        Me.paAcciones = New System.Windows.Forms.Panel()
        Me.btnCancelar = New DevComponents.DotNetBar.ButtonX()
        Me.btnAgregar = New DevComponents.DotNetBar.ButtonX()
        Me.lblContador = New System.Windows.Forms.Label()
        Me.btnDeselTodo = New DevComponents.DotNetBar.ButtonX()
        Me.btnSelTodo = New DevComponents.DotNetBar.ButtonX()
        Me.paInfoDoc.SuspendLayout()
        Me.paEscaneo.SuspendLayout()
        Me.paGrid.SuspendLayout()
        CType(Me.dgvLineas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.paAcciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'paInfoDoc
        '
        Me.paInfoDoc.BackColor = System.Drawing.Color.Transparent
        Me.paInfoDoc.Controls.Add(Me.lblValCliente)
        Me.paInfoDoc.Controls.Add(Me.lblNomCliente)
        Me.paInfoDoc.Controls.Add(Me.lblValNumero)
        Me.paInfoDoc.Controls.Add(Me.lblNomNumero)
        Me.paInfoDoc.Controls.Add(Me.lblValTipoDoc)
        Me.paInfoDoc.Controls.Add(Me.lblNomTipoDoc)
        Me.paInfoDoc.Dock = System.Windows.Forms.DockStyle.Top
        Me.paInfoDoc.Location = New System.Drawing.Point(0, 0)
        Me.paInfoDoc.Name = "paInfoDoc"
        Me.paInfoDoc.Size = New System.Drawing.Size(1100, 80)
        Me.paInfoDoc.TabIndex = 0
        '
        'lblValCliente
        '
        Me.lblValCliente.AutoSize = True
        Me.lblValCliente.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValCliente.Location = New System.Drawing.Point(110, 46)
        Me.lblValCliente.Name = "lblValCliente"
        Me.lblValCliente.Size = New System.Drawing.Size(0, 13)
        Me.lblValCliente.TabIndex = 5
        '
        'lblNomCliente
        '
        Me.lblNomCliente.AutoSize = True
        Me.lblNomCliente.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomCliente.Location = New System.Drawing.Point(10, 46)
        Me.lblNomCliente.Name = "lblNomCliente"
        Me.lblNomCliente.Size = New System.Drawing.Size(49, 13)
        Me.lblNomCliente.TabIndex = 4
        Me.lblNomCliente.Text = "Cliente:"
        '
        'lblValNumero
        '
        Me.lblValNumero.AutoSize = True
        Me.lblValNumero.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValNumero.Location = New System.Drawing.Point(650, 14)
        Me.lblValNumero.Name = "lblValNumero"
        Me.lblValNumero.Size = New System.Drawing.Size(0, 13)
        Me.lblValNumero.TabIndex = 3
        '
        'lblNomNumero
        '
        Me.lblNomNumero.AutoSize = True
        Me.lblNomNumero.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomNumero.Location = New System.Drawing.Point(560, 14)
        Me.lblNomNumero.Name = "lblNomNumero"
        Me.lblNomNumero.Size = New System.Drawing.Size(54, 13)
        Me.lblNomNumero.TabIndex = 2
        Me.lblNomNumero.Text = "Número:"
        '
        'lblValTipoDoc
        '
        Me.lblValTipoDoc.AutoSize = True
        Me.lblValTipoDoc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValTipoDoc.Location = New System.Drawing.Point(110, 14)
        Me.lblValTipoDoc.Name = "lblValTipoDoc"
        Me.lblValTipoDoc.Size = New System.Drawing.Size(0, 13)
        Me.lblValTipoDoc.TabIndex = 1
        '
        'lblNomTipoDoc
        '
        Me.lblNomTipoDoc.AutoSize = True
        Me.lblNomTipoDoc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomTipoDoc.Location = New System.Drawing.Point(10, 14)
        Me.lblNomTipoDoc.Name = "lblNomTipoDoc"
        Me.lblNomTipoDoc.Size = New System.Drawing.Size(58, 13)
        Me.lblNomTipoDoc.TabIndex = 0
        Me.lblNomTipoDoc.Text = "Tipo Doc:"
        '
        'paEscaneo
        '
        Me.paEscaneo.Controls.Add(Me.lblMensaje)
        Me.paEscaneo.Controls.Add(Me.txtEscaneo)
        Me.paEscaneo.Controls.Add(Me.lblEscaneo)
        Me.paEscaneo.Dock = System.Windows.Forms.DockStyle.Top
        Me.paEscaneo.Location = New System.Drawing.Point(0, 80)
        Me.paEscaneo.Name = "paEscaneo"
        Me.paEscaneo.Size = New System.Drawing.Size(1100, 56)
        Me.paEscaneo.TabIndex = 1
        '
        'lblMensaje
        '
        Me.lblMensaje.AutoSize = True
        Me.lblMensaje.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensaje.ForeColor = System.Drawing.Color.Red
        Me.lblMensaje.Location = New System.Drawing.Point(650, 19)
        Me.lblMensaje.Name = "lblMensaje"
        Me.lblMensaje.Size = New System.Drawing.Size(0, 13)
        Me.lblMensaje.TabIndex = 2
        Me.lblMensaje.Visible = False
        '
        'txtEscaneo
        '
        Me.txtEscaneo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEscaneo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEscaneo.Location = New System.Drawing.Point(300, 13)
        Me.txtEscaneo.Name = "txtEscaneo"
        Me.txtEscaneo.Size = New System.Drawing.Size(330, 27)
        Me.txtEscaneo.TabIndex = 1
        '
        'lblEscaneo
        '
        Me.lblEscaneo.AutoSize = True
        Me.lblEscaneo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEscaneo.Location = New System.Drawing.Point(10, 19)
        Me.lblEscaneo.Name = "lblEscaneo"
        Me.lblEscaneo.Size = New System.Drawing.Size(171, 13)
        Me.lblEscaneo.TabIndex = 0
        Me.lblEscaneo.Text = "Escanee o digite código de barras:"
        '
        'paGrid
        '
        Me.paGrid.Controls.Add(Me.dgvLineas)
        Me.paGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paGrid.Location = New System.Drawing.Point(0, 136)
        Me.paGrid.Name = "paGrid"
        Me.paGrid.Size = New System.Drawing.Size(1100, 484)
        Me.paGrid.TabIndex = 2
        '
        'dgvLineas
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvLineas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvLineas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvLineas.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvLineas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvLineas.Location = New System.Drawing.Point(0, 0)
        Me.dgvLineas.Name = "dgvLineas"
        Me.dgvLineas.RowTemplate.Height = 32
        Me.dgvLineas.Size = New System.Drawing.Size(1100, 484)
        Me.dgvLineas.TabIndex = 0
        '
        'paAcciones
        '
        Me.paAcciones.Controls.Add(Me.btnCancelar)
        Me.paAcciones.Controls.Add(Me.btnAgregar)
        Me.paAcciones.Controls.Add(Me.lblContador)
        Me.paAcciones.Controls.Add(Me.btnDeselTodo)
        Me.paAcciones.Controls.Add(Me.btnSelTodo)
        Me.paAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.paAcciones.Location = New System.Drawing.Point(0, 620)
        Me.paAcciones.Name = "paAcciones"
        Me.paAcciones.Size = New System.Drawing.Size(1100, 60)
        Me.paAcciones.TabIndex = 3
        '
        'btnCancelar
        '
        Me.btnCancelar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelar.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelar.Location = New System.Drawing.Point(990, 12)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(100, 36)
        Me.btnCancelar.TabIndex = 4
        Me.btnCancelar.Text = "Cancelar"
        '
        'btnAgregar
        '
        Me.btnAgregar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAgregar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAgregar.Enabled = False
        Me.btnAgregar.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAgregar.Location = New System.Drawing.Point(870, 12)
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Size = New System.Drawing.Size(110, 36)
        Me.btnAgregar.TabIndex = 3
        Me.btnAgregar.Text = "Agregar"
        '
        'lblContador
        '
        Me.lblContador.AutoSize = True
        Me.lblContador.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContador.Location = New System.Drawing.Point(380, 22)
        Me.lblContador.Name = "lblContador"
        Me.lblContador.Size = New System.Drawing.Size(140, 13)
        Me.lblContador.TabIndex = 2
        Me.lblContador.Text = "0 de 0 líneas seleccionadas"
        '
        'btnDeselTodo
        '
        Me.btnDeselTodo.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDeselTodo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeselTodo.Location = New System.Drawing.Point(180, 12)
        Me.btnDeselTodo.Name = "btnDeselTodo"
        Me.btnDeselTodo.Size = New System.Drawing.Size(180, 36)
        Me.btnDeselTodo.TabIndex = 1
        Me.btnDeselTodo.Text = "Deseleccionar Todo"
        '
        'btnSelTodo
        '
        Me.btnSelTodo.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSelTodo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelTodo.Location = New System.Drawing.Point(10, 12)
        Me.btnSelTodo.Name = "btnSelTodo"
        Me.btnSelTodo.Size = New System.Drawing.Size(160, 36)
        Me.btnSelTodo.TabIndex = 0
        Me.btnSelTodo.Text = "Seleccionar Todo"
        '
        'AyuSeleccionLineasNC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1100, 680)
        Me.Controls.Add(Me.paGrid)
        Me.Controls.Add(Me.paAcciones)
        Me.Controls.Add(Me.paEscaneo)
        Me.Controls.Add(Me.paInfoDoc)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AyuSeleccionLineasNC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Selección de Líneas - Nota de Crédito (Corrige Montos)"
        Me.paInfoDoc.ResumeLayout(False)
        Me.paInfoDoc.PerformLayout()
        Me.paEscaneo.ResumeLayout(False)
        Me.paEscaneo.PerformLayout()
        Me.paGrid.ResumeLayout(False)
        CType(Me.dgvLineas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.paAcciones.ResumeLayout(False)
        Me.paAcciones.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents paInfoDoc As Panel
    Friend WithEvents lblNomTipoDoc As Label
    Friend WithEvents lblValTipoDoc As Label
    Friend WithEvents lblNomNumero As Label
    Friend WithEvents lblValNumero As Label
    Friend WithEvents lblNomCliente As Label
    Friend WithEvents lblValCliente As Label
    Friend WithEvents paEscaneo As Panel
    Friend WithEvents lblEscaneo As Label
    Friend WithEvents txtEscaneo As TextBox
    Friend WithEvents lblMensaje As Label
    Friend WithEvents paGrid As Panel
    Friend WithEvents dgvLineas As DataGridView
    Friend WithEvents paAcciones As Panel
    Friend WithEvents btnSelTodo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnDeselTodo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lblContador As Label
    Friend WithEvents btnAgregar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnCancelar As DevComponents.DotNetBar.ButtonX
End Class
