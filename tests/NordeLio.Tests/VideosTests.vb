Imports System.IO

' The video playlist of one screen: Videos, its options (Videos_Conf), the server's catalogue
' (Videos_Servidor), and the clips ffmpeg makes. Each test works in a new base folder; the server is
' the stand-in that tests/run.sh starts, whose video library the tests fill first.
Public Class VideosTests
    Implements IDisposable

    ' The address of the server stand-in that tests/run.sh starts.
    Private Shared ReadOnly Servidor As String = NordeLio.My.MySettings.Default.Servidor
    ' A one-second 320x180 clip, and the library: three videos for horizontal screens in two
    ' categories, and for vertical screens ten in six categories (five in the last), each with its
    ' thumbnail.
    Private Shared ReadOnly Clip As String = Path.Combine(Path.GetTempPath(), "nordelio-videos-clip.mp4")
    Private Shared ReadOnly Biblioteca As String() = {"Horizontal/Farmacia/promo_1", "Horizontal/Farmacia/promo_2", "Horizontal/Salud/consejo", "Vertical/Farmacia/vertical",
        "Vertical/Clima/clima", "Vertical/Eventos/evento", "Vertical/Noticias/noticia", "Vertical/Ofertas/oferta"}.Concat(Enumerable.Range(1, 5).Select(Function(i) "Vertical/Turnos/turno_" & i)).ToArray

    Private ReadOnly Base As String

    Shared Sub New()
        Process.Start(New ProcessStartInfo("ffmpeg", "-y -loglevel error -f lavfi -i testsrc=size=320x180:rate=25 -t 1 -pix_fmt yuv420p """ & Clip & """") With {.UseShellExecute = False}).WaitForExit()
        Using Cliente As New Net.WebClient, Miniatura As New Bitmap(192, 108), Png As New MemoryStream
            Miniatura.Save(Png, Imaging.ImageFormat.Png)
            For Each Video As String In Biblioteca
                Cliente.UploadData(Servidor & "videos/" & Video & ".mp4", "PUT", File.ReadAllBytes(Clip))
                Cliente.UploadData(Servidor & "videos/" & Video & ".png", "PUT", Png.ToArray)
            Next
        End Using
    End Sub

    Sub New()
        Base = Path.Combine(Path.GetTempPath(), "nordelio-videos-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Base)
        DirPath = Base
        ID_USUARIO = "pruebasvideos"
        Cliente_Visualizado_id = 1
        Carpetas(1).Carpeta_Nombre = "Pantalla " & Guid.NewGuid.ToString("N")
        Carpetas(1).Carpeta_Orientacion = conf1.Horizontal
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        Try : Directory.Delete(Base, True) : Catch : End Try
    End Sub

    Private Function Ruta(ParamArray Partes() As String) As String
        Return Path.Combine({Base}.Concat(Partes).ToArray)
    End Function

    Private Function Abrir(Of T As {Form, New})() As T
        Dim Ventana As New T
        Ventana.Show()
        Application.DoEvents()
        Return Ventana
    End Function

    ' A press of the mouse on a control, as a user gives it.
    Private Sub Pulsar(ByVal Control As Control)
        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Control, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
    End Sub

    <Fact>
    Sub Videos_Opens_And_Writes_The_Screens_Default_Config()
        Dim Ventana As Videos = Abrir(Of Videos)()
        Dim Config As String = File.ReadAllText(Ruta("1", "video.conf"))
        Assert.Equal("000000", 태그값(Config, conf1.Transparencia))
        Assert.Equal("10", 태그값(Config, conf1.Img_Alto))
        Assert.Equal(conf1.No_Rotacion, 태그값(Config, conf1.Poner_Logos))
        Assert.True(Directory.Exists(Ruta("1", "Videos")))
        Assert.True(Directory.Exists(Ruta("Girar")))
        Assert.True(Directory.Exists(Ruta("PDF")))
        Assert.False(Ventana.Panel_Proceso.Visible)
        Ventana.Close()
    End Sub

    <Fact>
    Sub Videos_Conf_Reads_The_Default_Config_And_Reads_Back_What_It_Saves()
        Abrir(Of Videos)().Close()

        Dim Opciones As Videos_Conf = Abrir(Of Videos_Conf)()
        Assert.Equal(10, Opciones.TrackBar_Duracion.Value)
        Assert.Equal(Color.Black.ToArgb, Opciones.Button_Color_Fondo.BackColor.ToArgb)
        Assert.Equal(0, Opciones.CheckBox_Efecto.P_Valor)

        Opciones.TrackBar_Duracion.Value = 4
        Opciones.Button_Color_Fondo.BackColor = Color.FromArgb(255, &H12, &H34, &H56)
        Opciones.CheckBox_Redimensionar.P_Valor = 1
        Opciones.CheckBox_Efecto.P_Valor = 1
        Clic(Opciones.Boton_Terminar)
        Assert.False(Opciones.Visible)
        Opciones.Close()

        Dim Config As String = File.ReadAllText(Ruta("1", "video.conf"))
        Assert.Equal("4", 태그값(Config, conf1.Img_Alto))
        Assert.Equal("123456", 태그값(Config, conf1.Transparencia))
        Assert.Equal(conf1.Si_Rotacion, 태그값(Config, conf1.Rotaciones))

        Dim Otra As Videos_Conf = Abrir(Of Videos_Conf)()
        Assert.Equal(4, Otra.TrackBar_Duracion.Value)
        Assert.Equal(Color.FromArgb(255, &H12, &H34, &H56).ToArgb, Otra.Button_Color_Fondo.BackColor.ToArgb)
        Assert.Equal(1, Otra.CheckBox_Redimensionar.P_Valor)
        Assert.Equal(1, Otra.CheckBox_Efecto.P_Valor)
        Assert.Equal(0, Otra.CheckBox_Logo.P_Valor)
        Otra.Close()
    End Sub

    <Fact>
    Sub Videos_Conf_Saves_The_Logo_On_Only_Once_A_Logo_Is_Picked()
        Abrir(Of Videos)().Close()
        Dim Antes As String = File.ReadAllText(Ruta("1", "video.conf"))
        Dim Logo As String = Ruta("rojo.png")
        Using Imagen As New Bitmap(100, 100)
            Imagen.Save(Logo, Imaging.ImageFormat.Png)
        End Using
        Using Usuario As New Usuario
            Dim Opciones As Videos_Conf = Abrir(Of Videos_Conf)()
            Opciones.CheckBox_Logo.P_Valor = 1
            Clic(Opciones.Boton_Terminar)
            Assert.Equal({NordeLio.My.Resources.Primero_Añada_un_logo_en_el_botón_Logos}, Usuario.Avisos)
            Assert.True(Opciones.Visible)
            Assert.Equal(Antes, File.ReadAllText(Ruta("1", "video.conf")))

            Usuario.Archivos = {Logo}
            Clic(Opciones.PictureBox_Logo)
            Assert.Equal(File.ReadAllBytes(Logo), File.ReadAllBytes(Ruta("1", "logo.png")))
            Assert.Equal(100, Opciones.PictureBox_Logo.Image.Width)
            Clic(Opciones.Boton_Terminar)
            Assert.False(Opciones.Visible)
            Assert.Equal(conf1.Si_Rotacion, 태그값(File.ReadAllText(Ruta("1", "video.conf")), conf1.Poner_Logos))
            Opciones.Close()
        End Using
    End Sub

    <Fact>
    Sub A_Photo_Imported_In_Videos_Becomes_A_Clip_On_The_Configured_Canvas_With_Logo_And_Thumbnail()
        Dim Ventana As Videos = Abrir(Of Videos)()
        Using Logo As New Bitmap(100, 100)
            Graphics.FromImage(Logo).Clear(Color.Red)
            Logo.Save(Ruta("1", "logo.png"), Imaging.ImageFormat.Png)
        End Using
        Dim Opciones As Videos_Conf = Abrir(Of Videos_Conf)()
        Opciones.Button_Color_Fondo.BackColor = Color.Navy
        Opciones.TrackBar_Duracion.Value = 2
        Opciones.CheckBox_Logo.P_Valor = 1
        Clic(Opciones.Boton_Terminar)
        Opciones.Close()

        Dim Foto As String = Ruta("foto.png")
        Using Imagen As New Bitmap(800, 600)
            Graphics.FromImage(Imagen).Clear(Color.Orange)
            Imagen.Save(Foto, Imaging.ImageFormat.Png)
        End Using
        Using Usuario As New Usuario With {.Archivos = {Foto}}
            Clic(Ventana.Boton_Añadir_Foto)
            Assert.Empty(Usuario.Avisos)
        End Using

        Assert.Equal(1, Cuenta_PlayListTotal)
        Assert.Equal(1, Ventana.Control_Foto_List1.Panel_Contenedor.Controls.Count)
        Dim Entrada As 공용모듈.자료정보 = PlayList_Ficha(1)
        Assert.Equal(conf1.Video_Source, Entrada.Tipo_Fichero)
        Assert.Equal("1920x1080 2.0", Sondear(Ruta("1", "Videos", Entrada.Nombre_Fichero)))
        ' The thumbnail: the photo fills the height, centred on the navy canvas; the red logo sits
        ' at the top right.
        Using Miniatura As New Bitmap(Ruta("1", "Videos", Entrada.FadeOut))
            Assert.Equal(New Size(320, 180), Miniatura.Size)
            Assert.True(Miniatura.GetPixel(20, 90).B > 90 AndAlso Miniatura.GetPixel(20, 90).R < 40)
            Assert.True(Miniatura.GetPixel(160, 90).R > 200 AndAlso Miniatura.GetPixel(160, 90).G > 100)
            Assert.True(Miniatura.GetPixel(300, 20).R > 200 AndAlso Miniatura.GetPixel(300, 20).G < 60)
        End Using

        ' A file that is no picture: its own error is shown.
        Dim Falsa As String = Ruta("falsa.png")
        File.WriteAllText(Falsa, "no es una imagen")
        Dim Error_Imagen As String = Assert.ThrowsAny(Of Exception)(Function() Image.FromFile(Falsa)).Message
        Using Usuario As New Usuario With {.Archivos = {Falsa}}
            Clic(Ventana.Boton_Añadir_Foto)
            Assert.Equal(Error_Imagen, Usuario.Avisos.First)
        End Using
        ' The logo file gone: the photo's clip is still made, without the logo.
        File.Delete(Ruta("1", "logo.png"))
        Using Usuario As New Usuario With {.Archivos = {Foto}}
            Clic(Ventana.Boton_Añadir_Foto)
        End Using
        Assert.Equal(2, Cuenta_PlayListTotal)
        Assert.Equal("1920x1080 2.0", Sondear(Ruta("1", "Videos", PlayList_Ficha(2).Nombre_Fichero)))
        Ventana.Close()
    End Sub

    <Fact>
    Sub Videos_Imports_Video_Files_Until_One_Is_Over_200_000_000_Bytes()
        Carpetas(1).Carpeta_Orientacion = conf1.Vertical
        Dim Ventana As Videos = Abrir(Of Videos)()
        ' A sparse file: its length is past the limit, but it takes no room on the disk.
        Dim Enorme As String = Ruta("enorme.mp4")
        Using Archivo As FileStream = File.Create(Enorme)
            Archivo.SetLength(200000001)
        End Using
        Using Usuario As New Usuario With {.Archivos = {Clip, Enorme, Clip}}
            Clic(Ventana.Boton_Añadir_Video)
            Assert.Equal({conf1.Max_Video}, Usuario.Avisos)
        End Using

        Assert.Equal(1, Cuenta_PlayListTotal)
        Assert.Equal("1080x1920 1.0", Sondear(Ruta("1", "Videos", PlayList_Ficha(1).Nombre_Fichero)))
        Assert.True(File.Exists(Ruta("1", "Videos", PlayList_Ficha(1).FadeOut)))
        Assert.Single(Directory.GetFiles(Ruta("Girar")))

        ' A file ffmpeg can't read: ffmpeg's own error is shown.
        Dim Roto As String = Ruta("roto.mp4")
        File.WriteAllText(Roto, "no es un video")
        Using Usuario As New Usuario With {.Archivos = {Roto}}
            Clic(Ventana.Boton_Añadir_Video)
            Assert.Contains("Invalid data found when processing input", Usuario.Avisos.Single)
        End Using
        Assert.Equal(1, Cuenta_PlayListTotal)
        Ventana.Close()
    End Sub

    <Fact>
    Sub Videos_Servidor_Shows_The_Servers_Catalogue_By_Category_And_Hands_Back_The_Chosen_Video()
        Dim Catalogo As Videos_Servidor = Abrir(Of Videos_Servidor)()
        Assert.Equal({"Farmacia", "Salud"}, {Catalogo.Button_Familia_1.Text, Catalogo.Button_Familia_2.Text})
        Assert.Equal({False, False, False}, {Catalogo.Button_Familia_3.Enabled, Catalogo.Button_Familia_4.Enabled, Catalogo.Button_Familia_5.Enabled})
        ' Farmacia first, and only the horizontal screen's videos of it.
        Assert.Equal(2, Catalogo.Panel_Contenedor.Controls.Count)
        Assert.True(File.Exists(Ruta("Items", "Videos", "vertical.png")))

        Clic(Catalogo.Button_Familia_2)
        Dim Miniatura As Control = Assert.Single(Catalogo.Panel_Contenedor.Controls.Cast(Of Control))
        Pulsar(Miniatura)
        Catalogo.DescargarToolStripMenuItem.PerformClick()
        Assert.False(Catalogo.Visible)
        Assert.Equal("consejo.mp4", Videos_Servidor.CTV_Modelo_Items(Catalogo.Video_Seleccionado).Item_Archivo_Low)

        ' Shown again, a thumbnail pressed, and the window closed: no video is handed back.
        Catalogo.Show()
        Pulsar(Miniatura)
        Catalogo.Close()
        Assert.Equal(0, Catalogo.Video_Seleccionado)

        ' A vertical screen: its own categories only, the first five.
        Carpetas(1).Carpeta_Orientacion = conf1.Vertical
        Dim Vertical As Videos_Servidor = Abrir(Of Videos_Servidor)()
        Assert.Equal({"Clima", "Eventos", "Farmacia", "Noticias", "Ofertas"}, {Vertical.Button_Familia_1, Vertical.Button_Familia_2, Vertical.Button_Familia_3, Vertical.Button_Familia_4, Vertical.Button_Familia_5}.Select(Function(Boton) Boton.Text))
        Vertical.Close()
    End Sub

    <Fact>
    Sub Videos_Downloads_The_Video_Chosen_In_Videos_Servidor_And_Terminar_Sends_The_Playlist()
        Dim Ventana As Videos = Abrir(Of Videos)()
        Using Usuario As New Usuario
            Usuario.Elegir = Sub(Catalogo)
                                 Clic(Catalogo.Button_Familia_2)
                                 Pulsar(Catalogo.Panel_Contenedor.Controls(0))
                                 Catalogo.DescargarToolStripMenuItem.PerformClick()
                             End Sub
            Clic(Ventana.Control_Boton1)
            Assert.Empty(Usuario.Avisos)
        End Using
        Assert.Equal(1, Cuenta_PlayListTotal)
        Assert.Equal(File.ReadAllBytes(Clip), File.ReadAllBytes(Ruta("1", "Videos", PlayList_Ficha(1).Nombre_Fichero)))
        Assert.True(File.Exists(Ruta("1", "Videos", PlayList_Ficha(1).FadeOut)))
        ' A video the server no longer has: the error is shown, and the list is as it was.
        Using Usuario As New Usuario
            Usuario.Elegir = Sub(Catalogo)
                                 Pulsar(Catalogo.Panel_Contenedor.Controls(0))
                                 Catalogo.DescargarToolStripMenuItem.PerformClick()
                                 Videos_Servidor.CTV_Modelo_Items(Catalogo.Video_Seleccionado).Item_Archivo_Low = "retirado.mp4"
                             End Sub
            Clic(Ventana.Control_Boton1)
            Assert.Single(Usuario.Avisos)
        End Using
        Assert.False(Ventana.Panel_Proceso.Visible)
        Assert.Equal(1, Cuenta_PlayListTotal)

        Clic(Ventana.Boton_Terminar)
        Assert.False(Ventana.Visible)
        Using Cliente As New Net.WebClient
            Dim Publicada As String = Servidor & ID_USUARIO & "/" & Uri.EscapeDataString(Carpetas(1).Carpeta_Nombre) & "/Videos/playlist.txt"
            Assert.Equal(File.ReadAllBytes(Ruta("1", "Videos", "playlist.txt")), Cliente.DownloadData(Publicada))
        End Using
        Ventana.Close()
    End Sub

    ' Answers, as a user would, the windows the form under test waits in (a modal window runs its own
    ' loop, where this timer still ticks): Mono's file dialog, a form of its own, gets Archivos; a
    ' message box is read into Avisos and closed; a Videos_Servidor is handed to Elegir.
    Private NotInheritable Class Usuario
        Implements IDisposable

        Public Archivos As String()
        Public Elegir As Action(Of Videos_Servidor)
        Public ReadOnly Avisos As New List(Of String)
        Private WithEvents Reloj As New Timer With {.Interval = 100, .Enabled = True}

        Private Sub Responder(sender As Object, e As EventArgs) Handles Reloj.Tick
            For Each Ventana As Form In Application.OpenForms.Cast(Of Form).Where(Function(Abierta) Abierta.Visible).ToArray
                Select Case Ventana.GetType.Name
                    Case NameOf(Videos_Servidor)
                        Dim Eleccion As Action(Of Videos_Servidor) = Elegir
                        Elegir = Nothing
                        If Eleccion IsNot Nothing Then Eleccion(Ventana)
                    Case "MessageBoxForm"
                        Avisos.Add(CStr(Ventana.GetType.GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Ventana)))
                        Ventana.Close()
                    Case "DialogForm"
                        If Archivos Is Nothing Then Continue For
                        Ventana.Controls.OfType(Of ComboBox).First(Function(Lista) Lista.DropDownStyle = ComboBoxStyle.DropDown).Text = If(Archivos.Length = 1, Archivos(0), String.Join(" ", Archivos.Select(Function(Archivo) """" & Archivo & """")))
                        Archivos = Nothing
                        CType(Ventana.AcceptButton, Button).PerformClick()
                End Select
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Reloj.Enabled = False
            Reloj.Dispose()
        End Sub

    End Class

    ' Width x height and duration (seconds, one decimal) of a clip, by ffprobe.
    Private Function Sondear(ByVal Video As String) As String
        Dim Sonda As New ProcessStartInfo("ffprobe", "-v error -select_streams v:0 -show_entries stream=width,height:format=duration -of default=nw=1 """ & Video & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Dim Proceso As Process = Process.Start(Sonda)
        Dim Salida As String = Proceso.StandardOutput.ReadToEnd
        Proceso.WaitForExit()
        Dim Valores = Salida.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Split("="c)).ToDictionary(Function(p) p(0), Function(p) p(1).Trim)
        Return Valores("width") & "x" & Valores("height") & " " & Double.Parse(Valores("duration"), Globalization.CultureInfo.InvariantCulture).ToString("0.0", Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
