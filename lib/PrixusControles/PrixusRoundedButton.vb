''' <summary>
''' Botón plano con esquinas redondeadas (BorderRadius), borde opcional (BorderSize, BorderColor).
''' BackgroundColor y TextColor son el color de fondo y de texto del botón.
''' </summary>
Public Class PrixusRoundedButton
    Inherits Button

    ''' <summary>
    ''' With the default of 0, DibujarBorde returns without drawing, so there is no border until
    ''' BorderSize is set.
    ''' </summary>
    Private _borderSize As Integer = 0
    Private _borderRadius As Integer = 20
    Private _borderColor As Color = Color.Gray

    Public Sub New()
        ' Flat style with a zero FlatAppearance border removes the standard frame, so the only
        ' border is the one drawn in OnPaint.
        FlatStyle = FlatStyle.Flat
        FlatAppearance.BorderSize = 0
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
            ' Reclips at once. For example, radius 20 on a 30-pixel-high button gives arcs of
            ' diameter min(40, 30) = 30, so the ends become semicircles. A radius of 0 or less
            ' removes the region.
            _borderRadius = value
            Recortar(Me, _borderRadius)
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

    ''' <summary>
    ''' Alias of BackColor, as TextColor is of ForeColor; neither keeps its own state.
    ''' </summary>
    <Category("Apariencia redondeada")>
    Public Property BackgroundColor As Color
        Get
            Return BackColor
        End Get
        Set(value As Color)
            BackColor = value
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
    ''' The region is sized in fixed pixels, so it must be rebuilt on every resize; Recortar skips
    ''' sizes of zero or less.
    ''' </summary>
    Protected Overrides Sub OnSizeChanged(e As EventArgs)
        MyBase.OnSizeChanged(e)
        Recortar(Me, _borderRadius)
    End Sub

    ''' <summary>
    ''' The border is drawn after the base paint, so it lies over the button face.
    ''' </summary>
    Protected Overrides Sub OnPaint(pevent As PaintEventArgs)
        MyBase.OnPaint(pevent)
        DibujarBorde(Me, pevent.Graphics, _borderRadius, _borderSize, _borderColor)
    End Sub

End Class
