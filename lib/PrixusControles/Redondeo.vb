''' <summary>
''' Dibujo común de los controles redondeados: el contorno con esquinas de radio dado, la región
''' que recorta el control a ese contorno y el borde.
''' </summary>
Friend Module Redondeo

    Friend Function Contorno(rect As RectangleF, radio As Single) As GraphicsPath
        Dim camino As New GraphicsPath()
        Dim d As Single = Math.Max(1.0F, Math.Min(radio * 2, Math.Min(rect.Width, rect.Height)))
        camino.StartFigure()
        camino.AddArc(rect.X, rect.Y, d, d, 180, 90)
        camino.AddArc(rect.Right - d, rect.Y, d, d, 270, 90)
        camino.AddArc(rect.Right - d, rect.Bottom - d, d, d, 0, 90)
        camino.AddArc(rect.X, rect.Bottom - d, d, d, 90, 90)
        camino.CloseFigure()
        Return camino
    End Function

    ''' <summary>Recorta el control a su contorno redondeado (o lo deja rectangular si radio es 0).</summary>
    Friend Sub Recortar(control As Control, radio As Integer)
        If control.Width <= 0 OrElse control.Height <= 0 Then Return
        If radio > 0 Then
            Using camino = Contorno(New RectangleF(0, 0, control.Width, control.Height), radio)
                control.Region = New Region(camino)
            End Using
        Else
            control.Region = Nothing
        End If
    End Sub

    ''' <summary>Dibuja el borde de grosor dado siguiendo el contorno redondeado.</summary>
    Friend Sub DibujarBorde(control As Control, g As Graphics, radio As Integer, grosor As Integer, color As Color)
        If grosor <= 0 Then Return
        g.SmoothingMode = SmoothingMode.AntiAlias
        Dim mitad As Single = grosor / 2.0F
        Dim rect As New RectangleF(mitad, mitad, control.Width - grosor, control.Height - grosor)
        Using camino = Contorno(rect, Math.Max(0, radio - mitad)), lapiz As New Pen(color, grosor)
            g.DrawPath(lapiz, camino)
        End Using
    End Sub

    ''' <summary>Rellena el contorno redondeado con el color dado.</summary>
    Friend Sub Rellenar(control As Control, g As Graphics, radio As Integer, color As Color)
        g.SmoothingMode = SmoothingMode.AntiAlias
        Using camino = Contorno(New RectangleF(0, 0, control.Width, control.Height), radio), brocha As New SolidBrush(color)
            g.FillPath(brocha, camino)
        End Using
    End Sub

End Module
