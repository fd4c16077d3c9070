' Back office B: the folder form with its TV-panel and guard pickers, and the web-mode settings.
Public Class CarpetaFormTests

    ' Answers the program's requests on My.Settings.Servidor as Respuesta says, given the decrypted
    ' "q=" value; keeps each request's address and that value.
    Private Function Servir(ByVal Respuesta As Func(Of String, String), ByVal Recibidas As List(Of String())) As Net.HttpListener
        Dim Oyente As New Net.HttpListener
        Oyente.Prefixes.Add(NordeLio.My.MySettings.Default.Servidor)
        Oyente.Start()
        Task.Run(Sub()
                     Do
                         Dim Contexto As Net.HttpListenerContext
                         Try
                             Contexto = Oyente.GetContext()
                         Catch ex As Exception
                             Exit Do
                         End Try
                         Dim Direccion As String = Contexto.Request.RawUrl
                         Dim Q As String = Direccion.Substring(Direccion.IndexOf("q=") + 2).Split("&"c)(0)
                         Dim Cuerpo As String = New 공용모듈.암호화도구(Clave_QueryString).복호화(Net.WebUtility.UrlDecode(Q))
                         Recibidas.Add({Direccion, Cuerpo})
                         Dim Bytes As Byte() = Text.Encoding.UTF8.GetBytes(Respuesta(Cuerpo))
                         Contexto.Response.OutputStream.Write(Bytes, 0, Bytes.Length)
                         Contexto.Response.Close()
                     Loop
                 End Sub)
        Return Oyente
    End Function

    Private Function Logo_Base64() As String
        Dim Memoria As New IO.MemoryStream
        Call New Bitmap(8, 8).Save(Memoria, Imaging.ImageFormat.Png)
        Return Convert.ToBase64String(Memoria.ToArray)
    End Function

    <Fact>
    Sub Carpeta_Form_Opens_To_Add_A_Folder()
        Dim Ventana As New Carpeta_Form With {.Operacion = "Añadir", .Carpeta_nombre = "", .Localizador = "", .Guardiero_ID = ""}
        Ventana.Show()
        Application.DoEvents()
        Assert.Equal("Alta", Ventana.Button_Act.Text)
        Assert.False(Ventana.Panel_Paneles.Visible)
        Assert.False(Ventana.Panel_Guardiero.Visible)
        Assert.False(Ventana.Control_Modo.Label_2.Visible)
        Ventana.Close()
    End Sub

    <Fact>
    Sub Carpeta_Form_Modifies_A_Folder_With_Its_Panels_And_Guard()
        DirPath = IO.Path.GetTempPath()
        Cliente_Visualizado_id = 1
        ID_USUARIO = "7"
        Tabla_paneles_guardieros(1) = New 공용모듈.항목정보 With {.ID = "12", .Nombre = "Farmacia Sol", .Zona = "3", .Logo = Logo_Base64()}
        Tabla_paneles_guardieros_num = 1
        Dim Fila_TV As String = 태그생성("id", "4") & 태그생성("mac", "AAAABBBBCCCCDDDDEEEE") & 태그생성("localizador", "Entrada")
        Dim Control_1 As String = 태그생성("id", "8") & 태그생성("mac", "FFFFGGGGHHHHIIIIJJJJ") & 태그생성("localizador", "Caja") & 태그생성("Modo", "1") & 태그생성("id_carpetas", "3/5/")
        Dim Control_2 As String = 태그생성("id", "9") & 태그생성("mac", "KKKK") & 태그생성("localizador", "Otra") & 태그생성("Modo", "1") & 태그생성("id_carpetas", "6/")
        Dim Recibidas As New List(Of String())
        Dim Oyente As Net.HttpListener = Servir(Function(Cuerpo) 태그생성("db", "si") & If(Cuerpo.Contains(태그생성("tabla", "paneles_tv")),
                                                   태그생성("paneles_tv", Fila_TV & "|"),
                                                   태그생성("paneles_control", Control_1 & "|" & Control_2)), Recibidas)
        Dim Ventana As New Carpeta_Form With {.Operacion = "Modificar", .Carpeta_nombre = "Tienda", .ID_Carpeta = 5, .Modo = "HTML", .ST = "Publicidad", .Orientacion = "Vertical", .Guardiero_ID = "12"}
        Try
            Ventana.Show()
            Application.DoEvents()
        Finally
            Oyente.Close()
        End Try
        Assert.Equal({"AAAABBBBCCCCDDDDEEEE - Entrada"}, Ventana.ListBox_Paneles_TV.Items.Cast(Of String))
        Assert.Equal({"FFFFGGGGHHHHIIIIJJJJ - Caja"}, Ventana.ListBox_Paneles_Control.Items.Cast(Of String))
        Assert.Contains(태그생성("id_carpeta", "5"), Recibidas(0)(1))
        Assert.Contains(태그생성("tenant", "7"), Recibidas(1)(1))
        Assert.Equal("Guardar", Ventana.Button_Act.Text)
        Assert.Equal(1, Ventana.Control_Modo.P_Valor)
        Assert.Equal(1, Ventana.Control_ST.P_Valor)
        Assert.Equal(1, Ventana.Control_Orientacion.P_Valor)
        Assert.Equal("Farmacia Sol", Ventana.Button_Guardiero.Text)
        Assert.Equal("3", Ventana.Label_G_Zona.Text)
        Assert.NotNull(Ventana.PictureBox_qr.Image)
        Ventana.Close()
    End Sub

    <Fact>
    Sub Buscar_Farmacias_Lists_At_Most_Twenty_Matches_From_Three_Letters()
        For i As Integer = 1 To 25
            Tabla_paneles_guardieros(i) = New 공용모듈.항목정보 With {.ID = CStr(100 + i), .Nombre = "Farmacia " & i, .Zona = CStr(i), .Direccion = "Calle " & i, .Poblacion = "Lugo"}
        Next
        Tabla_paneles_guardieros(26) = New 공용모듈.항목정보 With {.ID = "200", .Nombre = "Botica Real"}
        Tabla_paneles_guardieros_num = 26
        Dim Ventana As New Buscar_Farmacias
        Ventana.Show()
        Application.DoEvents()
        Ventana.TextBox1.Text = "fa"
        Assert.Equal(0, Ventana.ListView1.Items.Count)
        Ventana.TextBox1.Text = "FAR"
        Assert.Equal(20, Ventana.ListView1.Items.Count)
        Ventana.TextBox1.Text = "botica"
        Assert.Equal("200", Ventana.ListView1.Items(0).Tag)
        Ventana.ListView1.Items(0).Selected = True
        Clic(Ventana.ListView1)
        Assert.Equal("200", Ventana.Busqueda)
        Assert.False(Ventana.Visible)
        Ventana.Close()
    End Sub

    <Fact>
    Sub Panel_TV_Form_Splits_A_Twenty_Character_Mac_And_Joins_It_Back()
        Dim Ventana As New Panel_TV_Form With {.MAC = "AAAABBBBCCCCDDDDEEEE", .Localizacion = "Entrada", .Modo = "Modificar"}
        Ventana.Show()
        Application.DoEvents()
        Assert.Equal("EEEE", Ventana.TextBox_MAC15.Text)
        Assert.True(Ventana.Button_Borrar.Visible)
        Ventana.TextBox_MAC15.Text = "ZZZZ"
        Clic(Ventana.Button_Act)
        Assert.Equal("AAAABBBBCCCCDDDDZZZZ", Ventana.MAC)
        Assert.Equal(1, Ventana.Estado)
        Ventana.Close()

        Dim Corta As New Panel_TV_Form With {.MAC = "AAAABBBBCC", .Localizacion = "", .Modo = "Añadir"}
        Corta.Show()
        Application.DoEvents()
        Assert.Equal("BBBB", Corta.TextBox_MAC12.Text)
        Assert.Equal("", Corta.TextBox_MAC13.Text)
        Assert.False(Corta.Button_Borrar.Visible)
        Corta.Close()
    End Sub

    <Fact>
    Sub Carrusel_Conf_Shows_The_Folder_And_Sends_A_Changed_Name()
        Cliente_Visualizado_id = 2
        Carpetas(2) = New 공용모듈.서버정보 With {.Carpeta_ID = 9, .Carpeta_Nombre = "Sala", .문자4 = "AAAABBBBCCCCDDDDEEEE", .문자6 = ""}
        Serial = "1234-5678-9012-3456-7890"
        Dim Recibidas As New List(Of String())
        Dim Oyente As Net.HttpListener = Servir(Function(Cuerpo) 태그생성("res", "OK"), Recibidas)
        Dim Ventana As New Carrusel_Conf
        Try
            Ventana.Show()
            Application.DoEvents()
            Assert.Equal("Sala", Ventana.TextBox_Nombre.Text)
            Assert.Equal("CCCC", Ventana.TextBox_MAC13.Text)
            Assert.Equal("", Ventana.TextBox_MAC21.Text)
            Ventana.TextBox_Nombre.Text = "Sala Norte"
            Clic(Ventana.Button_Act)
        Finally
            Oyente.Close()
        End Try
        Assert.Equal("9", Recibidas.Single()(1))
        Assert.Contains("&rem1=Sala+Norte&rem2=AAAABBBBCCCCDDDDEEEE&rem3=&mac=12345678901234567890", Recibidas.Single()(0))
        Assert.Equal("Sala Norte", Carpetas(2).Carpeta_Nombre)
        Assert.False(Ventana.Visible)
        Ventana.Close()
    End Sub

End Class
