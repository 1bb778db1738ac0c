<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNumeroFactura
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmNumeroFactura))
        Me.TxtNumDocto = New System.Windows.Forms.TextBox()
        Me.BtnAceptar = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CmbCoddoc = New System.Windows.Forms.ComboBox()
        Me.Highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.SuspendLayout()
        '
        'TxtNumDocto
        '
        Me.TxtNumDocto.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Highlighter1.SetHighlightOnFocus(Me.TxtNumDocto, True)
        Me.TxtNumDocto.Location = New System.Drawing.Point(29, 45)
        Me.TxtNumDocto.Name = "TxtNumDocto"
        Me.TxtNumDocto.Size = New System.Drawing.Size(192, 29)
        Me.TxtNumDocto.TabIndex = 1
        Me.TxtNumDocto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnAceptar
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.BtnAceptar, True)
        Me.BtnAceptar.Location = New System.Drawing.Point(29, 82)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(230, 30)
        Me.BtnAceptar.TabIndex = 3
        Me.BtnAceptar.Text = "Aceptar"
        Me.BtnAceptar.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.Button1, True)
        Me.Button1.Image = My.Resources.Resources.Search
        Me.Button1.Location = New System.Drawing.Point(224, 44)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(35, 31)
        Me.Button1.TabIndex = 2
        Me.Button1.TabStop = False
        Me.Button1.UseVisualStyleBackColor = True
        '
        'CmbCoddoc
        '
        Me.CmbCoddoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCoddoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbCoddoc.FormattingEnabled = True
        Me.Highlighter1.SetHighlightOnFocus(Me.CmbCoddoc, True)
        Me.CmbCoddoc.Location = New System.Drawing.Point(29, 10)
        Me.CmbCoddoc.Name = "CmbCoddoc"
        Me.CmbCoddoc.Size = New System.Drawing.Size(230, 26)
        Me.CmbCoddoc.TabIndex = 0
        '
        'Highlighter1
        '
        Me.Highlighter1.ContainerControl = Me
        Me.Highlighter1.FocusHighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Orange
        Me.Highlighter1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        '
        'FrmNumeroFactura
        '
        Me.AcceptButton = Me.BtnAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 139)
        Me.ControlBox = False
        Me.Controls.Add(Me.CmbCoddoc)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.BtnAceptar)
        Me.Controls.Add(Me.TxtNumDocto)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmNumeroFactura"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Número Factura"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtNumDocto As TextBox
    Friend WithEvents BtnAceptar As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents CmbCoddoc As ComboBox
    Friend WithEvents Highlighter1 As DevComponents.DotNetBar.Validator.Highlighter
End Class
