' STAND-IN for the maker's licence verifier, which is not part of this project and whose
' algorithm can't be had. It always refuses: no code passes the licence check here.
Public Class msDisplayOne
    Public Function Comprobacion(id As String, numero As String) As Boolean
        Return False
    End Function
End Class
