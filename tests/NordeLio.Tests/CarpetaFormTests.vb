' Back office B against the server stand-in that the test run starts: the folder form with its TV
' panels, control panels, guard and logo; the guard search; the web-mode settings (Carrusel_Conf).
' Data of these tests: user "w2b" with folders "W2B 9211" to "W2B 9213", users "w2b-…" of one test each,
' guards named "... Zyx", "... Kpw", "... Qwv".
Public Class CarpetaFormTests
    Implements IDisposable

    Private ReadOnly Yo As New Usuario

    Sub New()
        ' A base folder relative to the working folder, as the program's own is (Inicio).
        DirPath = "nordelio-w2b-" & Guid.NewGuid.ToString("N")
        ID_USUARIO = "w2b"
        Serial = "1234-5678-9012-3456-7890"
        ' The user's folders, on the server; Panel_Opciones reads them (and makes their local folders)
        ' as it opens.
        For i As Integer = 1 To 3
            Carpeta_En_Servidor("W2B " & (9210 + i), "Sala " & i)
        Next
        Leer_Carpetas()
        Cliente_Visualizado_id = 1
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        Yo.Dispose()
        ' The folders the program made for the test go with it.
        If IO.Directory.Exists(DirPath) Then IO.Directory.Delete(DirPath, True)
        ' The program's dialogs (default instances) are owned by this test's closed windows; left to
        ' the finalizer, Mono's Form.Dispose lays out the disposed owner and ends the run with an error.
        With NordeLio.My.MyProject.Forms
            .Panel_TV_Form = Nothing
            .Panel_Control_Form = Nothing
            .Buscar_Farmacias = Nothing
            .Carpeta_Form = Nothing
        End With
        id_carpetas = 0
        Tabla_paneles_guardieros_num = 0
    End Sub

    ' Carpeta_Form editing the folder Carpetas(Indice), as Panel_Opciones opens it on a right click.
    Private Function Editar(ByVal Indice As Integer, Optional ByVal Guardiero As String = "") As Carpeta_Form
        Cliente_Visualizado_id = Indice
        Dim Ventana As New Carpeta_Form With {.Operacion = "Modificar", .Carpeta_nombre = Carpetas(Indice).Carpeta_Nombre, .Localizador = Carpetas(Indice).Carpeta_Localizador,
                                              .ID_Carpeta = Carpetas(Indice).Carpeta_ID, .Modo = "Web", .ST = "ST", .Orientacion = "Horizontal", .Guardiero_ID = Guardiero}
        Ventana.Show()
        Application.DoEvents()
        Return Ventana
    End Function

    ' A guard put into the server's guardieros table (no screen of the program adds one); its code.
    Friend Shared Function Guardiero(ByVal Nombre As String, Optional ByVal Logo As String = "") As String
        Dim Peticion As String = 태그생성("tabla", "guardieros") & 태그생성("accion", "Alta") & 태그생성("nombre", Nombre) & 태그생성("zona", "Zona de " & Nombre) & 태그생성("logo", Logo)
        Return 태그값(웹문자열(NordeLio.My.MySettings.Default.Servidor & "buscar_mysql?q=" & Net.WebUtility.UrlEncode(암호화(Peticion))), "id")
    End Function

    Private Shared Function Lineas(ByVal Lista As ListBox) As String()
        Return Lista.Items.Cast(Of String).ToArray
    End Function

    ' A MAC typed into a dialog's five boxes (TextBox_MAC11 to 15, or of the second row, 21 to 25),
    ' four characters each.
    Private Shared Sub Teclear_MAC(ByVal Ventana As Form, ByVal Mac As String, Optional ByVal Fila As Integer = 1)
        For i As Integer = 1 To 5
            Ventana.Controls.Find("TextBox_MAC" & Fila & i, True)(0).Text = Mid(Mac, i * 4 - 3, 4)
        Next
    End Sub

    ' A TV panel added as a user adds it: "+", the MAC and place typed in Panel_TV_Form, Aceptar.
    Private Sub Alta_TV(ByVal Ventana As Carpeta_Form, ByVal Mac As String, Optional ByVal Lugar As String = "")
        Yo.Luego(Of Panel_TV_Form)(Sub(Panel)
                                       Teclear_MAC(Panel, Mac)
                                       Panel.TextBox_Nombre.Text = Lugar
                                       Clic(Panel.Button_Act)
                                   End Sub)
        Clic(Ventana.Button_Alta_TV)
    End Sub

    ' The first TV panel of the list opened with a double click, its dialog handled by Paso.
    Private Sub Abrir_TV(ByVal Ventana As Carpeta_Form, ByVal Paso As Action(Of Panel_TV_Form))
        Yo.Luego(Paso)
        Ventana.ListBox_Paneles_TV.SelectedIndex = 0
        Doble_Clic(Ventana.ListBox_Paneles_TV)
    End Sub

    <Fact>
    Sub Carpeta_Form_Adds_Edits_And_Deletes_A_TV_Panel_Of_The_Folder()
        Dim Ventana As Carpeta_Form = Editar(1)
        Assert.Empty(Lineas(Ventana.ListBox_Paneles_TV))
        Alta_TV(Ventana, "AAAABBBBCCCCDDDDEEEE", "Entrada")
        Assert.Equal({"AAAABBBBCCCCDDDDEEEE - Entrada"}, Lineas(Ventana.ListBox_Paneles_TV))

        Dim Visto As String = ""
        Abrir_TV(Ventana, Sub(Panel)
                              Visto = Panel.TextBox_MAC15.Text & " " & Panel.TextBox_Nombre.Text & " " & Panel.Button_Borrar.Visible
                              Panel.TextBox_MAC15.Text = "FFFF"
                              Panel.TextBox_Nombre.Text = "Salida"
                              Clic(Panel.Button_Act)
                          End Sub)
        Assert.Equal("EEEE Entrada True", Visto)
        Assert.Equal({"AAAABBBBCCCCDDDDFFFF - Salida"}, Lineas(Ventana.ListBox_Paneles_TV))

        Abrir_TV(Ventana, Sub(Panel) Clic(Panel.Button_Borrar))
        Assert.Equal({"¿Está seguro de que desea BORRAR este panel_TV?"}, Yo.Mensajes)
        Assert.Empty(Lineas(Ventana.ListBox_Paneles_TV))
        Ventana.Close()

        ' A MAC of another length, as another program may have stored it, shows whole in the boxes.
        Dim Corta As New Panel_TV_Form With {.MAC = "AAAABBBBCC"}
        Corta.Show()
        Application.DoEvents()
        Assert.Equal("CC", Corta.TextBox_MAC13.Text)
        Corta.Close()
    End Sub

    <Fact>
    Sub Carpeta_Form_Refuses_A_MAC_That_Is_Not_Twenty_Characters()
        Dim Ventana As Carpeta_Form = Editar(2)
        Alta_TV(Ventana, "AAAABBBBCCCCDDDD")
        Assert.Equal({"ERROR. La MAC debe tener 20 caracteres."}, Yo.Mensajes)
        Ventana.Llenar_Paneles_TV()
        Assert.Empty(Lineas(Ventana.ListBox_Paneles_TV))
        Ventana.Close()
    End Sub

    <Fact>
    Sub Carpeta_Form_Shows_The_Server_Refusal_Of_A_Panel_Deleted_Meanwhile()
        Dim Ventana As Carpeta_Form = Editar(3)
        Alta_TV(Ventana, "GGGGHHHHIIIIJJJJKKKK")
        ' Someone else, in another window, deletes it.
        Dim Otra As Carpeta_Form = Editar(3)
        Abrir_TV(Otra, Sub(Panel) Clic(Panel.Button_Borrar))
        Otra.Close()

        Abrir_TV(Ventana, Sub(Panel) Clic(Panel.Button_Act))
        Assert.Equal("ERROR. No se pudo conectar con la base de datos. Intente de nuevo.", Yo.Mensajes.Last)
        Ventana.Close()
    End Sub

    <Fact>
    Sub Carpeta_Form_Adds_And_Edits_A_Control_Panel_With_Its_Folders()
        Dim Ventana As Carpeta_Form = Editar(2)
        Dim Marcadas As String = ""
        Yo.Luego(Of Panel_Control_Form)(Sub(Panel)
                                            Marcadas = String.Join(" ", Panel.ListView_Carpetas.Items.Cast(Of ListViewItem).Select(Function(Fila) Fila.Checked))
                                            Teclear_MAC(Panel, "LLLLMMMMNNNNOOOOPPPP")
                                            Panel.TextBox_Nombre.Text = "Caja"
                                            Panel.ListView_Carpetas.Items(2).Checked = True
                                            Clic(Panel.Button_Act)
                                        End Sub)
        Clic(Ventana.Button_Alta_Control)
        Assert.Equal("False True False", Marcadas)
        Assert.Equal({"LLLLMMMMNNNNOOOOPPPP - Caja"}, Lineas(Ventana.ListBox_Paneles_Control))

        Yo.Luego(Of Panel_Control_Form)(Sub(Panel)
                                            Marcadas = String.Join(" ", Panel.ListView_Carpetas.Items.Cast(Of ListViewItem).Select(Function(Fila) Fila.Checked)) & " " & Panel.TextBox_MAC15.Text
                                            Panel.TextBox_Nombre.Text = "Caja 2"
                                            Clic(Panel.Button_Act)
                                        End Sub)
        Ventana.ListBox_Paneles_Control.SelectedIndex = 0
        Doble_Clic(Ventana.ListBox_Paneles_Control)
        Assert.Equal("False True True PPPP", Marcadas)
        Assert.Equal({"LLLLMMMMNNNNOOOOPPPP - Caja 2"}, Lineas(Ventana.ListBox_Paneles_Control))
        Assert.Empty(Yo.Mensajes)
        Ventana.Close()

        ' A MAC of another length shows whole in the boxes, as in Panel_TV_Form.
        Dim Corta As New Panel_Control_Form With {.Mac = "LLLLMMMMNN"}
        Corta.Show()
        Application.DoEvents()
        Assert.Equal("NN", Corta.TextBox_MAC13.Text)
        Corta.Close()
    End Sub

    <Fact>
    Sub Carpeta_Form_Lists_Only_Custom_Control_Panels_Of_This_Folder()
        Dim Ventana As Carpeta_Form = Editar(1)
        ' One in the default mode, one moved to folder 3 only: neither is this folder's.
        Yo.Luego(Of Panel_Control_Form)(Sub(Panel)
                                            Teclear_MAC(Panel, "QQQQRRRRSSSSTTTTUUUU")
                                            Panel.ComboBox_Modo.SelectedItem = "Por Defecto"
                                            Clic(Panel.Button_Act)
                                        End Sub)
        Clic(Ventana.Button_Alta_Control)
        Yo.Luego(Of Panel_Control_Form)(Sub(Panel)
                                            Teclear_MAC(Panel, "VVVVWWWWXXXXYYYYZZZZ")
                                            Panel.ListView_Carpetas.Items(0).Checked = False
                                            Panel.ListView_Carpetas.Items(2).Checked = True
                                            Clic(Panel.Button_Act)
                                        End Sub)
        Clic(Ventana.Button_Alta_Control)
        Assert.Empty(Lineas(Ventana.ListBox_Paneles_Control))
        Dim Otra As Carpeta_Form = Editar(3)
        Assert.Contains("VVVVWWWWXXXXYYYYZZZZ - ", Lineas(Otra.ListBox_Paneles_Control))
        Assert.Empty(Yo.Mensajes)
        Otra.Close()
        Ventana.Close()
    End Sub

    <Fact>
    Sub Carpeta_Form_Takes_A_Guard_From_The_Search_And_Clears_It()
        Dim Codigo As String = Guardiero("Farmacia Zyx")
        Dim Ventana As Carpeta_Form = Editar(1)
        Assert.False(Ventana.Panel_Guardiero.Visible)
        Yo.Luego(Of Buscar_Farmacias)(Sub(Busqueda)
                                          Busqueda.TextBox1.Text = "zyx"
                                          Busqueda.ListView1.Items.Cast(Of ListViewItem).First(Function(Fila) Fila.Tag = Codigo).Selected = True
                                          Clic(Busqueda.ListView1)
                                      End Sub)
        Clic(Ventana.Button_Guardiero)
        Assert.Equal(Codigo, Ventana.Guardiero_ID)
        Assert.True(Ventana.Panel_Guardiero.Visible)
        Assert.Equal("Farmacia Zyx", Ventana.Button_Guardiero.Text)
        Assert.Equal("Zona de Farmacia Zyx", Ventana.Label_G_Zona.Text)

        Clic(Ventana.Button_G_Anular)
        Assert.Equal("", Ventana.Guardiero_ID)
        Assert.False(Ventana.Panel_Guardiero.Visible)
        Ventana.Close()
    End Sub

    <Fact>
    Sub Carpeta_Form_Uploads_The_Guard_Logo_And_Deletes_It()
        Dim Imagen As New IO.MemoryStream
        Call New Bitmap(16, 16).Save(Imagen, Imaging.ImageFormat.Png)
        Dim Elegida As String = IO.Path.Combine(IO.Path.GetTempPath(), "w2b-logo.png")
        IO.File.WriteAllBytes(Elegida, Imagen.ToArray)
        Dim Ventana As Carpeta_Form = Editar(2, Guardiero("Farmacia Logo Kpw", Convert.ToBase64String(Imagen.ToArray)))
        Assert.NotNull(Ventana.PictureBox_qr.Image)
        Dim Publicado As String = NordeLio.My.MySettings.Default.Servidor & "w2b/W2B 9212/logo_2.png"

        Yo.Elige(Elegida)
        Clic(Ventana.PictureBox_Logo)
        Assert.NotNull(Ventana.PictureBox_Logo.Image)
        Assert.Equal(Imagen.ToArray, IO.File.ReadAllBytes(IO.Path.Combine(DirPath, "2", "logo_2.png")))
        Assert.Equal(Imagen.ToArray, New Net.WebClient().DownloadData(Publicado))

        Clic(Ventana.Button1)
        Assert.Equal({"¿Está seguro de que desea BORRAR este logo?"}, Yo.Mensajes)
        Assert.Null(Ventana.PictureBox_Logo.Image)
        Assert.False(IO.File.Exists(IO.Path.Combine(DirPath, "2", "logo_2.png")))
        Assert.Throws(Of Net.WebException)(Function() New Net.WebClient().DownloadData(Publicado))
        Ventana.Close()
    End Sub

    <Fact>
    Sub Buscar_Farmacias_Lists_At_Most_Twenty_Loaded_Guards_And_Returns_The_Code_Clicked()
        Dim Codigos As New List(Of String)
        For i As Integer = 1 To 21
            Codigos.Add(Guardiero("Botica Qwv " & i))
        Next
        Carpeta_Form.Llenar_Guardieros()
        Dim Ventana As New Buscar_Farmacias
        Ventana.Show()
        Application.DoEvents()
        Ventana.TextBox1.Text = "qw"
        Assert.Equal(0, Ventana.ListView1.Items.Count)
        Ventana.TextBox1.Text = "QWV"
        Assert.Equal(20, Ventana.ListView1.Items.Count)
        Ventana.ListView1.Items(4).Selected = True
        Clic(Ventana.ListView1)
        Assert.Equal(Codigos(4), Ventana.Busqueda)
        Assert.False(Ventana.Visible)
        Ventana.Close()
    End Sub

    <Fact>
    Sub Panel_Control_Form_Closed_Without_Saving_After_A_Save_Sends_Nothing()
        Dim Ventana As Carpeta_Form = Editar(3)
        Yo.Luego(Of Panel_Control_Form)(Sub(Panel)
                                            Teclear_MAC(Panel, "ABCDEFGHIJKLMNOPQRST")
                                            Clic(Panel.Button_Act)
                                        End Sub)
        Clic(Ventana.Button_Alta_Control)
        Dim Antes As String() = Lineas(Ventana.ListBox_Paneles_Control)
        Yo.Luego(Of Panel_Control_Form)(Sub(Panel) Panel.Close())
        Clic(Ventana.Button_Alta_Control)
        Assert.Empty(Yo.Mensajes)
        Ventana.Llenar_Paneles_Control()
        Assert.Equal(Antes, Lineas(Ventana.ListBox_Paneles_Control))
        Ventana.Close()
    End Sub

    <Fact>
    Sub An_HTML_Folder_Of_The_Server_Opens_Its_Carousel_And_Takes_Its_Logo()
        ID_USUARIO = "w2b-html"
        Carpeta_En_Servidor("W2B Html", "Puerto", "HTML")
        Dim Opciones As New Panel_Opciones
        Opciones.Show()
        Application.DoEvents()
        Dim Directorio As String = Nothing
        Yo.Luego(Of Carrusel)(Sub(Carrusel)
                                  Directorio = Carrusel.Control_Foto_List1.P_Directorio
                                  Carrusel.Close()
                              End Sub)
        Clic(Opciones.Boton_Carrusel)
        Opciones.Close()
        NordeLio.My.MyProject.Forms.Carrusel = Nothing
        Assert.Empty(Yo.Mensajes)
        Assert.True(IO.File.Exists(Directorio & "playlist.txt"))

        Dim Logo As String = IO.Path.Combine(IO.Path.GetTempPath(), "w2b-html-logo.png")
        Call New Bitmap(16, 16).Save(Logo, Imaging.ImageFormat.Png)
        Dim Ventana As Carpeta_Form = Editar(1)
        Yo.Elige(Logo)
        Clic(Ventana.PictureBox_Logo)
        Assert.Equal(IO.File.ReadAllBytes(Logo), IO.File.ReadAllBytes(IO.Path.Combine(DirPath, "1", "logo_1.png")))
        Ventana.Close()
    End Sub

    <Fact>
    Sub Carrusel_Conf_Saves_The_Screen_Name_And_Addresses_Of_A_Folder_On_The_Server()
        ' The folder is made as a user makes it, in Panel_Opciones (the stand-in's carpetas table is
        ' Peticiones_Carpetas'; pantalla updates that record).
        ID_USUARIO = "w2b-pantalla"
        Dim Opciones As New Panel_Opciones
        Opciones.Show()
        Application.DoEvents()
        Yo.Luego(Of Carpeta_Form)(Sub(Carpeta)
                                      Carpeta.TextBox_Nombre.Text = "W2B Pantalla"
                                      Clic(Carpeta.Button_Act)
                                  End Sub)
        Clic(Opciones.Boton_Añadir_Carpeta)
        Opciones.Close()
        Cliente_Visualizado_id = Enumerable.Range(1, id_carpetas).First(Function(i) Carpetas(i).Carpeta_Nombre = "W2B Pantalla")

        Dim Ventana As New Carrusel_Conf
        Ventana.Show()
        Application.DoEvents()
        Ventana.TextBox_Nombre.Text = "W2B Pantalla Sur"
        Teclear_MAC(Ventana, "AAAABBBBCCCCDDDDEEEE")
        Clic(Ventana.Button_Act)
        Assert.Empty(Yo.Mensajes)
        Assert.Equal("W2B Pantalla Sur", Carpetas(Cliente_Visualizado_id).Carpeta_Nombre)
        Assert.Equal("AAAABBBBCCCCDDDDEEEE", Carpetas(Cliente_Visualizado_id).Carpeta_Direccion1)
        Assert.False(Ventana.Visible)
        Ventana.Close()

        ' Only a second address: opened again, it is in its boxes, and a new name keeps it.
        Dim Segunda As New Carrusel_Conf
        Segunda.Show()
        Application.DoEvents()
        Teclear_MAC(Segunda, "")
        Teclear_MAC(Segunda, "KKKKLLLLMMMMNNNNOOOO", 2)
        Clic(Segunda.Button_Act)
        Segunda.Close()
        Dim Tercera As New Carrusel_Conf
        Tercera.Show()
        Application.DoEvents()
        Assert.Equal("KKKK", Tercera.TextBox_MAC21.Text)
        Tercera.TextBox_Nombre.Text = "W2B Pantalla Norte"
        Clic(Tercera.Button_Act)
        Tercera.Close()
        Assert.Empty(Yo.Mensajes)
        Assert.Equal("KKKKLLLLMMMMNNNNOOOO", Carpetas(Cliente_Visualizado_id).Carpeta_Direccion2)
    End Sub

    <Fact>
    Sub Carrusel_Conf_Sends_Nothing_Unchanged_Refuses_A_Short_Address_And_Shows_The_Server_Refusal()
        ' A folder the server does not have: any request would be answered with an error.
        Carpetas(1).Carpeta_ID = 9299
        Carpetas(1).Carpeta_Direccion1 = ""
        Carpetas(1).Carpeta_Direccion2 = ""
        Dim Ventana As New Carrusel_Conf
        Ventana.Show()
        Application.DoEvents()
        Clic(Ventana.Button_Act)
        Assert.Empty(Yo.Mensajes)

        Ventana.Show()
        Ventana.TextBox_MAC21.Text = "ABCD"
        Clic(Ventana.Button_Act)
        Assert.Equal({"ERROR. La Dirección 2 debe tener 20 caracteres."}, Yo.Mensajes)
        Assert.Equal("", Carpetas(1).Carpeta_Direccion2)

        Ventana.TextBox_MAC21.Text = ""
        Ventana.TextBox_Nombre.Text = "W2B Otra"
        Clic(Ventana.Button_Act)
        Assert.Equal("ERROR al guardar la configuración en el servidor: ERROR no existe la carpeta 9299", Yo.Mensajes.Last)
        Ventana.Close()
    End Sub

    ' A user's double click on a list: both events it raises.
    Private Shared Sub Doble_Clic(ByVal Lista As ListBox)
        Dim Protegido As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        GetType(Control).GetMethod("OnDoubleClick", Protegido).Invoke(Lista, {EventArgs.Empty})
        GetType(Control).GetMethod("OnMouseDoubleClick", Protegido).Invoke(Lista, {New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0)})
    End Sub

