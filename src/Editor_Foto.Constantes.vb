Partial Class Editor_Foto

    ' The editor's values and the fragments of its slide page (Montar_HTML_Cadena). The page
    ' fetches nothing but the slide's own picture.
    Private NotInheritable Class libreria

        Public Const Vacio As String = ""
        Public Const SI As String = "SI"
        Public Const NO As String = "NO"
        ' Carrusel_Tipo: "Ajustado" stretches the slide (Val = 1), otherwise not.
        Public Const Ajustado As String = "1"
        Public Const antic As String = "0"
        ' Id of the title box, read back from the preview.
        Public Const imagen_central As String = "imagen_central"
        Public Const Punto_Coma As String = ";"
        Public Const px As String = "px;"
        Public Const Hexadecimal As String = "&H"
        Public Const Coma As String = ","
        Public Const Punto As String = "."
        Public Const Comillas As String = """"
        Public Const Comilla_simple As String = "'"
        ' Separator of file paths: the system's, which the picture functions (GDI+) need.
        Public Shared ReadOnly Directorio As String = IO.Path.DirectorySeparatorChar

        Public NotInheritable Class HTML

            ' The slide's picture as the server publishes it: server & user / folder / section / file.
            Public Shared ReadOnly Property Directorio_Trabajo As String
                Get
                    Return My.Settings.Servidor
                End Get
            End Property
            Public Const Directorio As String = "/"

            ' Head and scripts.
            Public Const Doc_Html_Begin As String = "<!DOCTYPE html><html>"
            Public Const Head_Start As String = "<head><meta charset=""utf-8""><meta http-equiv=""X-UA-Compatible"" content=""IE=edge"">"
            Public Const Link_Slick_CSS As String = ""
            Public Const Link_Slick_THEMA_CSS As String = ""
            Public Const Script_Slick_Start As String = "<script>"
            Public Const Script_Slick As String = ""
            Public Const Script_Slick_End As String = "</script>"
            Public Const Script_Javascript_Start As String = "<script>"
            Public Const Script_Javascript_Manage As String = "window.onload=function(){"
            Public Const Script_Javascript_Carrusel As String = "var c=document.getElementById('carrusel');"
            Public Const Script_Javascript_Funcion As String = "if(c){c.style.visibility='visible';}"
            Public Const Fin_Bloque As String = "}"
            Public Const Script_End As String = "</script>"

            ' General style.
            Public Const Style_Start As String = "<style>"
            Public Const Style_Body As String = "html,body{margin:0;padding:0;overflow:hidden;}"
            Public Const Style_Carrusel As String = ".carrusel{position:absolute;top:0;left:0;width:100%;height:100%;overflow:hidden;}"
            Public Const Style_Carrusel_Img As String = ".carrusel img{display:block;border:0;}"
            Public Const Style_Carrusel_Ajuste As String = ""
            Public Const Style_Slide As String = ""
            Public Const Style_Slide_Img As String = ""
            Public Const Style_Slide_Ajuste As String = ""
            Public Const Style_Slick_Dots As String = "@media screen{"
            Public Const Style_Slick_Dots_Li As String = ".slick-dots li{display:none;}"
            Public Const Style_Slick_Dots_Button As String = ".slick-dots button{display:none;"
            Public Const Style_Slick_Prev As String = ".slick-prev{display:none;}"
            Public Const Style_Slick_Next As String = ".slick-next{display:none;"
            Public Const Style_Nodo_Centrado As String = ".titulo,.descripcion{"
            Public Const Style_Nodo_Centrado2 As String = "text-align:center;"
            Public Const Style_Nodo_Centrado3 As String = "margin:0;"
            Public Const Style_Nodo_Centrado4 As String = "white-space:pre-wrap;"
            Public Const Style_Nodo_Centrado5 As String = "word-wrap:break-word;"
            ' Closes a style rule and, in the drag script, a block.
            Public Const Style_Nodo_Centrado6 As String = "}"
            Public Const Style_Nodo_Centrado7 As String = "#" & imagen_central & " div{"
            Public Const Style_Nodo_Centrado8 As String = "line-height:1.2;"
            Public Const Style_Nodo_Centrado9 As String = "#" & imagen_central & "{box-sizing:border-box;"
            Public Const Style_End As String = "</style>"
            Public Const Head_End As String = "</head>"
            Public Const Body_Start As String = "<body>"

            ' The title box: placed absolutely in the body, so its offset is its left and top.
            Public Const Nodo_Titulo_Cuadrado_Inicio As String = "#" & imagen_central & "{"
            Public Const Nodo_Titulo_Cuadrado_Style As String = "border-style:solid;"
            Public Const Nodo_Titulo_Cuadrado_Style2 As String = "cursor:move;"
            Public Const Nodo_Titulo_Cuadrado_Style3 As String = "z-index:10;"
            Public Const Nodo_Titulo_Cuadrado_Style4 As String = "max-width:90%;"
            Public Const Borde_Color As String = "border-color:#"
            Public Const Borde_Grosor As String = "border-width:"
            Public Const Posicion_Absoluta As String = "position:absolute;"
            Public Const Posicion_Top As String = "top:"
            Public Const Posicion_Left As String = "left:"
            Public Const Nodo_Cuadrado_Padding As String = "padding:10px;"
            Public Const Nodo_Cuadrado_Radio As String = "border-radius:10px;"
            Public Const Color_Fondo_Inicio As String = "background-color:rgba("
            Public Const Color_Fondo_Fin As String = ");"
            Public Const Nodo_Cuadrado_Extra As String = "text-align:center;"
            Public Const Nodo_Cuadrado_Fin As String = "overflow:hidden;"

            ' Title, description and picture.
            Public Const Nodo_DIV_Titulo_Style As String = ".titulo{"
            Public Const Nodo_DIV_Descripcion_Style As String = ".descripcion{"
            Public Const Texto_Color As String = "color:#"
            Public Const Texto_Font As String = "font-family:'"
            Public Const Texto_Font_Fin As String = "';"
            Public Const Texto_Font_Size As String = "font-size:"
            Public Const Nodo_Imagen_Style As String = ".carrusel img{"
            Public Const Nodo_Imagen_Alto As String = "height:"
            Public Const Nodo_Imagen_Style2 As String = "width:100%;"
            Public Const Nodo_Imagen_Style3 As String = "top:0;"
            Public Const Nodo_Imagen_Style4 As String = "left:0;"

            ' Body.
            Public Const Nodo_Carrusel_Inicio As String = "<div class=""carrusel"" id=""carrusel""><img src="""
            Public Const Nodo_Carrusel_Final As String = """ alt=""""></div>"
            Public Const Nodo_Titulo_Cuadrado_Inicio2 As String = "<div id=""" & imagen_central & """>"
            Public Const Nodo_Titulo_Cuadrado_Fin As String = "</div>"
            Public Const Nodo_DIV_Titulo As String = "<div class=""titulo"">"
            Public Const Nodo_DIV_Descripcion As String = "<div class=""descripcion"">"
            Public Const Nodo_DIV_Fin As String = "</div>"
            Public Const Body_End As String = "</body>"
            Public Const Doc_Html_End As String = "</html>"

            ' The box is dragged with the mouse by its left and top.
            Public Const Script_Cuadro_Start As String = "<script>"
            Public Const Script_Cuadro As String = "var caja=document.getElementById('" & imagen_central & "'),dx=0,dy=0,mover=false;"
            Public Const Script_Cuadro2 As String = "caja.onmousedown=function(e){e=e||window.event;mover=true;dx=e.clientX-caja.offsetLeft;dy=e.clientY-caja.offsetTop;return false;};"
            Public Const Script_Cuadro3 As String = "document.onmouseup=function(){mover=false;};"
            Public Const Script_Cuadro4 As String = "document.onmousemove=function(e){e=e||window.event;if(!mover){return;"
            Public Const Script_Cuadro5 As String = "caja.style.left=(e.clientX-dx)+'px';"
            Public Const Script_Cuadro6 As String = "caja.style.top=(e.clientY-dy)+'px';"
            Public Const Script_Cuadro7 As String = "return false;"
            Public Const Script_Cuadro_End As String = "</script>"

        End Class

    End Class

End Class
