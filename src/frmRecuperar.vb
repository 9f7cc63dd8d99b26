''' <summary>
''' The dialog to recover a registration; it closes with its button.
''' </summary>
Public Class frmRecuperar
    Inherits Form
    Friend WithEvents cmd_Salir As New Button With {.Text = "Cerrar", .Location = New Point(12, 12), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "Recuperar registro"
        Controls.Add(cmd_Salir)
    End Sub
End Class
