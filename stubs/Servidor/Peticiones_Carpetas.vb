' Part of the server stand-in (see Servidor.vb).
Module Peticiones_Carpetas

    Friend Sub Carpeta(ByVal Contexto As HttpListenerContext, ByVal Ruta As String)
        Escribir(Contexto, "ERROR sin implementar", 501)
    End Sub

    Friend Sub Web(ByVal Contexto As HttpListenerContext)
        Escribir(Contexto, "ERROR sin implementar", 501)
    End Sub

    Friend Sub Paneles(ByVal Contexto As HttpListenerContext)
        Escribir(Contexto, "ERROR sin implementar", 501)
    End Sub

End Module
