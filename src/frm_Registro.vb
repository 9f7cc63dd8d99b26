' Drives a WinForms registration dialog. It shows a stored key to the user, checks a typed
' 18-character registration number against that key, and on success records the registration
' locally and, when online, in a remote database. Each constructor puts its connection and path
' values in shared AppSettings fields, then builds and scales the form through lanzarPrincipal.
' Load then calls PantallaInicial, which reads the stored key into Clave1 and creates the
' Utilidades helper obj that later steps rely on. cmdRegistrar_Click runs ValidarLic and then
' ValidarAlta, and only when both pass does it write the registration, clear local license data
' and call the two remote methods. Most literal text comes from StringTable.TraducToken by number.
Imports System.Data.OleDb
Imports System.IO
Imports App.Helpers

Partial Public Class frm_Registro
    ''' <summary>
    ''' Stored key read in PantallaInicial. DesactivarRegistro displays it, and ValidarLic both
    ''' reads it and shortens it.
    ''' </summary>
    Dim Clave1 As String = ""
    ''' <summary>
    ''' License type from obj.ObtenerTipoLic. It decides whether the recovery button shows and
    ''' whether lblId gets a suffix.
    ''' </summary>
    Dim ClaveOpt As String = ""
    ''' <summary>
    ''' Created in PantallaInicial. DesactivarRegistro, ValidarLic and the registration path all
    ''' call it, so they depend on Load having run first.
    ''' </summary>
    Dim obj As Utilidades.Utilidades

    ''' <summary>
    ''' Set True only after a registration succeeds in cmdRegistrar_Click.
    ''' </summary>
    Dim esCliente As Boolean = False
    Dim empresa As String = ""
    Dim origen As String = ""
    ''' <summary>
    ''' nombre and origen go through AsunSplit, and numCliente goes as it is, into the statement
    ''' that RegistrarNube builds.
    ''' </summary>
    Dim nombre As String = ""
    Dim numCliente As String = ""

    Dim padre As frm_Registro
    Dim lanzadera As Threading.Thread
    ''' <summary>
    ''' The values go to shared AppSettings fields rather than to instance fields, so the next form
    ''' built this way replaces them for all readers of AppSettings.
    ''' </summary>
    Public Sub New(conexion As OleDbConnection, disco As String, proc As String)
        AppSettings.conexion = conexion
        AppSettings.disco = disco
        AppSettings.proc = proc
        ' funcion is disco and proc joined with no separator between them.
        AppSettings.funcion = AppSettings.disco & AppSettings.proc

        lanzarPrincipal()
    End Sub
    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, procAzure As String)

        AppSettings.conexion = conexion
        AppSettings.disco = disco
        AppSettings.proc = proc
        AppSettings.procAzure = procAzure
        AppSettings.funcion = AppSettings.disco & AppSettings.proc

        lanzarPrincipal()
    End Sub

    ''' <summary>
    ''' Takes disco, proc and procAzure from the string table, and gets the connection through
    ''' AppSettings.traer_conexion before building the form.
    ''' </summary>
    Public Sub New()
        AppSettings.disco = StringTable.TraducToken(12137)
        AppSettings.proc = StringTable.TraducToken(12158)
        AppSettings.procAzure = StringTable.TraducToken(12179)
        AppSettings.funcion = AppSettings.disco & AppSettings.proc
        AppSettings.traer_conexion(AppSettings.conexion)
        lanzarPrincipal()
    End Sub
    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PantallaInicial()
    End Sub
    ''' <summary>
    ''' Order matters here: Clave1 and obj must be set before DesactivarRegistro, which reads both
    ''' of them.
    ''' </summary>
    Public Sub PantallaInicial()
        Clave1 = AppSettings.LeerClaveCad(AppSettings.claveRegistro, AppSettings.disco, AppSettings.proc, AppSettings.conexion)
        obj = New Utilidades.Utilidades(AppSettings.conexion, AppSettings.disco, AppSettings.proc, AppSettings.claveRegistro, Application.StartupPath)
        ClaveOpt = obj.ObtenerTipoLic()
        DesactivarRegistro()
        ' Puts today's short date in place of the token 10130 placeholder in Label4's text. If the
        ' placeholder is absent, the label stays as it is.
        Label4.Text = Label4.Text.Replace(StringTable.TraducToken(10130), Date.Now.ToShortDateString)
        empresa = AppSettings.ObtenerTitulo(AppSettings.disco & AppSettings.proc)
        ' IIf picks token 10180 when claveRegistro equals token 10151 and token 10231 otherwise.
        ' That choice and empresa are appended to the existing title.
        lblTitulo.Text = lblTitulo.Text & StringTable.TraducToken(8911) & IIf(AppSettings.claveRegistro = StringTable.TraducToken(10151), StringTable.TraducToken(10180), StringTable.TraducToken(10231)) & StringTable.TraducToken(10256) & empresa
        If AppSettings.claveRegistro = StringTable.TraducToken(3477) Then
            ' vbTextCompare makes this replacement case-insensitive, unlike the String.Replace on
            ' the next line.
            Label7.Text = Replace(Label7.Text, StringTable.TraducToken(10277), StringTable.TraducToken(10300), , , vbTextCompare)
            Label3.Text = Label3.Text.Replace(StringTable.TraducToken(10337), StringTable.TraducToken(10362))
        End If
        ' The button is made visible only for these four ClaveOpt values. Otherwise its visibility
        ' stays as the designer set it.
        If ClaveOpt = StringTable.TraducToken(10387) Or ClaveOpt = StringTable.TraducToken(10390) Or ClaveOpt = StringTable.TraducToken(10393) Or ClaveOpt = StringTable.TraducToken(10396) Then
            cmdRecuperacion.Visible = True
        End If

        cmdAyuda.Visible = False
        cmdYoutube.Visible = True
        ' The video button takes the help button's place. When claveRegistro equals token 10151,
        ' the help button shows instead.
        cmdYoutube.Location = cmdAyuda.Location

        If AppSettings.claveRegistro = StringTable.TraducToken(10151) Then
            cmdAyuda.Visible = True
            cmdYoutube.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Shows Clave1 in lblId as chunks of up to 20 characters, each preceded by token 12218.
    ''' Example: a 45-character key gives i = 0, 20 and 40, which yields characters 0–19, then
    ''' 20–39, then the last 5. With exactly 40 characters, the pass at i = 40 appends the prefix
    ''' with an empty chunk.
    ''' </summary>
    Private Sub DesactivarRegistro()
        lblId.Text = ""

        Dim tam As Integer = Clave1.Length

        For i As Integer = 0 To tam Step 20
            If Clave1.Substring(i).Length > 20 Then
                lblId.Text = lblId.Text & StringTable.TraducToken(12218) & Clave1.Substring(i, 20)
            Else : lblId.Text = lblId.Text & StringTable.TraducToken(12218) & Clave1.Substring(i)
            End If
        Next
        ' Drops the first character of the text built above.
        lblId.Text = lblId.Text.Substring(1)
        ' Removes one trailing character when, once trimmed, it equals token 12225.
        If Trim(lblId.Text.Substring(lblId.Text.Length - 1, 1)) = StringTable.TraducToken(12225) Then lblId.Text = Mid(lblId.Text, 1, lblId.Text.Length - 1)

        ' And binds tighter than Or, and neither short-circuits, so ObtenerEmpeceComo is called
        ' every time this line runs.
        If ClaveOpt = 1 Or ClaveOpt = 1 And obj.ObtenerEmpeceComo() Then
            lblId.Text = lblId.Text & StringTable.TraducToken(12228)

        End If

    End Sub
    Private Sub cmdAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAyuda.Click
        If File.Exists(Application.StartupPath & StringTable.TraducToken(10634)) Then
            Process.Start(Application.StartupPath & StringTable.TraducToken(10634))
        Else
            MsgBox(StringTable.TraducToken(10693) & Application.StartupPath & StringTable.TraducToken(10800), vbInformation, StringTable.TraducToken(10815))
        End If
    End Sub
    ''' <summary>
    ''' Fills frConfirmacion from top to bottom with a gradient from white to frHijo's back color.
    ''' sender is late-bound to read its size.
    ''' </summary>
    Private Sub Fondo(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles frConfirmacion.Paint

        Dim _
             y As Integer = 0, _
              x As Integer = 0, _
              w As Integer = sender.Width, _
              h As Integer = sender.Height
        Dim brush1 As New Drawing2D.LinearGradientBrush( _
                New Point(x, y), _
                New Point(x, y + h), _
                Color.White, _
                frHijo.BackColor)
        e.Graphics.FillRectangle(brush1, x, y, w, h)
    End Sub
    ''' <summary>
    ''' Runs on every paint of these labels and forces a transparent background and black text, so
    ''' the gradient behind them shows.
    ''' </summary>
    Private Sub Fuente(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Label9.Paint, Label8.Paint, Label7.Paint, Label4.Paint, Label3.Paint, Label2.Paint, Label12.Paint, Label11.Paint, Label10.Paint, Label1.Paint
        sender.BackColor = Color.Transparent
        sender.ForeColor = Color.Black
    End Sub
    Private Sub ColoresVacios()
        Label5.ForeColor = Color.DarkRed

    End Sub
    ''' <summary>
    ''' Colors the focused box and selects its text, so that typing replaces it. LostFocusTextBox
    ''' sets the color back to white.
    ''' </summary>
    Private Sub GotFocusTextBox(sender As Object, e As System.EventArgs) Handles txt1.GotFocus, txt2.GotFocus, txt3.GotFocus, txt4.GotFocus, txt5.GotFocus
        Dim texto As TextBox = sender
        texto.BackColor = Color.Yellow
        texto.SelectAll()
    End Sub
    ''' <summary>
    ''' Only txt1 to txt4 go through here, and each typed character is replaced by what
    ''' textoSoloNumeros returns. txt5 is not filtered; txt5_TextChanged uppercases it instead.
    ''' </summary>
    Private Sub txt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt1.KeyPress, txt2.KeyPress, txt3.KeyPress, txt4.KeyPress
        Dim comp As New Comprobaciones.Comprobaciones
        e.KeyChar = comp.textoSoloNumeros(e.KeyChar)
    End Sub
    Private Sub LostFocusTextBox(sender As Object, e As System.EventArgs) Handles txt1.LostFocus, txt2.LostFocus, txt3.LostFocus, txt4.LostFocus, txt5.LostFocus
        sender.BackColor = Color.White
    End Sub
    ''' <summary>
    ''' Each box passes focus to the next once it reaches MaxLength. The chain ends at cmdRegistrar.
    ''' </summary>
    Private Sub txt1_TextChanged(sender As Object, e As EventArgs) Handles txt1.TextChanged
        If txt1.Text.Length = txt1.MaxLength Then
            txt2.Focus()
        End If
    End Sub
    Private Sub txt2_TextChanged(sender As Object, e As EventArgs) Handles txt2.TextChanged
        If txt2.Text.Length = txt2.MaxLength Then
            txt3.Focus()
        End If
    End Sub
    Private Sub txt3_TextChanged(sender As Object, e As EventArgs) Handles txt3.TextChanged
        If txt3.Text.Length = txt3.MaxLength Then
            txt4.Focus()
        End If
    End Sub
    Private Sub txt4_TextChanged(sender As Object, e As EventArgs) Handles txt4.TextChanged
        If txt4.Text.Length = txt4.MaxLength Then
            txt5.Focus()
        End If
    End Sub
    Private Sub txt5_TextChanged(sender As Object, e As EventArgs) Handles txt5.TextChanged
        txt5.Text = UCase(txt5.Text)
        ' Assigning Text puts the caret at the start, so this moves it back to the end and typing
        ' continues in order.
        txt5.SelectionStart = txt5.Text.Length
        If txt5.Text.Length = txt5.MaxLength Then
            cmdRegistrar.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Checks the box lengths (4, 4, 4, 4, 2), rejects the token 12239 keyword, runs ValidarLic on
    ''' all five boxes joined, then runs ValidarAlta on the date part, and only then writes. Any
    ''' failed check ends the handler with no message.
    ''' </summary>
    Private Sub cmdRegistrar_Click(sender As Object, e As EventArgs) Handles cmdRegistrar.Click
        Dim validado As Boolean
        Dim num_reg As String = ""
        If Len(txt1.Text) = 4 And Len(txt2.Text) = 4 And Len(txt3.Text) = 4 And Len(txt4.Text) = 4 And Len(txt5.Text) = 2 Then
            Dim arrayCad(6) As String

            ' textoFinal is txt2, txt3, txt4 and txt5 joined by token 12225, without txt1.
            ' ValidarAlta reads its fields by position.
            arrayCad(0) = txt2.Text.Substring(0, 4)
            arrayCad(1) = StringTable.TraducToken(12225)
            arrayCad(2) = txt3.Text.Substring(0, 4)
            arrayCad(3) = StringTable.TraducToken(12225)
            arrayCad(4) = txt4.Text.Substring(0, 4)
            arrayCad(5) = StringTable.TraducToken(12225)
            arrayCad(6) = txt5.Text.Substring(0, 2)

            Dim textoFinal As String = String.Concat(arrayCad) 'CONCATENAR CADENAS
            ' Splits on the first character of token 12225. Field 0 is all of txt2 unless txt2
            ' itself contains that character.
            Dim palabraClave As String = textoFinal.Split(New Char() {CChar(StringTable.TraducToken(12225))})(0)
            validado = True
            If palabraClave = StringTable.TraducToken(12239) Then validado = False

            If validado Then
                Dim arrayCad2(4) As String
                arrayCad2(0) = txt1.Text
                arrayCad2(1) = txt2.Text
                arrayCad2(2) = txt3.Text
                arrayCad2(3) = txt4.Text
                arrayCad2(4) = txt5.Text

                ' num_reg is the 18 characters with no separators. ValidarLic slices it at fixed
                ' offsets.
                num_reg = String.Concat(arrayCad2)
                If ValidarLic(num_reg) Then
                    If ValidarAlta(textoFinal) Then
                        obj.RegOk(textoFinal, StringTable.TraducToken(2753), num_reg)
                        obj.RegOk(textoFinal, StringTable.TraducToken(12242), num_reg)
                        obj.RegOkWin()
                        ' Each file is deleted only if present, so a missing file is not an error.
                        If File.Exists(Application.StartupPath & StringTable.TraducToken(2783)) Then Kill(Application.StartupPath & StringTable.TraducToken(2783))
                        If File.Exists(Application.StartupPath & StringTable.TraducToken(2828)) Then Kill(Application.StartupPath & StringTable.TraducToken(2828))
                        ' There is no Try around this call, so a failure in BorrarLicencia leaves
                        ' this handler before DialogResult is set.
                        BorrarLicencia()
                        ' The remote steps run only when there is an internet connection. Both
                        ' discard their own exceptions, so the local registration stands even if
                        ' they fail.
                        If AppSettings.HayConexionInternet() Then
                            Dim fecha_caducidad As Date = obj.ObtenerFechaCaducidad()

                            Dim arrayCad3(8) As String
                            arrayCad3(0) = txt1.Text
                            arrayCad3(1) = StringTable.TraducToken(12225)
                            arrayCad3(2) = txt2.Text
                            arrayCad3(3) = StringTable.TraducToken(12225)
                            arrayCad3(4) = txt3.Text
                            arrayCad3(5) = StringTable.TraducToken(12225)
                            arrayCad3(6) = txt4.Text
                            arrayCad3(7) = StringTable.TraducToken(12225)
                            arrayCad3(8) = txt5.Text

                            ' Unlike num_reg, this form keeps token 12225 between all five boxes.
                            Dim num_reg_limpio As String = String.Concat(arrayCad3)
                            InsertarRegistroNube(num_reg_limpio, palabraClave, fecha_caducidad)
                            RegistrarNube(fecha_caducidad, palabraClave, num_reg_limpio)
                        End If
                        esCliente = True
                        ' Opens the conditions document just as clicking that button would.
                        cmdCondiciones_Click(sender, EventArgs.Empty)
                        ' Setting DialogResult on a modal form closes it and returns OK to whoever
                        ' showed it.
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes to the remote database only when a count query on disco, proc and id_funcion finds at
    ''' least one row. Every exception is swallowed, so the caller cannot tell whether anything was
    ''' written.
    ''' </summary>
    Sub RegistrarNube(f_caducidad As Date, tipo_registro As String, numRegistro As String)

        Try
            Dim oConexion As New OleDbConnection(StringTable.TraducToken(12259))
            oConexion.Open()
            If oConexion.State = ConnectionState.Open Then
                Dim existe As Boolean
                Dim Conexion As New ConexionBD.ConexionBD(oConexion, 1, True)
                Dim consulta As String = StringTable.TraducToken(12657) & AppSettings.disco &
                                StringTable.TraducToken(12784) & AppSettings.proc &
                                StringTable.TraducToken(12813) & AppSettings.id_funcion &
                                StringTable.TraducToken(3331)
                Dim dr As OleDbDataReader = Conexion.ConsultaBD(consulta)
                If dr.Read Then
                    ' existe stays False when the query returns no row or a count below 1, and
                    ' then nothing is written.
                    If dr.Item(StringTable.TraducToken(12842)) >= 1 Then existe = True
                End If
                If existe Then
                    ' Single quotes are doubled in tipo_registro and numRegistro before they go
                    ' into the text. All three dates use format token 13093.
                    consulta = StringTable.TraducToken(12867) & AppSettings.id_funcion &
                                   StringTable.TraducToken(12129) & AppSettings.disco &
                                   StringTable.TraducToken(9698) & AppSettings.proc &
                                   StringTable.TraducToken(9698) & AsunSplit(nombre) &
                                   StringTable.TraducToken(9698) & AsunSplit(origen) &
                                   StringTable.TraducToken(9698) & numCliente &
                                   StringTable.TraducToken(9698) & Date.Now.ToString(StringTable.TraducToken(13093)) &
                                   StringTable.TraducToken(9698) & f_caducidad.ToString(StringTable.TraducToken(13093)) &
                                   StringTable.TraducToken(13114) & Replace(tipo_registro, "'", "''") &
                                   StringTable.TraducToken(13119) & Date.Now.ToString(StringTable.TraducToken(13093)) &
                                   StringTable.TraducToken(9698) & empresa &
                                   StringTable.TraducToken(13130) & Replace(numRegistro, "'", "''") &
                                   StringTable.TraducToken(13175)
                    Conexion.GrabacionBD(consulta)
                End If
                oConexion.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' This adds the activation to the cloud database, on the connection of token 12259 that
    ''' RegistrarNube opens too. Like RegistrarNube it discards any exception.
    ''' </summary>
    Sub InsertarRegistroNube(numRegistro As String, tipo As String, fechaCaducidad As Date)
        ' OleDb parameters bind by the order of the ? marks, not by the @ names, so the
        ' AddWithValue calls must stay in column order.
        Try
            Dim oConexion As New OleDbConnection(StringTable.TraducToken(12259))
            oConexion.Open()
            Dim comando As New OleDbCommand("INSERT INTO Registro (clave, nombre, codigo, fecha_caducidad) VALUES (?, ?, ?, ?)", oConexion)
            comando.Parameters.AddWithValue("@clave", AppSettings.claveRegistro)
            comando.Parameters.AddWithValue("@nombre", tipo)
            comando.Parameters.AddWithValue("@codigo", numRegistro)
            comando.Parameters.AddWithValue("@fecha_caducidad", fechaCaducidad)
            comando.ExecuteNonQuery()
            oConexion.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Builds a string from every third character of nombre; input shorter than 4 characters gives
    ''' an empty result. Example: "ABCDEFGHIJKLM" gives n = 0, 3, 6 and 9. Even n appends, giving
    ''' "A". Odd n moves characters, giving "DA". Even n appends again, giving "DAG". The final odd
    ''' n gives "AG" &amp; "J" &amp; "G", so the result is "AGJG" before the Replace.
    ''' </summary>
    Private Function AsunSplit(ByVal nombre As String) As String
        Dim med As String = ""
        For n As Integer = 0 To Len(nombre) - 4 Step 3
            Dim m As String = Mid(nombre, n + 1, 1)
            If n Mod 2 = 0 Then
                med = med & m
            Else
                Dim mitad As String
                If med.Length = 1 Then
                    mitad = med
                Else
                    mitad = Mid(med, med.Length, 1)
                End If
                ' resto is med without its first character, which is empty when med has length 1.
                Dim resto As String = Mid(med, 2, Len(med) - 1)
                med = resto & m & mitad
            End If
        Next
        ' Case-insensitive replacement of token 2286 by token 11200 in the result.
        med = Replace(med, StringTable.TraducToken(2286), StringTable.TraducToken(11200), , , vbTextCompare)
        Return med
    End Function
    ''' <summary>
    ''' numero needs at least 14 characters. comp1 to comp3 are its first three 4-character groups
    ''' and comp4 is its last two, so txt4's group is not read here.
    ''' </summary>
    Public Function ValidarLic(ByVal numero As String) As Boolean
        Dim comp1 As String = numero.Substring(0, 4)
        Dim comp2 As String = numero.Substring(4, 4)
        Dim comp3 As String = numero.Substring(8, 4)
        Dim comp4 As String = numero.Substring(numero.Length - 2)

        Dim validado As Boolean

        Dim Bandera As String
        Dim num1 As Long = 0
        Dim num2 As Long = 0
        Dim VerLic As String

        Dim n As Long = 0
        Dim num4 As Long = 0
        Dim num5 As Long = 0
        Dim num6 As Long = 0
        Dim valor1 As Long = 0
        Dim simb As String = StringTable.TraducToken(13554)


        ' These slices need Clave1 to be at least 11 characters long; a shorter key throws
        ' ArgumentOutOfRangeException.
        Bandera = Clave1.Substring(Clave1.Length - 5)
        Bandera = Bandera.Substring(0, 4)
        VerLic = Clave1.Substring(0, Clave1.Length - 5)
        VerLic = VerLic.Substring(1)

        Dim num3 As String
        Dim VerAut As String
        Dim VerBandera As String
        Dim VerLic2 As String
        Dim UPC As String = ""
        num3 = Clave1.Substring(2, 2) & VerLic.Substring(3, 2)
        VerAut = Clave1.Substring(Clave1.Length - 2).Substring(1, 1) & VerLic.Substring(VerLic.Length - 2)
        VerBandera = Bandera.Substring(Bandera.Length - 3)
        VerLic2 = Clave1.Substring(Clave1.Length - 3) & Bandera.Substring(2, 1)

        validado = False
        Dim DND As String = ""

        ' Runs on the shared AppSettings.conexion, which must already be open for ExecuteReader to
        ' succeed.
        Dim comando As New OleDbCommand(StringTable.TraducToken(13629), AppSettings.conexion)
        Dim result As OleDbDataReader = comando.ExecuteReader

        If result.Read Then
            DND = result.Item(StringTable.TraducToken(13684))

            Dim id As String = Clave1.Substring(2)
            obj.NumId = id

            ' Each group and the matching Cifras(DND, n) value each go through Crypt five times
            ' with key DND, and the results must match. All four comparisons are evaluated,
            ' because And does not short-circuit.
            If obj.Crypt(obj.Crypt(obj.Crypt(obj.Crypt(obj.Crypt(comp1, DND), DND), DND), DND), DND) = obj.Crypt(obj.Crypt(obj.Crypt(obj.Crypt(obj.Crypt(obj.Cifras(DND, 4), DND), DND), DND), DND), DND) _
                            And obj.Crypt(obj.Crypt(obj.Crypt(obj.Crypt(obj.Crypt(comp2, DND), DND), DND), DND), DND) = obj.Crypt(obj.Crypt(obj.Crypt(obj.Crypt(obj.Crypt(obj.Cifras(DND, 4), DND), DND), DND), DND), DND) _
                            And obj.Crypt(obj.Crypt(obj.Crypt(obj.Crypt(obj.Crypt(comp3, DND), DND), DND), DND), DND) = obj.Crypt(obj.Crypt(obj.Crypt(obj.Crypt(obj.Crypt(obj.Cifras(DND, 4), DND), DND), DND), DND), DND) _
                            And obj.Crypt(obj.Crypt(obj.Crypt(obj.Crypt(obj.Crypt(comp4, DND), DND), DND), DND), DND) = obj.Crypt(obj.Crypt(obj.Crypt(obj.Crypt(obj.Crypt(obj.Cifras(DND, 2), DND), DND), DND), DND), DND) Then
                validado = True
            End If
        End If
        Dim s As New msDisplayOne
        ' This reassigns the form field, so Clave1 loses its first six characters. A later click
        ' works on the shorter key, which no longer matches the lblId display.
        Clave1 = Clave1.Substring(6, Clave1.Length() - 6)
        ' The returned value is whatever Comprobacion gives for the shortened key and numero, and
        ' it replaces the value set above.
        validado = s.Comprobacion(Clave1, numero)
        Return validado
    End Function
    Private Sub cmdSolicitar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSolicitar.Click
        Dim f As New frmSolicitar("")
        f.ShowDialog()
    End Sub


    Private Sub cmdRecuperacion_Click(sender As Object, e As EventArgs) Handles cmdRecuperacion.Click
        Dim f As New frmRecuperar
        f.ShowDialog()

    End Sub
