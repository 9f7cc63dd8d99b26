Namespace Redimensionar
    Public Class Redimensionar
        ''' <summary>
        ''' Scales the form, and with it its controls, down to fit a screen of anchoPantalla by
        ''' altoPantalla. A form that fits stays as designed. Scale works on the client area, so
        ''' the borders are kept out of the factor.
        ''' </summary>
        Public Sub CambiarTamaño(formulario As Form, ancho As Integer, alto As Integer, anchoPantalla As Integer, altoPantalla As Integer)
            Dim bordeAncho As Integer = ancho - formulario.ClientSize.Width
            Dim bordeAlto As Integer = alto - formulario.ClientSize.Height
            Dim factor As Single = Math.Min((anchoPantalla - bordeAncho) / (ancho - bordeAncho), (altoPantalla - bordeAlto) / (alto - bordeAlto))
            If factor < 1 Then formulario.Scale(New SizeF(factor, factor))
        End Sub
    End Class
End Namespace
