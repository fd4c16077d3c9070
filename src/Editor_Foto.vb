' Edits the title box laid over one slide entry of Principal.Lista_Taulells, picked by Posicion,
' with a half-scale live preview in WebBrowser1. Posicionar fills unset fields of the entry with
' defaults, sizes the form and loads the controls. Each control handler then writes its value
' straight into the entry and calls Montar_HTML, which rebuilds the preview page from
' Montar_HTML_Cadena. That builder serves both the preview (Factor 1) and the final image (Factor
' 2), so stored sizes and positions are kept in preview pixels. Boton_Terminar_Click reads back
' where the box sits, renders the page at full size off screen, saves it as a JPEG, hands it to
' Crear_Visor and ends the dialog.
Imports System.Text

Public Class Editor_Foto
    ''' <summary>
    ''' Index into Principal.Lista_Taulells of the entry being edited. It must be set before the
    ''' form loads, because Load already reads and writes that entry through it.
    ''' </summary>
    Public Posicion As Integer
    Dim Mostrado As Integer = 0

    Private Sub Editor_Foto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Reset on every load, so a reused instance again keeps its handlers from rendering while
        ' Posicionar fills the controls.
        Mostrado = 0
        Posicionar()
    End Sub

    Sub Posicionar()
        Try
            ' Unset page sizes default to 960 by 1080. The preview is then 480 by 540, because
            ' every size below is halved.
            If Principal.Lista_Taulells(Posicion).P_Ample = libreria.Vacio Then Principal.Lista_Taulells(Posicion).P_Ample = 960
            If Principal.Lista_Taulells(Posicion).P_Alt = libreria.Vacio Then Principal.Lista_Taulells(Posicion).P_Alt = 1080

            WebBrowser1.Width = CInt(Principal.Lista_Taulells(Posicion).P_Ample * 0.5)
            WebBrowser1.Height = CInt(Principal.Lista_Taulells(Posicion).P_Alt * 0.5)

            WebBrowser1.Top = 5
            WebBrowser1.Left = 5

            WebBrowser1.ScrollBarsEnabled = False

            ' Puts the control panel 10 pixels right of the preview, which already sits 5 pixels
            ' in. With the defaults its Left is 480 + 5 + 10 = 495.
            Panel1.Left = WebBrowser1.Width + 5 + 10
            Panel1.Top = 5
        Catch ex As Exception
            ' A failure here skips the rest of this block, and the preview keeps its designer
            ' size.
            MsgBox(ex.Message)
        End Try

        ' Width is the preview, both margins and the panel. With the default preview width of 480
        ' it is 510 plus Panel1.Width, and the height is 540 + 50 = 590.
        Me.Width = WebBrowser1.Width + 5 + 10 + 10 + 5 + Panel1.Width
        Me.Height = WebBrowser1.Height + 50

        Try
            ' Colors are stored as strings made by Principal.Crear_Color_String and turned back
            ' into Color by Principal.Crear_COLOR. Montar_HTML_Cadena later reads this one as
            ' three two-character pairs.
            If Principal.Lista_Taulells(Posicion).Titulo_Fondo_Borde = Nothing Then Principal.Lista_Taulells(Posicion).Titulo_Fondo_Borde = Principal.Crear_Color_String(Color.AliceBlue)
            Button_Color_Fondo.BackColor = Principal.Crear_COLOR(Principal.Lista_Taulells(Posicion).Titulo_Fondo_Borde)
            TextBox_Titulo.BackColor = Button_Color_Fondo.BackColor
            TextBox_Descripcion.BackColor = Button_Color_Fondo.BackColor


            ' Despite its name, this field holds the background opacity in tenths, set by
            ' TrackBar_Fondo_Opacidad. The default of 10 gives full opacity. A stored value
            ' outside the trackbar's range makes setting Value throw, and the handler below then
            ' skips every default after it.
            If Principal.Lista_Taulells(Posicion).Titulo_Fondo_Borde_Grosor = libreria.Vacio Then Principal.Lista_Taulells(Posicion).Titulo_Fondo_Borde_Grosor = 10
            ' Setting these controls fires their Changed handlers, which write the same value
            ' back. They do not render, because Mostrado is still 0.
            TrackBar_Fondo_Opacidad.Value = Principal.Lista_Taulells(Posicion).Titulo_Fondo_Borde_Grosor

            If Principal.Lista_Taulells(Posicion).Titulo_Borde_Color = Nothing Then Principal.Lista_Taulells(Posicion).Titulo_Borde_Color = Principal.Crear_Color_String(Color.White)
            Button_Color_Borde.BackColor = Principal.Crear_COLOR(Principal.Lista_Taulells(Posicion).Titulo_Borde_Color)

            If Principal.Lista_Taulells(Posicion).Titulo_Borde_Grosor = libreria.Vacio Then Principal.Lista_Taulells(Posicion).Titulo_Borde_Grosor = 1
            TrackBar_Borde.Value = Principal.Lista_Taulells(Posicion).Titulo_Borde_Grosor

            ' A position tested as Nothing here defaults to 100 preview pixels from the top-left
            ' corner of the page.
            If Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Posicion_X_60 = Nothing Then Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Posicion_X_60 = 100
            If Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Posicion_Y_60 = Nothing Then Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Posicion_Y_60 = 100
            If Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Texto = Nothing Then Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Texto = "..."
            TextBox_Titulo.Text = Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Texto
            If Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Color = Nothing Then Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Color = Principal.Crear_Color_String(Color.White)
            TextBox_Titulo.ForeColor = Principal.Crear_COLOR(Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Color)
            If Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Font = Nothing Then Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Font = "Segoe UI Semibold"
            ' Font sizes are stored in points and written into the page as pixels, scaled by
            ' Factor.
            If Principal.Lista_Taulells(Posicion).Titulo_Cantillo_FontSize = Nothing Then Principal.Lista_Taulells(Posicion).Titulo_Cantillo_FontSize = 14.25
            If Principal.Lista_Taulells(Posicion).Descripcion_Cantillo_Text = Nothing Then Principal.Lista_Taulells(Posicion).Descripcion_Cantillo_Text = "(no data)"
            TextBox_Descripcion.Text = Principal.Lista_Taulells(Posicion).Descripcion_Cantillo_Text
            If Principal.Lista_Taulells(Posicion).Descripcion_Cantillo_Color = Nothing Then Principal.Lista_Taulells(Posicion).Descripcion_Cantillo_Color = Principal.Crear_Color_String(Color.White)
            TextBox_Descripcion.ForeColor = Principal.Crear_COLOR(Principal.Lista_Taulells(Posicion).Descripcion_Cantillo_Color)
            If Principal.Lista_Taulells(Posicion).Descripcion_Cantillo_Font = Nothing Then Principal.Lista_Taulells(Posicion).Descripcion_Cantillo_Font = "Segoe UI Semibold"
            If Principal.Lista_Taulells(Posicion).Descripcion_Cantillo_FontSize = Nothing Then Principal.Lista_Taulells(Posicion).Descripcion_Cantillo_FontSize = 14.25
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' From here on the handlers may render. The checkbox changes below can already trigger the
        ' first render when they change a value, and the Montar_HTML at the end renders in any
        ' case.
        Mostrado = 1

        ' Restores which of the three slide buttons is highlighted. Ver_Carrusel does not render.
        Ver_Carrusel(Principal.Lista_Taulells(Posicion).Carrusel_Imagen_Actual)

        If Principal.Lista_Taulells(Posicion).Mostrar_Titulo = libreria.SI Then
            CheckBox_Cuadro.Checked = True
        Else
            CheckBox_Cuadro.Checked = False
        End If

        If Principal.Lista_Taulells(Posicion).Carrusel_Tipo = libreria.Ajustado Then
            CheckBox_Foto_Ajuste.Checked = True
        Else
            CheckBox_Foto_Ajuste.Checked = False
        End If


        Montar_HTML()
    End Sub

    ''' <summary>
    ''' Mostrado guards the preview while the form is filled in. At 0 it does nothing, so handlers
    ''' fired by Posicionar's own control updates do not render. At 1 it renders once without
    ''' reading the box. At 2 it first reads the box position from the current page, once that page
    ''' has finished loading, so a re-render keeps where the box was.
    ''' </summary>
    Sub Montar_HTML()

        Select Case Mostrado
            Case 1
                Mostrado = 2
            Case 2
                If Me.WebBrowser1.ReadyState = WebBrowserReadyState.Complete Then Leer_posicion_Cuadro()
            Case 0
                Exit Sub
        End Select
        Application.DoEvents()

        Me.WebBrowser1.DocumentText = Montar_HTML_Cadena(1)
    End Sub

    ''' <summary>
    ''' Copies the box's current place in the preview page back into the entry, so a rebuild or the
    ''' final render keeps it. It is pulled left or up when its right or bottom edge would pass the
    ''' half-size page. Example: with P_Ample 960 the limit is 480, and a box at X 450 that is 100
    ''' wide gives 550, so X becomes 380.
    ''' </summary>
    Sub Leer_posicion_Cuadro()
        ' With no document loaded, or no element with that id, N is Nothing and the stored
        ' position stays as it was.
        Dim N = Me.WebBrowser1.Document?.GetElementById(libreria.imagen_central)
        If Not N Is Nothing Then
            Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Posicion_X_60 = N.OffsetRectangle.X
            Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Posicion_Y_60 = N.OffsetRectangle.Y

            Dim A1 = N.OffsetRectangle.Width
            If CDbl(Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Posicion_X_60) + A1 > Principal.Lista_Taulells(Posicion).P_Ample * 0.5 Then Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Posicion_X_60 = Principal.Lista_Taulells(Posicion).P_Ample * 0.5 - A1

            Dim A2 = N.OffsetRectangle.Height
            If CDbl(Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Posicion_Y_60) + A2 > Principal.Lista_Taulells(Posicion).P_Alt * 0.5 Then Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Posicion_Y_60 = Principal.Lista_Taulells(Posicion).P_Alt * 0.5 - A2
        End If
    End Sub

    ''' <summary>
    ''' Builds the whole page from libreria.HTML fragments and the entry's fields. Factor scales
    ''' every stored size and position: 1 for the half-size preview, and 2 for the full-size image
    ''' made by Boton_Terminar_Click.
    ''' </summary>
    Function Montar_HTML_Cadena(ByVal Factor As Integer) As String
        ' The carousel image path is joined from the working directory, ID_USUARIO, the client
        ' folder name, Principal.AMAGAT and P_Title, using libreria.HTML.Directorio between the
        ' parts.
        Dim Url_Imagen As String = libreria.HTML.Directorio_Trabajo & ID_USUARIO & libreria.HTML.Directorio & Carpetas(Cliente_Visualizado_id).Carpeta_Nombre & libreria.HTML.Directorio & Principal.AMAGAT & libreria.HTML.Directorio & Principal.Lista_Taulells(Posicion).P_Title
        Dim Cadena_HTML As New StringBuilder
        Cadena_HTML.Append(libreria.HTML.Doc_Html_Begin)
        Cadena_HTML.Append(libreria.HTML.Head_Start)
        Cadena_HTML.Append(libreria.HTML.Link_Slick_CSS)
        Cadena_HTML.Append(libreria.HTML.Link_Slick_THEMA_CSS)
        Cadena_HTML.Append(libreria.HTML.Script_Slick_Start)
        Cadena_HTML.Append(libreria.HTML.Script_Slick)
        Cadena_HTML.Append(libreria.HTML.Script_Slick_End)
        Cadena_HTML.Append(libreria.HTML.Script_Javascript_Start)
        Cadena_HTML.Append(libreria.HTML.Script_Javascript_Manage)
        Cadena_HTML.Append(libreria.HTML.Script_Javascript_Carrusel)
        Cadena_HTML.Append(libreria.HTML.Script_Javascript_Funcion)
        Cadena_HTML.Append(libreria.HTML.Fin_Bloque)
        Cadena_HTML.Append(libreria.HTML.Script_End)
        Cadena_HTML.Append(libreria.HTML.Style_Start)
        Cadena_HTML.Append(libreria.HTML.Style_Body)
        Cadena_HTML.Append(libreria.HTML.Style_Carrusel)
        Cadena_HTML.Append(libreria.HTML.Style_Carrusel_Img)
        Cadena_HTML.Append(libreria.HTML.Style_Carrusel_Ajuste)
        Cadena_HTML.Append(libreria.HTML.Style_Slide)
        Cadena_HTML.Append(libreria.HTML.Style_Slide_Img)
        Cadena_HTML.Append(libreria.HTML.Style_Slide_Ajuste)
        Cadena_HTML.Append(libreria.HTML.Style_Slick_Dots)
        Cadena_HTML.Append(libreria.HTML.Style_Slick_Dots_Li)
        Cadena_HTML.Append(libreria.HTML.Style_Slick_Dots_Button)
        Cadena_HTML.Append(libreria.HTML.Fin_Bloque)
        Cadena_HTML.Append(libreria.HTML.Fin_Bloque)
        Cadena_HTML.Append(libreria.HTML.Style_Slick_Prev)
        Cadena_HTML.Append(libreria.HTML.Style_Slick_Next)
        Cadena_HTML.Append(libreria.HTML.Fin_Bloque)
        Cadena_HTML.Append(libreria.HTML.Style_Nodo_Centrado)
        Cadena_HTML.Append(libreria.HTML.Style_Nodo_Centrado2)
        Cadena_HTML.Append(libreria.HTML.Style_Nodo_Centrado3)
        Cadena_HTML.Append(libreria.HTML.Style_Nodo_Centrado4)
        Cadena_HTML.Append(libreria.HTML.Style_Nodo_Centrado5)
        Cadena_HTML.Append(libreria.HTML.Style_Nodo_Centrado6)
        Cadena_HTML.Append(libreria.HTML.Style_Nodo_Centrado7)
        Cadena_HTML.Append(libreria.HTML.Style_Nodo_Centrado8)
        Cadena_HTML.Append(libreria.HTML.Fin_Bloque)
        Cadena_HTML.Append(libreria.HTML.Style_Nodo_Centrado9)
        Cadena_HTML.Append(libreria.HTML.Fin_Bloque)
        Cadena_HTML.Append(libreria.HTML.Nodo_Titulo_Cuadrado_Inicio)
        Cadena_HTML.Append(libreria.HTML.Nodo_Titulo_Cuadrado_Style)
        Cadena_HTML.Append(libreria.HTML.Nodo_Titulo_Cuadrado_Style2)
        Cadena_HTML.Append(libreria.HTML.Nodo_Titulo_Cuadrado_Style3)
        Cadena_HTML.Append(libreria.HTML.Nodo_Titulo_Cuadrado_Style4)
        Cadena_HTML.Append(libreria.HTML.Borde_Color & Principal.Lista_Taulells(Posicion).Titulo_Borde_Color & libreria.Punto_Coma)
        ' Border width, top, left and font sizes are all multiplied by Factor. Example: a stored
        ' left of 100 is 100px in the preview and 200px in the final image.
        Cadena_HTML.Append(libreria.HTML.Borde_Grosor & Principal.Lista_Taulells(Posicion).Titulo_Borde_Grosor * Factor & libreria.px)
        Cadena_HTML.Append(libreria.HTML.Posicion_Absoluta)
        Cadena_HTML.Append(libreria.HTML.Posicion_Top & Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Posicion_Y_60 * Factor & libreria.px)
        Cadena_HTML.Append(libreria.HTML.Posicion_Left & Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Posicion_X_60 * Factor & libreria.px)
        Cadena_HTML.Append(libreria.HTML.Nodo_Cuadrado_Padding)
        Cadena_HTML.Append(libreria.HTML.Nodo_Cuadrado_Radio)
        ' The trackbar value is divided by 10 to give the alpha. Example: 7 gives 0.7, and 10
        ' gives 1.
        Dim Opacidad As String = Principal.Lista_Taulells(Posicion).Titulo_Fondo_Borde_Grosor / 10
        ' Each two-character pair of the stored background color is prefixed with
        ' libreria.Hexadecimal and read by Val, so that string needs at least six characters.
        ' libreria.Coma is replaced by libreria.Punto in the alpha so the number is written with a
        ' point.
        Cadena_HTML.Append(libreria.HTML.Color_Fondo_Inicio & Val(libreria.Hexadecimal & Principal.Lista_Taulells(Posicion).Titulo_Fondo_Borde.Substring(0, 2)) & libreria.Coma & Val(libreria.Hexadecimal & Principal.Lista_Taulells(Posicion).Titulo_Fondo_Borde.Substring(2, 2)) & libreria.Coma & Val(libreria.Hexadecimal & Principal.Lista_Taulells(Posicion).Titulo_Fondo_Borde.Substring(4, 2)) & libreria.Coma & Opacidad.Replace(libreria.Coma, libreria.Punto) & libreria.HTML.Color_Fondo_Fin)
        Cadena_HTML.Append(libreria.HTML.Nodo_Cuadrado_Extra)
        Cadena_HTML.Append(libreria.HTML.Nodo_Cuadrado_Fin)
        Cadena_HTML.Append(libreria.HTML.Fin_Bloque)
        Cadena_HTML.Append(libreria.HTML.Nodo_DIV_Titulo_Style)
        Cadena_HTML.Append(libreria.HTML.Texto_Color & Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Color & libreria.Punto_Coma)
        Cadena_HTML.Append(libreria.HTML.Texto_Font & Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Font & libreria.HTML.Texto_Font_Fin)
        ' The product is a Double, which ToString may write with the culture's separator. Example:
        ' 14.25 at Factor 2 gives 28.5.
        Cadena_HTML.Append(libreria.HTML.Texto_Font_Size & (Principal.Lista_Taulells(Posicion).Titulo_Cantillo_FontSize * Factor).ToString.Replace(libreria.Coma, libreria.Punto) & libreria.px)
        Cadena_HTML.Append(libreria.HTML.Fin_Bloque)
        Cadena_HTML.Append(libreria.HTML.Nodo_DIV_Descripcion_Style)
        Cadena_HTML.Append(libreria.HTML.Texto_Color & Principal.Lista_Taulells(Posicion).Descripcion_Cantillo_Color & libreria.Punto_Coma)
        Cadena_HTML.Append(libreria.HTML.Texto_Font & Principal.Lista_Taulells(Posicion).Descripcion_Cantillo_Font & libreria.HTML.Texto_Font_Fin)
        Cadena_HTML.Append(libreria.HTML.Texto_Font_Size & (Principal.Lista_Taulells(Posicion).Descripcion_Cantillo_FontSize * Factor).ToString.Replace(libreria.Coma, libreria.Punto) & libreria.px)
        Cadena_HTML.Append(libreria.HTML.Fin_Bloque)
        Cadena_HTML.Append(libreria.HTML.Nodo_Imagen_Style)
        ' The image node is half the page height times Factor. Example: 1080 gives 540px in the
        ' preview and 1080px in the final image.
        Cadena_HTML.Append(libreria.HTML.Nodo_Imagen_Alto & (Principal.Lista_Taulells(Posicion).P_Alt * 0.5 * Factor).ToString.Replace(libreria.Coma, libreria.Punto) & libreria.px)
        Cadena_HTML.Append(libreria.HTML.Nodo_Imagen_Style2)
        Cadena_HTML.Append(libreria.HTML.Posicion_Absoluta)
        Cadena_HTML.Append(libreria.HTML.Nodo_Imagen_Style3)
        Cadena_HTML.Append(libreria.HTML.Nodo_Imagen_Style4)
        Cadena_HTML.Append(libreria.HTML.Fin_Bloque)
        Cadena_HTML.Append(libreria.HTML.Style_End)
        Cadena_HTML.Append(libreria.HTML.Head_End)
        Cadena_HTML.Append(libreria.HTML.Body_Start)
        Cadena_HTML.Append(libreria.HTML.Nodo_Carrusel_Inicio & Url_Imagen & libreria.HTML.Nodo_Carrusel_Final)
        ' The box, its two text blocks and the box script are written only when Mostrar_Titulo
        ' equals libreria.SI. Otherwise the page holds only the carousel.
        If Principal.Lista_Taulells(Posicion).Mostrar_Titulo = libreria.SI Then
            Cadena_HTML.Append(libreria.HTML.Nodo_Titulo_Cuadrado_Inicio2)
            ' Double quotes in the user's text are replaced with libreria.Comilla_simple, and the
            ' text is HTML-encoded before it goes into the page.
            Cadena_HTML.Append(libreria.HTML.Nodo_DIV_Titulo & Net.WebUtility.HtmlEncode(Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Texto.Replace(libreria.Comillas, libreria.Comilla_simple)) & libreria.HTML.Nodo_DIV_Fin)
            Cadena_HTML.Append(libreria.HTML.Nodo_DIV_Descripcion & Net.WebUtility.HtmlEncode(Principal.Lista_Taulells(Posicion).Descripcion_Cantillo_Text.Replace(libreria.Comillas, libreria.Comilla_simple)) & libreria.HTML.Nodo_DIV_Fin)
            Cadena_HTML.Append(libreria.HTML.Nodo_Titulo_Cuadrado_Fin)
            Cadena_HTML.Append(libreria.HTML.Script_Cuadro_Start)
            Cadena_HTML.Append(libreria.HTML.Script_Cuadro)
            Cadena_HTML.Append(libreria.HTML.Script_Cuadro2)
            Cadena_HTML.Append(libreria.HTML.Script_Cuadro3)
            Cadena_HTML.Append(libreria.HTML.Script_Cuadro4)
            Cadena_HTML.Append(libreria.HTML.Style_Nodo_Centrado6)
            Cadena_HTML.Append(libreria.HTML.Script_Cuadro5)
            Cadena_HTML.Append(libreria.HTML.Script_Cuadro6)
            Cadena_HTML.Append(libreria.HTML.Script_Cuadro7)
            Cadena_HTML.Append(libreria.HTML.Fin_Bloque)
            Cadena_HTML.Append(libreria.HTML.Script_Cuadro_End)
        End If
        Cadena_HTML.Append(libreria.HTML.Body_End)
        Cadena_HTML.Append(libreria.HTML.Doc_Html_End)
        Return Cadena_HTML.ToString
    End Function

    Private Sub TextBox_Titulo_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Titulo.TextChanged
        ' Each keystroke is stored and the preview is rebuilt from scratch, after its box position
        ' is read back.
        Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Texto = TextBox_Titulo.Text
        Montar_HTML()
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

    ''' <summary>
    ''' Stores the chosen slide number and marks its button blue and the other two gray. A value
    ''' outside 1 to 3 is still stored, but the button colors are left as they were.
    ''' </summary>
    Sub Ver_Carrusel(ByVal Valor As String)
        Principal.Lista_Taulells(Posicion).Carrusel_Imagen_Actual = Valor
        Dim color_A = Color.Blue
        Dim color_D = Color.Gray
        Select Case Valor
            Case 1
                Button_C1.BackColor = color_A
                Button_C2.BackColor = color_D
                Button_C3.BackColor = color_D
            Case 2
                Button_C1.BackColor = color_D
                Button_C2.BackColor = color_A
                Button_C3.BackColor = color_D
            Case 3
                Button_C1.BackColor = color_D
                Button_C2.BackColor = color_D
                Button_C3.BackColor = color_A
        End Select
    End Sub

    Private Sub Button_Color_Fondo_Click(sender As Object, e As EventArgs) Handles Button_Color_Fondo.Click

        ' The button's current color opens the dialog. Whatever ColorDialog1.Color holds when it
        ' closes is stored, and is copied to both text boxes so they show the box background.
        ColorDialog1.Color = Button_Color_Fondo.BackColor
        ColorDialog1.FullOpen = True
        ColorDialog1.ShowDialog()
        Principal.Lista_Taulells(Posicion).Titulo_Fondo_Borde = Principal.Crear_Color_String(Me.ColorDialog1.Color)
        Button_Color_Fondo.BackColor = ColorDialog1.Color
        TextBox_Titulo.BackColor = ColorDialog1.Color
        TextBox_Descripcion.BackColor = ColorDialog1.Color
        Montar_HTML()
    End Sub

    Private Sub Boton_Titulo_Color(sender As Object, e As EventArgs) Handles Button_Titulo_Color.Click
        ColorDialog1.Color = Button_Titulo_Color.BackColor
        ColorDialog1.FullOpen = True
        ColorDialog1.ShowDialog()

        Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Color = Principal.Crear_Color_String(Me.ColorDialog1.Color)

        Button_Titulo_Color.BackColor = ColorDialog1.Color
        Montar_HTML()
    End Sub

    Private Sub Button_Titulo_Font_Click(sender As Object, e As EventArgs) Handles Button_Titulo_Font.Click
        Try

            ' A Font is built from the stored name and size so the dialog opens on the current
            ' choice.
            Dim f = (New Font(Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Font, CSng(Principal.Lista_Taulells(Posicion).Titulo_Cantillo_FontSize)))
            Me.FontDialog1.Font = f
            Me.FontDialog1.Color = Principal.Crear_COLOR(Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Color)
            Me.FontDialog1.ShowColor = True
            Me.FontDialog1.ShowEffects = True


            Dim result As DialogResult
            result = Me.FontDialog1.ShowDialog()

            ' Only a result other than Cancel stores the name, size and color. Any exception is
            ' swallowed, and the preview is rebuilt in either case.
            If result <> Windows.Forms.DialogResult.Cancel Then
                Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Font = Me.FontDialog1.Font.Name
                Principal.Lista_Taulells(Posicion).Titulo_Cantillo_FontSize = FontDialog1.Font.Size()

                Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Color = Principal.Crear_Color_String(Me.FontDialog1.Color)
                TextBox_Titulo.ForeColor = Principal.Crear_COLOR(Principal.Lista_Taulells(Posicion).Titulo_Cantillo_Color)
            End If
        Catch ex As Exception

        End Try
        Montar_HTML()
    End Sub

    Private Sub Button_Descripcion_Font_Click(sender As Object, e As EventArgs) Handles Button_Descripcion_Font.Click

        Try

            Dim f = (New Font(Principal.Lista_Taulells(Posicion).Descripcion_Cantillo_Font, CSng(Principal.Lista_Taulells(Posicion).Descripcion_Cantillo_FontSize)))
            Me.FontDialog1.Font = f
            Me.FontDialog1.Color = Principal.Crear_COLOR(Principal.Lista_Taulells(Posicion).Descripcion_Cantillo_Color)
            Me.FontDialog1.ShowColor = True
            Me.FontDialog1.ShowEffects = True


            Dim result As DialogResult
            result = Me.FontDialog1.ShowDialog()

            If result <> Windows.Forms.DialogResult.Cancel Then
                Principal.Lista_Taulells(Posicion).Descripcion_Cantillo_Font = Me.FontDialog1.Font.Name
                Principal.Lista_Taulells(Posicion).Descripcion_Cantillo_FontSize = FontDialog1.Font.Size()

                Principal.Lista_Taulells(Posicion).Descripcion_Cantillo_Color = Principal.Crear_Color_String(Me.FontDialog1.Color)
                TextBox_Descripcion.ForeColor = Principal.Crear_COLOR(Principal.Lista_Taulells(Posicion).Descripcion_Cantillo_Color)
            End If
        Catch ex As Exception

        End Try
        Montar_HTML()
    End Sub

    Private Sub TextBox_Descripcion_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Descripcion.TextChanged
        Principal.Lista_Taulells(Posicion).Descripcion_Cantillo_Text = TextBox_Descripcion.Text
        Montar_HTML()
    End Sub

    Private Sub Button_Color_Borde_Click(sender As Object, e As EventArgs) Handles Button_Color_Borde.Click

        ColorDialog1.Color = Button_Color_Borde.BackColor
        ColorDialog1.FullOpen = True
        ColorDialog1.ShowDialog()
        Principal.Lista_Taulells(Posicion).Titulo_Borde_Color = Principal.Crear_Color_String(Me.ColorDialog1.Color)
        Button_Color_Borde.BackColor = ColorDialog1.Color
        Montar_HTML()
    End Sub

    Private Sub TrackBar_Borde_ValueChanged(sender As Object, e As EventArgs) Handles TrackBar_Borde.ValueChanged
        ' Border width is stored in preview pixels and doubled in the final image.
        Principal.Lista_Taulells(Posicion).Titulo_Borde_Grosor = TrackBar_Borde.Value
        Montar_HTML()
    End Sub

    Private Sub TrackBar_Fondo_Opacidad_ValueChanged(sender As Object, e As EventArgs) Handles TrackBar_Fondo_Opacidad.ValueChanged
        Principal.Lista_Taulells(Posicion).Titulo_Fondo_Borde_Grosor = TrackBar_Fondo_Opacidad.Value
        Montar_HTML()
    End Sub

    Private Sub Boton_Terminar_Load(sender As Object, e As EventArgs) Handles Boton_Terminar.Load

    End Sub

    Private Sub Boton_Terminar_Click(sender As Object, e As EventArgs) Handles Boton_Terminar.Click
        ' Reads the box position from the live preview first, so the saved image matches what the
        ' user last saw.
        Leer_posicion_Cuadro()


        ' Factor 2 doubles every half-scale value. The resulting page fills P_Ample by P_Alt,
        ' which is the bitmap size asked for next.
        Dim cadena = Montar_HTML_Cadena(2)

        Dim imagen = Generate_HTML_IMAGE(cadena, CInt(Principal.Lista_Taulells(Posicion).P_Ample), CInt(Principal.Lista_Taulells(Posicion).P_Alt))


        ' The output path uses DirPath, the client id, Principal.AMAGAT and the file name in
        ' Mostrar_Titulo_Imagen, with libreria.Directorio between the parts.
        Dim Ruta_img As String = DirPath & libreria.Directorio & Cliente_Visualizado_id & libreria.Directorio & Principal.AMAGAT & libreria.Directorio & Principal.Lista_Taulells(Posicion).Mostrar_Titulo_Imagen

        Dim ancho As Integer

        ' When Carrusel_Tipo reads as 1, the rendered slide is stretched onto a 1080-high canvas
        ' whose width depends on PlayList_Layout. Any other type saves the render at P_Ample by
        ' P_Alt unchanged.
        If Val(Principal.Lista_Taulells(Posicion).Carrusel_Tipo) = 1 Then
            Select Case PlayList_Layout
                Case 1
                    ' Example: layout 2 with a 960 by 1080 render draws it scaled onto a 955 by
                    ' 1080 bitmap.
                    ancho = 1920
                Case 2
                    ancho = 955
                Case 3
                    ancho = 635
            End Select

            ' ancho is only set for PlayList_Layout 1, 2 or 3.
            Dim Imagen_FULL As New Bitmap(ancho, 1080)
            Dim grafico As Graphics = Graphics.FromImage(Imagen_FULL)
            ' Drawing on a cleared canvas stretches the render to fill it completely. The graphics
            ' object is released before the save so the bitmap is not in use.
            grafico.Clear(Color.Transparent)
            grafico.DrawImage(imagen, 0, 0, ancho, 1080)
            grafico.Dispose()
            Imagen_FULL.Save(Ruta_img, System.Drawing.Imaging.ImageFormat.Jpeg)
            Imagen_FULL.Dispose()
        Else
            imagen.Save(Ruta_img, System.Drawing.Imaging.ImageFormat.Jpeg)
        End If
        ' The bitmap from Generate_HTML_IMAGE belongs to this method and is released once it has
        ' been saved.
        imagen.Dispose()

        ' The image file is written before Crear_Visor sends it. Hide leaves this form instance
        ' undisposed.
        Crear_Visor(Carpetas(Cliente_Visualizado_id).Carpeta_Nombre, Principal.AMAGAT, Principal.Lista_Taulells(Posicion).Mostrar_Titulo_Imagen, True)


        Me.Hide()
        ' Under Mono a dialog ended by Hide alone leaves its caller disabled: the result ends it.
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Renders HTML off screen into a new Ancho by Alto bitmap, which the caller must dispose.
    ''' </summary>
    Function Generate_HTML_IMAGE(ByVal HTML As String, Ancho As Integer, Alto As Integer) As Bitmap
        Dim my_WebBrowser As New WebBrowser
        my_WebBrowser.ScrollBarsEnabled = False
        my_WebBrowser.ScriptErrorsSuppressed = True
        ' Width is set before loading so the page lays out at the target width. The height is set
        ' only once loading is done.
        my_WebBrowser.Width = Ancho
        my_WebBrowser.DocumentText = HTML
        ' DocumentText loads asynchronously and needs the message loop to move forward, so the
        ' loop pumps messages until the page reports Complete. It has no timeout.
        While (my_WebBrowser.ReadyState <> WebBrowserReadyState.Complete)
            Application.DoEvents()
        End While
        my_WebBrowser.Height = Alto
        Dim bmpimage_origen As New Bitmap(Ancho, Alto)
        ' DrawToBitmap captures the control's rendered surface into the bitmap, and the browser is
        ' released right after.
        my_WebBrowser.DrawToBitmap(bmpimage_origen, New Rectangle(0, 0, Ancho, Alto))
        my_WebBrowser.Dispose()
        Return bmpimage_origen
    End Function

    Private Sub CheckBox_Titulo_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Cuadro.CheckedChanged
        If CheckBox_Cuadro.Checked = True Then
            ' Stores libreria.SI or libreria.NO. Montar_HTML_Cadena checks this field to decide
            ' whether to write the box.
            Principal.Lista_Taulells(Posicion).Mostrar_Titulo = libreria.SI
        Else
            Principal.Lista_Taulells(Posicion).Mostrar_Titulo = libreria.NO
        End If

        Montar_HTML()
    End Sub

    Private Sub TrackBar_Fondo_Opacidad_Scroll(sender As Object, e As EventArgs) Handles TrackBar_Fondo_Opacidad.Scroll

    End Sub

    ''' <summary>
    ''' Carrusel_Tipo is set to libreria.Ajustado when checked and libreria.antic otherwise.
    ''' </summary>
    Private Sub CheckBox_Foto_Ajuste_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Foto_Ajuste.CheckedChanged
        If CheckBox_Foto_Ajuste.Checked = True Then
            Principal.Lista_Taulells(Posicion).Carrusel_Tipo = libreria.Ajustado
        Else
            Principal.Lista_Taulells(Posicion).Carrusel_Tipo = libreria.antic
        End If
        Montar_HTML()
    End Sub
End Class
