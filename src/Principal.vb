' Principal: the shared members that Editor_Foto and Carrusel call as Principal.X. The guard list
' (Listado_Farmacias) is the other part of this class, in Principal.Farmacias.vb.
Partial Friend NotInheritable Class Principal

    ' Section subfolder of the folder shown (DirPath\<folder index>\<section>\); Carrusel's
    ' Modulo.Seccion.
    Public Shared AMAGAT As String

    ' Colour <-> "RRGGBB": 공용모듈's pair.
    Public Shared Function Crear_Color_String(ByVal Color As Color) As String
        Return Conv_Color(Color)
    End Function

    Public Shared Function Crear_COLOR(ByVal Codigo As String) As Color
        Return Conv_Color(Codigo)
    End Function

    ' The playlist entry Posicion (PlayList_Ficha) under the editor's names.
    Public Shared ReadOnly Property Lista_Taulells(ByVal Posicion As Integer) As Taulell
        Get
            Return New Taulell(Posicion)
        End Get
    End Property

    ' What the entry holds is read and written in its own fields (with the names Carrusel gives
    ' them when it adds a picture); the title box the entry lacks is kept in the fields added
    ' after Borrado.
    Public NotInheritable Class Taulell

        Private ReadOnly i As Integer

        Public Sub New(ByVal Posicion As Integer)
            i = Posicion
        End Sub

        ' The picture the page shows, where the finished slide is written (Carrusel: Archivo).
        Public Property Mostrar_Titulo_Imagen As String
            Get
                Return PlayList_Ficha(i).Nombre_Fichero
            End Get
            Set(ByVal value As String)
                PlayList_Ficha(i).Nombre_Fichero = value
            End Set
        End Property

        ' Width and height of the picture (Carrusel: Alto holds the width, Ancho the height).
        Public Property P_Ample As String
            Get
                Return PlayList_Ficha(i).Time
            End Get
            Set(ByVal value As String)
                PlayList_Ficha(i).Time = value
            End Set
        End Property

        Public Property P_Alt As String
            Get
                Return PlayList_Ficha(i).FadeIn
            End Get
            Set(ByVal value As String)
                PlayList_Ficha(i).FadeIn = value
            End Set
        End Property

        ' The clean picture the slide is drawn on (Carrusel: Carrusel).
        Public Property P_Title As String
            Get
                Return PlayList_Ficha(i).FadeOut
            End Get
            Set(ByVal value As String)
                PlayList_Ficha(i).FadeOut = value
            End Set
        End Property

        ' Title and description texts (Carrusel: Titulo, Texto).
        Public Property Titulo_Cantillo_Texto As String
            Get
                Return PlayList_Ficha(i).VelFadeIn
            End Get
            Set(ByVal value As String)
                PlayList_Ficha(i).VelFadeIn = value
            End Set
        End Property

        Public Property Descripcion_Cantillo_Text As String
            Get
                Return PlayList_Ficha(i).Vel_Fade_Out
            End Get
            Set(ByVal value As String)
                PlayList_Ficha(i).Vel_Fade_Out = value
            End Set
        End Property

        ' Title font (Carrusel: Fuente).
        Public Property Titulo_Cantillo_Font As String
            Get
                Return PlayList_Ficha(i).RollDown
            End Get
            Set(ByVal value As String)
                PlayList_Ficha(i).RollDown = value
            End Set
        End Property

        ' Layout 1 to 3 of the slide (Carrusel: Posicion).
        Public Property Carrusel_Imagen_Actual As String
            Get
                Return PlayList_Ficha(i).RollRight
            End Get
            Set(ByVal value As String)
                PlayList_Ficha(i).RollRight = value
            End Set
        End Property

        ' Title colour and box colour (Carrusel: Color_Letra, Color_Fondo).
        Public Property Titulo_Cantillo_Color As String
            Get
                Return PlayList_Ficha(i).BoxRandon
            End Get
            Set(ByVal value As String)
                PlayList_Ficha(i).BoxRandon = value
            End Set
        End Property

        Public Property Titulo_Fondo_Borde As String
            Get
                Return PlayList_Ficha(i).BoxRandonCuad_Siz
            End Get
            Set(ByVal value As String)
                PlayList_Ficha(i).BoxRandonCuad_Siz = value
            End Set
        End Property

        ' Opacity of the box, 1 to 10 (Carrusel: Transparencia).
        Public Property Titulo_Fondo_Borde_Grosor As String
            Get
                Return PlayList_Ficha(i).TxtImg_Texto
            End Get
            Set(ByVal value As String)
                PlayList_Ficha(i).TxtImg_Texto = value
            End Set
        End Property

        ' Place of the box in the preview (Carrusel: Lateral, Vertical).
        Public Property Titulo_Cantillo_Posicion_X_60 As String
            Get
                Return PlayList_Ficha(i).TxtImg_Color_Letra
            End Get
            Set(ByVal value As String)
                PlayList_Ficha(i).TxtImg_Color_Letra = value
            End Set
        End Property

        Public Property Titulo_Cantillo_Posicion_Y_60 As String
            Get
                Return PlayList_Ficha(i).TxtImg_fuente_size
            End Get
            Set(ByVal value As String)
                PlayList_Ficha(i).TxtImg_fuente_size = value
            End Set
        End Property

        Public Property Titulo_Borde_Color As String
            Get
                Return PlayList_Ficha(i).Titulo_Borde_Color
            End Get
            Set(ByVal value As String)
                PlayList_Ficha(i).Titulo_Borde_Color = value
            End Set
        End Property

        Public Property Titulo_Borde_Grosor As String
            Get
                Return PlayList_Ficha(i).Titulo_Borde_Grosor
            End Get
            Set(ByVal value As String)
                PlayList_Ficha(i).Titulo_Borde_Grosor = value
            End Set
        End Property

        Public Property Titulo_Cantillo_FontSize As String
            Get
                Return PlayList_Ficha(i).Titulo_Cantillo_FontSize
            End Get
            Set(ByVal value As String)
                PlayList_Ficha(i).Titulo_Cantillo_FontSize = value
            End Set
        End Property

        Public Property Descripcion_Cantillo_Color As String
            Get
                Return PlayList_Ficha(i).Descripcion_Cantillo_Color
            End Get
            Set(ByVal value As String)
                PlayList_Ficha(i).Descripcion_Cantillo_Color = value
            End Set
        End Property

        Public Property Descripcion_Cantillo_Font As String
            Get
                Return PlayList_Ficha(i).Descripcion_Cantillo_Font
            End Get
            Set(ByVal value As String)
                PlayList_Ficha(i).Descripcion_Cantillo_Font = value
            End Set
        End Property

        Public Property Descripcion_Cantillo_FontSize As String
            Get
                Return PlayList_Ficha(i).Descripcion_Cantillo_FontSize
            End Get
            Set(ByVal value As String)
                PlayList_Ficha(i).Descripcion_Cantillo_FontSize = value
            End Set
        End Property

        Public Property Mostrar_Titulo As String
            Get
                Return PlayList_Ficha(i).Mostrar_Titulo
            End Get
            Set(ByVal value As String)
                PlayList_Ficha(i).Mostrar_Titulo = value
            End Set
        End Property

        Public Property Carrusel_Tipo As String
            Get
                Return PlayList_Ficha(i).Carrusel_Tipo
            End Get
            Set(ByVal value As String)
                PlayList_Ficha(i).Carrusel_Tipo = value
            End Set
        End Property

    End Class

End Class
