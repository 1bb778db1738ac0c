<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AyuNotasCredito
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form esta reemplazando a Dispose para limpiar la lista de componentes.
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
        Me.paInfo = New System.Windows.Forms.Panel()
        Me.lblValCliente = New System.Windows.Forms.Label()
        Me.lblNomCliente = New System.Windows.Forms.Label()
        Me.lblValMonto = New System.Windows.Forms.Label()
        Me.lblNomMonto = New System.Windows.Forms.Label()
        Me.paFiltro = New System.Windows.Forms.Panel()
        Me.btnBuscar = New DevComponents.DotNetBar.ButtonX()
        Me.txtFolioFiltro = New DevComponents.Editors.IntegerInput()
        Me.lblFolioFiltro = New System.Windows.Forms.Label()
        Me.paGrid = New System.Windows.Forms.Panel()
        Me.dgvNC = New System.Windows.Forms.DataGridView()
        Me.paAcciones = New System.Windows.Forms.Panel()
        Me.btnCancelar = New DevComponents.DotNetBar.ButtonX()
        Me.btnSeleccionar = New DevComponents.DotNetBar.ButtonX()
        Me.paInfo.SuspendLayout()
        Me.paFiltro.SuspendLayout()
        CType(Me.txtFolioFiltro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.paGrid.SuspendLayout()
        CType(Me.dgvNC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.paAcciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'paInfo
        '
        Me.paInfo.BackColor = System.Drawing.Color.Transparent
        Me.paInfo.Controls.Add(Me.lblValCliente)
        Me.paInfo.Controls.Add(Me.lblNomCliente)
        Me.paInfo.Controls.Add(Me.lblValMonto)
        Me.paInfo.Controls.Add(Me.lblNomMonto)
        Me.paInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.paInfo.Location = New System.Drawing.Point(0, 0)
        Me.paInfo.Name = "paInfo"
        Me.paInfo.Size = New System.Drawing.Size(421, 50)
        Me.paInfo.TabIndex = 0
        '
        'lblValCliente
        '
        Me.lblValCliente.AutoSize = True
        Me.lblValCliente.Location = New System.Drawing.Point(65, 18)
        Me.lblValCliente.Name = "lblValCliente"
        Me.lblValCliente.Size = New System.Drawing.Size(0, 13)
        Me.lblValCliente.TabIndex = 0
        '
        'lblNomCliente
        '
        Me.lblNomCliente.AutoSize = True
        Me.lblNomCliente.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblNomCliente.Location = New System.Drawing.Point(10, 18)
        Me.lblNomCliente.Name = "lblNomCliente"
        Me.lblNomCliente.Size = New System.Drawing.Size(49, 13)
        Me.lblNomCliente.TabIndex = 1
        Me.lblNomCliente.Text = "Cliente:"
        Me.lblNomCliente.Visible = False
        '
        'lblValMonto
        '
        Me.lblValMonto.AutoSize = True
        Me.lblValMonto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValMonto.Location = New System.Drawing.Point(336, 18)
        Me.lblValMonto.Name = "lblValMonto"
        Me.lblValMonto.Size = New System.Drawing.Size(0, 13)
        Me.lblValMonto.TabIndex = 2
        '
        'lblNomMonto
        '
        Me.lblNomMonto.AutoSize = True
        Me.lblNomMonto.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblNomMonto.Location = New System.Drawing.Point(273, 18)
        Me.lblNomMonto.Name = "lblNomMonto"
        Me.lblNomMonto.Size = New System.Drawing.Size(56, 13)
        Me.lblNomMonto.TabIndex = 3
        Me.lblNomMonto.Text = "Boleta $:"
        '
        'paFiltro
        '
        Me.paFiltro.BackColor = System.Drawing.Color.Transparent
        Me.paFiltro.Controls.Add(Me.btnBuscar)
        Me.paFiltro.Controls.Add(Me.txtFolioFiltro)
        Me.paFiltro.Controls.Add(Me.lblFolioFiltro)
        Me.paFiltro.Dock = System.Windows.Forms.DockStyle.Top
        Me.paFiltro.Location = New System.Drawing.Point(0, 50)
        Me.paFiltro.Name = "paFiltro"
        Me.paFiltro.Size = New System.Drawing.Size(421, 38)
        Me.paFiltro.TabIndex = 1
        '
        'btnBuscar
        '
        Me.btnBuscar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnBuscar.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnBuscar.Location = New System.Drawing.Point(218, 7)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(80, 23)
        Me.btnBuscar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnBuscar.TabIndex = 2
        Me.btnBuscar.Text = "Aceptar"
        '
        'txtFolioFiltro
        '
        '
        '
        '
        Me.txtFolioFiltro.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtFolioFiltro.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFolioFiltro.Location = New System.Drawing.Point(90, 8)
        Me.txtFolioFiltro.Name = "txtFolioFiltro"
        Me.txtFolioFiltro.Size = New System.Drawing.Size(120, 20)
        Me.txtFolioFiltro.TabIndex = 1
        '
        'lblFolioFiltro
        '
        Me.lblFolioFiltro.AutoSize = True
        Me.lblFolioFiltro.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblFolioFiltro.Location = New System.Drawing.Point(10, 12)
        Me.lblFolioFiltro.Name = "lblFolioFiltro"
        Me.lblFolioFiltro.Size = New System.Drawing.Size(53, 13)
        Me.lblFolioFiltro.TabIndex = 0
        Me.lblFolioFiltro.Text = "Folio NC:"
        '
        'paGrid
        '
        Me.paGrid.Controls.Add(Me.dgvNC)
        Me.paGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paGrid.Location = New System.Drawing.Point(0, 88)
        Me.paGrid.Name = "paGrid"
        Me.paGrid.Size = New System.Drawing.Size(421, 0)
        Me.paGrid.TabIndex = 2
        '
        'dgvNC
        '
        Me.dgvNC.AllowUserToAddRows = False
        Me.dgvNC.AllowUserToDeleteRows = False
        Me.dgvNC.AllowUserToResizeRows = False
        Me.dgvNC.BackgroundColor = System.Drawing.Color.White
        Me.dgvNC.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvNC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvNC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvNC.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.dgvNC.Location = New System.Drawing.Point(0, 0)
        Me.dgvNC.MultiSelect = False
        Me.dgvNC.Name = "dgvNC"
        Me.dgvNC.ReadOnly = True
        Me.dgvNC.RowHeadersVisible = False
        Me.dgvNC.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvNC.Size = New System.Drawing.Size(421, 0)
        Me.dgvNC.TabIndex = 0
        '
        'paAcciones
        '
        Me.paAcciones.BackColor = System.Drawing.Color.Transparent
        Me.paAcciones.Controls.Add(Me.btnCancelar)
        Me.paAcciones.Controls.Add(Me.btnSeleccionar)
        Me.paAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.paAcciones.Location = New System.Drawing.Point(0, 88)
        Me.paAcciones.Name = "paAcciones"
        Me.paAcciones.Size = New System.Drawing.Size(421, 50)
        Me.paAcciones.TabIndex = 3
        '
        'btnCancelar
        '
        Me.btnCancelar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancelar.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnCancelar.Location = New System.Drawing.Point(339, 12)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(70, 26)
        Me.btnCancelar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnCancelar.TabIndex = 1
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.Visible = False
        '
        'btnSeleccionar
        '
        Me.btnSeleccionar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSeleccionar.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnSeleccionar.Location = New System.Drawing.Point(249, 12)
        Me.btnSeleccionar.Name = "btnSeleccionar"
        Me.btnSeleccionar.Size = New System.Drawing.Size(80, 26)
        Me.btnSeleccionar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnSeleccionar.TabIndex = 0
        Me.btnSeleccionar.Text = "Seleccionar"
        Me.btnSeleccionar.Visible = False
        '
        'AyuNotasCredito
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(421, 138)
        Me.Controls.Add(Me.paGrid)
        Me.Controls.Add(Me.paAcciones)
        Me.Controls.Add(Me.paFiltro)
        Me.Controls.Add(Me.paInfo)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AyuNotasCredito"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Notas de Crédito Disponibles"
        Me.paInfo.ResumeLayout(False)
        Me.paInfo.PerformLayout()
        Me.paFiltro.ResumeLayout(False)
        Me.paFiltro.PerformLayout()
        CType(Me.txtFolioFiltro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.paGrid.ResumeLayout(False)
        CType(Me.dgvNC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.paAcciones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents paInfo As System.Windows.Forms.Panel
    Friend WithEvents lblNomMonto As System.Windows.Forms.Label
    Friend WithEvents lblValMonto As System.Windows.Forms.Label
    Friend WithEvents lblNomCliente As System.Windows.Forms.Label
    Friend WithEvents lblValCliente As System.Windows.Forms.Label
    Friend WithEvents paFiltro As System.Windows.Forms.Panel
    Friend WithEvents btnBuscar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtFolioFiltro As DevComponents.Editors.IntegerInput
    Friend WithEvents lblFolioFiltro As System.Windows.Forms.Label
    Friend WithEvents paGrid As System.Windows.Forms.Panel
    Friend WithEvents dgvNC As System.Windows.Forms.DataGridView
    Friend WithEvents paAcciones As System.Windows.Forms.Panel
    Friend WithEvents btnCancelar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSeleccionar As DevComponents.DotNetBar.ButtonX

End Class
