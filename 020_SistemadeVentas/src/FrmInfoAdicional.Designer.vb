<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmInfoAdicional
    Inherits DevComponents.DotNetBar.OfficeForm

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
        Me.CmbComdes = New System.Windows.Forms.ComboBox()
        Me.TxtComuna = New System.Windows.Forms.TextBox()
        Me.TxtCiudad = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.CmbCiudes = New System.Windows.Forms.ComboBox()
        Me.TxtDigtra = New System.Windows.Forms.TextBox()
        Me.TxtPattra = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtRuttra = New System.Windows.Forms.TextBox()
        Me.CmbDirdes = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtComent10 = New System.Windows.Forms.TextBox()
        Me.TxtComent9 = New System.Windows.Forms.TextBox()
        Me.TxtComent8 = New System.Windows.Forms.TextBox()
        Me.TxtComent7 = New System.Windows.Forms.TextBox()
        Me.TxtComent6 = New System.Windows.Forms.TextBox()
        Me.TxtComent5 = New System.Windows.Forms.TextBox()
        Me.TxtComent4 = New System.Windows.Forms.TextBox()
        Me.TxtComent3 = New System.Windows.Forms.TextBox()
        Me.TxtComent2 = New System.Windows.Forms.TextBox()
        Me.TxtComent1 = New System.Windows.Forms.TextBox()
        Me.txtDigver = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtNomcte = New System.Windows.Forms.TextBox()
        Me.txtRutcte = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpFecVen = New System.Windows.Forms.DateTimePicker()
        Me.Lb_Fvto = New System.Windows.Forms.Label()
        Me.Lb_Local = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CmbCodcon = New System.Windows.Forms.ComboBox()
        Me.CmbCodSucCliente = New System.Windows.Forms.ComboBox()
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX()
        Me.TxtGircte = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'CmbComdes
        '
        Me.CmbComdes.FormattingEnabled = True
        Me.CmbComdes.Location = New System.Drawing.Point(712, 373)
        Me.CmbComdes.Margin = New System.Windows.Forms.Padding(4)
        Me.CmbComdes.Name = "CmbComdes"
        Me.CmbComdes.Size = New System.Drawing.Size(136, 24)
        Me.CmbComdes.TabIndex = 40
        Me.CmbComdes.TabStop = False
        Me.CmbComdes.Visible = False
        '
        'TxtComuna
        '
        Me.TxtComuna.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtComuna.Enabled = False
        Me.TxtComuna.Location = New System.Drawing.Point(84, 159)
        Me.TxtComuna.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtComuna.Name = "TxtComuna"
        Me.TxtComuna.Size = New System.Drawing.Size(413, 22)
        Me.TxtComuna.TabIndex = 10
        '
        'TxtCiudad
        '
        Me.TxtCiudad.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCiudad.Enabled = False
        Me.TxtCiudad.Location = New System.Drawing.Point(605, 159)
        Me.TxtCiudad.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCiudad.Name = "TxtCiudad"
        Me.TxtCiudad.Size = New System.Drawing.Size(413, 22)
        Me.TxtCiudad.TabIndex = 11
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(-87, 150)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(61, 16)
        Me.Label27.TabIndex = 22
        Me.Label27.Text = "Comuna"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(535, 162)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(53, 16)
        Me.Label21.TabIndex = 40
        Me.Label21.Text = "Ciudad"
        '
        'CmbCiudes
        '
        Me.CmbCiudes.FormattingEnabled = True
        Me.CmbCiudes.Location = New System.Drawing.Point(863, 373)
        Me.CmbCiudes.Margin = New System.Windows.Forms.Padding(4)
        Me.CmbCiudes.Name = "CmbCiudes"
        Me.CmbCiudes.Size = New System.Drawing.Size(136, 24)
        Me.CmbCiudes.TabIndex = 40
        Me.CmbCiudes.TabStop = False
        Me.CmbCiudes.Visible = False
        '
        'TxtDigtra
        '
        Me.TxtDigtra.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDigtra.Location = New System.Drawing.Point(489, 406)
        Me.TxtDigtra.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtDigtra.MaxLength = 1
        Me.TxtDigtra.Name = "TxtDigtra"
        Me.TxtDigtra.Size = New System.Drawing.Size(29, 22)
        Me.TxtDigtra.TabIndex = 40
        Me.TxtDigtra.TabStop = False
        '
        'TxtPattra
        '
        Me.TxtPattra.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPattra.Location = New System.Drawing.Point(132, 406)
        Me.TxtPattra.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtPattra.Name = "TxtPattra"
        Me.TxtPattra.Size = New System.Drawing.Size(100, 22)
        Me.TxtPattra.TabIndex = 40
        Me.TxtPattra.TabStop = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(261, 399)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(116, 39)
        Me.Label7.TabIndex = 40
        Me.Label7.Text = "Rut Transportista"
        '
        'TxtRuttra
        '
        Me.TxtRuttra.Location = New System.Drawing.Point(379, 406)
        Me.TxtRuttra.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtRuttra.Name = "TxtRuttra"
        Me.TxtRuttra.Size = New System.Drawing.Size(107, 22)
        Me.TxtRuttra.TabIndex = 40
        Me.TxtRuttra.TabStop = False
        Me.TxtRuttra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmbDirdes
        '
        Me.CmbDirdes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDirdes.FormattingEnabled = True
        Me.CmbDirdes.Location = New System.Drawing.Point(84, 126)
        Me.CmbDirdes.Margin = New System.Windows.Forms.Padding(4)
        Me.CmbDirdes.Name = "CmbDirdes"
        Me.CmbDirdes.Size = New System.Drawing.Size(934, 24)
        Me.CmbDirdes.TabIndex = 9
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(-87, 118)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(67, 16)
        Me.Label22.TabIndex = 20
        Me.Label22.Text = "Dirección"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(31, 396)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 39)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Patente Transportista"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 163)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 16)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "Comuna"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 132)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 16)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Dirección"
        '
        'TxtComent10
        '
        Me.TxtComent10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtComent10.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtComent10.Font = New System.Drawing.Font("Lucida Console", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtComent10.Location = New System.Drawing.Point(28, 586)
        Me.TxtComent10.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtComent10.Name = "TxtComent10"
        Me.TxtComent10.Size = New System.Drawing.Size(729, 17)
        Me.TxtComent10.TabIndex = 40
        Me.TxtComent10.TabStop = False
        Me.TxtComent10.WordWrap = False
        '
        'TxtComent9
        '
        Me.TxtComent9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtComent9.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtComent9.Font = New System.Drawing.Font("Lucida Console", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtComent9.Location = New System.Drawing.Point(28, 570)
        Me.TxtComent9.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtComent9.Name = "TxtComent9"
        Me.TxtComent9.Size = New System.Drawing.Size(729, 17)
        Me.TxtComent9.TabIndex = 40
        Me.TxtComent9.TabStop = False
        Me.TxtComent9.WordWrap = False
        '
        'TxtComent8
        '
        Me.TxtComent8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtComent8.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtComent8.Font = New System.Drawing.Font("Lucida Console", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtComent8.Location = New System.Drawing.Point(28, 554)
        Me.TxtComent8.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtComent8.Name = "TxtComent8"
        Me.TxtComent8.Size = New System.Drawing.Size(729, 17)
        Me.TxtComent8.TabIndex = 40
        Me.TxtComent8.TabStop = False
        Me.TxtComent8.WordWrap = False
        '
        'TxtComent7
        '
        Me.TxtComent7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtComent7.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtComent7.Font = New System.Drawing.Font("Lucida Console", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtComent7.Location = New System.Drawing.Point(28, 538)
        Me.TxtComent7.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtComent7.Name = "TxtComent7"
        Me.TxtComent7.Size = New System.Drawing.Size(729, 17)
        Me.TxtComent7.TabIndex = 40
        Me.TxtComent7.TabStop = False
        Me.TxtComent7.WordWrap = False
        '
        'TxtComent6
        '
        Me.TxtComent6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtComent6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtComent6.Font = New System.Drawing.Font("Lucida Console", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtComent6.Location = New System.Drawing.Point(28, 522)
        Me.TxtComent6.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtComent6.Name = "TxtComent6"
        Me.TxtComent6.Size = New System.Drawing.Size(729, 17)
        Me.TxtComent6.TabIndex = 40
        Me.TxtComent6.TabStop = False
        Me.TxtComent6.WordWrap = False
        '
        'TxtComent5
        '
        Me.TxtComent5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtComent5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtComent5.Font = New System.Drawing.Font("Lucida Console", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtComent5.Location = New System.Drawing.Point(28, 506)
        Me.TxtComent5.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtComent5.Name = "TxtComent5"
        Me.TxtComent5.Size = New System.Drawing.Size(729, 17)
        Me.TxtComent5.TabIndex = 40
        Me.TxtComent5.TabStop = False
        Me.TxtComent5.WordWrap = False
        '
        'TxtComent4
        '
        Me.TxtComent4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtComent4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtComent4.Font = New System.Drawing.Font("Lucida Console", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtComent4.Location = New System.Drawing.Point(28, 490)
        Me.TxtComent4.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtComent4.Name = "TxtComent4"
        Me.TxtComent4.Size = New System.Drawing.Size(729, 17)
        Me.TxtComent4.TabIndex = 40
        Me.TxtComent4.TabStop = False
        Me.TxtComent4.WordWrap = False
        '
        'TxtComent3
        '
        Me.TxtComent3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtComent3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtComent3.Font = New System.Drawing.Font("Lucida Console", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtComent3.Location = New System.Drawing.Point(28, 474)
        Me.TxtComent3.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtComent3.Name = "TxtComent3"
        Me.TxtComent3.Size = New System.Drawing.Size(729, 17)
        Me.TxtComent3.TabIndex = 40
        Me.TxtComent3.TabStop = False
        Me.TxtComent3.WordWrap = False
        '
        'TxtComent2
        '
        Me.TxtComent2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtComent2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtComent2.Font = New System.Drawing.Font("Lucida Console", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtComent2.Location = New System.Drawing.Point(28, 458)
        Me.TxtComent2.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtComent2.Name = "TxtComent2"
        Me.TxtComent2.Size = New System.Drawing.Size(729, 17)
        Me.TxtComent2.TabIndex = 40
        Me.TxtComent2.TabStop = False
        Me.TxtComent2.WordWrap = False
        '
        'TxtComent1
        '
        Me.TxtComent1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtComent1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtComent1.Font = New System.Drawing.Font("Lucida Console", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtComent1.ForeColor = System.Drawing.Color.Black
        Me.TxtComent1.Location = New System.Drawing.Point(28, 442)
        Me.TxtComent1.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtComent1.Name = "TxtComent1"
        Me.TxtComent1.Size = New System.Drawing.Size(729, 17)
        Me.TxtComent1.TabIndex = 40
        Me.TxtComent1.TabStop = False
        Me.TxtComent1.WordWrap = False
        '
        'txtDigver
        '
        '
        '
        '
        Me.txtDigver.Border.Class = "TextBoxBorder"
        Me.txtDigver.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDigver.ButtonCustom.Image = My.Resources.Resources.Search16
        Me.txtDigver.ButtonCustom.Visible = True
        Me.txtDigver.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDigver.Location = New System.Drawing.Point(222, 27)
        Me.txtDigver.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDigver.Name = "txtDigver"
        Me.txtDigver.ReadOnly = True
        Me.txtDigver.Size = New System.Drawing.Size(69, 24)
        Me.txtDigver.TabIndex = 3
        '
        'txtNomcte
        '
        Me.txtNomcte.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomcte.Location = New System.Drawing.Point(296, 28)
        Me.txtNomcte.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNomcte.MaxLength = 4
        Me.txtNomcte.Name = "txtNomcte"
        Me.txtNomcte.ReadOnly = True
        Me.txtNomcte.Size = New System.Drawing.Size(485, 23)
        Me.txtNomcte.TabIndex = 4
        Me.txtNomcte.TabStop = False
        '
        'txtRutcte
        '
        Me.txtRutcte.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRutcte.Location = New System.Drawing.Point(84, 28)
        Me.txtRutcte.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRutcte.MaxLength = 8
        Me.txtRutcte.Name = "txtRutcte"
        Me.txtRutcte.Size = New System.Drawing.Size(132, 23)
        Me.txtRutcte.TabIndex = 2
        Me.txtRutcte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 32)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 16)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "Cliente"
        '
        'dtpFecVen
        '
        Me.dtpFecVen.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFecVen.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFecVen.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecVen.Location = New System.Drawing.Point(894, 28)
        Me.dtpFecVen.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpFecVen.Name = "dtpFecVen"
        Me.dtpFecVen.Size = New System.Drawing.Size(125, 23)
        Me.dtpFecVen.TabIndex = 5
        '
        'Lb_Fvto
        '
        Me.Lb_Fvto.AutoSize = True
        Me.Lb_Fvto.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lb_Fvto.Location = New System.Drawing.Point(798, 32)
        Me.Lb_Fvto.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Lb_Fvto.Name = "Lb_Fvto"
        Me.Lb_Fvto.Size = New System.Drawing.Size(84, 16)
        Me.Lb_Fvto.TabIndex = 40
        Me.Lb_Fvto.Text = "Vencimiento"
        '
        'Lb_Local
        '
        Me.Lb_Local.AutoSize = True
        Me.Lb_Local.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lb_Local.Location = New System.Drawing.Point(6, 98)
        Me.Lb_Local.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Lb_Local.Name = "Lb_Local"
        Me.Lb_Local.Size = New System.Drawing.Size(63, 16)
        Me.Lb_Local.TabIndex = 40
        Me.Lb_Local.Text = "Sucursal"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(535, 97)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 16)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "Contacto"
        '
        'CmbCodcon
        '
        Me.CmbCodcon.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbCodcon.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCodcon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodcon.FormattingEnabled = True
        Me.CmbCodcon.Location = New System.Drawing.Point(605, 93)
        Me.CmbCodcon.Margin = New System.Windows.Forms.Padding(4)
        Me.CmbCodcon.Name = "CmbCodcon"
        Me.CmbCodcon.Size = New System.Drawing.Size(413, 24)
        Me.CmbCodcon.TabIndex = 8
        '
        'CmbCodSucCliente
        '
        Me.CmbCodSucCliente.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbCodSucCliente.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCodSucCliente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodSucCliente.FormattingEnabled = True
        Me.CmbCodSucCliente.Location = New System.Drawing.Point(84, 93)
        Me.CmbCodSucCliente.Margin = New System.Windows.Forms.Padding(4)
        Me.CmbCodSucCliente.Name = "CmbCodSucCliente"
        Me.CmbCodSucCliente.Size = New System.Drawing.Size(413, 24)
        Me.CmbCodSucCliente.TabIndex = 7
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX1.Location = New System.Drawing.Point(917, 198)
        Me.ButtonX1.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(100, 28)
        Me.ButtonX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.ButtonX1.TabIndex = 1
        Me.ButtonX1.Text = "ACEPTAR"
        '
        'ButtonX2
        '
        Me.ButtonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX2.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX2.Location = New System.Drawing.Point(809, 198)
        Me.ButtonX2.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Size = New System.Drawing.Size(100, 28)
        Me.ButtonX2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.ButtonX2.TabIndex = 0
        Me.ButtonX2.Text = "CANCELAR"
        '
        'TxtGircte
        '
        Me.TxtGircte.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtGircte.Location = New System.Drawing.Point(84, 62)
        Me.TxtGircte.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtGircte.MaxLength = 50
        Me.TxtGircte.Name = "TxtGircte"
        Me.TxtGircte.Size = New System.Drawing.Size(935, 22)
        Me.TxtGircte.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 67)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 16)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "Giro"
        '
        'FrmInfoAdicional
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1028, 231)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtGircte)
        Me.Controls.Add(Me.ButtonX2)
        Me.Controls.Add(Me.ButtonX1)
        Me.Controls.Add(Me.CmbCodSucCliente)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CmbCodcon)
        Me.Controls.Add(Me.Lb_Local)
        Me.Controls.Add(Me.dtpFecVen)
        Me.Controls.Add(Me.Lb_Fvto)
        Me.Controls.Add(Me.txtDigver)
        Me.Controls.Add(Me.txtNomcte)
        Me.Controls.Add(Me.txtRutcte)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtComent10)
        Me.Controls.Add(Me.TxtComent9)
        Me.Controls.Add(Me.TxtComent8)
        Me.Controls.Add(Me.TxtComent7)
        Me.Controls.Add(Me.TxtComent6)
        Me.Controls.Add(Me.TxtComent5)
        Me.Controls.Add(Me.TxtComent4)
        Me.Controls.Add(Me.TxtComent3)
        Me.Controls.Add(Me.TxtComent2)
        Me.Controls.Add(Me.TxtComent1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmbComdes)
        Me.Controls.Add(Me.TxtComuna)
        Me.Controls.Add(Me.TxtCiudad)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.CmbCiudes)
        Me.Controls.Add(Me.TxtDigtra)
        Me.Controls.Add(Me.TxtPattra)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtRuttra)
        Me.Controls.Add(Me.CmbDirdes)
        Me.Controls.Add(Me.Label22)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "FrmInfoAdicional"
        Me.Text = "Generación Factura Electronica"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmbComdes As Windows.Forms.ComboBox
    Friend WithEvents TxtComuna As Windows.Forms.TextBox
    Friend WithEvents TxtCiudad As Windows.Forms.TextBox
    Friend WithEvents Label27 As Windows.Forms.Label
    Friend WithEvents Label21 As Windows.Forms.Label
    Friend WithEvents CmbCiudes As Windows.Forms.ComboBox
    Friend WithEvents TxtDigtra As Windows.Forms.TextBox
    Friend WithEvents TxtPattra As Windows.Forms.TextBox
    Friend WithEvents Label7 As Windows.Forms.Label
    Friend WithEvents TxtRuttra As Windows.Forms.TextBox
    Friend WithEvents CmbDirdes As Windows.Forms.ComboBox
    Friend WithEvents Label22 As Windows.Forms.Label
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents TxtComent10 As Windows.Forms.TextBox
    Friend WithEvents TxtComent9 As Windows.Forms.TextBox
    Friend WithEvents TxtComent8 As Windows.Forms.TextBox
    Friend WithEvents TxtComent7 As Windows.Forms.TextBox
    Friend WithEvents TxtComent6 As Windows.Forms.TextBox
    Friend WithEvents TxtComent5 As Windows.Forms.TextBox
    Friend WithEvents TxtComent4 As Windows.Forms.TextBox
    Friend WithEvents TxtComent3 As Windows.Forms.TextBox
    Friend WithEvents TxtComent2 As Windows.Forms.TextBox
    Friend WithEvents TxtComent1 As Windows.Forms.TextBox
    Friend WithEvents txtDigver As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtNomcte As Windows.Forms.TextBox
    Friend WithEvents txtRutcte As Windows.Forms.TextBox
    Friend WithEvents Label4 As Windows.Forms.Label
    Friend WithEvents dtpFecVen As Windows.Forms.DateTimePicker
    Friend WithEvents Lb_Fvto As Windows.Forms.Label
    Friend WithEvents Lb_Local As Windows.Forms.Label
    Friend WithEvents Label5 As Windows.Forms.Label
    Friend WithEvents CmbCodcon As Windows.Forms.ComboBox
    Friend WithEvents CmbCodSucCliente As Windows.Forms.ComboBox
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TxtGircte As Windows.Forms.TextBox
    Friend WithEvents Label6 As Windows.Forms.Label
End Class
