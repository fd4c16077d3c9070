' Lets the user build an image carousel for the current group's section and preview it in an
' embedded browser. Photos, PDF pages and Word documents (converted to PDF first) all pass through
' Subir_Archivo_Foto. That method resizes each image, saves it under a time-based name, hands the
' files to Crear_Visor and appends an entry to the shared PlayList_Ficha array. The layout
' settings (background colour, item count and delay) are kept on Control_Foto_List1. Actualizar
' copies them from the form's controls, saves the playlist and calls Ver_Web, which writes the
' HTML from Crear_Carrusel to disk and navigates to it. Load must run first, because it sets
' Modulo.Seccion and the list's folder, and the other handlers build paths from these.
Imports Microsoft.VisualBasic.FileIO
Imports System.IO
Public Class Carrusel

    Private Sub Carrusel_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Seccion must be set before the folder path below is built, because that path and every
        ' later save and Crear_Visor call include it.
        Modulo.Seccion = s.Presentaciones
        Control_Foto_List1.P_Directorio = Modulo.Carpeta_Musica & s.Barra & Modulo.Grupo & s.Barra & Modulo.Seccion & s.Barra
        ' Any exception in this block is swallowed, so the settings after the failing line are
        ' skipped, but the layout buttons are still set up below. Setting TrackBar_Tiempo.Value
        ' can raise ValueChanged, and since P_Directorio is already set, that runs Actualizar and
        ' saves.
        Try
            Button_Color.BackColor = Conv_Color(Control_Foto_List1.Dato_Color_Fondo)
            If Control_Foto_List1.Dato_Items < 1 Then Control_Foto_List1.Dato_Items = 1
            If Control_Foto_List1.Dato_Delay < 2000 Then Control_Foto_List1.Dato_Delay = 2000
            ' The delay has a floor of 2000 ms and the trackbar shows whole seconds. CInt rounds
            ' half to even, so a stored 2500 shows as 2. A stored 1500 is first raised to 2000 and
            ' also shows as 2.
            TrackBar_Tiempo.Value = CInt(Control_Foto_List1.Dato_Delay / 1000)
            Label_Tiempo.Text = s.Mostrar_cada & TrackBar_Tiempo.Value
            Control_Foto_List1.Dato_FadeDuration = 1000
        Catch ex As Exception

        End Try

        ' A value of 0 is treated as layout 1 before Ver_Carrusel applies it.
        If Modulo.Carrusel_Activados = 0 Then Modulo.Carrusel_Activados = 1
        Ver_Carrusel(Modulo.Carrusel_Activados)

    End Sub
    Private Sub Boton_Añadir_Foto_Load(sender As Object, e As EventArgs) Handles Boton_Añadir_Foto.Load

    End Sub
    Private Sub Boton_Añadir_Foto_Click(sender As Object, e As EventArgs) Handles Boton_Añadir_Foto.Click

        Try
            Dim bucle As Integer = 0
            ' When 파일선택 returns Nothing, nothing is imported, but the playlist is still saved and
            ' reloaded and the preview is rebuilt below.
            Dim listar() As String = 파일선택(s.Imagenes_Archivos)

            If Not IsNothing(listar) Then
                Boton_Terminar.Visible = True
                Boton_Terminar.Refresh()

                ' One start time serves the whole batch. Subir_Archivo_Foto receives it by value
                ' and steps past names already on disk, so each later photo still gets a free
                ' name.
                Dim Hora_Repeticion = Now
                For Each Foto In listar
                    bucle += 1
                    Boton_Terminar.P_Texto = s.Añadir_Foto_Archivo & bucle & s.De & listar.Count
                    ' Refresh repaints the counter at once, because the loop keeps the UI thread
                    ' busy until the batch ends.
                    Boton_Terminar.Refresh()
                    Subir_Archivo_Foto(Foto, Hora_Repeticion)
                Next
            End If

        Catch ex As Exception
            ' An error stops the batch at the failing file. Entries added before it remain and are
            ' saved below, because these closing steps sit outside the Try.
            MsgBox(ex.Message)
        End Try
        Boton_Terminar.Visible = False
        Control_Foto_List1.Grabar_PlayList()
        Control_Foto_List1.Cargar_Playlist()
        Ver_Web()
    End Sub
    Private Sub Boton_Terminar_Load(sender As Object, e As EventArgs) Handles Boton_Terminar.Load

    End Sub
    Private Sub Control_Boton_Terminar_Click(sender As Object, e As EventArgs) Handles Boton_Terminar.Click

    End Sub
    Private Sub TrackBar_Tiempo_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar_Tiempo.Scroll

    End Sub
    ''' <summary>
    ''' Pushes the form's settings into Control_Foto_List1, saves the playlist and rebuilds the
    ''' preview. Layout 4 shows one item at a time. The trackbar's seconds become milliseconds, so a
    ''' value of 3 gives a delay of 3000.
    ''' </summary>
    Public Sub Actualizar()
        Control_Foto_List1.Dato_Color_Fondo = Conv_Color(Button_Color.BackColor)
        Control_Foto_List1.Dato_Items = Modulo.Carrusel_Activados
        If Modulo.Carrusel_Activados = 4 Then Control_Foto_List1.Dato_Items = 1
        Control_Foto_List1.Dato_Delay = TrackBar_Tiempo.Value * 1000
        Control_Foto_List1.Dato_FadeDuration = 1000
        Control_Foto_List1.Grabar_PlayList()
        Ver_Web()
    End Sub
    Public Sub Ver_Web()

        WebBrowser1.ScriptErrorsSuppressed = True
        WebBrowser1.ScrollBarsEnabled = False

        Dim ficheroHTML As String = Modulo.Carpeta_Musica & s.Barra & Modulo.Grupo & s.Barra & Modulo.Seccion & s.Barra_Carrusel_HTML
        ' The HTML file is overwritten on every call and the browser loads it from disk, so the
        ' preview matches the settings saved just before.
        System.IO.File.WriteAllText(ficheroHTML, Crear_Carrusel())
        WebBrowser1.Navigate(ficheroHTML)

    End Sub
    Private Sub TrackBar_Tiempo_ValueChanged(sender As Object, e As EventArgs) Handles TrackBar_Tiempo.ValueChanged
        ' Under Mono the designer's Value raises this while the form is being made, before Load
        ' gives the list its folder: nothing is saved or shown until then.
        If Control_Foto_List1.P_Directorio Is Nothing Then Exit Sub
        Label_Tiempo.Text = s.Mostrar_cada & TrackBar_Tiempo.Value
        Actualizar()
    End Sub
    ''' <summary>
    ''' The dialog's result is not checked. On Cancel the dialog still holds the colour it started
    ''' with, which is the current one, and Actualizar runs either way.
    ''' </summary>
    Private Sub Button_Color_Click(sender As System.Object, e As System.EventArgs) Handles Button_Color.Click
        ColorDialog1.Color = Button_Color.BackColor
        ColorDialog1.FullOpen = True
        ColorDialog1.ShowDialog()
        Button_Color.BackColor = ColorDialog1.Color
        Actualizar()
    End Sub
    Private Sub Control_Boton_Ver_Load(sender As Object, e As EventArgs) Handles Control_Boton_Ver.Load

    End Sub
    Private Sub Control_Boton_Ver_Click1(sender As Object, e As EventArgs) Handles Control_Boton_Ver.Click
        ' The settings are saved and the page is passed to Crear_Visor before the form hides, so
        ' the viewer receives the current version.
        Actualizar()
        Crear_Visor(Carpetas(Cliente_Visualizado_id).Carpeta_Nombre, Modulo.Seccion, s.Carrusel_HTML, True)
        Me.Hide()
        ' Under Mono a dialog ended by Hide alone leaves its caller disabled: the result ends it.
        Me.DialogResult = DialogResult.OK
    End Sub
    Sub Subir_Archivo_Foto(ByVal Foto_Archivo As String, ByVal hora_inicio As Date)

        Dim File_Archivo = My.Computer.FileSystem.GetFileInfo(Foto_Archivo)
        Dim Archivo_Tmp = Format(hora_inicio, s.Tpm_Archivo_SegundoP) & s.Jpg

        ' Image.FromFile keeps the source file open until imagenOriginal is disposed after the
        ' save.
        Dim imagenOriginal As Image = Image.FromFile(Foto_Archivo)
        Dim alto As Integer = 1080
        ' The image is scaled to a height of 1080 and keeps its aspect ratio. For example, a
        ' 4000x3000 photo gets a width of 4000 / (3000 / 1080) = 1440.
        Dim ancho As Integer = CInt(imagenOriginal.Width / (imagenOriginal.Height / alto))

        ' Layout 4 fixes the width at 720 instead, so the same 4000x3000 photo becomes 720x540.
        If PlayList_Layout = 4 Then
            ancho = 720
            alto = CInt(imagenOriginal.Height / (imagenOriginal.Width / ancho))
        End If
        Dim imagenDestino As New Bitmap(ancho, alto)
        Dim g As Graphics = Graphics.FromImage(imagenDestino)
        g.Clear(Color.Transparent)
        g.DrawImage(imagenOriginal, 0, 0, ancho, alto)
        g.Dispose()

        ' If a file with the generated name already exists in the section folder, the time moves
        ' forward one second at a time until the name is free.
        Do Until File.Exists(DirPath & s.Barra & Modulo.Grupo & s.Barra & Modulo.Seccion & s.Barra & Archivo_Tmp) = False
            hora_inicio = hora_inicio.AddSeconds(1)
            Archivo_Tmp = Format(hora_inicio, s.Tpm_Archivo_SegundoP) & s.Jpg
        Loop
        imagenDestino.Save(DirPath & s.Barra & Modulo.Grupo & s.Barra & Modulo.Seccion & s.Barra & Archivo_Tmp, Imaging.ImageFormat.Jpeg)
        imagenOriginal.Dispose()
        imagenDestino.Dispose()

        Crear_Visor(Carpetas(Cliente_Visualizado_id).Carpeta_Nombre, Modulo.Seccion, Archivo_Tmp, True)
        ' Each import is saved twice: the resized image and a copy named one second later. Both
        ' are published. The entry stores the copy in Nombre_Fichero, which the page uses, and the
        ' first file in FadeOut.
        hora_inicio = hora_inicio.AddSeconds(1)
        Dim Archivo_Tmp2 = Format(hora_inicio, s.Tpm_Archivo_SegundoP) & s.Jpg
        System.IO.File.Copy(DirPath & s.Barra & Modulo.Grupo & s.Barra & Modulo.Seccion & s.Barra & Archivo_Tmp, DirPath & s.Barra & Modulo.Grupo & s.Barra & Modulo.Seccion & s.Barra & Archivo_Tmp2)
        Crear_Visor(Carpetas(Cliente_Visualizado_id).Carpeta_Nombre, Modulo.Seccion, Archivo_Tmp2, True)

        hora_inicio = hora_inicio.AddSeconds(1)

        ' The counter is raised before it is used, so PlayList_Ficha is filled from index 1.
        ' Crear_Carrusel reads it from 1 to Cuenta_PlayListTotal.
        Cuenta_PlayListTotal += 1
        PlayList_Ficha(Cuenta_PlayListTotal).Nombre_Fichero = Archivo_Tmp2
        PlayList_Ficha(Cuenta_PlayListTotal).Predeterminada = s.Aqui_Cartelera
        PlayList_Ficha(Cuenta_PlayListTotal).Tipo_Fichero = s.Tipo_Imagen
        PlayList_Ficha(Cuenta_PlayListTotal).Layout = PlayList_Layout
        ' Time and FadeIn hold the scaled width and height. The fields after them are filled from
        ' the same fixed s members for every image.
        PlayList_Ficha(Cuenta_PlayListTotal).Time = ancho
        PlayList_Ficha(Cuenta_PlayListTotal).FadeIn = alto
        PlayList_Ficha(Cuenta_PlayListTotal).FadeOut = Archivo_Tmp
        PlayList_Ficha(Cuenta_PlayListTotal).VelFadeIn = s.Carrusel_Titulo
        PlayList_Ficha(Cuenta_PlayListTotal).Vel_Fade_Out = s.Carrusel_Texto
        PlayList_Ficha(Cuenta_PlayListTotal).RollDown = s.Carrusel_Fuente
        PlayList_Ficha(Cuenta_PlayListTotal).RollUp = s.Carrusel_Alineacion
        PlayList_Ficha(Cuenta_PlayListTotal).RollRight = s.Carrusel_Imagenes
        PlayList_Ficha(Cuenta_PlayListTotal).BoxRandon = s.Carrusel_Color_Letra
        PlayList_Ficha(Cuenta_PlayListTotal).BoxRandonCuad_Siz = s.Carrusel_Color_Letra
        PlayList_Ficha(Cuenta_PlayListTotal).TxtImg_Texto = s.Carrusel_Transparencia
        PlayList_Ficha(Cuenta_PlayListTotal).TxtImg_Time = s.Carrusel_Radio
        PlayList_Ficha(Cuenta_PlayListTotal).TxtImg_Color_Letra = s.Carrusel_Lateral
        PlayList_Ficha(Cuenta_PlayListTotal).TxtImg_fuente_size = s.Carrusel_Vertical
        PlayList_Ficha(Cuenta_PlayListTotal).TxtImg_nombre_fuente = s.Carrusel_Transparencia
        PlayList_Ficha(Cuenta_PlayListTotal).TxtImg_Color_Relleno = s.Carrusel_Transparencia
        PlayList_Ficha(Cuenta_PlayListTotal).TxtImg_Color_Ven_Derecha = s.Carrusel_Transparencia
        PlayList_Ficha(Cuenta_PlayListTotal).TxtImg_Color_Ven_Izda = s.Carrusel_Mas_Info_arrabajo
        PlayList_Ficha(Cuenta_PlayListTotal).TxtImg_Color_Ven_Arriba = s.Carrusel_Lateral
        PlayList_Ficha(Cuenta_PlayListTotal).TxtImg_Color_Ven_Abajo = s.Carrusel_Mas_Info_Ancho
        PlayList_Ficha(Cuenta_PlayListTotal).TxtImg_Velocidad = s.Carrusel_Transparencia
        PlayList_Ficha(Cuenta_PlayListTotal).TxtImg_Layout = s.Carrusel_Transparencia
        PlayList_Ficha(Cuenta_PlayListTotal).TxtImg_Extra1 = s.Carrusel_Transparencia
        PlayList_Ficha(Cuenta_PlayListTotal).Borrado = False
    End Sub
    Private Sub Boton_Añadir_Word_Load(sender As Object, e As EventArgs) Handles Boton_Añadir_Word.Load

    End Sub
    Private Sub Boton_Añadir_Word_Click(sender As Object, e As EventArgs) Handles Boton_Añadir_Word.Click
        Boton_Terminar.Visible = True
        Boton_Terminar.P_Texto = s.Procesando_Archivos
        Boton_Terminar.Refresh()
        Try
            Dim listar() As String = 파일선택(s.Word_Archivos)

            If Not IsNothing(listar) Then
                ' Each document is converted to PDF through Spire.Doc and written to a single
                ' temporary path, which the next document overwrites. That PDF is then passed to
                ' Subir_PDF_Archivo.
                For Each Documento In listar
                    Dim Documento_Word As New Spire.Doc.Document
                    Documento_Word.LoadFromFile(Documento)
                    Dim PDF_Temporal As String = DirPath & s.Word_PDF_Temporal
                    Documento_Word.SaveToFile(PDF_Temporal, Spire.Doc.FileFormat.PDF)
                    Documento_Word.Close()
                    ' Now is read per document, unlike the photo and PDF handlers, which share one
                    ' start time across the batch.
                    Subir_PDF_Archivo(PDF_Temporal, Now)
                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Boton_Terminar.Visible = False
        Control_Foto_List1.Grabar_PlayList()
        Control_Foto_List1.Cargar_Playlist()
        Ver_Web()
    End Sub
    Private Sub Boton_Añadir_PDF_Load(sender As Object, e As EventArgs) Handles Boton_Añadir_PDF.Load

    End Sub
    Private Sub Boton_Añadir_PDF_Click(sender As Object, e As EventArgs) Handles Boton_Añadir_PDF.Click
        Boton_Terminar.Visible = True
        Boton_Terminar.P_Texto = s.Procesando_Archivos
        Boton_Terminar.Refresh()
        Try
            Dim listar() As String = 파일선택(s.PDF_Archivos)

            If Not IsNothing(listar) Then
                ' All files in the batch share this start time. The name check in
                ' Subir_Archivo_Foto keeps their images from overwriting one another.
                Dim Hora_Repeticion = Now
                For Each Documento In listar
                    Subir_PDF_Archivo(Documento, Hora_Repeticion)
                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Boton_Terminar.Visible = False
        Control_Foto_List1.Grabar_PlayList()
        Control_Foto_List1.Cargar_Playlist()
        Ver_Web()
    End Sub
    ''' <summary>
    ''' Imports at most the first three pages of the PDF. Each page is rendered at 300 dpi, saved to
    ''' its own temporary JPEG numbered 1 to 3 and sent through Subir_Archivo_Foto with the same
    ''' start time. Errors are shown and swallowed, so a calling loop continues with the next file.
    ''' Finally closes the document on every path.
    ''' </summary>
    Public Sub Subir_PDF_Archivo(ByVal PDF_File As String, ByVal hora_inicio As Date)
        Dim Documento_PDF As New Spire.Pdf.PdfDocument
        Try
            Documento_PDF.LoadFromFile(PDF_File)
            If Documento_PDF.Pages.Count > 0 Then
                Dim Pagina1 As Image = Documento_PDF.SaveAsImage(0, Spire.Pdf.Graphics.PdfImageType.Bitmap, 300, 300)
                Dim Foto_Temporal As String = DirPath & s.PDF_Pagina_Temporal & 1 & s.Jpg
                Pagina1.Save(Foto_Temporal, Imaging.ImageFormat.Jpeg)
                Pagina1.Dispose()
                Subir_Archivo_Foto(Foto_Temporal, hora_inicio)
                If Documento_PDF.Pages.Count > 1 Then
                    Dim Pagina2 As Image = Documento_PDF.SaveAsImage(1, Spire.Pdf.Graphics.PdfImageType.Bitmap, 300, 300)
                    Foto_Temporal = DirPath & s.PDF_Pagina_Temporal & 2 & s.Jpg
                    Pagina2.Save(Foto_Temporal, Imaging.ImageFormat.Jpeg)
                    Pagina2.Dispose()
                    Subir_Archivo_Foto(Foto_Temporal, hora_inicio)
                End If
                If Documento_PDF.Pages.Count > 2 Then
                    Dim Pagina3 As Image = Documento_PDF.SaveAsImage(2, Spire.Pdf.Graphics.PdfImageType.Bitmap, 300, 300)
                    Foto_Temporal = DirPath & s.PDF_Pagina_Temporal & 3 & s.Jpg
                    Pagina3.Save(Foto_Temporal, Imaging.ImageFormat.Jpeg)
                    Pagina3.Dispose()
                    Subir_Archivo_Foto(Foto_Temporal, hora_inicio)
                End If
            Else
                ' A PDF with no pages adds no entry; it only shows a message.
                MsgBox(s.PDF_Sin_Paginas)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Documento_PDF.Close()
        End Try
    End Sub
    Private Sub WebBrowser1_DocumentCompleted(sender As System.Object, e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs)

    End Sub


    Private Sub Button_C1_Click(sender As Object, e As EventArgs) Handles Button_C1.Click
        Ver_Carrusel(1)
    End Sub

    Private Sub Button_C2_Click(sender As Object, e As EventArgs) Handles Button_C2.Click
        Ver_Carrusel(2)
    End Sub

    Private Sub Button_C3_Click(sender As Object, e As EventArgs) Handles Button_C3.Click
        Ver_Carrusel(3)
    End Sub

    Private Sub Button_CVert_Click_1(sender As Object, e As EventArgs) Handles Button_CVert.Click
        Ver_Carrusel(4)
    End Sub
    ''' <summary>
    ''' Records the chosen layout (1 to 4) in Modulo.Carrusel_Activados, highlights its button in
    ''' blue and turns the other buttons grey. Any other value leaves the colours unchanged. The
    ''' playlist is saved and reloaded, and then Actualizar saves again with the form's colour and
    ''' delay and rebuilds the preview.
    ''' </summary>
    Public Sub Ver_Carrusel(Valor As Integer)

        Modulo.Carrusel_Activados = Valor

        Dim color_A As Color = Color.Blue
        Dim color_D As Color = Color.Gray

        Select Case Modulo.Carrusel_Activados
            Case 1
                Button_C1.BackColor = color_A
                Button_C2.BackColor = color_D
                Button_C3.BackColor = color_D
                Button_CVert.BackColor = color_D
            Case 2
                Button_C1.BackColor = color_D
                Button_C2.BackColor = color_A
                Button_C3.BackColor = color_D
                Button_CVert.BackColor = color_D
            Case 3
                Button_C1.BackColor = color_D
                Button_C2.BackColor = color_D
                Button_C3.BackColor = color_A
                Button_CVert.BackColor = color_D
            Case 4
                Button_C1.BackColor = color_D
                Button_C2.BackColor = color_D
                Button_C3.BackColor = color_D
                Button_CVert.BackColor = color_A
        End Select
        Control_Foto_List1.Dato_Items = Modulo.Carrusel_Activados
        ' Layout 4 uses a single item, the same mapping as Actualizar applies.
        If Modulo.Carrusel_Activados = 4 Then Control_Foto_List1.Dato_Items = 1
        Control_Foto_List1.Grabar_PlayList()
        Control_Foto_List1.Cargar_Playlist()
        Actualizar()
    End Sub
    ''' <summary>
    ''' Builds the page by concatenating fixed fragments from s, with the list's background colour
    ''' inserted between VP_2F and VP_2F_Final. The page is returned as one string for Ver_Web to
    ''' write to disk.
    ''' </summary>
    Public Function Crear_Carrusel() As String

        Dim ficheroHTML As New System.Text.StringBuilder

        ficheroHTML.Append(s.Carrusel_HTML_Inicio)
        ficheroHTML.Append(s.DG_Inicio)
        ficheroHTML.Append(s.TPD_1)
        ficheroHTML.Append(s.VPrincipal)
        ficheroHTML.Append(s.TPL_1)
        ficheroHTML.Append(s.VP_1I)
        ficheroHTML.Append(s.VP_1F)
        ficheroHTML.Append(s.VP_0)
        ficheroHTML.Append(s.VP_0I)
        ficheroHTML.Append(s.VP_0F)
        ficheroHTML.Append(s.VS_1)
        ficheroHTML.Append(s.VS_2)
        ficheroHTML.Append(s.VS_3)
        ficheroHTML.Append(s.VS_4)
        ficheroHTML.Append(s.VS_5)
        ficheroHTML.Append(s.VP_3I)
        ficheroHTML.Append(s.VP_3F)
        ficheroHTML.Append(s.VP_5I)
        ficheroHTML.Append(s.VP_5F)
        ficheroHTML.Append(s.VS_3)
        ficheroHTML.Append(s.VP_6I)
        ficheroHTML.Append(s.VP_6F)
        ficheroHTML.Append(s.VP_5I)
        ficheroHTML.Append(s.VP_7I)

        ficheroHTML.Append(s.VP_2I)
        ficheroHTML.Append(s.VP_2F & Control_Foto_List1.Dato_Color_Fondo & s.VP_2F_Final)
        ficheroHTML.Append(s.VP_9F)

        ' The entries are read from index 1 to Cuenta_PlayListTotal. Only those whose Layout
        ' equals the current PlayList_Layout and whose type, lowercased, equals s.Tipo_Imagen
        ' become items. Each item names Nombre_Fichero, which is the copy made by
        ' Subir_Archivo_Foto.
        For a = 1 To Cuenta_PlayListTotal
            If PlayList_Ficha(a).Layout = PlayList_Layout AndAlso PlayList_Ficha(a).Tipo_Fichero.ToLower = s.Tipo_Imagen Then
                ficheroHTML.Append(s.Items)
                ficheroHTML.Append(s.Items_2I & PlayList_Ficha(a).Nombre_Fichero & s.Items_2F)
                ficheroHTML.Append(s.Items_1F)
            End If
        Next

        ficheroHTML.Append(s.Items_1F)
        ficheroHTML.Append(s.FUL_Inicio)
        ficheroHTML.Append(s.FUL_Final)
        ' The script settings close the page: the item count, the delay, and a fade duration
        ' written as the literal 1000 rather than read from the list.
        ficheroHTML.Append(s.Function_I & Control_Foto_List1.Dato_Items & s.Function_F)
        ficheroHTML.Append(s.DataDelay & Control_Foto_List1.Dato_Delay & s.Function_F)
        ficheroHTML.Append(s.DataFadeDuration & 1000 & s.Function_F)
        ficheroHTML.Append(s.Ini_Function)
        ficheroHTML.Append(s.Final_Function)
        ficheroHTML.Append(s.Close_Body)
        ficheroHTML.Append(s.Close_HTML)
        Return ficheroHTML.ToString
    End Function
    Private Sub Button_qr_Click(sender As Object, e As EventArgs) Handles Button_qr.Click
        ' Actualizar and Crear_Visor run first so that the page behind the QR link is current. The
        ' link joins s.http, Modulo.IPAddress, s.De, the client's folder name and
        ' s.Carrusel_Get_Final.
        Actualizar()
        Crear_Visor(Carpetas(Cliente_Visualizado_id).Carpeta_Nombre, Modulo.Seccion, s.Carrusel_HTML, True)
        My.Forms.Carrusel_QR.Enlace = s.http & Modulo.IPAddress & s.De & Carpetas(Cliente_Visualizado_id).Carpeta_Nombre & s.Carrusel_Get_Final
        My.Forms.Carrusel_QR.logo_copa = False
        My.Forms.Carrusel_QR.ShowDialog()
    End Sub

    Private Sub Control_Foto_List1_Load(sender As Object, e As EventArgs) Handles Control_Foto_List1.Load

    End Sub

    Private Sub Label_Columnas_Click(sender As Object, e As EventArgs) Handles Label_Columnas.Click

    End Sub

End Class
