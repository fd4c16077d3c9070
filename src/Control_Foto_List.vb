' Shows the entries of a playlist file as a grid of thumbnails in Panel_Contenedor and lets the
' user reorder, import, flag, edit and delete them. Setting P_Directorio runs Cargar_Playlist,
' which parses the file into the shared PlayList arrays, builds a PictureBox for each entry of the
' current layout and calls Rellenar_Hor to place them. Each change edits PlayList_Ficha in memory,
' then calls Grabar_PlayList to rewrite the whole file and Cargar_Playlist to rebuild from it, so
' entries are renumbered after every change. P_anterior and P_Nueva carry the source and target
' indexes between the mouse, drag and menu handlers.
Imports System.IO
Imports System.Text

Public Class Control_Foto_List

    ''' <summary>
    ''' 1-based index of the entry last pressed with the mouse, read by the menu and drop handlers.
    ''' Rellenar_Hor resets it to 0, which Fotos_DragDrop takes to mean the drag did not start on a
    ''' thumbnail.
    ''' </summary>
    Dim P_anterior As Integer
    ''' <summary>
    ''' Index of the thumbnail under the drag. Fotos_DragEnter and Fotos_DragDrop set it, and each
    ''' mouse press clears it.
    ''' </summary>
    Dim P_Nueva As Integer

    ''' <summary>
    ''' Header values kept as read, so Grabar_PlayList can write them back.
    ''' </summary>
    Public Dato_Color_Fondo As String
    Public Dato_Items As String
    Public Dato_Delay As String
    Public Dato_FadeDuration As String
    Private mP_Directorio As String
    Public Numero As Integer

    ''' <summary>
    ''' Setting the folder reloads the playlist and rebuilds the thumbnails immediately.
    ''' </summary>
    Public Property P_Directorio() As String
        Get
            Return mP_Directorio
        End Get
        Set(ByVal value As String)
            mP_Directorio = value
            Cargar_Playlist()
        End Set
    End Property

    Private Sub Control_Foto_List_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The panel accepts drops, so files dropped on empty space reach
        ' Control_Foto_List_DragDrop.
        Panel_Contenedor.BackColor = Color.White
        Panel_Contenedor.AllowDrop = True
    End Sub

    Public Sub Cargar_Playlist()
        ' With no folder set, nothing is read and the current thumbnails stay as they are.
        If mP_Directorio = Nada Then Exit Sub
        ' The count restarts at zero. A missing file or an early parse failure leaves an empty or
        ' partial list, and the rebuild below shows only what was counted.
        PlayList.Cuenta_PlayListTotal = 0
        Dim Playlist_Archivo As String = mP_Directorio & ArchivoPlaylist
        If File.Exists(Playlist_Archivo) Then
            Try
                Dim contents As String = File.ReadAllText(Playlist_Archivo)

                Dato_Color_Fondo = Leer_Ini(contents, Color_Fondo, Color_Fondo_Defecto)
                Dato_Items = Leer_Ini(contents, Items, Cero)
                Dato_Delay = Leer_Ini(contents, Delay, Uno_Y_medio)
                Dato_FadeDuration = Leer_Ini(contents, FadeDuration, Nada)
                ' CInt throws on a non-numeric layout. The Catch shows the message, and the list
                ' stays at zero entries.
                PlayList.PlayList_Layout = CInt(Leer_Ini(contents, Layout, Cero))
                ' The section is split on Dos_puntos with a case-sensitive compare. Element 0 is
                ' the text before the first separator and is skipped; each chunk whose file exists
                ' fills the next entry.
                Dim P_Datos() As String = Split(Leer_Seccion(contents, PlayList_Inicial, Play_list_Final), Dos_puntos, , vbBinaryCompare)

                ' Entries whose file is gone from the folder are skipped without leaving a gap, so
                ' the next save drops them.
                For i = 1 To P_Datos.Count() - 1
                    Dim Nombre_ficha As String = Leer_Seccion(P_Datos(i), Pos_Inicial, Pos_final)
                    If File.Exists(mP_Directorio & Nombre_ficha) Then
                        PlayList.Cuenta_PlayListTotal += 1
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).Nombre_Fichero = Leer_Ini(P_Datos(i), Nombre, Nada)
                        ' The Ruta key holds the Predeterminada flag and Carrusel_Web holds the
                        ' entry's layout. Grabar_PlayList writes them back under the same keys.
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).Predeterminada = Leer_Ini(P_Datos(i), Ruta, Nada)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).Tipo_Fichero = Leer_Ini(P_Datos(i), Tipo, Imagen)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).Layout = Leer_Ini(P_Datos(i), Carrusel_Web, Cero)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).Time = Leer_Ini(P_Datos(i), Tiempo, Nada)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).FadeIn = Leer_Ini(P_Datos(i), Fade_In, Nada)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).FadeOut = Leer_Ini(P_Datos(i), Fade_Out, Nada)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).VelFadeIn = Leer_Ini(P_Datos(i), Vel_Fade_In, Nada)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).Vel_Fade_Out = Leer_Ini(P_Datos(i), Vel_Fade_Out, Nada)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).RollDown = Leer_Ini(P_Datos(i), RollDown, No)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).RollUp = Leer_Ini(P_Datos(i), Rollup, Nada)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).RollRight = Leer_Ini(P_Datos(i), Roll_Right, Nada)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).BoxRandon = Leer_Ini(P_Datos(i), Box_Randon, Nada)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).BoxRandonCuad_Siz = Leer_Ini(P_Datos(i), Box_Randon_Cuad, Nada)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).TxtImg_Texto = Leer_Ini(P_Datos(i), TxtImg_Texto, Nada)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).TxtImg_Time = Leer_Ini(P_Datos(i), TxtImg_Time, Nada)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).TxtImg_Color_Letra = Leer_Ini(P_Datos(i), TxtImg_Color_Letra, Nada)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).TxtImg_fuente_size = Leer_Ini(P_Datos(i), TxtImg_Fuente_Size, Nada)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).TxtImg_nombre_fuente = Leer_Ini(P_Datos(i), TxtImg_Nombre_Fuente, Nada)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).TxtImg_Color_Relleno = Leer_Ini(P_Datos(i), TxtImg_Color_Relleno, Nada)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).TxtImg_Color_Ven_Derecha = Leer_Ini(P_Datos(i), TxtImg_Color_Ven_Derecha, Nada)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).TxtImg_Color_Ven_Izda = Leer_Ini(P_Datos(i), TxtImg_Color_Ven_Izda, Nada)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).TxtImg_Color_Ven_Arriba = Leer_Ini(P_Datos(i), TxtImg_Color_Ven_Arriba, Nada)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).TxtImg_Color_Ven_Abajo = Leer_Ini(P_Datos(i), TxtImg_Color_Ven_Abajo, Nada)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).TxtImg_Velocidad = Leer_Ini(P_Datos(i), TxtImg_Velocidad, Nada)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).TxtImg_Layout = Leer_Ini(P_Datos(i), TxtImg_Layout, Nada)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).TxtImg_Extra1 = Leer_Ini(P_Datos(i), TxtImg_Extra1, Nada)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).TxtImg_Extra2 = Leer_Ini(P_Datos(i), TxtImg_Extra2, Nada)
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).TxtImg_Extra3 = Leer_Ini(P_Datos(i), TxtImg_Extra3, Nada)
                        ' Clearing the flag matters because slots are reused across loads. Entries
                        ' deleted earlier were already left out of the file.
                        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal).Borrado = False
                    End If
                Next i
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

        ' The thumbnails of the last load go with their bitmaps before the new ones are made.
        For Each Miniatura As PictureBox In Panel_Contenedor.Controls.OfType(Of PictureBox).ToList()
            Miniatura.Image?.Dispose()
            Miniatura.Dispose()
        Next
        Panel_Contenedor.Controls.Clear()

        For i = 1 To PlayList.Cuenta_PlayListTotal
            Try
                ' Only entries of the playlist's current layout get a thumbnail. The others stay
                ' in PlayList_Ficha and are still saved.
                If PlayList.PlayList_Ficha(i).Layout = PlayList.PlayList_Layout Then
                    PlayList.PlayList_Ficha(i).PictureBox = New Windows.Forms.PictureBox
                    Panel_Contenedor.Controls.Add(PlayList.PlayList_Ficha(i).PictureBox)

                    PlayList.PlayList_Ficha(i).PictureBox.SizeMode = PictureBoxSizeMode.Zoom
                    AddHandler PlayList.PlayList_Ficha(i).PictureBox.MouseDown, AddressOf Fotos_MouseDown
                    PlayList.PlayList_Ficha(i).PictureBox.AllowDrop = True
                    AddHandler PlayList.PlayList_Ficha(i).PictureBox.DragDrop, AddressOf Fotos_DragDrop
                    AddHandler PlayList.PlayList_Ficha(i).PictureBox.DragEnter, AddressOf Fotos_DragEnter
                    ' The Tag is the entry's index, the handlers' only link back to
                    ' PlayList_Ficha. It changes whenever a reload renumbers the list.
                    PlayList.PlayList_Ficha(i).PictureBox.Tag = i
                    PlayList.PlayList_Ficha(i).PictureBox.BackColor = Color.Transparent
                    Select Case PlayList.PlayList_Ficha(i).Tipo_Fichero
                        Case Imagen
                            Dim fullSizeImg = Image.FromFile(mP_Directorio & PlayList.PlayList_Ficha(i).Nombre_Fichero)
                            Dim width As Integer = 200
                            ' Thumbnails are 200 pixels wide, with the height kept in proportion.
                            ' A 1920x1080 picture gives 1080 / (1920 / 200) = 112.5, which CType
                            ' rounds to even, giving 112.
                            Dim height As Integer = CType(fullSizeImg.Height / (fullSizeImg.Width / width), Integer)
                            PlayList.PlayList_Ficha(i).PictureBox.Image = New Bitmap(width, height)
                            Dim a As Graphics = Graphics.FromImage(PlayList.PlayList_Ficha(i).PictureBox.Image)
                            a.Clear(Color.Transparent)
                            a.DrawImage(fullSizeImg, 0, 0, width, height)
                            a.Dispose()
                            ' Disposing the full image releases the lock that Image.FromFile holds
                            ' on the file.
                            fullSizeImg.Dispose()

                        Case Video
                            ' A video shows the picture whose name has the Mpg, Mp4 or Avi text
                            ' replaced by jpg, and these replacements are case-sensitive. If no
                            ' such picture exists, the Catch reports it and the box stays without
                            ' an image.
                            PlayList.PlayList_Ficha(i).PictureBox.Image = Image.FromFile(mP_Directorio & PlayList.PlayList_Ficha(i).Nombre_Fichero.Replace(Mpg, "jpg").Replace(Mp4, "jpg").Replace(Avi, "jpg"))

                    End Select
                End If

            Catch ex As Exception
                ' A failing entry is reported, and the loop goes on with the rest.
                MsgBox(ex.Message)
            End Try

        Next i
        Me.AllowDrop = True

        ' Placement runs after all boxes exist, and it also resets P_anterior to 0.
        Rellenar_Hor()

    End Sub

    ''' <summary>
    ''' Rebuilds the whole file from memory and leaves out entries marked Borrado, so a deletion
    ''' takes effect in the slots only after the next Cargar_Playlist.
    ''' </summary>
    Public Sub Grabar_PlayList()
        Dim NuevoDatos As New StringBuilder

        NuevoDatos.Append(Escribir_Ini(Play_List_Generada, Format(Now(), Formato_FechaC)))

        NuevoDatos.Append(Escribir_Ini(Color_Fondo, Dato_Color_Fondo))
        Dim Cantidad_Items As Integer = PlayList.PlayList_Layout
        ' Items comes from the layout rather than from Dato_Items. Layout 3 writes 3, but layout 4
        ' writes 1.
        If PlayList.PlayList_Layout = 4 Then Cantidad_Items = 1
        NuevoDatos.Append(Escribir_Ini(Items, Cantidad_Items))
        NuevoDatos.Append(Escribir_Ini(Delay, Dato_Delay))
        NuevoDatos.Append(Escribir_Ini(FadeDuration, Dato_FadeDuration))
        NuevoDatos.Append(Escribir_Ini(Layout, PlayList.PlayList_Layout))

        ' Each kept entry is wrapped in Abre_Posicion and Cierra_Posicion, the text that
        ' Cargar_Playlist splits and reads back. A key written here must also be read there, or
        ' its value is lost at the next reload.
        NuevoDatos.Append(PlayList_Inicial)
        For i = 1 To PlayList.Cuenta_PlayListTotal
            If PlayList.PlayList_Ficha(i).Borrado = False Then
                NuevoDatos.Append(Abre_Posicion)
                NuevoDatos.Append(Escribir_Ini(Nombre, PlayList.PlayList_Ficha(i).Nombre_Fichero))
                NuevoDatos.Append(Escribir_Ini(Ruta, PlayList.PlayList_Ficha(i).Predeterminada))
                NuevoDatos.Append(Escribir_Ini(Tipo, PlayList.PlayList_Ficha(i).Tipo_Fichero))
                NuevoDatos.Append(Escribir_Ini(Carrusel_Web, PlayList.PlayList_Ficha(i).Layout))
                NuevoDatos.Append(Escribir_Ini(Tiempo, PlayList.PlayList_Ficha(i).Time))
                NuevoDatos.Append(Escribir_Ini(Fade_In, PlayList.PlayList_Ficha(i).FadeIn))
                NuevoDatos.Append(Escribir_Ini(Fade_Out, PlayList.PlayList_Ficha(i).FadeOut))
                NuevoDatos.Append(Escribir_Ini(Vel_Fade_In, PlayList.PlayList_Ficha(i).VelFadeIn))
                NuevoDatos.Append(Escribir_Ini(Vel_Fade_Out, PlayList.PlayList_Ficha(i).Vel_Fade_Out))
                NuevoDatos.Append(Escribir_Ini(RollDown, PlayList.PlayList_Ficha(i).RollDown))
                NuevoDatos.Append(Escribir_Ini(Rollup, PlayList.PlayList_Ficha(i).RollUp))
                NuevoDatos.Append(Escribir_Ini(Roll_Right, PlayList.PlayList_Ficha(i).RollRight))
                NuevoDatos.Append(Escribir_Ini(Box_Randon, PlayList.PlayList_Ficha(i).BoxRandon))
                NuevoDatos.Append(Escribir_Ini(Box_Randon_Cuad, PlayList.PlayList_Ficha(i).BoxRandonCuad_Siz))
                NuevoDatos.Append(Escribir_Ini(TxtImg_Texto, PlayList.PlayList_Ficha(i).TxtImg_Texto))
                NuevoDatos.Append(Escribir_Ini(TxtImg_Time, PlayList.PlayList_Ficha(i).TxtImg_Time))
                NuevoDatos.Append(Escribir_Ini(TxtImg_Color_Letra, PlayList.PlayList_Ficha(i).TxtImg_Color_Letra))
                NuevoDatos.Append(Escribir_Ini(TxtImg_Fuente_Size, PlayList.PlayList_Ficha(i).TxtImg_fuente_size))
                NuevoDatos.Append(Escribir_Ini(TxtImg_Nombre_Fuente, PlayList.PlayList_Ficha(i).TxtImg_nombre_fuente))
                NuevoDatos.Append(Escribir_Ini(TxtImg_Color_Relleno, PlayList.PlayList_Ficha(i).TxtImg_Color_Relleno))
                NuevoDatos.Append(Escribir_Ini(TxtImg_Color_Ven_Derecha, PlayList.PlayList_Ficha(i).TxtImg_Color_Ven_Derecha))
                NuevoDatos.Append(Escribir_Ini(TxtImg_Color_Ven_Izda, PlayList.PlayList_Ficha(i).TxtImg_Color_Ven_Izda))
                NuevoDatos.Append(Escribir_Ini(TxtImg_Color_Ven_Arriba, PlayList.PlayList_Ficha(i).TxtImg_Color_Ven_Arriba))
                NuevoDatos.Append(Escribir_Ini(TxtImg_Color_Ven_Abajo, PlayList.PlayList_Ficha(i).TxtImg_Color_Ven_Abajo))
                NuevoDatos.Append(Escribir_Ini(TxtImg_Velocidad, PlayList.PlayList_Ficha(i).TxtImg_Velocidad))
                NuevoDatos.Append(Escribir_Ini(TxtImg_Layout, PlayList.PlayList_Ficha(i).TxtImg_Layout))
                NuevoDatos.Append(Escribir_Ini(TxtImg_Extra1, PlayList.PlayList_Ficha(i).TxtImg_Extra1))
                NuevoDatos.Append(Escribir_Ini(TxtImg_Extra2, PlayList.PlayList_Ficha(i).TxtImg_Extra2))
                NuevoDatos.Append(Escribir_Ini(TxtImg_Extra3, PlayList.PlayList_Ficha(i).TxtImg_Extra3))
                NuevoDatos.Append(Cierra_Posicion)
            End If
        Next i
        NuevoDatos.Append(Play_list_Final)
        ' WriteAllText replaces the previous file, and an exception here is not caught in this
        ' method.
        File.WriteAllText(mP_Directorio & ArchivoPlaylist, NuevoDatos.ToString)
    End Sub

    ''' <summary>
    ''' Places the thumbnails of the current layout left to right, in rows of fixed-size boxes, then
    ''' marks the flagged ones.
    ''' </summary>
    Public Sub Rellenar_Hor()

        Const Separador As Integer = 12
        Dim Izquierda As Integer
        Const Arriba As Integer = 5

        P_anterior = 0
        Izquierda = Separador
        Dim Top_Actual As Integer = Arriba

        Dim W As Integer
        Dim H As Integer

        W = 192
        H = 108
        ' Boxes are 192x108 unless the shown client's folder is Horizontal, which swaps them to
        ' 108x192.
        If Carpetas(Cliente_Visualizado_id).Carpeta_Orientacion = Horizontal Then
            W = 108
            H = 192
        End If


        For i = 1 To PlayList.Cuenta_PlayListTotal
            Try
                If PlayList.PlayList_Ficha(i).Layout = PlayList.PlayList_Layout Then
                    PlayList.PlayList_Ficha(i).PictureBox.Left = Izquierda
                    PlayList.PlayList_Ficha(i).PictureBox.Top = Top_Actual
                    PlayList.PlayList_Ficha(i).PictureBox.Width = W
                    PlayList.PlayList_Ficha(i).PictureBox.Height = H
                    Izquierda += W + Separador


                    ' Wraps when the next box plus its gap would pass the panel's width. In a
                    ' 640-pixel panel with W 192, boxes go at 12, 216 and 420. Then 624 + 192 + 12
                    ' = 828 > 640, so the next row starts at left 12 and top 5 + 108 + 5 = 118.
                    If Izquierda + W + Separador > Panel_Contenedor.Width Then
                        Top_Actual += H + Arriba
                        Izquierda = Separador
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Next i
        ' The red frame and cross are drawn into the bitmap itself for entries whose menu offers
        ' "Activar", so only a reload removes them. An entry whose picture could not be loaded has
        ' no bitmap to draw on.
        For i = 1 To PlayList.Cuenta_PlayListTotal
            If PlayList.PlayList_Ficha(i).Layout = PlayList.PlayList_Layout AndAlso PlayList.PlayList_Ficha(i).PictureBox.Image IsNot Nothing Then
                Dim thumbnail As Drawing.Graphics = Drawing.Graphics.FromImage(PlayList.PlayList_Ficha(i).PictureBox.Image)

                thumbnail.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                thumbnail.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
                If PlayList.PlayList_Ficha(i).Predeterminada = Yes Then
                    Using Marco As New Pen(Color.Red, 10), Cruz As New Pen(Color.Red, 5)
                        ' The 10-pixel frame pen is centred on the rectangle's edge, so part of
                        ' its width falls outside the bitmap.
                        thumbnail.DrawRectangle(Marco, 0, 0, PlayList.PlayList_Ficha(i).PictureBox.Image.Width() - 2, PlayList.PlayList_Ficha(i).PictureBox.Image.Height - 2)
                        thumbnail.DrawLine(Cruz, 0, 0, PlayList.PlayList_Ficha(i).PictureBox.Image.Width() - 2, PlayList.PlayList_Ficha(i).PictureBox.Image.Height - 2)
                        thumbnail.DrawLine(Cruz, 0, PlayList.PlayList_Ficha(i).PictureBox.Image.Height - 2, PlayList.PlayList_Ficha(i).PictureBox.Image.Width() - 2, 0)
                    End Using

                End If
                thumbnail.Dispose()
            End If
        Next i

    End Sub
    ''' <summary>
    ''' Gives every thumbnail one shared row height, keeping each picture's aspect, and looks for
    ''' the smallest number of rows in which all of them fit. The first pass only counts rows, and
    ''' the second pass places the boxes.
    ''' </summary>
    Public Sub Rellenar_Hor_old()


        Const Separador As Integer = 0
        Const Arriba As Integer = 0

        P_anterior = 0

        Dim Izquierda As Integer = Separador
        Dim Top_Actual As Integer = Arriba

        Dim Filas As Integer = 1
        Dim R_Alto_Fila As Integer = 1
        Dim Alto_Fila As Integer
        Dim W As Integer

