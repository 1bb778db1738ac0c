''' <summary>
''' Exposes the text of a title label and a message label as Titulo and Mensaje. The constructor
''' assigns the control name, and Inicializar makes the panel fill its parent and then sets or
''' clears both texts. Hide(Boolean) switches visibility and records the state in IsHide.
''' </summary>
Public Class PanelOperacionTbk
    Public Property Titulo As String
        Get
            Return Me.lblTitulo.Text
        End Get
        Set(value As String)
            Me.lblTitulo.Text = value
        End Set
    End Property
    Public Property Mensaje As String
        Get
            Return Me.lblMensaje.Text
        End Get
        Set(value As String)
            Me.lblMensaje.Text = value
        End Set
    End Property

    Public Property IsHide As Boolean = False


    Public Sub New(name As String)

        ' This call is required by the designer.
        Me.InitializeComponent()
        Me.Name = name
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' With no arguments, both texts become empty strings, which leaves a blank panel filling its
    ''' container.
    ''' </summary>
    Public Sub Inicializar()
        Me.Dock = DockStyle.Fill
        Me.Dock = DockStyle.Fill
        Me.Titulo = ""
        Me.Mensaje = ""
    End Sub
    Public Sub Inicializar(Titulo As String, Mensaje As String)
        Me.Dock = DockStyle.Fill
        Me.Dock = DockStyle.Fill
        Me.Titulo = Titulo
        Me.Mensaje = Mensaje
    End Sub
    Public Overloads Sub Hide(bool As Boolean)
        If bool Then
            Me.Hide()
        Else
            Me.Show()
        End If
        ' Set after the visibility change. Direct calls to Show or the parameterless Hide leave
        ' this flag unchanged.
        Me.IsHide = bool
    End Sub
End Class
