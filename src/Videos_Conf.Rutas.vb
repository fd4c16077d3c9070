Partial Public Class Videos_Conf

    ' La configuración y el logo son los de la pantalla mostrada (Cliente_Visualizado_id), en la
    ' carpeta base del programa (DirPath), los mismos que usa Videos.
    Private ReadOnly Property Directorio_Proyecto As String
        Get
            Return DirPath
        End Get
    End Property

    Private ReadOnly Property Carpeta As Integer
        Get
            Return Cliente_Visualizado_id
        End Get
    End Property

End Class
