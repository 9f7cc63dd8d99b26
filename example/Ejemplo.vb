Imports App.Helpers
Imports msFileData

''' <summary>
''' The host's part: opens the installation's database for a data folder (the first argument,
''' by default "datos"), opens frm_Registro on it and prints how the dialog closed.
''' </summary>
Module Ejemplo
    Sub Main(args As String())
        Dim carpeta As String = Path.GetFullPath(If(args.Length > 0, args(0), "datos"))
        Dim disco As String = Path.GetDirectoryName(carpeta) & Path.DirectorySeparatorChar
        Dim proc As String = Path.GetFileName(carpeta) & Path.DirectorySeparatorChar
        AppSettings.funcion = disco & proc
        AppSettings.traer_conexion(AppSettings.conexion)
        Dim registro As New frm_Registro(AppSettings.conexion, disco, proc)
        Console.WriteLine(registro.ShowDialog().ToString())
    End Sub
End Module