End Class

' The user at the screen while a test runs (for any test file): each dialog the program opens gets
' the next step meant for it; every message box is read into Mensajes and accepted with its first
' button (OK).
Friend NotInheritable Class Usuario
    Implements IDisposable

    Public ReadOnly Mensajes As New List(Of String)
    Private ReadOnly Pasos As New Queue(Of Tuple(Of Func(Of Form, Boolean), Action(Of Form)))
    ' Dialogs whose step is still running (its clicks may open message boxes of their own).
    Private ReadOnly En_Curso As New HashSet(Of Form)
    Private WithEvents Reloj As New Timer With {.Interval = 40}

    Sub New()
        Reloj.Start()
    End Sub

    Public Sub Luego(Of T As Form)(ByVal Paso As Action(Of T))
        Pasos.Enqueue(Tuple.Create(Of Func(Of Form, Boolean), Action(Of Form))(Function(Ventana) TypeOf Ventana Is T, Sub(Ventana) Paso(CType(Ventana, T))))
    End Sub

    ' The next file dialog: the file's path typed into its name box, then Open.
    Public Sub Elige(ByVal Archivo As String)
        Pasos.Enqueue(Tuple.Create(Of Func(Of Form, Boolean), Action(Of Form))(Function(Ventana) Ventana.GetType.DeclaringType Is GetType(CommonDialog),
                                                                               Sub(Ventana)
                                                                                   Ventana.Controls.OfType(Of ComboBox).First(Function(Caja) Caja.DropDownStyle = ComboBoxStyle.DropDown).Text = Archivo
                                                                                   CType(Ventana.AcceptButton, Button).PerformClick()
                                                                               End Sub))
    End Sub

    Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
        For Each Ventana As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not Ventana.Visible OrElse Not Ventana.Modal OrElse En_Curso.Contains(Ventana) Then Continue For
            If TypeOf Ventana.AcceptButton Is Button AndAlso Ventana.GetType.Name.StartsWith("MessageBox") Then
                Mensajes.Add(CStr(Ventana.GetType.GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Ventana)))
                CType(Ventana.AcceptButton, Button).PerformClick()
            ElseIf Pasos.Count > 0 AndAlso Pasos.Peek.Item1(Ventana) Then
                ' Run from the message loop, not from this tick: the timer fires again only once the
                ' tick has ended, and the step's own message boxes need it.
                Dim Paso As Action(Of Form) = Pasos.Dequeue().Item2
                En_Curso.Add(Ventana)
                Ventana.BeginInvoke(Sub()
                                        Paso(Ventana)
                                        En_Curso.Remove(Ventana)
                                    End Sub)
            End If
        Next
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        Reloj.Dispose()
    End Sub

End Class
