<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelDetallesPago
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblCodVale = New System.Windows.Forms.Label()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtTarifa = New PrixusControles.PrixusRoundedButton()
        Me.txtPatente = New PrixusControles.PrixusRoundedButton()
        Me.txtIngreso = New PrixusControles.PrixusRoundedButton()
        Me.PrixusRoundedGroup1 = New PrixusControles.PrixusRoundedGroup()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtEstadiaHora = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtEstadiaMinutos = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.txtEstadiaSegundos = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PrixusRoundedGroup2 = New PrixusControles.PrixusRoundedGroup()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtTotalPagar = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.PrixusRoundedGroup1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.PrixusRoundedGroup2.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblCodVale, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PrixusRoundedGroup1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PrixusRoundedGroup2, 0, 3)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.Padding = New System.Windows.Forms.Padding(20)
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1012, 1103)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'lblCodVale
        '
        Me.lblCodVale.BackColor = System.Drawing.Color.Transparent
        Me.lblCodVale.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblCodVale.Font = New System.Drawing.Font("Roboto Black", 36.0!, System.Drawing.FontStyle.Bold)
        Me.lblCodVale.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.lblCodVale.Location = New System.Drawing.Point(23, 20)
        Me.lblCodVale.Name = "lblCodVale"
        Me.lblCodVale.Size = New System.Drawing.Size(966, 68)
        Me.lblCodVale.TabIndex = 2
        Me.lblCodVale.Text = "Ticket N° 123456"
        Me.lblCodVale.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.Controls.Add(Me.txtTarifa, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.txtPatente, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.txtIngreso, 1, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(23, 143)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(966, 225)
        Me.TableLayoutPanel3.TabIndex = 6
        '
        'txtTarifa
        '
        Me.txtTarifa.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTarifa.BackColor = System.Drawing.Color.White
        Me.txtTarifa.BackgroundColor = System.Drawing.Color.White
        Me.txtTarifa.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.txtTarifa.BorderRadius = 20
        Me.txtTarifa.BorderSize = 1
        Me.txtTarifa.FlatAppearance.BorderSize = 0
        Me.txtTarifa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtTarifa.Font = New System.Drawing.Font("Roboto", 20.0!, System.Drawing.FontStyle.Bold)
        Me.txtTarifa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.txtTarifa.Image = My.Resources.Resources.Icon_material_attach_money
        Me.txtTarifa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.txtTarifa.Location = New System.Drawing.Point(654, 0)
        Me.txtTarifa.Margin = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.txtTarifa.Name = "txtTarifa"
        Me.txtTarifa.Padding = New System.Windows.Forms.Padding(15)
        Me.txtTarifa.Size = New System.Drawing.Size(312, 225)
        Me.txtTarifa.TabIndex = 4
        Me.txtTarifa.Text = "$41 " & vbCrLf & "Por minuto"
        Me.txtTarifa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.txtTarifa.TextColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.txtTarifa.UseVisualStyleBackColor = False
        '
        'txtPatente
        '
        Me.txtPatente.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPatente.BackColor = System.Drawing.Color.White
        Me.txtPatente.BackgroundColor = System.Drawing.Color.White
        Me.txtPatente.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.txtPatente.BorderRadius = 20
        Me.txtPatente.BorderSize = 1
        Me.txtPatente.FlatAppearance.BorderSize = 0
        Me.txtPatente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtPatente.Font = New System.Drawing.Font("Roboto", 20.0!, System.Drawing.FontStyle.Bold)
        Me.txtPatente.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.txtPatente.Image = My.Resources.Resources.Icon_awesome_car
        Me.txtPatente.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.txtPatente.Location = New System.Drawing.Point(0, 0)
        Me.txtPatente.Margin = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.txtPatente.Name = "txtPatente"
        Me.txtPatente.Padding = New System.Windows.Forms.Padding(15)
        Me.txtPatente.Size = New System.Drawing.Size(312, 225)
        Me.txtPatente.TabIndex = 2
        Me.txtPatente.Text = "AAAA00" & vbCrLf & " "
        Me.txtPatente.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.txtPatente.TextColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.txtPatente.UseVisualStyleBackColor = False
        '
        'txtIngreso
        '
        Me.txtIngreso.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIngreso.BackColor = System.Drawing.Color.White
        Me.txtIngreso.BackgroundColor = System.Drawing.Color.White
        Me.txtIngreso.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.txtIngreso.BorderRadius = 20
        Me.txtIngreso.BorderSize = 1
        Me.txtIngreso.FlatAppearance.BorderSize = 0
        Me.txtIngreso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtIngreso.Font = New System.Drawing.Font("Roboto", 20.0!, System.Drawing.FontStyle.Bold)
        Me.txtIngreso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.txtIngreso.Image = My.Resources.Resources.Icon_material_access_time
        Me.txtIngreso.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.txtIngreso.Location = New System.Drawing.Point(327, 0)
        Me.txtIngreso.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.txtIngreso.Name = "txtIngreso"
        Me.txtIngreso.Padding = New System.Windows.Forms.Padding(15)
        Me.txtIngreso.Size = New System.Drawing.Size(312, 225)
        Me.txtIngreso.TabIndex = 3
        Me.txtIngreso.Text = "Ingreso" & vbCrLf & "8:00 AM"
        Me.txtIngreso.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.txtIngreso.TextColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.txtIngreso.UseVisualStyleBackColor = False
        '
        'PrixusRoundedGroup1
        '
        Me.PrixusRoundedGroup1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PrixusRoundedGroup1.BackColor = System.Drawing.Color.Transparent
        Me.PrixusRoundedGroup1.BackgroundColor = System.Drawing.Color.Transparent
        Me.PrixusRoundedGroup1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PrixusRoundedGroup1.BorderRadius = 25
        Me.PrixusRoundedGroup1.BorderSize = 1
        Me.PrixusRoundedGroup1.Controls.Add(Me.TableLayoutPanel4)
        Me.PrixusRoundedGroup1.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrixusRoundedGroup1.ForeColor = System.Drawing.Color.White
        Me.PrixusRoundedGroup1.Location = New System.Drawing.Point(89, 433)
        Me.PrixusRoundedGroup1.Name = "PrixusRoundedGroup1"
        Me.PrixusRoundedGroup1.Padding = New System.Windows.Forms.Padding(10)
        Me.PrixusRoundedGroup1.Size = New System.Drawing.Size(833, 275)
        Me.PrixusRoundedGroup1.TabIndex = 5
        Me.PrixusRoundedGroup1.TextColor = System.Drawing.Color.White
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel2, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(10, 10)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(813, 255)
        Me.TableLayoutPanel4.TabIndex = 3
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel3, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel5, 2, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 53)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(807, 199)
        Me.TableLayoutPanel2.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txtEstadiaHora)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(263, 193)
        Me.Panel2.TabIndex = 0
        '
        'txtEstadiaHora
        '
        Me.txtEstadiaHora.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEstadiaHora.Font = New System.Drawing.Font("Roboto Black", 50.0!, System.Drawing.FontStyle.Bold)
        Me.txtEstadiaHora.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.txtEstadiaHora.Location = New System.Drawing.Point(0, 0)
        Me.txtEstadiaHora.Name = "txtEstadiaHora"
        Me.txtEstadiaHora.Size = New System.Drawing.Size(263, 151)
        Me.txtEstadiaHora.TabIndex = 1
        Me.txtEstadiaHora.Text = "22"
        Me.txtEstadiaHora.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(0, 151)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(263, 42)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Horas"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtEstadiaMinutos)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(272, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(263, 193)
        Me.Panel3.TabIndex = 1
        '
        'txtEstadiaMinutos
        '
        Me.txtEstadiaMinutos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEstadiaMinutos.Font = New System.Drawing.Font("Roboto Black", 50.0!, System.Drawing.FontStyle.Bold)
        Me.txtEstadiaMinutos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.txtEstadiaMinutos.Location = New System.Drawing.Point(0, 0)
        Me.txtEstadiaMinutos.Name = "txtEstadiaMinutos"
        Me.txtEstadiaMinutos.Size = New System.Drawing.Size(263, 151)
        Me.txtEstadiaMinutos.TabIndex = 2
        Me.txtEstadiaMinutos.Text = "30"
        Me.txtEstadiaMinutos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(0, 151)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(263, 42)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Minutos"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.txtEstadiaSegundos)
        Me.Panel5.Controls.Add(Me.Label6)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(541, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(263, 193)
        Me.Panel5.TabIndex = 2
        '
        'txtEstadiaSegundos
        '
        Me.txtEstadiaSegundos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEstadiaSegundos.Font = New System.Drawing.Font("Roboto Black", 50.0!, System.Drawing.FontStyle.Bold)
        Me.txtEstadiaSegundos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.txtEstadiaSegundos.Location = New System.Drawing.Point(0, 0)
        Me.txtEstadiaSegundos.Name = "txtEstadiaSegundos"
        Me.txtEstadiaSegundos.Size = New System.Drawing.Size(263, 151)
        Me.txtEstadiaSegundos.TabIndex = 2
        Me.txtEstadiaSegundos.Text = "45"
        Me.txtEstadiaSegundos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label6
        '
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(0, 151)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(263, 42)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Segundos"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Roboto", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(263, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(286, 37)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Tiempo transcurrido"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'PrixusRoundedGroup2
        '
        Me.PrixusRoundedGroup2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PrixusRoundedGroup2.BackColor = System.Drawing.Color.Transparent
        Me.PrixusRoundedGroup2.BackgroundColor = System.Drawing.Color.Transparent
        Me.PrixusRoundedGroup2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PrixusRoundedGroup2.BorderRadius = 25
        Me.PrixusRoundedGroup2.BorderSize = 1
        Me.PrixusRoundedGroup2.Controls.Add(Me.TableLayoutPanel5)
        Me.PrixusRoundedGroup2.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrixusRoundedGroup2.ForeColor = System.Drawing.Color.White
        Me.PrixusRoundedGroup2.Location = New System.Drawing.Point(89, 817)
        Me.PrixusRoundedGroup2.Name = "PrixusRoundedGroup2"
        Me.PrixusRoundedGroup2.Padding = New System.Windows.Forms.Padding(10)
        Me.PrixusRoundedGroup2.Size = New System.Drawing.Size(833, 190)
        Me.PrixusRoundedGroup2.TabIndex = 5
        Me.PrixusRoundedGroup2.TextColor = System.Drawing.Color.White
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.txtTotalPagar, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.Label14, 0, 0)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(10, 10)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(813, 170)
        Me.TableLayoutPanel5.TabIndex = 4
        '
        'txtTotalPagar
        '
        Me.txtTotalPagar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTotalPagar.Font = New System.Drawing.Font("Roboto Black", 50.0!, System.Drawing.FontStyle.Bold)
        Me.txtTotalPagar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.txtTotalPagar.Location = New System.Drawing.Point(3, 50)
        Me.txtTotalPagar.Name = "txtTotalPagar"
        Me.txtTotalPagar.Size = New System.Drawing.Size(807, 120)
        Me.txtTotalPagar.TabIndex = 4
        Me.txtTotalPagar.Text = "$3.550"
        Me.txtTotalPagar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Roboto", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(311, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(190, 37)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "Total a pagar"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'PanelDetallesPago
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "PanelDetallesPago"
        Me.Size = New System.Drawing.Size(1012, 1103)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.PrixusRoundedGroup1.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.PrixusRoundedGroup2.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents lblCodVale As Label
    Friend WithEvents PrixusRoundedGroup1 As PrixusControles.PrixusRoundedGroup
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents txtPatente As PrixusControles.PrixusRoundedButton
    Friend WithEvents txtIngreso As PrixusControles.PrixusRoundedButton
    Friend WithEvents txtTarifa As PrixusControles.PrixusRoundedButton
    Friend WithEvents TableLayoutPanel4 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents txtEstadiaHora As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents txtEstadiaMinutos As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents txtEstadiaSegundos As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents PrixusRoundedGroup2 As PrixusControles.PrixusRoundedGroup
    Friend WithEvents TableLayoutPanel5 As TableLayoutPanel
    Friend WithEvents txtTotalPagar As Label
    Friend WithEvents Label14 As Label
End Class
