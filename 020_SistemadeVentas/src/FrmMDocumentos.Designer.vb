<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMDocumentos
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
        Me.CmbGrudoc = New System.Windows.Forms.ComboBox()
        Me.DgvDocumentos = New System.Windows.Forms.DataGridView()
        Me.TxtCoddoc = New System.Windows.Forms.TextBox()
        Me.TxtNomdoc = New System.Windows.Forms.TextBox()
        Me.TxtCodsii = New System.Windows.Forms.TextBox()
        Me.TxtCopias = New System.Windows.Forms.TextBox()
        Me.CmbAfecto = New System.Windows.Forms.ComboBox()
        Me.TxtLargo = New System.Windows.Forms.TextBox()
        Me.BtnBuscar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnNuevo = New DevComponents.DotNetBar.ButtonX()
        Me.BtnGrabar = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        CType(Me.DgvDocumentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmbGrudoc
        '
        Me.CmbGrudoc.Location = New System.Drawing.Point(110, 12)
        Me.CmbGrudoc.Name = "CmbGrudoc"
        Me.CmbGrudoc.Size = New System.Drawing.Size(120, 21)
        Me.CmbGrudoc.TabIndex = 0
        '
        'DgvDocumentos
        '
        Me.DgvDocumentos.Location = New System.Drawing.Point(12, 44)
        Me.DgvDocumentos.Name = "DgvDocumentos"
        Me.DgvDocumentos.Size = New System.Drawing.Size(560, 180)
        Me.DgvDocumentos.TabIndex = 1
        '
        'TxtCoddoc
        '
        Me.TxtCoddoc.Location = New System.Drawing.Point(110, 236)
        Me.TxtCoddoc.Name = "TxtCoddoc"
        Me.TxtCoddoc.Size = New System.Drawing.Size(80, 20)
        Me.TxtCoddoc.TabIndex = 2
        '
        'TxtNomdoc
        '
        Me.TxtNomdoc.Location = New System.Drawing.Point(110, 262)
        Me.TxtNomdoc.Name = "TxtNomdoc"
        Me.TxtNomdoc.Size = New System.Drawing.Size(300, 20)
        Me.TxtNomdoc.TabIndex = 3
        '
        'TxtCodsii
        '
        Me.TxtCodsii.Location = New System.Drawing.Point(110, 288)
        Me.TxtCodsii.Name = "TxtCodsii"
        Me.TxtCodsii.Size = New System.Drawing.Size(80, 20)
        Me.TxtCodsii.TabIndex = 4
        '
        'TxtCopias
        '
        Me.TxtCopias.Location = New System.Drawing.Point(110, 314)
        Me.TxtCopias.Name = "TxtCopias"
        Me.TxtCopias.Size = New System.Drawing.Size(80, 20)
        Me.TxtCopias.TabIndex = 5
        '
        'CmbAfecto
        '
        Me.CmbAfecto.Location = New System.Drawing.Point(110, 340)
        Me.CmbAfecto.Name = "CmbAfecto"
        Me.CmbAfecto.Size = New System.Drawing.Size(120, 21)
        Me.CmbAfecto.TabIndex = 6
        '
        'TxtLargo
        '
        Me.TxtLargo.Location = New System.Drawing.Point(110, 367)
        Me.TxtLargo.Name = "TxtLargo"
        Me.TxtLargo.Size = New System.Drawing.Size(80, 20)
        Me.TxtLargo.TabIndex = 7
        '
        'BtnBuscar
        '
        Me.BtnBuscar.Location = New System.Drawing.Point(240, 10)
        Me.BtnBuscar.Name = "BtnBuscar"
        Me.BtnBuscar.Size = New System.Drawing.Size(90, 24)
        Me.BtnBuscar.TabIndex = 8
        Me.BtnBuscar.Text = "Buscar..."
        '
        'BtnNuevo
        '
        Me.BtnNuevo.Location = New System.Drawing.Point(300, 400)
        Me.BtnNuevo.Name = "BtnNuevo"
        Me.BtnNuevo.Size = New System.Drawing.Size(90, 26)
        Me.BtnNuevo.TabIndex = 9
        Me.BtnNuevo.Text = "Nuevo"
        '
        'BtnGrabar
        '
        Me.BtnGrabar.Location = New System.Drawing.Point(400, 400)
        Me.BtnGrabar.Name = "BtnGrabar"
        Me.BtnGrabar.Size = New System.Drawing.Size(90, 26)
        Me.BtnGrabar.TabIndex = 10
        Me.BtnGrabar.Text = "Grabar"
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(12, 12)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(90, 20)
        Me.LabelX1.TabIndex = 11
        Me.LabelX1.Text = "Grupo"
        '
        'LabelX2
        '
        Me.LabelX2.Location = New System.Drawing.Point(12, 236)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(90, 20)
        Me.LabelX2.TabIndex = 12
        Me.LabelX2.Text = "Código"
        '
        'LabelX3
        '
        Me.LabelX3.Location = New System.Drawing.Point(12, 262)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(90, 20)
        Me.LabelX3.TabIndex = 13
        Me.LabelX3.Text = "Nombre"
        '
        'LabelX4
        '
        Me.LabelX4.Location = New System.Drawing.Point(12, 288)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(90, 20)
        Me.LabelX4.TabIndex = 14
        Me.LabelX4.Text = "Código SII"
        '
        'LabelX5
        '
        Me.LabelX5.Location = New System.Drawing.Point(12, 314)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(90, 20)
        Me.LabelX5.TabIndex = 15
        Me.LabelX5.Text = "Copias"
        '
        'LabelX6
        '
        Me.LabelX6.Location = New System.Drawing.Point(12, 340)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(90, 20)
        Me.LabelX6.TabIndex = 16
        Me.LabelX6.Text = "Afecto"
        '
        'LabelX7
        '
        Me.LabelX7.Location = New System.Drawing.Point(12, 367)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(90, 20)
        Me.LabelX7.TabIndex = 17
        Me.LabelX7.Text = "Largo línea"
        Me.CmbGrudoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbAfecto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbAfecto.Items.AddRange(New Object() {"T", "E"})
        Me.DgvDocumentos.ReadOnly = True
        Me.DgvDocumentos.AllowUserToAddRows = False
        Me.DgvDocumentos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'FrmMDocumentos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 440)
        Me.Name = "FrmMDocumentos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuración de Documentos"
        Me.Controls.Add(Me.CmbGrudoc)
        Me.Controls.Add(Me.DgvDocumentos)
        Me.Controls.Add(Me.TxtCoddoc)
        Me.Controls.Add(Me.TxtNomdoc)
        Me.Controls.Add(Me.TxtCodsii)
        Me.Controls.Add(Me.TxtCopias)
        Me.Controls.Add(Me.CmbAfecto)
        Me.Controls.Add(Me.TxtLargo)
        Me.Controls.Add(Me.BtnBuscar)
        Me.Controls.Add(Me.BtnNuevo)
        Me.Controls.Add(Me.BtnGrabar)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.LabelX6)
        Me.Controls.Add(Me.LabelX7)
        CType(Me.DgvDocumentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmbGrudoc As System.Windows.Forms.ComboBox
    Friend WithEvents DgvDocumentos As System.Windows.Forms.DataGridView
    Friend WithEvents TxtCoddoc As System.Windows.Forms.TextBox
    Friend WithEvents TxtNomdoc As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodsii As System.Windows.Forms.TextBox
    Friend WithEvents TxtCopias As System.Windows.Forms.TextBox
    Friend WithEvents CmbAfecto As System.Windows.Forms.ComboBox
    Friend WithEvents TxtLargo As System.Windows.Forms.TextBox
    Friend WithEvents BtnBuscar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnNuevo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnGrabar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
End Class
