Partial Public Class Carrusel_Conf

    ' Guardar nombre y direcciones: CTV_VARS.IP_HTTP & clave cifrada & "&rem1=" … & Mac_Key & el Serial
    ' de este equipo sin Mac_Add; la respuesta trae NOD_RES = RES_OK si fue bien.
    Private Const ERR_CAR7 As String = "ERROR. La Dirección 1 debe tener 20 caracteres."
    Private Const ERR_CAR8 As String = "ERROR. La Dirección 2 debe tener 20 caracteres."
    Private Const ERR_CAR9 As String = "ERROR al guardar la configuración en el servidor: "
    Private Const NOD_RES As String = "res"
    Private Const RES_OK As String = "OK"
    Private Const Mac_Key As String = "&mac="
    ' El separador de los grupos de Serial (Inicio).
    Private Const Mac_Add As String = "-"

    Private NotInheritable Class Param
        Public Const Desc As String = ""
    End Class

    Private NotInheritable Class CTV_VARS
        Public Shared ReadOnly Property IP_HTTP As String
            Get
                Return My.Settings.Servidor & "pantalla?q="
            End Get
        End Property
    End Class

End Class
