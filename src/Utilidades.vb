Imports System.Data.OleDb
Imports Microsoft.Win32

Namespace Utilidades
    ''' <summary>
    ''' The installation's licence data: its row of the table Instalacion (by product key), the
    ''' activations stored in Registro, and the registry mark of an activation.
    ''' </summary>
    Public Class Utilidades
        Private ReadOnly conexion As OleDbConnection
        Private ReadOnly claveRegistro As String

        ''' <summary>The installation ID that ValidarLic checks against.</summary>
        Public Property NumId As String = ""

        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, claveRegistro As String, rutaPrograma As String)
            Me.conexion = conexion
            Me.claveRegistro = claveRegistro
        End Sub

        ''' <summary>One column of the installation's row, Nothing when there is no row.</summary>
        Friend Function LeerInstalacion(columna As String) As Object
            Dim comando As New OleDbCommand("SELECT " & columna & " FROM Instalacion WHERE clave = ?", conexion)
            comando.Parameters.AddWithValue("@clave", claveRegistro)
            Dim valor As Object = comando.ExecuteScalar()
            comando.Dispose()
            Return valor
        End Function

        Public Function ObtenerTipoLic() As String
            Return CStr(LeerInstalacion("tipo_licencia"))
        End Function

        Public Function ObtenerEmpeceComo() As Boolean
            Return CBool(LeerInstalacion("empece_como"))
        End Function

        Public Function ObtenerFechaCaducidad() As Date
            Return CDate(LeerInstalacion("fecha_caducidad"))
        End Function

        ''' <summary>Stores an activation under nombre: the code with separators and the bare number.</summary>
        Public Sub RegOk(codigo As String, nombre As String, numero As String)
            Dim comando As New OleDbCommand("INSERT INTO Registro (clave, nombre, codigo, numero) VALUES (?, ?, ?, ?)", conexion)
            comando.Parameters.AddWithValue("@clave", claveRegistro)
            comando.Parameters.AddWithValue("@nombre", nombre)
            comando.Parameters.AddWithValue("@codigo", codigo)
            comando.Parameters.AddWithValue("@numero", numero)
            comando.ExecuteNonQuery()
            comando.Dispose()
        End Sub

        ''' <summary>Marks the activation in the registry, under the product's key.</summary>
        Public Sub RegOkWin()
            Using clave As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\" & claveRegistro)
                clave.SetValue("Registrado", Date.Now.ToString("yyyy-MM-dd"))
            End Using
        End Sub

        ''' <summary>Shifts each character of texto by the matching character of clave, over the digits and letters.</summary>
        Public Function Crypt(texto As String, clave As String) As String
            Const alfabeto As String = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ"
            Dim resultado As New Text.StringBuilder()
            For i As Integer = 0 To texto.Length - 1
                Dim posicion As Integer = alfabeto.IndexOf(Char.ToUpperInvariant(texto(i)))
                If posicion < 0 Then
                    resultado.Append(texto(i))
                Else
                    resultado.Append(alfabeto((posicion + AscW(clave(i Mod clave.Length))) Mod alfabeto.Length))
                End If
            Next
            Return resultado.ToString()
        End Function

        ''' <summary>n digits derived from texto and NumId.</summary>
        Public Function Cifras(texto As String, n As Integer) As String
            Dim suma As Long = 0
            For Each c As Char In texto & NumId
                suma = (suma * 31 + AscW(c)) Mod 1000000007
            Next
            Return (suma Mod CLng(10 ^ n)).ToString().PadLeft(n, "0"c)
        End Function
    End Class
End Namespace
