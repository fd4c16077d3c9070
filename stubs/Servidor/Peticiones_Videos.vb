' Part of the server stand-in (see Servidor.vb).
Module Peticiones_Videos

    Friend Sub Videos(ByVal Contexto As HttpListenerContext, ByVal Ruta As String)
        Escribir(Contexto, "ERROR sin implementar", 501)
    End Sub

End Module
