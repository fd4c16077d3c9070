' NordeLio.Functions de Paneles_Control: nombres que apuntan a 공용모듈. Es una clase (no un módulo)
' para que su Split no tape el Split de Visual Basic.
Friend NotInheritable Class Functions

    Private Sub New()
    End Sub

    ' El local es el usuario.
    Friend Shared ReadOnly Property IDLOCAL As String
        Get
            Return ID_USUARIO
        End Get
    End Property

    Friend Shared Function commandquery(ByVal Etiqueta As String, ByVal Valor As String) As String
        Return 태그생성(Etiqueta, Valor)
    End Function

    Friend Shared Function Split(ByVal Texto As String, ByVal Etiqueta As String, ByVal Defecto As String) As String
        Return 태그값(Texto, Etiqueta, Defecto)
    End Function

End Class
