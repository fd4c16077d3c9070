Partial Class Control_Foto_List

    ' Values and keys of the playlist file (playlist.txt in the list's folder): a header of
    ' tags, then between PlayList_Inicial and Play_list_Final one entry of tags per Abre_Posicion.
    ' The tags are 공용모듈's (태그생성 / 태그값), so the keys differ ignoring case.
    Private Const Nada As String = ""
    Private Const Cero As String = "0"
    Private Const Uno_Y_medio As String = "1500"
    Private Const Yes As String = "Si"
    Private Const No As String = "No"
    Private Const Imagen As String = "imagen"
    Private Const Video As String = "video"
    Private Const Mpg As String = "mpg"
    Private Const Mp4 As String = "mp4"
    Private Const Avi As String = "avi"
    Private Const Horizontal As String = "Horizontal"
    ' Paths take the system's separator, which the picture functions (GDI+) need as well.
    Private Shared ReadOnly Barra As String = IO.Path.DirectorySeparatorChar
    Private Const Desea_eliminar As String = "¿Desea eliminar este elemento?"
    Private Const Formato_FechaC As String = "yyyyMMddHHmmss"
    Private Const ArchivoPlaylist As String = "playlist.txt"
    Private Const Color_Fondo_Defecto As String = "000000"

    ' Header keys (Layout hides the control's Layout event).
    Private Const Play_List_Generada As String = "Generada"
    Private Const Color_Fondo As String = "Color_Fondo"
    Private Const Items As String = "Items"
    Private Const Delay As String = "Delay"
    Private Const FadeDuration As String = "FadeDuration"
    Private Shadows Const Layout As String = "Layout"

    ' Kinds of list: in the web carousel, or elsewhere (Carrusel hides the form's name here).
    ' Carrusel_Web is also the entry key of the entry's layout.
    Private Const Carrusel_Web As String = "Carrusel_Web"
    Private Const Carrusel As String = "Carrusel"

    ' Entries: each starts with one Dos_puntos; its file name lies between Pos_Inicial and
    ' Pos_final, the marks that 태그생성 puts around the value of Nombre.
    Private Const PlayList_Inicial As String = "<PlayList>"
    Private Const Play_list_Final As String = "</PlayList>"
    Private Const Dos_puntos As String = ":"
    Private Const Abre_Posicion As String = vbCrLf & Dos_puntos
    Private Const Cierra_Posicion As String = vbCrLf
    Private Shared ReadOnly Marcas_Nombre As String() = 태그생성(Nombre, ControlChars.NullChar).Split(ControlChars.NullChar)
    Private Shared ReadOnly Pos_Inicial As String = Marcas_Nombre(0)
    Private Shared ReadOnly Pos_final As String = Marcas_Nombre(1)

    ' Entry keys.
    Private Const Nombre As String = "Nombre"
    Private Const Ruta As String = "Ruta"
    Private Const Tipo As String = "Tipo"
    Private Const Tiempo As String = "Tiempo"
    Private Const Fade_In As String = "Fade_In"
    Private Const Fade_Out As String = "Fade_Out"
    Private Const Vel_Fade_In As String = "Vel_Fade_In"
    Private Const Vel_Fade_Out As String = "Vel_Fade_Out"
    Private Const RollDown As String = "RollDown"
    Private Const Rollup As String = "Rollup"
    Private Const Roll_Right As String = "Roll_Right"
    Private Const Box_Randon As String = "Box_Randon"
    Private Const Box_Randon_Cuad As String = "Box_Randon_Cuad"
    Private Const TxtImg_Texto As String = "TxtImg_Texto"
    Private Const TxtImg_Time As String = "TxtImg_Time"
    Private Const TxtImg_Color_Letra As String = "TxtImg_Color_Letra"
    Private Const TxtImg_Fuente_Size As String = "TxtImg_Fuente_Size"
    Private Const TxtImg_Nombre_Fuente As String = "TxtImg_Nombre_Fuente"
    Private Const TxtImg_Color_Relleno As String = "TxtImg_Color_Relleno"
    Private Const TxtImg_Color_Ven_Derecha As String = "TxtImg_Color_Ven_Derecha"
    Private Const TxtImg_Color_Ven_Izda As String = "TxtImg_Color_Ven_Izda"
    Private Const TxtImg_Color_Ven_Arriba As String = "TxtImg_Color_Ven_Arriba"
    Private Const TxtImg_Color_Ven_Abajo As String = "TxtImg_Color_Ven_Abajo"
    Private Const TxtImg_Velocidad As String = "TxtImg_Velocidad"
    Private Const TxtImg_Layout As String = "TxtImg_Layout"
    Private Const TxtImg_Extra1 As String = "TxtImg_Extra1"
    Private Const TxtImg_Extra2 As String = "TxtImg_Extra2"
    Private Const TxtImg_Extra3 As String = "TxtImg_Extra3"

    ' The list lives in the web carousel when its form is Carrusel.
    Private ReadOnly Property PlayList_Tipo_Carrusel As String
        Get
            If TypeOf ParentForm Is Global.NordeLio.Carrusel Then Return Carrusel_Web
            Return Carrusel
        End Get
    End Property

    ' The tag helpers of 공용모듈 under this control's names.
    Private Shared Function Leer_Ini(ByVal Texto As String, ByVal Clave As String, ByVal Defecto As String) As String
        Return 태그값(Texto, Clave, Defecto)
    End Function

    Private Shared Function Escribir_Ini(ByVal Clave As String, ByVal Valor As String) As String
        Return 태그생성(Clave, Valor)
    End Function

    Private Shared Function Leer_Seccion(ByVal Texto As String, ByVal Inicio As String, ByVal Fin As String) As String
        Return 문자열추출(Texto, Inicio, Fin)
    End Function

End Class
