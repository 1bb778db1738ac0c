<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AyuListaPreciosInf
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
        Me.GrpParametros = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LblLista = New DevComponents.DotNetBar.LabelX()
        Me.CmbLista = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LblFamilia = New DevComponents.DotNetBar.LabelX()
        Me.TxtFamilia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtSubFamilia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnImprimir = New DevComponents.DotNetBar.ButtonX()
        Me.GrpParametros.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrpParametros
        '
        Me.GrpParametros.CanvasColor = System.Drawing.SystemColors.Control
        Me.GrpParametros.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GrpParametros.Controls.Add(Me.LblLista)
        Me.GrpParametros.Controls.Add(Me.CmbLista)
        Me.GrpParametros.Controls.Add(Me.LblFamilia)
        Me.GrpParametros.Controls.Add(Me.TxtFamilia)
        Me.GrpParametros.Controls.Add(Me.TxtSubFamilia)
        Me.GrpParametros.Location = New System.Drawing.Point(12, 12)
        Me.GrpParametros.Name = "GrpParametros"
        Me.GrpParametros.Size = New System.Drawing.Size(336, 80)
        Me.GrpParametros.TabIndex = 0
        Me.GrpParametros.Text = "Parametros del Informe"
        '
        'LblLista
        '
        Me.LblLista.BackColor = System.Drawing.Color.Transparent
        Me.LblLista.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblLista.Location = New System.Drawing.Point(15, 10)
        Me.LblLista.Name = "LblLista"
        Me.LblLista.Size = New System.Drawing.Size(100, 23)
        Me.LblLista.TabIndex = 0
        Me.LblLista.Text = "Lista"
        '
        'CmbLista
        '
        Me.CmbLista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbLista.Location = New System.Drawing.Point(130, 12)
        Me.CmbLista.Name = "CmbLista"
        Me.CmbLista.Size = New System.Drawing.Size(180, 21)
        Me.CmbLista.TabIndex = 1
        '
        'LblFamilia
        '
        Me.LblFamilia.BackColor = System.Drawing.Color.Transparent
        Me.LblFamilia.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblFamilia.Location = New System.Drawing.Point(15, 40)
        Me.LblFamilia.Name = "LblFamilia"
        Me.LblFamilia.Size = New System.Drawing.Size(110, 23)
        Me.LblFamilia.TabIndex = 2
        Me.LblFamilia.Text = "Familia / Sub (F4)"
        '
        'TxtFamilia
        '
        Me.TxtFamilia.Location = New System.Drawing.Point(130, 42)
        Me.TxtFamilia.Name = "TxtFamilia"
        Me.TxtFamilia.Size = New System.Drawing.Size(60, 20)
        Me.TxtFamilia.TabIndex = 3
        '
        'TxtSubFamilia
        '
        Me.TxtSubFamilia.Location = New System.Drawing.Point(195, 42)
        Me.TxtSubFamilia.Name = "TxtSubFamilia"
        Me.TxtSubFamilia.Size = New System.Drawing.Size(60, 20)
        Me.TxtSubFamilia.TabIndex = 4
        '
        'BtnImprimir
        '
        Me.BtnImprimir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnImprimir.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.BtnImprimir.Location = New System.Drawing.Point(252, 98)
        Me.BtnImprimir.Name = "BtnImprimir"
        Me.BtnImprimir.Size = New System.Drawing.Size(96, 30)
        Me.BtnImprimir.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnImprimir.TabIndex = 1
        Me.BtnImprimir.Text = "Imprimir"
        '
        'AyuListaPreciosInf
        '
        Me.AcceptButton = Me.BtnImprimir
        Me.ClientSize = New System.Drawing.Size(360, 166)
        Me.Controls.Add(Me.BtnImprimir)
        Me.Controls.Add(Me.GrpParametros)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AyuListaPreciosInf"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Informe de Listas de Precios"
        Me.GrpParametros.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GrpParametros As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LblLista As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbLista As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LblFamilia As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtFamilia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TxtSubFamilia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnImprimir As DevComponents.DotNetBar.ButtonX
End Class
