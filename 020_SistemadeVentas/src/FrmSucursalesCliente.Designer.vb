<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSucursalesCliente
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
        Me.LabelXCodsuc = New DevComponents.DotNetBar.LabelX()
        Me.TxtCodsuc = New System.Windows.Forms.TextBox()
        Me.LabelXNomsuc = New DevComponents.DotNetBar.LabelX()
        Me.TxtNomsuc = New System.Windows.Forms.TextBox()
        Me.LabelXDirsuc = New DevComponents.DotNetBar.LabelX()
        Me.TxtDirsuc = New System.Windows.Forms.TextBox()
        Me.LabelXComsuc = New DevComponents.DotNetBar.LabelX()
        Me.CmbComsuc = New System.Windows.Forms.ComboBox()
        Me.LabelXCiudad = New DevComponents.DotNetBar.LabelX()
        Me.TxtCiudad = New System.Windows.Forms.TextBox()
        Me.LabelXFonsuc = New DevComponents.DotNetBar.LabelX()
        Me.TxtFonsuc = New System.Windows.Forms.TextBox()
        Me.LabelXFaxsuc = New DevComponents.DotNetBar.LabelX()
        Me.TxtFaxsuc = New System.Windows.Forms.TextBox()
        Me.LabelXCodcon = New DevComponents.DotNetBar.LabelX()
        Me.TxtCodcon = New System.Windows.Forms.TextBox()
        Me.LabelXNomcon = New DevComponents.DotNetBar.LabelX()
        Me.TxtNomcon = New System.Windows.Forms.TextBox()
        Me.LabelXCarcon = New DevComponents.DotNetBar.LabelX()
        Me.TxtCarcon = New System.Windows.Forms.TextBox()
        Me.LabelXEmacon = New DevComponents.DotNetBar.LabelX()
        Me.TxtEmacon = New System.Windows.Forms.TextBox()
        Me.LabelXCorreoDte = New DevComponents.DotNetBar.LabelX()
        Me.TxtCorreoDte = New System.Windows.Forms.TextBox()
        Me.DgvSucursales = New System.Windows.Forms.DataGridView()
        Me.DgvContactos = New System.Windows.Forms.DataGridView()
        Me.BtnNuevo = New DevComponents.DotNetBar.ButtonX()
        Me.BtnGrabar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnEliminar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnGrabarContacto = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'LabelXCodsuc
        '
        Me.LabelXCodsuc.Location = New System.Drawing.Point(10, 12)
        Me.LabelXCodsuc.Name = "LabelXCodsuc"
        Me.LabelXCodsuc.Size = New System.Drawing.Size(90, 20)
        Me.LabelXCodsuc.Text = "Código"
        '
        'TxtCodsuc
        '
        Me.TxtCodsuc.Location = New System.Drawing.Point(105, 12)
        Me.TxtCodsuc.Name = "TxtCodsuc"
        Me.TxtCodsuc.Size = New System.Drawing.Size(60, 20)
        Me.TxtCodsuc.ReadOnly = True
        '
        'LabelXNomsuc
        '
        Me.LabelXNomsuc.Location = New System.Drawing.Point(10, 37)
        Me.LabelXNomsuc.Name = "LabelXNomsuc"
        Me.LabelXNomsuc.Size = New System.Drawing.Size(90, 20)
        Me.LabelXNomsuc.Text = "Nombre"
        '
        'TxtNomsuc
        '
        Me.TxtNomsuc.Location = New System.Drawing.Point(105, 37)
        Me.TxtNomsuc.Name = "TxtNomsuc"
        Me.TxtNomsuc.Size = New System.Drawing.Size(230, 20)
        '
        'LabelXDirsuc
        '
        Me.LabelXDirsuc.Location = New System.Drawing.Point(10, 62)
        Me.LabelXDirsuc.Name = "LabelXDirsuc"
        Me.LabelXDirsuc.Size = New System.Drawing.Size(90, 20)
        Me.LabelXDirsuc.Text = "Dirección"
        '
        'TxtDirsuc
        '
        Me.TxtDirsuc.Location = New System.Drawing.Point(105, 62)
        Me.TxtDirsuc.Name = "TxtDirsuc"
        Me.TxtDirsuc.Size = New System.Drawing.Size(230, 20)
        '
        'LabelXComsuc
        '
        Me.LabelXComsuc.Location = New System.Drawing.Point(10, 87)
        Me.LabelXComsuc.Name = "LabelXComsuc"
        Me.LabelXComsuc.Size = New System.Drawing.Size(90, 20)
        Me.LabelXComsuc.Text = "Comuna"
        '
        'CmbComsuc
        '
        Me.CmbComsuc.Location = New System.Drawing.Point(105, 87)
        Me.CmbComsuc.Name = "CmbComsuc"
        Me.CmbComsuc.Size = New System.Drawing.Size(230, 20)
        Me.CmbComsuc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LabelXCiudad
        '
        Me.LabelXCiudad.Location = New System.Drawing.Point(10, 112)
        Me.LabelXCiudad.Name = "LabelXCiudad"
        Me.LabelXCiudad.Size = New System.Drawing.Size(90, 20)
        Me.LabelXCiudad.Text = "Ciudad"
        '
        'TxtCiudad
        '
        Me.TxtCiudad.Location = New System.Drawing.Point(105, 112)
        Me.TxtCiudad.Name = "TxtCiudad"
        Me.TxtCiudad.Size = New System.Drawing.Size(230, 20)
        '
        'LabelXFonsuc
        '
        Me.LabelXFonsuc.Location = New System.Drawing.Point(10, 137)
        Me.LabelXFonsuc.Name = "LabelXFonsuc"
        Me.LabelXFonsuc.Size = New System.Drawing.Size(90, 20)
        Me.LabelXFonsuc.Text = "Teléfono"
        '
        'TxtFonsuc
        '
        Me.TxtFonsuc.Location = New System.Drawing.Point(105, 137)
        Me.TxtFonsuc.Name = "TxtFonsuc"
        Me.TxtFonsuc.Size = New System.Drawing.Size(230, 20)
        '
        'LabelXFaxsuc
        '
        Me.LabelXFaxsuc.Location = New System.Drawing.Point(10, 162)
        Me.LabelXFaxsuc.Name = "LabelXFaxsuc"
        Me.LabelXFaxsuc.Size = New System.Drawing.Size(90, 20)
        Me.LabelXFaxsuc.Text = "Fax"
        '
        'TxtFaxsuc
        '
        Me.TxtFaxsuc.Location = New System.Drawing.Point(105, 162)
        Me.TxtFaxsuc.Name = "TxtFaxsuc"
        Me.TxtFaxsuc.Size = New System.Drawing.Size(230, 20)
        '
        'LabelXCodcon
        '
        Me.LabelXCodcon.Location = New System.Drawing.Point(10, 290)
        Me.LabelXCodcon.Name = "LabelXCodcon"
        Me.LabelXCodcon.Size = New System.Drawing.Size(90, 20)
        Me.LabelXCodcon.Text = "Contacto"
        '
        'TxtCodcon
        '
        Me.TxtCodcon.Location = New System.Drawing.Point(105, 290)
        Me.TxtCodcon.Name = "TxtCodcon"
        Me.TxtCodcon.Size = New System.Drawing.Size(60, 20)
        Me.TxtCodcon.ReadOnly = True
        '
        'LabelXNomcon
        '
        Me.LabelXNomcon.Location = New System.Drawing.Point(10, 315)
        Me.LabelXNomcon.Name = "LabelXNomcon"
        Me.LabelXNomcon.Size = New System.Drawing.Size(90, 20)
        Me.LabelXNomcon.Text = "Nombre"
        '
        'TxtNomcon
        '
        Me.TxtNomcon.Location = New System.Drawing.Point(105, 315)
        Me.TxtNomcon.Name = "TxtNomcon"
        Me.TxtNomcon.Size = New System.Drawing.Size(230, 20)
        '
        'LabelXCarcon
        '
        Me.LabelXCarcon.Location = New System.Drawing.Point(10, 340)
        Me.LabelXCarcon.Name = "LabelXCarcon"
        Me.LabelXCarcon.Size = New System.Drawing.Size(90, 20)
        Me.LabelXCarcon.Text = "Cargo"
        '
        'TxtCarcon
        '
        Me.TxtCarcon.Location = New System.Drawing.Point(105, 340)
        Me.TxtCarcon.Name = "TxtCarcon"
        Me.TxtCarcon.Size = New System.Drawing.Size(230, 20)
        '
        'LabelXEmacon
        '
        Me.LabelXEmacon.Location = New System.Drawing.Point(10, 365)
        Me.LabelXEmacon.Name = "LabelXEmacon"
        Me.LabelXEmacon.Size = New System.Drawing.Size(90, 20)
        Me.LabelXEmacon.Text = "Email"
        '
        'TxtEmacon
        '
        Me.TxtEmacon.Location = New System.Drawing.Point(105, 365)
        Me.TxtEmacon.Name = "TxtEmacon"
        Me.TxtEmacon.Size = New System.Drawing.Size(230, 20)
        '
        'LabelXCorreoDte
        '
        Me.LabelXCorreoDte.Location = New System.Drawing.Point(10, 390)
        Me.LabelXCorreoDte.Name = "LabelXCorreoDte"
        Me.LabelXCorreoDte.Size = New System.Drawing.Size(90, 20)
        Me.LabelXCorreoDte.Text = "Correo DTE"
        '
        'TxtCorreoDte
        '
        Me.TxtCorreoDte.Location = New System.Drawing.Point(105, 390)
        Me.TxtCorreoDte.Name = "TxtCorreoDte"
        Me.TxtCorreoDte.Size = New System.Drawing.Size(230, 20)
        '
        'DgvSucursales
        '
        Me.DgvSucursales.AllowUserToAddRows = False
        Me.DgvSucursales.AllowUserToDeleteRows = False
        Me.DgvSucursales.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DgvSucursales.BackgroundColor = System.Drawing.Color.White
        Me.DgvSucursales.Location = New System.Drawing.Point(350, 12)
        Me.DgvSucursales.MultiSelect = False
        Me.DgvSucursales.Name = "DgvSucursales"
        Me.DgvSucursales.ReadOnly = True
        Me.DgvSucursales.RowHeadersVisible = False
        Me.DgvSucursales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvSucursales.Size = New System.Drawing.Size(398, 240)
        '
        'DgvContactos
        '
        Me.DgvContactos.AllowUserToAddRows = False
        Me.DgvContactos.AllowUserToDeleteRows = False
        Me.DgvContactos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DgvContactos.BackgroundColor = System.Drawing.Color.White
        Me.DgvContactos.Location = New System.Drawing.Point(350, 290)
        Me.DgvContactos.MultiSelect = False
        Me.DgvContactos.Name = "DgvContactos"
        Me.DgvContactos.ReadOnly = True
        Me.DgvContactos.RowHeadersVisible = False
        Me.DgvContactos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvContactos.Size = New System.Drawing.Size(398, 218)
        '
        'BtnNuevo
        '
        Me.BtnNuevo.Location = New System.Drawing.Point(10, 200)
        Me.BtnNuevo.Name = "BtnNuevo"
        Me.BtnNuevo.Size = New System.Drawing.Size(110, 25)
        Me.BtnNuevo.Text = "Nueva"
        '
        'BtnGrabar
        '
        Me.BtnGrabar.Location = New System.Drawing.Point(125, 200)
        Me.BtnGrabar.Name = "BtnGrabar"
        Me.BtnGrabar.Size = New System.Drawing.Size(110, 25)
        Me.BtnGrabar.Text = "Grabar"
        '
        'BtnEliminar
        '
        Me.BtnEliminar.Location = New System.Drawing.Point(240, 200)
        Me.BtnEliminar.Name = "BtnEliminar"
        Me.BtnEliminar.Size = New System.Drawing.Size(110, 25)
        Me.BtnEliminar.Text = "Eliminar"
        '
        'BtnGrabarContacto
        '
        Me.BtnGrabarContacto.Location = New System.Drawing.Point(125, 420)
        Me.BtnGrabarContacto.Name = "BtnGrabarContacto"
        Me.BtnGrabarContacto.Size = New System.Drawing.Size(110, 25)
        Me.BtnGrabarContacto.Text = "Grabar Contacto"
        '
        'FrmSucursalesCliente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 520)
        Me.Controls.Add(Me.LabelXCodsuc)
        Me.Controls.Add(Me.TxtCodsuc)
        Me.Controls.Add(Me.LabelXNomsuc)
        Me.Controls.Add(Me.TxtNomsuc)
        Me.Controls.Add(Me.LabelXDirsuc)
        Me.Controls.Add(Me.TxtDirsuc)
        Me.Controls.Add(Me.LabelXComsuc)
        Me.Controls.Add(Me.CmbComsuc)
        Me.Controls.Add(Me.LabelXCiudad)
        Me.Controls.Add(Me.TxtCiudad)
        Me.Controls.Add(Me.LabelXFonsuc)
        Me.Controls.Add(Me.TxtFonsuc)
        Me.Controls.Add(Me.LabelXFaxsuc)
        Me.Controls.Add(Me.TxtFaxsuc)
        Me.Controls.Add(Me.LabelXCodcon)
        Me.Controls.Add(Me.TxtCodcon)
        Me.Controls.Add(Me.LabelXNomcon)
        Me.Controls.Add(Me.TxtNomcon)
        Me.Controls.Add(Me.LabelXCarcon)
        Me.Controls.Add(Me.TxtCarcon)
        Me.Controls.Add(Me.LabelXEmacon)
        Me.Controls.Add(Me.TxtEmacon)
        Me.Controls.Add(Me.LabelXCorreoDte)
        Me.Controls.Add(Me.TxtCorreoDte)
        Me.Controls.Add(Me.DgvSucursales)
        Me.Controls.Add(Me.DgvContactos)
        Me.Controls.Add(Me.BtnNuevo)
        Me.Controls.Add(Me.BtnGrabar)
        Me.Controls.Add(Me.BtnEliminar)
        Me.Controls.Add(Me.BtnGrabarContacto)
        Me.Name = "FrmSucursalesCliente"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sucursales Cliente"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelXCodsuc As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCodsuc As System.Windows.Forms.TextBox
    Friend WithEvents LabelXNomsuc As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtNomsuc As System.Windows.Forms.TextBox
    Friend WithEvents LabelXDirsuc As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtDirsuc As System.Windows.Forms.TextBox
    Friend WithEvents LabelXComsuc As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbComsuc As System.Windows.Forms.ComboBox
    Friend WithEvents LabelXCiudad As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCiudad As System.Windows.Forms.TextBox
    Friend WithEvents LabelXFonsuc As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtFonsuc As System.Windows.Forms.TextBox
    Friend WithEvents LabelXFaxsuc As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtFaxsuc As System.Windows.Forms.TextBox
    Friend WithEvents LabelXCodcon As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCodcon As System.Windows.Forms.TextBox
    Friend WithEvents LabelXNomcon As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtNomcon As System.Windows.Forms.TextBox
    Friend WithEvents LabelXCarcon As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCarcon As System.Windows.Forms.TextBox
    Friend WithEvents LabelXEmacon As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtEmacon As System.Windows.Forms.TextBox
    Friend WithEvents LabelXCorreoDte As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCorreoDte As System.Windows.Forms.TextBox
    Friend WithEvents DgvSucursales As System.Windows.Forms.DataGridView
    Friend WithEvents DgvContactos As System.Windows.Forms.DataGridView
    Friend WithEvents BtnNuevo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnGrabar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnEliminar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnGrabarContacto As DevComponents.DotNetBar.ButtonX
End Class
