Partial Public Class Control_CheckBox

    ' Textos y tipo de letra por defecto del control.
    Private NotInheritable Class p
        Public Const cadena_vacia As String = ""
        Public Const No As String = "No"
        Public Const Si As String = "Sí"
        Public Const tipo_letra As String = "Microsoft Sans Serif"
    End Class

End Class
