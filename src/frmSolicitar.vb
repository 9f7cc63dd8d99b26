''' <summary>
''' The dialog that asks for a registration code: it shows the text it is given and closes
''' with its button.
''' </summary>
Public Class frmSolicitar
    Inherits Form
    Friend WithEvents lblTexto As New Label With {.Location = New Point(12, 12), .AutoSize = True}
    Friend WithEvents cmd_Salir As New Button With {.Text = "Cerrar", .Location = New Point(12, 48), .DialogResult = DialogResult.Cancel}

    Public Sub New(texto As String)
        Text = "Solicitar código de registro"
        lblTexto.Text = texto
        Controls.Add(lblTexto)
        Controls.Add(cmd_Salir)
    End Sub
End Class
