<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTresUno
    Inherits System.Windows.Forms.Form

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
        Me.TableLayoutPanelRoot = New System.Windows.Forms.TableLayoutPanel()
        Me.paEntrada = New System.Windows.Forms.Panel()
        Me.paSalida = New System.Windows.Forms.Panel()
        Me.paSumario = New System.Windows.Forms.Panel()
        Me.TableLayoutPanelRoot.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanelRoot
        '
        Me.TableLayoutPanelRoot.ColumnCount = 1
        Me.TableLayoutPanelRoot.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelRoot.Controls.Add(Me.paEntrada, 0, 0)
        Me.TableLayoutPanelRoot.Controls.Add(Me.paSalida, 0, 1)
        Me.TableLayoutPanelRoot.Controls.Add(Me.paSumario, 0, 2)
        Me.TableLayoutPanelRoot.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelRoot.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelRoot.Name = "TableLayoutPanelRoot"
        Me.TableLayoutPanelRoot.RowCount = 3
        Me.TableLayoutPanelRoot.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.TableLayoutPanelRoot.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 343.0!))
        Me.TableLayoutPanelRoot.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelRoot.Size = New System.Drawing.Size(374, 769)
        Me.TableLayoutPanelRoot.TabIndex = 0
        '
        'paEntrada
        '
        Me.paEntrada.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paEntrada.Location = New System.Drawing.Point(3, 3)
        Me.paEntrada.Name = "paEntrada"
        Me.paEntrada.Size = New System.Drawing.Size(368, 244)
        Me.paEntrada.TabIndex = 0
        '
        'paSalida
        '
        Me.paSalida.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paSalida.Location = New System.Drawing.Point(3, 253)
        Me.paSalida.Name = "paSalida"
        Me.paSalida.Size = New System.Drawing.Size(368, 337)
        Me.paSalida.TabIndex = 1
        '
        'paSumario
        '
        Me.paSumario.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paSumario.Location = New System.Drawing.Point(3, 596)
        Me.paSumario.Name = "paSumario"
        Me.paSumario.Size = New System.Drawing.Size(368, 257)
        Me.paSumario.TabIndex = 2
        '
        'FrmTresUno
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(374, 769)
        Me.Controls.Add(Me.TableLayoutPanelRoot)
        Me.Name = "FrmTresUno"
        Me.ShowIcon = False
        Me.Text = "Operaciones de estacionamiento"
        Me.TableLayoutPanelRoot.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanelRoot As TableLayoutPanel
    Friend WithEvents paEntrada As Panel
    Friend WithEvents paSalida As Panel
    Friend WithEvents paSumario As Panel
End Class
