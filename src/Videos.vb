' Runs the video section of one screen. On load it prepares the screen's folders and settings
' file. Local videos, still images, the first three pages of PDF or Word documents, and a clip
' picked in Videos_Servidor are then imported under names built from a time stamp. Each import
' either copies the file or passes it through Reajustar_Foto and Subir_Multiple_Video_Sin_Logo,
' lets Poner_Logo add a logo when the settings ask for one, and calls Subir_Video to append an
' entry to the shared PlayList_Ficha array. Each handler calls Grabar_PlayList and Cargar_Playlist
' on the list control once, after its loop.
Imports System.IO


Public Class Videos

#Region "Cargar Videografias"
    ''' <summary>
    ''' Must run before any import, because it sets conf1.Aux_String, which the playlist folder
    ''' below and every Crear_Visor call in this class read.
    ''' </summary>
    Private Sub Videografias_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        conf1.Aux_String = "Videos"

        ' The screen's folder and its section folder, and the work folders of the imports.
        폴더생성(conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.SubCarpeta_Foto)
        폴더생성(conf1.Directorio_App & conf1.Girar)
        폴더생성(conf1.Directorio_App & conf1.SubCarpeta_PDF)

        Panel_Proceso.Visible = False

        ' The settings file is written only when it is absent, so the Transparencia, Rotaciones
        ' and Poner_Logos tags already saved for this screen, which Reajustar_Foto and Poner_Logo
        ' read, are never reset by opening the form.
        If Not File.Exists(conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.config_Txt) Then
            Dim sb As New System.Text.StringBuilder
            sb.Append(태그생성(conf1.Transparencia, conf1.Val_Seccion_Config))
            sb.Append(태그생성(conf1.Img_Alto, conf1.Val_Seccion_General))
            sb.Append(태그생성(conf1.Rotaciones, conf1.No_Rotacion))
            sb.Append(태그생성(conf1.Img_Ancho, conf1.No_Rotacion))
            sb.Append(태그생성(conf1.Poner_Logos, conf1.No_Rotacion))

            File.WriteAllText(conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.config_Txt, sb.ToString)
        End If

        ' The playlist folder is the screen folder followed by conf1.Aux_String between two
        ' Pantalla_Texto separators. Cargar_Playlist comes after this assignment so that it runs
        ' with the folder already set.
        Control_Foto_List1.P_Directorio = conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.Pantalla_Texto & conf1.Aux_String & conf1.Pantalla_Texto

        Control_Foto_List1.Cargar_Playlist()

    End Sub

    Private Sub Boton_Terminar_Load(sender As Object, e As EventArgs) Handles Boton_Terminar.Load

    End Sub

#End Region

#Region "Terminar"

    Private Sub Boton_Terminar_Click(sender As Object, e As EventArgs) Handles Boton_Terminar.Click
        ' Passes conf1.Datos_General_Juego where Subir_Video passes a clip name. It then hides the
        ' form rather than closing it, so the form instance and its controls stay for the next
        ' Show.
        Crear_Visor(Carpetas(intPantalla).Carpeta_Nombre, conf1.Aux_String, conf1.Datos_General_Juego, True)
        Me.Hide()
    End Sub


#End Region

