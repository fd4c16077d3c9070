Partial Class Carrusel

    ' The carousel's texts, names, files and the fragments of its HTML page.
    Private NotInheritable Class s

        ' Names of the designer's controls and of the form.
        Public Const TrackBar_Tiempo As String = "TrackBar_Tiempo"
        Public Const Label_Columnas As String = "Label_Columnas"
        Public Const Label_Tiempo As String = "Label_Tiempo"
        Public Const Label1 As String = "Label1"
        Public Const Button_Color As String = "Button_Color"
        Public Const WebBrowser1 As String = "WebBrowser1"
        Public Const Button_C1 As String = "Button_C1"
        Public Const Button_C2 As String = "Button_C2"
        Public Const Button_C3 As String = "Button_C3"
        Public Const Boton_QR As String = "Button_qr"
        Public Const Button_CVert As String = "Button_CVert"
        Public Const Boton_Añadir_PDF As String = "Boton_Añadir_PDF"
        Public Const Boton_Añadir_Word As String = "Boton_Añadir_Word"
        Public Const Ver_Carrusel As String = "Control_Boton_Ver"
        Public Const Boton_Añadir_Foto As String = "Boton_Añadir_Foto"
        Public Const Boton_Terminar As String = "Boton_Terminar"
        Public Const ListaCarrusel As String = "Control_Foto_List1"
        ' Also the section subfolder of the carousel (Modulo.Seccion).
        Public Const Presentaciones As String = "Presentaciones"

        ' Keys of Carrusel.resx.
        Public Const Foto_Carrusel As String = "Boton_Añadir_PDF.BackgroundImage"
        Public Const Foto_Presentaciones As String = "Boton_Añadir_PDF.P_Imagen"
        Public Const Foto_Ver As String = "Boton_Añadir_Word.BackgroundImage"
        Public Const Ver As String = "Boton_Añadir_Word.P_Imagen"
        Public Const Foto_Imagenes As String = "Control_Boton_Ver.BackgroundImage"
        Public Const Foto_Videos As String = "Boton_Añadir_Foto.BackgroundImage"
        Public Const Foto_Playlist As String = "Boton_Añadir_Foto.P_Imagen"
        Public Const Foto_Añadir_Carrusel As String = "Boton_Terminar.BackgroundImage"
        Public Const App_Icono_Propiedad As String = "$this.Icon"

        ' Texts of the buttons (modes 1 to 3 and the vertical mode 4), labels and messages.
        Public Const Carrusel_Imagenes As String = "1"
        Public Const Carrusel_Pdf As String = "2"
        Public Const Carrusel_Word As String = "3"
        Public Const Citas_Go As String = "V"
        Public Const QR As String = "QR"
        Public Const Boton_Presentaciones As String = "PDF"
        Public Const Ver1 As String = "Word"
        Public Const Imagenes As String = "Ver"
        Public Const Aqui_Cartelera As String = "Fotos"
        Public Const Añadir_Foto As String = "Terminar"
        Public Const Fuente As String = "Trebuchet MS"
        Public Const Mostrar_cada As String = "Mostrar cada (s): "
        Public Const Añadir_Foto_Archivo As String = "Foto "
        Public Const Procesando_Archivos As String = "Procesando..."
        Public Const PDF_Sin_Paginas As String = "El PDF no tiene páginas"

        ' File dialogs: the wanted pair comes second (파일선택 opens on the second).
        Public Const Imagenes_Archivos As String = "Todos (*.*)|*.*|Imágenes|*.jpg;*.jpeg;*.png;*.bmp;*.gif"
        Public Const Word_Archivos As String = "Todos (*.*)|*.*|Word|*.doc;*.docx"
        Public Const PDF_Archivos As String = "Todos (*.*)|*.*|PDF|*.pdf"

        ' Files: images are named by the second they were imported; the page sits beside them.
        ' Paths take the system's separator, which the picture functions (GDI+) need as well.
        Public Shared ReadOnly Barra As String = IO.Path.DirectorySeparatorChar
        Public Const De As String = "/"
        Public Const Carrusel_HTML As String = "carrusel.html"
        Public Shared ReadOnly Barra_Carrusel_HTML As String = Barra & Carrusel_HTML
        Public Const Tpm_Archivo_SegundoP As String = "yyyyMMddHHmmss"
        Public Const Jpg As String = ".jpg"
        Public Shared ReadOnly Word_PDF_Temporal As String = Barra & "temporal_word.pdf"
        Public Shared ReadOnly PDF_Pagina_Temporal As String = Barra & "temporal_pagina"
        ' The published page: server & user / folder / section / page (the uploads' place).
        Public Shared ReadOnly Property http As String
            Get
                Return My.Settings.Servidor
            End Get
        End Property
        Public Const Carrusel_Get_Final As String = De & Presentaciones & De & Carrusel_HTML

        ' A new entry: its type (= Control_Foto_List's Imagen, lower case) and its other fields.
        Public Const Tipo_Imagen As String = "imagen"
        Public Const Carrusel_Titulo As String = ""
        Public Const Carrusel_Texto As String = ""
        Public Const Carrusel_Fuente As String = "Segoe UI"
        Public Const Carrusel_Alineacion As String = "center"
        Public Const Carrusel_Color_Letra As String = "FFFFFF"
        Public Const Carrusel_Transparencia As String = ""
        Public Const Carrusel_Radio As String = "0"
        Public Const Carrusel_Lateral As String = ""
        Public Const Carrusel_Vertical As String = ""
        Public Const Carrusel_Mas_Info_arrabajo As String = "0"
        Public Const Carrusel_Mas_Info_Ancho As String = "0"

        ' The page (Crear_Carrusel): head and style.
        Public Const Carrusel_HTML_Inicio As String = "<!DOCTYPE html><html>"
        Public Const DG_Inicio As String = "<head><meta charset=""utf-8"">"
        Public Const TPD_1 As String = "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge"">"
        Public Const VPrincipal As String = "<meta name=""viewport"" content=""width=device-width, initial-scale=1"">"
        Public Const TPL_1 As String = "<title>Carrusel</title>"
        Public Const VP_1I As String = "<style>html,body{"
        Public Const VP_1F As String = "margin:0;padding:0;width:100%;height:100%;overflow:hidden;}"
        Public Const VP_0 As String = "#carrusel{position:relative;width:100%;height:100%;}"
        Public Const VP_0I As String = ".item{position:absolute;top:0;height:100%;"
        Public Const VP_0F As String = "opacity:0;overflow:hidden;text-align:center;}"
        Public Const VS_1 As String = ".item img{"
        Public Const VS_2 As String = "max-width:100%;max-height:100%;}"
        Public Const VS_3 As String = ".item.visible{opacity:1;}"
        Public Const VS_4 As String = ""
        Public Const VS_5 As String = ""
        Public Const VP_3I As String = ""
        Public Const VP_3F As String = ""
        Public Const VP_5I As String = ".item{"
        Public Const VP_5F As String = "box-sizing:border-box;}"
        Public Const VP_6I As String = ""
        Public Const VP_6F As String = ""
        Public Const VP_7I As String = "-ms-filter:none;}"
        Public Const VP_2I As String = "html,body,#carrusel{"
        Public Const VP_2F As String = "background-color:#"
        Public Const VP_2F_Final As String = ";}"
        Public Const VP_9F As String = "</style></head><body><div id=""carrusel"">"

        ' Items: Items_1F closes each item and, once more, the container.
        Public Const Items As String = "<div class=""item"">"
        Public Const Items_2I As String = "<img src="""
        Public Const Items_2F As String = """ alt="""">"
        Public Const Items_1F As String = "</div>"

        ' Script: every Delay ms the next Items images fade in over FadeDuration ms; nothing is fetched.
        Public Const FUL_Inicio As String = "<script>"
        Public Const FUL_Final As String = "function carrusel(o){var c=document.getElementById(o.id);if(!c){return;}" &
            "var it=[],ch=c.childNodes,i;for(i=0;i<ch.length;i++){if(ch[i].nodeType===1){it.push(ch[i]);}}" &
            "var n=it.length,k=parseInt(o.items,10)||1,p=0,w=100/k;if(!n){return;}" &
            "for(i=0;i<n;i++){it[i].style.transition='opacity '+o.fadeDuration+'ms';it[i].style.width=w+'%';}" &
            "function ver(){for(i=0;i<n;i++){it[i].className='item';}" &
            "for(i=0;i<k&&i<n;i++){var e=it[(p+i)%n];e.style.left=(i*w)+'%';e.className='item visible';}}" &
            "ver();if(n>k){setInterval(function(){p=(p+k)%n;ver();},parseInt(o.delay,10)||5000);}}"
        Public Const Function_I As String = "carrusel({items:"
        Public Const Function_F As String = ","
        Public Const DataDelay As String = "delay:"
        Public Const DataFadeDuration As String = "fadeDuration:"
        Public Const Ini_Function As String = "id:'carrusel'"
        Public Const Final_Function As String = "});</script>"
        Public Const Close_Body As String = "</body>"
        Public Const Close_HTML As String = "</html>"

    End Class

    ' The shared data under this form's names (공용모듈 and Principal hold each one once).
    Private NotInheritable Class Modulo

        ' Section subfolder of the folder shown.
        Public Shared Property Seccion As String
            Get
                Return Principal.AMAGAT
            End Get
            Set(ByVal value As String)
                Principal.AMAGAT = value
            End Set
        End Property

        ' Base folder.
        Public Shared ReadOnly Property Carpeta_Musica As String
            Get
                Return DirPath
            End Get
        End Property

        ' Index of the folder shown.
        Public Shared ReadOnly Property Grupo As Integer
            Get
                Return Cliente_Visualizado_id
            End Get
        End Property

        ' Carousel mode 1 to 4, the playlist's layout.
        Public Shared Property Carrusel_Activados As Integer
            Get
                Return PlayList_Layout
            End Get
            Set(ByVal value As Integer)
                PlayList_Layout = value
            End Set
        End Property

        ' User id, first part of the published page's path.
        Public Shared ReadOnly Property IPAddress As String
            Get
                Return ID_USUARIO
            End Get
        End Property

    End Class

End Class
