Partial Public Class Videos

    ' Nombre de los archivos nuevos (uno por segundo).
    Private Const Fecha_Formato As String = "yyyyMMddHHmmss"

    ' La pantalla mostrada es la carpeta elegida del programa (Cliente_Visualizado_id).
    Private ReadOnly Property intPantalla As Integer
        Get
            Return Cliente_Visualizado_id
        End Get
    End Property

End Class