#Region "Añadir Video"

    ''' <summary>
    ''' Video_Nombre is a bare file name, not a path. Every caller passes the time-stamp name
    ''' followed by conf1.Video_Original, and the clip must already be in the screen's photo folder,
    ''' because Miniatura_Video is given that folder joined to the name.
    ''' </summary>
    Public Sub Subir_Video(ByVal Video_Nombre As String)

        ' The thumbnail name swaps conf1.Video_Original for conf1.Img_Extension, so a clip named
        ' with a time stamp and Video_Original gets a thumbnail with the same stamp and
        ' Img_Extension.
        Dim Foto_Name As String = Video_Nombre.Replace(conf1.Video_Original, conf1.Img_Extension)


        Crear_Visor(Carpetas(intPantalla).Carpeta_Nombre, conf1.Aux_String, Video_Nombre, True)

        Miniatura_Video(conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.SubCarpeta_Foto & Video_Nombre, conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.SubCarpeta_Foto & Foto_Name)

        ' The count is advanced before use, so it always points at the last filled entry.
        Cuenta_PlayListTotal = Cuenta_PlayListTotal + 1
        PlayList_Ficha(Cuenta_PlayListTotal).Nombre_Fichero = Video_Nombre
        PlayList_Ficha(Cuenta_PlayListTotal).Predeterminada = conf1.Boton_Borrar
        PlayList_Ficha(Cuenta_PlayListTotal).Tipo_Fichero = conf1.Video_Source
        PlayList_Ficha(Cuenta_PlayListTotal).Layout = PlayList_Layout
        ' Time and FadeIn get the fixed numbers 640 and 400 for every clip, whatever its source.
        PlayList_Ficha(Cuenta_PlayListTotal).Time = 640
        PlayList_Ficha(Cuenta_PlayListTotal).FadeIn = 400
        PlayList_Ficha(Cuenta_PlayListTotal).FadeOut = Foto_Name
        PlayList_Ficha(Cuenta_PlayListTotal).VelFadeIn = conf1.Boton_Editar
        PlayList_Ficha(Cuenta_PlayListTotal).Vel_Fade_Out = conf1.Val_Texto_5
        PlayList_Ficha(Cuenta_PlayListTotal).RollDown = conf1.Val_Seccion_General
        PlayList_Ficha(Cuenta_PlayListTotal).RollUp = conf1.Val_Texto_6
        PlayList_Ficha(Cuenta_PlayListTotal).RollRight = conf1.Val_Texto_7

        PlayList_Ficha(Cuenta_PlayListTotal).BoxRandon = conf1.COlor_Azul_Oscuro_Num
        PlayList_Ficha(Cuenta_PlayListTotal).BoxRandonCuad_Siz = conf1.COlor_Azul_Oscuro_Num

        PlayList_Ficha(Cuenta_PlayListTotal).TxtImg_Texto = conf1.Val_Boton_Config
        PlayList_Ficha(Cuenta_PlayListTotal).TxtImg_Time = conf1.Val_Seccion_Config
        PlayList_Ficha(Cuenta_PlayListTotal).TxtImg_Color_Letra = conf1.Son_Puntos_No
        PlayList_Ficha(Cuenta_PlayListTotal).TxtImg_fuente_size = conf1.Posicion_Original

        PlayList_Ficha(Cuenta_PlayListTotal).TxtImg_nombre_fuente = conf1.Val_Boton_Config
        PlayList_Ficha(Cuenta_PlayListTotal).TxtImg_Color_Relleno = conf1.Val_Boton_Config
        PlayList_Ficha(Cuenta_PlayListTotal).TxtImg_Color_Ven_Derecha = conf1.Val_Boton_Config

        PlayList_Ficha(Cuenta_PlayListTotal).TxtImg_Color_Ven_Izda = conf1.Muestra_Posicion_No
        PlayList_Ficha(Cuenta_PlayListTotal).TxtImg_Color_Ven_Arriba = conf1.Son_Puntos_No

        PlayList_Ficha(Cuenta_PlayListTotal).TxtImg_Color_Ven_Abajo = "False"

        PlayList_Ficha(Cuenta_PlayListTotal).TxtImg_Velocidad = conf1.Val_Boton_Config
        PlayList_Ficha(Cuenta_PlayListTotal).TxtImg_Layout = conf1.Val_Boton_Config
        PlayList_Ficha(Cuenta_PlayListTotal).TxtImg_Extra1 = conf1.Val_Boton_Config

        ' Every import path calls Subir_Video before the Grabar_PlayList call at the end of its
        ' handler.
        PlayList_Ficha(Cuenta_PlayListTotal).Borrado = False

    End Sub

#End Region

#Region "Reajustar"

    ''' <summary>
    ''' Draws Foto_Origen onto a 1920x1080 (Horizontal) or 1080x1920 (Vertical) canvas filled with the
    ''' screen's background colour and saves it as JPEG at Foto_Destino. Errors are shown in a
    ''' message and not passed on.
    ''' </summary>
    Public Sub Reajustar_Foto(ByVal Foto_Origen As String, ByVal Foto_Destino As String)

        Dim E_Img As Image = Nothing
        Try


            ' The settings file is read on each call. If it is missing, the exception goes to the
            ' Catch below and no output file is written.
            Dim linea_info = File.ReadAllText(conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.config_Txt)

            Dim Color_Fondo As Color = Conv_Color(태그값(linea_info, conf1.Transparencia, conf1.Val_Boton_Config))
            Dim Girar As String = 태그값(linea_info, conf1.Rotaciones, conf1.Val_Boton_Config)

            ' Image.FromFile keeps the source file locked until the Dispose at the end of this
            ' method, which runs on an error as well. The PDF import overwrites the same page files
            ' for the next document, so that Dispose must stay.
            E_Img = Image.FromFile(Foto_Origen)

            ' Only Horizontal and Vertical write Foto_Destino, and any other Carpeta_Orientacion leaves no file.
            ' Within them, a Girar value other than the two cases saves a plain background canvas.
            Select Case Carpetas(intPantalla).Carpeta_Orientacion

                Case conf1.Horizontal

                    Dim Alto = 1080
                    Dim Ancho = 1920

                    Dim img As New Bitmap(Ancho, Alto)
                    Dim n As Graphics = Graphics.FromImage(img)
                    n.Clear(Color_Fondo)

                    Select Case Girar

                        Case conf1.No_Rotacion

                            ' Scales the source to the full 1080 height and centres it. An 800x600
                            ' picture gives IAncho = 800*1080/600 = 1440 and Mitad = 960 - 720 =
                            ' 240, which leaves 240-pixel background bands at each side. A
                            ' 2000x500 picture gives IAncho = 4320 and Mitad = -1200, so both
                            ' sides fall outside the canvas.
                            Dim IAncho = CInt((E_Img.Width * Alto) / E_Img.Height)
                            Dim Mitad = CInt(Ancho / 2 - IAncho / 2)

                            n.DrawImage(E_Img, Mitad, 0, IAncho, Alto)

                        Case conf1.Si_Rotacion

                            ' Stretches the source over the whole canvas, ignoring its aspect
                            ' ratio.
                            n.DrawImage(E_Img, 0, 0, Ancho, Alto)

                    End Select

                    n.Dispose()

                    img.Save(Foto_Destino, System.Drawing.Imaging.ImageFormat.Jpeg)
                    img.Dispose()

                Case conf1.Vertical

                    Dim Alto = 1920
                    Dim Ancho = 1080

                    Dim img As New Bitmap(Ancho, Alto)
                    Dim n As Graphics = Graphics.FromImage(img)
                    n.Clear(Color_Fondo)

                    Select Case Girar

                        Case conf1.No_Rotacion

                            ' Scales the source to the full 1080 width and centres it vertically.
                            ' A 1200x900 picture gives IAlto = 900*1080/1200 = 810 and Mitad = 960
                            ' - 405 = 555, with background above and below.
                            Dim IAlto = CInt((E_Img.Height * Ancho) / E_Img.Width)
                            Dim Mitad = CInt(Alto / 2 - IAlto / 2)

                            n.DrawImage(E_Img, 0, Mitad, Ancho, IAlto)

                        Case conf1.Si_Rotacion

                            n.DrawImage(E_Img, 0, 0, Ancho, Alto)

                    End Select

                    n.Dispose()

                    img.Save(Foto_Destino, System.Drawing.Imaging.ImageFormat.Jpeg)
                    img.Dispose()

            End Select

        Catch ex As Exception
            ' The error is shown and the method returns normally, so the calling import goes on
            ' with its next step.
            MsgBox(ex.Message)
        Finally
            E_Img?.Dispose()
        End Try

    End Sub

