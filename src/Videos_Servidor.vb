''' <summary>
''' Lists the server's video thumbnails for the selected model, filtered by up to five category
''' buttons. Video_Seleccionado holds the chosen item's 1-based index into CTV_Modelo_Items, and 0
''' means no choice.
''' </summary>
Public Class Videos_Servidor
    '------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------
    '|VARIABLES DE VIDEOS X SERVIDOR|------------------------------------------------------------
    '------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------


    Dim Videos_svr_Botones_familia(6) As Button 'Contiene los 5 botones de cada familia
    Dim Videos_svr_Fam_Sel As String 'Bóton Activo
    Dim Videos_svr_Fam_Nom(9) As String 'Nombre de las Familias Activas
    Dim Videos_svr_Fam_tot As Integer 'Adificional para Contador de Familias
    Public Video_Seleccionado As Integer = 0

    Sub New()
        InitializeComponent()
        ' Agregue cualquier inicialización posterior a la llamada de InitializeComponent().
    End Sub

    Private Sub Videos_Servidor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Videos_svr_Botones_familia(1) = Button_Familia_1
        Videos_svr_Botones_familia(1).Tag = 1
        Videos_svr_Botones_familia(1).Text = "Todos su Categorias"
        Videos_svr_Botones_familia(2) = Button_Familia_2
        Videos_svr_Botones_familia(2).Tag = 2
        Videos_svr_Botones_familia(2).Text = "Todos su Categorias"
        Videos_svr_Botones_familia(3) = Button_Familia_3
        Videos_svr_Botones_familia(3).Tag = 3
        Videos_svr_Botones_familia(3).Text = "Todos su Categorias"
        Videos_svr_Botones_familia(4) = Button_Familia_4
        Videos_svr_Botones_familia(4).Tag = 4
        Videos_svr_Botones_familia(4).Text = "Todos su Categorias"
        Videos_svr_Botones_familia(5) = Button_Familia_5
        Videos_svr_Botones_familia(5).Tag = 5
        Videos_svr_Botones_familia(5).Text = "Todos su Categorias"
        Cargar_Catalogo()
        'Cargar todas las familias si se reprogramaron
        Videos_svr_Fam_tot = 0
        ' Every slot starts as the placeholder text, and that text later marks a slot as unused.
        For i = 1 To 5
            Videos_svr_Fam_Nom(i) = "Todos su Categorias"
        Next
        'Recorrer fam_nom buscando otras familias existentes
        For i = 1 To CTV_Modelo_Items_tot
            Dim flag = True
            For ii = 1 To 5
                If Videos_svr_Fam_Nom(ii) = CTV_Modelo_Items(i).Item_Categoria Then
                    flag = False
                End If
            Next
            ' Five buttons, for the categories of this screen's model only: a category past the
            ' fifth gets none.
            If flag And Videos_svr_Fam_tot < 5 And CTV_Modelo_Items(i).Item_Familia = Carpetas(Cliente_Visualizado_id).Carpeta_Orientacion Then
                Videos_svr_Fam_tot += 1
                Videos_svr_Fam_Nom(Videos_svr_Fam_tot) = CTV_Modelo_Items(i).Item_Categoria
            End If

        Next
        'Cargar todas las Categorias
        For i = 1 To 5
            ' Slots still holding the placeholder become disabled buttons.
            If Videos_svr_Fam_Nom(i) <> "Todos su Categorias" Then
                Videos_svr_Botones_familia(i).Enabled = True
                Videos_svr_Botones_familia(i).Text = Videos_svr_Fam_Nom(i)
            Else
                Videos_svr_Botones_familia(i).Enabled = False
            End If
        Next
        Videos_svr_Fam_Sel = Videos_svr_Botones_familia(1).Text
        'Leer Videos
        Leer_Videos()

    End Sub

    Private Sub BOTON_FAMILIA_CLICK(sender As Object, e As EventArgs) Handles Button_Familia_1.Click, Button_Familia_2.Click, Button_Familia_3.Click, Button_Familia_4.Click, Button_Familia_5.Click
        ' The filter is the button's text, not its Tag.
        Videos_svr_Fam_Sel = sender.Text
        Leer_Videos()
    End Sub

    Sub Leer_Videos()
        Dim Xr As Integer
        Dim Yr As Integer
        Dim Px As Integer
        Dim Py As Integer
        Dim Alto As Integer
        Dim Ancho As Integer

        'Buscar características del botón
        For i = 1 To 5
            If Videos_svr_Fam_Sel = Videos_svr_Botones_familia(i).Text Then
                Videos_svr_Botones_familia(i).BackColor = Color.Blue
                Videos_svr_Botones_familia(i).ForeColor = Color.White
            Else
                Videos_svr_Botones_familia(i).BackColor = Color.White
                Videos_svr_Botones_familia(i).ForeColor = Color.Black
            End If
        Next

        'Rediseñar Espacio
        ' The thumbnails of the last filter go with their pictures, which frees their files.
        For Each Miniatura As PictureBox In Panel_Contenedor.Controls.OfType(Of PictureBox).ToList()
            Miniatura.Image?.Dispose()
            Miniatura.Dispose()
        Next
        Panel_Contenedor.Controls.Clear()
        ' Thumbnails from the previous filter are gone, so any earlier index is dropped.
        Video_Seleccionado = 0
        '-------
        Xr = 12
        Yr = 5
        '--------
        Px = Xr
        Py = Yr
        Alto = 108
        Ancho = 192
        ' "Horizontal" models use portrait thumbnails, 108 wide by 192 high. Other models use 192
        ' by 108.
        If Carpetas(Cliente_Visualizado_id).Carpeta_Orientacion = "Horizontal" Then
            Alto = 192
            Ancho = 108
        End If

        For i = 1 To CTV_Modelo_Items_tot
            ' A failing item shows its message and the loop moves on to the next item.
            Try
                If CTV_Modelo_Items(i).Item_Familia = Carpetas(Cliente_Visualizado_id).Carpeta_Orientacion And CTV_Modelo_Items(i).Item_Categoria = Videos_svr_Fam_Sel Then
                    CTV_Modelo_Items(i).Item_Pic = New PictureBox
                    Panel_Contenedor.Controls.Add(CTV_Modelo_Items(i).Item_Pic)
                    ' The Tag is the item index the click handler reads back.
                    CTV_Modelo_Items(i).Item_Pic.Tag = i
                    AddHandler CTV_Modelo_Items(i).Item_Pic.MouseDown, AddressOf Videos_Pic_Click
                    ' For example, "clip.mp4" loads DirPath\Items\Videos\clip.png.
                    CTV_Modelo_Items(i).Item_Pic.Image = Image.FromFile(IO.Path.Combine(DirPath, "Items", "Videos", CTV_Modelo_Items(i).Item_Archivo_Low.Replace(".mp4", ".png")))
                    CTV_Modelo_Items(i).Item_Pic.Left = Px
                    CTV_Modelo_Items(i).Item_Pic.Top = Py
                    CTV_Modelo_Items(i).Item_Pic.Width = Ancho
                    CTV_Modelo_Items(i).Item_Pic.Height = Alto
                    Px = Px + Ancho + Xr
                    ' The row wraps when the next thumbnail would pass the panel edge. With a
                    ' width of 1240 and a step of 204, six fit per row. With a step of 120, ten
                    ' fit.
                    If (Px + Ancho + Xr) > Panel_Contenedor.Width Then
                        Py = Py + Alto + Yr
                        Px = Xr
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Next
    End Sub

    Private Sub Videos_Pic_Click(sender As Object, e As MouseEventArgs)
        Video_Seleccionado = sender.tag
        ' MouseDown fires for any mouse button, so any button press selects the item and opens the
        ' menu.
        MenuStrip.Show(CTV_Modelo_Items(sender.tag).Item_Pic, New Point(e.X, e.Y))
    End Sub
    Private Sub DescargarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DescargarToolStripMenuItem.Click
        ' Hiding rather than closing leaves Video_Seleccionado readable by the caller.
        Me.Hide()
        ' Ends the dialog as well: under Mono, a dialog ended by Hide alone leaves its caller disabled.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub Videos_Servidor_Closing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Descargar hides the window before it ends the dialog (Mono then raises this with
        ' UserClosing as well), so only a window still shown is one the user closes.
        If e.CloseReason = CloseReason.UserClosing And Me.Visible Then
            ' When the user closes the window, the caller sees no selection.
            Video_Seleccionado = 0
            Me.Hide()
        End If
    End Sub
End Class
