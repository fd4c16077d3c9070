Imports System.IO
Imports System.Net
Imports System.Threading

' The carousel's screens on a folder of their own: the playlist that a picture import fills,
' saves and reads back, each form opening, and the Spire stand-in.
Public Class CarruselTests
    Implements IDisposable

    Private ReadOnly Carpeta As String = Path.Combine(Path.GetTempPath(), "nordelio_carrusel_" & Guid.NewGuid.ToString("N"))
    ' Stands in for the server that takes the uploads (Crear_Visor); keeps each request's query.
    Private ReadOnly Servidor As New HttpListener
    Private ReadOnly Subidas As New List(Of String)

    Sub New()
        Directory.CreateDirectory(Path.Combine(Carpeta, "1", "Presentaciones"))
        DirPath = Carpeta
        ID_USUARIO = "7"
        Cliente_Visualizado_id = 1
        Carpetas(1).Carpeta_Nombre = "Pantalla1"
        Carpetas(1).Carpeta_Orientacion = "Vertical"
        PlayList_Layout = 0
        Dim Libre As New Sockets.TcpListener(IPAddress.Loopback, 0)
        Libre.Start()
        Dim Direccion As String = "http://127.0.0.1:" & CType(Libre.LocalEndpoint, IPEndPoint).Port & "/"
        Libre.Stop()
        Servidor.Prefixes.Add(Direccion)
        Servidor.Start()
        NordeLio.My.MySettings.Default.Servidor = Direccion
        Dim Escucha As New Thread(
            Sub()
                While Servidor.IsListening
                    Try
                        Dim Contexto As HttpListenerContext = Servidor.GetContext()
                        Contexto.Request.InputStream.CopyTo(Stream.Null)
                        SyncLock Subidas
                            Subidas.Add(WebUtility.UrlDecode(Contexto.Request.Url.Query))
                        End SyncLock
                        Contexto.Response.Close()
                    Catch ex As Exception
                    End Try
                End While
            End Sub) With {.IsBackground = True}
        Escucha.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Servidor.Close()
        Directory.Delete(Carpeta, True)
    End Sub

    Private Function Foto(ByVal Ancho As Integer, ByVal Alto As Integer) As String
        Dim Archivo As String = Path.Combine(Carpeta, "foto.png")
        Using Imagen As New Bitmap(Ancho, Alto)
            Imagen.Save(Archivo, Imaging.ImageFormat.Png)
        End Using
        Return Archivo
    End Function

    <Fact>
    Sub Picture_Added_By_Carrusel_Is_Saved_Read_Back_And_On_The_Page()
        Dim Forma As Carrusel = NordeLio.My.MyProject.Forms.Carrusel
        Forma.Show()
        Application.DoEvents()
        Assert.Equal(1, PlayList_Layout)

        Forma.Subir_Archivo_Foto(Foto(400, 300), New Date(2024, 1, 2, 3, 4, 5))
        Assert.Equal(1, Cuenta_PlayListTotal)
        Dim Anadida As 공용모듈.자료정보 = PlayList_Ficha(1)
        Assert.Equal("20240102030406.jpg", Anadida.Nombre_Fichero)
        Assert.Equal("20240102030405.jpg", Anadida.FadeOut)
        Assert.Equal("1440", Anadida.Time)

        Forma.Control_Foto_List1.Grabar_PlayList()
        PlayList_Ficha(1) = New 공용모듈.자료정보
        Forma.Control_Foto_List1.Cargar_Playlist()
        Assert.Equal(1, Cuenta_PlayListTotal)
        For Each Campo In GetType(공용모듈.자료정보).GetFields()
            If Campo.FieldType Is GetType(String) Then
                Assert.Equal(If(CStr(Campo.GetValue(Anadida)), ""), If(CStr(Campo.GetValue(PlayList_Ficha(1))), ""))
            End If
        Next
        Assert.False(PlayList_Ficha(1).Borrado)
        Assert.NotNull(PlayList_Ficha(1).PictureBox.Image)

        Forma.Ver_Web()
        Dim Pagina As String = File.ReadAllText(Path.Combine(Carpeta, "1", "Presentaciones", "carrusel.html"))
        Assert.Contains("<img src=""20240102030406.jpg""", Pagina)
        SyncLock Subidas
            Assert.Contains("?carpeta=Pantalla1&seccion=Presentaciones&usuario=7", Subidas)
        End SyncLock
        Forma.Close()
    End Sub

    <Fact>
    Sub Editor_And_QR_Open_On_The_Entry_And_The_Link()
        PlayList_Ficha(3) = New 공용모듈.자료정보 With {.Nombre_Fichero = "b.jpg", .FadeOut = "a.jpg", .Time = "1440", .FadeIn = "1080", .BoxRandonCuad_Siz = "FFFFFF", .BoxRandon = "000000", .Mostrar_Titulo = "SI"}
        Principal.AMAGAT = "Presentaciones"
        Dim Editor As New Editor_Foto With {.Posicion = 3}
        Editor.Show()
        Application.DoEvents()
        Assert.True(Editor.Visible)
        Assert.True(Editor.CheckBox_Cuadro.Checked)
        Assert.Equal(720, Editor.WebBrowser1.Width)
        Assert.Equal("...", Editor.TextBox_Titulo.Text)
        Assert.Equal(Color.FromArgb(255, 0, 0, 0), Editor.TextBox_Titulo.ForeColor)
        Assert.Equal("10", PlayList_Ficha(3).TxtImg_Texto)
        Editor.Close()

        Dim QR As New Carrusel_QR With {.Enlace = NordeLio.My.MySettings.Default.Servidor & "7/Pantalla1/Presentaciones/carrusel.html"}
        QR.Show()
        Application.DoEvents()
        Assert.Equal(QR.Enlace, QR.TextBox_Enlace.Text)
        Assert.NotNull(QR.PictureBox_qr.Image)
        QR.Close()
    End Sub

    <Fact>
    Sub Spire_Stand_In_Turns_A_Document_Into_Pdf_Pages()
        Dim Texto As String = Path.Combine(Carpeta, "documento.txt")
        File.WriteAllText(Texto, "Carrusel")
        Dim Documento As New Spire.Doc.Document
        Documento.LoadFromFile(Texto)
        Documento.SaveToFile(Carpeta & "\documento.pdf", Spire.Doc.FileFormat.PDF)

        Dim Pdf As New Spire.Pdf.PdfDocument
        Pdf.LoadFromFile(Path.Combine(Carpeta, "documento.pdf"))
        Assert.Equal(1, Pdf.Pages.Count)
        Using Pagina As Image = Pdf.SaveAsImage(0, Spire.Pdf.Graphics.PdfImageType.Bitmap, 20, 40)
            Assert.InRange(Pagina.Width, 160, 175)
            Assert.InRange(Pagina.Height, 440, 480)
        End Using
        Pdf.Close()
    End Sub

End Class
