Partial Public Class Paneles_Control

    ' Textos, etiquetas y dirección de la lista de paneles (Language.Language.*).
    Private NotInheritable Class Language
        Friend NotInheritable Class Language

            ' Dirección del servidor de paneles (My.Settings.Servidor); se le añade la consulta cifrada.
            Friend Shared ReadOnly Property FULL_URL_PM As String
                Get
                    Return My.Settings.Servidor & "paneles?q="
                End Get
            End Property

            ' Etiquetas y valores de la petición.
            Friend Const Funcion As String = "funcion"
            Friend Const READ_PANEL As String = "read_panel"
            Friend Const ADD_PANEL As String = "add_panel"
            Friend Const Modif_Panel As String = "modif_panel"
            Friend Const Panel As String = "panel"
            Friend Const Paneles As String = "Paneles"
            Friend Const IDLOCAL As String = "idlocal"
            Friend Const _ID As String = "id"
            Friend Const Modo As String = "modo"
            Friend Const Carpetas As String = "carpetas"
            Friend Const Ubicacion As String = "Ubicacion"
            Friend Const MAC As String = "MAC"

            ' Etiquetas y valores de la respuesta.
            Friend Const Status As String = "status"
            Friend Const SUCCESFULL As String = "OK"
            Friend Const [Return] As String = ""
            Friend Const Delimeter_Split As String = "|"
            Friend Const ID_Resp As String = "id"
            Friend Const MAC_Resp As String = "mac"
            Friend Const Ubicacion_Resp As String = "ubicacion"
            ' Separador de los números de carpeta, el mismo que escribe Panel_Control_Form ("3/7/").
            Friend Const Delimeter_Carpetas As String = "/"

            ' Textos de las listas.
            Friend Const Id As String = "Id"
            Friend Const Carpetas_Col As String = "Carpetas"
            Friend Const RestOfDirectory As String = ", "
            Friend Const Panel_Item As String = "Panel"
            Friend Const Pizarron As String = "Pizarrón"

            ' Mensajes.
            Friend Const MAC_Invalida As String = "ERROR. La MAC debe tener 20 caracteres."
            Friend Const PANELES_NOT_SAVED As String = "ERROR. No se pudo leer la lista de paneles del servidor. Intente de nuevo."
            Friend Const PANEL_NOT_SAVED As String = "ERROR. No se pudo guardar el panel. Compruebe los datos e intente de nuevo."

            ' Diseño.
            Friend Const Font_Name As String = "Microsoft Sans Serif"
            Friend Const Name_Button_Nuevo As String = "Button_Nuevo"
            Friend Const Name_ListView_Paneles1 As String = "ListView_Paneles1"
            Friend Const Name_ListView_Paneles2 As String = "ListView_Paneles2"
            Friend Const Plus As String = "+"

        End Class
    End Class

    ' Formulario de un panel de control.
    Private ReadOnly Property Nuevo_Panel As Panel_Control_Form
        Get
            Return My.Forms.Panel_Control_Form
        End Get
    End Property

End Class
