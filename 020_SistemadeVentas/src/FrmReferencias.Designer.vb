<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmReferencias
    Inherits DevComponents.DotNetBar.OfficeForm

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
    Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim ComponentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmReferencias))
    Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Me.DGVReferencias = New DevComponents.DotNetBar.Controls.DataGridViewX()
    Me.ColumnLineaDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.columnCodbusRef = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.columnnomartref = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.columnCantidadRef = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.ColumnTipoDocumentoRef = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.ColumnNumeroDocumentoRef = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.ColumnFechaDocumento = New Sistema_de_Ventas.CalendarColumn()
    Me.ColumnVale = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.ColumnFechaVale = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.ColumnAbrirDocumento = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
    Me.ColumnGruporef = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.ColumnCoddocRef = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.ColumnDirDes = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.ColumnFechaEntrega = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.CalendarColumn1 = New Sistema_de_Ventas.CalendarColumn()
    Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    CType(Me.DGVReferencias, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'DGVReferencias
    '
    Me.DGVReferencias.AllowUserToDeleteRows = False
    Me.DGVReferencias.AllowUserToResizeColumns = False
    Me.DGVReferencias.AllowUserToResizeRows = False
    Me.DGVReferencias.BorderStyle = System.Windows.Forms.BorderStyle.None
    DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
    DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.DGVReferencias.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
    Me.DGVReferencias.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.DGVReferencias.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnLineaDocumento, Me.columnCodbusRef, Me.columnnomartref, Me.columnCantidadRef, Me.ColumnTipoDocumentoRef, Me.ColumnNumeroDocumentoRef, Me.ColumnFechaDocumento, Me.ColumnVale, Me.ColumnFechaVale, Me.ColumnAbrirDocumento, Me.ColumnGruporef, Me.ColumnCoddocRef, Me.ColumnDirDes, Me.ColumnFechaEntrega})
    DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
    DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.DGVReferencias.DefaultCellStyle = DataGridViewCellStyle2
    Me.DGVReferencias.Dock = System.Windows.Forms.DockStyle.Fill
    Me.DGVReferencias.EnableHeadersVisualStyles = False
    Me.DGVReferencias.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
    Me.DGVReferencias.Location = New System.Drawing.Point(0, 0)
    Me.DGVReferencias.MultiSelect = False
    Me.DGVReferencias.Name = "DGVReferencias"
    DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
    DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.DGVReferencias.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
    Me.DGVReferencias.RowHeadersVisible = False
    DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.DGVReferencias.RowsDefaultCellStyle = DataGridViewCellStyle4
    Me.DGVReferencias.Size = New System.Drawing.Size(694, 131)
    Me.DGVReferencias.TabIndex = 2
    '
    'ColumnLineaDocumento
    '
    Me.ColumnLineaDocumento.FillWeight = 10.0!
    Me.ColumnLineaDocumento.HeaderText = "#"
    Me.ColumnLineaDocumento.Name = "ColumnLineaDocumento"
    Me.ColumnLineaDocumento.Width = 20
    '
    'columnCodbusRef
    '
    DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
    Me.columnCodbusRef.DefaultCellStyle = DataGridViewCellStyle5
    Me.columnCodbusRef.HeaderText = "Codigo"
    Me.columnCodbusRef.Name = "columnCodbusRef"
    Me.columnCodbusRef.Visible = False
    '
    'columnnomartref
    '
    DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.columnnomartref.DefaultCellStyle = DataGridViewCellStyle6
    Me.columnnomartref.HeaderText = "Articulo"
    Me.columnnomartref.Name = "columnnomartref"
    Me.columnnomartref.Visible = False
    Me.columnnomartref.Width = 200
    '
    'columnCantidadRef
    '
    DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
    Me.columnCantidadRef.DefaultCellStyle = DataGridViewCellStyle7
    Me.columnCantidadRef.HeaderText = "Cantidad"
    Me.columnCantidadRef.Name = "columnCantidadRef"
    Me.columnCantidadRef.Visible = False
    '
    'ColumnTipoDocumentoRef
    '
    Me.ColumnTipoDocumentoRef.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
    DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.ColumnTipoDocumentoRef.DefaultCellStyle = DataGridViewCellStyle8
    Me.ColumnTipoDocumentoRef.FillWeight = 10.0!
    Me.ColumnTipoDocumentoRef.HeaderText = "Tipo de Documento"
    Me.ColumnTipoDocumentoRef.Name = "ColumnTipoDocumentoRef"
    Me.ColumnTipoDocumentoRef.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    '
    'ColumnNumeroDocumentoRef
    '
    DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.ColumnNumeroDocumentoRef.DefaultCellStyle = DataGridViewCellStyle9
    Me.ColumnNumeroDocumentoRef.FillWeight = 10.0!
    Me.ColumnNumeroDocumentoRef.HeaderText = "N° Documento"
    Me.ColumnNumeroDocumentoRef.Name = "ColumnNumeroDocumentoRef"
    Me.ColumnNumeroDocumentoRef.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.ColumnNumeroDocumentoRef.Width = 110
    '
    'ColumnFechaDocumento
    '
    DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle10.Format = "d"
    DataGridViewCellStyle10.NullValue = Nothing
    Me.ColumnFechaDocumento.DefaultCellStyle = DataGridViewCellStyle10
    Me.ColumnFechaDocumento.FillWeight = 10.0!
    Me.ColumnFechaDocumento.HeaderText = "Fecha"
    Me.ColumnFechaDocumento.Name = "ColumnFechaDocumento"
    Me.ColumnFechaDocumento.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.ColumnFechaDocumento.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.ColumnFechaDocumento.Width = 80
    '
    'ColumnVale
    '
    Me.ColumnVale.HeaderText = "N° Vale"
    Me.ColumnVale.Name = "ColumnVale"
    '
    'ColumnFechaVale
    '
    Me.ColumnFechaVale.HeaderText = "Fecha Vale"
    Me.ColumnFechaVale.Name = "ColumnFechaVale"
    '
    'ColumnAbrirDocumento
    '
    Me.ColumnAbrirDocumento.HeaderText = ""
    Me.ColumnAbrirDocumento.Image = CType(ComponentResourceManager.GetObject("ColumnAbrirDocumento.Image"), System.Drawing.Image)
    Me.ColumnAbrirDocumento.Name = "ColumnAbrirDocumento"
    Me.ColumnAbrirDocumento.Text = Nothing
    Me.ColumnAbrirDocumento.Width = 32
    '
    'ColumnGruporef
    '
    Me.ColumnGruporef.HeaderText = "Grupo Ref"
    Me.ColumnGruporef.Name = "ColumnGruporef"
    Me.ColumnGruporef.Visible = False
    '
    'ColumnCoddocRef
    '
    Me.ColumnCoddocRef.HeaderText = "Coddoc"
    Me.ColumnCoddocRef.Name = "ColumnCoddocRef"
    Me.ColumnCoddocRef.Visible = False
    '
    'ColumnDirDes
    '
    Me.ColumnDirDes.HeaderText = "DirDes"
    Me.ColumnDirDes.Name = "ColumnDirDes"
    Me.ColumnDirDes.Visible = False
    '
    'ColumnFechaEntrega
    '
    Me.ColumnFechaEntrega.HeaderText = "Fecha_Entrega"
    Me.ColumnFechaEntrega.Name = "ColumnFechaEntrega"
    Me.ColumnFechaEntrega.Visible = False
    '
    'DataGridViewTextBoxColumn1
    '
    Me.DataGridViewTextBoxColumn1.FillWeight = 10.0!
    Me.DataGridViewTextBoxColumn1.HeaderText = "#"
    Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
    Me.DataGridViewTextBoxColumn1.Width = 20
    '
    'DataGridViewTextBoxColumn2
    '
    DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
    Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle11
    Me.DataGridViewTextBoxColumn2.HeaderText = "Codigo"
    Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
    Me.DataGridViewTextBoxColumn2.Visible = False
    '
    'DataGridViewTextBoxColumn3
    '
    DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle12
    Me.DataGridViewTextBoxColumn3.HeaderText = "Articulo"
    Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
    Me.DataGridViewTextBoxColumn3.Visible = False
    Me.DataGridViewTextBoxColumn3.Width = 200
    '
    'DataGridViewTextBoxColumn4
    '
    DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
    Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle13
    Me.DataGridViewTextBoxColumn4.HeaderText = "Cantidad"
    Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
    Me.DataGridViewTextBoxColumn4.Visible = False
    '
    'DataGridViewTextBoxColumn5
    '
    Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
    DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle14
    Me.DataGridViewTextBoxColumn5.FillWeight = 10.0!
    Me.DataGridViewTextBoxColumn5.HeaderText = "Tipo de Documento"
    Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
    Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    '
    'DataGridViewTextBoxColumn6
    '
    DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle15
    Me.DataGridViewTextBoxColumn6.FillWeight = 10.0!
    Me.DataGridViewTextBoxColumn6.HeaderText = "N° Documento"
    Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
    Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.DataGridViewTextBoxColumn6.Width = 110
    '
    'CalendarColumn1
    '
    DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle16.Format = "d"
    DataGridViewCellStyle16.NullValue = Nothing
    Me.CalendarColumn1.DefaultCellStyle = DataGridViewCellStyle16
    Me.CalendarColumn1.FillWeight = 10.0!
    Me.CalendarColumn1.HeaderText = "Fecha"
    Me.CalendarColumn1.Name = "CalendarColumn1"
    Me.CalendarColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.CalendarColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.CalendarColumn1.Width = 80
    '
    'DataGridViewTextBoxColumn7
    '
    Me.DataGridViewTextBoxColumn7.HeaderText = "N° Vale"
    Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
    '
    'DataGridViewTextBoxColumn8
    '
    Me.DataGridViewTextBoxColumn8.HeaderText = "Fecha Vale"
    Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
    '
    'DataGridViewTextBoxColumn9
    '
    Me.DataGridViewTextBoxColumn9.HeaderText = "Grupo Ref"
    Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
    Me.DataGridViewTextBoxColumn9.Visible = False
    '
    'DataGridViewTextBoxColumn10
    '
    Me.DataGridViewTextBoxColumn10.HeaderText = "Coddoc"
    Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
    Me.DataGridViewTextBoxColumn10.Visible = False
    '
    'DataGridViewTextBoxColumn11
    '
    Me.DataGridViewTextBoxColumn11.HeaderText = "DirDes"
    Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
    Me.DataGridViewTextBoxColumn11.Visible = False
    '
    'DataGridViewTextBoxColumn12
    '
    Me.DataGridViewTextBoxColumn12.HeaderText = "Fecha_Entrega"
    Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
    Me.DataGridViewTextBoxColumn12.Visible = False
    '
    'FrmReferencias
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(694, 131)
    Me.Controls.Add(Me.DGVReferencias)
    Me.Name = "FrmReferencias"
    Me.Text = "Referencias"
    CType(Me.DGVReferencias, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

    Friend WithEvents DGVReferencias As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents ColumnLineaDocumento As DataGridViewTextBoxColumn
    Friend WithEvents columnCodbusRef As DataGridViewTextBoxColumn
    Friend WithEvents columnnomartref As DataGridViewTextBoxColumn
    Friend WithEvents columnCantidadRef As DataGridViewTextBoxColumn
    Friend WithEvents ColumnTipoDocumentoRef As DataGridViewTextBoxColumn
    Friend WithEvents ColumnNumeroDocumentoRef As DataGridViewTextBoxColumn
    Friend WithEvents ColumnFechaDocumento As CalendarColumn
    Friend WithEvents ColumnVale As DataGridViewTextBoxColumn
    Friend WithEvents ColumnFechaVale As DataGridViewTextBoxColumn
    Friend WithEvents ColumnAbrirDocumento As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents ColumnGruporef As DataGridViewTextBoxColumn
    Friend WithEvents ColumnCoddocRef As DataGridViewTextBoxColumn
    Friend WithEvents ColumnDirDes As DataGridViewTextBoxColumn
    Friend WithEvents ColumnFechaEntrega As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents CalendarColumn1 As CalendarColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As DataGridViewTextBoxColumn
End Class
