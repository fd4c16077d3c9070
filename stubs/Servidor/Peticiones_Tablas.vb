' Part of the server stand-in (see Servidor.vb).
Module Peticiones_Tablas

    Friend Sub Buscar_Mysql(ByVal Contexto As HttpListenerContext)
        Escribir(Contexto, "ERROR sin implementar", 501)
    End Sub

    Friend Sub Pantalla(ByVal Contexto As HttpListenerContext)
        Escribir(Contexto, "ERROR sin implementar", 501)
    End Sub

End Module
