''' <summary>
''' Each test starts from an installation made in the constructor with product key "msFileData" and
''' licence type "1", with frm_Registro already shown. CerrarLaVentanaDe clicks a button and closes
''' the modal window the click opens, so the tests can check which dialog appears, or its title, and
''' that it ends up hidden. The recovery and help buttons are made visible before they are clicked.
''' The resize test traces CambiarTamaño: a 900 by 700 form is scaled down to fit within 600 by 400,
''' which moves its button at x 800 to below 600. A 500 by 300 form already fits, so it keeps its
''' size.
''' </summary>
Public Class BotonesTests
    Inherits Instalacion

    Public Sub New()
        Crear("msFileData", "1")
        Abrir()
    End Sub

    <Fact> Sub SolicitarYRecuperarAbrenSusDialogosQueSeCierran()
        Dim solicitar As Form = CerrarLaVentanaDe(registro.cmdSolicitar)
        Assert.IsType(Of frmSolicitar)(solicitar)
        Assert.False(solicitar.Visible)
        registro.cmdRecuperacion.Visible = True
        Dim recuperar As Form = CerrarLaVentanaDe(registro.cmdRecuperacion)
        Assert.IsType(Of frmRecuperar)(recuperar)
        Assert.False(recuperar.Visible)
    End Sub

    <Fact> Sub SinDocumentoLasCondicionesYLaAyudaDicenDondeFaltan()
        Assert.Equal("Condiciones", CerrarLaVentanaDe(registro.cmdCondiciones).Text)
        registro.cmdAyuda.Visible = True
        Assert.Equal(StringTable.TraducToken(10815), CerrarLaVentanaDe(registro.cmdAyuda).Text)
    End Sub

    <Fact> Sub ElVideoArrancaSuDireccion()
        ' The address is a hidden string: its placeholder names no program to start.
        Assert.Throws(Of ComponentModel.Win32Exception)(Sub() registro.cmdYoutube.PerformClick())
    End Sub

    <Fact> Sub UnFormularioMayorQueLaPantallaSeReduceAElla()
        Dim grande As New Form With {.Size = New Size(900, 700)}
        Dim boton As New Button With {.Location = New Point(800, 600)}
        grande.Controls.Add(boton)
        Dim ajuste As New Redimensionar.Redimensionar
        ajuste.CambiarTamaño(grande, grande.Width, grande.Height, 600, 400)
        Assert.InRange(grande.Width, 1, 600)
        Assert.InRange(grande.Height, 1, 400)
        Assert.InRange(boton.Left, 1, 599)
        Dim cabe As New Form With {.Size = New Size(500, 300)}
        ajuste.CambiarTamaño(cabe, cabe.Width, cabe.Height, 600, 400)
        Assert.Equal(New Size(500, 300), cabe.Size)
    End Sub
End Class
