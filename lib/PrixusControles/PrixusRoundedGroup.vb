''' <summary>
''' Panel contenedor con esquinas redondeadas: fondo BackgroundColor, borde BorderSize/BorderColor
''' y radio BorderRadius. TextColor es el color de texto de lo que contiene.
''' </summary>
Public Class PrixusRoundedGroup
    Inherits Panel

    ''' <summary>
    ''' Defaults to 1, so the group shows a gray border unless it is set to 0.
    ''' </summary>
    Private _borderSize As Integer = 1
    Private _borderRadius As Integer = 20
    Private _borderColor As Color = Color.Gray
    Private _backgroundColor As Color = Color.White

    Public Sub New()
        ' ResizeRedraw repaints the whole panel on resize so the contour follows the new size, and
        ' double buffering avoids flicker while painting.
        SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
    End Sub

    <Category("Apariencia redondeada")>
    Public Property BorderSize As Integer
        Get
            Return _borderSize
        End Get
        Set(value As Integer)
            _borderSize = value
            Invalidate()
        End Set
    End Property

    <Category("Apariencia redondeada")>
    Public Property BorderRadius As Integer
        Get
            Return _borderRadius
        End Get
        Set(value As Integer)
            ' No clipping region here, unlike the button: the radius only shapes the fill and
            ' border, and the corners outside show BackColor.
            _borderRadius = value
            Invalidate()
        End Set
    End Property

    <Category("Apariencia redondeada")>
    Public Property BorderColor As Color
        Get
            Return _borderColor
        End Get
        Set(value As Color)
            _borderColor = value
            Invalidate()
        End Set
    End Property

    ''' <summary>Color del interior redondeado; fuera de las esquinas se ve BackColor.</summary>
    <Category("Apariencia redondeada")>
    Public Property BackgroundColor As Color
        Get
            Return _backgroundColor
        End Get
        Set(value As Color)
            _backgroundColor = value
            Invalidate()
        End Set
    End Property

    <Category("Apariencia redondeada")>
    Public Property TextColor As Color
        Get
            Return ForeColor
        End Get
        Set(value As Color)
            ForeColor = value
        End Set
    End Property

    ''' <summary>
    ''' Order matters: base paint with BackColor, then the rounded fill, then the border over it.
    ''' Filling last would cover the border. With radius 0, Contorno still uses a 1-pixel arc
    ''' diameter, so the corners are square in effect.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Rellenar(Me, e.Graphics, _borderRadius, _backgroundColor)
        DibujarBorde(Me, e.Graphics, _borderRadius, _borderSize, _borderColor)
    End Sub

End Class
