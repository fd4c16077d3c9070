Partial Public Class Carpeta_Form

    ' Claves, valores y textos de la carpeta y de sus paneles. Las peticiones van a Txt_Buscar_Mysql_PHP
    ' como etiquetas (Conxion_SQL.Dom), cifradas; la respuesta trae Txt_DB_Error = Txt_Si si fue bien.
    Private NotInheritable Class Cons
        ' Valor vacío: el mismo que p.cadena_vacia (Control_CheckBox) y No_Activa (Panel_Opciones).
        Public Const Txt_Vacio As String = ""

        Public Shared ReadOnly Property Txt_Buscar_Mysql_PHP As String
            Get
                Return My.Settings.Servidor & "buscar_mysql?q="
            End Get
        End Property

        ' Claves de la petición y de la respuesta.
        Public Const Txt_Tabla As String = "tabla"
        Public Const Txt_Accion As String = "accion"
        Public Const Txt_Carpeta_ID As String = "id_carpeta"
        Public Const Txt_General_Tenant As String = "tenant"
        Public Const Txt_Localizador As String = "localizador"
        Public Const Txt_Mac As String = "mac"
        Public Const Txt_Id As String = "id"
        Public Const Txt_Id_Control As String = "id_control"
        Public Const Txt_General_Modo As String = "Modo"
        Public Const Txt_Gral_ID_Carpetas As String = "id_carpetas"
        Public Const Txt_Gral_Id_nociclado As String = "id"
        Public Const Txt_Gral_Mac As String = "mac"
        Public Const Txt_Gral_Localizador As String = "localizador"
        Public Const Txt_Gral_Nombre As String = "nombre"
        ' Campos de un guardiero (Llenar_Guardieros), además de id y nombre.
        Public Const Txt_Gral_Zona As String = "zona"
        Public Const Txt_Gral_Maps As String = "maps"
        Public Const Txt_Gral_Direccion As String = "direccion"
        Public Const Txt_Gral_Poblacion As String = "poblacion"
        Public Const Txt_Gral_Logo As String = "logo"
        Public Const Txt_DB_Error As String = "db"
        Public Const Txt_Si As String = "si"

        ' Tablas (también la etiqueta que envuelve las filas de la respuesta) y acciones.
        Public Const Txt_Buscar_Carpeta_Tabla_Paneles_TV As String = "paneles_tv"
        Public Const Txt_Buscar_Carpeta_Tabla_Paneles_Control As String = "paneles_control"
        Public Const Txt_Tabla_Guardieros As String = "guardieros"
        Public Const Txt_Buscar As String = "buscar"
        Public Const Txt_Alta As String = "Alta"
        Public Const Txt_Baja_Modificar As String = "modificar"
        Public Const Txt_Baja_Anular As String = "anular"
        Public Const Txt_Borrar_QR As String = "borrar_qr"

        ' Separadores: filas de la respuesta, carpetas de un panel de control (como Panel_Control_Form)
        ' y el texto de la lista.
        Public Const Txt_SR As String = "|"
        Public Const Txt_SR_Control As String = "|"
        Public Const Txt_OR As String = "/"
        Public Const Txt_TV_Separador As String = " - "

        ' El logo del guardiero: Var_Globales.PATH_IMG_GUARDIERO & "_" & índice & ".png". Crear_Visor lo
        ' sube por su nombre desde la carpeta mostrada (DirPath\<índice>\).
        Public Const Txt_Gion_Bajo As String = "_"
        Public Const Txt_PNG As String = ".png"
        Public Shared ReadOnly Property Txt_Subir_QR As String
            Get
                Return IO.Path.GetFileName(Var_Globales.PATH_IMG_GUARDIERO & Txt_Gion_Bajo & Var_Globales.Tabla_paneles_guardieros_mod & Txt_PNG)
            End Get
        End Property

        ' Operacion que escribe Panel_Opciones, y Modo que lee Panel_TV_Form.
        Public Const Txt_Carpeta_Alta As String = "Añadir"
        Public Const Txt_Modificar As String = "Modificar"
        Public Const Txt_Carpeta_Guardar As String = "Guardar"
        Public Const Txt_Nuevo As String = "Añadir"
        Public Const Txt_Editar As String = "Modificar"

        ' Opciones de Modo, Tipo y Orientación: lo que se guarda en la carpeta y Panel_Opciones compara.
        Public Const Txt_Modo_Low As String = "Web"
        Public Const Txt_Modo_High As String = "HTML"
        Public Const Txt_ST_ST As String = "ST"
        Public Const Txt_ST_Advertising As String = "Publicidad"
        Public Const Txt_Var_Landscape As String = "Horizontal"
        Public Const Txt_Var_Portrait As String = "Vertical"

        Public Const Msj_DB As String = "ERROR. No se pudo conectar con la base de datos. Intente de nuevo."
        Public Const Msj_DB_Control As String = "ERROR. No se pudo guardar el panel de control. Compruebe los datos e intente de nuevo."
        Public Const Menssaje_MAC_Incorrecta As String = "ERROR. La MAC debe tener 20 caracteres."
        Public Const Msj_Borrar_QR As String = "¿Está seguro de que desea BORRAR este logo?"
        Public Const Msj_Borrar_Error As String = "ERROR. No se pudo borrar el logo en el servidor."
    End Class

End Class