#End Region

#Region "Añadir Multiples Logos"

    Private Sub Boton_Añadir_Foto_Load(sender As Object, e As EventArgs) Handles Boton_Añadir_Foto.Load

    End Sub

    ''' <summary>
    ''' Imports the chosen images one at a time. Each is fitted by Reajustar_Foto into a
    ''' time-stamped JPEG, passed to Subir_Multiple_Video_Sin_Logo together with a clip path of the
    ''' same stamp, given the logo by Poner_Logo when configured, and recorded by Subir_Video.
    ''' </summary>
    Private Sub Boton_Añadir_Foto_Click(sender As Object, e As EventArgs) Handles Boton_Añadir_Foto.Click

        Try

            Dim Input = 파일선택(conf1.Explorer_Select)

            ' When 파일선택 returns Nothing, no file is imported, but the playlist calls after the Try
            ' still run.
            If Not IsNothing(Input) Then

                Panel_Proceso.Visible = True
                ListBox_Proceso.Items.Clear()

                Dim Fecha_Inicio As DateTime = Now
                Dim Contador As Integer = 0

                For Each foundFile As String In Input

                    Contador = Contador + 1
                    ' Each file gets a stamp one second after the one before. Starting at
                    ' 10:00:00, three files get 10:00:01, 10:00:02 and 10:00:03 formatted with
                    ' Fecha_Formato, so the names differ as long as that format includes seconds.
                    Fecha_Inicio = Fecha_Inicio.AddSeconds(1)

                    Dim Directorio_salida = Format(Fecha_Inicio, Fecha_Formato)

                    Dim Foto_Reajustada As String = conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.SubCarpeta_Foto & Directorio_salida & conf1.Img_Extension

                    ' The loop runs on the UI thread, so Refresh is needed to repaint each
                    ' progress line immediately instead of when the handler ends.
                    ListBox_Proceso.Items.Add(conf1.Load_Ajustar & Contador & conf1.slash & Input.Count)
                    ListBox_Proceso.Refresh()

                    Reajustar_Foto(foundFile, Foto_Reajustada)

                    ListBox_Proceso.Items.Add(conf1.Load_Add & Contador & conf1.slash & Input.Count)
                    ListBox_Proceso.Refresh()

                    Subir_Multiple_Video_Sin_Logo(Foto_Reajustada, conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.SubCarpeta_Foto & Directorio_salida & conf1.Video_Original)
                    ' Poner_Logo receives the screen's logo file and the clip path given on the
                    ' previous line. It must run after that clip is written and before Subir_Video
                    ' records it.
                    Poner_Logo(conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.Logo_Original, conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.SubCarpeta_Foto & Directorio_salida & conf1.Video_Original)

                    ListBox_Proceso.Items.Add(conf1.Load_Add_Logo & Contador & conf1.slash & Input.Count)
                    ListBox_Proceso.Refresh()

                    Subir_Video(Directorio_salida & conf1.Video_Original)

                Next

            End If

        Catch ex As Exception
            ' An error ends the loop for the remaining files. Entries that Subir_Video already
            ' added stay in the playlist arrays.
            MsgBox(ex.Message)
        End Try

        ' These steps sit outside the Try, so they run after a full import, a Nothing result or an
        ' error alike.
        Panel_Proceso.Visible = False

        Control_Foto_List1.Grabar_PlayList()
        Control_Foto_List1.Cargar_Playlist()

    End Sub

    Private Sub Boton_Añadir_Video_Load(sender As Object, e As EventArgs) Handles Boton_Añadir_Video.Load

    End Sub

#End Region

#Region "Añadir Nueva Archivo"

    ''' <summary>
    ''' Imports video files. Each is copied under a time-stamp name into the conf1.Girar work
    ''' folder, then handed to Copy_From_U_To with its target path in the screen's photo folder,
    ''' given the logo if configured, and recorded by Subir_Video.
    ''' </summary>
    Private Sub Boton_Añadir_Video_Click(sender As Object, e As EventArgs) Handles Boton_Añadir_Video.Click

        Try

            Dim Input = 파일선택(conf1.Explorer_Multi_Foto)

            If Not IsNothing(Input) Then

                Panel_Proceso.Visible = True
                ListBox_Proceso.Items.Clear()

                Dim Fecha_Inicio As DateTime = Now
                Dim Contador As Integer = 0

                For Each foundFile As String In Input

                    Contador = Contador + 1

                    ' A file over 200,000,000 bytes shows conf1.Max_Video and stops the whole
                    ' loop, so that file and every later one are skipped while earlier ones are
                    ' kept.
                    If FileLen(foundFile) > 200000000 Then
                        MsgBox(conf1.Max_Video)
                        Exit For
                    End If

                    ListBox_Proceso.Items.Add(conf1.Load_Copy & Contador & conf1.slash & Input.Count)
                    ListBox_Proceso.Refresh()

                    Fecha_Inicio = Fecha_Inicio.AddSeconds(1)

                    Dim Directorio_salida = Format(Fecha_Inicio, Fecha_Formato)

                    ' Removes a leftover work file of the same name. The empty Catch ignores the
                    ' error when there is no such file.
                    Try : Kill(conf1.Directorio_App & conf1.Girar & Directorio_salida & conf1.Video_Original) : Catch : End Try

                    FileCopy(foundFile, conf1.Directorio_App & conf1.Girar & Directorio_salida & conf1.Video_Original)

                    ListBox_Proceso.Items.Add(conf1.Load_Add_Video & Contador & conf1.slash & Input.Count)
                    ListBox_Proceso.Refresh()

                    Copy_From_U_To(conf1.Directorio_App & conf1.Girar & Directorio_salida & conf1.Video_Original, conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.SubCarpeta_Foto & Directorio_salida & conf1.Video_Original)
                    Poner_Logo(conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.Logo_Original, conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.SubCarpeta_Foto & Directorio_salida & conf1.Video_Original)

                    ListBox_Proceso.Items.Add(conf1.Load_Logo & Contador & conf1.slash & Input.Count)
                    ListBox_Proceso.Refresh()

                    Subir_Video(Directorio_salida & conf1.Video_Original)

                Next

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Panel_Proceso.Visible = False

        Control_Foto_List1.Grabar_PlayList()
        Control_Foto_List1.Cargar_Playlist()

    End Sub

