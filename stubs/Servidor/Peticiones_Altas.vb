' Part of the server stand-in (see Servidor.vb).
Module Peticiones_Altas

    Friend Sub Alta(ByVal Contexto As HttpListenerContext)
        Escribir(Contexto, "ERROR sin implementar", 501)
    End Sub

    Friend Sub Mis_Datos(ByVal Contexto As HttpListenerContext)
        Escribir(Contexto, "ERROR sin implementar", 501)
    End Sub

End Module
