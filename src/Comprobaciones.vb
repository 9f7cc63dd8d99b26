Namespace Comprobaciones
    Public Class Comprobaciones
        ''' <summary>
        ''' A digit or a control key (Backspace) comes back as it is; any other key comes back as
        ''' Nothing (character 0), which a text box does not insert.
        ''' </summary>
        Public Function textoSoloNumeros(c As Char) As Char
            If Char.IsDigit(c) Or Char.IsControl(c) Then Return c
            Return Nothing
        End Function
    End Class
End Namespace
