Partial Public Class Panel_Opciones

    ' Constantes propias del formulario (Web es miembro de la clase para no caer en el espacio System.Web).

    ' Valor vacío: carpeta activa (sin guardiero) y valor por defecto de las búsquedas. Igual a Cons.Txt_Vacio.
    Private Const No_Activa As String = ""

    ' Operación que se pasa a Carpeta_Form (iguales a Cons.Txt_Carpeta_Alta y Cons.Txt_Modificar).
    Private Const añadir As String = "Añadir"
    Private Const Modificar As String = "Modificar"
    ' Valor del campo configurador al crear una carpeta; al modificar se envía Modificar.
    Private Const Configurador As String = añadir

    ' Modos de la carpeta (iguales a Cons.Txt_Modo_Low y Cons.Txt_Modo_High).
    Private Const Web As String = "Web"
    Private Const Carrusel_com_HTML As String = "HTML"
    ' Estado de la carpeta que muestra Apagar (igual a Cons.Txt_ST_Advertising).
    Private Const encendido As String = "Publicidad"
    Private Const Apagar As String = "Apagar"

    ' Mensajes.
    Private Const Carpeta_ya_Existe As String = "ERROR. Ya existe una carpeta con ese nombre."
    Private Const Conexion_Error As String = "ERROR. No se pudo crear la carpeta en el servidor. Intente de nuevo."
    Private Const Conexion_Error_Modificar As String = "ERROR. No se pudo modificar la carpeta en el servidor. Intente de nuevo."

    ' Etiquetas de la petición y de la respuesta de carpetas.
    Private Const DB_Configurador As String = "configurador"
    Private Const DB_Operacion As String = "operacion"
    Private Const Operacion_Modificar_Carpeta As String = "carpetas"
    Private Const DB_Codigo_Configurador As String = "codigo"
    Private Const DB_Carpeta_Nombre As String = "nombre"
    Private Const DB_Carpeta_Local As String = "localizador"
    Private Const DB_Tag_id_Carpeta As String = "id_carpeta"
    Private Const DB_Carpeta_Modo As String = "modo"
    Private Const DB_Carpeta_Estado As String = "estado"
    Private Const DB_Carpeta_Orientacion As String = "orientacion"
    Private Const DB_Carpeta_Guardiero_ID As String = "guardiero"
    ' The screen's two addresses, as Carrusel_Conf sends them (rem2, rem3).
    Private Const DB_Carpeta_Direccion1 As String = "rem2"
    Private Const DB_Carpeta_Direccion2 As String = "rem3"
    Private Const Searcher_ID As String = "id"
    Private Const Searcher_Carpeta_Nombre As String = "nombre"
    Private Const Searcher_Split As String = "|"
    Private Const DB_Resultado As String = "resultado"
    Private Const ValorOK As String = "OK"

    ' Vista web de la carpeta: Web_Carrusel & id_configurador & web_Carrusel_id & nombre & Actualizar_Web_Carrusel.
    Private Const web_Carrusel_id As String = "&carpeta="
    Private Const Actualizar_Web_Carrusel As String = "&actualizar=1"

    ' Carpetas locales: DirPath\<número de carpeta>\Presentaciones (la sección del carrusel).
    ' Paths take the system's separator, as Carrusel's s.Barra does.
    Private Shared ReadOnly Carpetas_app As String = IO.Path.DirectorySeparatorChar
    Private Shared ReadOnly Subcarpeta_app As String = Carpetas_app & "Presentaciones"
    Private Shared ReadOnly Carpetas_app_index As String = Subcarpeta_app & Carpetas_app
    Private Shared ReadOnly Carrusel_HTML As String = Carpetas_app & "carrusel.html"
    Private Shared ReadOnly Config_IDcarpeta As String = Carpetas_app & "id_carpetas.txt"
    Private Const Semilla_encriptacion_aplicacion As String = "Carrusel"

    ' Comillas que el código HTML guardado trae cambiadas: „ “ y &quot; pasan a ".
    Private Const ComillaHTML As String = """"
    Private Const ComillaBajaHTML As String = ChrW(&H201E)
    Private Const ComillaAltaHTML As String = ChrW(&H201C)
    Private Const Ampersan As String = "&quot;"

    ' 0: administrador (lista de carpetas); 1: usuario (cinco botones de carpeta).
    Friend Configurado As Integer = 0

    ' Direcciones del servidor (My.Settings.Servidor).
    Private ReadOnly Property ws_url As String
        Get
            Return My.Settings.Servidor & "carpetas?q="
        End Get
    End Property

    Private ReadOnly Property ws_url_tablas As String
        Get
            Return My.Settings.Servidor & "carpetas/tabla?codigo="
        End Get
    End Property

    Private ReadOnly Property Web_Carrusel As String
        Get
            Return My.Settings.Servidor & "web?configurador="
        End Get
    End Property

    ' El configurador es el usuario (ID_USUARIO); la carpeta base es DirPath.
    Private ReadOnly Property Codigo_Configurador As String
        Get
            Return ID_USUARIO
        End Get
    End Property

    Private ReadOnly Property id_configurador As String
        Get
            Return System.Net.WebUtility.UrlEncode(ID_USUARIO)
        End Get
    End Property

    Private ReadOnly Property Tablas_Configurador As String
        Get
            Return System.Net.WebUtility.UrlEncode(ID_USUARIO)
        End Get
    End Property

    Private ReadOnly Property Ruta_app As String
        Get
            Return DirPath
        End Get
    End Property

    Private ReadOnly Property clave_encriptacion_aplicacion As String
        Get
            Return Clave_QueryString
        End Get
    End Property

    Private ReadOnly Property Codigo_Version As String
        Get
            Return "Versión " & GetType(Panel_Opciones).Assembly.GetName.Version.ToString(3)
        End Get
    End Property

    ' Formularios que abre este panel.
    Private ReadOnly Property Panel_Carpetas As Carpeta_Form
        Get
            Return My.Forms.Carpeta_Form
        End Get
    End Property

    ' Código de la página de la carpeta, cifrado con la clave y la semilla.
    Private Shared Function Decodificar(ByVal Texto As String, ByVal Clave As String, ByVal Semilla As String) As String
        Return New 공용모듈.암호화도구(Clave & Semilla).복호화(Texto.Trim)
    End Function

    ' Guarda un valor (el número de carpetas) en un archivo de la carpeta base.
    Private Sub Grabar(ByVal Archivo As String, ByVal Valor As Integer)
        Try
            IO.File.WriteAllText(Ruta_app & Archivo, CStr(Valor))
        Catch ex As Exception
        End Try
    End Sub

End Class
