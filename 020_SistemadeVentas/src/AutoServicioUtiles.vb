''' <summary>
''' Drawing helpers of the self-service kiosk.
''' </summary>
Public Class AutoServicioUtiles

    ''' <summary>
    ''' A copy of the image drawn with the given opacity (0 transparent, 1 opaque).
    ''' </summary>
    Public Function ChangeImageOpacity(ByVal imagen As Image, ByVal opacidad As Single) As Image
        Dim bmp As New Bitmap(imagen.Width, imagen.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            Dim matriz As New Imaging.ColorMatrix With {.Matrix33 = opacidad}
            Using atributos As New Imaging.ImageAttributes
                atributos.SetColorMatrix(matriz, Imaging.ColorMatrixFlag.Default, Imaging.ColorAdjustType.Bitmap)
                g.DrawImage(imagen, New Rectangle(0, 0, bmp.Width, bmp.Height), 0, 0, imagen.Width, imagen.Height, GraphicsUnit.Pixel, atributos)
            End Using
        End Using
        Return bmp
    End Function

End Class
