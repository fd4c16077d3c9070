' Back office A against the server stand-in that the test run starts: Panel_Opciones (folders added and
' edited, the list filters, the preview, user mode, the screens it opens), Paneles_Control with
' Panel_Control_Form, and Mis_Datos_Panel. Dialogs are answered as a user would, from a timer.
Public Class PanelOpcionesTests
    Implements IDisposable

    Private ReadOnly Avisos As New Avisos_Cerrados
    ' The timers of Al_Mostrarse, gone with the test even when their dialog never came.
    Private ReadOnly Relojes As New List(Of Timer)

    Sub New()
        ' A base folder relative to the working folder, as the program's own is (Inicio).
        DirPath = "nordelio-backA-" & Guid.NewGuid.ToString("N")
        ID_USUARIO = "opciones"
        ' The machine's serial, which the start sets and Carrusel_Conf sends.
        Serial = "1234-5678-9012-3456-7890"
        id_carpetas = 0
        Tabla_paneles_guardieros_num = 1
        Tabla_paneles_guardieros(1) = New 공용모듈.항목정보 With {.ID = "12", .Nombre = "Farmacia Sol", .Zona = "Centro histórico"}
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        Avisos.Dispose()
        Relojes.ForEach(Sub(Reloj) Reloj.Dispose())
        ' The folders the program made for the test go with it.
        If IO.Directory.Exists(DirPath) Then IO.Directory.Delete(DirPath, True)
        id_carpetas = 0
        Tabla_paneles_guardieros_num = 0
        ' The dialogs the program opened (its default instances) go with the test: left to the finalizer,
        ' one owned by a form already gone throws there.
        With NordeLio.My.MyProject.Forms
            .Carpeta_Form = Nothing
            .Buscar_Farmacias = Nothing
            .Panel_Control_Form = Nothing
            .Mis_Datos_Panel = Nothing
            .Paneles_Control = Nothing
            .Carrusel = Nothing
            .Carrusel_Conf = Nothing
        End With
    End Sub

    ' Three folders of a user of their own on the server, which Panel_Opciones reads as it opens:
    ' Centro and Norte active, Guardia linked to guard "12".
    Private Sub Carpetas_En_Servidor(ByVal Usuario As String)
        ID_USUARIO = Usuario
        Carpeta_En_Servidor("Centro", "Calle Mayor", "HTML", "Publicidad")
        Carpeta_En_Servidor("Guardia", "Plaza", "HTML", "ST", "12")
        Carpeta_En_Servidor("Norte", "Avenida")
    End Sub

    Private Function Abrir_Panel(Optional ByVal Configurado As Integer = 0) As Panel_Opciones
        Dim Panel As New Panel_Opciones With {.Configurado = Configurado}
        Motor_Grabador.Instalar(Panel.WebBrowser_Carrusel)
        Panel.Show()
        Application.DoEvents()
        Return Panel
    End Function

    ' The add button, with the folder dialog answered: a name, a locator, Alta.
    Private Sub Añadir(ByVal Panel As Panel_Opciones, ByVal Nombre As String, ByVal Localizador As String)
        Al_Mostrarse(Of Carpeta_Form)(Sub(Dialogo)
                                          Dialogo.TextBox_Nombre.Text = Nombre
                                          Dialogo.TextBox_Localizador.Text = Localizador
                                          Clic(Dialogo.Button_Act)
                                      End Sub)
        Clic(Panel.Boton_Añadir_Carpeta)
    End Sub

    ' Selects the folder's row and releases a mouse button on it, as a click in the list does.
    Private Sub Pulsar_Carpeta(ByVal Panel As Panel_Opciones, ByVal Nombre As String, ByVal Boton As MouseButtons)
        For Each Fila As ListViewItem In Panel.ListView_Carpetas.Items
            Fila.Selected = Fila.Text = Nombre
        Next
        Invocar(Panel.ListView_Carpetas, "OnMouseUp", New MouseEventArgs(Boton, 1, 5, 5, 0))
    End Sub

    Private Function Indice(ByVal Nombre As String) As Integer
        Return Array.FindIndex(Carpetas, 1, id_carpetas, Function(C) C.Carpeta_Nombre = Nombre)
    End Function

    <Fact>
    Sub Panel_Opciones_Adds_A_Folder_To_The_Server_And_Refuses_Its_Name_In_Other_Case()
        Dim Panel As Panel_Opciones = Abrir_Panel()
        Añadir(Panel, "Opc-Nueva", "Calle Sol")
        Assert.Contains(태그생성("nombre", "Opc-Nueva") & 태그생성("localizador", "Calle Sol"), 웹문자열(NordeLio.My.MySettings.Default.Servidor & "carpetas/tabla?codigo=opciones"))
        Dim Fila As ListViewItem = Panel.ListView_Carpetas.Items.Cast(Of ListViewItem).Single(Function(F) F.Text = "Opc-Nueva")
        Assert.Equal("Calle Sol", Fila.SubItems(1).Text)
        Assert.Equal("Web", Carpetas(Fila.Tag).Carpeta_Modo)
        Dim Cuantas As Integer = id_carpetas

        Añadir(Panel, "OPC-nueva", "Otra")
        Assert.Equal(Cuantas, id_carpetas)
        ' Another session, whose list does not hold the folder yet: the server refuses the name.
        id_carpetas = 0
        Añadir(Panel, "opc-NUEVA", "Otra")
        Assert.Equal({"ERROR. Ya existe una carpeta con ese nombre.", "ERROR. No se pudo crear la carpeta en el servidor. Intente de nuevo."}, Avisos.Textos.ToArray)
        Assert.Equal(0, id_carpetas)
        Panel.Close()
    End Sub

    <Fact>
    Sub Panel_Opciones_Edits_A_Folder_By_Right_Click_And_Reloads_It()
        ' The folder form reads its guards from the server: the guard is put there.
        Dim Codigo As String = CarpetaFormTests.Guardiero("Farmacia Sol Opc")
        Dim Panel As Panel_Opciones = Abrir_Panel()
        Añadir(Panel, "Opc-Editar", "Antes")
        Al_Mostrarse(Of Carpeta_Form)(Sub(Dialogo)
                                          Dialogo.TextBox_Localizador.Text = "Despues"
                                          Clic(Dialogo.Control_Modo.Label_1)
                                          Clic(Dialogo.Control_ST.Label_1)
                                          Clic(Dialogo.Control_Orientacion.Label_1)
                                          Al_Mostrarse(Of Buscar_Farmacias)(Sub(Buscador)
                                                                                Buscador.TextBox1.Text = "sol opc"
                                                                                Buscador.ListView1.Items.Cast(Of ListViewItem).First(Function(Fila) Fila.Tag = Codigo).Selected = True
                                                                                Clic(Buscador.ListView1)
                                                                            End Sub)
                                          Clic(Dialogo.Button_Guardiero)
                                          ' Saved from the dialog's own loop, once the guard search has ended.
                                          Dialogo.BeginInvoke(Sub() Clic(Dialogo.Button_Act))
                                      End Sub)
        Pulsar_Carpeta(Panel, "Opc-Editar", MouseButtons.Right)
        Assert.DoesNotContain("ERROR. No se pudo modificar la carpeta en el servidor. Intente de nuevo.", Avisos.Textos)
        Dim Carpeta As 공용모듈.서버정보 = Carpetas(Indice("Opc-Editar"))
        Assert.Equal({"Despues", "HTML", "Publicidad", "Vertical", Codigo}, {Carpeta.Carpeta_Localizador, Carpeta.Carpeta_Modo, Carpeta.Carpeta_ST, Carpeta.Carpeta_Orientacion, Carpeta.Carpeta_Operacion})
        ' Linked to a guard, it is now an informative folder, listed by its guard's name.
        Assert.DoesNotContain("Opc-Editar", Panel.ListView_Carpetas.Items.Cast(Of ListViewItem).Select(Function(F) F.Text))
        Clic(Panel.Boton_Opcion_2)
        Assert.Contains("Farmacia Sol Opc", Panel.ListView_Carpetas.Items.Cast(Of ListViewItem).Select(Function(F) F.Text))
        Panel.Close()
    End Sub

    <Fact>
    Sub Panel_Opciones_Lists_At_Open_The_Servers_Active_Folders_Then_Informative_Ones_By_Their_Guard()
        Carpetas_En_Servidor("opciones-lista")
        Dim Panel As Panel_Opciones = Abrir_Panel()
        Dim Lista As ListView = Panel.ListView_Carpetas
        Assert.Equal({"Centro", "Norte"}, Lista.Items.Cast(Of ListViewItem).Select(Function(F) F.Text))
        Assert.Equal("Avenida", Lista.Items(1).SubItems(1).Text)
        Assert.Equal(1, Cliente_Visualizado_id)
        Assert.Equal("HTML" & vbCrLf & "Apagar", Panel.Boton_Carrusel.P_Texto)

        Clic(Panel.Boton_Opcion_2)
        Assert.Equal({"Farmacia Sol"}, Lista.Items.Cast(Of ListViewItem).Select(Function(F) F.Text))
        Assert.Equal("Centro histórico", Lista.Items(0).SubItems(1).Text)
        Assert.Equal(2, Cliente_Visualizado_id)
        Assert.Equal("HTML", Panel.Boton_Carrusel.P_Texto)
        Assert.Empty(Avisos.Textos)
        Panel.Close()
    End Sub

    <Fact>
    Sub Panel_Opciones_Previews_A_Web_Folder_At_Its_Page_On_The_Server()
        Dim Panel As Panel_Opciones = Abrir_Panel()
        Añadir(Panel, "Opc-Vista", "Muelle")
        Pulsar_Carpeta(Panel, "Opc-Vista", MouseButtons.Left)
        Assert.Equal(NordeLio.My.MySettings.Default.Servidor & "web?configurador=opciones&carpeta=Opc-Vista&actualizar=1", Motor_Grabador.Ultimo)
        Assert.Contains("<h1>Opc-Vista</h1><p>Muelle</p>", 웹문자열(Motor_Grabador.Ultimo))
        Panel.Close()
    End Sub

    <Fact>
    Sub Panel_Opciones_Keeps_The_Screens_Two_Addresses_Through_A_Folder_Edit_And_A_New_Start()
        ID_USUARIO = "opciones-direcciones"
        Dim Panel As Panel_Opciones = Abrir_Panel()
        Añadir(Panel, "Opc-Pantalla", "Muelle")
        ' The web-mode folder's content button: its two addresses typed in Carrusel_Conf and saved.
        Pulsar_Carpeta(Panel, "Opc-Pantalla", MouseButtons.Left)
        Al_Mostrarse(Of Carrusel_Conf)(Sub(Conf)
                                           For i = 1 To 5
                                               Conf.Controls.Find("TextBox_MAC1" & i, True)(0).Text = Mid("AAAABBBBCCCCDDDDEEEE", i * 4 - 3, 4)
                                               Conf.Controls.Find("TextBox_MAC2" & i, True)(0).Text = Mid("FFFFGGGGHHHHIIIIJJJJ", i * 4 - 3, 4)
                                           Next
                                           Clic(Conf.Button_Act)
                                       End Sub)
        Clic(Panel.Boton_Carrusel)
        ' A right click: only the locator changed.
        Al_Mostrarse(Of Carpeta_Form)(Sub(Dialogo)
                                          Dialogo.TextBox_Localizador.Text = "Dique"
                                          Clic(Dialogo.Button_Act)
                                      End Sub)
        Pulsar_Carpeta(Panel, "Opc-Pantalla", MouseButtons.Right)
        Panel.Close()

        ' The program started again, with an empty folder list: Carrusel_Conf shows what the server kept.
        Array.Clear(Carpetas, 0, Carpetas.Length)
        id_carpetas = 0
        Panel = Abrir_Panel()
        Pulsar_Carpeta(Panel, "Opc-Pantalla", MouseButtons.Left)
        Dim Vistas As String() = Nothing
        Al_Mostrarse(Of Carrusel_Conf)(Sub(Conf)
                                           Vistas = {Conf.TextBox_MAC11.Text & Conf.TextBox_MAC15.Text, Conf.TextBox_MAC21.Text & Conf.TextBox_MAC25.Text}
                                           Conf.Close()
                                       End Sub)
        Clic(Panel.Boton_Carrusel)
        Assert.Equal({"AAAAEEEE", "FFFFJJJJ"}, Vistas)
        Assert.Empty(Avisos.Textos)
        Panel.Close()
    End Sub

    <Fact>
    Sub Panel_Opciones_Previews_An_HTML_Folder_From_Its_Page_File()
        Carpetas_En_Servidor("opciones-html")
        Dim Panel As Panel_Opciones = Abrir_Panel()
        ' The folder's page file, as the contents' sync leaves it in the folder the panel made: the
        ' page's name, encrypted. Then a click on the folder.
        IO.File.WriteAllText(IO.Path.Combine(DirPath, "1", "carrusel.html"), New 공용모듈.암호화도구(Clave_QueryString & "Carrusel").암호화("carrusel.html"))
        Pulsar_Carpeta(Panel, "Centro", MouseButtons.Left)
        Assert.StartsWith("<html><body style=""background-color: rgb(0, 0, 0);"">file:///" & IO.Path.Combine(DirPath, "1", "Presentaciones", "carrusel.html") & "<script", Motor_Grabador.Ultimo)
        Assert.Contains("var width = 378;", Motor_Grabador.Ultimo)
        Panel.Close()
    End Sub

    <Fact>
    Sub Panel_Opciones_In_User_Mode_Gives_A_Button_To_Each_Folder()
        Carpetas_En_Servidor("opciones-usuario")
        Dim Panel As Panel_Opciones = Abrir_Panel(Configurado:=1)
        Assert.False(Panel.Panel_Admin.Visible)
        Assert.Equal({True, True, True, False, False}, {Panel.Boton_Cliente_1.Visible, Panel.Boton_Cliente_2.Visible, Panel.Boton_Cliente_3.Visible, Panel.Boton_Cliente_4.Visible, Panel.Boton_Cliente_5.Visible})
        Assert.Equal("Norte" & vbCrLf & "Avenida", Panel.Boton_Cliente_3.Text)
        Clic(Panel.Boton_Cliente_3)
        Assert.Equal(3, Cliente_Visualizado_id)
        Assert.Equal(Color.Green, Panel.Boton_Cliente_3.BackColor)
        Assert.Equal(Color.SlateGray, Panel.Boton_Cliente_1.BackColor)
        Assert.Equal("Web", Panel.Boton_Carrusel.P_Texto)
        Assert.Contains("carpeta=Norte&", Motor_Grabador.Ultimo)
        Panel.Close()
    End Sub

    <Fact>
    Sub Panel_Opciones_Opens_My_Details_Panels_And_The_Folders_Content_Screen()
        Carpetas_En_Servidor("opciones-abrir")
        Dim Panel As Panel_Opciones = Abrir_Panel()
        Dim Abiertas As New List(Of String)
        Al_Mostrarse(Of Mis_Datos_Panel)(Sub(Ventana) Abiertas.Add(Cerrar(Ventana, Ventana.GetType.Name)))
        Clic(Panel.Boton_Mis_Datos)
        Al_Mostrarse(Of Paneles_Control)(Sub(Ventana) Abiertas.Add(Cerrar(Ventana, Ventana.GetType.Name)))
        Clic(Panel.Boton_Paneles)
        ' Folder 1 is in HTML mode: its carousel, in its own folder; folder 3 is in web mode.
        Al_Mostrarse(Of Carrusel)(Sub(Ventana) Abiertas.Add(Cerrar(Ventana, Ventana.Control_Foto_List1.P_Directorio)))
        Clic(Panel.Boton_Carrusel)
        Pulsar_Carpeta(Panel, "Norte", MouseButtons.Left)
        Al_Mostrarse(Of Carrusel_Conf)(Sub(Ventana) Abiertas.Add(Cerrar(Ventana, Ventana.TextBox_Nombre.Text)))
        Clic(Panel.Boton_Carrusel)
        Assert.Equal({"Mis_Datos_Panel", "Paneles_Control", DirPath & IO.Path.DirectorySeparatorChar & "1" & IO.Path.DirectorySeparatorChar & "Presentaciones" & IO.Path.DirectorySeparatorChar, "Norte"}, Abiertas)
        Panel.Close()
    End Sub

    ' Paneles_Control's "+" button, with the panel dialog answered: the MAC's five boxes, the place,
    ' the mode, and the folders ticked by their rows.
    Private Sub Nuevo_Panel(ByVal Paneles As Paneles_Control, ByVal Mac As String, ByVal Lugar As String, ByVal Modo As String, ParamArray Filas As Integer())
        Al_Mostrarse(Of Panel_Control_Form)(Sub(Dialogo)
                                                Dim Cajas As TextBox() = {Dialogo.TextBox_MAC11, Dialogo.TextBox_MAC12, Dialogo.TextBox_MAC13, Dialogo.TextBox_MAC14, Dialogo.TextBox_MAC15}
                                                For i = 0 To 4
                                                    Cajas(i).Text = Mid(Mac, i * 4 + 1, 4)
                                                Next
                                                Dialogo.TextBox_Nombre.Text = Lugar
                                                Dialogo.ComboBox_Modo.SelectedItem = Modo
                                                For Each Fila As Integer In Filas
                                                    Dialogo.ListView_Carpetas.Items(Fila).Checked = True
                                                Next
                                                Clic(Dialogo.Button_Act)
                                            End Sub)
        Clic(Paneles.Button_Nuevo)
    End Sub

    Private Function Renglones(ByVal Lista As ListView) As String()
        Return Lista.Items.Cast(Of ListViewItem).Select(Function(F) String.Join(";", F.SubItems.Cast(Of ListViewItem.ListViewSubItem).Skip(1).Select(Function(S) S.Text))).ToArray
    End Function

    <Fact>
    Sub Paneles_Control_Adds_Panels_Read_Back_Into_Its_Two_Lists()
        Carpetas_En_Servidor("opciones-paneles")
        Leer_Carpetas()
        Dim Paneles As New Paneles_Control
        Paneles.Show()
        Application.DoEvents()
        Assert.Equal(0, Paneles.ListView_Paneles1.Items.Count + Paneles.ListView_Paneles2.Items.Count)
        Nuevo_Panel(Paneles, "AAAABBBBCCCCDDDDEEEE", "Entrada", "Por Defecto")
        Nuevo_Panel(Paneles, "FFFFGGGGHHHHIIIIJJJJ", "Caja", "Personalizado", 0, 2)
        Paneles.Close()

        Dim Otra As New Paneles_Control
        Otra.Show()
        Application.DoEvents()
        Assert.Equal({"Entrada;AAAABBBBCCCCDDDDEEEE;"}, Renglones(Otra.ListView_Paneles1))
        Assert.Equal({"Caja;FFFFGGGGHHHHIIIIJJJJ;Calle Mayor, Avenida, "}, Renglones(Otra.ListView_Paneles2))
        Assert.Equal("Pizarrón", Otra.ListView_Paneles2.Items(0).Text)
        Assert.Empty(Avisos.Textos)
        Otra.Close()
    End Sub

    <Fact>
    Sub Paneles_Control_Edits_A_Panel_By_Double_Click()
        Carpetas_En_Servidor("opciones-editar")
        Leer_Carpetas()
        Dim Paneles As New Paneles_Control
        Paneles.Show()
        Application.DoEvents()
        Nuevo_Panel(Paneles, "KKKKLLLLMMMMNNNNOOOO", "Sala", "Personalizado", 1)
        Dim Vistos As New List(Of String)
        Al_Mostrarse(Of Panel_Control_Form)(Sub(Dialogo)
                                                Vistos.Add(Dialogo.TextBox_MAC13.Text & " " & Dialogo.TextBox_Nombre.Text & " " & Dialogo.ListView_Carpetas.Items(1).Checked)
                                                Dialogo.TextBox_Nombre.Text = "Sala grande"
                                                Dialogo.ListView_Carpetas.Items(0).Checked = True
                                                Clic(Dialogo.Button_Act)
                                            End Sub)
        Paneles.ListView_Paneles2.Items(0).Selected = True
        Invocar(Paneles.ListView_Paneles2, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal({"MMMM Sala True"}, Vistos)
        Assert.Equal({"Sala grande;KKKKLLLLMMMMNNNNOOOO;Calle Mayor, Plaza, "}, Renglones(Paneles.ListView_Paneles2))
        Assert.Empty(Avisos.Textos)
        Paneles.Close()
    End Sub

    <Fact>
    Sub Paneles_Control_Refuses_A_MAC_Of_Other_Length()
        ID_USUARIO = "opciones-mac"
        Dim Paneles As New Paneles_Control
        Paneles.Show()
        Application.DoEvents()
        Nuevo_Panel(Paneles, "AAAABBBBCCCCDDD", "Corta", "Por Defecto")
        Assert.Equal({"ERROR. La MAC debe tener 20 caracteres."}, Avisos.Textos.ToArray)
        Assert.Equal(0, Paneles.ListView_Paneles1.Items.Count)
        Paneles.Close()
    End Sub

    Private Function Cajas_Mis_Datos(ByVal Datos As Mis_Datos_Panel) As TextBox()
        Return {Datos.TextBox_Nombre, Datos.TextBox_Contacto, Datos.TextBox_Direccion, Datos.TextBox_Poblacion, Datos.TextBox_Provincia, Datos.TextBox_COD_POS, Datos.TextBox_NIF, Datos.TextBox_Telefono, Datos.TextBox_Email}
    End Function

    Private Function Abrir_Mis_Datos() As Mis_Datos_Panel
        Dim Datos As New Mis_Datos_Panel
        Datos.Show()
        Application.DoEvents()
        Return Datos
    End Function

    <Fact>
    Sub Mis_Datos_Panel_Saves_The_Nine_Details_And_Reads_Them_Again()
        ID_USUARIO = "opciones-datos"
        Dim Valores As String() = {"Tienda Sol", "Ana", "Calle Luna 3", "Vigo", "Pontevedra", "36201", "B12345678", "986000000", "ana@sol.es"}
        ' The first time the server has nothing yet: the screen says so and stays for typing them.
        Dim Datos As Mis_Datos_Panel = Abrir_Mis_Datos()
        For i = 0 To 8
            Cajas_Mis_Datos(Datos)(i).Text = Valores(i)
        Next
        Clic(Datos.Button_Actualizar)
        Assert.False(Datos.Visible)
        Datos.Close()

        Datos = Abrir_Mis_Datos()
        Assert.Equal(Valores, Cajas_Mis_Datos(Datos).Select(Function(Caja) Caja.Text))
        Datos.TextBox_Telefono.Text = "986111111"
        Clic(Datos.Button_Actualizar)
        Datos.Close()
        Datos = Abrir_Mis_Datos()
        Assert.Equal("986111111", Datos.TextBox_Telefono.Text)
        Assert.Equal({"No hay informacion de mis datos en el servidor. intenta de nuevo."}, Avisos.Textos.ToArray)
        Datos.Close()
    End Sub

    <Fact>
    Sub Mis_Datos_Panel_Says_Its_Details_Are_Missing_When_The_Server_Has_None()
        ID_USUARIO = "opciones-sin-datos"
        Abrir_Mis_Datos().Close()
        Assert.Equal({"No hay informacion de mis datos en el servidor. intenta de nuevo."}, Avisos.Textos.ToArray)
    End Sub

    <Fact>
    Sub Inicio_Alta_Sends_The_Registration_And_Shows_The_Servers_Plain_Answer()
        ID_Licencia = "12345678901234567890"
        Dim Alta As New Inicio_Alta
        Alta.Show()
        Alta.TextBox_Nombre.Text = "Tienda Sol"
        Alta.TextBox_Email.Text = "ana@sol.es"
        Clic(Alta.Boton_Alta)
        Assert.Equal({"Alta enviada correctamente"}, Avisos.Textos.ToArray)
        Alta.Close()
        ID_Licencia = Nothing
    End Sub

    ' Runs Accion on the form of type T once it is on screen, as a user answering that dialog: shown as
    ' a dialog, no message box open, and no form's Load still running below this tick (a message box in
    ' a Load lets ticks run before that Load ends).
    Private Sub Al_Mostrarse(Of T As Form)(ByVal Accion As Action(Of T))
        Dim Reloj As New Timer With {.Interval = 50}
        Relojes.Add(Reloj)
        AddHandler Reloj.Tick, Sub()
                                   Dim Abiertas As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList
                                   Dim Ventana As T = Abiertas.OfType(Of T).FirstOrDefault(Function(F) F.Visible AndAlso F.Modal)
                                   If Ventana Is Nothing OrElse Abiertas.Any(Function(F) F.GetType.Name.Contains("MessageBox")) OrElse
                                      New StackTrace().GetFrames().Any(Function(Marco) Marco.GetMethod.Name = "OnLoad") Then Exit Sub
                                   Reloj.Dispose()
                                   Accion(Ventana)
                               End Sub
        Reloj.Start()
    End Sub

    ' What a screen shows, read as it is closed.
    Private Function Cerrar(ByVal Ventana As Form, ByVal Dato As String) As String
        Ventana.Close()
        Return Dato
    End Function

    Private Sub Invocar(ByVal Control As Control, ByVal Metodo As String, ByVal Argumentos As EventArgs)
        Control.GetType.GetMethod(Metodo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Control, {Argumentos})
    End Sub

    ' The page engine that the WebBrowser lacks under Mono, as a recorder: it keeps the last address
    ' the control is sent to (Navigation.Go) or the last HTML it is given (the document's OuterHTML).
    Private NotInheritable Class Motor_Grabador
        Inherits Runtime.Remoting.Proxies.RealProxy

        Public Shared Ultimo As String

        Sub New(ByVal Interfaz As Type)
            MyBase.New(Interfaz)
        End Sub

        Shared Sub Instalar(ByVal Navegador As WebBrowser)
            Ultimo = Nothing
            Dim Motor As Reflection.FieldInfo = GetType(WebBrowserBase).GetField("webHost", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            Motor.SetValue(Navegador, New Motor_Grabador(Motor.FieldType).GetTransparentProxy)
        End Sub

        Public Overrides Function Invoke(ByVal Mensaje As Runtime.Remoting.Messaging.IMessage) As Runtime.Remoting.Messaging.IMessage
            Dim Llamada As Runtime.Remoting.Messaging.IMethodCallMessage = Mensaje
            If Llamada.MethodName = "Go" OrElse Llamada.MethodName = "set_OuterHTML" Then Ultimo = Llamada.Args(0)
            Dim Tipo As Type = DirectCast(Llamada.MethodBase, Reflection.MethodInfo).ReturnType
            Dim Valor As Object = Nothing
            If Tipo.IsInterface Then
                Valor = New Motor_Grabador(Tipo).GetTransparentProxy
            ElseIf Tipo.IsValueType AndAlso Tipo IsNot GetType(Void) Then
                Valor = Activator.CreateInstance(Tipo)
            End If
            Return New Runtime.Remoting.Messaging.ReturnMessage(Valor, Nothing, 0, Llamada.LogicalCallContext, Llamada)
        End Function

    End Class

    ' Closes every message box the forms show and keeps its text.
    Private NotInheritable Class Avisos_Cerrados
        Implements IDisposable

        Public ReadOnly Textos As New Collections.Generic.List(Of String)
        Private WithEvents Reloj As New Timer With {.Interval = 50}

        Sub New()
            Reloj.Start()
        End Sub

        Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
            For Each Ventana As Form In Linq.Enumerable.ToList(Linq.Enumerable.Cast(Of Form)(Application.OpenForms))
                If Ventana.GetType.Name.Contains("MessageBox") Then
                    Dim Campo As Reflection.FieldInfo = Ventana.GetType.GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                    Textos.Add(If(Campo Is Nothing, Ventana.Text, CStr(Campo.GetValue(Ventana))))
                    Ventana.Close()
                End If
            Next
        End Sub

        Sub Dispose() Implements IDisposable.Dispose
            Reloj.Dispose()
        End Sub

    End Class

End Class
