' STAND-IN for the hidden string table. It decodes nothing: each token comes back as a neutral
' placeholder, its own number as text (never empty).
Namespace Global.App.Helpers
    Public Class StringTable
        Public Shared Function TraducToken(n As Integer) As String
            Return n.ToString()
        End Function
    End Class
End Namespace
