' Part of the server stand-in (see Servidor.vb): the video library that Videos_Servidor shows.
' Its videos are files in the data folder, videos\<familia>\<categoria>\<archivo>.mp4, each with its
' thumbnail <archivo>.png beside it (familia is the screen's orientation, Horizontal or Vertical).
'   GET videos/                              the list: one video a line, in the tags Videos_Servidor reads
'   GET videos/<familia>/<categoria>/<file>  a video or a thumbnail
'   PUT videos/<familia>/<categoria>/<file>  stores one (the body is the file): how the library is filled
Module Peticiones_Videos

    Friend Sub Videos(ByVal Contexto As HttpListenerContext, ByVal Ruta As String)
        ' Ruta comes lower-cased; the names keep their case here, so they are read from the request.
        Dim Biblioteca As String = Path.Combine(Carpeta_Datos, "videos")
        Dim Partes As String() = Contexto.Request.Url.AbsolutePath.Trim("/"c).Split("/"c).Skip(1).Select(Function(Parte) Uri.UnescapeDataString(Parte)).ToArray
        If Partes.Length = 0 Then
            Dim Lista As New StringBuilder
            If Directory.Exists(Biblioteca) Then
                For Each Archivo As String In Directory.GetFiles(Biblioteca, "*.mp4", SearchOption.AllDirectories).OrderBy(Function(Nombre) Nombre, StringComparer.Ordinal)
                    Dim Niveles As String() = Archivo.Substring(Biblioteca.Length + 1).Split(Path.DirectorySeparatorChar)
                    If Niveles.Length = 3 Then Lista.Append(태그생성(Videos_Servidor.Etiqueta_Familia, Niveles(0)) & 태그생성(Videos_Servidor.Etiqueta_Categoria, Niveles(1)) & 태그생성(Videos_Servidor.Etiqueta_Archivo, Niveles(2)) & vbLf)
                Next
            End If
            Escribir(Contexto, Lista.ToString)
            Exit Sub
        End If
        If Partes.Length <> 3 Then
            Escribir(Contexto, "ERROR videos/<familia>/<categoria>/<archivo>", 400)
            Exit Sub
        End If
        Dim Carpeta As String = Path.Combine(Biblioteca, Limpiar_Texto(Partes(0)), Limpiar_Texto(Partes(1)))
        Dim Fichero As String = Path.Combine(Carpeta, Path.GetFileName(Partes(2)))
        If Contexto.Request.HttpMethod = "PUT" Then
            Directory.CreateDirectory(Carpeta)
            Using Salida As FileStream = File.Create(Fichero)
                Contexto.Request.InputStream.CopyTo(Salida)
            End Using
            Escribir(Contexto, 태그생성("resultado", "OK"))
        Else
            Enviar_Fichero(Contexto, Fichero)
        End If
    End Sub

End Module
