<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDocumentosArticulo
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
        Me.components = New System.ComponentModel.Container()
        Dim Background1 As DevComponents.DotNetBar.SuperGrid.Style.Background = New DevComponents.DotNetBar.SuperGrid.Style.Background()
        Dim Background2 As DevComponents.DotNetBar.SuperGrid.Style.Background = New DevComponents.DotNetBar.SuperGrid.Style.Background()
        Dim Background3 As DevComponents.DotNetBar.SuperGrid.Style.Background = New DevComponents.DotNetBar.SuperGrid.Style.Background()
        Dim GridColumn1 As DevComponents.DotNetBar.SuperGrid.GridColumn = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Dim GridColumn2 As DevComponents.DotNetBar.SuperGrid.GridColumn = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Dim Padding1 As DevComponents.DotNetBar.SuperGrid.Style.Padding = New DevComponents.DotNetBar.SuperGrid.Style.Padding()
        Dim GridColumn3 As DevComponents.DotNetBar.SuperGrid.GridColumn = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Dim Padding2 As DevComponents.DotNetBar.SuperGrid.Style.Padding = New DevComponents.DotNetBar.SuperGrid.Style.Padding()
        Dim GridColumn4 As DevComponents.DotNetBar.SuperGrid.GridColumn = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Dim Padding3 As DevComponents.DotNetBar.SuperGrid.Style.Padding = New DevComponents.DotNetBar.SuperGrid.Style.Padding()
        Dim GridColumn5 As DevComponents.DotNetBar.SuperGrid.GridColumn = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Dim GridColumn6 As DevComponents.DotNetBar.SuperGrid.GridColumn = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Dim GridColumn7 As DevComponents.DotNetBar.SuperGrid.GridColumn = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Dim Background4 As DevComponents.DotNetBar.SuperGrid.Style.Background = New DevComponents.DotNetBar.SuperGrid.Style.Background()
        Dim Background5 As DevComponents.DotNetBar.SuperGrid.Style.Background = New DevComponents.DotNetBar.SuperGrid.Style.Background()
        Dim Background6 As DevComponents.DotNetBar.SuperGrid.Style.Background = New DevComponents.DotNetBar.SuperGrid.Style.Background()
        Dim Background7 As DevComponents.DotNetBar.SuperGrid.Style.Background = New DevComponents.DotNetBar.SuperGrid.Style.Background()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.lblInfoDocs = New DevComponents.DotNetBar.LabelItem()
        Me.LblInfoDocumentos = New DevComponents.DotNetBar.LabelItem()
        Me.DgvDocumentacion = New DevComponents.DotNetBar.SuperGrid.SuperGridControl()
        Me.Highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.ContextMenuDocumentacion = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.AgregarArchivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbrirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuardarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminarDocumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1.SuspendLayout()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuDocumentacion.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.Bar1)
        Me.Panel1.Controls.Add(Me.DgvDocumentacion)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(920, 355)
        Me.Panel1.TabIndex = 0
        '
        'Bar1
        '
        Me.Bar1.AntiAlias = True
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Bar1.DockSide = DevComponents.DotNetBar.eDockSide.Document
        Me.Bar1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.lblInfoDocs, Me.LblInfoDocumentos})
        Me.Bar1.Location = New System.Drawing.Point(0, 336)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(920, 19)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.Bar1.TabIndex = 206
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "Bar2"
        '
        'lblInfoDocs
        '
        Me.lblInfoDocs.Name = "lblInfoDocs"
        Me.lblInfoDocs.Text = "LabelItem1"
        '
        'LblInfoDocumentos
        '
        Me.LblInfoDocumentos.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.LblInfoDocumentos.Name = "LblInfoDocumentos"
        Me.LblInfoDocumentos.Text = "LabelItem1"
        Me.LblInfoDocumentos.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'DgvDocumentacion
        '
        Background1.Color1 = System.Drawing.Color.White
        Me.DgvDocumentacion.DefaultVisualStyles.GridPanelStyle.Background = Background1
        Background2.Color1 = System.Drawing.Color.White
        Me.DgvDocumentacion.DefaultVisualStyles.GroupHeaderStyles.Default.Background = Background2
        Me.DgvDocumentacion.DefaultVisualStyles.GroupHeaderStyles.Default.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Background3.Color1 = System.Drawing.Color.White
        Me.DgvDocumentacion.DefaultVisualStyles.GroupHeaderStyles.MouseOver.Background = Background3
        Me.DgvDocumentacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvDocumentacion.FilterExprColors.SysFunction = System.Drawing.Color.DarkRed
        Me.DgvDocumentacion.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.DgvDocumentacion.Location = New System.Drawing.Point(0, 0)
        Me.DgvDocumentacion.Name = "DgvDocumentacion"
        Me.DgvDocumentacion.PrimaryGrid.ColumnHeader.SortImageAlignment = DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter
        GridColumn1.Name = "ColumnId"
        GridColumn1.Visible = False
        Padding1.Left = 2
        Padding1.Right = 2
        GridColumn2.CellStyles.Default.Margin = Padding1
        GridColumn2.CellStyles.Default.TextColor = System.Drawing.Color.Gray
        GridColumn2.ColumnSortMode = DevComponents.DotNetBar.SuperGrid.ColumnSortMode.Multiple
        GridColumn2.FillWeight = 300
        GridColumn2.HeaderText = "Archivo"
        GridColumn2.Name = "ColumnNombreArchivo"
        GridColumn2.ReadOnly = True
        GridColumn2.Width = 300
        GridColumn3.CellStyles.Default.Alignment = DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter
        Padding2.Left = 2
        Padding2.Right = 2
        GridColumn3.CellStyles.Default.Margin = Padding2
        GridColumn3.CellStyles.Default.TextColor = System.Drawing.Color.Gray
        GridColumn3.ColumnSortMode = DevComponents.DotNetBar.SuperGrid.ColumnSortMode.Multiple
        GridColumn3.HeaderText = "Tamaño"
        GridColumn3.Name = "ColumnSize"
        GridColumn3.ReadOnly = True
        GridColumn3.Width = 70
        GridColumn4.CellStyles.Default.Alignment = DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter
        Padding3.Left = 2
        Padding3.Right = 2
        GridColumn4.CellStyles.Default.Margin = Padding3
        GridColumn4.CellStyles.Default.TextColor = System.Drawing.Color.Gray
        GridColumn4.ColumnSortMode = DevComponents.DotNetBar.SuperGrid.ColumnSortMode.Multiple
        GridColumn4.HeaderText = "Fecha Creación"
        GridColumn4.Name = "ColumnDateCreated"
        GridColumn4.ReadOnly = True
        GridColumn5.Name = "ColumnidArchivo"
        GridColumn5.Visible = False
        GridColumn6.AutoSizeMode = DevComponents.DotNetBar.SuperGrid.ColumnAutoSizeMode.AllCells
        GridColumn6.FillWeight = 50
        GridColumn6.HeaderText = "Glosa"
        GridColumn6.Name = "ColumnGlosa"
        GridColumn6.Width = 50
        GridColumn7.DisplayIndex = 0
        GridColumn7.EditorType = GetType(DevComponents.DotNetBar.SuperGrid.GridCheckBoxXEditControl)
        GridColumn7.Name = ""
        GridColumn7.Visible = False
        GridColumn7.Width = 20
        Me.DgvDocumentacion.PrimaryGrid.Columns.Add(GridColumn1)
        Me.DgvDocumentacion.PrimaryGrid.Columns.Add(GridColumn2)
        Me.DgvDocumentacion.PrimaryGrid.Columns.Add(GridColumn3)
        Me.DgvDocumentacion.PrimaryGrid.Columns.Add(GridColumn4)
        Me.DgvDocumentacion.PrimaryGrid.Columns.Add(GridColumn5)
        Me.DgvDocumentacion.PrimaryGrid.Columns.Add(GridColumn6)
        Me.DgvDocumentacion.PrimaryGrid.Columns.Add(GridColumn7)
        Background4.Color1 = System.Drawing.Color.AliceBlue
        Background4.Color2 = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DgvDocumentacion.PrimaryGrid.DefaultVisualStyles.CellStyles.MouseOver.Background = Background4
        Background5.Color1 = System.Drawing.Color.WhiteSmoke
        Me.DgvDocumentacion.PrimaryGrid.DefaultVisualStyles.FooterStyles.Default.Background = Background5
        Me.DgvDocumentacion.PrimaryGrid.DefaultVisualStyles.FooterStyles.Default.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvDocumentacion.PrimaryGrid.DefaultVisualStyles.FooterStyles.Default.TextColor = System.Drawing.Color.DimGray
        Background6.Color1 = System.Drawing.Color.White
        Me.DgvDocumentacion.PrimaryGrid.DefaultVisualStyles.GroupHeaderStyles.Default.Background = Background6
        Background7.Color1 = System.Drawing.Color.White
        Me.DgvDocumentacion.PrimaryGrid.DefaultVisualStyles.GroupHeaderStyles.MouseOver.Background = Background7
        Me.DgvDocumentacion.PrimaryGrid.GridLines = DevComponents.DotNetBar.SuperGrid.GridLines.None
        Me.DgvDocumentacion.PrimaryGrid.ImmediateResize = True
        Me.DgvDocumentacion.PrimaryGrid.InitialActiveRow = DevComponents.DotNetBar.SuperGrid.RelativeRow.None
        Me.DgvDocumentacion.PrimaryGrid.InitialSelection = DevComponents.DotNetBar.SuperGrid.RelativeSelection.None
        Me.DgvDocumentacion.PrimaryGrid.PrimaryColumnIndex = 2
        Me.DgvDocumentacion.PrimaryGrid.ShowGroupExpand = False
        Me.DgvDocumentacion.PrimaryGrid.ShowRowHeaders = False
        Me.DgvDocumentacion.PrimaryGrid.SortLevel = CType((DevComponents.DotNetBar.SuperGrid.SortLevel.Root Or DevComponents.DotNetBar.SuperGrid.SortLevel.Expanded), DevComponents.DotNetBar.SuperGrid.SortLevel)
        Me.DgvDocumentacion.PrimaryGrid.Title.RowHeaderVisibility = DevComponents.DotNetBar.SuperGrid.RowHeaderVisibility.Never
        Me.DgvDocumentacion.PrimaryGrid.UseAlternateColumnStyle = True
        Me.DgvDocumentacion.PrimaryGrid.UseAlternateRowStyle = True
        Me.DgvDocumentacion.Size = New System.Drawing.Size(920, 355)
        Me.DgvDocumentacion.TabIndex = 205
        Me.DgvDocumentacion.Text = "superGridDocumentos"
        '
        'Highlighter1
        '
        Me.Highlighter1.ContainerControl = Me
        Me.Highlighter1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        '
        'ContextMenuDocumentacion
        '
        Me.ContextMenuDocumentacion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator2, Me.AgregarArchivoToolStripMenuItem, Me.AbrirToolStripMenuItem, Me.GuardarToolStripMenuItem, Me.EliminarDocumentoToolStripMenuItem})
        Me.ContextMenuDocumentacion.Name = "ContextMenuDgvEtapas"
        Me.ContextMenuDocumentacion.Size = New System.Drawing.Size(162, 98)
        Me.ContextMenuDocumentacion.Text = "Agregar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(158, 6)
        '
        'AgregarArchivoToolStripMenuItem
        '
        Me.AgregarArchivoToolStripMenuItem.Name = "AgregarArchivoToolStripMenuItem"
        Me.AgregarArchivoToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.AgregarArchivoToolStripMenuItem.Text = "Agregar Archivo"
        '
        'AbrirToolStripMenuItem
        '
        Me.AbrirToolStripMenuItem.Name = "AbrirToolStripMenuItem"
        Me.AbrirToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.AbrirToolStripMenuItem.Text = "Abrir Archivo"
        '
        'GuardarToolStripMenuItem
        '
        Me.GuardarToolStripMenuItem.Name = "GuardarToolStripMenuItem"
        Me.GuardarToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.GuardarToolStripMenuItem.Text = "Guardar "
        '
        'EliminarDocumentoToolStripMenuItem
        '
        Me.EliminarDocumentoToolStripMenuItem.Name = "EliminarDocumentoToolStripMenuItem"
        Me.EliminarDocumentoToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.EliminarDocumentoToolStripMenuItem.Text = "Eliminar Archivo"
        '
        'FormDocumentosArticulo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(920, 355)
        Me.Controls.Add(Me.Panel1)
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FormDocumentosArticulo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Form1"
        Me.Panel1.ResumeLayout(False)
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuDocumentacion.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Highlighter1 As DevComponents.DotNetBar.Validator.Highlighter
    Private WithEvents DgvDocumentacion As DevComponents.DotNetBar.SuperGrid.SuperGridControl
    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Friend WithEvents lblInfoDocs As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ContextMenuDocumentacion As ContextMenuStrip
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents AgregarArchivoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AbrirToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GuardarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EliminarDocumentoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LblInfoDocumentos As DevComponents.DotNetBar.LabelItem
End Class
