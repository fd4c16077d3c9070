' The video playlist of one screen: Videos, its options (Videos_Conf), the server's catalogue
' (Videos_Servidor), and the clips ffmpeg makes. Each test works in a new base folder.
Public Class VideosTests
    Implements IDisposable

    Private ReadOnly Base As String

    Sub New()
        Base = IO.Path.Combine(IO.Path.GetTempPath(), "nordelio-videos-" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(Base)
        DirPath = Base
        Cliente_Visualizado_id = 1
        Carpetas(1).Carpeta_Nombre = "Pantalla 1"
        Carpetas(1).Carpeta_Orientacion = conf1.Supr
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        Try : IO.Directory.Delete(Base, True) : Catch : End Try
    End Sub

    Private Function Ruta(ParamArray Partes() As String) As String
        Return IO.Path.Combine({Base}.Concat(Partes).ToArray)
    End Function

    Private Function Abrir_Videos() As Videos
        Dim Ventana As New Videos
        Ventana.Show()
        Application.DoEvents()
        Return Ventana
    End Function

    <Fact>
    Sub Videos_Opens_And_Writes_The_Screens_Default_Config()
        Dim Ventana As Videos = Abrir_Videos()
        Dim Config As String = IO.File.ReadAllText(Ruta("1", "video.conf"))
        Assert.Equal("000000", 태그값(Config, conf1.Transparencia))
        Assert.Equal("10", 태그값(Config, conf1.Img_Alto))
        Assert.Equal(conf1.No_Rotacion, 태그값(Config, conf1.Poner_Logos))
        Assert.True(IO.Directory.Exists(Ruta("1", "Videos")))
        Assert.True(IO.Directory.Exists(Ruta("Girar")))
        Assert.True(IO.Directory.Exists(Ruta("PDF")))
        Assert.False(Ventana.Panel_Proceso.Visible)
        Ventana.Close()
    End Sub

    <Fact>
    Sub Videos_Conf_Reads_The_Default_Config_And_Reads_Back_What_It_Saves()
        Abrir_Videos().Close()

        Dim Opciones As New Videos_Conf
        Opciones.Show()
        Application.DoEvents()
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

        Dim Config As String = IO.File.ReadAllText(Ruta("1", "video.conf"))
        Assert.Equal("4", 태그값(Config, conf1.Img_Alto))
        Assert.Equal("123456", 태그값(Config, conf1.Transparencia))
        Assert.Equal(conf1.Si_Rotacion, 태그값(Config, conf1.Rotaciones))

        Dim Otra As New Videos_Conf
        Otra.Show()
        Application.DoEvents()
        Assert.Equal(4, Otra.TrackBar_Duracion.Value)
        Assert.Equal(Color.FromArgb(255, &H12, &H34, &H56).ToArgb, Otra.Button_Color_Fondo.BackColor.ToArgb)
        Assert.Equal(1, Otra.CheckBox_Redimensionar.P_Valor)
        Assert.Equal(1, Otra.CheckBox_Efecto.P_Valor)
        Assert.Equal(0, Otra.CheckBox_Logo.P_Valor)
        Otra.Close()
    End Sub

    <Fact>
    Sub Videos_Servidor_Shows_The_Screens_Videos_Of_The_First_Category()
        IO.Directory.CreateDirectory(Ruta("Items", "Videos"))
        Dim Elementos = {({"Horizontal", "Farmacia", "a.mp4"}), ({"Horizontal", "Farmacia", "b.mp4"}), ({"Vertical", "Farmacia", "c.mp4"}), ({"Horizontal", "Salud", "d.mp4"})}
        For i As Integer = 1 To Elementos.Length
            Videos_Servidor.CTV_Modelo_Items(i).Item_Familia = Elementos(i - 1)(0)
            Videos_Servidor.CTV_Modelo_Items(i).Item_Categoria = Elementos(i - 1)(1)
            Videos_Servidor.CTV_Modelo_Items(i).Item_Archivo_Low = Elementos(i - 1)(2)
            Using Miniatura As New Bitmap(192, 108)
                Miniatura.Save(Ruta("Items", "Videos", Elementos(i - 1)(2).Replace(".mp4", ".png")), Imaging.ImageFormat.Png)
            End Using
        Next
        Videos_Servidor.CTV_Modelo_Items_tot = Elementos.Length
        Try
            Dim Catalogo As New Videos_Servidor
            Catalogo.Show()
            Application.DoEvents()
            Assert.Equal("Farmacia", Catalogo.Button_Familia_1.Text)
            Assert.Equal("Salud", Catalogo.Button_Familia_2.Text)
            Assert.False(Catalogo.Button_Familia_3.Enabled)
            Assert.Equal(2, Catalogo.Panel_Contenedor.Controls.Count)
            Assert.Equal(0, Catalogo.Video_Seleccionado)
            Catalogo.Close()
        Finally
            Videos_Servidor.CTV_Modelo_Items_tot = 0
        End Try
    End Sub

    <Fact>
    Sub A_Generated_Photo_Becomes_A_Clip_With_Thumbnail_And_Logo()
        Dim Ventana As Videos = Abrir_Videos()
        ' Black background, two seconds a photo, fitted (not stretched), logo on.
        IO.File.WriteAllText(Ruta("1", "video.conf"), 태그생성(conf1.Transparencia, "000000") & 태그생성(conf1.Img_Alto, "2") & 태그생성(conf1.Rotaciones, conf1.No_Rotacion) & 태그생성(conf1.Poner_Logos, conf1.Si_Rotacion))

        Dim Foto As String = Ruta("foto.png")
        Using Imagen As New Bitmap(800, 600)
            Using Lienzo As Graphics = Graphics.FromImage(Imagen)
                Lienzo.Clear(Color.Orange)
                Lienzo.FillEllipse(Brushes.Navy, 200, 100, 400, 400)
            End Using
            Imagen.Save(Foto, Imaging.ImageFormat.Png)
        End Using
        Using Logo As New Bitmap(100, 100)
            Using Lienzo As Graphics = Graphics.FromImage(Logo)
                Lienzo.Clear(Color.Red)
            End Using
            Logo.Save(Ruta("1", "logo.png"), Imaging.ImageFormat.Png)
        End Using

        Dim Ajustada As String = Ruta("1", "Videos", "20240101120000.jpg")
        Dim Clip As String = Ruta("1", "Videos", "20240101120000.mp4")
        Ventana.Reajustar_Foto(Foto, Ajustada)
        Ventana.Subir_Multiple_Video_Sin_Logo(Ajustada, Clip)
        Assert.Equal("1920x1080 2.0", Sondear(Clip))

        Ventana.Poner_Logo(Ruta("1", "logo.png"), Clip)
        Assert.False(IO.File.Exists(Ruta("1", "Videos", "20240101120000_sinlogo.mp4")))
        Assert.Equal("1920x1080 2.0", Sondear(Clip))

        Ventana.Miniatura_Video(Clip, Ajustada)
        Using Miniatura As Image = Image.FromFile(Ajustada)
            Assert.Equal(320, Miniatura.Width)
            Assert.Equal(180, Miniatura.Height)
            ' The photo fills the height, centred, with black at the sides; the red logo sits at
            ' the top right.
            Dim Puntos As New Bitmap(Miniatura)
            Assert.True(Puntos.GetPixel(20, 90).R < 40)
            Assert.True(Puntos.GetPixel(60, 90).R > 200 AndAlso Puntos.GetPixel(60, 90).G > 100)
            Assert.True(Puntos.GetPixel(160, 90).B > 90 AndAlso Puntos.GetPixel(160, 90).R < 40)
            Assert.True(Puntos.GetPixel(300, 20).R > 200 AndAlso Puntos.GetPixel(300, 20).G < 60)
        End Using

        Carpetas(1).Carpeta_Orientacion = conf1.Vertical
        Dim Vertical As String = Ruta("1", "Videos", "vertical.mp4")
        Ventana.Copy_From_U_To(Clip, Vertical)
        Assert.Equal("1080x1920 2.0", Sondear(Vertical))
        Ventana.Close()
    End Sub

    ' Width x height and duration (seconds, one decimal) of a clip, by ffprobe.
    Private Function Sondear(ByVal Clip As String) As String
        Dim Sonda As New ProcessStartInfo("ffprobe", "-v error -select_streams v:0 -show_entries stream=width,height:format=duration -of default=nw=1 """ & Clip & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Dim Proceso As Process = Process.Start(Sonda)
        Dim Salida As String = Proceso.StandardOutput.ReadToEnd
        Proceso.WaitForExit()
        Dim Valores = Salida.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Split("="c)).ToDictionary(Function(p) p(0), Function(p) p(1).Trim)
        Return Valores("width") & "x" & Valores("height") & " " & Double.Parse(Valores("duration"), Globalization.CultureInfo.InvariantCulture).ToString("0.0", Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