#End Region

#Region "Importar PDF"

    Private Sub Boton_Añadir_PDF_Load(sender As Object, e As EventArgs) Handles Boton_Añadir_PDF.Load

    End Sub

    ''' <summary>
    ''' Unlike the image and video handlers, this one shows the progress panel before the picker
    ''' opens.
    ''' </summary>
    Private Sub Boton_Añadir_PDF_Click(sender As Object, e As EventArgs) Handles Boton_Añadir_PDF.Click

        Panel_Proceso.Visible = True
        ListBox_Proceso.Items.Clear()

        Dim Contador As Integer = 0

        Try

            Dim Input = 파일선택(conf1.Explorer_PDF)

            If Not IsNothing(Input) Then

                For Each foundFile As String In Input

                    Contador = Contador + 1

                    ListBox_Proceso.Items.Add(conf1.Load_PDF & Contador & conf1.slash & Input.Count)
                    ListBox_Proceso.Refresh()

                    ' Subir_PDF_Archivo catches its own errors, so a failing PDF shows a message
                    ' and the loop goes on with the next file.
                    Subir_PDF_Archivo(foundFile)

                Next

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Panel_Proceso.Visible = False

        Control_Foto_List1.Grabar_PlayList()
        Control_Foto_List1.Cargar_Playlist()

    End Sub

    ''' <summary>
    ''' Handles at most the first three pages of one PDF. Each page is rendered with Spire.Pdf at
    ''' 300 by 300 dpi and sent through Reajustar_Foto, Subir_Multiple_Video_Sin_Logo, Poner_Logo
    ''' and Subir_Video, the same steps as a still image. Pages after the third are never read.
    ''' </summary>
    Public Sub Subir_PDF_Archivo(ByVal PDF_File As String)

        Dim pdfDoc As Spire.Pdf.PdfDocument = New Spire.Pdf.PdfDocument()
        Try

            pdfDoc.LoadFromFile(PDF_File)
            Dim Image_1 As Image
            Dim Fecha_Inicio As DateTime

            ' Fecha_Inicio restarts from Now on each call, and the pages take Now plus one, two
            ' and three seconds. A three-page file started at 10:00:00 yields the stamps 10:00:01,
            ' 10:00:02 and 10:00:03.
            Fecha_Inicio = Now

            If pdfDoc.Pages.Count > 0 Then

                ListBox_Proceso.Items.Add(conf1.Load_PDF_Copy_1)
                ListBox_Proceso.Refresh()

                Image_1 = pdfDoc.SaveAsImage(0, Spire.Pdf.Graphics.PdfImageType.Bitmap, 300, 300)

                ' Page images use the fixed names 1, 2 and 3 in the conf1.SubCarpeta_PDF folder,
                ' so each document replaces the previous one's pages.
                Dim Foto As String = conf1.Directorio_App & conf1.SubCarpeta_PDF & 1 & conf1.Img_Extension
                Image_1.Save(Foto, Imaging.ImageFormat.Jpeg)

                ' The rendered page is disposed once it is saved, and Reajustar_Foto then reopens
                ' it from disk.
                Image_1.Dispose()

                Fecha_Inicio = Fecha_Inicio.AddSeconds(1)
                Dim Directorio_salida = Format(Fecha_Inicio, Fecha_Formato)

                Dim Foto_Reajustada As String = conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.SubCarpeta_Foto & Directorio_salida & conf1.Img_Extension

                Reajustar_Foto(Foto, Foto_Reajustada)

                ListBox_Proceso.Items.Add(conf1.Load_PDF_Copy_2)
                ListBox_Proceso.Refresh()

                Subir_Multiple_Video_Sin_Logo(Foto_Reajustada, conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.SubCarpeta_Foto & Directorio_salida & conf1.Video_Original)
                Poner_Logo(conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.Logo_Original, conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.SubCarpeta_Foto & Directorio_salida & conf1.Video_Original)

                ListBox_Proceso.Items.Add(conf1.Load_PDF_Logo_1)
                ListBox_Proceso.Refresh()

                Subir_Video(Directorio_salida & conf1.Video_Original)

                ' Each page count is checked in its own block, so a two-page file runs this block
                ' and skips the next.
                If pdfDoc.Pages.Count > 1 Then

                    ListBox_Proceso.Items.Add(conf1.Load_PDF_Copy_3)
                    ListBox_Proceso.Refresh()

                    Image_1 = pdfDoc.SaveAsImage(1, Spire.Pdf.Graphics.PdfImageType.Bitmap, 300, 300)

                    Foto = conf1.Directorio_App & conf1.SubCarpeta_PDF & 2 & conf1.Img_Extension
                    Image_1.Save(Foto, Imaging.ImageFormat.Jpeg)

                    Image_1.Dispose()

                    Fecha_Inicio = Fecha_Inicio.AddSeconds(1)
                    Directorio_salida = Format(Fecha_Inicio, Fecha_Formato)

                    Foto_Reajustada = conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.SubCarpeta_Foto & Directorio_salida & conf1.Img_Extension

                    Reajustar_Foto(Foto, Foto_Reajustada)

                    ListBox_Proceso.Items.Add(conf1.Load_PDF_Copy_4)
                    ListBox_Proceso.Refresh()

                    Subir_Multiple_Video_Sin_Logo(Foto_Reajustada, conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.SubCarpeta_Foto & Directorio_salida & conf1.Video_Original)
                    Poner_Logo(conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.Logo_Original, conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.SubCarpeta_Foto & Directorio_salida & conf1.Video_Original)


                    ListBox_Proceso.Items.Add(conf1.Load_PDF_Logo_2)
                    ListBox_Proceso.Refresh()

                    Subir_Video(Directorio_salida & conf1.Video_Original)

                End If

                If pdfDoc.Pages.Count > 2 Then

                    ListBox_Proceso.Items.Add(conf1.Load_PDF_Copy_5)
                    ListBox_Proceso.Refresh()

                    Image_1 = pdfDoc.SaveAsImage(2, Spire.Pdf.Graphics.PdfImageType.Bitmap, 300, 300)

                    Foto = conf1.Directorio_App & conf1.SubCarpeta_PDF & 3 & conf1.Img_Extension
                    Image_1.Save(Foto, Imaging.ImageFormat.Jpeg)

                    Image_1.Dispose()

                    Fecha_Inicio = Fecha_Inicio.AddSeconds(1)

                    Directorio_salida = Format(Fecha_Inicio, Fecha_Formato)

                    Foto_Reajustada = conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.SubCarpeta_Foto & Directorio_salida & conf1.Img_Extension

                    Reajustar_Foto(Foto, Foto_Reajustada)

                    ListBox_Proceso.Items.Add(conf1.Load_PDF_Copy_6)
                    ListBox_Proceso.Refresh()

                    Subir_Multiple_Video_Sin_Logo(Foto_Reajustada, conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.SubCarpeta_Foto & Directorio_salida & conf1.Video_Original)
                    Poner_Logo(conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.Logo_Original, conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.SubCarpeta_Foto & Directorio_salida & conf1.Video_Original)

                    ListBox_Proceso.Items.Add(conf1.Load_PDF_Logo_3)
                    ListBox_Proceso.Refresh()

                    Subir_Video(Directorio_salida & conf1.Video_Original)

                End If

            Else
                ' A document with no pages shows conf1.No_PDF and adds nothing.
                MsgBox(conf1.No_PDF)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' The document is closed on every path, including after an error.
            pdfDoc.Close()
        End Try
    End Sub

    Private Sub Boton_Conf_Load(sender As Object, e As EventArgs) Handles Boton_Conf.Load

    End Sub

    Private Sub Boton_Conf_Click(sender As Object, e As EventArgs) Handles Boton_Conf.Click
        ' ShowDialog blocks until the settings dialog closes. Nothing here rereads the settings
        ' file, because Reajustar_Foto and Poner_Logo read it on each call.
        Videos_Conf.ShowDialog()
    End Sub

#End Region

#Region "Importar desde Folder"

    Private Sub Boton_Añadir_Word_Load(sender As Object, e As EventArgs) Handles Boton_Añadir_Word.Load

    End Sub

    ''' <summary>
    ''' Converts each chosen document with Spire.Doc into one shared PDF path, conf1.Word_PDF, and
    ''' imports it through Subir_PDF_Archivo before the next document overwrites that file.
    ''' SaveToFile must therefore stay before Subir_PDF_Archivo inside the loop.
    ''' </summary>
    Private Sub Boton_Añadir_Word_Click(sender As Object, e As EventArgs) Handles Boton_Añadir_Word.Click

        Panel_Proceso.Visible = True
        ListBox_Proceso.Items.Clear()

        Dim Contador As Integer = 0

        Try

            Dim Input = 파일선택(conf1.Explorer_Word)

            If Not IsNothing(Input) Then

                For Each foundFile As String In Input

                    Contador = Contador + 1

                    ListBox_Proceso.Items.Add(conf1.Load_PDF & Contador & conf1.slash & Input.Count)
                    ListBox_Proceso.Refresh()

                    Dim Documento As New Spire.Doc.Document()
                    ' A document that fails to load throws to the outer Catch, which ends the loop
                    ' for all remaining documents.
                    Documento.LoadFromFile(foundFile)

                    Dim PDF_Salida As String = conf1.Directorio_App & conf1.Word_PDF
                    Documento.SaveToFile(PDF_Salida, Spire.Doc.FileFormat.PDF)
                    Documento.Close()

                    Subir_PDF_Archivo(PDF_Salida)

                Next

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Panel_Proceso.Visible = False

        Control_Foto_List1.Grabar_PlayList()
        Control_Foto_List1.Cargar_Playlist()

    End Sub

    Private Sub Control_Boton1_Load(sender As Object, e As EventArgs) Handles Control_Boton1.Load

    End Sub

    ''' <summary>
    ''' Lets the user pick an item in the Videos_Servidor dialog and downloads the file named by its
    ''' Item_Archivo_Low into conf1.Girar. The file is then copied into the screen's photo folder
    ''' under a time-stamp name and handled like a local video.
    ''' </summary>
    Private Sub Control_Boton1_Click(sender As Object, e As EventArgs) Handles Control_Boton1.Click

        Videos_Servidor.ShowDialog()

        ' When Video_Seleccionado is Nothing, the handler does nothing more, not even the playlist
        ' calls.
        If Not Videos_Servidor.Video_Seleccionado = Nothing Then

            Panel_Proceso.Visible = True
            ListBox_Proceso.Items.Clear()

            ListBox_Proceso.Items.Add(conf1.Load_Descargar)
            ListBox_Proceso.Refresh()

            Try
                ' The address joins conf1.httpsDirectorio_Listing with the selected item's
                ' Item_Familia, Item_Categoria and Item_Archivo_Low, separated by conf1.slash.
                Dim Input = conf1.httpsDirectorio_Listing & Videos_Servidor.CTV_Modelo_Items(Videos_Servidor.Video_Seleccionado).Item_Familia & conf1.slash & Videos_Servidor.CTV_Modelo_Items(Videos_Servidor.Video_Seleccionado).Item_Categoria & conf1.slash & Videos_Servidor.CTV_Modelo_Items(Videos_Servidor.Video_Seleccionado).Item_Archivo_Low
                Dim Output_Original = conf1.Directorio_App & conf1.Girar & Videos_Servidor.CTV_Modelo_Items(Videos_Servidor.Video_Seleccionado).Item_Archivo_Low

                Try : Kill(Output_Original) : Catch : End Try

                ' DownloadFile blocks the UI thread until the transfer ends. A failed download
                ' goes to the Catch before any file is copied or any entry is added.
                My.Computer.Network.DownloadFile(Input, Output_Original)

                ' Only one clip comes from this dialog, so the name uses Now directly, without the
                ' one-second steps of the other imports.
                Dim Directorio_salida = Format(Now, Fecha_Formato)

                ListBox_Proceso.Items.Add(conf1.Load_Copy_Descarga)
                ListBox_Proceso.Refresh()

                FileCopy(Output_Original, conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.SubCarpeta_Foto & Directorio_salida & conf1.Video_Original)
                Poner_Logo(conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.Logo_Original, conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.SubCarpeta_Foto & Directorio_salida & conf1.Video_Original)

                ListBox_Proceso.Items.Add(conf1.Load_Logo)
                ListBox_Proceso.Refresh()

                Subir_Video(Directorio_salida & conf1.Video_Original)

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            Panel_Proceso.Visible = False

            Control_Foto_List1.Grabar_PlayList()
            Control_Foto_List1.Cargar_Playlist()

        End If

    End Sub

    ''' <summary>
    ''' Does anything only when the Poner_Logos tag in the screen's settings equals
    ''' conf1.Si_Rotacion, and otherwise leaves Video as it is. The clip is moved to a temporary
    ''' name, and the FFMPEG executable in the application folder is run on it with Logo, writing
    ''' the result under the original Video path.
    ''' </summary>
    Public Sub Poner_Logo(ByVal Logo As String, ByVal Video As String)

        Dim text = File.ReadAllText(conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.config_Txt)

        If 태그값(text, conf1.Poner_Logos, conf1.Val_Boton_Config) = conf1.Si_Rotacion Then

            ListBox_Proceso.Items.Add("Copiando Logos")
            ListBox_Proceso.Refresh()

            Dim T_File = Video.Replace(conf1.Video_Original, conf1.Foto_Original)
            Try

                ' Renaming first frees the Video path for the encoder's output, so the encoder
                ' reads one file and writes another.
                Rename(Video, T_File)

                Dim arg As String = conf1.Calidad_High & T_File & conf1.Two_Gui & Logo & conf1.Two_Gui_Final & Video
                Dim ejecutar As New ProcessStartInfo()
                ejecutar.FileName = conf1.Directorio_App & conf1.FFMPEG
                ejecutar.Arguments = arg
                ejecutar.CreateNoWindow = True
                ' UseShellExecute False lets FileName point straight at the executable, and
                ' CreateNoWindow hides its console. WaitForExit blocks until encoding ends, so the
                ' ExitCode below is available.
                ejecutar.UseShellExecute = False
                Dim ejecutable As Process = New Process With {
                                    .StartInfo = ejecutar
                                }
                ejecutable.Start()
                ejecutable.WaitForExit()

                ' When the encoder fails, the clip goes back under its own name, without the logo.
                If ejecutable.ExitCode <> 0 Then File.Copy(T_File, Video, True)
                ' Deletes the temporary input. The clip now sits under the original name.
                Kill(T_File)

            Catch ex As Exception
                ' A clip moved aside before the error goes back under its own name.
                If File.Exists(T_File) AndAlso Not File.Exists(Video) Then Rename(T_File, Video)
                MsgBox(ex.Message)
            End Try

        End If

    End Sub

#End Region

End Class
