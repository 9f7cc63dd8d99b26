Imports System.Data.OleDb
Imports System.IO

Namespace Global.App.Helpers
    ''' <summary>
    ''' Shared state of the installation: every frm_Registro constructor writes it, and the rest of
    ''' the library reads it. A host may overwrite claveRegistro and id_funcion.
    ''' </summary>
    Public Class AppSettings
        Public Shared conexion As OleDbConnection
        Public Shared disco As String = ""
        Public Shared proc As String = ""
        Public Shared procAzure As String = ""
        Public Shared funcion As String = ""
        Public Shared claveRegistro As String = "msFileData"
        Public Shared id_funcion As Integer

        ''' <summary>
        ''' Opens the local database of the installation in the folder funcion and hands it back open.
        ''' </summary>
        Public Shared Sub traer_conexion(ByRef conexion As OleDbConnection)
            conexion = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Path.Combine(funcion, "msFileData.mdb"))
            conexion.Open()
        End Sub

        ''' <summary>
        ''' The installation ID stored for the product key claveRegistro.
        ''' </summary>
        Public Shared Function LeerClaveCad(claveRegistro As String, disco As String, proc As String, conexion As OleDbConnection) As String
            Return CStr(New Global.msFileData.Utilidades.Utilidades(conexion, disco, proc, claveRegistro, "").LeerInstalacion("id_instalacion"))
        End Function

        ''' <summary>
        ''' The company name, the one line of empresa.txt in the installation's folder; empty when there is none.
        ''' </summary>
        Public Shared Function ObtenerTitulo(ruta As String) As String
            Dim fichero As String = Path.Combine(ruta, "empresa.txt")
            If File.Exists(fichero) Then Return File.ReadAllText(fichero).Trim()
            Return ""
        End Function

        Public Shared Function HayConexionInternet() As Boolean
            Return Global.msFileData.My.Computer.Network.IsAvailable
        End Function
    End Class
End Namespace
