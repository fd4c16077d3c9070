Imports System.IO
Imports System.Net

' The carousel of a folder, as its user works it: pictures, PDF pages, the layouts, the delay and
' colour of its page, publishing and the QR link, the thumbnail list and the slide editor. Uploads
' go to the server stand-in that tests/run.sh starts; dialogs and message boxes are answered by
' Reloj as a user would answer them.
Public Class CarruselTests
    Implements IDisposable

    Private ReadOnly Carpeta As String = Path.Combine(Path.GetTempPath(), "nordelio_carrusel_" & Guid.NewGuid.ToString("N"))
    Private ReadOnly Seccion As String = Path.Combine(Carpeta, "1", "Presentaciones")
    Private ReadOnly Nombre_Carpeta As String = "Carrusel_" & Guid.NewGuid.ToString("N").Substring(0, 8)
    Private ReadOnly Avisos As New List(Of String)
    ' Files for the next open dialogs, the colour swatch for the colour dialog, and what to do
    ' once when a form of the given type shows.
    Private ReadOnly Archivos As New Queue(Of String())
    Private Muestra_Color As Integer
    Private Al_Abrir As Tuple(Of Type, Action(Of Form))
    Private WithEvents Reloj As New Timer With {.Interval = 50}
    Private Forma As Carrusel

    Sub New()
        DirPath = Carpeta
        ' The folder of a user of its own, on the server: Panel_Opciones reads it and makes its folders.
        ID_USUARIO = Nombre_Carpeta.ToLower
        Carpeta_En_Servidor(Nombre_Carpeta, "Escaparate", "HTML")
        Leer_Carpetas()
        Cliente_Visualizado_id = 1
        Cuenta_PlayListTotal = 0
        PlayList_Layout = 0
        Reloj.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Forma?.Close()
        Reloj.Dispose()
        Directory.Delete(Carpeta, True)
    End Sub

    Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
        Reloj.Stop()
        For Each Ventana As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not Ventana.Visible Then Continue For
            If Ventana.GetType.Name.Contains("MessageBox") Then
                Avisos.Add(CStr(Ventana.GetType.GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Ventana)))
                Ventana.Controls.OfType(Of Button).First(Function(B) B.Text = "OK").PerformClick()
            ElseIf Ventana.Text = "Open" Then
                Ventana.Controls.OfType(Of ComboBox).First(Function(C) C.GetType Is GetType(ComboBox) AndAlso C.DropDownStyle = ComboBoxStyle.DropDown).Text = String.Join(" ", Archivos.Dequeue.Select(Function(A) """" & A & """"))
                Ventana.Controls.OfType(Of Button).First(Function(B) B.Text = "Open").PerformClick()
            ElseIf Ventana.Text = "Color" Then
                Clic(Ventana.Controls.Cast(Of Control).First(Function(C) C.GetType.Name = "BaseColorControl").Controls(Muestra_Color))
                Ventana.Controls.OfType(Of Button).First(Function(B) B.Text = "OK").PerformClick()
            ElseIf Al_Abrir IsNot Nothing AndAlso Al_Abrir.Item1.IsInstanceOfType(Ventana) Then
                Dim Accion As Action(Of Form) = Al_Abrir.Item2
                Al_Abrir = Nothing
                Accion(Ventana)
            End If
        Next
        Reloj.Start()
    End Sub

    Private Function Foto(ByVal Nombre As String, ByVal Ancho As Integer, ByVal Alto As Integer) As String
        Dim Archivo As String = Path.Combine(Carpeta, Nombre)
        Using Imagen As New Bitmap(Ancho, Alto), Dibujo As Graphics = Graphics.FromImage(Imagen)
            Dibujo.Clear(Color.SteelBlue)
            Imagen.Save(Archivo, Imaging.ImageFormat.Png)
        End Using
        Return Archivo
    End Function

    ' A PDF of the given number of pages (none gives a document without pages), written by hand.
    Private Function Pdf(ByVal Paginas As Integer) As String
        Dim Objetos As New List(Of String) From {"<< /Type /Catalog /Pages 2 0 R >>",
            "<< /Type /Pages /Kids [" & String.Join(" ", Enumerable.Range(1, Paginas).Select(Function(i) (1 + 2 * i) & " 0 R")) & "] /Count " & Paginas & " >>"}
        For i = 1 To Paginas
            Dim Texto As String = "BT /F1 40 Tf 20 40 Td (Pagina " & i & ") Tj ET"
            Objetos.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 200 100] /Contents " & (2 + 2 * i) & " 0 R /Resources << /Font << /F1 << /Type /Font /Subtype /Type1 /BaseFont /Helvetica >> >> >> >>")
            Objetos.Add("<< /Length " & Texto.Length & " >>" & vbLf & "stream" & vbLf & Texto & vbLf & "endstream")
        Next
        Dim Texto_Pdf As New Text.StringBuilder("%PDF-1.4" & vbLf)
        Dim Posiciones As New List(Of Integer)
        For i = 0 To Objetos.Count - 1
            Posiciones.Add(Texto_Pdf.Length)
            Texto_Pdf.Append((i + 1) & " 0 obj" & vbLf & Objetos(i) & vbLf & "endobj" & vbLf)
        Next
        Dim Xref As Integer = Texto_Pdf.Length
        Texto_Pdf.Append("xref" & vbLf & "0 " & (Objetos.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
        Posiciones.ForEach(Sub(P) Texto_Pdf.Append(P.ToString("D10") & " 00000 n " & vbLf))
        Texto_Pdf.Append("trailer" & vbLf & "<< /Size " & (Objetos.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & Xref & vbLf & "%%EOF" & vbLf)
        Dim Archivo As String = Path.Combine(Carpeta, "paginas" & Paginas & ".pdf")
        File.WriteAllText(Archivo, Texto_Pdf.ToString, Text.Encoding.ASCII)
        Return Archivo
    End Function

    Private Function Abrir() As Carrusel
        Forma = NordeLio.My.MyProject.Forms.Carrusel
        Forma.Show()
        Application.DoEvents()
        Return Forma
    End Function

    Private Sub Importar(ByVal Boton As Control, ParamArray Elegidos As String())
        Archivos.Enqueue(Elegidos)
        Clic(Boton)
    End Sub

    Private Function Medidas(ByVal i As Integer) As Size
        Using Imagen As Image = Image.FromFile(Path.Combine(Seccion, PlayList_Ficha(i).Nombre_Fichero))
            Return Imagen.Size
        End Using
    End Function

    ' A right click on the thumbnail of entry i: its menu, which a test then picks from.
    Private Sub Clic_Derecho(ByVal i As Integer)
        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(PlayList_Ficha(i).PictureBox, {New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)})
        Forma.Control_Foto_List1.MenuStrip.Close()
    End Sub

    ' A drop on a control of the list of what a drag carries: the file's path as text, or, from a
    ' file manager, a file drop.
    Private Sub Soltar(ByVal Destino As Control, ByVal Archivo As String, Optional ByVal Desde_Fuera As Boolean = False)
        Dim Datos As DataObject = If(Desde_Fuera, New DataObject(DataFormats.FileDrop, {Archivo}), New DataObject(DataFormats.Text, Archivo))
        GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Destino, {New DragEventArgs(Datos, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)})
    End Sub

    Private Function Nombres() As String()
        Return Enumerable.Range(1, Cuenta_PlayListTotal).Select(Function(i) PlayList_Ficha(i).Nombre_Fichero).ToArray
    End Function

    <Fact>
    Sub Fotos_Imports_Pictures_Resized_And_Named_By_Time_As_Thumbnails()
        Abrir()
        Importar(Forma.Boton_Añadir_Foto, Foto("a.png", 1600, 1200), Foto("b.png", 900, 1600))
        Assert.Empty(Avisos)
        Assert.Equal(2, Cuenta_PlayListTotal)
        Assert.Equal(New Size(1440, 1080), Medidas(1))
        Assert.Equal(New Size(608, 1080), Medidas(2))
        Assert.Matches("^\d{14}\.jpg$", PlayList_Ficha(2).Nombre_Fichero)
        Assert.True(String.CompareOrdinal(PlayList_Ficha(1).Nombre_Fichero, PlayList_Ficha(2).Nombre_Fichero) < 0)
        Assert.Equal(2, Forma.Control_Foto_List1.Panel_Contenedor.Controls.OfType(Of PictureBox).Count(Function(P) P.Image IsNot Nothing))
    End Sub

    <Fact>
    Sub PDF_Imports_Its_First_Three_Pages_And_One_Without_Pages_Says_So()
        Abrir()
        Importar(Forma.Boton_Añadir_PDF, Pdf(4))
        Assert.Equal(3, Cuenta_PlayListTotal)
        Assert.Equal(New Size(2160, 1080), Medidas(3))
        Assert.Equal(3, Nombres.Distinct.Count)
        Importar(Forma.Boton_Añadir_PDF, Pdf(0))
        Assert.Equal({"El PDF no tiene páginas"}, Avisos.ToArray)
        Assert.Equal(3, Cuenta_PlayListTotal)
    End Sub

    <Fact>
    Sub Each_Layout_Lists_Its_Own_Pictures_And_Lights_Its_Button()
        Abrir()
        Assert.Equal(1, PlayList_Layout)
        Importar(Forma.Boton_Añadir_Foto, Foto("a.png", 400, 300))
        Clic(Forma.Button_C2)
        Importar(Forma.Boton_Añadir_Foto, Foto("b.png", 400, 300), Foto("c.png", 400, 300))
        Clic(Forma.Button_CVert)
        Importar(Forma.Boton_Añadir_Foto, Foto("d.png", 400, 300))
        Assert.Equal(New Size(720, 540), Medidas(4))
        Dim Miniaturas As Control.ControlCollection = Forma.Control_Foto_List1.Panel_Contenedor.Controls
        For Each Caso In {Tuple.Create(Forma.Button_C1, 1), Tuple.Create(Forma.Button_C2, 2), Tuple.Create(Forma.Button_C3, 0), Tuple.Create(Forma.Button_CVert, 1)}
            Clic(Caso.Item1)
            Assert.Equal(Caso.Item2, Miniaturas.Count)
            Assert.Equal({Color.Blue}, {Forma.Button_C1, Forma.Button_C2, Forma.Button_C3, Forma.Button_CVert}.Select(Function(B) B.BackColor).Where(Function(C) C <> Color.Gray).ToArray)
            Assert.Equal(Color.Blue, Caso.Item1.BackColor)
        Next
        Assert.Empty(Avisos)
    End Sub

    <Fact>
    Sub Delay_And_Colour_Are_Kept_And_The_Page_Shows_The_Layout_With_Them()
        Abrir()
        Clic(Forma.Button_C2)
        Importar(Forma.Boton_Añadir_Foto, Foto("a.png", 400, 300), Foto("b.png", 400, 300), Foto("c.png", 400, 300))
        Clic(Forma.Button_C1)
        Importar(Forma.Boton_Añadir_Foto, Foto("d.png", 400, 300))
        Clic(Forma.Button_C2)
        Forma.TrackBar_Tiempo.Value = 9
        Muestra_Color = 40
        Clic(Forma.Button_Color)
        Assert.Equal("FF8000", Conv_Color(Forma.Button_Color.BackColor))

        Forma.Close()
        Cuenta_PlayListTotal = 0
        PlayList_Layout = 0
        Abrir()
        Assert.Equal(9, Forma.TrackBar_Tiempo.Value)
        Assert.Equal("FF8000", Conv_Color(Forma.Button_Color.BackColor))
        Assert.Equal(Color.Blue, Forma.Button_C2.BackColor)
        Dim Pagina As String = File.ReadAllText(Path.Combine(Seccion, "carrusel.html"))
        Assert.Equal(3, Text.RegularExpressions.Regex.Matches(Pagina, "<img src=""\d{14}\.jpg""").Count)
        Assert.DoesNotContain(PlayList_Ficha(4).Nombre_Fichero, Pagina)
        Assert.Contains("background-color:#FF8000;", Pagina)
        Assert.Contains("carrusel({items:2,delay:9000,fadeDuration:1000,", Pagina)
        Assert.DoesNotContain("://", Pagina)
        Assert.Empty(Avisos)
    End Sub

    <Fact>
    Sub Ver_Publishes_The_Page_And_QR_Opens_On_Its_Link()
        Abrir()
        Importar(Forma.Boton_Añadir_Foto, Foto("a.png", 400, 300))
        Clic(Forma.Control_Boton_Ver)
        Assert.False(Forma.Visible)
        Dim Enlace As String = NordeLio.My.MySettings.Default.Servidor & ID_USUARIO & "/" & Nombre_Carpeta & "/Presentaciones/"
        Using Cliente As New WebClient
            Assert.Equal(File.ReadAllText(Path.Combine(Seccion, "carrusel.html")), Cliente.DownloadString(Enlace & "carrusel.html"))
            Assert.Equal(File.ReadAllBytes(Path.Combine(Seccion, PlayList_Ficha(1).Nombre_Fichero)), Cliente.DownloadData(Enlace & PlayList_Ficha(1).Nombre_Fichero))
        End Using

        Forma.Show()
        Dim Mostrado As String = Nothing
        Al_Abrir = Tuple.Create(Of Type, Action(Of Form))(GetType(Carrusel_QR), Sub(Q)
                                                                                 Mostrado = CType(Q, Carrusel_QR).TextBox_Enlace.Text
                                                                                 Q.Close()
                                                                             End Sub)
        Clic(Forma.Button_qr)
        Assert.Equal(Enlace & "carrusel.html", Mostrado)
        Assert.Empty(Avisos)
    End Sub

    <Fact>
    Sub Thumbnail_List_Saves_Reorders_Imports_Drops_Deactivates_And_Deletes()
        Abrir()
        Importar(Forma.Boton_Añadir_Foto, Foto("a.png", 400, 300), Foto("b.png", 400, 300), Foto("c.png", 400, 300))
        Dim Primeros As String() = Nombres()
        Dim Lista As Control_Foto_List = Forma.Control_Foto_List1

        ' The first thumbnail dragged onto the third.
        Clic_Derecho(1)
        Soltar(PlayList_Ficha(3).PictureBox, Path.Combine(Seccion, Primeros(0)))
        Assert.Equal({Primeros(1), Primeros(2), Primeros(0)}, Nombres)
        ' A file from outside dropped on the list: moved in, as the last entry.
        Dim Fuera As String = Foto("fuera.png", 400, 300)
        Soltar(Lista.Panel_Contenedor, Fuera)
        Assert.False(File.Exists(Fuera))
        Assert.Equal(4, Cuenta_PlayListTotal)
        Assert.True(File.Exists(Path.Combine(Seccion, PlayList_Ficha(4).Nombre_Fichero)))
        ' Desactivar: offered once the entry is active, drawn with a red frame.
        Clic_Derecho(2)
        Lista.ActivarToolStripMenuItem.PerformClick()
        Clic_Derecho(2)
        Assert.Equal("Desactivar", Lista.ActivarToolStripMenuItem.Text)
        Lista.ActivarToolStripMenuItem.PerformClick()
        Assert.Equal(Color.Red.ToArgb, CType(PlayList_Ficha(2).PictureBox.Image, Bitmap).GetPixel(1, 1).ToArgb)
        ' Eliminar, once confirmed.
        Clic_Derecho(1)
        Lista.EliminarToolStripMenuItem.PerformClick()
        Assert.Equal({"¿Desea eliminar este elemento?"}, Avisos.ToArray)

        Dim Guardado As String() = Nombres()
        Assert.Equal({Primeros(2), Primeros(0)}, Guardado.Take(2))
        Dim Otra As New Control_Foto_List
        Dim Ventana As Form = Mostrar(Otra)
        Otra.P_Directorio = Lista.P_Directorio
        Ventana.Close()
        Assert.Equal(Guardado, Nombres)
        Assert.Equal("Si", PlayList_Ficha(1).Predeterminada)
        Assert.True(File.Exists(Path.Combine(Seccion, "playlist.txt")))
    End Sub

    <Fact>
    Sub A_Playlist_Whose_First_Picture_Is_Gone_Keeps_Its_Other_Entries_Through_A_Reload_And_A_Save()
        Abrir()
        Importar(Forma.Boton_Añadir_Foto, Foto("a.png", 400, 300), Foto("b.png", 400, 300))
        Dim Segunda As String = PlayList_Ficha(2).Nombre_Fichero
        Forma.Close()
        File.Delete(Path.Combine(Seccion, PlayList_Ficha(1).Nombre_Fichero))
        ' A new start of the program: an empty playlist, then the carousel opened again.
        Array.Clear(PlayList_Ficha, 0, PlayList_Ficha.Length)
        Cuenta_PlayListTotal = 0
        Abrir()
        Assert.Equal({Segunda}, Nombres)
        Assert.Single(Forma.Control_Foto_List1.Panel_Contenedor.Controls)
        ' The layout's button saves the list and reads it again from the file.
        Clic(Forma.Button_C1)
        Assert.Equal({Segunda}, Nombres)
        Assert.Empty(Avisos)
        ' A picture that can't be read: its error is shown, and the list is still laid out.
        File.WriteAllText(Path.Combine(Seccion, Segunda), "no es una imagen")
        Clic(Forma.Button_C1)
        Assert.Equal({Segunda}, Nombres)
        Assert.Single(Avisos)
    End Sub

    <Fact>
    Sub Pictures_Dropped_From_A_File_Manager_Come_In_Where_They_Fall_And_Go_To_The_Server()
        Abrir()
        Importar(Forma.Boton_Añadir_Foto, Foto("a.png", 400, 300))
        Dim Importada As String = PlayList_Ficha(1).Nombre_Fichero
        ' One on the list: the last entry.
        Soltar(Forma.Control_Foto_List1.Panel_Contenedor, Foto("fuera.png", 400, 300), True)
        Dim Nombre As String = PlayList_Ficha(Cuenta_PlayListTotal).Nombre_Fichero
        ' One on the first thumbnail, a second later (a dropped file is named by the time): the first.
        Threading.Thread.Sleep(1000)
        Dim Otra As String = Foto("otra.png", 400, 300)
        Soltar(PlayList_Ficha(1).PictureBox, Otra, True)
        Assert.Equal({Importada, Nombre}, Nombres.Skip(1))
        Assert.False(File.Exists(Otra))
        Using Cliente As New WebClient
            Assert.Equal(File.ReadAllBytes(Path.Combine(Seccion, Nombre)), Cliente.DownloadData(NordeLio.My.MySettings.Default.Servidor & ID_USUARIO & "/" & Nombre_Carpeta & "/Presentaciones/" & Nombre))
        End Using
        Assert.Empty(Avisos)
    End Sub

    <Fact>
    Sub Editor_Opens_On_The_Entry_And_Its_Changes_Make_The_Slide_Page()
        Abrir()
        Importar(Forma.Boton_Añadir_Foto, Foto("a.png", 400, 300), Foto("b.png", 400, 300))
        Dim Abierto As String() = Nothing
        Dim Pagina As String = Nothing
        Al_Abrir = Tuple.Create(Of Type, Action(Of Form))(GetType(Editor_Foto), Sub(Ventana)
                                                                                 Dim Editor As Editor_Foto = CType(Ventana, Editor_Foto)
                                                                                 Abierto = {CStr(Editor.Posicion), Editor.TextBox_Titulo.Text, Editor.TextBox_Descripcion.Text, CStr(Editor.Montar_HTML_Cadena(1).Contains("id=""imagen_central"""))}
                                                                                 Editor.CheckBox_Cuadro.Checked = True
                                                                                 Editor.TextBox_Titulo.Text = "Oferta"
                                                                                 Editor.TextBox_Descripcion.Text = "Solo hoy"
                                                                                 Editor.TrackBar_Borde.Value = 4
                                                                                 Editor.TrackBar_Fondo_Opacidad.Value = 6
                                                                                 Pagina = Editor.Montar_HTML_Cadena(2)
                                                                                 Editor.Close()
                                                                             End Sub)
        Clic_Derecho(2)
        ' A user whose decimal separator is a comma.
        Dim Cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
        Try
            Forma.Control_Foto_List1.EditarToolStripMenuItem1.PerformClick()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Cultura
        End Try
        Assert.Equal({"2", "...", "(no data)", "False"}, Abierto)
        Assert.Contains("<div class=""titulo"">Oferta</div><div class=""descripcion"">Solo hoy</div>", Pagina)
        Assert.Contains("font-size:28.5px", Pagina)
        Assert.Contains("border-width:8px;", Pagina)
        Assert.Contains("background-color:rgba(255,255,255,0.6);", Pagina)
        Assert.Contains("<img src=""" & NordeLio.My.MySettings.Default.Servidor & ID_USUARIO & "/" & Nombre_Carpeta & "/Presentaciones/" & PlayList_Ficha(2).FadeOut & """", Pagina)
        Assert.Empty(Avisos)
    End Sub

    <Fact>
    Sub QR_With_The_Logo_Places_It_And_Saves_The_PNG()
        Using Logo As New Bitmap(60, 60), Dibujo As Graphics = Graphics.FromImage(Logo)
            Dibujo.Clear(Color.Red)
            Logo.Save(Path.Combine(Carpeta, "copa.bmp"), Imaging.ImageFormat.Bmp)
        End Using
        Dim QR As New Carrusel_QR With {.Enlace = "http://127.0.0.1/carrusel/Tienda/Presentaciones/carrusel.html", .logo_copa = True}
        QR.Show()
        Application.DoEvents()
        Assert.Empty(Avisos)
        Assert.True(QR.Button2.Visible)
        Using Guardado As New Bitmap(Path.Combine(Carpeta, "codigo_qr.png"))
            Assert.Equal(QR.PictureBox_qr.Image.Size, Guardado.Size)
            Assert.Equal(Color.Red.ToArgb, Guardado.GetPixel(Guardado.Width \ 2, Guardado.Height \ 2).ToArgb)
            Assert.Equal(Color.Black.ToArgb, Guardado.GetPixel(7 * 4 + 1, 7 * 4 + 1).ToArgb)
        End Using
        QR.Close()
    End Sub

End Class