#Region "Funciones/Subs"

    ''' <summary>
    ''' codigo is textoFinal. Field 3 (txt5) placed after siglo gives the year, field 1 (txt3) gives
    ''' the month, and field 2 (txt4) gives the day. Example: txt3 "0007" and txt4 "0015" give month
    ''' 7 and day 15. A month or day out of range makes New Date throw ArgumentOutOfRangeException,
    ''' which is not caught here.
    ''' </summary>
    Private Function ValidarAlta(ByVal codigo As String) As Boolean

        Dim validado As Boolean = False

        Dim siglo As String = StringTable.TraducToken(10879)
        Dim mianno As Integer = CLng(siglo & codigo.Split(New Char() {CChar(StringTable.TraducToken(12225))})(3)) 'año
        Dim mimes As Integer = CInt(codigo.Split(New Char() {CChar(StringTable.TraducToken(12225))})(1)) 'mes
        Dim midia As Integer = CInt(codigo.Split(New Char() {CChar(StringTable.TraducToken(12225))})(2)) 'dia
        Dim fechaAlta As Date = New Date(mianno, mimes, midia)

        ' Passes only when DateDiff in days from the current moment to fechaAlta is more than 155.
        If DateDiff(DateInterval.Day, Date.Now, fechaAlta) > 155 Then
            validado = True
        End If
        Return validado
    End Function

    Private Sub cmdCondiciones_Click(sender As Object, e As EventArgs) Handles cmdCondiciones.Click
        ' The document is looked up in the startup folder and opened through its shell file
        ' association.
        Dim documento As String = Path.Combine(Application.StartupPath, "Condiciones.pdf")
        If File.Exists(documento) Then
            Process.Start(documento)
        Else
            MsgBox("No se encuentra " & documento, vbInformation, "Condiciones")
        End If
    End Sub

    Private Sub cmdYoutube_Click(sender As Object, e As EventArgs) Handles cmdYoutube.Click
        ' Hands the token 11203 string to the shell to open.
        Process.Start(StringTable.TraducToken(11203))
    End Sub

    ''' <summary>
    ''' Runs token 11290 as a non-query on the shared connection. There is no Try here, so errors
    ''' reach the caller.
    ''' </summary>
    Private Sub BorrarLicencia()
        Dim cmdSql As String = StringTable.TraducToken(11290)
        Dim contador As New OleDbCommand(cmdSql, AppSettings.conexion)
        contador.ExecuteNonQuery()
        contador.Dispose()
    End Sub

#End Region


    ''' <summary>
    ''' Each constructor calls this once. InitializeComponent must come first, so the controls exist
    ''' before Redimensionar scales the form to the primary screen's working area. The local obj
    ''' hides the form's obj field.
    ''' </summary>
    Public Sub lanzarPrincipal()
        InitializeComponent()
        Dim obj As New Redimensionar.Redimensionar
        obj.CambiarTamaño(Me, Me.Width, Me.Height, Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height)
    End Sub

End Class
'CIERRE DE FORMULARIO DE REGISTRO
