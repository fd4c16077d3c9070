Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("NordeLio.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        Friend ReadOnly Property Añadir_logo() As String
            Get
                Return ResourceManager.GetString("Añadir_logo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CONTROL() As String
            Get
                Return ResourceManager.GetString("CONTROL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Configuracion_de_vídeo() As String
            Get
                Return ResourceManager.GetString("Configuracion_de_vídeo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ctk00001() As String
            Get
                Return ResourceManager.GetString("Ctk00001", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ctk00002() As String
            Get
                Return ResourceManager.GetString("Ctk00002", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ctk00003() As String
            Get
                Return ResourceManager.GetString("Ctk00003", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ctk00004() As String
            Get
                Return ResourceManager.GetString("Ctk00004", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Duración_Foto() As String
            Get
                Return ResourceManager.GetString("Duración_Foto", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Efecto_de_Transición() As String
            Get
                Return ResourceManager.GetString("Efecto_de_Transición", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Fuente_CTV() As String
            Get
                Return ResourceManager.GetString("Fuente_CTV", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Imagenes_Jpg() As String
            Get
                Return ResourceManager.GetString("Imagenes_Jpg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Línea_Pelicula_Redimensionar() As String
            Get
                Return ResourceManager.GetString("Línea_Pelicula_Redimensionar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Línea_Segundos_Video() As String
            Get
                Return ResourceManager.GetString("Línea_Segundos_Video", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Línea_Texto_Color_Fondo() As String
            Get
                Return ResourceManager.GetString("Línea_Texto_Color_Fondo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Línea_Video_Efecto() As String
            Get
                Return ResourceManager.GetString("Línea_Video_Efecto", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Línea_Video_Logo() As String
            Get
                Return ResourceManager.GetString("Línea_Video_Logo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Nombre_de_logo() As String
            Get
                Return ResourceManager.GetString("Nombre_de_logo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Opciones_de_Vídeo() As String
            Get
                Return ResourceManager.GetString("Opciones_de_Vídeo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Primero_Añada_un_logo_en_el_botón_Logos() As String
            Get
                Return ResourceManager.GetString("Primero_Añada_un_logo_en_el_botón_Logos", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Redimensionar_Tamaño_Original() As String
            Get
                Return ResourceManager.GetString("Redimensionar_Tamaño_Original", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Subcarpeta_Proyecto_conf() As String
            Get
                Return ResourceManager.GetString("Subcarpeta_Proyecto_conf", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Terminar_Mayús() As String
            Get
                Return ResourceManager.GetString("Terminar_Mayús", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Texto_No() As String
            Get
                Return ResourceManager.GetString("Texto_No", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Texto_Si() As String
            Get
                Return ResourceManager.GetString("Texto_Si", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
