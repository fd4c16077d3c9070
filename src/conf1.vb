' Constantes y datos de la lista de vídeos de una pantalla (Videos).
' Las rutas usan el separador del sistema, porque también van en la línea de órdenes de ffmpeg.
' Claves, valores Sí/No, fichero de configuración y logo son los mismos que lee y escribe Videos_Conf.
Public NotInheritable Class conf1

    Private Sub New()
    End Sub

    Private Shared ReadOnly Barra As String = IO.Path.DirectorySeparatorChar

    ' Subcarpeta de la sección en la que trabaja el formulario (Videos pone "Videos").
    Public Shared Aux_String As String

    ' Rutas: <Directorio_App>\<pantalla>\config, \logo, \Videos\; Girar y PDF son carpetas de trabajo.
    Public Shared ReadOnly Property Directorio_App As String
        Get
            Return DirPath
        End Get
    End Property
    Public Shared ReadOnly Pantalla_Texto As String = Barra
    Public Shared ReadOnly config_Txt As String = My.Resources.Configuracion_de_vídeo.Replace("\", Barra)
    Public Shared ReadOnly Logo_Original As String = My.Resources.Nombre_de_logo.Replace("\", Barra)
    Public Shared ReadOnly Property SubCarpeta_Foto As String
        Get
            Return Pantalla_Texto & Aux_String & Pantalla_Texto
        End Get
    End Property
    Public Shared ReadOnly SubCarpeta_PDF As String = Barra & "PDF" & Barra
    Public Shared ReadOnly Girar As String = Barra & "Girar" & Barra
    Public Shared ReadOnly Word_PDF As String = Barra & "word_temporal.pdf"

    ' ffmpeg: en Windows el ejecutable junto a la aplicación; en los demás sistemas el de Debian
    ' (/usr/bin/ffmpeg), alcanzado subiendo desde Directorio_App hasta la raíz.
    Public Shared ReadOnly Property FFMPEG As String
        Get
            If Barra = "\" Then Return "\ffmpeg.exe"
            Return String.Concat(Enumerable.Repeat("/..", IO.Path.GetFullPath(Directorio_App).Split("/"c).Length)) & "/usr/bin/ffmpeg"
        End Get
    End Property

    ' Argumentos de ffmpeg para poner el logo arriba a la derecha: vídeo, logo, vídeo de salida.
    ' El nombre de salida va al final: en Windows entre comillas que cierra el fin de la línea;
    ' Mono no admite comillas sin cerrar, y allí va sin comillas.
    Public Const Calidad_High As String = "-y -nostdin -loglevel error -i """
    Public Const Two_Gui As String = """ -i """
    Public Shared ReadOnly Two_Gui_Final As String = """ -filter_complex ""[1:v]scale=200:-1[l];[0:v][l]overlay=W-w-20:20"" -c:v libx264 -preset veryfast -crf 20 -pix_fmt yuv420p -c:a copy " & If(Barra = "\", """", "")

    ' Extensiones: foto ajustada y miniatura, vídeo, vídeo sin logo mientras se le pone.
    Public Const Img_Extension As String = ".jpg"
    Public Const Video_Original As String = ".mp4"
    Public Const Foto_Original As String = "_sinlogo.mp4"

    ' Configuración de la pantalla (la de Videos_Conf): color de fondo, segundos de cada foto,
    ' redimensionar, efecto y logo.
    Public Shared ReadOnly Transparencia As String = My.Resources.Línea_Texto_Color_Fondo
    Public Shared ReadOnly Img_Alto As String = My.Resources.Línea_Segundos_Video
    Public Shared ReadOnly Rotaciones As String = My.Resources.Línea_Pelicula_Redimensionar
    Public Shared ReadOnly Img_Ancho As String = My.Resources.Línea_Video_Efecto
    Public Shared ReadOnly Poner_Logos As String = My.Resources.Línea_Video_Logo
    Public Shared ReadOnly No_Rotacion As String = My.Resources.Texto_No
    Public Shared ReadOnly Si_Rotacion As String = My.Resources.Texto_Si
    Public Const Val_Seccion_Config As String = "000000"
    Public Const Val_Seccion_General As String = "10"
    Public Shared ReadOnly Val_Boton_Config As String = My.Resources.CONTROL

    ' Orientación de la pantalla (Carpetas().Carpeta_Orientacion): lienzo 1920x1080 o 1080x1920.
    Public Const Horizontal As String = "Horizontal"
    Public Const Vertical As String = "Vertical"

    ' Filtros de los diálogos de archivos (el segundo par es el que se muestra).
    Public Const Explorer_Select As String = "Todos (*.*)|*.*|Imágenes|*.jpg;*.jpeg;*.png;*.bmp;*.gif"
    Public Const Explorer_Multi_Foto As String = "Todos (*.*)|*.*|Vídeos|*.mp4;*.avi;*.mpg;*.mov;*.mkv;*.wmv"
    Public Const Explorer_PDF As String = "Todos (*.*)|*.*|PDF|*.pdf"
    Public Const Explorer_Word As String = "Todos (*.*)|*.*|Word|*.doc;*.docx"

    ' Líneas de progreso (seguidas de n / total) y mensajes.
    Public Const slash As String = "/"
    Public Const Load_Ajustar As String = "Ajustando imagen "
    Public Const Load_Add As String = "Creando vídeo "
    Public Const Load_Add_Logo As String = "Logo añadido "
    Public Const Load_Copy As String = "Copiando vídeo "
    Public Const Load_Add_Video As String = "Añadiendo vídeo "
    Public Const Load_Logo As String = "Añadiendo logo "
    Public Const Load_PDF As String = "Documento "
    Public Const Load_PDF_Copy_1 As String = "Página 1: imagen"
    Public Const Load_PDF_Copy_2 As String = "Página 1: vídeo"
    Public Const Load_PDF_Copy_3 As String = "Página 2: imagen"
    Public Const Load_PDF_Copy_4 As String = "Página 2: vídeo"
    Public Const Load_PDF_Copy_5 As String = "Página 3: imagen"
    Public Const Load_PDF_Copy_6 As String = "Página 3: vídeo"
    Public Const Load_PDF_Logo_1 As String = "Página 1: logo"
    Public Const Load_PDF_Logo_2 As String = "Página 2: logo"
    Public Const Load_PDF_Logo_3 As String = "Página 3: logo"
    Public Const Load_Descargar As String = "Descargando vídeo..."
    Public Const Load_Copy_Descarga As String = "Copiando vídeo descargado..."
    Public Const Max_Video As String = "El vídeo supera los 200 MB"
    Public Const No_PDF As String = "El PDF no tiene páginas"

    ' Biblioteca de vídeos del servidor: <dirección><familia>/<categoría>/<archivo>.
    Public Shared ReadOnly Property httpsDirectorio_Listing As String
        Get
            Return My.Settings.Servidor & "videos/"
        End Get
    End Property

    ' Lista de reproducción de la sección (la que escribe Control_Foto_List), enviada al terminar.
    Public Const Datos_General_Juego As String = "playlist.txt"

    ' Valores de una entrada nueva de la lista: activa (No), tipo vídeo, y el resto por defecto.
    Public Const Boton_Borrar As String = "No"
    Public Const Boton_Editar As String = "Editar"
    Public Const Video_Source As String = "video"
    Public Const Val_Texto_5 As String = ""
    Public Const Val_Texto_6 As String = ""
    Public Const Val_Texto_7 As String = ""
    Public Shared ReadOnly COlor_Azul_Oscuro_Num As String = CStr(Color.DarkBlue.ToArgb)
    Public Const Son_Puntos_No As String = "False"
    Public Const Muestra_Posicion_No As String = "False"
    Public Const Posicion_Original As String = "0"

End Class
