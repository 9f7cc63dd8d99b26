Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: an installation made from the schema, opened as a host opens it, and a
''' way through the dialogs that a click opens.
''' </summary>
Public MustInherit Class Instalacion
    Implements IDisposable
    Protected Const Id As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789abcdefghi"
    Protected carpeta As String
    Protected registro As frm_Registro

    ''' <summary>
    ''' Makes the folder, its database from the schema with the row of product key clave, and
    ''' opens that database through AppSettings as a host does.
    ''' </summary>
    Protected Sub Crear(clave As String, tipo As String, Optional carpeta As String = Nothing)
        Me.carpeta = If(carpeta, Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(Me.carpeta)
        Ejecutar(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "msFileData.sql")) &
                 "INSERT INTO Instalacion VALUES (@clave, @id, @tipo, 1, '2027-06-30')", clave, tipo)
        AppSettings.claveRegistro = clave
        AppSettings.funcion = Me.carpeta
        AppSettings.traer_conexion(AppSettings.conexion)
    End Sub

    ''' <summary>Runs sql on the installation's database, apart from the library, with @clave, @id and @tipo.</summary>
    Protected Function Ejecutar(sql As String, Optional clave As String = "", Optional tipo As String = "") As Object
        Using db As New SqliteConnection("Data Source=" & carpeta & "msFileData.mdb")
            db.Open()
            Using comando As New SqliteCommand(sql, db)
                comando.Parameters.AddWithValue("@clave", clave)
                comando.Parameters.AddWithValue("@id", Id)
                comando.Parameters.AddWithValue("@tipo", tipo)
                Return comando.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Opens the dialog for the installation as the host does, and shows it.</summary>
    Protected Sub Abrir()
        registro = New frm_Registro(AppSettings.conexion, carpeta, "")
        registro.Show()
        Esperar()
    End Sub

    Protected Shared Sub Esperar()
        For i As Integer = 1 To 15
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
    End Sub

    ''' <summary>
    ''' Clicks boton and closes the modal window that the click opens with that window's own
    ''' button; returns the window, or Nothing when none opened.
    ''' </summary>
    Protected Shared Function CerrarLaVentanaDe(boton As Button) As Form
        Dim ventana As Form = Nothing
        Dim reloj As New Timer With {.Interval = 100}
        AddHandler reloj.Tick, Sub()
                                   ventana = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                                   If ventana Is Nothing Then Return
                                   reloj.Stop()
                                   ventana.Controls.OfType(Of Button)().First().PerformClick()
                               End Sub
        reloj.Start()
        boton.PerformClick()
        reloj.Stop()
        Return ventana
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If registro IsNot Nothing Then registro.Dispose()
        If AppSettings.conexion IsNot Nothing Then AppSettings.conexion.Close()
        AppSettings.claveRegistro = "msFileData"
    End Sub
End Class
