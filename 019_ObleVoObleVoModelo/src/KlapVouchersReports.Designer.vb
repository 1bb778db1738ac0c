<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class KlapVouchersReports
    Inherits System.Windows.Forms.Form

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
        Me.lblReportOrigen = New System.Windows.Forms.Label()
        Me.txtReportOrigen = New System.Windows.Forms.TextBox()
        Me.lblReportTerminal = New System.Windows.Forms.Label()
        Me.txtReportTerminal = New System.Windows.Forms.TextBox()
        Me.lblReportSupplierKey = New System.Windows.Forms.Label()
        Me.txtReportSupplierKey = New System.Windows.Forms.TextBox()
        Me.btnGetSales = New System.Windows.Forms.Button()
        Me.dgvSales = New System.Windows.Forms.DataGridView()
        Me.btnPrintVoucher = New System.Windows.Forms.Button()
        Me.btnAnnulment = New System.Windows.Forms.Button()
        Me.lblTitle = New System.Windows.Forms.Label()
        CType(Me.dgvSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblReportOrigen
        '
        Me.lblReportOrigen.AutoSize = True
        Me.lblReportOrigen.Location = New System.Drawing.Point(10, 50)
        Me.lblReportOrigen.Name = "lblReportOrigen"
        Me.lblReportOrigen.Size = New System.Drawing.Size(41, 13)
        Me.lblReportOrigen.TabIndex = 1
        Me.lblReportOrigen.Text = "Origen:"
        '
        'txtReportOrigen
        '
        Me.txtReportOrigen.Location = New System.Drawing.Point(100, 50)
        Me.txtReportOrigen.Name = "txtReportOrigen"
        Me.txtReportOrigen.ReadOnly = True
        Me.txtReportOrigen.Size = New System.Drawing.Size(120, 20)
        Me.txtReportOrigen.TabIndex = 2
        '
        'lblReportTerminal
        '
        Me.lblReportTerminal.AutoSize = True
        Me.lblReportTerminal.Location = New System.Drawing.Point(250, 50)
        Me.lblReportTerminal.Name = "lblReportTerminal"
        Me.lblReportTerminal.Size = New System.Drawing.Size(50, 13)
        Me.lblReportTerminal.TabIndex = 3
        Me.lblReportTerminal.Text = "Terminal:"
        '
        'txtReportTerminal
        '
        Me.txtReportTerminal.Location = New System.Drawing.Point(340, 50)
        Me.txtReportTerminal.Name = "txtReportTerminal"
        Me.txtReportTerminal.ReadOnly = True
        Me.txtReportTerminal.Size = New System.Drawing.Size(150, 20)
        Me.txtReportTerminal.TabIndex = 4
        '
        'lblReportSupplierKey
        '
        Me.lblReportSupplierKey.AutoSize = True
        Me.lblReportSupplierKey.Location = New System.Drawing.Point(10, 80)
        Me.lblReportSupplierKey.Name = "lblReportSupplierKey"
        Me.lblReportSupplierKey.Size = New System.Drawing.Size(69, 13)
        Me.lblReportSupplierKey.TabIndex = 5
        Me.lblReportSupplierKey.Text = "Supplier Key:"
        '
        'txtReportSupplierKey
        '
        Me.txtReportSupplierKey.Location = New System.Drawing.Point(100, 80)
        Me.txtReportSupplierKey.Name = "txtReportSupplierKey"
        Me.txtReportSupplierKey.ReadOnly = True
        Me.txtReportSupplierKey.Size = New System.Drawing.Size(240, 20)
        Me.txtReportSupplierKey.TabIndex = 6
        '
        'btnGetSales
        '
        Me.btnGetSales.Location = New System.Drawing.Point(10, 115)
        Me.btnGetSales.Name = "btnGetSales"
        Me.btnGetSales.Size = New System.Drawing.Size(120, 30)
        Me.btnGetSales.TabIndex = 7
        Me.btnGetSales.Text = "Obtener Ventas"
        Me.btnGetSales.UseVisualStyleBackColor = True
        '
        'dgvSales
        '
        Me.dgvSales.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvSales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSales.Location = New System.Drawing.Point(10, 155)
        Me.dgvSales.Name = "dgvSales"
        Me.dgvSales.Size = New System.Drawing.Size(764, 310)
        Me.dgvSales.TabIndex = 8
        '
        'btnPrintVoucher
        '
        Me.btnPrintVoucher.Location = New System.Drawing.Point(140, 115)
        Me.btnPrintVoucher.Name = "btnPrintVoucher"
        Me.btnPrintVoucher.Size = New System.Drawing.Size(120, 30)
        Me.btnPrintVoucher.TabIndex = 9
        Me.btnPrintVoucher.Text = "Imprimir Voucher"
        Me.btnPrintVoucher.UseVisualStyleBackColor = True
        Me.btnPrintVoucher.Visible = False
        '
        'btnAnnulment
        '
        Me.btnAnnulment.Location = New System.Drawing.Point(270, 115)
        Me.btnAnnulment.Name = "btnAnnulment"
        Me.btnAnnulment.Size = New System.Drawing.Size(120, 30)
        Me.btnAnnulment.TabIndex = 10
        Me.btnAnnulment.Text = "Anular Pago"
        Me.btnAnnulment.UseVisualStyleBackColor = True
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.Point(10, 10)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(267, 24)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Reportes de Transacciones"
        '
        'KlapVouchersReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(786, 477)
        Me.Controls.Add(Me.btnAnnulment)
        Me.Controls.Add(Me.btnPrintVoucher)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblReportOrigen)
        Me.Controls.Add(Me.txtReportOrigen)
        Me.Controls.Add(Me.lblReportTerminal)
        Me.Controls.Add(Me.txtReportTerminal)
        Me.Controls.Add(Me.lblReportSupplierKey)
        Me.Controls.Add(Me.txtReportSupplierKey)
        Me.Controls.Add(Me.btnGetSales)
        Me.Controls.Add(Me.dgvSales)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "KlapVouchersReports"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "KLAP - Reportes de Transacciones"
        Me.TopMost = True
        CType(Me.dgvSales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents lblReportOrigen As Label
    Friend WithEvents txtReportOrigen As TextBox
    Friend WithEvents lblReportTerminal As Label
    Friend WithEvents txtReportTerminal As TextBox
    Friend WithEvents lblReportSupplierKey As Label
    Friend WithEvents txtReportSupplierKey As TextBox
    Friend WithEvents btnGetSales As Button
    Friend WithEvents dgvSales As DataGridView
    Friend WithEvents btnPrintVoucher As Button
    Friend WithEvents btnAnnulment As Button
End Class