BucleWhile:
        ' Splits the panel height among R_Alto_Fila rows. With Separador 0, a 600-pixel panel
        ' gives 600 for one row, 300 for two and 200 for three.
        Alto_Fila = (Panel_Contenedor.Height - Separador * (R_Alto_Fila + 1)) / R_Alto_Fila

        Izquierda = Separador
        Top_Actual = Arriba
        Filas = 1
        For i = 1 To PlayList.Cuenta_PlayListTotal
            If PlayList.PlayList_Ficha(i).Layout = PlayList.PlayList_Layout Then
                ' Width follows the row height. An 800x600 image in a 300-pixel row gets Z = 0.5
                ' and a width of 400.
                Dim Z As Single = Alto_Fila / PlayList.PlayList_Ficha(i).PictureBox.Image.Height
                W = PlayList.PlayList_Ficha(i).PictureBox.Image.Width * Z
                Izquierda += W + Separador

                If Izquierda + W + Separador > Panel_Contenedor.Width Then
                    Filas += 1
                    Top_Actual += Alto_Fila + Separador
                    Izquierda = Separador
                    ' Overflowing restarts the count with one more row. Each restart lowers the
                    ' row height, so the boxes get narrower and more of them fit per row.
                    If Filas > R_Alto_Fila Then R_Alto_Fila += 1 : GoTo BucleWhile
                End If
            End If

        Next i
        Alto_Fila = (Panel_Contenedor.Height - Separador * (R_Alto_Fila + 1)) / R_Alto_Fila


        Izquierda = Separador
        Top_Actual = Arriba

        For i = 1 To PlayList.Cuenta_PlayListTotal
            If PlayList.PlayList_Ficha(i).Layout = PlayList.PlayList_Layout Then
                Dim Z As Single = Alto_Fila / PlayList.PlayList_Ficha(i).PictureBox.Image.Height
                W = PlayList.PlayList_Ficha(i).PictureBox.Image.Width * Z
                PlayList.PlayList_Ficha(i).PictureBox.Left = Izquierda
                PlayList.PlayList_Ficha(i).PictureBox.Top = Top_Actual
                PlayList.PlayList_Ficha(i).PictureBox.Width = W
                PlayList.PlayList_Ficha(i).PictureBox.Height = Alto_Fila


                Izquierda += W + Separador
                If Izquierda + W + Separador > Panel_Contenedor.Width Then
                    Top_Actual += Alto_Fila + Separador
                    Izquierda = Separador
                End If
            End If

        Next i
        For i = 1 To PlayList.Cuenta_PlayListTotal
            If PlayList.PlayList_Ficha(i).Layout = PlayList.PlayList_Layout Then
                Dim thumbnail As Drawing.Graphics = Drawing.Graphics.FromImage(PlayList.PlayList_Ficha(i).PictureBox.Image)

                thumbnail.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                thumbnail.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
                ' Same marking as in Rellenar_Hor, but with 2-pixel lines.
                If PlayList.PlayList_Ficha(i).Predeterminada = Yes Then
                    thumbnail.DrawRectangle(New Pen(Color.Red, 2), 0, 0, PlayList.PlayList_Ficha(i).PictureBox.Image.Width() - 2, PlayList.PlayList_Ficha(i).PictureBox.Image.Height - 2)
                    thumbnail.DrawLine(New Pen(Color.Red, 2), 0, 0, PlayList.PlayList_Ficha(i).PictureBox.Image.Width() - 2, PlayList.PlayList_Ficha(i).PictureBox.Image.Height - 2)
                    thumbnail.DrawLine(New Pen(Color.Red, 2), 0, PlayList.PlayList_Ficha(i).PictureBox.Image.Height - 2, PlayList.PlayList_Ficha(i).PictureBox.Image.Width() - 2, 0)

                End If
            End If
        Next i

    End Sub

    Private Sub Fotos_MouseDown(sender As Object, e As MouseEventArgs)
        ' Each press records the entry under the pointer and clears the target, so the menu items
        ' and any following drop act on this entry.
        P_anterior = sender.tag
        P_Nueva = 0
        Dim Accion As String
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Accion = PlayList.PlayList_Ficha(P_anterior).Predeterminada
            ' The first item reads Desactivar when the flag is No and Activar otherwise, which
            ' matches the toggle in ActivarToolStripMenuItem_Click.
            If Accion = No Then
                MenuStrip.Items(0).Text = "Desactivar"
            Else
                MenuStrip.Items(0).Text = "Activar"
            End If
            ' Only pictures get the Editar... caption. For other types, the same item opens the
            ' file in its default program.
            If PlayList.PlayList_Ficha(P_anterior).Tipo_Fichero = Imagen Then
                MenuStrip.Items(2).Text = "Editar..."
            Else
                MenuStrip.Items(2).Text = "..."
            End If
            MenuStrip.Show(PlayList.PlayList_Ficha(P_anterior).PictureBox, New Point(e.X, e.Y))
            ' A right click opens the menu and starts no drag.
            Exit Sub
        End If
        ' DoDragDrop does not return until the drop ends, so the drop handlers run while this
        ' press is still being handled.
        Dim S_Origen As String = mP_Directorio & PlayList.PlayList_Ficha(P_anterior).Nombre_Fichero
        ' The drag carries the full path as text, which both drop handlers read; a file dragged in
        ' from the desktop or a file manager comes to them as a file drop instead.
        sender.dodragdrop(S_Origen, System.Windows.Forms.DragDropEffects.Copy Or System.Windows.Forms.DragDropEffects.Move)

    End Sub


    Public Sub Fotos_DragDrop(sender As Object, e As DragEventArgs)
        ' The target is the thumbnail the item was dropped on.
        P_Nueva = CInt(sender.tag)

        ' A file drop supplies only its first path. Otherwise the text set in Fotos_MouseDown is
        ' used.
        Dim foto_origen = If(e.Data.GetDataPresent(DataFormats.FileDrop), e.Data.GetData(DataFormats.FileDrop)(0), e.Data.GetData(DataFormats.Text)).ToString


        ' P_anterior is 0 when the drag came from outside. The file is imported and removed from
        ' its origin unless Ctrl is held. Mover_foto's reload resets P_anterior, so it is then
        ' pointed at the new last entry, which is moved to the drop slot.
        If P_anterior = 0 Then
            Mover_foto(foto_origen, Not My.Computer.Keyboard.CtrlKeyDown)
            P_anterior = PlayList.Cuenta_PlayListTotal
            Mover_Playlist()
            Exit Sub
        End If

        ' With Ctrl, a drag between thumbnails copies the file into a new entry at the drop slot
        ' and keeps the original. Without Ctrl, the entry is only moved.
        If My.Computer.Keyboard.CtrlKeyDown Then
            Mover_foto(foto_origen, Not My.Computer.Keyboard.CtrlKeyDown)
            P_anterior = PlayList.Cuenta_PlayListTotal
            Mover_Playlist()
        Else
            Mover_Playlist()
        End If
    End Sub

    ''' <summary>
    ''' Copies a file into the folder under a name made from the current time plus its extension,
    ''' deletes the source when asked, and appends the copy as a new entry.
    ''' </summary>
    Public Sub Mover_foto(ByVal Foto_Origen As String, Borrar As Boolean)
        Dim Foto As FileInfo = My.Computer.FileSystem.GetFileInfo(Foto_Origen)

        Dim Foto_Destino As String = (Format(Now(), Formato_FechaC)) + Foto.Extension
        Dim fichero As String = mP_Directorio & Foto_Destino
        ' File.Copy does not overwrite, so it throws if a file with that time-based name already
        ' exists, and nothing after it runs.
        File.Copy(Foto_Origen, fichero)
        If Borrar Then
            File.Delete(Foto_Origen)
        End If
        ' Sent to the server, as every imported picture is.
        Crear_Visor(Carpetas(Cliente_Visualizado_id).Carpeta_Nombre, Principal.AMAGAT, Foto_Destino, True)

        Foto_Origen.Replace(DirPath & Barra & Cliente_Visualizado_id, Nada)
        fichero.Replace(DirPath & Barra & Cliente_Visualizado_id, Nada)

        ' The copy becomes the last entry, in the layout shown, and is saved before the reload.
        PlayList.Cuenta_PlayListTotal += 1
        ' Only the name, type and layout are set. The type is Imagen whatever the extension.
        PlayList.PlayList_Ficha(PlayList.Cuenta_PlayListTotal) = New 공용모듈.자료정보 With {.Nombre_Fichero = Foto_Destino, .Tipo_Fichero = Imagen, .Layout = PlayList.PlayList_Layout}
        Grabar_PlayList()
        ' Saving first is what keeps the new entry, because the reload rebuilds PlayList_Ficha
        ' from the file.
        Cargar_Playlist()

    End Sub
    ''' <summary>
    ''' Moves one entry from P_anterior to P_Nueva and shifts the entries between them by one. Slot
    ''' 99 is the scratch slot, so it must never hold a live entry.
    ''' </summary>
    Public Sub Mover_Playlist()
        If P_anterior = P_Nueva Then Exit Sub

        ' Forward, from 2 to 5: slot 99 takes entry 2, entries 3, 4 and 5 move down one, and entry
        ' 2 lands at 5, giving 1,3,4,5,2.
        If P_anterior < P_Nueva Then
            PlayList.PlayList_Ficha(99) = PlayList.PlayList_Ficha(P_anterior)
            For i = P_anterior To P_Nueva - 1
                PlayList.PlayList_Ficha(i) = PlayList.PlayList_Ficha(i + 1)
            Next i
            PlayList.PlayList_Ficha(P_Nueva) = PlayList.PlayList_Ficha(99)

        ElseIf P_anterior > P_Nueva Then
            PlayList.PlayList_Ficha(99) = PlayList.PlayList_Ficha(P_anterior)
            For i = P_anterior To P_Nueva Step -1
                PlayList.PlayList_Ficha(i) = PlayList.PlayList_Ficha(i - 1)
            Next i
            PlayList.PlayList_Ficha(P_Nueva) = PlayList.PlayList_Ficha(99)
        End If
        Grabar_PlayList()
        Cargar_Playlist()

        ' Only the web carousel is refreshed after a change; the Carrusel case does nothing.
        Select Case PlayList_Tipo_Carrusel
            Case Carrusel_Web
                My.Forms.Carrusel.Ver_Web()
            Case Carrusel
        End Select

    End Sub

    ''' <summary>
    ''' Allows the drop as a copy and records the hovered thumbnail as the target.
    ''' </summary>
    Public Sub Fotos_DragEnter(sender As Object, e As DragEventArgs)
        e.Effect = DragDropEffects.Copy
        If P_Nueva <> sender.tag Then P_Nueva = CInt(sender.tag)
    End Sub

    Private Sub ActivarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActivarToolStripMenuItem.Click

        ' No becomes Yes, and any other value, including one never set, becomes No. After the
        ' reload, a Yes entry is drawn with the red cross.
        If PlayList.PlayList_Ficha(P_anterior).Predeterminada = No Then
            PlayList.PlayList_Ficha(P_anterior).Predeterminada = Yes
        Else
            PlayList.PlayList_Ficha(P_anterior).Predeterminada = No
        End If
        Grabar_PlayList()
        Cargar_Playlist()

        Select Case PlayList_Tipo_Carrusel
            Case Carrusel_Web
                My.Forms.Carrusel.Ver_Web()
            Case Carrusel
        End Select

    End Sub
    Private Sub EditarToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EditarToolStripMenuItem1.Click
        Dim L_Archivo As String
        ' Pictures open in Editor_Foto as a modal dialog for slot P_anterior. Other files open in
        ' their default program from a path built from DirPath and the shown client, not from
        ' mP_Directorio. Process.Start does not wait, so the save and reload run at once.
        If PlayList.PlayList_Ficha(P_anterior).Tipo_Fichero = Imagen Then
            Editor_Foto.Posicion = P_anterior
            Editor_Foto.ShowDialog()
        Else
            L_Archivo = PlayList.PlayList_Ficha(P_anterior).Nombre_Fichero
            Process.Start(DirPath & Barra & Cliente_Visualizado_id & Barra & L_Archivo)

        End If
        Grabar_PlayList()
        Cargar_Playlist()
        ' Here the web carousel is refreshed with Ver_Carrusel and the current layout, instead of
        ' Ver_Web.
        Select Case PlayList_Tipo_Carrusel
            Case Carrusel_Web
                My.Forms.Carrusel.Ver_Carrusel(PlayList.PlayList_Layout)
            Case Carrusel
        End Select
    End Sub

    Private Sub EliminarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EliminarToolStripMenuItem.Click

        ' Deleting only flags the entry. Grabar_PlayList leaves it out, the reload renumbers the
        ' rest, and the file itself stays in the folder.
        If MsgBox(Desea_eliminar, vbOKCancel) = vbOK Then
            PlayList.PlayList_Ficha(P_anterior).Borrado = True
            Grabar_PlayList()
            Cargar_Playlist()
        End If

    End Sub

    Private Sub Control_Foto_List_DragDrop(sender As Object, e As DragEventArgs) Handles Panel_Contenedor.DragDrop

        Dim Foto_Origen = If(e.Data.GetDataPresent(DataFormats.FileDrop), e.Data.GetData(DataFormats.FileDrop)(0), e.Data.GetData(DataFormats.Text)).ToString
        ' A path inside the folder means a thumbnail was dragged onto empty space, and that entry
        ' moves to the last slot. Any other path is imported and appended, and its source is
        ' removed unless Ctrl is held.
        If Foto_Origen.StartsWith(mP_Directorio) Then
            P_Nueva = PlayList.Cuenta_PlayListTotal
            Mover_Playlist()
        Else
            Mover_foto(Foto_Origen, Not My.Computer.Keyboard.CtrlKeyDown)
        End If

    End Sub

    Private Sub Control_Foto_List_DragEnter(sender As Object, e As DragEventArgs) Handles Panel_Contenedor.DragEnter
        ' Empty panel space always accepts the drop as a copy.
        e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub Control_Foto_List_Paint(sender As Object, e As PaintEventArgs) Handles Panel_Contenedor.Paint

    End Sub
End Class
