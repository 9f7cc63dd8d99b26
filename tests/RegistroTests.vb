Imports Microsoft.Win32
Imports Mono.Data.Sqlite

''' <summary>
''' Each test builds its own installation with Crear, then checks how frm_Registro reads it. The
''' 45-character ID is shown as pieces of 20, 20 and 5 joined by a separator, and the line from
''' empresa.txt ends the title. Which buttons appear depends on the product key and licence type,
''' and the parameterless constructor opens AppSettings.conexion itself. Other tests type into the
''' five boxes with real clicks and keystrokes, and check that an incomplete or refused code leaves
''' Registro empty. They also check how Utilidades stores an activation in the table and the
''' registry, and that exiting closes with Cancel.
''' </summary>
Public Class RegistroTests
    Inherits Instalacion

    <Fact> Sub ElAnfitrionAbreElDialogoConElIdEnTrozos()
        Crear("msFileData", "1")
        File.WriteAllText(carpeta & "empresa.txt", "Talleres Ruiz" & vbCrLf)
        Abrir()
        Dim separador As String = StringTable.TraducToken(12218)
        Assert.Contains(Id.Substring(0, 20) & separador & Id.Substring(20, 20) & separador & Id.Substring(40), registro.lblId.Text)
        Assert.EndsWith("Talleres Ruiz", registro.lblTitulo.Text)
        Assert.True(registro.cmdYoutube.Visible)
        Assert.False(registro.cmdAyuda.Visible)
        Assert.False(registro.cmdRecuperacion.Visible)
        Assert.True(registro.Width <= Screen.PrimaryScreen.WorkingArea.Width)
    End Sub

    <Fact> Sub LaClaveDeAyudaYUnTipoDeRecuperacionMuestranSusBotones()
        Crear(StringTable.TraducToken(10151), StringTable.TraducToken(10387))
        registro = New frm_Registro(AppSettings.conexion, carpeta, "", "azure")
        registro.Show()
        Assert.Equal("azure", AppSettings.procAzure)
        Assert.True(registro.cmdAyuda.Visible)
        Assert.False(registro.cmdYoutube.Visible)
        Assert.True(registro.cmdRecuperacion.Visible)
    End Sub

    <Fact> Sub SinArgumentosTomaLasRutasYLaConexionDeLaAplicacion()
        Dim actual As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Try
            Crear("msFileData", "1", StringTable.TraducToken(12137) & StringTable.TraducToken(12158))
            AppSettings.conexion.Close()
            registro = New frm_Registro()
            registro.Show()
            Assert.Equal(ConnectionState.Open, AppSettings.conexion.State)
            Assert.Contains(Id.Substring(0, 20), registro.lblId.Text)
        Finally
            Environment.CurrentDirectory = actual
        End Try
    End Sub

    <Fact> Sub LasCasillasAdmitenSoloCifrasYPasanALaSiguiente()
        Crear("msFileData", "1")
        Abrir()
        Dim esquina As Point = registro.txt1.PointToScreen(New Point(5, 5))
        Process.Start("xdotool", "mousemove " & esquina.X & " " & esquina.Y & " click 1").WaitForExit()
        Esperar()
        Assert.Equal(Color.Yellow, registro.txt1.BackColor)
        Process.Start("xdotool", "type a1234b56789012-3456xy").WaitForExit()
        Esperar()
        Assert.Equal({"1234", "5678", "9012", "3456", "XY"}, {registro.txt1.Text, registro.txt2.Text, registro.txt3.Text, registro.txt4.Text, registro.txt5.Text})
        Assert.Equal(Color.White, registro.txt1.BackColor)
        Assert.True(registro.cmdRegistrar.Focused)
    End Sub

    <Fact> Sub UnCodigoIncompletoNoHaceNadaYUnoCompletoNoPasaLaLicencia()
        Crear("msFileData", "1")
        Abrir()
        registro.txt1.Text = "1234"
        registro.txt2.Text = "5678"
        registro.txt3.Text = "0612"
        registro.txt4.Text = "0930"
        registro.txt5.Text = "4"
        registro.cmdRegistrar.PerformClick()
        registro.txt5.Text = "45"
        ' The licence check's own query is a hidden string: its placeholder is refused.
        Assert.Throws(Of SqliteException)(Sub() registro.cmdRegistrar.PerformClick())
        Assert.Equal(0L, Ejecutar("SELECT COUNT(*) FROM Registro"))
        Assert.NotEqual(DialogResult.OK, registro.DialogResult)
        Assert.True(registro.Visible)
    End Sub

    <Fact> Sub LosPasosTrasLaLicenciaGuardanLaActivacion()
        Crear("msFileData.Tests", "3")
        Dim utilidades As New Utilidades.Utilidades(AppSettings.conexion, carpeta, "", AppSettings.claveRegistro, Application.StartupPath)
        Assert.Equal("3", utilidades.ObtenerTipoLic())
        Assert.True(utilidades.ObtenerEmpeceComo())
        Assert.Equal(New Date(2027, 6, 30), utilidades.ObtenerFechaCaducidad())
        utilidades.RegOk("5678-0612-0930-45", "alta", "123456780612093045")
        Assert.Equal("alta|5678-0612-0930-45|123456780612093045", Ejecutar("SELECT nombre || '|' || codigo || '|' || numero FROM Registro WHERE clave = @clave", "msFileData.Tests"))
        utilidades.RegOkWin()
        Using clave As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\msFileData.Tests")
            Assert.NotNull(clave.GetValue("Registrado"))
        End Using
        Registry.CurrentUser.DeleteSubKeyTree("Software\msFileData.Tests")
    End Sub

    <Fact> Sub UnFalloEnLaNubeSeDescarta()
        Crear("msFileData", "1")
        Abrir()
        registro.InsertarRegistroNube("1234-5678-0612-0930-45", "5678", New Date(2027, 6, 30))
        registro.RegistrarNube(New Date(2027, 6, 30), "5678", "1234-5678-0612-0930-45")
    End Sub

    <Fact> Sub SalirCierraConCancel()
        Crear("msFileData", "1")
        Abrir()
        registro.cmd_Salir.PerformClick()
        Assert.Equal(DialogResult.Cancel, registro.DialogResult)
        Assert.False(registro.Visible)
    End Sub
End Class
